' Provides the filtering and document commands of the documents manager form. It fills the group
' and in-charge combos and the date picker limits from the non-deleted rows of the Documents
' table. It then loads the grid either whole (procRefreshGrid) or through procFilterBy, which
' builds one parameterized WHERE clause from the filter controls. procReFilter replays the filter
' named in flagLastFilter, using the whole-range date fields that procRefreshDtpVersionDate fills
' for every dimension not being filtered. New, edit and delete act on the document key stored for
' dbgDocuments in this vessel's DOMAN frame, then refilter; SetUpButtons derives command states
' from that key and the user's access level, and flagLoadingData is raised around every grid
' reload.
Imports System.Data.SqlClient
Imports System.IO
Imports Newtonsoft.Json.Linq
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.ItemSlider


Partial Public Class frmDocumentsManager
    Inherits DevExpress.XtraEditors.XtraForm

    'Master Subs & Functions

    'Filters Vars


    Private Sub procReFilter()
        ' Replays the filter last recorded in flagLastFilter, for example after a dialog closes or
        ' a delete. A single-field branch passes only that field's text and leaves the others
        ' empty, so procFilterBy adds no clause for them. It also passes the stored whole-range
        ' dates, so version dates don't narrow the result. The expiry and active-only check boxes
        ' are read inside procFilterBy, so they apply in every branch. "Refresh" and any unknown
        ' value reload the unfiltered grid through procRefreshData.
        Select Case flagLastFilter
            Case "Refresh"
                procRefreshData(True)
            Case "Name"
                flagLoadingData = True
                procFilterBy(cmbDocName.Text, "", "", "", "", datInitialDateTime, datFinalDateTime, datFinalExpiryDateTime, "", "", dtpActiveOnlyDate.Value)
                flagLoadingData = False
                flagLastFilter = "Name"
            Case "ReferenceNumber"
                flagLoadingData = True
                procFilterBy("", cmbDocRefNo.Text, "", "", "", datInitialDateTime, datFinalDateTime, datFinalExpiryDateTime, "", "", dtpActiveOnlyDate.Value)
                flagLoadingData = False
                flagLastFilter = "ReferenceNumber"
            Case "Description"
                flagLoadingData = True
                procFilterBy("", "", cmbDocDescription.Text, "", "", datInitialDateTime, datFinalDateTime, datFinalExpiryDateTime, "", "", dtpActiveOnlyDate.Value)
                flagLoadingData = False
                flagLastFilter = "Description"
            Case "Keywords"
                flagLoadingData = True
                procFilterBy("", "", "", cmbDocKeywords.Text, "", datInitialDateTime, datFinalDateTime, datFinalExpiryDateTime, "", "", dtpActiveOnlyDate.Value)
                flagLoadingData = False
                flagLastFilter = "Keywords"
            Case "Groups"
                flagLoadingData = True
                procFilterBy("", "", "", "", cmbDocGroups.Text, datInitialDateTime, datFinalDateTime, datFinalExpiryDateTime, "", "", dtpActiveOnlyDate.Value)
                flagLoadingData = False
                flagLastFilter = "Groups"
            Case "Date"
                flagLoadingData = True
                ' Only this branch and "All" take the version picker values. From on day 10 with
                ' To on day 3 still works, because procFilterBy swaps reversed bounds.
                procFilterBy("", "", "", "", "", dtpFromDate.Value, dtpToDate.Value, datFinalExpiryDateTime, "", "", dtpActiveOnlyDate.Value)
                flagLoadingData = False
                flagLastFilter = "Date"
            Case "Expiry"
                flagLoadingData = True
                ' The expiry date narrows the result only when chkIsExpiryDate is checked;
                ' otherwise procFilterBy ignores it.
                procFilterBy("", "", "", "", "", datInitialDateTime, datFinalDateTime, dtpExpiryDate.Value, "", "", dtpActiveOnlyDate.Value)
                flagLoadingData = False
                flagLastFilter = "Expiry"
            Case "Active"
                flagLoadingData = True
                ' Passes no text criteria. The active-date test depends only on chkIsActiveOnly,
                ' so with that box unchecked this is an unfiltered load through procFilterBy.
                procFilterBy("", "", "", "", "", datInitialDateTime, datFinalDateTime, datFinalExpiryDateTime, "", "", dtpActiveOnlyDate.Value)
                flagLoadingData = False
                flagLastFilter = "Active"
            Case "Priority"
                flagLoadingData = True
                procFilterBy("", "", "", "", "", datInitialDateTime, datFinalDateTime, datFinalExpiryDateTime, cmbUrgencyStatus.Text, "", dtpActiveOnlyDate.Value)
                flagLoadingData = False
                flagLastFilter = "Priority"
            Case "Incharged"
                flagLoadingData = True
                procFilterBy("", "", "", "", "", datInitialDateTime, datFinalDateTime, datFinalExpiryDateTime, "", cmbDocIncharged.Text, dtpActiveOnlyDate.Value)
                flagLoadingData = False
                flagLastFilter = "Incharged"
            Case "All"
                flagLoadingData = True
                ' Combines every control at once, and an empty combo still adds no clause. With
                ' only a name typed, this matches the "Name" branch except that the picker dates
                ' bound the version range.
                procFilterBy(cmbDocName.Text, cmbDocRefNo.Text, cmbDocDescription.Text, cmbDocKeywords.Text, cmbDocGroups.Text, dtpFromDate.Value, dtpToDate.Value, dtpExpiryDate.Value, cmbUrgencyStatus.Text, cmbDocIncharged.Text, dtpActiveOnlyDate.Value)
                flagLoadingData = False
                flagLastFilter = "All"
            Case Else
                procRefreshData(True)

        End Select
    End Sub

    ''' <summary>
    ''' Sets the toolbar buttons and popup items from the selected key. An empty key means no row is
    ''' selected, so edit, delete and view are off while new stays on.
    ''' </summary>
    Public Sub SetUpButtons(ByVal SelectedItem As String)
        'Initial Set
        If SelectedItem = "" Then
            cbtEditDocument.Enabled = False
            cbtDeleteDocument.Enabled = False
            cbtNewDocument.Enabled = True
            popmnuDocuments.Items("NewDocument").Enabled = True
            popmnuDocuments.Items("EditDocument").Enabled = False
            popmnuDocuments.Items("DeleteDocument").Enabled = False
            popmnuDocuments.Items("ViewDocument").Enabled = False
        Else
            cbtEditDocument.Enabled = True
            cbtDeleteDocument.Enabled = True
            cbtNewDocument.Enabled = True
            popmnuDocuments.Items("NewDocument").Enabled = True
            popmnuDocuments.Items("EditDocument").Enabled = True
            popmnuDocuments.Items("DeleteDocument").Enabled = True
            popmnuDocuments.Items("ViewDocument").Enabled = True
        End If


        'Access rights
        If cbtNewDocument.Enabled Then cbtNewDocument.Enabled = modCom.GetAccessGranted("frmDocumentsManager", "cbtNew", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If cbtEditDocument.Enabled Then cbtEditDocument.Enabled = modCom.GetAccessGranted("frmDocumentsManager", "cbtEdit", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If cbtDeleteDocument.Enabled Then cbtDeleteDocument.Enabled = modCom.GetAccessGranted("frmDocumentsManager", "cbtDelete", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuDocuments.Items("NewDocument").Enabled Then popmnuDocuments.Items("NewDocument").Enabled = modCom.GetAccessGranted("frmDocumentsManager", "NewDocument", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuDocuments.Items("EditDocument").Enabled Then popmnuDocuments.Items("EditDocument").Enabled = modCom.GetAccessGranted("frmDocumentsManager", "EditDocument", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuDocuments.Items("DeleteDocument").Enabled Then popmnuDocuments.Items("DeleteDocument").Enabled = modCom.GetAccessGranted("frmDocumentsManager", "DeleteDocument", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

    End Sub

    ''' <summary>
    ''' Rebuilds the group combo from the distinct groups of non-deleted documents. The blank first
    ''' item lets the user choose no group, which procFilterBy turns into no group clause. Nothing
    ''' happens without a connection string.
    ''' </summary>
    Private Sub procRefreshCmbGroups()
        If Vessel.DatabaseConnectionString = "" Then Exit Sub
        Dim myVesselConnection As New SqlConnection(Vessel.DatabaseConnectionString)
        ' The list is cleared before the connection opens, so a failed query leaves only the blank
        ' item.
        cmbDocGroups.Properties.Items.Clear()
        cmbDocGroups.Properties.Items.Add("")
        ' Descending order puts an empty-string group after every non-empty one. NULLs come after
        ' it and are skipped anyway, so the loop can stop at the first empty value without
        ' dropping a real group.
        Dim query As String = "SELECT DISTINCT DocumentGroup FROM Documents WHERE IsDeleted = 'False' ORDER BY DocumentGroup DESC"
        Dim myCommand As New SqlCommand(query, myVesselConnection)
        Try
            myVesselConnection.Open()
            Dim myReader As SqlDataReader = myCommand.ExecuteReader()

            Do While myReader.Read = True
                If myReader("DocumentGroup") IsNot DBNull.Value Then
                    If myReader("DocumentGroup").ToString = "" Then
                        Exit Do
                    Else
                        cmbDocGroups.Properties.Items.Add(myReader("DocumentGroup").ToString)
                    End If
                End If
            Loop

            myReader.Close()
            myVesselConnection.Close()
        Catch ex As System.Exception
            XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the in-charge combo from distinct values, turning NULL into a blank entry, which
    ''' sorts first in ascending order. No blank item is added otherwise, so an empty choice appears
    ''' only when the data holds NULL or empty values.
    ''' </summary>
    Private Sub procRefreshCmbIncharged()
        If Vessel.DatabaseConnectionString = "" Then Exit Sub
        Dim myVesselConnection As New SqlConnection(Vessel.DatabaseConnectionString)
        Dim query As String = "SELECT DISTINCT Incharged FROM Documents WHERE IsDeleted = 'False' ORDER BY Incharged ASC"
        Dim myCommand As New SqlCommand(query, myVesselConnection)
        Try
            myVesselConnection.Open()
            Dim myReader As SqlDataReader = myCommand.ExecuteReader()
            ' The list is cleared only after the reader opens, so a failed connection or query
            ' keeps the previous items.
            cmbDocIncharged.Properties.Items.Clear()
            Do While myReader.Read = True
                If myReader("Incharged") Is DBNull.Value Then
                    cmbDocIncharged.Properties.Items.Add("")
                Else
                    cmbDocIncharged.Properties.Items.Add(myReader("Incharged").ToString)
                End If
            Loop

            myReader.Close()
            myVesselConnection.Close()
        Catch ex As System.Exception
            XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the oldest and newest version and expiry dates of non-deleted documents. It uses them
    ''' both as picker limits and as the whole-range fields that procReFilter passes when a date
    ''' isn't being filtered. The aggregates return one row; with no documents every column is NULL,
    ''' and the pickers and fields keep their previous values.
    ''' </summary>
    Private Sub procRefreshDtpVersionDate()
        If Vessel.DatabaseConnectionString = "" Then Exit Sub
        Dim myVesselConnection As New SqlConnection(Vessel.DatabaseConnectionString)
        Dim query As String = "SELECT MAX (VersionDate) AS MaxVersionDate, MIN (VersionDate) AS MinVersionDate, MAX (ExpiryDate) AS MaxExpiryDate, MIN (ExpiryDate) AS MinExpiryDate FROM Documents WHERE IsDeleted = 'False'"
        Dim myCommand As New SqlCommand(query, myVesselConnection)
        Try
            myVesselConnection.Open()
            Dim myReader As SqlDataReader = myCommand.ExecuteReader()

            Do While myReader.Read = True
                If myReader("MaxVersionDate") IsNot DBNull.Value Then
                    dtpFromDate.MaxDate = CDate(myReader("MaxVersionDate"))
                    dtpToDate.MaxDate = CDate(myReader("MaxVersionDate"))
                    ' To starts at the newest version and From at the oldest, so the date filter
                    ' initially spans every version.
                    dtpToDate.Value = CDate(myReader("MaxVersionDate"))
                    datFinalDateTime = CDate(myReader("MaxVersionDate"))
                End If
                If myReader("MinVersionDate") IsNot DBNull.Value Then
                    dtpFromDate.MinDate = CDate(myReader("MinVersionDate"))
                    dtpFromDate.Value = CDate(myReader("MinVersionDate"))
                    dtpToDate.MinDate = CDate(myReader("MinVersionDate"))
                    datInitialDateTime = CDate(myReader("MinVersionDate"))
                End If
                If myReader("MaxExpiryDate") IsNot DBNull.Value Then
                    dtpExpiryDate.MaxDate = CDate(myReader("MaxExpiryDate"))
                    ' datFinalExpiryDateTime is the expiry bound that procReFilter passes when
                    ' expiry isn't the chosen filter.
                    datFinalExpiryDateTime = CDate(myReader("MaxExpiryDate"))
                End If
                If myReader("MinExpiryDate") IsNot DBNull.Value Then
                    dtpExpiryDate.MinDate = CDate(myReader("MinExpiryDate"))
                    ' datInitialExpiryDateTime is the fixed lower end of the expiry BETWEEN in
                    ' procFilterBy.
                    datInitialExpiryDateTime = CDate(myReader("MinExpiryDate"))
                End If
            Loop

            myReader.Close()
            myVesselConnection.Close()
        Catch ex As System.Exception
            XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Loads every non-deleted document into dsDocs and rebinds the grid. With Display False the
    ''' table is only emptied and rebound, which needs a Documents table already in dsDocs, because
    ''' the DataMember comes from dsDocs.Tables("Documents"). Buttons are then set from the key
    ''' stored for dbgDocuments in this vessel's DOMAN frame.
    ''' </summary>
    Private Sub procRefreshGrid(ByVal Display As Boolean)
        ' The flag is raised before the reload and lowered at the end, even when there is no
        ' connection string.
        flagLoadingData = True
        If Vessel.DatabaseConnectionString <> "" Then
            Dim myVesselConnection As New SqlConnection(Vessel.DatabaseConnectionString)
            Dim query As String = "SELECT * FROM Documents WHERE IsDeleted = 'False' ORDER BY DocumentName ASC"
            Dim myCommand As New SqlCommand(query, myVesselConnection)
            Dim dam As New SqlDataAdapter(myCommand)

            ' Clear removes the rows in place, so Fill refills the existing Documents table
            ' instead of adding to old rows.
            dsDocs.Clear()
            If Display Then
                myVesselConnection.Open()
                dam.Fill(dsDocs, "Documents")
                myVesselConnection.Close()
            End If

            dbgDocuments.DataSource = dsDocs
            dbgDocuments.DataMember = dsDocs.Tables("Documents").TableName

            SetUpButtons(frmZALVINIA.ZALVINIA.Frames("DOMAN" + Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey)
        End If
        flagLoadingData = False
    End Sub

    ''' <summary>
    ''' Builds and runs one parameterized query from the criteria and the expiry and active-only
    ''' check boxes, then binds the result to the grid. Empty text criteria add no clause. Text
    ''' filters match substrings through LIKE, while group and in-charge match exactly. Values go
    ''' through parameters, never into the SQL text.
    ''' </summary>
    Private Sub procFilterBy(ByVal DocName As String, ByVal DocReferenceNumber As String, ByVal DocDescription As String, ByVal DocKeywords As String, ByVal DocGroup As String, ByVal InitialVersionDate As DateTime, ByVal FinalVersionDate As DateTime, ByVal ExpiryDate As DateTime, ByVal Priority As String, ByVal DocIncharged As String, ByVal ActiveDate As DateTime)
        Dim flagIsChecked As Boolean = True

        'Filter variables
        Dim strQuery As String = "SELECT * FROM Documents WHERE"
        Dim sqlPartDocName As String = ""
        Dim sqlPartDocReferenceNumber As String = ""
        Dim sqlPartDocDescription As String = ""
        Dim sqlPartDocKeywords As String = ""
        Dim sqlPartDocGroups As String = ""
        Dim sqlPartIsExpiryDate As String = ""
        Dim sqlPartIsActive As String = ""
        Dim sqlPartPriority As String = ""
        Dim sqlPartDocIncharged As String = ""
        Dim sqlPartRange As String = ""
        flagLoadingData = True
        If Vessel.DatabaseConnectionString <> "" Then
            Dim myVesselConnection As New SqlConnection(Vessel.DatabaseConnectionString)
            Dim query As String = strQuery

            Select Case DocName.Length
                Case 0
                    ' The name part is always present, so WHERE has a first condition and every
                    ' later part can begin with AND. With an empty name, >= '' matches any
                    ' non-NULL name.
                    sqlPartDocName = " DocumentName >= ''"
                Case Else
                    ' The parameter is wrapped in % below, so "pump" becomes "%pump%" and matches
                    ' anywhere in the name. A % or _ typed by the user keeps its LIKE meaning.
                    sqlPartDocName = " DocumentName LIKE @DocName"
            End Select

            Select Case DocReferenceNumber.Length
                Case 0
                    sqlPartDocReferenceNumber = ""
                Case Else
                    sqlPartDocReferenceNumber = " AND ReferenceNumber LIKE @DocReferenceNumber"
            End Select

            Select Case DocDescription.Length
                Case 0
                    sqlPartDocDescription = ""
                Case Else
                    sqlPartDocDescription = " AND DocumentDescription LIKE @DocDescription"
            End Select

            Select Case DocKeywords.Length
                Case 0
                    sqlPartDocKeywords = ""
                Case Else
                    sqlPartDocKeywords = " AND KeyWords LIKE @DocKeywords"
            End Select

            Select Case DocGroup.Length
                Case 0
                    sqlPartDocGroups = ""
                Case Else
                    sqlPartDocGroups = " AND DocumentGroup=@DocGroup"
            End Select

            ' flagIsChecked is always True, so this is a plain test of the check box.
            Select Case chkIsExpiryDate.Checked
                Case flagIsChecked
                    ' BETWEEN includes both ends, and the lower end is the earliest expiry read by
                    ' procRefreshDtpVersionDate, so the filter shows documents expiring up to the
                    ' chosen date. The time of day of ExpiryDate is kept, unlike in the version
                    ' range.
                    sqlPartIsExpiryDate = " AND IsExpiryDate='True' AND ExpiryDate BETWEEN @datInitialExpiryDateTime AND @ExpiryDate"
                Case False
                    sqlPartIsExpiryDate = ""
            End Select

            Select Case chkIsActiveOnly.Checked
                Case flagIsChecked
                    ' A document matches when it is flagged and the chosen day falls within its
                    ' active range, ends included. ActiveDate is passed without its time part.
                    sqlPartIsActive = " AND IsActiveInDateRange='True' AND ActiveFromDate<=@ActiveDate AND ActiveToDate>=@ActiveDate"
                Case False
                    sqlPartIsActive = ""
            End Select

            Select Case Priority.Length
                Case 0
                    sqlPartPriority = ""
                Case Else
                    ' Only the two urgency texts add a clause. "All" and any other text leave
                    ' sqlPartPriority at its empty start value.
                    Select Case Priority
                        Case "All"
                            sqlPartPriority = ""
                        Case "Urgent"
                            sqlPartPriority = " AND IsUrgent = 'True'"
                        Case "Not urgent"
                            sqlPartPriority = " AND IsUrgent = 'False'"
                    End Select
            End Select

            Select Case DocIncharged.Length
                Case 0
                    sqlPartDocIncharged = ""
                Case Else
                    ' Exact match, unlike the LIKE filters above.
                    sqlPartDocIncharged = " AND Incharged=@DocIncharged"
            End Select

            ' Only the sign matters: it tells whether the two version dates were given in order or
            ' reversed.
            Dim flagElapsedTime As Long = (FinalVersionDate.ToBinary() - InitialVersionDate.ToBinary())
            Select Case flagElapsedTime
                Case Is >= 0
                    ' The lower bound is cut to midnight and the upper bound is the following
                    ' midnight, excluded, so versions at any time of day on the final day are
                    ' included.
                    InitialVersionDate = InitialVersionDate.Add(-InitialVersionDate.TimeOfDay)
                    FinalVersionDate = FinalVersionDate.Add(-FinalVersionDate.TimeOfDay).AddDays(1)
                    sqlPartRange = " AND VersionDate >= @InitialVersionDate AND VersionDate < @FinalVersionDate ORDER BY DocumentName ASC"
                Case Is < 0
                    ' Reversed input is normalized the same way with the roles swapped. Initial on
                    ' day 9 and Final on day 3 give day 3 midnight as the lower bound and day 10
                    ' midnight as the excluded upper bound, and the SQL reads the two parameters
                    ' in the opposite order.
                    InitialVersionDate = InitialVersionDate.Add(-InitialVersionDate.TimeOfDay).AddDays(1)
                    FinalVersionDate = FinalVersionDate.Add(-FinalVersionDate.TimeOfDay)
                    sqlPartRange = " AND VersionDate >= @FinalVersionDate AND VersionDate < @InitialVersionDate ORDER BY DocumentName ASC"
            End Select


            ' The parts are joined in this fixed order because sqlPartRange carries the ORDER BY
            ' and must come last. Each part brings its own leading space.
            query = strQuery + sqlPartDocName + sqlPartDocReferenceNumber + sqlPartDocDescription + sqlPartDocKeywords + sqlPartDocGroups + sqlPartIsExpiryDate + sqlPartIsActive + sqlPartPriority + sqlPartDocIncharged + " AND IsDeleted = 'False'" + sqlPartRange
            Dim myCommand As New SqlCommand(query, myVesselConnection)
            ' Every parameter is added whether or not its placeholder is in the query, so this
            ' list need not track which clauses were built.
            myCommand.Parameters.AddWithValue("@DocName", "%" + DocName + "%")
            myCommand.Parameters.AddWithValue("@DocReferenceNumber", "%" + DocReferenceNumber + "%")
            myCommand.Parameters.AddWithValue("@DocDescription", "%" + DocDescription + "%")
            myCommand.Parameters.AddWithValue("@DocKeywords", "%" + DocKeywords + "%")
            myCommand.Parameters.AddWithValue("@DocGroup", DocGroup)
            myCommand.Parameters.AddWithValue("@datInitialExpiryDateTime", datInitialExpiryDateTime)
            myCommand.Parameters.AddWithValue("@ExpiryDate", ExpiryDate)
            myCommand.Parameters.AddWithValue("@DocIncharged", DocIncharged)
            myCommand.Parameters.AddWithValue("@InitialVersionDate", InitialVersionDate)
            myCommand.Parameters.AddWithValue("@FinalVersionDate", FinalVersionDate)
            myCommand.Parameters.AddWithValue("@ActiveDate", ActiveDate.Date)

            Dim dam As New SqlDataAdapter(myCommand)
            dsDocs.Clear()
            myVesselConnection.Open()
            dam.Fill(dsDocs, "Documents")
            myVesselConnection.Close()

            ' Unlike procRefreshGrid, no SetUpButtons call follows; callers such as
            ' procDeleteDocument set the buttons themselves.
            dbgDocuments.DataSource = dsDocs
            dbgDocuments.DataMember = dsDocs.Tables("Documents").TableName
        End If

        flagLoadingData = False
    End Sub

#Region "Documents"

    ''' <summary>
    ''' Opens the new-document dialog when ManageFrame grants a DODLG frame for this vessel. After
    ''' the dialog closes, the grid is refreshed if the dbgDocuments key of the DOMAN frame has
    ''' MustRefresh set.
    ''' </summary>
    Private Sub procNewDocument()
        Dim DocumentsFrameCreated As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "DODLG" + Vessel.ItemStamp, 1, "New")
        'Add dbgDocumentVersions within Frame New dialog
        If frmZALVINIA.ZALVINIA.Frames("DODLG" + Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("DODLG" + Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then frmZALVINIA.ZALVINIA.Frames("DODLG" + Vessel.ItemStamp).ItemSelectedKeys.Add("dbgDocumentVersions", New clsItemSelectedKey("dbgDocumentVersions", "", False))
        If DocumentsFrameCreated Then
            Dim NewForm As New dlgDocumentNewEdit
            NewForm.flagOpenMode = "New"
            NewForm.flagOpenFrom = "DocumentManager"
            NewForm.flagOwnerVesselItemStamp = Vessel.ItemStamp
            NewForm.flagDocumentsPath = Vessel.VesselPaths.VesselPathCollection(2).Path
            ' Loaded with an empty key, whereas the edit path passes the selected document's key.
            NewForm.DocumentEdited.Load("", Vessel.DatabaseConnectionString)
            ' The dialog is modal, so the refresh below runs only after it closes.
            NewForm.ShowDialog()
            If frmZALVINIA.ZALVINIA.Frames("DOMAN" + Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").MustRefresh Then
                ' Re-applies the last filter so the list shows under the same criteria, then
                ' passes the stored key to SelectDocument.
                procReFilter()
                advgridvMainView.RefreshData()
                SelectDocument(frmZALVINIA.ZALVINIA.Frames("DOMAN" + Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey)
            End If
            advgridvMainView.Focus()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same flow as procNewDocument, but in Edit mode, loading the document whose key
    ''' is stored for dbgDocuments.
    ''' </summary>
    Private Sub procEditDocument()
        Dim DocumentsFrameCreated As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "DODLG" + Vessel.ItemStamp, 1, "New")
        'Add dbgDocumentVersions within Frame New dialog
        If frmZALVINIA.ZALVINIA.Frames("DODLG" + Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("DODLG" + Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then frmZALVINIA.ZALVINIA.Frames("DODLG" + Vessel.ItemStamp).ItemSelectedKeys.Add("dbgDocumentVersions", New clsItemSelectedKey("dbgDocumentVersions", "", False))
        If DocumentsFrameCreated Then
            Dim NewForm As New dlgDocumentNewEdit
            NewForm.flagOpenMode = "Edit"
            NewForm.flagOpenFrom = "DocumentManager"
            NewForm.flagOwnerVesselItemStamp = Vessel.ItemStamp
            NewForm.flagDocumentsPath = Vessel.VesselPaths.VesselPathCollection(2).Path
            NewForm.DocumentEdited.Load(frmZALVINIA.ZALVINIA.Frames("DOMAN" + Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey, Vessel.DatabaseConnectionString)
            NewForm.ShowDialog()
            If frmZALVINIA.ZALVINIA.Frames("DOMAN" + Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").MustRefresh Then
                procReFilter()
                advgridvMainView.RefreshData()
                SelectDocument(frmZALVINIA.ZALVINIA.Frames("DOMAN" + Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey)
            End If
            advgridvMainView.Focus()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then deletes the selected document through clsDocument.UpdateDelete,
    ''' where a result of 1 counts as success. Declining and a failed delete show the same message.
    ''' </summary>
    Private Sub procDeleteDocument()
        If XtraMessageBox.Show("Delete selected Document ?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Dim DocumentToDelete As New clsDocument(frmZALVINIA.ZALVINIA.Frames("DOMAN" + Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey, Vessel.DatabaseConnectionString, False)
            Dim DeleteResult As Integer = DocumentToDelete.UpdateDelete(False, "")
            If DeleteResult = 1 Then
                ' Clearing the stored key before refiltering makes the SetUpButtons call below
                ' turn edit, delete and view off, since no row is selected any more.
                frmZALVINIA.ZALVINIA.Frames("DOMAN" + Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey = ""
                procReFilter()
                SetUpButtons(frmZALVINIA.ZALVINIA.Frames("DOMAN" + Vessel.ItemStamp).ItemSelectedKeys("dbgDocuments").ItemKey)
            Else
                XtraMessageBox.Show("Document not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        Else
            XtraMessageBox.Show("Document not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If
    End Sub
#End Region

End Class
