Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors
''' <summary>
''' Dialog for one daily report stoppage. The caller sets the public flag fields before showing it;
''' flagOpenMode must be "New", "Edit" or "View", because any other value leaves StoppageEdited as
''' Nothing and procRefreshData then throws.
''' </summary>
Public Class dlgDRStoppageNewEdit
    ' Uzytkownik moze kliknac OK na formie i dane je zapisac
    Public flagCanClose As Boolean = False
    ' Opcje pracy z formatka
    Public flagOpenMode As String
    Public flagOpenFrom As String
    Public flagDRStoppageItemStamp As String
    Public flagVesselItemStamp As String
    Public flagDRItemItemStamp As String
    ''' <summary>
    ''' Both entry hours must be text that CDate accepts. procValidateStoppageHours converts them
    ''' outside any Try, so a bad value throws out of the OK click.
    ''' </summary>
    Public flagDRItemHourBegin As String
    Public flagDRItemHourEnd As String
    ''' <summary>
    ''' Written to StoppageDate on every save, in Edit mode too. A date that differs from the stored
    ''' one is therefore logged as a change.
    ''' </summary>
    Public flagDRStoppageDateTime As Date
    Public flagOVN As String
    Public flagCVN As String
    Public flagPortName As String
    Public flagDRNumber As String
    Public flagRefreshRequired As Boolean
    ' Obiekty
    Public StoppageEdited As clsDRStoppage
    ''' <summary>
    ''' Loaded only in Edit mode. It keeps the stored values so that cbtOK_Click can log which
    ''' fields changed after StoppageEdited is overwritten.
    ''' </summary>
    Public StoppageEditedGhost As clsDRStoppage
    ''' <summary>
    ''' LoadByItemStamp in Load fills this from flagVesselItemStamp. Its DatabaseConnectionString is
    ''' used for every record this dialog reads or writes.
    ''' </summary>
    Dim Vessel As New clsVessel(New clsVesselPathCollection()) ' Vessel object initialize
    ''' <summary>
    ''' This handler never cancels a close. Outside View mode the first close only sets
    ''' flagCanClose. A close with flagCanClose already True (the OK path) shows SplashUpdated
    ''' first, so Cancel closes without the splash.
    ''' </summary>
    Private Sub dlgDRStoppageNewEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Sprawdzenie czy mozna zamknac, jesli 'View' to nie ma kontroli, bo formatka jest w trybie podgladu
        If flagOpenMode <> "View" Then
            ' Jesli jeszcze nie mozna zamknac
            If flagCanClose = False Then
                ' Oznacz ze mozna zamnkac
                flagCanClose = True
                ' Zamknij pozniej
                e.Cancel = False
                ' Jesli nie
            Else
                ' Pokaz formatke informujaca o aktualizacji
                SplashUpdated.ShowDialog(Me)
                ' Zamknij pozniej
                e.Cancel = False
            End If
        End If
    End Sub

    Private Sub dlgDRStoppageNewEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Ustawienia DevEx
        Dim g As Graphics = Me.CreateGraphics

        ' At 96 DPI the designer fonts are kept. Otherwise each font is scaled by 100 / DpiX, so
        ' at 120 DPI an 8.25 pt font becomes 8.25 * 100 / 120 = 6.875 pt.
        If g.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog

        Else
            ' Sets Font
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / g.DpiX)
            ' The header font is rebuilt with Bold so the designer style is not lost when it is
            ' scaled.
            Me.lblHeader.Font = New Font(Me.lblHeader.Font.FontFamily, (Me.lblHeader.Font.Size * 100 / g.DpiX), FontStyle.Bold)
            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / g.DpiX)
            Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / g.DpiX)
            Me.cmbStoppageType.Font = New Font(Me.cmbStoppageType.Font.FontFamily, Me.cmbStoppageType.Font.Size * 100 / g.DpiX)
            Me.txtStoppageDescription.Font = New Font(Me.txtStoppageDescription.Font.FontFamily, Me.txtStoppageDescription.Font.Size * 100 / g.DpiX)
            Me.txtHourFrom.Font = New Font(Me.txtHourFrom.Font.FontFamily, Me.txtHourFrom.Font.Size * 100 / g.DpiX)
            Me.txtHourTo.Font = New Font(Me.txtHourTo.Font.FontFamily, Me.txtHourTo.Font.Size * 100 / g.DpiX)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If

        g.Dispose()

        ' Zainicjowanie zmienne informujacej czy forma juz mozna zamknac
        flagCanClose = False

        ' Utworzenie zmiennej klasowej pojazdu - dziedziczenie
        Vessel.LoadByItemStamp(flagVesselItemStamp)

        ' Test wartosci flagOpenMode
        Select Case flagOpenMode

            Case "New"

                ' Zaladowanie danych stoppage'a
                StoppageEdited = New clsDRStoppage(Vessel.DatabaseConnectionString)

            ' The same stamp is loaded into two separate objects. The Ghost copy is never written
            ' from the controls, so it still holds the stored values when changes are compared.
            Case "Edit" ' Jest to tryb edycji

                ' Zaladowanie danych stoppage'a
                StoppageEdited = New clsDRStoppage(flagDRStoppageItemStamp, Vessel.DatabaseConnectionString, False)

                ' Zaladowanie danych porównawczych stoppage'a
                StoppageEditedGhost = New clsDRStoppage(flagDRStoppageItemStamp, Vessel.DatabaseConnectionString, False)

            Case "View" ' Jest to tryb podrgladu

                ' Zaladowanie danych stoppage'a
                StoppageEdited = New clsDRStoppage(flagDRStoppageItemStamp, Vessel.DatabaseConnectionString, False)

        End Select

        ' Test jezyka bazy danych
        Select Case Vessel.VesselStatus.DBLanguage

            ' The spell checker culture follows the database language. Any other language keeps
            ' the pl-PL culture set in the designer.
            Case "Polish" ' Jest to jezyk polski

                ' Definicja nowego obiektu CultureInfo 
                Dim myCulture As New System.Globalization.CultureInfo("pl-PL")

                ' Przypiasnie obiektu wersji jezykowej
                SpellCheckerPOL.Culture = myCulture

            Case "English" ' Jest to jezyk angielski

                ' Definicja nowego obiektu CultureInfo 
                Dim myCulture As New System.Globalization.CultureInfo("en-US")

                ' Przypiasnie obiektu wersji jezykowej
                SpellCheckerPOL.Culture = myCulture

        End Select


        ' Wywolanie procedury odswiezajacej zawartosc formatki
        procRefreshData()

        ' Wywowlanie procedury ustalajacej stan startowy przycisku
        procSetUpButtons()

    End Sub

    ''' <summary>
    ''' Old provider errors are cleared first, so marks left from an earlier validation do not block
    ''' the next OK.
    ''' </summary>
    Private Sub procRefreshData()

        'Czyszczenie bledow dataprovider       
        provErrEntry.ClearErrors()

        ' Utworzenie tymczasowego obiektu stoppage'a
        With StoppageEdited

            ' Wpisanie danych w textboxy
            cmbStoppageType.Text = .StoppageKind
            txtHourFrom.Text = .HourFrom
            txtHourTo.Text = .HourTo
            txtStoppageDescription.Text = .Comments

            'Ustawienie focusa na pierszwy textbox
            cmbStoppageType.Select()

        End With

    End Sub

    ''' <summary>
    ''' New and Edit unlock the same four editors. Any other mode leaves the designer state, in
    ''' which they are editable.
    ''' </summary>
    Private Sub procSetUpButtons()

        ' Sprawdzenie czy formatka jest w trybie modyfikacji
        Select Case flagOpenMode

            Case "New"

                'Odblokowanie textboxow
                cmbStoppageType.Properties.ReadOnly = False
                txtHourFrom.ReadOnly = False
                txtHourTo.ReadOnly = False
                txtStoppageDescription.ReadOnly = False

            Case "Edit"

                'Odblokowanie textboxow
                cmbStoppageType.Properties.ReadOnly = False
                txtHourFrom.ReadOnly = False
                txtHourTo.ReadOnly = False
                txtStoppageDescription.ReadOnly = False

            Case "View"

                'Zablokowanie textboxow
                cmbStoppageType.Properties.ReadOnly = True
                txtHourFrom.ReadOnly = True
                txtHourTo.ReadOnly = True
                txtStoppageDescription.ReadOnly = True

        End Select

    End Sub

    ''' <summary>
    ''' Returns True when provErrEntry holds an error for the control. In that case it also shows
    ''' the error text and moves focus back to that control.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As System.Windows.Forms.Control) As Boolean

        ' Jesli jest blad to pokaz błąd
        If provErrEntry.GetError(ValidatedControl).Length <> 0 Then

            ' Show message from provider
            XtraMessageBox.Show("Improper data entry !" _
                        & provErrEntry.GetError(ValidatedControl).ToString(), "", MessageBoxButtons.OK, MessageBoxIcon.Stop)

            ' Ustawienie focusa na kontrolce
            ValidatedControl.Focus()

            ' Ustawienie wygladu zmiennej wskazujacej braki w poprawnosci wpisania danych do formatki
            funIsInvalidField = True

        Else

            ' Ustawienie wygladu zmiennej wskazujacej braki w poprawnosci wpisania danych do formatki
            funIsInvalidField = False

        End If

    End Function

    ''' <summary>
    ''' Both hours must lie inside the report entry hours, inclusive at both ends, and From must be
    ''' strictly earlier than To. Values converted from time-only text share the same default date,
    ''' so only the time of day is compared. The result is reported only through provErrEntry.
    ''' </summary>
    Private Sub procValidateStoppageHours(ByVal myTextBoxFrom As DevExpress.XtraEditors.TextEdit, ByVal myTextBoxTo As DevExpress.XtraEditors.TextEdit, ByVal DRItemHourBegin As String, ByVal DRItemHourEnd As String, ByVal cancel_event As Boolean)

        Dim HourTestFrom As Date
        Dim HourTestTo As Date

        ' Ustawienie wartosci porownawczych
        Dim DRItemHourBeginBF As DateTime = CDate(DRItemHourBegin)
        Dim DRItemHourEndBF As DateTime = CDate(DRItemHourEnd)

        ' zabezpieczenie przed bledem czasu
        ' WAZNE - daty w systemie rozpoczynaja sie od daty 01-01-0001

        ' Test hour from
        Try

            ' Zadzialanie - jesli blad to cancel_event bedzie ustawione na true
            HourTestFrom = CDate(myTextBoxFrom.Text)

            ' Ustalenie czy godzina poczatkowa mieści się w zakresie dla DR item
            If ((HourTestFrom < DRItemHourBeginBF) Or (HourTestFrom > DRItemHourEndBF)) Then cancel_event = True
        Catch ex As Exception
            ' Show message from provider
            cancel_event = True

        End Try

        ' Test hour to
        Try

            ' Zadzialanie - jesli blad to cancel_event bedzie ustawione na true
            HourTestTo = CDate(myTextBoxTo.Text)

            ' Ustalenie czy godzina koncowa mieści się w zakresie dla DR item
            If ((HourTestTo < DRItemHourBeginBF) Or (HourTestTo > DRItemHourEndBF)) Then cancel_event = True
        Catch ex As Exception
            ' Show message from provider
            cancel_event = True


        End Try

        ' Warunek jesli blad czasu
        If cancel_event = True Then

            ' Set error text
            provErrEntry.SetError(myTextBoxFrom, "Improper hour. Hour out of Daily Report element hours range.")
            provErrEntry.SetError(myTextBoxTo, "Improper hour. Hour out of Daily Report element hours range.")

        Else

            ' This branch runs only when both texts converted without error above, so CDate cannot
            ' throw here. Equal hours are rejected too, so 08:00 to 08:00 fails, as does 10:00 to
            ' 09:30.
            If CDate(myTextBoxTo.Text).ToBinary <= CDate(myTextBoxFrom.Text).ToBinary Then

                ' Set error text
                provErrEntry.SetError(myTextBoxFrom, "Improper hour. Hour from is later than hour to.")
                provErrEntry.SetError(myTextBoxTo, "Improper hour. Hour to is earlier than hour from.")

            Else

                'Set error text - pusty wiersz wyczysci bledy z provErrEntry
                provErrEntry.SetError(myTextBoxFrom, "")
                provErrEntry.SetError(myTextBoxTo, "")

            End If
        End If

    End Sub

    ''' <summary>
    ''' cancel_event is passed ByVal, so the caller's value never changes. The outcome is visible
    ''' only as the provider error on myTextBox.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)

        ' Jesli dlugosc tekstu = 0 wyswietla blad
        If myTextBox.Text.Length = 0 Then cancel_event = True

        ' jesli bad to wyswietlany jest text
        If cancel_event = True Then

            ' pokazanie provider error message
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")

        Else
            'Set error text - pusty wiersz wyczysci bledy z provErrEntry
            provErrEntry.SetError(myTextBox, "")

        End If

    End Sub

    ''' <summary>
    ''' Text is empty when no item is chosen, since the designer hides the text editor and the combo
    ''' cannot be typed into.
    ''' </summary>
    Private Sub procValidateCmbNoEmptyDX(ByVal myCmb As DevExpress.XtraEditors.ComboBoxEdit, ByVal cancel_event As Boolean)

        ' Jesli dlugosc tekstu = 0 wyswietla blad
        If myCmb.Text.Length = 0 Then cancel_event = True

        ' jesli bad to wyswietlany jest text
        If cancel_event = True Then

            ' pokazanie provider error message
            provErrEntry.SetError(myCmb, "Empty field not alowed !")

        Else
            'Set error text - pusty wiersz wyczysci bledy z provErrEntry
            provErrEntry.SetError(myCmb, "")

        End If

    End Sub

    ''' <summary>
    ''' An empty memo gets the provider error, and any text at all clears it.
    ''' </summary>
    Private Sub procValidateMemoNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.MemoEdit, ByVal cancel_event As Boolean)

        ' Jesli dlugosc tekstu = 0 wyswietla blad
        If myTextBox.Text.Length = 0 Then cancel_event = True

        ' jesli bad to wyswietlany jest text
        If cancel_event = True Then

            ' pokazanie provider error message
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")

        Else
            'Set error text - pusty wiersz wyczysci bledy z provErrEntry
            provErrEntry.SetError(myTextBox, "")

        End If

    End Sub

    ''' <summary>
    ''' A text passes only when it is not the blank pattern "  :", has exactly five characters and
    ''' converts with CDate; 08:30 passes, 25:00 fails. The result is reported only through
    ''' provErrEntry.
    ''' </summary>
    Private Sub procValidateTxtHourDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)

        If myTextBox.Text <> "  :" Then

            If myTextBox.Text.Length = 5 Then

                Try

                    ' zabezpieczenie przed bledem czasu
                    ' WAZNE - daty w systemie rozpoczynaja sie od daty 01-01-0001
                    Dim HourTest As Date = CDate(myTextBox.Text)

                Catch ex As Exception
                    ' Show message from provider
                    cancel_event = True

                End Try

            Else
                cancel_event = True
            End If

        Else
            cancel_event = True
        End If

        ' jesli bad to wyswietlany jest text
        If cancel_event = True Then

            ' pokazanie provider error message
            provErrEntry.SetError(myTextBox, "Improper time entry.")

        Else

            'Set error text - pusty wiersz wyczysci bledy z provErrEntry
            provErrEntry.SetError(myTextBox, "")

        End If

    End Sub

    ''' <summary>
    ''' e.Cancel is passed ByVal and so never set. Focus is allowed to leave the control, and the
    ''' error only shows as a provider mark.
    ''' </summary>
    Private Sub cmbStoppageType_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbStoppageType.Validating

        ' Sprawdzenie poprawności danych
        procValidateCmbNoEmptyDX(cmbStoppageType, e.Cancel)

    End Sub

    Private Sub txtHourFrom_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHourFrom.Validating

        ' Test wpisanej godziny
        procValidateTxtHourDX(txtHourFrom, e.Cancel)

    End Sub

    Private Sub txtHourTo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHourTo.Validating

        ' Test wpisanej godziny
        procValidateTxtHourDX(txtHourTo, e.Cancel)

    End Sub

    Private Sub txtStoppageDescription_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtStoppageDescription.Validating

        ' Sprawdzenie poprawności danych
        procValidateMemoNoEmptyDX(txtStoppageDescription, e.Cancel)

    End Sub

    ''' <summary>
    ''' Moving focus onto each editor and then to btnHelp raises that editor's Validating event,
    ''' which sets or clears its provider error. The checks run in tab order and stop at the first
    ''' invalid control. The range check comes last, so it only sees hours that already passed the
    ''' format check.
    ''' </summary>
    Private Function funValidateControls() As Boolean

        ' ################# KONTROLKA - przeniesienie focusa na przycisk i zalesienie focusa na comboboxie #########################

        'Ustawienie focusa na cmbStoppageType
        cmbStoppageType.Focus()

        ' Przeniesienie focusa na btnHelp
        btnHelp.Focus()

        ' Ustalenie czy cmbStoppageType jest pusty
        If funIsInvalidField(cmbStoppageType) Then Return False

        ' ################# KONTROLKA - przeniesienie focusa na przycisk i zalesienie focusa na textboxie #########################

        'Trigers txtHourFrom.OnValidating
        txtHourFrom.Focus()

        ' Przeniesienie focusa na btnHelp
        btnHelp.Focus()

        ' Ustalenie czy txtHourFrom jest pusty
        If funIsInvalidField(txtHourFrom) Then Return False

        ' ################# KONTROLKA - przeniesienie focusa na przycisk i zalesienie focusa na textboxie #########################

        'Trigers txtHourTo.OnValidating
        txtHourTo.Focus()

        ' Przeniesienie focusa na btnHelp
        btnHelp.Focus()

        ' Ustalenie czy txtHourTo jest pusty
        If funIsInvalidField(txtHourTo) Then Return False

        ' ################# KONTROLKA - przeniesienie focusa na przycisk i zalesienie focusa na memobox-ie ###########################

        ' Spowodowanie aktywacji OnValidating 
        txtStoppageDescription.Focus()

        ' Przeniesienie focusa na btnHelp
        btnHelp.Focus()

        ' Ustalenie czy txtStoppageDescription jest pusty
        If funIsInvalidField(txtStoppageDescription) Then Return False

        ' Ustalenie godzin czy godzna poczatku stoppage'a nie jest ustawiona poza godzina poczatku i konca wpisu daily report
        procValidateStoppageHours(txtHourFrom, txtHourTo, flagDRItemHourBegin, flagDRItemHourEnd, False)

        ' Ustalenie czy nie bylo bledow przy wpisywaniu godziny poczatku
        If funIsInvalidField(txtHourFrom) Then Return False

        ' Ustalenie czy nie bylo bledow przy wpisywaniu godziny konca
        If funIsInvalidField(txtHourTo) Then Return False

        ' Jesli doszlismy tutaj, to wynik funkcji to true
        Return True

    End Function

    Private Sub cbtCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtCancel.Click

        ' Zamkniecie formatki
        Me.Close()

    End Sub

    ''' <summary>
    ''' In View mode the button does nothing and Cancel is the only way out. In the other modes the
    ''' dialog closes after the save, including after a "not added" or "not updated" message.
    ''' </summary>
    Private Sub cbtOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtOK.Click

        ' Sprawdzenie czy mozna zamknac, jesli View to nie ma kontroli, bo formatka jest w trybie podgladu
        If flagOpenMode <> "View" Then

            ' Wywolanie funkcji kontrolujacej overall poprawnosci danych na formatce
            If funValidateControls() = False Then

                ' Jesli cos nie tak, to wyjdz z procedury
                flagCanClose = False
                ' Leaving without Close keeps the dialog open with the failing control focused.
                Exit Sub

            End If

            ' Tymczasowy obiekt stoppage'a
            With StoppageEdited

                ' Test of open mode
                Select Case flagOpenMode

                    ' A return value of 1 from UpdateNew means the record was added. Any other
                    ' value only shows a message.
                    Case "New"

                        ' Wprowadzenie danych
                        .DRItemItemStamp = flagDRItemItemStamp
                        .StoppageKind = cmbStoppageType.Text
                        .StoppageDate = flagDRStoppageDateTime
                        .HourFrom = txtHourFrom.Text
                        .HourTo = txtHourTo.Text
                        .Comments = txtStoppageDescription.Text
                        .OwnerVoyageNumber = flagOVN
                        .ChartererVoyageNumber = flagCVN
                        .StoppagePlace = flagPortName
                        .DRNumber = flagDRNumber

                        ' test warunku utworzenia nowego rekordu
                        If .UpdateNew(False, "") = 1 Then

                        Else
                            ' Wyswietlenie komunikatu o niedodaniu rekordu
                            XtraMessageBox.Show("Stoppage not added.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                    ' Changes are logged only after UpdateEdit returns 1. Each logged field is
                    ' compared with the Ghost copy, and the voyage numbers, place, report number
                    ' and entry stamp are saved without a log entry.
                    Case "Edit"

                        ' Wprowadzenie danych
                        .DRItemItemStamp = flagDRItemItemStamp
                        .StoppageKind = cmbStoppageType.Text
                        .StoppageDate = flagDRStoppageDateTime
                        .HourFrom = txtHourFrom.Text
                        .HourTo = txtHourTo.Text
                        .Comments = txtStoppageDescription.Text
                        .OwnerVoyageNumber = flagOVN
                        .ChartererVoyageNumber = flagCVN
                        .StoppagePlace = flagPortName
                        .DRNumber = flagDRNumber

                        ' Test warunku zapisania zmian rekordu
                        If .UpdateEdit(False, "") <> 1 Then

                            ' Wyswietlenie komunikatu o blednym pamietaniu zmian
                            XtraMessageBox.Show("Stoppage not updated.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        Else

                            ' ##############

                            ' Zbadanie czy stoppage date zostala zmieniona
                            If StoppageEdited.StoppageDate <> StoppageEditedGhost.StoppageDate Then

                                ' Wyslanie informacji do modułu log change
                                procLogInChangeDRItem(flagDRItemItemStamp _
                                                      , "Cargo operations stoppage date changed" _
                                                      , StoppageEditedGhost.StoppageDate.ToString _
                                                      , StoppageEdited.StoppageDate.ToString _
                                                      , "0")

                            End If
                            ' ##############

                            ' Zbadanie czy stoppage kind zostal zmieniony
                            If StoppageEdited.StoppageKind <> StoppageEditedGhost.StoppageKind Then

                                ' Wyslanie informacji do modułu log change
                                procLogInChangeDRItem(flagDRItemItemStamp _
                                                      , "Cargo operations stoppage type changed" _
                                                      , StoppageEditedGhost.StoppageKind _
                                                      , StoppageEdited.StoppageKind.ToString _
                                                      , "0")

                            End If
                            ' ##############

                            ' Zbadanie czy stoppage HourFrom zostal zmieniony
                            If StoppageEdited.HourFrom <> StoppageEditedGhost.HourFrom Then

                                ' Wyslanie informacji do modułu log change
                                procLogInChangeDRItem(flagDRItemItemStamp _
                                                      , "Cargo operations stoppage begin time changed" _
                                                      , StoppageEditedGhost.HourFrom _
                                                      , StoppageEdited.HourFrom _
                                                      , "0")

                            End If
                            ' ##############

                            ' Zbadanie czy stoppage HourTo zostal zmieniony
                            If StoppageEdited.HourTo <> StoppageEditedGhost.HourTo Then

                                ' Wyslanie informacji do modułu log change
                                procLogInChangeDRItem(flagDRItemItemStamp _
                                                      , "Cargo operations stoppage end time changed" _
                                                      , StoppageEditedGhost.HourTo _
                                                      , StoppageEdited.HourTo _
                                                      , "0")

                            End If
                            ' ##############

                            ' Zbadanie czy stoppage Comment zostal zmieniony
                            If StoppageEdited.Comments <> StoppageEditedGhost.Comments Then

                                ' Wyslanie informacji do modułu log change
                                procLogInChangeDRItem(flagDRItemItemStamp _
                                                      , "Cargo operations stoppage description changed" _
                                                      , StoppageEditedGhost.Comments _
                                                      , StoppageEdited.Comments _
                                                      , "0")

                            End If
                            ' ##############

                        End If

                End Select

            End With

            ' ustawienie flagi wartosci na true
            flagCanClose = True

            ' Zamkniecie formatki
            Me.Close()

        End If

    End Sub

    ''' <summary>
    ''' Writes one change log record. The DR item is loaded from StoppageEdited.DRItemItemStamp, and
    ''' ElementNumber joins its owner number and count, so ABC with count 3 gives "ABC - 3".
    ''' </summary>
    Private Sub procLogInChangeDRItem(ByVal nDRItemItemStamp As String, ByVal ChangeDescription As String, ByVal FromValue As String, ByVal ToValue As String, ByVal PictureStatus As String)

        ' Utworzenie nowego obiektu logu
        Dim NewWOLog = New clsLogChangesItem(Vessel.DatabaseConnectionString)

        ' Utworzenie obiektu dr item'u
        Dim DRItem = New clsDRItem(StoppageEdited.DRItemItemStamp, Vessel.DatabaseConnectionString, False, False)

        ' ustawienie lemenetow objektu klasy logow
        With NewWOLog

            ' Ustawienie stamp'a obiektu zmian
            .ElementItemStamp = DRItem.ItemStamp

            ' Ustawienie numeru obiektu do którego bedzie się odnosił LogChange
            .ElementNumber = DRItem.OwnerNumber & " - " & DRItem.Count.ToString

            ' Ustawienie opisu zmiany
            .ElementDescription = ChangeDescription

            ' Ustawienie daty powstania LogChange
            .LogDateTime = DateTime.Now

            ' ustawienie nazwy autora zmian
            .LogUserName = frmZALVINIA.ZALVINIA.User.UserSignature

            ' ustawienie nazwy stanowiwska autora zmian
            .LogUserPosition = frmZALVINIA.ZALVINIA.User.Position

            ' Poprzednia wartosc
            .FromValue = FromValue

            ' Nowa wartosc
            .ToValue = ToValue

            ' Status zalaczenia
            .LogPicture = PictureStatus

            ' Utworzenie nowego rekordu
            .UpdateNew(False, "")

        End With

    End Sub

    ''' <summary>
    ''' How help opens depends on the viewer and the file location chosen at login. A viewer,
    ''' location or language outside the listed values opens nothing and shows no message.
    ''' </summary>
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click

        ' Sprawdzenie jaki status mial Help przy logowaniu do systemu
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer

            ' ManageFrame decides whether another Help window may open, and when it refuses only a
            ' message is shown.
            Case "Help viewer"

                ' Generalna zaleznosc - ponizszy if zapobiega nakladaniu sie na siebie okienek form
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then

                    ' Tworzenie instancji formatki Help
                    Dim nFrmHelp = New frmHelp

                    ' Wpisanie adresu on-line
                    nFrmHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"

                    ' Wpisanie lokalnego adresu
                    nFrmHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    ' Sprawdzenei w ktorym folderze maja pojawic sie pliki
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation

                        ' Pliki maj apojawic sie On-line
                        Case "On-line"

                            ' Test czy jest dostep do internetu
                            If frmZALVINIA.ZALVINIA.TestInternetConnection Then

                                ' Wpisanie lokalizacji help files
                                nFrmHelp.HelpFilesLocation = "On-line"

                            Else

                                ' Wpisanie lokalizacji help files
                                nFrmHelp.HelpFilesLocation = "Local server"

                            End If

                            ' Test wyboru jezykowego
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                                ' An unlisted HelpLanguage leaves HelpFile unset on the help form.
                                Case "English"
                                    nFrmHelp.HelpFile = "3920_DailyReportStoppageNewEditDelete.html"

                                Case "Polish"
                                    nFrmHelp.HelpFile = "3920_DailyReportStoppageNewEditDeletePOL.html"

                            End Select


                            ' Pliki maj apojawic sie lokalnie
                        Case "Local server"

                            ' Wpisanie lokalizacji help files
                            nFrmHelp.HelpFilesLocation = "Local server"

                            ' Test wyboru jezykowego
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                                Case "English"
                                    nFrmHelp.HelpFile = "3920_DailyReportStoppageNewEditDelete.html"

                                Case "Polish"
                                    nFrmHelp.HelpFile = "3920_DailyReportStoppageNewEditDeletePOL.html"

                            End Select

                    End Select


                    ' uruchomienie okna help - niemodalne
                    nFrmHelp.Show()

                Else

                    ' Komunikat - przekroczona liczba okien
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If



            ' Unlike the Help viewer branch, this opens the file through the shell with no
            ' internet check and no fallback to the local server.
            Case "Web browser"

                ' Sprawdzenie jaki status jest dla lokaliazaji plikow
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation

                    ' jesli online
                    Case "On-line"

                        ' Sprawdzenie jaki status mial Language przy logowaniu do systemu
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                            Case "English"

                                ' Helpfile on line ENG
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3920_DailyReportStoppageNewEditDelete.html")

                            Case "Polish"

                                ' Helpfile on line PL
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3920_DailyReportStoppageNewEditDeletePOL.html")

                        End Select


                        ' Sprawdzenie jaki status jest dla lokaliazaji plikow
                    Case "Local server"

                        ' Sprawdzenie jaki status mial Language przy logowaniu do systemu
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                            Case "English"

                                ' Hepfile query local ENG
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3920_DailyReportStoppageNewEditDelete.html")

                            Case "Polish"

                                ' Hepfile query local PL
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3920_DailyReportStoppageNewEditDeletePOL.html")

                        End Select

                End Select


        End Select

    End Sub

End Class
