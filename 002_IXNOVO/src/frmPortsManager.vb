' Shows the stored ports in a grid and lets the user add, edit and delete them through dialogs,
' import a whole list from an Excel workbook, open help and print the grid. PortsList is both the
' data source of gridPorts and the list that grid row indexes are used against, so every rebind
' points the grid at the current PortsList. The focused port's ItemStamp is kept in
' SelectedPortItemStamp and mirrored into
' frmZALVINIA.ZALVINIA.Frames("PortsManager").ItemSelectedKeys("lstPorts").ItemKey, which the edit
' and delete paths read. After a modal dialog closes, that entry's MustRefresh flag decides
' whether procRefreshData reloads the list and refocuses a row. The wait form opened in the
' constructor stays up until Load has bound the data.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.ButtonsPanelControl

Public Class frmPortsManager

#Region "Form properties declarations-==============================================="

    Public flagCanClose As Boolean = False  'If true, user can close the form-used in Form Closing sub
    ''' <summary>
    ''' ItemStamp of the focused port, or empty when no row is focused; FocusedRowChanged,
    ''' procRefreshData, RemoteSelectPort and procDeletePort write it, and most of them copy it into
    ''' the shared ItemKey.
    ''' </summary>
    Public SelectedPortItemStamp As String = ""
    Private VesselsConnectionString As String = ""
    ''' <summary>
    ''' Row indexes that the grid reports (GetFocusedDataSourceRowIndex, ListSourceRowIndex) are
    ''' used directly as indexes into this list, so it must be the object the grid is bound to. It
    ''' is replaced after a new port is saved and after a complete import.
    ''' </summary>
    Private PortsList As clsPortList
    Private tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager
#End Region

    'Form load/close handlers
#Region "Form related-============================================================"

    ''' <summary>
    ''' Sizes the form, stores the connection string and shows the wait form, which is left open
    ''' until frmPortsManager_Load closes it. PortsList is built while the wait form is showing.
    ''' </summary>
    Public Sub New(ByVal nVesselsConnectionString As String)
        InitializeComponent()
        Call modCom.GetFormSize(Me, False)

        flagCanClose = True
        VesselsConnectionString = nVesselsConnectionString

        'Display splash screen while form elements have been loading and data retrieved
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))

        PortsList = New clsPortList(VesselsConnectionString)
    End Sub

    Private Sub frmPortsManager_Deactivate(sender As Object, e As EventArgs) Handles MyBase.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    Private Sub frmPortsManager_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Call modCom.SaveFormSize(Me, Nothing)
        ' Reports the close to frmZALVINIA.ZALVINIA's frame bookkeeping under the name
        ' "PortsManager"; the help button uses the same ManageFrame method with "Open" for the
        ' "Help" frame.
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "PortsManager", 1, "View")
    End Sub

    Private Sub frmPortsManager_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Any owned form blocks closing, for example a popPortCommon popup opened with Show(Me)
        ' from RowCellClick, so the user has to close it first.
        If Me.OwnedForms.Count <> 0 Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Order matters: fonts are scaled before the saved size is applied again, data is bound before
    ''' the wait form is closed, and the buttons are set last from the shared selection key.
    ''' </summary>
    Private Sub frmPortsManager_Load(sender As Object, e As EventArgs) Handles Me.Load
        'Doskalowanie DPI
        Dim g As Graphics = Me.CreateGraphics()
        ' Most fonts are scaled by 100 / DpiX. At 120 DPI a 10 pt font becomes 10 * 100 / 120 ≈
        ' 8.33 pt. At 96 DPI nothing is changed.
        If (Not g.DpiX = 96) Then
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / g.DpiX)
            ' The popup menu alone uses 96 rather than 100, so at 120 DPI its 10 pt font becomes
            ' exactly 8 pt.
            Me.popmnuPorts.Font = New Font(Me.popmnuPorts.Font.FontFamily, Me.popmnuPorts.Font.Size * 96 / g.DpiX)
            Me.gboxPorts.Font = New Font(Me.gboxPorts.Font.FontFamily, Me.gboxPorts.Font.Size * 100 / g.DpiX)
            Me.cbtNew.Font = New Font(Me.cbtNew.Font.FontFamily, Me.cbtNew.Font.Size * 100 / g.DpiX)
            Me.cbtEdit.Font = New Font(Me.cbtEdit.Font.FontFamily, Me.cbtEdit.Font.Size * 100 / g.DpiX)
            Me.cbtDelete.Font = New Font(Me.cbtDelete.Font.FontFamily, Me.cbtDelete.Font.Size * 100 / g.DpiX)
            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / g.DpiX)
            Me.gridPorts.Font = New Font(Me.gridPorts.Font.FontFamily, Me.gridPorts.Font.Size * 100 / g.DpiX)
            Me.mycolIsEUPortCommon.AppearanceHeader.Font = New Font(Me.mycolIsEUPortCommon.AppearanceHeader.Font.FontFamily, Me.mycolIsEUPortCommon.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.mycolIsEUPortCommon.AppearanceCell.Font = New Font(Me.mycolIsEUPortCommon.AppearanceCell.Font.FontFamily, Me.mycolIsEUPortCommon.AppearanceCell.Font.Size * 100 / g.DpiX)
            Me.mycolIsEUPortToDateCommon.AppearanceHeader.Font = New Font(Me.mycolIsEUPortToDateCommon.AppearanceHeader.Font.FontFamily, Me.mycolIsEUPortToDateCommon.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.mycolIsEUPortToDateCommon.AppearanceCell.Font = New Font(Me.mycolIsEUPortToDateCommon.AppearanceCell.Font.FontFamily, Me.mycolIsEUPortToDateCommon.AppearanceCell.Font.Size * 100 / g.DpiX)
            Me.colPortNameCommon.AppearanceHeader.Font = New Font(Me.colPortNameCommon.AppearanceHeader.Font.FontFamily, Me.colPortNameCommon.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colPortNameCommon.AppearanceCell.Font = New Font(Me.colPortNameCommon.AppearanceCell.Font.FontFamily, Me.colPortNameCommon.AppearanceCell.Font.Size * 100 / g.DpiX)
            Me.colPortCountryCommon.AppearanceHeader.Font = New Font(Me.colPortCountryCommon.AppearanceHeader.Font.FontFamily, Me.colPortCountryCommon.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colPortCountryCommon.AppearanceCell.Font = New Font(Me.colPortCountryCommon.AppearanceCell.Font.FontFamily, Me.colPortCountryCommon.AppearanceCell.Font.Size * 100 / g.DpiX)
            Me.colPrefixCommon.AppearanceHeader.Font = New Font(Me.colPrefixCommon.AppearanceHeader.Font.FontFamily, Me.colPrefixCommon.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colPrefixCommon.AppearanceCell.Font = New Font(Me.colPrefixCommon.AppearanceCell.Font.FontFamily, Me.colPrefixCommon.AppearanceCell.Font.Size * 100 / g.DpiX)
        End If
        g.Dispose()
        Call modCom.GetFormSize(Me, False)
        Call procGetData()
        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()
        ' The buttons follow the shared ItemKey, not SelectedPortItemStamp; when that key is
        ' empty, Edit and Delete start disabled.
        Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("PortsManager").ItemSelectedKeys("lstPorts").ItemKey)
    End Sub
    ''' <summary>
    ''' RefreshMode "New" rebuilds the whole list, "Edit" reloads only the matching port in place,
    ''' and "Delete" removes the port from memory only, after the caller has deleted it from the
    ''' database. Any other mode just rebinds. Afterwards the shared ItemKey is rewritten and the
    ''' port is focused through RemoteSelectPort.
    ''' </summary>
    Public Sub procRefreshData(ByVal SelectedPort As String, ByVal RefreshMode As String)

        Select Case RefreshMode
            Case "New"
                'Po wprowadzeniu nowego portu musimy odświeżyc PortsList
                PortsList = New clsPortList(VesselsConnectionString)
            Case "Edit"
                ' Linear search by ItemStamp. If no port matches, nothing is reloaded and only the
                ' rebind below happens.
                For i = 0 To PortsList.Count - 1
                    If PortsList.Item(i).ItemStamp = SelectedPort Then
                        'Editing item
                        PortsList.Item(i).LoadByItemStamp(PortsList.Item(i).ItemStamp)
                        Exit For
                    End If
                Next
            Case "Delete"
                'Usuwanie portu z listy
                For i = 0 To PortsList.Count - 1
                    If PortsList.Item(i).ItemStamp = SelectedPort Then
                        'Deleting item
                        PortsList.RemoveAt(i)
                        ' Clearing SelectedPort keeps the removed stamp from being focused again
                        ' below.
                        SelectedPort = ""
                        Exit For
                    End If
                Next
        End Select

        'Refresh data:
        gridPorts.DataSource = PortsList
        gridPorts.MainView.RefreshData()

        'Wymuśmy odświeżenie całego wiersza
        If RefreshMode <> "Delete" Then SelectedPortItemStamp = SelectedPort
        frmZALVINIA.ZALVINIA.Frames("PortsManager").ItemSelectedKeys("lstPorts").ItemKey = SelectedPortItemStamp
        ' A change of FocusedRowHandle raises FocusedRowChanged, which updates the shared key and
        ' the buttons again.
        Call RemoteSelectPort(SelectedPortItemStamp)
    End Sub
    ''' <summary>
    ''' Public, so other code can highlight a port by its ItemStamp. The search runs over the
    ''' display text of the "ItemStamp" column, starting at row 0. A result of Integer.MinValue (not
    ''' found) leaves the focus where it is. An exception leaves RowHandle at 0, which focuses the
    ''' first row. SelectedPortItemStamp takes the requested stamp even when no row matches.
    ''' </summary>
    Public Sub RemoteSelectPort(ByVal SelectedPort As String)
        'Implementacja tzw. "remote control" czyli podświetlenie
        'konkretnego portu w gridzie
        Dim RowHandle As Integer = 0
        Dim RowColItemStamp As DevExpress.XtraGrid.Columns.GridColumn = gviewMainView.Columns("ItemStamp")
        Try
            SelectedPortItemStamp = SelectedPort
            'Poszukaj
            RowHandle = gviewMainView.LocateByDisplayText(0, RowColItemStamp, SelectedPortItemStamp)
        Catch ex As Exception
        End Try
        If RowHandle <> Integer.MinValue Then gviewMainView.FocusedRowHandle = RowHandle
    End Sub
    ''' <summary>
    ''' Works in two stages. First the buttons and menu items are set from whether a port is
    ''' selected; then access rights are checked. GetAccessGranted is asked only about controls that
    ''' are still enabled, so rights can turn a control off but never on.
    ''' </summary>
    Private Sub procSetUpButtons(ByVal SelectedItem As String)
        If SelectedItem = "" Then
            'No item is selected
            Me.cbtEdit.Enabled = False
            Me.cbtDelete.Enabled = False
            Me.cbtNew.Enabled = True
            Me.popmnuPorts.Items("NewPort").Enabled = True
            Me.popmnuPorts.Items("EditPort").Enabled = False
            Me.popmnuPorts.Items("DeletePort").Enabled = False
        Else
            'Enable all buttons
            Me.cbtEdit.Enabled = True
            Me.cbtDelete.Enabled = True
            Me.cbtNew.Enabled = True
            Me.popmnuPorts.Items("NewPort").Enabled = True
            Me.popmnuPorts.Items("EditPort").Enabled = True
            Me.popmnuPorts.Items("DeletePort").Enabled = True
        End If

        'Check access rights
        If Me.cbtNew.Enabled Then Me.cbtNew.Enabled = GetAccessGranted("frmPortsManagerCommon", "cbtNew", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If Me.cbtEdit.Enabled Then Me.cbtEdit.Enabled = GetAccessGranted("frmPortsManagerCommon", "cbtEdit", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If Me.cbtDelete.Enabled Then Me.cbtDelete.Enabled = GetAccessGranted("frmPortsManagerCommon", "cbtDelete", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        ' cbtImportPorts is never enabled by the first stage, so once access turns it off it stays
        ' off for the life of the form.
        If Me.cbtImportPorts.Enabled Then Me.cbtImportPorts.Enabled = GetAccessGranted("frmPortsManagerCommon", "cbtImportPorts", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        If Me.popmnuPorts.Items("NewPort").Enabled Then Me.popmnuPorts.Items("NewPort").Enabled = GetAccessGranted("frmPortsManagerCommon", "NewPort", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If Me.popmnuPorts.Items("EditPort").Enabled Then Me.popmnuPorts.Items("EditPort").Enabled = GetAccessGranted("frmPortsManagerCommon", "EditPort", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If Me.popmnuPorts.Items("DeletePort").Enabled Then Me.popmnuPorts.Items("DeletePort").Enabled = GetAccessGranted("frmPortsManagerCommon", "DeletePort", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
    End Sub
    ''' <summary>
    ''' Binds PortsList and reads the ItemStamp of the focused row. Integer.MinValue means no row is
    ''' focused. Exceptions are ignored, which leaves SelectedPortItemStamp unchanged (empty on
    ''' first load).
    ''' </summary>
    Private Sub procGetData()
        gridPorts.DataSource = PortsList
        gridPorts.MainView.RefreshData()
        If gviewMainView.FocusedRowHandle <> Integer.MinValue Then
            Try
                SelectedPortItemStamp = PortsList.Item(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The toolbar buttons and the popup menu items call the same three procedures, so changes to
    ''' New, Edit and Delete belong there.
    ''' </summary>
    Private Sub cbtNew_Click(sender As Object, e As EventArgs) Handles cbtNew.Click
        Call procNewPort()
    End Sub
    Private Sub cbtEdit_Click(sender As Object, e As EventArgs) Handles cbtEdit.Click
        Call procEditPort()
    End Sub
    Private Sub cbtDelete_Click(sender As Object, e As EventArgs) Handles cbtDelete.Click
        Call procDeletePort()
    End Sub
    Private Sub NewPort_Click(sender As Object, e As EventArgs) Handles NewPort.Click
        Call procNewPort()
    End Sub
    Private Sub EditPort_Click(sender As Object, e As EventArgs) Handles EditPort.Click
        Call procEditPort()
    End Sub
    Private Sub DeletePort_Click(sender As Object, e As EventArgs) Handles DeletePort.Click
        Call procDeletePort()
    End Sub
    Private Sub cbtImportPorts_Click(sender As Object, e As EventArgs) Handles cbtImportPorts.Click
        Call procImportPorts()
    End Sub

    ''' <summary>
    ''' The dialog is modal. Afterwards the shared entry's MustRefresh flag decides whether the list
    ''' is rebuilt, and whatever ItemKey holds at that moment becomes the focused port.
    ''' </summary>
    Private Sub procNewPort()
        Dim FormToOpen As New dlgPortNewEdit(frmZALVINIA.ZALVINIA.VesselsConnectionString)
        FormToOpen.flagOpenMode = "New"
        'Ustawiamy właściwości edytowanego portu jako pusty
        FormToOpen.PortEdited.LoadByItemStamp("")
        FormToOpen.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        FormToOpen.Dispose()

        If frmZALVINIA.ZALVINIA.Frames("PortsManager").ItemSelectedKeys("lstPorts").MustRefresh Then
            Call procRefreshData(frmZALVINIA.ZALVINIA.Frames("PortsManager").ItemSelectedKeys("lstPorts").ItemKey, "New")
        End If
    End Sub
    Private Sub procEditPort()
        Dim FormToOpen As New dlgPortNewEdit(frmZALVINIA.ZALVINIA.VesselsConnectionString)
        FormToOpen.flagOpenMode = "Edit"
        ' The port to edit comes from the shared ItemKey, so that key must point at the focused
        ' row; FocusedRowChanged keeps the two in step.
        FormToOpen.PortEdited.LoadByItemStamp(frmZALVINIA.ZALVINIA.Frames("PortsManager").ItemSelectedKeys("lstPorts").ItemKey)
        FormToOpen.ShowDialog()
        FormToOpen.Dispose()

        If frmZALVINIA.ZALVINIA.Frames("PortsManager").ItemSelectedKeys("lstPorts").MustRefresh Then
            ' "Edit" mode reloads only this port in place instead of rebuilding the whole list.
            Call procRefreshData(frmZALVINIA.ZALVINIA.Frames("PortsManager").ItemSelectedKeys("lstPorts").ItemKey, "Edit")
        End If
    End Sub
    ''' <summary>
    ''' Asks for confirmation, loads the selected port into a new clsPort and deletes it from the
    ''' database. Only on success is it removed from PortsList; then a new focused port is chosen
    ''' and the key and buttons are updated. Answering No or a failed delete only shows a message.
    ''' </summary>
    Private Sub procDeletePort()
        Dim portToDelete As clsPort

        If XtraMessageBox.Show("Delete selected port ?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            portToDelete = New clsPort(frmZALVINIA.ZALVINIA.VesselsConnectionString)
            portToDelete.LoadByItemStamp(frmZALVINIA.ZALVINIA.Frames("PortsManager").ItemSelectedKeys("lstPorts").ItemKey)
            ' Only a return value of exactly 1 counts as success; any other value is reported as
            ' "Port not deleted."
            If portToDelete.UpdateDelete(False, "") = 1 Then
                Call procRefreshData(frmZALVINIA.ZALVINIA.Frames("PortsManager").ItemSelectedKeys("lstPorts").ItemKey, "Delete")

                'Choose default item from the list
                If gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
                    SelectedPortItemStamp = PortsList.Item(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
                Else
                    SelectedPortItemStamp = ""
                End If
                frmZALVINIA.ZALVINIA.Frames("PortsManager").ItemSelectedKeys("lstPorts").ItemKey = SelectedPortItemStamp

                Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("PortsManager").ItemSelectedKeys("lstPorts").ItemKey)
            Else
                'Port not deleted
                XtraMessageBox.Show("Port not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Else
            'Port not deleted
            XtraMessageBox.Show("Port not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Asks twice, first for confirmation and then for the file; the file dialog opens on the
    ''' user's desktop. The value returned by funImportPorts is not used.
    ''' </summary>
    Private Sub procImportPorts()
        Dim strPortsPathFile As String = ""

        If XtraMessageBox.Show("Import ports list?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            'Funkcja importuje plik Excela z listą portów
            dlgLoadFilePortsList.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

            Select Case dlgLoadFilePortsList.ShowDialog()
                Case System.Windows.Forms.DialogResult.OK
                    strPortsPathFile = dlgLoadFilePortsList.FileName
                    funImportPorts(strPortsPathFile)
                Case Else
                    'wyjdz, nie mamy pliku
                    XtraMessageBox.Show("Ports list file not loaded.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Select
        Else
            XtraMessageBox.Show("Ports list not imported.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Reads the "PORTS" sheet through late-bound Excel automation. Columns A to D of each row are
    ''' the name, country, prefix and EU flag. The import is all-or-nothing: the stored list is
    ''' replaced only when every row saves. The function returns 0 in every path, either from the
    ''' empty-path check or from the initial Nothing.
    ''' </summary>
    Private Function funImportPorts(ByVal strPortsPathFile As String) As Integer
        'Funkcja importuje listę portów z pliku excela do bazy danych
        funImportPorts = Nothing
        ' Reading starts at sheet row 1, so the sheet has no header row. If rows 1–3 are filled
        ' and A4 is empty, the loop runs three times and counts 3 records in the file.
        Dim intRecord As Integer = 1
        Dim intCountRecordsInFile As Integer = 0
        Dim intCountRecordsImported As Integer = 0
        Dim strError As String = "Port import results" & vbLf
        Dim oXLAppp
        If strPortsPathFile = "" Then
            funImportPorts = 0
            Exit Function
        End If

        'Create clsPortList object
        Dim mVesselList As New clsPortList(VesselsConnectionString)

        'Odwołujemy się do skoroszytu I RUUUUSZAAAAAM po Excelu
        Dim oBookp
        Dim oSheetp
        'Begin review ports
        Try
            'Operujemy od tego momentu na Excelu
            oXLAppp = CreateObject("Excel.Application")
            Dim oBooksp
            oBooksp = oXLAppp.Workbooks
            ' The third argument of Workbooks.Open is ReadOnly, so the user's file is not changed.
            oBookp = oBooksp.Open(strPortsPathFile, , True)

            'Przeglądamy raport do ostatniego rekordu (wg kolumny A)
            oSheetp = oBookp.Worksheets("PORTS")
            ' Every stored port is deleted once the PORTS sheet is open, before its first row is
            ' saved, so an import replaces the whole list instead of adding to it.
            mVesselList.DeleteAll()
            Do While Not IsNothing(oSheetp.Range("A" & intRecord.ToString).Value) 'Do ostatniego rekordu
                intCountRecordsInFile += 1
                'Wiemy, o którą komórkę chodzi
                'Wykonanie i powiązanie zmiennej
                'Od razu zapisujemy rekord.
                If Not IsNothing(oSheetp.Range("A" & intRecord.ToString).Value) Then
                    Dim varVesselp As New clsPort(VesselsConnectionString)
                    'Name=A
                    If oSheetp.Range("A" & intRecord.ToString).Value.ToString <> "" Then varVesselp.PortNameCommon = oSheetp.Range("A" & intRecord.ToString).Value.ToString
                    'Country=B
                    If Not IsNothing(oSheetp.Range("B" & intRecord.ToString).Value) Then
                        If oSheetp.Range("B" & intRecord.ToString).Value.ToString <> "" Then varVesselp.PortCountryCommon = oSheetp.Range("B" & intRecord.ToString).Value.ToString
                    End If
                    'Prefix=C
                    If Not IsNothing(oSheetp.Range("C" & intRecord.ToString).Value) Then
                        If oSheetp.Range("C" & intRecord.ToString).Value.ToString <> "" Then varVesselp.PrefixCommon = oSheetp.Range("C" & intRecord.ToString).Value.ToString
                    End If
                    'Is EU port
                    If Not IsNothing(oSheetp.Range("D" & intRecord.ToString).Value) Then
                        ' Only the exact text "Y" marks an EU port. Any other text or an empty D
                        ' cell stores False.
                        If oSheetp.Range("D" & intRecord.ToString).Value.ToString = "Y" Then
                            varVesselp.IsEUPortCommon = True
                        Else
                            varVesselp.IsEUPortCommon = False
                        End If
                    Else
                        varVesselp.IsEUPortCommon = False
                    End If
                    ' A result of 1 counts as imported. Any other result adds the row number to
                    ' the report, for example "Records: 5 - import error".
                    Dim result As Integer = varVesselp.UpdateNew(False, "")
                    If result = 1 Then
                        intCountRecordsImported += result
                    Else
                        strError = strError & "Records: " & intRecord.ToString & " - import error" & vbLf
                    End If
                End If
                intRecord += 1
            Loop
            ' Marking the workbook as saved keeps Close from prompting. Quit, dropping the
            ' reference and GC.Collect let the COM references be released so the Excel process can
            ' end.
            oBookp.saved = True
            oBookp.close()
            oXLAppp.Quit()
            oXLAppp = Nothing
            GC.Collect()

            strError = strError & "Records imported: " & intCountRecordsImported.ToString

            ' Every row must have saved. If the file has 10 rows and 9 are saved, the counts
            ' differ and the old list is put back.
            If intCountRecordsInFile = intCountRecordsImported Then
                PortsList = New clsPortList(VesselsConnectionString)
                gridPorts.DataSource = PortsList
                gridPorts.MainView.RefreshData()
                If gviewMainView.FocusedRowHandle <> Integer.MinValue Then
                    Try
                        SelectedPortItemStamp = PortsList.Item(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
                    Catch ex As Exception
                    End Try
                End If
                XtraMessageBox.Show("Ports list imported successfully. Imported " & intCountRecordsImported & " records", "Import result", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Else
                ' The stored list is put back: the ports saved from the workbook are deleted and
                ' the ports deleted above are saved again.
                Dim mImportedList As New clsPortList(VesselsConnectionString)
                mImportedList.DeleteAll()
                For Each mPort As clsPort In mVesselList
                    mPort.UpdateNew(False, "")
                Next
                XtraMessageBox.Show("Ports list NOT imported successfully, the previous list is kept." & vbLf & strError, "Import result", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            ' Any failure lands here, such as Excel being unavailable, the sheet missing or a read
            ' error. Excel is closed, and a failure of Quit itself is ignored.
            oSheetp = Nothing
            oBookp = Nothing
            Try
                oXLAppp.Quit()
            Catch exx As Exception
            End Try
            oXLAppp = Nothing
            GC.Collect()
            ' intRecord is the sheet row that was being read when the error was raised.
            XtraMessageBox.Show("Ports list import error at record: " & intRecord.ToString & vbLf & ex.Message)
        End Try
    End Function


#End Region

    'Grid handlers
#Region "Grid-related functions-==================================================="

    ''' <summary>
    ''' Supplies images for the two unbound columns. ListSourceRowIndex is used directly as an index
    ''' into PortsList. Images 4 and 5 mark True for each column, and image 3 marks False for both.
    ''' </summary>
    Private Sub gviewMainView_CustomUnboundColumnData(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles gviewMainView.CustomUnboundColumnData
        'Grid-unbound column image implementation-
        'Handles EU member
        If e.Column.FieldName = "mycolIsEUPortCommon" And e.IsGetData = True Then
            If Me.PortsList.Item(e.ListSourceRowIndex).IsEUPortCommon Then
                e.Value = imlIML.Images.Item(4)
            Else
                e.Value = imlIML.Images.Item(3)
            End If
        End If
        'Handles EU member is "to date"
        If e.Column.FieldName = "mycolIsEUPortToDateCommon" And e.IsGetData = True Then
            If Me.PortsList.Item(e.ListSourceRowIndex).IsEUPortToDateCommon Then
                e.Value = imlIML.Images.Item(5)
            Else
                e.Value = imlIML.Images.Item(3)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The single point where grid focus is copied into SelectedPortItemStamp and the shared
    ''' ItemKey, after which the buttons are recalculated. When no row is focused, both become
    ''' empty.
    ''' </summary>
    Private Sub gviewMainView_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gviewMainView.FocusedRowChanged
        If gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedPortItemStamp = PortsList.Item(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedPortItemStamp = ""
        End If
        frmZALVINIA.ZALVINIA.Frames("PortsManager").ItemSelectedKeys("lstPorts").ItemKey = SelectedPortItemStamp
        Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("PortsManager").ItemSelectedKeys("lstPorts").ItemKey)
    End Sub
    Private Sub gviewMainView_DoubleClick(sender As Object, e As EventArgs) Handles gviewMainView.DoubleClick
        ' Going through cbtEdit.Enabled means a double-click obeys the same selection and
        ' access-right checks as the button.
        If Me.cbtEdit.Enabled Then Call procEditPort()
    End Sub

    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        Me.Close()
    End Sub
    Private Sub gboxPorts_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxPorts.CustomButtonClick
        ' The button's visible position picks the action (0 is help, 1 is print preview), so
        ' reordering or hiding buttons in gboxPorts changes what each one does.
        Dim ClickedButtonTag As Integer = e.Button.Properties.VisibleIndex
        Select Case ClickedButtonTag
            Case 0
                ' A HelpFilesViewer value other than "Help viewer" or "Web browser" does nothing.
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case "Help viewer"
                        'Wywołujemy frmHelp
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                            Dim frmCrewHelp As New frmHelp
                            frmCrewHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            frmCrewHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                                Case "On-line"
                                    ' If the on-line location is configured but the internet test
                                    ' fails, the help form is switched to the local server.
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection Then
                                        frmCrewHelp.HelpFilesLocation = "On-line"
                                    Else
                                        frmCrewHelp.HelpFilesLocation = "Local server"
                                    End If
                                    ' A HelpLanguage other than English or Polish leaves HelpFile
                                    ' unset before the form is shown.
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            frmCrewHelp.HelpFile = "2200_PortsCommon.html"
                                        Case "Polish"
                                            frmCrewHelp.HelpFile = "2200_PortsCommonPOL.html"
                                    End Select
                                Case "Local server"
                                    'MUSIMY Czytac z serwera LOKALNEGO-frmHelp automatycznie przeniesie nas w obszar local
                                    frmCrewHelp.HelpFilesLocation = "Local server"
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            frmCrewHelp.HelpFile = "2200_PortsCommon.html"
                                        Case "Polish"
                                            frmCrewHelp.HelpFile = "2200_PortsCommonPOL.html"
                                    End Select
                            End Select
                            frmCrewHelp.Show()
                        Else
                            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    Case "Web browser"
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        ' In the web browser mode, Process.Start opens the page
                                        ' with the system's default handler, built from the
                                        ' on-line help directory setting.
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2200_PortsCommon.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2200_PortsCommonPOL.html")
                                End Select
                            Case "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2200_PortsCommon.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2200_PortsCommonPOL.html")
                                End Select
                        End Select
                End Select

            Case 1
                'Print preview
                Dim defCurs As Cursor = Cursor.Current
                Cursor.Current = Cursors.WaitCursor
                ' The document is built before AutoFitToPagesWidth = 1 scales it to one page wide,
                ' and only then is the preview shown; the wait cursor is restored afterwards.
                Me.PrintableComponentLinkPorts.CreateDocument()
                Me.PrintableComponentLinkPorts.PrintingSystem.Document.AutoFitToPagesWidth = 1
                Me.PrintableComponentLinkPorts.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)
                Cursor.Current = defCurs
        End Select
    End Sub
    ''' <summary>
    ''' A click on the port name cell closes any open port popups and opens a new one at the click
    ''' position for SelectedPortItemStamp, the focused row. A click on any other column only closes
    ''' the popups. Each popup is owned by this form, so it blocks closing until it is gone.
    ''' </summary>
    Private Sub gviewMainView_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles gviewMainView.RowCellClick
        'Trzeba sprawdzic, czy kliknięto w komórkę nazwy portu
        If e.Column.FieldName = "PortNameCommon" Then
            Dim frm As Form
            For Each frm In Me.OwnedForms
                ' Only owned forms tagged "POPUP", as set just below, are closed; any error while
                ' closing one is ignored.
                If frm.Tag Is "POPUP" Then
                    Try
                        CType(frm, popPortCommon).Close()
                    Catch ex As Exception
                    End Try
                End If
            Next

            Dim mPort As New clsPort(VesselsConnectionString)
            mPort.LoadByItemStamp(SelectedPortItemStamp)
            ' The popup opens in "View" mode for the "PortsManager" frame, at the click
            ' coordinates e.X and e.Y.
            Dim frmPop As New popPortCommon(mPort, VesselsConnectionString, "View", "PortsManager", e.X, e.Y)
            frmPop.Tag = "POPUP"
            frmPop.Show(Me)

        Else
            Dim frm As Form
            For Each frm In Me.OwnedForms
                If frm.Tag Is "POPUP" Then
                    Try
                        CType(frm, popPortCommon).Close()
                    Catch ex As Exception
                    End Try
                End If
            Next

        End If

    End Sub
#End Region

End Class
