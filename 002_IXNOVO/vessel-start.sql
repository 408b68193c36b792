-- A new vessel database's first rows, after the schema's vessel part: its status (owner VSL001, a ship's database at
-- version 8.2, from which the program's upgrade steps climb) and the fuels that the program stores the first time it
-- opens a vessel whose Fuels table is empty (clsFuels).
INSERT INTO Status (DBOwner, DBSystem, DBVersion) VALUES ('VSL001', 'Ship', '8.2');
INSERT INTO Fuels (ItemStamp, FuelName, Fuels_CoalCoeficient) VALUES ('F0001', 'HSFO 380', 3.114), ('F0002', 'LSFO 380', 3.114),
	('F0003', 'HSFO 180', 3.114), ('F0004', 'LSFO 180', 3.114), ('F0005', 'MDO', 3.206), ('F0006', 'MDO c/b', 3.206),
	('F0007', 'MGO', 3.206), ('F0008', '01LS 080', 3.151), ('F0009', '01LS 700', 3.114), ('F0010', '05LS 080', 3.151),
	('F0011', '05LS 700', 3.114);
