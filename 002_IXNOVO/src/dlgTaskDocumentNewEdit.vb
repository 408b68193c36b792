''' <summary>
''' A dialog that links one document, picked from a lookup list, to an entry in a task header's
''' document collection, in "New", "Edit" or "View" mode. The constructor only stores the mode, the
''' owner task, the task-document key and the vessel. Load scales the fonts and calls
''' procRefreshData, which binds the lookup, then either creates a blank entry ("New") or selects
''' the stored document ("Edit", "View"), and finally calls procSetUpButtons. OK validates the
''' lookup, writes the chosen key into the entry and loads its document. Any other close in "New"
''' mode removes the blank entry again, and flagCanClose tells FormClosing which kind of close it
''' is.
''' </summary>
Public Class dlgTaskDocumentNewEdit
    ''' <summary>
    ''' Set True only by OK before it calls Close. FormClosing reads it to tell a confirmed close
    ''' (show SplashUpdated) from a cancel (discard the new entry).
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' True only while the lookup is being rebound, so that EditValueChanged ignores the changes
    ''' this causes.
    ''' </summary>
    Public flagLoadingData As Boolean = False
    ''' <summary>
    ''' Compared as literal strings "New", "Edit" or "View" throughout the form.
    ''' </summary>
    Public flagOpenMode As String
    Public flagTaskItemStamp As String
    ''' <summary>
    ''' Key of the edited entry in TADocumentsCollection. In "New" mode procRefreshData replaces it
    ''' with the key that NewDocument returns.
    ''' </summary>
    Public flagTaskDocumentItemStamp As String
    ''' <summary>
    ''' Key of the document picked in the lookup. EditValueChanged sets it, and OK copies it into
    ''' the entry.
    ''' </summary>
    Public flagDocumentItemStamp As String

    ''' <summary>
    ''' Task whose TADocuments collection this dialog changes in place, not through a copy.
    ''' </summary>
    Public MyOwnerTask As clsTAHeader
    Public MyOwnerFormDialog As dlgTaskNewEdit
    Private DocumentsList As clsDocumentList
    Private Vessel As clsVessel
    ''' <summary>
    ''' Loads no data here. Binding and entry creation wait for Load, after the Owner is known.
    ''' </summary>
    Public Sub New(ByVal OpenMode As String, ByVal TaskEdited As clsTAHeader, ByVal TaskDocumentItemStamp As String, ByVal relVessel As clsVessel)
        InitializeComponent()
        flagOpenMode = OpenMode
        MyOwnerTask = TaskEdited
        flagTaskDocumentItemStamp = TaskDocumentItemStamp
        Vessel = relVessel
    End Sub

    ''' <summary>
    ''' Cancel, the window's close box and OK all pass through here. e.Cancel is always left False
    ''' in non-View modes, so closing is never blocked.
    ''' </summary>
    Private Sub dlgTaskDocumentNewEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If flagOpenMode <> "View" Then
            If flagCanClose = False Then
                If flagOpenMode = "New" Then
                    ' Undoes the NewDocument call in procRefreshData, so cancelling a "New" dialog
                    ' leaves the collection as it was before.
                    MyOwnerTask.TADocuments.TADocumentsCollection.Remove(flagTaskDocumentItemStamp)
                End If
                flagCanClose = True
                e.Cancel = False
            Else
                ' Reached only after OK has set flagCanClose, which means the entry was updated.
                SplashUpdated.ShowDialog(Me)
                e.Cancel = False
            End If
        End If
    End Sub

    Private Sub dlgTaskDocumentNewEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The Graphics object is used only to read DpiX and is disposed right after.
        Dim PrintGraphics As System.Drawing.Graphics = Me.CreateGraphics()
        If (PrintGraphics.DpiX = 96) Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            ' Scales sizes by 100/DpiX. For example, at 120 DPI a 10 pt font becomes 10*100/120 ≈
            ' 8.33 pt. At exactly 96 DPI the fonts are left untouched.
            Me.Font = New Font(Me.Font.FontFamily, (Me.Font.Size() * 100) / PrintGraphics.DpiX)
            Me.lblHeader.Font = New Font(Me.lblHeader.Font.FontFamily, (Me.lblHeader.Font.Size() * 100) / PrintGraphics.DpiX, FontStyle.Bold)
            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, (Me.cbtOK.Font.Size() * 100) / PrintGraphics.DpiX)
            Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, (Me.cbtCancel.Font.Size() * 100) / PrintGraphics.DpiX)
            Me.txtDocumentDescription.Font = New Font(Me.txtDocumentDescription.Font.FontFamily, (Me.txtDocumentDescription.Font.Size() * 100) / PrintGraphics.DpiX)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        PrintGraphics.Dispose()

        flagCanClose = False
        procRefreshData()
    End Sub

    Private Sub procRefreshData()
        provErrEntry.ClearErrors()
        ' TryCast gives Nothing when the owner is not a dlgTaskNewEdit.
        MyOwnerFormDialog = TryCast(Me.Owner, dlgTaskNewEdit)

        'MANAGE LOOKUP DATA SOURCE
        Select Case flagOpenMode
            Case "New"
                ' "New" passes False as the second constructor argument, while "Edit" and "View"
                ' pass True.
                DocumentsList = New clsDocumentList(Vessel.DatabaseConnectionString, False)
            Case "Edit"
                DocumentsList = New clsDocumentList(Vessel.DatabaseConnectionString, True)
            Case "View"
                DocumentsList = New clsDocumentList(Vessel.DatabaseConnectionString, True)
        End Select
        ' The flag wraps only the rebinding. The EditValue assignments below run after it is
        ' cleared, so EditValueChanged fires for them and fills flagDocumentItemStamp with the
        ' stored key.
        flagLoadingData = True
        cmbTaskDocument.Properties.DataSource = DocumentsList
        cmbTaskDocument.Refresh()
        flagLoadingData = False

        'LOAD DATA
        Select Case flagOpenMode
            Case "New"
                ' Adds a blank entry to the owner task. Its returned key replaces the
                ' constructor's key and is the one OK looks up and FormClosing removes.
                flagTaskDocumentItemStamp = MyOwnerTask.NewDocument("")
                cmbTaskDocument.EditValue = ""
            Case "Edit"
                ' Linear scan on ItemStamp. With no match EditValue keeps its previous value, and
                ' if several entries match, the last one wins.
                For i = 0 To MyOwnerTask.TADocuments.TADocumentsCollection.Count - 1
                    If MyOwnerTask.TADocuments.TADocumentsCollection.ElementAt(i).Value.ItemStamp = flagTaskDocumentItemStamp Then
                        cmbTaskDocument.EditValue = MyOwnerTask.TADocuments.TADocumentsCollection.ElementAt(i).Value.DocumentItemStamp
                    End If
                Next
            Case "View"
                For i = 0 To MyOwnerTask.TADocuments.TADocumentsCollection.Count - 1
                    If MyOwnerTask.TADocuments.TADocumentsCollection.ElementAt(i).Value.ItemStamp = flagTaskDocumentItemStamp Then
                        cmbTaskDocument.EditValue = MyOwnerTask.TADocuments.TADocumentsCollection.ElementAt(i).Value.DocumentItemStamp
                    End If
                Next
        End Select
        procSetUpButtons()
    End Sub
    Private Sub procSetUpButtons()
        ' DOCUMENT BUTTONS
        If Convert.ToString(cmbTaskDocument.EditValue) <> "" Then
            cmbTaskDocument.Properties.Buttons(1).Enabled = True 'document details
            cmbTaskDocument.Properties.Buttons(2).Enabled = True 'document add
            txtDocumentDescription.Text = cmbTaskDocument.GetColumnValue("DocumentDescription").ToString
        End If
        ' Buttons(1) is details and Buttons(2) is add. Empty selection disables both; "View" also
        ' makes the lookup read-only and keeps add off.
        If Convert.ToString(cmbTaskDocument.EditValue) = "" Then
            cmbTaskDocument.Properties.Buttons(1).Enabled = False 'document details
            cmbTaskDocument.Properties.Buttons(2).Enabled = False 'document add
        Else
            Select Case flagOpenMode
                Case "New"
                    cmbTaskDocument.Properties.ReadOnly = False
                    cmbTaskDocument.Properties.Buttons(2).Enabled = True  'document add

                Case "Edit"
                    cmbTaskDocument.Properties.ReadOnly = False
                    cmbTaskDocument.Properties.Buttons(2).Enabled = True  'document add

                Case "View"
                    cmbTaskDocument.Properties.ReadOnly = True
                    cmbTaskDocument.Properties.Buttons(2).Enabled = False  'document add
            End Select
        End If
        ' The access check can only turn the add button off, never on. It uses the current user's
        ' level for the documents manager's edit button.
        If cmbTaskDocument.Properties.Buttons(2).Enabled Then
            cmbTaskDocument.Properties.Buttons(2).Enabled = modCom.GetAccessGranted("frmDocumentsManager", "cbtEdit", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
    End Sub

    ''' <summary>
    ''' Returns True when provErrEntry holds an error for the control. Before returning, it shows
    ''' the error text and puts focus back on that control.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean
        If provErrEntry.GetError(ValidatedControl).Length <> 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Improper data entry !" + provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' cancel_event is passed ByVal, so changing it here does not alter the caller's e.Cancel. The
    ''' rule is only recorded in provErrEntry and is enforced by funValidateControls.
    ''' </summary>
    Private Sub procValidateCmbGridNoEmptyDX(ByVal myCmb As DevExpress.XtraEditors.LookUpEdit, ByVal cancel_event As Boolean)
        If myCmb.Text.Length = 0 Then cancel_event = True
        If cancel_event Then
            provErrEntry.SetError(myCmb, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myCmb, "")
        End If
    End Sub

    Private Sub cmbTaskDocument_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbTaskDocument.Validating
        procValidateCmbGridNoEmptyDX(cmbTaskDocument, e.Cancel)
    End Sub

    Private Function funValidateControls() As Boolean

        ' Moving focus onto the lookup and then away to btnHelp raises the lookup's Validating
        ' event. This makes the error provider current before it is checked.
        cmbTaskDocument.Focus()
        btnHelp.Focus()

        '--------------------------------
        If funIsInvalidField(cmbTaskDocument) Then Return False
        '--------------------------------

        Return True

    End Function
    ''' <summary>
    ''' Skips changes made while flagLoadingData is set. Otherwise it records the picked key and
    ''' re-evaluates the buttons.
    ''' </summary>
    Private Sub cmbTaskDocument_EditValueChanged(sender As Object, e As EventArgs) Handles cmbTaskDocument.EditValueChanged
        If flagLoadingData = False Then
            flagDocumentItemStamp = Convert.ToString(cmbTaskDocument.EditValue)
            procSetUpButtons()
        End If
    End Sub

    ''' <summary>
    ''' Button 1 opens the picked document read-only and button 2 opens it for editing. Both use the
    ''' per-vessel frame key "DODLG" plus the vessel's ItemStamp, and ManageFrame decides whether
    ''' another window may open.
    ''' </summary>
    Private Sub cmbTaskDocument_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbTaskDocument.ButtonClick
        Dim AllowOpen As Boolean
        If e.Button.Index = 1 Then
            AllowOpen = frmZALVINIA.ZALVINIA.ManageFrame("Open", "DODLG" & Vessel.ItemStamp, 1, "New")
            If frmZALVINIA.ZALVINIA.Frames("DODLG" & Vessel.ItemStamp).OpenedInstances = 1 Then
                ' When this is the first open instance with no saved keys, it seeds a default
                ' entry for dbgDocumentVersions.
                If frmZALVINIA.ZALVINIA.Frames("DODLG" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then 'MUST ALWAYS GET DEFAULTS
                    frmZALVINIA.ZALVINIA.Frames("DODLG" & Vessel.ItemStamp).ItemSelectedKeys.Add("dbgDocumentVersions", New modCls.clsItemSelectedKey("dbgDocumentVersions", "", False))
                End If
            End If
            If AllowOpen Then 'View
                ' The documents path is taken from entry 2 of the vessel's path collection.
                Dim viewDialog As New dlgDocumentNewEdit With {.flagOpenMode = "View", .flagOpenFrom = "TaskDocumentNewEdit", .flagOwnerVesselItemStamp = Vessel.ItemStamp, .flagDocumentsPath = Vessel.VesselPaths.VesselPathCollection(2).Path}
                ' Opens whatever is in flagDocumentItemStamp, the picked key, not the key stored
                ' in the task entry.
                viewDialog.DocumentEdited.Load(flagDocumentItemStamp, Vessel.DatabaseConnectionString)
                viewDialog.ShowDialog()
                viewDialog.Dispose()
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
        If e.Button.Index = 2 Then
            AllowOpen = frmZALVINIA.ZALVINIA.ManageFrame("Open", "DODLG" & Vessel.ItemStamp, 1, "Edit")
            If frmZALVINIA.ZALVINIA.Frames("DODLG" & Vessel.ItemStamp).OpenedInstances = 1 Then
                If frmZALVINIA.ZALVINIA.Frames("DODLG" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then 'MUST ALWAYS GET DEFAULTS
                    frmZALVINIA.ZALVINIA.Frames("DODLG" & Vessel.ItemStamp).ItemSelectedKeys.Add("dbgDocumentVersions", New modCls.clsItemSelectedKey("dbgDocumentVersions", "", False))
                End If
            End If
            If AllowOpen Then 'Edit
                Dim editDialog As New dlgDocumentNewEdit With {.flagOpenMode = "Edit", .flagOpenFrom = "TaskDocumentNewEdit", .flagOwnerVesselItemStamp = Vessel.ItemStamp, .flagDocumentsPath = Vessel.VesselPaths.VesselPathCollection(2).Path}
                editDialog.DocumentEdited.Load(flagDocumentItemStamp, Vessel.DatabaseConnectionString)
                editDialog.ShowDialog()
                editDialog.Dispose()
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' "View" closes at once. Because FormClosing ignores "View" mode, nothing is removed or shown.
    ''' </summary>
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        Dim flagFormatOK As Boolean = False
        If flagOpenMode = "View" Then
            flagCanClose = True
            Me.Close()
            Exit Sub
        End If
        flagFormatOK = funValidateControls()
        If flagFormatOK = True Then
            ' Looked up by the key set in procRefreshData. "New" and "Edit" then apply the same
            ' two steps.
            Dim TaskDoc As clsTADocument = MyOwnerTask.TADocuments.TADocumentsCollection.Item(flagTaskDocumentItemStamp)
            Select Case flagOpenMode
                Case "New"
                    TaskDoc.DocumentItemStamp = flagDocumentItemStamp
                    ' Reloads the linked Document so the entry's document data matches the newly
                    ' assigned key.
                    TaskDoc.Document.Load(TaskDoc.DocumentItemStamp, TaskDoc.ConnectionString)
                    flagCanClose = True
                    Me.Close()
                Case "Edit"
                    TaskDoc.DocumentItemStamp = flagDocumentItemStamp
                    TaskDoc.Document.Load(TaskDoc.DocumentItemStamp, TaskDoc.ConnectionString)
                    flagCanClose = True
                    Me.Close()
            End Select
            TaskDoc = Nothing

        End If
    End Sub

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        ' Two help modes: the built-in viewer window or the system's default handler via
        ' Process.Start.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                    Dim HelpViewer As New frmHelp
                    HelpViewer.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    HelpViewer.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' Online help falls back to the local server when the connection test
                            ' fails.
                            If Not frmZALVINIA.ZALVINIA.TestInternetConnection Then
                                HelpViewer.HelpFilesLocation = "Local server"
                            Else
                                HelpViewer.HelpFilesLocation = "On-line"
                            End If
                            ' A language other than English or Polish leaves HelpFile unset.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    HelpViewer.HelpFile = "5200_TasksNewEditDelete.html"
                                Case "Polish"
                                    HelpViewer.HelpFile = "5200_TasksNewEditDeletePOL.html"
                            End Select
                        Case "Local server"
                            HelpViewer.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    HelpViewer.HelpFile = "5200_TasksNewEditDelete.html"
                                Case "Polish"
                                    HelpViewer.HelpFile = "5200_TasksNewEditDeletePOL.html"
                            End Select
                    End Select
                    HelpViewer.Show()
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ' No connection test happens here. The online URL is started as is, and the local path
            ' is the local directory followed directly by the file name.
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/5200_TasksNewEditDelete.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/5200_TasksNewEditDeletePOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "5200_TasksNewEditDelete.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "5200_TasksNewEditDeletePOL.html")
                        End Select
                End Select
        End Select
    End Sub
End Class
