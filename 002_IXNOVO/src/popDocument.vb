' Shows one vessel document in a popup form and lets the user view or edit its fields and manage
' its versions. The constructor loads DocumentEdited from the vessel's database before the form
' appears. Load scales fonts, positions the form and calls procRefreshData, which reloads the
' lookup combos from the shared vessels database, writes DocumentEdited into the controls and
' rebuilds the versions grid. Each version command copies the controls back into DocumentEdited,
' opens dlgDocumentVersionNewEdit modally and then refreshes again, so DocumentEdited is the state
' every step shares. flagOpenMode decides which controls are editable, and
' flagDocumentVersionItemStamp tracks the selected version.
Imports DevExpress.XtraEditors

Public Class popDocument

    ''' <summary>
    ''' True while procRefreshData fills the controls. SelectionChanged and the two date
    ''' ValueChanged handlers do nothing while it is set, so changes made by code do not reset the
    ''' selection or raise date errors.
    ''' </summary>
    Private flagLoadingData As Boolean = False
    ''' <summary>
    ''' Public close flag. Load resets it to False. The first close request in a non-View mode sets
    ''' it to True, and a close that finds it already True shows SplashUpdated first.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' procSetUpButtons compares this with "New", "Edit" and "View"; any other value leaves the
    ''' mode-specific controls as they are. Only "View" stops the checkbox handlers and FormClosing
    ''' from acting.
    ''' </summary>
    Public flagOpenMode As String
    Public flagOpenFrom As String
    Public flagDRItemItemStamp As String
    Public flagOwnerVesselItemStamp As String
    ''' <summary>
    ''' Key of the selected version in DocumentsVersionsCollection. An empty string means no version
    ''' is selected, which disables the per-version commands. Every grid selection change clears it,
    ''' and so does a delete.
    ''' </summary>
    Public flagDocumentVersionItemStamp As String = ""
    ''' <summary>
    ''' Folder prefix joined directly to a version's DocumentFile when that version's
    ''' DocumentFilePath does not exist. No separator is inserted, so the value must end with one.
    ''' </summary>
    Public flagDocumentsPath As String
    Public flagRefreshRequired As Boolean
    ''' <summary>
    ''' Screen position passed by the caller, applied through SetFormLocation in Load after the font
    ''' scaling.
    ''' </summary>
    Private X As Integer
    Private Y As Integer

    ''' <summary>
    ''' The document being shown. The constructor reloads it, every refresh reads from it, and every
    ''' version command writes the controls back into it first.
    ''' </summary>
    Public DocumentEdited As New clsDocument("", "", False)

    ''' <summary>
    ''' Vessel supplies the owner stamp, the documents folder and the connection string used to load
    ''' the document, so it must not be Nothing. Loading happens here, before Load, so
    ''' DocumentEdited is already filled when procRefreshData first reads it.
    ''' </summary>
    Public Sub New(ByVal DocumentItemStamp As String, ByVal Vessel As clsVessel, ByVal OpenMode As String, ByVal OpenFrom As String, ByVal nX As Integer, ByVal nY As Integer)

        MyBase.New()

        'Wywołanie wymagane dla Projektanta.
        Me.InitializeComponent()

        Me.X = nX
        Me.Y = nY
        flagOpenMode = OpenMode
        flagOpenFrom = OpenFrom

        flagOwnerVesselItemStamp = Vessel.ItemStamp
        ' Entry 2 of the vessel's path collection is taken as the documents folder. It is used by
        ' the file fallbacks and passed on to dlgDocumentVersionNewEdit.
        flagDocumentsPath = Vessel.VesselPaths.VesselPathCollection(2).Path

        ' ************************************************
        ' LOAD DocumentEdited
        ' ************************************************

        DocumentEdited.Load(DocumentItemStamp, Vessel.DatabaseConnectionString)

    End Sub

    ''' <summary>
    ''' Decides only whether SplashUpdated is shown before the form goes. Both branches set e.Cancel
    ''' to False, so this handler never blocks a close.
    ''' </summary>
    Private Sub popDocument_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' In View mode the handler does nothing and the close proceeds unchanged.
        If flagOpenMode <> "View" Then

            If flagCanClose = False Then
                ' *****************************************************
                ' Flaga żądania zamknięcia
                ' *****************************************************
                flagCanClose = True
                ' First request: the flag is raised and the form closes without the splash.
                e.Cancel = False
            Else
                ' *****************************************************
                ' Żądane zamknięcie
                ' *****************************************************
                SplashUpdated.ShowDialog(Me)
                ' Reached only when flagCanClose was already True at the time of the close,
                ' because the form is public and set from outside or closing was requested twice.
                e.Cancel = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adjusts fonts to the screen DPI, places the form at the caller's coordinates and does the
    ''' first fill of the controls from DocumentEdited.
    ''' </summary>
    Private Sub popDocument_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' ***********************************************************************************
        ' Third-party form resizing - not need for large DpiX >96
        ' ***********************************************************************************

        Dim formGraphics As Graphics = CreateGraphics()

        ' At 96 DPI fonts keep their designed sizes and only the border style changes. At any
        ' other DPI each listed font is shrunk by 100/DpiX. For example, at 120 DPI a 9 pt font
        ' becomes 9 * 100 / 120 = 7.5 pt.
        If formGraphics.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        Else
            ' ***********************************************
            ' Resizing parent form and sub-items
            ' ***********************************************
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100 / formGraphics.DpiX)
            ' The context menu uses 96 instead of 100 as the numerator. At 120 DPI a 9 pt menu
            ' font becomes 7.2 pt, slightly smaller than the 7.5 pt of the other controls.
            Me.popmnuDocuments.Font = New System.Drawing.Font(Me.popmnuDocuments.Font.FontFamily, Me.popmnuDocuments.Font.Size * 96 / formGraphics.DpiX)

            ' ************************** Frames (GROUP BOXES) ************************

            gboxActualVersion.AppearanceCaption.Font = New System.Drawing.Font(gboxActualVersion.AppearanceCaption.Font.FontFamily, gboxActualVersion.AppearanceCaption.Font.Size * 100 / formGraphics.DpiX, FontStyle.Bold)
            ' Caption fonts are rebuilt with FontStyle.Bold stated explicitly, because the new
            ' Font replaces the old one rather than adjusting it.
            gboxVersions.AppearanceCaption.Font = New System.Drawing.Font(gboxVersions.AppearanceCaption.Font.FontFamily, gboxVersions.AppearanceCaption.Font.Size * 100 / formGraphics.DpiX, FontStyle.Bold)

            ' **************************** Buttons ***********************************

            Me.cbtSaveDocumentFile.Font = New System.Drawing.Font(Me.cbtSaveDocumentFile.Font.FontFamily, Me.cbtSaveDocumentFile.Font.Size * 100 / formGraphics.DpiX)

            ' ***************************** Combos ***********************************

            Me.cmbDocumentGroup.Font = New System.Drawing.Font(Me.cmbDocumentGroup.Font.FontFamily, Me.cmbDocumentGroup.Font.Size * 100 / formGraphics.DpiX)
            Me.cmbDocumentLocation.Font = New System.Drawing.Font(Me.cmbDocumentLocation.Font.FontFamily, Me.cmbDocumentLocation.Font.Size * 100 / formGraphics.DpiX)
            Me.cmbUrgency.Font = New System.Drawing.Font(Me.cmbUrgency.Font.FontFamily, Me.cmbUrgency.Font.Size * 100 / formGraphics.DpiX)
            Me.cmbDocumentIncharged.Font = New System.Drawing.Font(Me.cmbDocumentIncharged.Font.FontFamily, Me.cmbDocumentIncharged.Font.Size * 100 / formGraphics.DpiX)


            ' **************************** DateTimePickers **********************************

            Me.dtpDocumentVersionDate.Font = New System.Drawing.Font(Me.dtpDocumentVersionDate.Font.FontFamily, Me.dtpDocumentVersionDate.Font.Size * 100 / formGraphics.DpiX)
            Me.dtpExpiryDate.Font = New System.Drawing.Font(Me.dtpExpiryDate.Font.FontFamily, Me.dtpExpiryDate.Font.Size * 100 / formGraphics.DpiX)
            Me.dtpFromDate.Font = New System.Drawing.Font(Me.dtpFromDate.Font.FontFamily, Me.dtpFromDate.Font.Size * 100 / formGraphics.DpiX)
            Me.dtpToDate.Font = New System.Drawing.Font(Me.dtpToDate.Font.FontFamily, Me.dtpToDate.Font.Size * 100 / formGraphics.DpiX)

            ' Set in both branches, so the border style does not depend on DPI.
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        End If

        ' ***********************************************************************

        formGraphics.Dispose()

        ' Positioning comes after the font scaling and uses the coordinates stored by the
        ' constructor.
        SetFormLocation(Me, X, Y)

        ' Reset so that the first close request in FormClosing takes the branch without the
        ' splash.
        flagCanClose = False

        procRefreshData()

    End Sub
    ''' <summary>
    ''' Full redraw from DocumentEdited. It is called at load, after each version dialog and after a
    ''' delete. Errors shown by provErrEntry are cleared first so that old marks do not outlive the
    ''' values that raised them.
    ''' </summary>
    Private Sub procRefreshData()

        provErrEntry.Clear()

        ' Raised before any control is written so that SelectionChanged and the date handlers
        ' ignore the programmatic changes; it is lowered at the end.
        flagLoadingData = True

        Me.Text = DocumentEdited.DocumentName

        ' The lookup lists are rebuilt before procRefreshGrid writes the document's values into
        ' the combos.
        procReloadCmbGroups()
        procReloadCmbLocations()
        procReloadCmbIncharged()

        procRefreshGrid()

        ' Focus returns to the name box after every refresh.
        txtDocumentName.Select()

        flagLoadingData = False

    End Sub

    ''' <summary>
    ''' Copies every field of DocumentEdited into its control, rebuilds the versions grid, restores
    ''' the selected version and finally sets up the buttons for that selection.
    ''' </summary>
    Private Sub procRefreshGrid()

        With DocumentEdited

            txtDocumentName.Text = .DocumentName
            txtReferenceNumber.Text = .ReferenceNumber

            ' Setting the matrix text raises TextChanged, which flagLoadingData does not guard,
            ' and that handler writes a generated number into txtDocumentVersionNumber. The next
            ' line then replaces it with the stored number, so this order must be kept.
            cmbDocumentVersionMatrix.Text = .VersionMatrix
            txtDocumentVersionNumber.Text = .VersionNumber
            dtpDocumentVersionDate.Value = .VersionDate

            chkIsExpiryDate.Checked = .IsExpiryDate
            ' Without an expiry date the expiry picker shows the version date, so the picker
            ' always holds a valid value even while disabled.
            Select Case chkIsExpiryDate.Checked
                Case True
                    dtpExpiryDate.Value = .ExpiryDate
                Case False
                    dtpExpiryDate.Value = .VersionDate
            End Select

            chkIsActiveInDateRange.Checked = .IsActiveInDateRange
            ' Without an active range both range pickers show today, which also keeps the from/to
            ' check satisfied.
            Select Case chkIsActiveInDateRange.Checked
                Case True
                    dtpFromDate.Value = .ActiveFromDate
                    dtpToDate.Value = .ActiveToDate
                Case False
                    dtpFromDate.Value = Date.Today
                    dtpToDate.Value = Date.Today
            End Select

            txtDocumentDescription.Text = .DocumentDescription

            cmbDocumentGroup.Text = .DocumentGroup
            ' The stored prefix is written after the group text, so it is the value the label
            ' shows once the group is set.
            lblDocumentGroupPrefix.Text = .DocumentGroupPrefix
            cmbDocumentLocation.Text = .Location

            ' IsUrgent maps to exactly one of the two fixed texts that the version commands map
            ' back to a Boolean.
            Select Case .IsUrgent
                Case True
                    cmbUrgency.Text = "Urgent"
                Case False
                    cmbUrgency.Text = "Not urgent"
            End Select

            cmbDocumentIncharged.Text = .Incharged
            txtDocumentKeywords.Text = .KeyWords

            ' ModifiedDateTime is shown with its default ToString format for the current culture.
            lblDocumentLastModified.Text = .ModifiedBy & " at: " & .ModifiedDateTime.ToString

            ' ******************************************************
            '   Refresh DataGrid
            ' ******************************************************
            Dim DataGridItem As Integer
            Dim DataGridRowIndex As Integer
            Dim DeletedVersionFlag As String
            ' Starts False, so the first row added is White and the rows then alternate with
            ' GhostWhite.
            Dim BackColorSetting As Boolean

            ' The grid is rebuilt from scratch on every refresh. Its cells hold copied values, not
            ' bindings to the collection.
            dbgDocumentVersions.Rows.Clear()

            If .DocumentsVersionsCollection.Count <> 0 Then

                ' The Count check around this loop skips both the loop and the sort when the
                ' document has no versions.
                For DataGridItem = 0 To .DocumentsVersionsCollection.Count - 1

                    ' Adding an empty DataGridViewRow returns its index, which the following lines
                    ' use to fill the cells by column name.
                    DataGridRowIndex = dbgDocumentVersions.Rows.Add(New DataGridViewRow)

                    ' *********************************************************
                    '       Line color
                    ' *********************************************************
                    If BackColorSetting = True Then
                        Me.dbgDocumentVersions.Rows(DataGridRowIndex).DefaultCellStyle.BackColor = Color.GhostWhite
                        BackColorSetting = False
                    Else
                        Me.dbgDocumentVersions.Rows(DataGridRowIndex).DefaultCellStyle.BackColor = Color.White
                        BackColorSetting = True
                    End If

                    ' Each entry is reached by taking the key at position DataGridItem in the
                    ' collection's enumeration and looking the entry up again by that key.
                    Me.dbgDocumentVersions.Rows(DataGridRowIndex).Cells("ItemStamp").Value = .DocumentsVersionsCollection.Item(.DocumentsVersionsCollection.ElementAt(DataGridItem).Key).ItemStamp

                    ' IsNew and IsDeleted are joined as text. For example, IsNew True with
                    ' IsDeleted False gives "TrueFalse". A new unsaved version gets image 0, a
                    ' saved version gets image 1, and a saved version marked deleted gets image 2.
                    ' "TrueTrue" matches no case and leaves the picture cell empty.
                    DeletedVersionFlag = ""
                    DeletedVersionFlag = DeletedVersionFlag & .DocumentsVersionsCollection.Item(.DocumentsVersionsCollection.ElementAt(DataGridItem).Key).IsNew.ToString
                    DeletedVersionFlag = DeletedVersionFlag & .DocumentsVersionsCollection.Item(.DocumentsVersionsCollection.ElementAt(DataGridItem).Key).IsDeleted.ToString
                    Select Case DeletedVersionFlag
                        Case "TrueFalse"
                            Me.dbgDocumentVersions.Rows(DataGridRowIndex).Cells("IsDeletedPicture").Value = imlIML.Images(0)
                        Case "FalseFalse"
                            Me.dbgDocumentVersions.Rows(DataGridRowIndex).Cells("IsDeletedPicture").Value = imlIML.Images(1)
                        Case "FalseTrue"
                            Me.dbgDocumentVersions.Rows(DataGridRowIndex).Cells("IsDeletedPicture").Value = imlIML.Images(2)
                    End Select

                    Me.dbgDocumentVersions.Rows(DataGridRowIndex).Cells("DocumentVersionNumber").Value = .DocumentsVersionsCollection.Item(.DocumentsVersionsCollection.ElementAt(DataGridItem).Key).VersionNumber
                    Me.dbgDocumentVersions.Rows(DataGridRowIndex).Cells("DocumentVersionDate").Value = .DocumentsVersionsCollection.Item(.DocumentsVersionsCollection.ElementAt(DataGridItem).Key).VersionDate.ToShortDateString
                    Me.dbgDocumentVersions.Rows(DataGridRowIndex).Cells("DocumentDescription").Value = .DocumentsVersionsCollection.Item(.DocumentsVersionsCollection.ElementAt(DataGridItem).Key).DocumentDescription
                Next

                ' Rows are sorted descending by the column at index 2, the same column whose
                ' clicks open a version in CellContentClick. The stripe colours were assigned
                ' before sorting and move with their rows.
                dbgDocumentVersions.Sort(dbgDocumentVersions.Columns(2), System.ComponentModel.ListSortDirection.Descending)

            End If

        End With

        ' ******************************************************
        '   Select Row in DGV
        ' ******************************************************

        For Each dgvRow As DataGridViewRow In dbgDocumentVersions.Rows
            ' Cells(0) is read as the version stamp, as SelectionChanged also does. The matching
            ' row is selected. When no stamp is set, the first row after sorting supplies it, so
            ' the buttons below treat that version as selected.
            If dgvRow.Cells(0).Value.ToString = flagDocumentVersionItemStamp Then
                dgvRow.Selected = True
                Exit For
            ElseIf flagDocumentVersionItemStamp = "" AndAlso dbgDocumentVersions.Rows.Count > 0 Then
                flagDocumentVersionItemStamp = dbgDocumentVersions.Rows(0).Cells(0).Value.ToString
            End If
        Next

        ' The buttons are set from the stamp the loop may just have filled.
        procSetUpButtons(flagDocumentVersionItemStamp)

    End Sub

    ''' <summary>
    ''' Sets editability by flagOpenMode and the version commands by whether SelectedItem is empty.
    ''' GetAccessGranted then withdraws menu items the user's access level does not allow. The
    ''' closing block overrides the file link and the save button for every mode, based on whether
    ''' the document has any versions.
    ''' </summary>
    Private Sub procSetUpButtons(ByVal SelectedItem As String)
        Select Case flagOpenMode
            Case Is = "New"

                ' ****************************************************
                '         Document new edit form buttons
                ' ****************************************************
                txtDocumentName.ReadOnly = False
                txtReferenceNumber.ReadOnly = False

                txtDocumentVersionNumber.ReadOnly = False
                dtpDocumentVersionDate.Enabled = True

                chkIsExpiryDate.Enabled = True
                ' The date pickers follow their checkboxes, matching what the CheckedChanged
                ' handlers do afterwards.
                Select Case chkIsExpiryDate.Checked
                    Case True
                        dtpExpiryDate.Enabled = True
                    Case False
                        dtpExpiryDate.Enabled = False
                End Select

                chkIsActiveInDateRange.Enabled = True
                Select Case chkIsActiveInDateRange.Checked
                    Case True
                        dtpFromDate.Enabled = True
                        dtpToDate.Enabled = True
                    Case False
                        dtpFromDate.Enabled = False
                        dtpToDate.Enabled = False
                End Select

                cmbDocumentVersionMatrix.Enabled = True

                txtDocumentDescription.ReadOnly = False

                cmbDocumentGroup.Enabled = True
                cmbDocumentLocation.Enabled = True
                cmbUrgency.Enabled = True
                cmbDocumentIncharged.Enabled = True
                txtDocumentKeywords.ReadOnly = False

                ' Disabled here for a new document, but the block at the end of the method enables
                ' both again whenever versions exist.
                lblDocumentLastVersionFile.Enabled = False
                cbtSaveDocumentFile.Enabled = False

                ' An empty grid is disabled so that it cannot take a selection.
                If Me.dbgDocumentVersions.RowCount = 0 Then
                    Me.dbgDocumentVersions.Enabled = False
                Else
                    Me.dbgDocumentVersions.Enabled = True
                End If

                ' New is always offered. Edit, Delete and View need a selected version.
                If SelectedItem = "" Then
                    NewDocumentVersion.Enabled = True
                    EditDocumentVersion.Enabled = False
                    DeleteDocumentVersion.Enabled = False
                    ViewDocumentVersion.Enabled = False
                Else
                    NewDocumentVersion.Enabled = True
                    EditDocumentVersion.Enabled = True
                    DeleteDocumentVersion.Enabled = True
                    ViewDocumentVersion.Enabled = True
                End If

                ' ****************************************************
                '         Access control
                ' ****************************************************

                If popmnuDocuments.Items("NewDocumentVersion").Enabled = True Then
                    ' The access check runs only for items that are still enabled, so it can turn
                    ' items off but never back on. The items are looked up in popmnuDocuments by
                    ' name. View has no access check.
                    popmnuDocuments.Items("NewDocumentVersion").Enabled = GetAccessGranted("DialogDocuments", "NewDocumentVersion", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If

                If popmnuDocuments.Items("EditDocumentVersion").Enabled = True Then
                    popmnuDocuments.Items("EditDocumentVersion").Enabled = GetAccessGranted("DialogDocuments", "EditDocumentVersion", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If

                If popmnuDocuments.Items("DeleteDocumentVersion").Enabled = True Then
                    popmnuDocuments.Items("DeleteDocumentVersion").Enabled = GetAccessGranted("DialogDocuments", "DeleteDocumentVersion", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If


            ' Same as New except that the file link and the save button start enabled.
            Case Is = "Edit"

                ' ****************************************************
                '         Document new edit form buttons
                ' ****************************************************
                txtDocumentName.ReadOnly = False
                txtReferenceNumber.ReadOnly = False

                txtDocumentVersionNumber.ReadOnly = False
                dtpDocumentVersionDate.Enabled = True

                chkIsExpiryDate.Enabled = True
                Select Case chkIsExpiryDate.Checked
                    Case True
                        dtpExpiryDate.Enabled = True
                    Case False
                        dtpExpiryDate.Enabled = False
                End Select

                chkIsActiveInDateRange.Enabled = True
                Select Case chkIsActiveInDateRange.Checked
                    Case True
                        dtpFromDate.Enabled = True
                        dtpToDate.Enabled = True
                    Case False
                        dtpFromDate.Enabled = False
                        dtpToDate.Enabled = False
                End Select

                cmbDocumentVersionMatrix.Enabled = True

                txtDocumentDescription.ReadOnly = False

                cmbDocumentGroup.Enabled = True
                cmbDocumentLocation.Enabled = True
                cmbUrgency.Enabled = True
                cmbDocumentIncharged.Enabled = True
                txtDocumentKeywords.ReadOnly = False

                lblDocumentLastVersionFile.Enabled = True
                cbtSaveDocumentFile.Enabled = True

                If Me.dbgDocumentVersions.RowCount = 0 Then
                    Me.dbgDocumentVersions.Enabled = False
                Else
                    Me.dbgDocumentVersions.Enabled = True
                End If

                If SelectedItem = "" Then
                    NewDocumentVersion.Enabled = True
                    EditDocumentVersion.Enabled = False
                    DeleteDocumentVersion.Enabled = False
                    ViewDocumentVersion.Enabled = False
                Else
                    NewDocumentVersion.Enabled = True
                    EditDocumentVersion.Enabled = True
                    DeleteDocumentVersion.Enabled = True
                    ViewDocumentVersion.Enabled = True
                End If

                ' ****************************************************
                '         Access control
                ' ****************************************************

                If popmnuDocuments.Items("NewDocumentVersion").Enabled = True Then
                    popmnuDocuments.Items("NewDocumentVersion").Enabled = GetAccessGranted("DialogDocuments", "NewDocumentVersion", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If

                If popmnuDocuments.Items("EditDocumentVersion").Enabled = True Then
                    popmnuDocuments.Items("EditDocumentVersion").Enabled = GetAccessGranted("DialogDocuments", "EditDocumentVersion", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If

                If popmnuDocuments.Items("DeleteDocumentVersion").Enabled = True Then
                    popmnuDocuments.Items("DeleteDocumentVersion").Enabled = GetAccessGranted("DialogDocuments", "DeleteDocumentVersion", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If

            ' Read-only mode: every field is locked, and New, Edit and Delete are off. Only View
            ' follows the selection, and no access check is made.
            Case Is = "View"

                ' ****************************************************
                '         Document new edit form buttons
                ' ****************************************************
                txtDocumentName.ReadOnly = True
                txtReferenceNumber.ReadOnly = True

                txtDocumentVersionNumber.ReadOnly = True
                dtpDocumentVersionDate.Enabled = False

                chkIsExpiryDate.Enabled = False
                dtpExpiryDate.Enabled = False

                chkIsActiveInDateRange.Enabled = False
                dtpFromDate.Enabled = False
                dtpToDate.Enabled = False

                cmbDocumentVersionMatrix.Enabled = False

                txtDocumentDescription.ReadOnly = True

                cmbDocumentGroup.Enabled = False
                cmbDocumentLocation.Enabled = False
                cmbUrgency.Enabled = False
                cmbDocumentIncharged.Enabled = False

                txtDocumentKeywords.ReadOnly = True

                lblDocumentLastVersionFile.Enabled = True
                cbtSaveDocumentFile.Enabled = True


                If Me.dbgDocumentVersions.RowCount = 0 Then
                    Me.dbgDocumentVersions.Enabled = False
                Else
                    Me.dbgDocumentVersions.Enabled = True
                End If

                NewDocumentVersion.Enabled = False
                EditDocumentVersion.Enabled = False
                DeleteDocumentVersion.Enabled = False

                If SelectedItem = "" Then
                    ViewDocumentVersion.Enabled = False
                Else
                    ViewDocumentVersion.Enabled = True
                End If

        End Select

        ' **************************************************************************
        '      Document last enclosed file
        ' **************************************************************************

        If DocumentEdited.DocumentsVersionsCollection.Count <> 0 Then
            ' Whatever the mode set above, the file link and the save button depend only on
            ' whether any version exists, since both act on LatestVersionItemStamp.
            lblDocumentLastVersionFile.Enabled = True
            cbtSaveDocumentFile.Enabled = True
        Else
            lblDocumentLastVersionFile.Enabled = False
            cbtSaveDocumentFile.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Fills cmbDocumentGroup from DocumentsGroups in name order, after one blank first entry; a
    ''' null name also becomes a blank entry. With an empty connection string nothing is done and
    ''' the old list stays.
    ''' </summary>
    Private Sub procReloadCmbGroups()
        If frmZALVINIA.ZALVINIA.VesselsConnectionString <> "" Then
            ' ******************************************************
            '       Reload cmbDocumentGroup
            ' ******************************************************
            Dim ConnectionString As String = frmZALVINIA.ZALVINIA.VesselsConnectionString
            Dim VesselsConnection As New Data.SqlClient.SqlConnection(ConnectionString)
            Dim CommandText As String = "SELECT GroupName FROM DocumentsGroups ORDER BY GroupName ASC"
            Dim Command As New Data.SqlClient.SqlCommand(CommandText, VesselsConnection)
            Try
                VesselsConnection.Open()
                Dim Reader As Data.SqlClient.SqlDataReader = Command.ExecuteReader

                ' The list is cleared only after the query has run. If opening or executing fails,
                ' the previous items remain and the error is shown in a message box.
                cmbDocumentGroup.Properties.Items.Clear()
                cmbDocumentGroup.Properties.Items.Add("")

                While Reader.Read()
                    If Reader("GroupName") Is DBNull.Value Then
                        cmbDocumentGroup.Properties.Items.Add("")
                    Else
                        cmbDocumentGroup.Properties.Items.Add(Reader("GroupName").ToString)
                    End If

                End While
                Reader.Close()
                VesselsConnection.Close()
            Catch ex As Exception
                VesselsConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as procReloadCmbGroups, reading LocationName from DocumentsLocations into
    ''' cmbDocumentLocation, with a blank first entry.
    ''' </summary>
    Private Sub procReloadCmbLocations()
        If frmZALVINIA.ZALVINIA.VesselsConnectionString <> "" Then
            ' ******************************************************
            '       Reload cmbDocumentLocation
            ' ******************************************************
            Dim ConnectionString As String = frmZALVINIA.ZALVINIA.VesselsConnectionString
            Dim VesselsConnection As New Data.SqlClient.SqlConnection(ConnectionString)
            Dim CommandText As String = "SELECT LocationName FROM DocumentsLocations ORDER BY LocationName ASC"
            Dim Command As New Data.SqlClient.SqlCommand(CommandText, VesselsConnection)
            Try
                VesselsConnection.Open()
                Dim Reader As Data.SqlClient.SqlDataReader = Command.ExecuteReader

                cmbDocumentLocation.Properties.Items.Clear()
                cmbDocumentLocation.Properties.Items.Add("")

                While Reader.Read()
                    If Reader("LocationName") Is DBNull.Value Then
                        cmbDocumentLocation.Properties.Items.Add("")
                    Else
                        cmbDocumentLocation.Properties.Items.Add(Reader("LocationName").ToString)
                    End If

                End While
                Reader.Close()
                VesselsConnection.Close()
            Catch ex As Exception
                VesselsConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Same pattern again, filling cmbDocumentIncharged from the PositionPolish column of
    ''' Positions, with a blank first entry.
    ''' </summary>
    Private Sub procReloadCmbIncharged()
        If frmZALVINIA.ZALVINIA.VesselsConnectionString <> "" Then
            ' ******************************************************
            '       Reload cmbDocumentIncharged
            ' ******************************************************
            Dim ConnectionString As String = frmZALVINIA.ZALVINIA.VesselsConnectionString
            Dim VesselsConnection As New Data.SqlClient.SqlConnection(ConnectionString)
            Dim CommandText As String = "SELECT PositionPolish FROM Positions ORDER BY PositionPolish ASC"
            Dim Command As New Data.SqlClient.SqlCommand(CommandText, VesselsConnection)
            Try
                VesselsConnection.Open()
                Dim Reader As Data.SqlClient.SqlDataReader = Command.ExecuteReader

                cmbDocumentIncharged.Properties.Items.Clear()
                cmbDocumentIncharged.Properties.Items.Add("")

                While Reader.Read()
                    If Reader("PositionPolish") Is DBNull.Value Then
                        cmbDocumentIncharged.Properties.Items.Add("")
                    Else
                        cmbDocumentIncharged.Properties.Items.Add(Reader("PositionPolish").ToString)
                    End If

                End While
                Reader.Close()
                VesselsConnection.Close()
            Catch ex As Exception
                VesselsConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Looks up the prefix of one group by name with a parameterised query and reads only the first
    ''' matching row. No row, or a null GroupPrefix, gives an empty string. If the connection string
    ''' is empty or the query throws, no value is assigned and the function returns Nothing.
    ''' </summary>
    Private Function funFindGroupPrefix(ByVal nDocumentGroupName As String) As String
        Dim ConnectionString As String
        ' ******************************************************
        '       Get Connection string and Database Connection
        ' ******************************************************

        If frmZALVINIA.ZALVINIA.VesselsConnectionString <> "" Then
            ConnectionString = frmZALVINIA.ZALVINIA.VesselsConnectionString
            ' ******************************************************
            '       Find group prefix
            ' ******************************************************

            Dim VesselsConnection As New Data.SqlClient.SqlConnection(ConnectionString)
            Dim CommandText As String = "SELECT * FROM DocumentsGroups WHERE GroupName=@GroupName"
            Dim Command As New Data.SqlClient.SqlCommand(CommandText, VesselsConnection)

            Command.Parameters.AddWithValue("@GroupName", nDocumentGroupName)

            Try
                VesselsConnection.Open()

                Dim Reader As Data.SqlClient.SqlDataReader = Command.ExecuteReader

                If Reader.Read() Then
                    If Reader("GroupPrefix") Is DBNull.Value Then
                        funFindGroupPrefix = ""
                    Else
                        funFindGroupPrefix = Reader("GroupPrefix").ToString
                    End If
                Else
                    funFindGroupPrefix = ""
                End If
                VesselsConnection.Close()
            Catch ex As Exception
                VesselsConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Function

    ''' <summary>
    ''' Each change of group refreshes the prefix label from the database. The version commands
    ''' store that label as DocumentGroupPrefix.
    ''' </summary>
    Private Sub cmbDocumentGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDocumentGroup.SelectedIndexChanged
        lblDocumentGroupPrefix.Text = funFindGroupPrefix(cmbDocumentGroup.Text)
    End Sub

    ''' <summary>
    ''' Ignored while flagLoadingData is set. Otherwise the stamp is cleared and taken from Cells(0)
    ''' of the first selected row, so an empty selection leaves it empty and the buttons fall back
    ''' to the no-selection state.
    ''' </summary>
    Private Sub dbgDocumentVersions_SelectionChanged(sender As Object, e As EventArgs) Handles dbgDocumentVersions.SelectionChanged
        ' ***********************************************************
        '       If flagLoadingData comments are not output
        ' ***********************************************************

        If flagLoadingData = False Then

            flagDocumentVersionItemStamp = ""
            Dim ResultsDataGridView As DataGridView
            ResultsDataGridView = TryCast(sender, DataGridView)

            If ResultsDataGridView.SelectedRows.Count > 0 AndAlso ResultsDataGridView.SelectedRows(0).Selected = True Then

                flagDocumentVersionItemStamp = ResultsDataGridView.SelectedRows(0).Cells(0).Value.ToString

            End If

            procSetUpButtons(flagDocumentVersionItemStamp)

        End If

    End Sub
    ''' <summary>
    ''' Public check against the text provErrEntry holds for a control. Any text means the field is
    ''' invalid: the message is shown with that text appended, focus moves to the control and True
    ''' is returned.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean
        If provErrEntry.GetError(ValidatedControl).Length <> 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Improper data entry !" + provErrEntry.GetError(ValidatedControl).ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            funIsInvalidField = True
        Else
            funIsInvalidField = False
        End If
    End Function

    ''' <summary>
    ''' Marks an empty text box in provErrEntry and clears the mark otherwise. The outcome is kept
    ''' in provErrEntry, where funIsInvalidField can read it.
    ''' </summary>
    Private Sub procValidateTxtNoEmpty(ByVal myTextBox As TextBox, ByVal cancel_event As Boolean)

        ' ------------------------------------------------------------------------
        ' Verify that item is not blank
        ' ------------------------------------------------------------------------

        If myTextBox.Text.Length = 0 Then cancel_event = True

        If cancel_event Then
            ' Save Error Provider information ----------------------------------------------
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            ' Clear Error Provider information
            provErrEntry.SetError(myTextBox, "")
        End If

    End Sub

    Private Sub txtDocumentName_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDocumentName.Validating
        ' ------------------------------------------------------------------------
        ' The Validating Event occurs when the control is validated, 
        ' the CausesValidation property is set to True, 
        ' and the focus moves to a control whose CausesValidation property is set to True. 
        ' ------------------------------------------------------------------------

        Dim MyText = CType(sender, TextBox)

        procValidateTxtNoEmpty(MyText, e.Cancel)

    End Sub
    Private Sub txtDocumentVersionNumber_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDocumentVersionNumber.Validating
        ' ------------------------------------------------------------------------
        ' The Validating Event occurs when the control is validated, 
        ' the CausesValidation property is set to True, 
        ' and the focus moves to a control whose CausesValidation property is set to True. 
        ' ------------------------------------------------------------------------

        Dim MyText = CType(sender, TextBox)

        procValidateTxtNoEmpty(MyText, e.Cancel)

    End Sub

    ''' <summary>
    ''' Opens the latest version's file with its associated program. It uses DocumentFilePath if
    ''' that file exists, otherwise flagDocumentsPath joined to DocumentFile. Any exception,
    ''' including a missing LatestVersionItemStamp key or a failed start, ends in the same "File not
    ''' found !" message.
    ''' </summary>
    Private Sub lblDocumentLastVersionFile_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblDocumentLastVersionFile.LinkClicked
        With DocumentEdited
            If .DocumentsVersionsCollection.Count <> 0 Then
                Try
                    ' FileInfo.Exists returns False for a missing path rather than throwing, so
                    ' the fallback path is tried before any error is reported.
                    If New System.IO.FileInfo(.DocumentsVersionsCollection(.LatestVersionItemStamp).DocumentFilePath).Exists = True Then
                        Process.Start(.DocumentsVersionsCollection(.LatestVersionItemStamp).DocumentFilePath)
                    Else
                        Process.Start(flagDocumentsPath & .DocumentsVersionsCollection(.LatestVersionItemStamp).DocumentFile)
                    End If
                Catch
                    XtraMessageBox.Show("File not found !", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If
        End With

    End Sub
    ''' <summary>
    ''' Copies the latest version's file. It tries DocumentFilePath first, then flagDocumentsPath
    ''' &amp; DocumentFile. CopyTo overwrites a target that the save dialog has confirmed. A
    ''' missing fallback file throws and ends in the "No file enclosed !" message.
    ''' </summary>
    Private Sub cbtSaveDocumentFile_Click(sender As Object, e As EventArgs) Handles cbtSaveDocumentFile.Click
        Dim MyDocumentFileInfo As System.IO.FileInfo

        With DocumentEdited
            If .DocumentsVersionsCollection.Count <> 0 Then
                Try
                    MyDocumentFileInfo = New System.IO.FileInfo(.DocumentsVersionsCollection(.LatestVersionItemStamp).DocumentFilePath)
                    If MyDocumentFileInfo.Exists = True Then

                        ' DefaultExt is the source file's extension, so a name typed without one
                        ' is saved with it. FileName is preset to a placeholder, and this branch
                        ' opens the dialog on the desktop.
                        dlgSaveEnclosed.DefaultExt = MyDocumentFileInfo.Extension
                        dlgSaveEnclosed.FileName = "File name"
                        dlgSaveEnclosed.InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory)

                        If dlgSaveEnclosed.ShowDialog() = Windows.Forms.DialogResult.OK Then

                            MyDocumentFileInfo.CopyTo(dlgSaveEnclosed.FileName, True)

                            XtraMessageBox.Show("File saved as: " & dlgSaveEnclosed.FileName, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)


                        End If
                    Else
                        ' *******************************************************************************
                        '   If file not found in DocumentFilePath location then look in DocumentPath
                        ' *******************************************************************************
                        MyDocumentFileInfo = New System.IO.FileInfo(flagDocumentsPath & .DocumentsVersionsCollection(.LatestVersionItemStamp).DocumentFile)

                        ' InitialDirectory is not set on this path, so the dialog opens in
                        ' whatever folder it last held.
                        dlgSaveEnclosed.DefaultExt = MyDocumentFileInfo.Extension
                        dlgSaveEnclosed.FileName = "File name"

                        If dlgSaveEnclosed.ShowDialog() = Windows.Forms.DialogResult.OK Then

                            MyDocumentFileInfo.CopyTo(dlgSaveEnclosed.FileName, True)

                            XtraMessageBox.Show("File saved as: " & dlgSaveEnclosed.FileName, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        End If

                    End If

                Catch
                    XtraMessageBox.Show("No file enclosed !", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try

            End If
        End With

    End Sub

    Private Sub cbtNew_Click(sender As Object, e As EventArgs)
        procNewVersion()
    End Sub

    Private Sub NewDocumentVersion_Click(sender As Object, e As EventArgs) Handles NewDocumentVersion.Click
        procNewVersion()
    End Sub

    Private Sub cbtEdit_Click(sender As Object, e As EventArgs)
        procEditVersion()
    End Sub

    Private Sub EditDocumentVersion_Click(sender As Object, e As EventArgs) Handles EditDocumentVersion.Click
        procEditVersion()
    End Sub

    Private Sub cbtDelete_Click(sender As Object, e As EventArgs)
        procDeleteVersion()
    End Sub

    Private Sub DeleteDocumentVersion_Click(sender As Object, e As EventArgs) Handles DeleteDocumentVersion.Click
        procDeleteVersion()
    End Sub

    ''' <summary>
    ''' Only clicks in the column at index 2, the sort column, open the selected version for
    ''' viewing; clicks in other columns do nothing.
    ''' </summary>
    Private Sub dbgDocumentVersions_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dbgDocumentVersions.CellContentClick

        If e.ColumnIndex = 2 Then procViewVersion()

    End Sub

    Private Sub ViewDocumentVersion_Click(sender As Object, e As EventArgs) Handles ViewDocumentVersion.Click
        procViewVersion()
    End Sub
    ''' <summary>
    ''' Choosing a matrix stores it in DocumentEdited and fills in the version number that
    ''' funNewVersion generates from it. TextChanged makes the same update, so both typing and
    ''' choosing regenerate the number.
    ''' </summary>
    Private Sub cmbDocumentVersionMatrix_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDocumentVersionMatrix.SelectedIndexChanged

        With DocumentEdited
            .VersionMatrix = cmbDocumentVersionMatrix.Text
            txtDocumentVersionNumber.Text = .funNewVersion.NewVersionNumber
        End With
    End Sub

    ''' <summary>
    '''   Document Version New Edit add Form
    ''' </summary>
    Private Sub procNewVersion()
        ' Controls are copied into DocumentEdited before the dialog opens, because procRefreshData
        ' afterwards rewrites every control from DocumentEdited and would otherwise discard
        ' unsaved edits. An urgency text other than the two fixed values leaves IsUrgent
        ' unchanged.
        With DocumentEdited
            .DocumentName = txtDocumentName.Text
            .ReferenceNumber = txtReferenceNumber.Text
            .VersionMatrix = cmbDocumentVersionMatrix.Text
            .VersionNumber = txtDocumentVersionNumber.Text
            .VersionDate = dtpDocumentVersionDate.Value
            .DocumentDescription = txtDocumentDescription.Text

            .DocumentGroup = cmbDocumentGroup.Text
            .DocumentGroupPrefix = lblDocumentGroupPrefix.Text
            .Location = cmbDocumentLocation.Text

            Select Case cmbUrgency.Text
                Case Is = "Urgent"
                    .IsUrgent = True
                Case Is = "Not urgent"
                    .IsUrgent = False
            End Select

            .Incharged = cmbDocumentIncharged.Text
            .KeyWords = txtDocumentKeywords.Text
            ' The modification time and the current user's signature are stamped on each copy,
            ' before the dialog runs and whatever it returns.
            .ModifiedDateTime = Date.Now

            .ModifiedBy = frmZALVINIA.ZALVINIA.User.UserSignature

            .IsExpiryDate = chkIsExpiryDate.Checked
            .ExpiryDate = dtpExpiryDate.Value

            .IsActiveInDateRange = chkIsActiveInDateRange.Checked
            .ActiveFromDate = dtpFromDate.Value
            .ActiveToDate = dtpToDate.Value

        End With

        ' The dialog is configured through its public flags before ShowDialog: New mode, treated
        ' as the latest version, with an empty version stamp.
        dlgDocumentVersionNewEdit.flagOpenMode = "New"
        dlgDocumentVersionNewEdit.flagIsLatestVersion = True
        dlgDocumentVersionNewEdit.flagDocumentVersionItemStamp = ""
        dlgDocumentVersionNewEdit.flagDocumentsPath = flagDocumentsPath
        dlgDocumentVersionNewEdit.Owner = Me
        dlgDocumentVersionNewEdit.ShowDialog()

        ' Runs after the modal dialog closes, whatever its result.
        procRefreshData()

    End Sub

    ''' <summary>
    ''' Same copy-back as procNewVersion, then opens the dialog in Edit mode on the selected
    ''' version.
    ''' </summary>
    Private Sub procEditVersion()

        With DocumentEdited
            .DocumentName = txtDocumentName.Text
            .ReferenceNumber = txtReferenceNumber.Text
            .VersionMatrix = cmbDocumentVersionMatrix.Text
            .VersionNumber = txtDocumentVersionNumber.Text
            .VersionDate = dtpDocumentVersionDate.Value
            .DocumentDescription = txtDocumentDescription.Text

            .DocumentGroup = cmbDocumentGroup.Text
            .DocumentGroupPrefix = lblDocumentGroupPrefix.Text
            .Location = cmbDocumentLocation.Text

            Select Case cmbUrgency.Text
                Case Is = "Urgent"
                    .IsUrgent = True
                Case Is = "Not urgent"
                    .IsUrgent = False
            End Select

            .Incharged = cmbDocumentIncharged.Text
            .KeyWords = txtDocumentKeywords.Text
            .ModifiedDateTime = Date.Now

            .ModifiedBy = frmZALVINIA.ZALVINIA.User.UserSignature

            .IsExpiryDate = chkIsExpiryDate.Checked
            .ExpiryDate = dtpExpiryDate.Value

            .IsActiveInDateRange = chkIsActiveInDateRange.Checked
            .ActiveFromDate = dtpFromDate.Value
            .ActiveToDate = dtpToDate.Value

        End With

        dlgDocumentVersionNewEdit.flagOpenMode = "Edit"
        ' Tells the dialog whether the selected version is the document's latest, by comparing
        ' flagDocumentVersionItemStamp with LatestVersionItemStamp.
        If flagDocumentVersionItemStamp = DocumentEdited.LatestVersionItemStamp Then
            dlgDocumentVersionNewEdit.flagIsLatestVersion = True
        Else
            dlgDocumentVersionNewEdit.flagIsLatestVersion = False
        End If
        dlgDocumentVersionNewEdit.flagDocumentVersionItemStamp = flagDocumentVersionItemStamp
        dlgDocumentVersionNewEdit.flagDocumentsPath = flagDocumentsPath
        dlgDocumentVersionNewEdit.Owner = Me
        dlgDocumentVersionNewEdit.ShowDialog()

        procRefreshData()

    End Sub

    ''' <summary>
    ''' Deletes the selected version after confirmation. The version is marked deleted first. A
    ''' saved version is then deleted through UpdateDelete, where status 1 means success, while a
    ''' new version counts as success without a database call. On success the version leaves the
    ''' collection; on failure the mark is undone.
    ''' </summary>
    Private Sub procDeleteVersion()
        If XtraMessageBox.Show("Delete selected version ?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Dim flagUpdateDelStatus As Integer

            With DocumentEdited
                ' Relies on flagDocumentVersionItemStamp being a key in the collection; Delete is
                ' enabled only when a version is selected.
                .DocumentsVersionsCollection(flagDocumentVersionItemStamp).IsDeleted = True
                If Not .DocumentsVersionsCollection(flagDocumentVersionItemStamp).IsNew Then
                    flagUpdateDelStatus = .DocumentsVersionsCollection(flagDocumentVersionItemStamp).UpdateDelete(False, "")
                Else
                    flagUpdateDelStatus = 1
                End If

                If flagUpdateDelStatus = 1 Then
                    ' Removing the latest version makes FindLastVersionItemStamp choose a new
                    ' latest, whose number, date and expiry are copied onto the document. With no
                    ' versions left, the number comes from funNewVersion, the date becomes today
                    ' and expiry is switched off, with ExpiryDate equal to the version date.
                    If .DocumentsVersionsCollection(flagDocumentVersionItemStamp).ItemStamp = .LatestVersionItemStamp Then
                        .DocumentsVersionsCollection.Remove(flagDocumentVersionItemStamp)
                        .LatestVersionItemStamp = .FindLastVersionItemStamp
                        If .LatestVersionItemStamp <> "" Then

                            .VersionNumber = .DocumentsVersionsCollection(.LatestVersionItemStamp).VersionNumber
                            .VersionDate = .DocumentsVersionsCollection(.LatestVersionItemStamp).VersionDate
                            .IsExpiryDate = .DocumentsVersionsCollection(.LatestVersionItemStamp).IsExpiryDate
                            .ExpiryDate = .DocumentsVersionsCollection(.LatestVersionItemStamp).ExpiryDate

                        Else
                            .VersionNumber = .funNewVersion.NewVersionNumber
                            .VersionDate = Date.Today
                            .IsExpiryDate = False
                            .ExpiryDate = .VersionDate
                        End If
                    Else
                        .DocumentsVersionsCollection.Remove(flagDocumentVersionItemStamp)
                    End If
                    ' The selection is cleared before the refresh, so procRefreshGrid takes the
                    ' first remaining row, and the second procSetUpButtons call then uses that
                    ' stamp.
                    flagDocumentVersionItemStamp = ""
                    procRefreshData()
                    procSetUpButtons(flagDocumentVersionItemStamp)
                Else
                    ' Reverting the mark keeps the version shown as present in the grid.
                    .DocumentsVersionsCollection(flagDocumentVersionItemStamp).IsDeleted = False
                    XtraMessageBox.Show("Version not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End With

        Else
            ' -----------------------------------------------------------------------------------
            XtraMessageBox.Show("Version not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' -----------------------------------------------------------------------------------

        End If

    End Sub

    ''' <summary>
    ''' Copies the fields back like the other version commands but does not stamp ModifiedBy or
    ''' ModifiedDateTime. It then opens the dialog read-only on the selected version, with
    ''' flagOpenFrom set to POPUP and flagIsLatestVersion always True.
    ''' </summary>
    Private Sub procViewVersion()

        With DocumentEdited
            .DocumentName = txtDocumentName.Text
            .ReferenceNumber = txtReferenceNumber.Text
            .VersionMatrix = cmbDocumentVersionMatrix.Text
            .VersionNumber = txtDocumentVersionNumber.Text
            .VersionDate = dtpDocumentVersionDate.Value
            .IsExpiryDate = chkIsExpiryDate.Checked
            .ExpiryDate = dtpExpiryDate.Value
            .IsActiveInDateRange = chkIsActiveInDateRange.Checked
            .ActiveFromDate = dtpFromDate.Value
            .ActiveToDate = dtpToDate.Value
            .DocumentDescription = txtDocumentDescription.Text

            .DocumentGroup = cmbDocumentGroup.Text
            .DocumentGroupPrefix = lblDocumentGroupPrefix.Text
            .Location = cmbDocumentLocation.Text

            Select Case cmbUrgency.Text
                Case Is = "Urgent"
                    .IsUrgent = True
                Case Is = "Not urgent"
                    .IsUrgent = False
            End Select

            .Incharged = cmbDocumentIncharged.Text
            .KeyWords = txtDocumentKeywords.Text

        End With

        dlgDocumentVersionNewEdit.flagOpenMode = "View"
        dlgDocumentVersionNewEdit.flagOpenFrom = "POPUP"
        dlgDocumentVersionNewEdit.flagIsLatestVersion = True
        dlgDocumentVersionNewEdit.flagDocumentVersionItemStamp = flagDocumentVersionItemStamp
        dlgDocumentVersionNewEdit.flagDocumentsPath = flagDocumentsPath
        dlgDocumentVersionNewEdit.Owner = Me
        dlgDocumentVersionNewEdit.ShowDialog()

        procRefreshData()

    End Sub

    ''' <summary>
    ''' Runs on every text change, including the one procRefreshGrid makes while loading, and
    ''' overwrites txtDocumentVersionNumber with a newly generated number.
    ''' </summary>
    Private Sub cmbDocumentVersionMatrix_TextChanged(sender As Object, e As EventArgs) Handles cmbDocumentVersionMatrix.TextChanged

        With DocumentEdited
            .VersionMatrix = cmbDocumentVersionMatrix.Text
            txtDocumentVersionNumber.Text = .funNewVersion.NewVersionNumber
        End With

    End Sub

    ''' <summary>
    ''' In View mode the expiry picker stays disabled whatever the checkbox says; in other modes it
    ''' follows the checkbox.
    ''' </summary>
    Private Sub chkIsExpiryDate_CheckedChanged(sender As Object, e As EventArgs) Handles chkIsExpiryDate.CheckedChanged

        Dim ResultsCheckBox As CheckBox
        ResultsCheckBox = CType(sender, CheckBox)

        If flagOpenMode <> "View" Then
            Select Case ResultsCheckBox.Checked
                Case True
                    dtpExpiryDate.Enabled = True
                Case False
                    dtpExpiryDate.Enabled = False
            End Select
        End If


    End Sub

    ''' <summary>
    ''' Same rule for the active-range pickers, which are always enabled or disabled together.
    ''' </summary>
    Private Sub chkIsActiveInDateRange_CheckedChanged(sender As Object, e As EventArgs) Handles chkIsActiveInDateRange.CheckedChanged

        Dim ResultsCheckBox As CheckBox
        ResultsCheckBox = CType(sender, CheckBox)

        If flagOpenMode <> "View" Then

            Select Case ResultsCheckBox.Checked
                Case True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                Case False
                    dtpFromDate.Enabled = False
                    dtpToDate.Enabled = False
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Skipped while loading. When the start is later than the end, both pickers get the same
    ''' error, and both are cleared otherwise. For example, a start one day after the end marks
    ''' both, and moving the end past the start clears both. The comparison includes the time part
    ''' of the values.
    ''' </summary>
    Private Sub dtpFromDate_ValueChanged(sender As Object, e As EventArgs) Handles dtpFromDate.ValueChanged
        ' ***********************************************************
        '       If flagLoadingData comments are not output
        ' ***********************************************************

        If flagLoadingData = False Then
            If dtpFromDate.Value > dtpToDate.Value Then
                provErrEntry.SetError(dtpFromDate, "Document active date begin cannot be later than date end !")
                provErrEntry.SetError(dtpToDate, "Document active date begin cannot be later than date end !")
            Else
                provErrEntry.SetError(dtpFromDate, "")
                provErrEntry.SetError(dtpToDate, "")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Mirror of dtpFromDate_ValueChanged, so the check runs whichever end of the range changes.
    ''' </summary>
    Private Sub dtpToDate_ValueChanged(sender As Object, e As EventArgs) Handles dtpToDate.ValueChanged
        ' ***********************************************************
        '       If flagLoadingData comments are not output
        ' ***********************************************************

        If flagLoadingData = False Then
            If dtpFromDate.Value > dtpToDate.Value Then
                provErrEntry.SetError(dtpFromDate, "Document active date begin cannot be later than date end !")
                provErrEntry.SetError(dtpToDate, "Document active date begin cannot be later than date end !")
            Else
                provErrEntry.SetError(dtpFromDate, "")
                provErrEntry.SetError(dtpToDate, "")
            End If
        End If

    End Sub
End Class
