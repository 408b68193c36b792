-- A new vessel database's first rows, after the schema's vessel part: its status (owner VSL001, a ship's database at
-- version 8.2, from which the program's upgrade steps climb) and the fuels that the program stores the first time it
-- opens a vessel whose Fuels table is empty (clsFuels).
INSERT INTO Status (DBOwner, DBSystem, DBVersion) VALUES ('VSL001', 'Ship', '8.2');
INSERT INTO Fuels (ItemStamp, FuelName, Fuels_CoalCoeficient) VALUES ('F0001', 'HSFO 380', 3.114), ('F0002', 'LSFO 380', 3.114),
	('F0003', 'HSFO 180', 3.114), ('F0004', 'LSFO 180', 3.114), ('F0005', 'MDO', 3.206), ('F0006', 'MDO c/b', 3.206),
	('F0007', 'MGO', 3.206), ('F0008', '01LS 080', 3.151), ('F0009', '01LS 700', 3.114), ('F0010', '05LS 080', 3.151),
	('F0011', '05LS 700', 3.114);
-- The vessel's engines and devices, one row that the vessel options update (ItemStamp "EngineDevice") and that the daily
-- reports read for their engine columns; nothing in the program makes it. No engines or devices until the options set them.
INSERT INTO EngineDevices (ItemStamp) VALUES ('EngineDevice');
-- The component tree's first groups, which nothing in the program makes: a number of one digit is a main group, of two
-- a group in it, of three a subgroup (owner "-1" for a main group). The components manager adds components only under
-- a group of more than two characters ("111" gives "111.1", "111.1" gives "111.1.1" and the part "111.1-10"). Locked
-- as the manager's "Lock 3 levels" locks them; the tree number is the number padded with zeros to 50 characters.
WITH g(number, owner, title) AS (VALUES ('1', '-1', 'Ship general'), ('2', '-1', 'Hull'), ('3', '-1', 'Equipment for cargo'),
	('4', '-1', 'Ship equipment'), ('5', '-1', 'Equipment for crew and passengers'), ('6', '-1', 'Machinery main components'),
	('7', '-1', 'Systems for machinery main components'), ('8', '-1', 'Ship systems'))
INSERT INTO MAComponents (MAC_ItemStamp, MAC_IsLocked, MAC_ComponentNumber, MAC_ComponentNumberOwner, MAC_ComponentTreeNumber,
	MAC_ComponentTitleUni, MAC_ComponentTitleEng, MAC_ExpiryDate)
SELECT 'C' || n, 1, n, o, printf('%050d', n), t, t, '2000-01-01 00:00:00.000' FROM (
	SELECT number AS n, owner AS o, title AS t FROM g
	UNION ALL SELECT number || '1', number, 'Group ' || number || '1' FROM g
	UNION ALL SELECT number || '11', number || '1', 'Subgroup ' || number || '11' FROM g);
