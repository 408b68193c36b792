' Rebuilds a vessel's local unit dictionary from a central MySQL unit list, and re-points the
' vessel's maintenance components and purchase consumables to central units. funUpdateUnits loads
' the central units, the vessel's current units, its components and its consumables, in that
' order. Each component or consumable whose unit title appears in a fixed alias table gets the
' item stamp of the named central unit and is saved. Only after both item lists are saved are the
' vessel's existing units removed and the central units written in their place, one stamp at a
' time.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient

Partial Public Class clsZALVINIA : Implements IDisposable

    ''' <summary>
    ''' Takes the vessel whose databases are read and written; its database and vessels connection
    ''' strings are passed to every list and unit created here. The class's MySQLServer and
    ''' VoyagerdataConnectionString supply the central list, while the class's own
    ''' VesselsConnectionString only decides whether the vessel's current units are loaded.
    ''' </summary>
    Private Function funUpdateUnits(ByVal Vessel As clsVessel) As Integer

        ' i drives the component and consumable loops; intLoop3 drives both loops over unit lists.
        Dim i As Integer
        Dim intLoop3 As Integer

        ' MAUnitMySQLList is read by both the stamp lookups and the final rebuild. MAUnitList
        ' first holds the vessel's units to be removed, and later collects the units newly
        ' written.
        Dim MAUnitMySQLList As clsMAUnitMySQLList = Nothing
        Dim MAUnitList As clsMAUnitList = Nothing
        Dim ComponentList As clsMAComponentList = Nothing
        Dim ConsumableList As clsPOConsumableList = Nothing
        Dim Unit As clsMAUnit = Nothing
        Dim MAComponent As clsMAComponent = Nothing
        Dim POConsumable As clsPOConsumable = Nothing

        ' One exception variable is shared by all three Catch blocks.
        Dim exception As System.Exception

        Dim strTmp As String

        Dim intResult As Integer

        ' Both lists start empty, so the loops below see a count of zero rather than Nothing when
        ' no vessels connection string is configured.
        MAUnitMySQLList = New clsMAUnitMySQLList
        MAUnitList = New clsMAUnitList

        ' The result starts at 1 and is only overwritten by a failing stage: -10 for the unit
        ' lists, -20 for the component and consumable lists, -30 for the rebuild. A failure while
        ' loading the lists returns its code at once, before any unit is changed.
        intResult = 1

        strTmp = ""
        ' Start time as a long time string, then ":", the millisecond count and " - "; the end
        ' time is appended once the rebuild has run.
        strTmp = strTmp & Date.Now.ToLongTimeString & ":" & Date.Now.Millisecond.ToString & " - "

        Try

            ' The central dictionary is only queried when a MySQL server is configured; without
            ' it there is nothing to rebuild the units from, so no unit is changed.
            If (Me.MySQLServer <> "") Then
                ' The central list is read through VoyagerdataConnectionString, not through either
                ' of the vessel's connection strings.
                MAUnitMySQLList = New clsMAUnitMySQLList(Me.VoyagerdataConnectionString)
            Else
                intResult = -10
                Return intResult
            End If

            If (Me.VesselsConnectionString <> "") Then
                ' Loaded from the vessel's own connection strings, with True passed as the first
                ' argument.
                MAUnitList = New clsMAUnitList(True, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
            End If

        Catch exception
            intResult = -10
            Return intResult
        End Try

        Try
            ' Components are loaded with the vessel's DBLanguage, while consumables are loaded
            ' with the form's SystemLanguage.
            ComponentList = New clsMAComponentList(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True, Vessel.VesselStatus.DBLanguage)

            ConsumableList = New clsPOConsumableList(Vessel.VesselsConnectionString, True, frmZALVINIA.ZALVINIA.SystemLanguage)

        Catch exception
            intResult = -20
            Return intResult
        End Try

        ' The two remap loops run outside any Try, so an exception from a lookup or a save passes
        ' to the caller, and the items already saved keep their new stamps.
        For i = 0 To ComponentList.Count - 1

            MAComponent = ComponentList.Item(i)

            ' The component's title is read through its Unit object. A title listed in no Case
            ' leaves UnitItemStamp at its current value, yet the component is still saved below.
            ' Several aliases share one central name: "", "pcs" and "szt." all look up "szt.";
            ' "m", "m.", "mb" and "mb." all look up "m"; "kpl", "kpl." and "set" all look up
            ' "kpl.".
            Select Case MAComponent.Unit.UnitTitle
                ' An empty title gets the same central unit as "pcs" and "szt.".
                Case ""
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("szt.")

                Case "<not defined>"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("<niezdefiniowany>")

                Case "5 ltr"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("5 ltr opak.")

                Case "amp."
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("ampułka")

                Case "ampułka"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("ampułka")

                Case "arkusz"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("arkusz")

                Case "bag"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("worek")

                Case "bloczek"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("bloczek")

                Case "buchta"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("buchta")

                Case "butelka"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("butelka")

                Case "butla"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("butla")

                Case "dag"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("dag")

                Case "g."
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("g")

                Case "karton"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("karton")

                Case "kg"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("kg")

                Case "kg."
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("kg")

                Case "kostka"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("kostka")

                Case "kpl"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("kpl.")

                Case "kpl."
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("kpl.")

                Case "l."
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("ltr")

                Case "ltr"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("ltr")

                Case "m"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("m")

                Case "m."
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("m")

                Case "m2"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("m2")

                Case "m3"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("m3")

                Case "mb"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("m")

                Case "mb."
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("m")

                ' The title is upper case but the central name looked up is "mt".
                Case "MT"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("mt")

                Case "op"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("opak.")

                Case "op."
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("opak.")

                ' English and Polish spellings resolve to the same central unit: "pair" and "para"
                ' both look up "para", and "bag" and "worek" both look up "worek".
                Case "pair"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("para")

                Case "para"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("para")

                Case "pcs"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("szt.")

                Case "poj"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("poj.")

                Case "poj."
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("poj.")

                Case "rolka"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("rolka")

                Case "ryza"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("ryza")

                Case "set"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("kpl.")

                Case "szpula"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("szpula")

                Case "szt."
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("szt.")

                Case "tabl."
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("tabl.")


                Case "tuba"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("tuba")

                Case "tubka"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("tuba")

                Case "worek"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("worek")

                Case "l"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("ltr")

                Case "opak."
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("opak.")

                Case "opk."
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("opak.")

                Case "opk"
                    MAComponent.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("opak.")

            End Select

            ' Saves the component whether or not a Case above changed its stamp.
            MAComponent.UpdateEditUnit()
        Next

        ' Uses the same alias table as the component loop, but reads the title directly from the
        ' consumable instead of through a Unit object. A change to one table must be made in the
        ' other as well, or components and consumables with the same title will end up on
        ' different central units.
        For i = 0 To ConsumableList.Count - 1

            POConsumable = ConsumableList.Item(i)

            ' As with components, a title listed in no Case keeps the consumable's current stamp.
            Select Case POConsumable.UnitTitle
                Case ""
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("szt.")

                Case "<not defined>"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("<niezdefiniowany>")

                Case "5 ltr"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("5 ltr opak.")

                Case "amp."
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("ampułka")

                Case "ampułka"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("ampułka")

                Case "arkusz"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("arkusz")

                Case "bag"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("worek")

                Case "bloczek"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("bloczek")

                Case "buchta"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("buchta")

                Case "butelka"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("butelka")

                Case "butla"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("butla")

                Case "dag"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("dag")

                Case "g."
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("g")

                Case "karton"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("karton")

                Case "kg"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("kg")

                Case "kg."
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("kg")

                Case "kostka"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("kostka")

                Case "kpl"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("kpl.")

                Case "kpl."
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("kpl.")

                Case "l."
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("ltr")

                Case "ltr"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("ltr")

                Case "m"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("m")

                Case "m."
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("m")

                Case "m2"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("m2")

                Case "m3"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("m3")

                Case "mb"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("m")

                Case "mb."
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("m")

                Case "MT"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("mt")

                Case "op"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("opak.")

                Case "op."
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("opak.")

                Case "pair"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("para")

                Case "para"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("para")

                Case "pcs"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("szt.")

                Case "poj"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("poj.")

                Case "poj."
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("poj.")

                Case "rolka"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("rolka")

                Case "ryza"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("ryza")

                Case "set"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("kpl.")

                Case "szpula"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("szpula")

                Case "szt."
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("szt.")

                Case "tabl."
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("tabl.")


                Case "tuba"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("tuba")

                Case "tubka"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("tuba")

                Case "worek"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("worek")

                Case "l"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("ltr")

                Case "opak."
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("opak.")

                Case "opk."
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("opak.")

                Case "opk"
                    POConsumable.UnitItemStamp = MAUnitMySQLList.GetItemStampByName("opak.")

            End Select

            ' Every consumable is saved with the arguments True, "", "", whether or not it matched
            ' a Case.
            POConsumable.UpdateEditUnit(True, "", "")

        Next

        ' Removal starts only after every component and consumable has been saved. By then, each
        ' item with a listed title already carries a stamp taken from the central list. With no
        ' vessels connection string, this list is empty and nothing is removed.
        For intLoop3 = 0 To MAUnitList.Count - 1

            ' UpdateRemove is called with False and an empty string for each unit loaded from the
            ' vessel.
            MAUnitList.Item(intLoop3).UpdateRemove(False, "")

        Next

        ' Emptying the list lets it be reused to collect the units written during the rebuild
        ' below.
        MAUnitList.Clear()

        Try


            ' Walks the central list in its own order, and each entry's stamp is checked before it
            ' is written.
            For intLoop3 = 0 To MAUnitMySQLList.Count - 1

                ' A central unit is written only when IsItemStamp, given its stamp and the
                ' vessel's connection string, returns False. A stamp that is reported as present
                ' is skipped.
                If MAUnitList.IsItemStamp(MAUnitMySQLList.Item(intLoop3).ItemStamp, Vessel.VesselsConnectionString) = False Then

                    ' A fresh unit object bound to the vessel's two connection strings; every
                    ' field it needs is copied from the central entry below.
                    Unit = New clsMAUnit(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)

                    ' Reset to 0 for each unit. A synchronization type other than "Mail" or "FTP"
                    ' leaves it at 0, so that unit is neither written nor added.
                    Dim intUpdateResult As Integer = 0

                    With Unit
                        ' The stamp is copied unchanged, so the local unit carries the same stamp
                        ' that the components and consumables were given above.
                        .ItemStamp = MAUnitMySQLList.Item(intLoop3).ItemStamp
                        .IsDeleted = MAUnitMySQLList.Item(intLoop3).IsDeleted
                        .UnitTitle = MAUnitMySQLList.Item(intLoop3).UnitTitle
                        .UnitTitleEng = MAUnitMySQLList.Item(intLoop3).UnitTitleEng
                        .UnitDescription = MAUnitMySQLList.Item(intLoop3).UnitDescription
                        .DateModified = MAUnitMySQLList.Item(intLoop3).DateModified

                        ' The two branches differ only in the first argument to UpdateNew: False
                        ' for "Mail" and True for "FTP".
                        Select Case Vessel.SynchronizationType
                            Case "Mail"
                                intUpdateResult = .UpdateNew(False, False, "")
                            Case "FTP"
                                intUpdateResult = .UpdateNew(True, False, "")
                        End Select

                        ' Only units that UpdateNew reports as saved (result 1) join MAUnitList. A
                        ' failed insert does not stop the loop; it only leaves that unit out.
                        If intUpdateResult = 1 Then
                            MAUnitList.Add(Unit)
                        End If

                    End With

                End If


            Next

        Catch exception
            ' An exception ends the rebuild at the current unit. Units written before it stay in
            ' the database, and the components and consumables stay re-pointed, but the method
            ' still reaches its return with this code.
            intResult = -30
        End Try

        ' Appends the end time in the same format as the start time.
        strTmp = strTmp & Date.Now.ToLongTimeString & ":" & Date.Now.Millisecond.ToString

        ' Returns 1 when all three stages ran without an exception, and -30 when the rebuild
        ' threw.
        Return intResult


    End Function


End Class
