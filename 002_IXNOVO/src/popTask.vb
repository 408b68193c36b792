' Loads task data into this dialog, shows it in header controls and three grids, and hands item,
' enclosure and document work to child dialogs. Load fills the vessel and layout combos, builds
' the series collection when needed, then calls procRefreshData to fill controls and
' procSetUpButtons to lock or unlock them and reselect rows. Every child dialog and delete ends
' with those same two calls. The SelectionChanged handlers store the chosen row's stamp as a frame
' key, and flagLoadingData silences them and the layout combo while code fills the controls. A
' timer animates the status picture of rows marked "In progress".
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraEditors

''' <summary>
''' Dialog for one managed task (TaskEdited) or, with flagEditSerie set, for a series of tasks
''' across vessels (TasksEdited, keyed by vessel name). The caller must set flagEditSerie,
''' flagEditSerieClippingName, flagVesselsConnectionString and flagDocumentsPath before the form
''' loads, because Load reads them. The selected row of each grid is kept in a frame of frmZALVINIA.ZALVINIA,
''' so the selection survives every grid rebuild.
''' </summary>
Public Class popTask

    ''' <summary>
    ''' Variable that store flag for ketch run routine from focus events
    ''' </summary>
    ''' <remarks></remarks>
    Private flagLoadingData As Boolean = False

    ''' <summary>
    ''' Variable that store index in progress picture
    ''' </summary>
    ''' <remarks></remarks>
    Private flagInProgressPicture As Integer = 0

    ''' <summary>
    ''' Variable that store index in progress row
    ''' </summary>
    ''' <remarks></remarks>
    Private flagInProgressRow As Integer = 0

    ''' <summary>
    ''' Variable that store selected Realization row
    ''' </summary>
    ''' <remarks></remarks>
    Private flagSelectedRealizationRow As Integer = 0

    ''' <summary>
    ''' Variable that store flag that dialog is allowed to close
    ''' </summary>
    ''' <remarks></remarks>
    Public flagCanClose As Boolean = False

    ''' <summary>
    ''' Variable that store kind of Opening option (New/Edit/View)
    ''' </summary>
    ''' <remarks></remarks>
    Public flagOpenMode As String

    ''' <summary>
    ''' Variable that store the source from which we open dlg (FullList, FromHere)
    ''' </summary>
    ''' <remarks></remarks>
    Public flagOpenFrom As String

    ''' <summary>
    ''' Variable that store the flag that dialoq is opened for serie edit
    ''' </summary>
    ''' <remarks></remarks>
    Public flagEditSerie As Boolean = False

    ''' <summary>
    ''' Variable that store the Clipping for Serie if we edit/view one Task
    ''' </summary>
    ''' <remarks></remarks>
    Public flagEditSerieClippingName As String = ""

    ''' <summary>
    ''' Variable that store if all Enclosers are deleted from other dialogs
    ''' </summary>
    ''' <remarks></remarks>
    Public flagRefreshRequired As Boolean

    ''' <summary>
    ''' Variable that store ConnectionString for Vessels DB
    ''' </summary>
    ''' <remarks></remarks>
    Public flagVesselsConnectionString As String

    ''' <summary>
    ''' Variable that store ConnectionString for Database
    ''' </summary>
    ''' <remarks></remarks>
    Public flagDatabaseConectionString As String

    ''' <summary>
    ''' Variable that store Vessel ItemStamp
    ''' </summary>
    ''' <remarks></remarks>
    Public flagOwnerVesselItemStamp As String

    ''' <summary>
    ''' Variable that store Vessel IMO No
    ''' </summary>
    ''' <remarks></remarks>
    Public flagOwnerVesselIMONo As String

    ''' <summary>
    ''' Variable that store the ItemStamp of edited Task
    ''' </summary>
    ''' <remarks></remarks>
    Public flagTaskEditedItemStamp As String

    ''' <summary>
    ''' Variable that store Vessel Prefix
    ''' </summary>
    ''' <remarks></remarks>
    Public flagOwnerVesselPrefix As String

    ''' <summary>
    ''' Variable that store the path for Task Documents
    ''' </summary>
    ''' <remarks></remarks>
    Public flagDocumentsPath As String

    ''' <summary>
    ''' Variable that store the flag if the Task is sent back to owner succesfuly
    ''' </summary>
    ''' <remarks></remarks>
    Public flagSendBackToOwnerResultIsSent As Boolean

    ''' <summary>
    ''' Variable that store the flag reason if the Task is not sent back to owner
    ''' </summary>
    ''' <remarks></remarks>
    Public flagSendBackToOwnerResultSentReason As String

    ''' <summary>
    ''' Variable that store the flag if the Task is sent back to realization succesfuly
    ''' </summary>
    ''' <remarks></remarks>
    Public flagSendBackToRealizationResultIsSent As Boolean

    ''' <summary>
    ''' Variable that store the flag reason if the Task is not sent back to realization
    ''' </summary>
    ''' <remarks></remarks>
    Public flagSendBackToRealizationResultSentReason As String

    ''' <summary>
    ''' Variable that store the X location of the dlg
    ''' </summary>
    ''' <remarks></remarks>
    Private X As Integer

    ''' <summary>
    ''' Variable that store the Y location of the dlg
    ''' </summary>
    ''' <remarks></remarks>
    Private Y As Integer

    ''' <summary>
    ''' Variable that store the temp data about tasks edited in the session
    ''' </summary>
    ''' <remarks></remarks>
    Public TasksEdited As SortedList(Of String, clsTAHeader) = New SortedList(Of String, clsTAHeader)

    ''' <summary>
    ''' Variable that store the edited Task object
    ''' </summary>
    ''' <remarks>All changes made in dlg are stored here</remarks>
    Public TaskEdited As clsTAHeader

    ''' <summary>
    ''' Variable that store the Owner of the Task
    ''' </summary>
    ''' <remarks></remarks>
    Public Vessel As clsVessel = New clsVessel(New clsVesselPathCollection())

    ''' <summary>
    ''' Dialog cunstructor and default opening option: ViewDetails
    ''' </summary>
    ''' <param name="nTaskEdited">Task object to be show or editing</param>
    ''' <param name="nVessel">Vessel object as owner of the Task</param>
    ''' <param name="nOpenMode">Kind of Opening option (New/Edit/View)</param>
    ''' <param name="nOpenFrom">Name of dlg from which we open dialog (FullList, FromHere)</param>
    ''' <param name="nX">X location of the dialog</param>
    ''' <param name="nY">Y location of the dialog</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal nTaskEdited As clsTAHeader, ByVal nVessel As clsVessel, ByVal nOpenMode As String, ByVal nOpenFrom As String, nX As Integer, nY As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        X = nX
        ' X and Y are only stored here. Load passes them to SetFormLocation, so a caller can still
        ' change the fields after construction, and the change takes effect as long as it happens
        ' before the form is shown.
        Y = nY

        ' Storing the edited Task object
        TaskEdited = nTaskEdited
        ' Vessel replaces the empty default clsVessel built in the field initializer. Outside
        ' serie mode, its ItemStamp names the frame behind every selection key this dialog reads
        ' or writes. It must be assigned before the frame name is built on the following lines.
        Vessel = nVessel
        ' Storing the current Opening option
        flagOpenMode = nOpenMode
        ' Storing the form name from which this dialog is open
        flagOpenFrom = nOpenFrom

        ' Opens the frame named "TADLG" plus the vessel stamp and passes it the open mode.
        ' FormClosed closes a frame of the same name when flagEditSerie is False, so the stamp
        ' must not change while the dialog is open.
        frmZALVINIA.ZALVINIA.ManageFrame("Open", "TADLG" & Vessel.ItemStamp, 1, flagOpenMode)

        ' Declare one class ItemSelectedKey,  Key = GridName Value = ItemSelectedKey and add to Frame ItemSelectedKeyCollection
        frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys.Add("dbgTaskItems", New clsItemSelectedKey("dbgTaskItems", "", False))
        ' Each key starts empty, which means no row is selected. In serie mode an empty key makes
        ' procRefreshData adopt the first row's stamp. In single mode an empty key leaves every
        ' row unselected until the user picks one.
        frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys.Add("dbgTaskEnclosures", New clsItemSelectedKey("dbgTaskEnclosures", "", False))
        frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys.Add("dbgTaskDocuments", New clsItemSelectedKey("dbgTaskDocuments", "", False))
    End Sub

    ''' <summary>
    ''' Procedure that remove Frame from frmZALVINIA instance
    ''' </summary>
    ''' <param name="sender">Source of the Event</param>
    ''' <param name="e">FormClosedEventArgs</param>
    ''' <remarks></remarks>
    Private Sub popTask_FormClosed(ByVal sender As Object,
                                          ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The grid clears its selection when the window is disposed, after its frame is closed below.
        flagLoadingData = True

        '5.Removing that frame
        Select Case flagEditSerie
            ' Closes the frame whose keys the dialog used in its current mode. The frame name is
            ' rebuilt from Vessel.ItemStamp, so it matches the one opened in the constructor only
            ' if Vessel is still the same object.
            Case True
                frmZALVINIA.ZALVINIA.ManageFrame("Close", "TADLGSerie", 1, flagOpenMode)
            Case False
                frmZALVINIA.ZALVINIA.ManageFrame("Close", "TADLG" & Vessel.ItemStamp, 1, flagOpenMode)
        End Select

    End Sub

    ''' <summary>
    ''' Procedure that calling procedures necesary to keep and restore Document details
    ''' </summary>
    ''' <param name="sender">Source of the event</param>
    ''' <param name="e">FormClosingEventArgs</param>
    ''' <remarks></remarks>
    Private Sub popTask_FormClosing(ByVal sender As Object,
                                           ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' In View mode neither branch runs. The close goes ahead with no splash, whatever
        ' flagCanClose holds.
        If flagOpenMode <> "View" Then
            ' Both branches leave e.Cancel False, so every close request succeeds. The only
            ' difference is the splash. Load resets flagCanClose to False, so the first close
            ' after Load just sets it to True and shows nothing. The splash appears only if
            ' flagCanClose was already True when the event arrived, for example because a caller
            ' set the public field.
            If flagCanClose = False Then
                flagCanClose = True
                e.Cancel = False

            Else

                ' ShowDialog blocks, so the form does not finish closing until SplashUpdated is
                ' dismissed. Passing Me makes this dialog the splash's owner.
                SplashUpdated.ShowDialog(Me)

                e.Cancel = False

            End If
        End If

    End Sub

    ''' <summary>
    ''' Procedure  for initializing dialog, grids and retrieving freeze result
    ''' </summary>
    ''' <param name="sender">Source of the event</param>
    ''' <param name="e">EventArgs</param>
    ''' <remarks></remarks>
    Private Sub popTask_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' The Graphics object is created only to read the screen DPI, and it is disposed once the
        ' fonts are adjusted.
        Dim myGraphics As Graphics = Me.CreateGraphics()
        ' At exactly 96 DPI the designer fonts are kept and only the border style changes. Any
        ' other DPI reaches the scaling branch, including values below 96, where fonts grow rather
        ' than shrink.
        If myGraphics.DpiX = 96 Then
            Me.FormBorderStyle = FormBorderStyle.FixedToolWindow
        Else
            ' Each font is rescaled by 100 / DpiX. At 120 DPI a 9 pt font becomes 9 × 100 / 120 =
            ' 7.5 pt. At 144 DPI it becomes 6.25 pt. Controls not listed here keep their designer
            ' font unless they inherit it from the form.
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100 / myGraphics.DpiX)

            'groupboxes
            gboxTaskInformation.AppearanceCaption.Font = New System.Drawing.Font(gboxTaskInformation.AppearanceCaption.Font.FontFamily, gboxTaskInformation.AppearanceCaption.Font.Size * 100 / myGraphics.DpiX, FontStyle.Bold)

            ' The tab control holds two fonts, its DevExpress appearance font and its base control
            ' font. Both are scaled so they stay in step.
            tabDocuments.Appearance.Font = New System.Drawing.Font(tabDocuments.Appearance.Font.FontFamily, tabDocuments.Appearance.Font.Size * 100 / myGraphics.DpiX)
            tabDocuments.Font = New System.Drawing.Font(tabDocuments.Font.FontFamily, tabDocuments.Font.Size * 100 / myGraphics.DpiX)

            ' textboxes
            ' cmbVessels
            cmbVessels.Font = New System.Drawing.Font(cmbVessels.Font.FontFamily, cmbVessels.Font.Size * 100 / myGraphics.DpiX)
            ' lblTaskNumber
            lblTaskNumber.Font = New System.Drawing.Font(lblTaskNumber.Font.FontFamily, lblTaskNumber.Font.Size * 100 / myGraphics.DpiX, FontStyle.Bold)
            ' lblTaskLocation
            lblTaskLocation.Font = New System.Drawing.Font(lblTaskLocation.Font.FontFamily, lblTaskLocation.Font.Size * 100 / myGraphics.DpiX, FontStyle.Bold)
            ' cmbTaskLayoutName
            cmbTaskLayoutName.Font = New System.Drawing.Font(cmbTaskLayoutName.Font.FontFamily, cmbTaskLayoutName.Font.Size * 100 / myGraphics.DpiX)
            ' txtTaskTitle
            txtTaskTitle.Font = New System.Drawing.Font(txtTaskTitle.Font.FontFamily, txtTaskTitle.Font.Size * 100 / myGraphics.DpiX, FontStyle.Bold)
            ' cmbTaskUrgency
            cmbTaskUrgency.Font = New System.Drawing.Font(cmbTaskUrgency.Font.FontFamily, cmbTaskUrgency.Font.Size * 100 / myGraphics.DpiX)

            ' Both branches set the same border style. Only the font scaling depends on DPI.
            Me.FormBorderStyle = FormBorderStyle.FixedToolWindow
        End If
        myGraphics.Dispose()


        ' Set the position of the form
        SetFormLocation(Me, X, Y)

        ' Load resets the flag, so the first close after every load skips the splash in
        ' FormClosing.
        flagCanClose = False

        ' 1.Reload cmbVessels
        procReloadCmbVessels()
        ' 2.Reload cmbLayout  
        procReloadCmbLayouts()

        ' Only the three known modes set a caption. Any other mode string keeps the designer
        ' title, and procSetUpButtons then matches none of its cases.
        Select Case flagOpenMode
            Case "New"
                Me.Text = "Manage Task - New"
            Case "Edit"
                Me.Text = "Manage Task - Edit"
            Case "View"
                Me.Text = "Manage Task - View"
        End Select

        ' The serie branch fills TasksEdited before refreshing, because procRefreshData reads only
        ' TasksEdited in that mode and ignores TaskEdited.
        Select Case flagEditSerie

            Case True

                ' 1.Retreive Task data depend of the Task open mode (New, Edit, View) for serie from DB
                If flagOpenMode = "New" Then
                    ' A new series has no stored tasks, so no clipping name is passed. The "New"
                    ' branch of procLoadTaskSerie does not use it.
                    procLoadTaskSerie(flagOpenMode, "")
                Else
                    ' flagEditSerieClippingName must equal the TAH_Clipping value stored in each
                    ' vessel database. A vessel with no match contributes no task.
                    procLoadTaskSerie(flagOpenMode, flagEditSerieClippingName)
                End If

                ' 3.Refresh Task Edited data,  Default selections if is needed
                procRefreshData(False, True)

                ' In serie mode every selection key is read from the "TADLGSerie" frame, not from
                ' the vessel frame opened in the constructor.
                procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey,
                                 frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey,
                                 frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskDocuments").ItemKey)

            Case Else

                ' 3.Refresh Task Edited data,  Default selections if is needed
                procRefreshData(False, True)

                ' In single mode the keys come from the frame opened in the constructor under this
                ' vessel's stamp.
                procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey,
                                 frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey,
                                 frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
        End Select

        ' The timer starts only after the grids are filled, so its first tick already finds rows
        ' to animate.
        timInProgress.Enabled = True


    End Sub

    ''' <summary>
    ''' Procedure for loading Task objects in TasksEditedCollection depend on opening option
    ''' </summary>
    ''' <param name="OpenMode">Dialog open mode: New, Edit, View</param>
    ''' <param name="ClippingName">Value of name of selected Clipping</param>
    ''' <remarks>Where's changes specified in dialog stored</remarks>
    Private Sub procLoadTaskSerie(ByVal OpenMode As String, ByVal ClippingName As String)
        ' One loop counter serves both branches. Each branch walks the application's vessel list
        ' from the start.
        Dim index1 As Integer

        Select Case OpenMode
            Case "New"

                ' TasksEdited is cleared first. SortedList.Add throws on a duplicate key, so
                ' reloading without clearing would fail on the first vessel that is already
                ' present.
                TasksEdited.Clear()
                ' The DBSystem filter matches the one in procReloadCmbVessels. Every key added to
                ' TasksEdited therefore has an item in cmbVessels, and procRefreshData relies on
                ' that when it checks items by vessel name.
                For index1 = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
                    If frmZALVINIA.ZALVINIA.Vessels.ElementAt(index1).Value.VesselStatus.DBSystem = frmZALVINIA.ZALVINIA.DBSystem Then
                        ' Vessels with an empty database connection string are skipped, so they
                        ' never join a series. If no vessel qualifies, TasksEdited stays empty.
                        If frmZALVINIA.ZALVINIA.Vessels.ElementAt(index1).Value.DatabaseConnectionString <> "" Then
                            ' Builds an unsaved task for the vessel with an empty stamp. The other
                            ' arguments are the connection strings and the document path it will
                            ' use when saved.
                            Dim virtualTask As clsTAHeader = New clsTAHeader(frmZALVINIA.ZALVINIA.Vessels.ElementAt(index1).Value, "", frmZALVINIA.ZALVINIA.DBSystem, frmZALVINIA.ZALVINIA.Vessels.ElementAt(index1).Value.DatabaseConnectionString, frmZALVINIA.ZALVINIA.VesselsConnectionString, flagDocumentsPath, False)
                            ' TasksEdited is keyed by vessel name and kept in key order.
                            ' ElementAt(0), the task every form field copies, is therefore the
                            ' vessel whose name sorts first. With vessels "Beta" and "Alpha", the
                            ' task for "Alpha" fills the form.
                            TasksEdited.Add(frmZALVINIA.ZALVINIA.Vessels.ElementAt(index1).Value.VesselName, virtualTask)
                        End If
                    End If
                Next index1

            Case Else

                ' flagLoadingData = True - is setted to true in refreh function
                TasksEdited.Clear()
                For index1 = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
                    If frmZALVINIA.ZALVINIA.Vessels.ElementAt(index1).Value.VesselStatus.DBSystem = frmZALVINIA.ZALVINIA.DBSystem Then
                        If frmZALVINIA.ZALVINIA.Vessels.ElementAt(index1).Value.DatabaseConnectionString <> "" Then
                            Dim connectionString As String = frmZALVINIA.ZALVINIA.Vessels.ElementAt(index1).Value.DatabaseConnectionString
                            ' The clipping is passed as a parameter rather than joined into the
                            ' SQL text. Rows flagged as deleted are excluded by comparing
                            ' IsDeleted with 'False'.
                            Dim query As String = "SELECT * FROM TAHeaders WHERE TAH_Clipping=@TAH_Clipping AND IsDeleted = 'False'"
                            Dim connection As New SqlConnection(connectionString)
                            Dim command As New SqlCommand(query, connection)
                            command.Parameters.AddWithValue("@TAH_Clipping", ClippingName)

                            ' Each vessel has its own Try. A failing database shows one message
                            ' box and the loop moves on to the next vessel, keeping the tasks
                            ' already added.
                            Try
                                connection.Open()
                                Dim dataReader As SqlDataReader = command.ExecuteReader()

                                While dataReader.Read()
                                    ' Each matching row becomes a task loaded by its ItemStamp,
                                    ' through a different clsTAHeader constructor from the "New"
                                    ' branch.
                                    Dim virtualTask As clsTAHeader = New clsTAHeader(frmZALVINIA.ZALVINIA.Vessels.ElementAt(index1).Value, dataReader.Item("ItemStamp").ToString, flagDocumentsPath, frmZALVINIA.ZALVINIA.Vessels.ElementAt(index1).Value.DatabaseConnectionString, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                                    ' The key is the vessel name, so a vessel database that
                                    ' returns two rows for one clipping makes the second Add throw
                                    ' an ArgumentException. The Catch below reports it, and that
                                    ' vessel's remaining rows are skipped.
                                    TasksEdited.Add(frmZALVINIA.ZALVINIA.Vessels.ElementAt(index1).Value.VesselName, virtualTask)
                                End While

                                dataReader.Close()
                                connection.Close()
                            Catch exp As Exception
                                ' The connection is closed on failure as well. The exception text
                                ' is shown to the user as is.
                                connection.Close()
                                DevExpress.XtraEditors.XtraMessageBox.Show(exp.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try
                        End If
                    End If
                Next index1

        End Select
    End Sub

    ''' <summary>
    ''' Procedure for refreshing data on dialog
    ''' </summary>
    ''' <param name="GridsOnly">Specify if only nested gridiews must be refreshed</param>
    ''' <param name="WithTitle">Specify if the title is refreshed too</param>
    ''' <remarks></remarks>
    Private Sub procRefreshData(ByVal GridsOnly As Boolean, ByVal WithTitle As Boolean)

        ' Clearing the error provider means funIsInvalidField reports no problem for any control
        ' until its Validating event runs again.
        provErrEntry.Clear()
        ' flagLoadingData = True is set to be sure that Brute Refresh procedure that reloading DataSource will not run from Events over dialog controls
        flagLoadingData = True

        Select Case flagEditSerie
            Case True

                Dim index1 As Integer

                ' Only tasks loaded from a database (IsNew False) get their vessel checked. For a
                ' new series every task is new, so all vessel boxes stay unchecked.
                For index1 = 0 To TasksEdited.Count - 1

                    If TasksEdited.ElementAt(index1).Value.IsNew = False Then

                        ' The item is looked up by vessel name, which works because
                        ' procReloadCmbVessels added the same names under the same DBSystem
                        ' filter.
                        cmbVessels.Properties.Items(TasksEdited.ElementAt(index1).Value.TAVessel.VesselName).CheckState = CheckState.Checked
                    End If


                Next index1


                ' Storing the data of the first Task that will be taken as pattern for the entire series
                Dim firstTaskInEditedCollection As KeyValuePair(Of String, clsTAHeader) = TasksEdited.ElementAt(0)

                ' The first task by vessel name is the pattern for the header and all three grids.
                ' If TasksEdited is empty, for example when no vessel has a connection string,
                ' ElementAt(0) throws ArgumentOutOfRangeException.
                Dim firstTaskEdited As clsTAHeader = firstTaskInEditedCollection.Value


                ' Callers pass GridsOnly True after a child dialog closes. The header controls
                ' then keep whatever the user typed, and only the grids are rebuilt.
                If GridsOnly = False Then

                    ' lblClipped
                    lblClipped.Text = firstTaskEdited.Clipping
                    ' lblTaskNumber
                    lblTaskNumber.Text = "******-TA-****"
                    ' cmbTaskLayoutName
                    cmbTaskLayoutName.Text = firstTaskEdited.LayoutName
                    ' lblTaskLayoutNumber
                    lblTaskLayoutNumber.Text = firstTaskEdited.LayoutNo
                    ' txtTaskTitle
                    If WithTitle Then txtTaskTitle.Text = firstTaskEdited.Title
                    ' txtTaskDescription
                    txtTaskDescription.Text = firstTaskEdited.Description
                    ' txtTaskComments
                    txtTaskComments.Text = firstTaskEdited.Comments
                    ' lblTaskStatus
                    lblTaskStatus.Text = firstTaskEdited.Status
                    ' cmbTaskUrgency
                    Select Case firstTaskEdited.IsUrgent
                        ' The urgency combo shows one of two fixed strings, chosen from the
                        ' Boolean IsUrgent.
                        Case True
                            cmbTaskUrgency.Text = "Urgent"

                        Case False
                            cmbTaskUrgency.Text = "Not urgent"
                    End Select

                    ' lblTaskLocation
                    lblTaskLocation.Text = firstTaskEdited.Location

                    ' chkIsTaskPrivate
                    chkIsTaskPrivate.Checked = firstTaskEdited.IsPrivate
                    ' dtpTaskCreatedDate
                    ' dtpTaskDueDate
                    dtpTaskCreatedDate.Value = firstTaskEdited.DateCreated
                    ' Both pickers take the pattern task's dates. In a series, the dates of the
                    ' other tasks are not shown.
                    dtpTaskDueDate.Value = firstTaskEdited.DateDue

                End If

                ' GridTaskItems
                dbgTaskItems.Rows.Clear()
                ' The items grid is rebuilt from scratch on every refresh. Nothing is reused from
                ' earlier rows, so any cell change not saved in the task objects is lost.
                Dim taskItemIndex As Integer
                For taskItemIndex = 0 To firstTaskEdited.TAItems.TAItemsCollection.Count - 1
                    ' Rows.Add returns the index of the new row, and every following cell
                    ' assignment for this item uses that index.
                    Dim rowIndex = dbgTaskItems.Rows.Add(New DataGridViewRow)
                    ' ItemStamp
                    dbgTaskItems.Rows(rowIndex).Cells("ItemStamp").Value = firstTaskEdited.TAItems.TAItemsCollection(taskItemIndex).ItemStamp
                    ' Task Status Picture
                    ' talk with real owner of sequence
                    Select Case firstTaskEdited.SequenceActual
                        ' SequenceActual picks the stage in progress, and only the item whose Type
                        ' belongs to that stage gets the forward image (9). The others get the
                        ' empty image (12). With SequenceActual = 2, only the "TOO" row gets image
                        ' 9. A stage value other than 1, 2 or 3 leaves the cell empty.
                        Case 1 ' Creation "FRM"

                            Select Case firstTaskEdited.TAItems.TAItemsCollection(taskItemIndex).Type
                                Case "FRM"
                                    ' Forward_32.ico
                                    dbgTaskItems.Rows(rowIndex).Cells("TaskStatusPicture").Value = imlIML.Images(9)
                                Case "TOO"
                                    ' Empty_16.png
                                    dbgTaskItems.Rows(rowIndex).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                                Case "CON"
                                    ' Empty_16.png
                                    dbgTaskItems.Rows(rowIndex).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                                Case "NOT"
                                    ' Empty_16.png
                                    dbgTaskItems.Rows(rowIndex).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                            End Select


                        Case 2 ' Realization "TOO"

                            Select Case firstTaskEdited.TAItems.TAItemsCollection(taskItemIndex).Type
                                Case "FRM"
                                    ' Empty_16.png
                                    dbgTaskItems.Rows(rowIndex).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                                Case "TOO"
                                    ' Forward_32.ico
                                    dbgTaskItems.Rows(rowIndex).Cells("TaskStatusPicture").Value = imlIML.Images(9)
                                Case "CON"
                                    ' Empty_16.png
                                    dbgTaskItems.Rows(rowIndex).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                                Case "NOT"
                                    ' Empty_16.png
                                    dbgTaskItems.Rows(rowIndex).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                            End Select

                        Case 3 ' Confirmation "CON"

                            Select Case firstTaskEdited.TAItems.TAItemsCollection(taskItemIndex).Type
                                Case "FRM"
                                    ' Empty_16.png
                                    dbgTaskItems.Rows(rowIndex).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                                Case "TOO"
                                    ' Empty_16.png
                                    dbgTaskItems.Rows(rowIndex).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                                Case "CON"
                                    ' Forward_32.ico
                                    dbgTaskItems.Rows(rowIndex).Cells("TaskStatusPicture").Value = imlIML.Images(9)
                                ' In stage 3 both confirmation and notification items get the
                                ' forward image, so two rows can carry it at once.
                                Case "NOT"
                                    ' Forward_32.ico
                                    dbgTaskItems.Rows(rowIndex).Cells("TaskStatusPicture").Value = imlIML.Images(9)
                            End Select

                    End Select

                    ' Involved Picture
                    Select Case firstTaskEdited.TAItems.TAItemsCollection(taskItemIndex).Type
                        ' The involved picture and the OwnerType text below both come from Type.
                        ' An item whose Type is none of the four codes gets neither.
                        Case "FRM" ' Creator
                            ' Task_FRM_16.ico
                            dbgTaskItems.Rows(rowIndex).Cells("InvolvedPicture").Value = imlIML.Images(0)
                        Case "TOO" 'Realization
                            ' Task_TOO_16.ico
                            dbgTaskItems.Rows(rowIndex).Cells("InvolvedPicture").Value = imlIML.Images(1)
                        Case "CON" 'Confirmator
                            ' Task_CON_16.ico
                            dbgTaskItems.Rows(rowIndex).Cells("InvolvedPicture").Value = imlIML.Images(3)
                        Case "NOT" 'Notification 
                            ' Task_NOT_16.ico
                            dbgTaskItems.Rows(rowIndex).Cells("InvolvedPicture").Value = imlIML.Images(2)

                    End Select


                    ' OwnerType
                    Select Case firstTaskEdited.TAItems.TAItemsCollection(taskItemIndex).Type
                        Case "FRM" ' Creator
                            dbgTaskItems.Rows(rowIndex).Cells("OwnerType").Value = "Creation"
                        Case "TOO" 'Realization
                            dbgTaskItems.Rows(rowIndex).Cells("OwnerType").Value = "Realization"
                        Case "CON" 'Confirmator
                            dbgTaskItems.Rows(rowIndex).Cells("OwnerType").Value = "Confirmation"

                        Case "NOT" 'Notification 
                            dbgTaskItems.Rows(rowIndex).Cells("OwnerType").Value = "Notification"
                    End Select

                    ' OwnerPosition
                    dbgTaskItems.Rows(rowIndex).Cells("OwnerPosition").Value = firstTaskEdited.TAItems.TAItemsCollection(taskItemIndex).OwnerPositionDisplayed

                    ' StatusPicture -> Status
                    Select Case firstTaskEdited.TAItems.TAItemsCollection(taskItemIndex).Status
                        ' "In progress" gets the empty image here. timInProgress_Tick then
                        ' replaces it with animation frames, because it checks the TaskItemStatus
                        ' text set just below.
                        Case "Project"
                            ' Empty_16.png
                            dbgTaskItems.Rows(rowIndex).Cells("StatusPicture").Value = imlIML.Images(12)
                        Case "In progress"
                            ' Empty_16.png
                            dbgTaskItems.Rows(rowIndex).Cells("StatusPicture").Value = imlIML.Images(12)
                        Case "Waiting"
                            ' Stoper_32.png
                            dbgTaskItems.Rows(rowIndex).Cells("StatusPicture").Value = imlIML.Images(11)
                        Case "Completed"
                            ' Ok_16.ico
                            dbgTaskItems.Rows(rowIndex).Cells("StatusPicture").Value = imlIML.Images(8)
                    End Select

                    ' TaskItemStatus -> Status
                    dbgTaskItems.Rows(rowIndex).Cells("TaskItemStatus").Value = firstTaskEdited.TAItems.TAItemsCollection(taskItemIndex).Status

                    ' Completed date
                    If firstTaskEdited.TAItems.TAItemsCollection(taskItemIndex).Status = "Completed" Then
                        ' Completed items show their DateType date and CompletedBy. All other
                        ' items show a placeholder date and the owner's signature in the same
                        ' column.
                        dbgTaskItems.Rows(rowIndex).Cells("CompletedDate").Value = firstTaskEdited.TAItems.TAItemsCollection(taskItemIndex).DateType.ToShortDateString
                        dbgTaskItems.Rows(rowIndex).Cells("CompletedBy").Value = firstTaskEdited.TAItems.TAItemsCollection(taskItemIndex).CompletedBy
                    Else
                        dbgTaskItems.Rows(rowIndex).Cells("CompletedDate").Value = "---- -- --"
                        dbgTaskItems.Rows(rowIndex).Cells("CompletedBy").Value = firstTaskEdited.TAItems.TAItemsCollection(taskItemIndex).OwnerSignature
                    End If

                Next taskItemIndex

                ' GridTaskEnclosures
                dbgTaskEnclosures.Rows.Clear()

                Dim taskEnclosersIndex As Integer
                ' Enclosures are read by position with ElementAt, so rows appear in the
                ' collection's own order.
                For taskEnclosersIndex = 0 To firstTaskEdited.TAEnclosers.TAEnclosersCollection.Count - 1
                    Dim rowsIndex = dbgTaskEnclosures.Rows.Add(New DataGridViewRow)

                    ' ItemStamp 
                    dbgTaskEnclosures.Rows(rowsIndex).Cells("TaskEnclosureItemStamp").Value = firstTaskEdited.TAEnclosers.TAEnclosersCollection.ElementAt(taskEnclosersIndex).Value.ItemStamp
                    ' Picture
                    If firstTaskEdited.TAEnclosers.TAEnclosersCollection.ElementAt(taskEnclosersIndex).Value.IsNew Then
                        ' New enclosures and stored ones get different images, so the user can
                        ' tell them apart before saving.
                        dbgTaskEnclosures.Rows(rowsIndex).Cells("TaskEnclosurePicture").Value = imlIML.Images(17)

                    Else
                        dbgTaskEnclosures.Rows(rowsIndex).Cells("TaskEnclosurePicture").Value = imlIML.Images(18)
                    End If
                    ' Title
                    dbgTaskEnclosures.Rows(rowsIndex).Cells("TaskEnclosureTitle").Value = firstTaskEdited.TAEnclosers.TAEnclosersCollection.ElementAt(taskEnclosersIndex).Value.Title

                Next taskEnclosersIndex

                ' Set Grids Select Key
                For Each row As DataGridViewRow In dbgTaskEnclosures.Rows
                    ' Restores the stored enclosure selection by comparing the first cell, which
                    ' holds the stamp. The loop stops at the first match.
                    If row.Cells(0).Value.ToString = frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey Then
                        row.Selected = True
                        Exit For
                    Else
                        ' With an empty key, the first pass adopts row 0's stamp but does not
                        ' select row 0, since that row has already been compared. For rows A and B
                        ' and an empty key, the key becomes A's stamp and nothing is selected
                        ' until procSetUpButtons selects A by key.
                        If frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey = "" AndAlso dbgTaskEnclosures.Rows.Count > 0 Then
                            frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey = dbgTaskEnclosures.Rows(0).Cells(0).Value.ToString
                        End If

                    End If
                Next

                ' GridDocumentsAttachments
                dbgTaskDocuments.Rows.Clear()

                Dim taskDocumentsIndex As Integer
                For taskDocumentsIndex = 0 To firstTaskEdited.TADocuments.TADocumentsCollection.Count - 1

                    ' Documents are listed from the pattern task the same way as enclosures. In
                    ' serie mode procSetUpButtons disables the documents tab, so these rows are
                    ' only displayed.
                    Dim rowsIndex = dbgTaskDocuments.Rows.Add(New DataGridViewRow)

                    ' ItemStamp 
                    dbgTaskDocuments.Rows(rowsIndex).Cells("TaskDocumentItemStamp").Value = firstTaskEdited.TADocuments.TADocumentsCollection.ElementAt(taskDocumentsIndex).Value.ItemStamp
                    ' Add Picture
                    If firstTaskEdited.TADocuments.TADocumentsCollection.ElementAt(taskDocumentsIndex).Value.IsNew Then
                        ' The document picture tells unsaved documents (IsNew) from stored ones.
                        ' The title column shows the linked document's name.
                        dbgTaskDocuments.Rows(rowsIndex).Cells("TaskDocumentPicture").Value = imlIML.Images(6)
                    Else
                        dbgTaskDocuments.Rows(rowsIndex).Cells("TaskDocumentPicture").Value = imlIML.Images(7)
                    End If
                    ' Add Title
                    dbgTaskDocuments.Rows(rowsIndex).Cells("TaskDocumentTitle").Value = firstTaskEdited.TADocuments.TADocumentsCollection.ElementAt(taskDocumentsIndex).Value.Document.DocumentName   ' =subject

                Next taskDocumentsIndex

                ' Set Grids Select Key
                For Each row As DataGridViewRow In dbgTaskDocuments.Rows
                    ' Same key rule as the enclosure grid, applied to the "TADLGSerie" frame's
                    ' document key.
                    If row.Cells(0).Value.ToString = frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskDocuments").ItemKey Then
                        row.Selected = True
                        Exit For
                    Else
                        If frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskDocuments").ItemKey = "" AndAlso dbgTaskDocuments.Rows.Count > 0 Then
                            frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskDocuments").ItemKey = dbgTaskDocuments.Rows(0).Cells(0).Value.ToString
                        End If
                    End If
                Next

                ' Items are restored last, after enclosures and documents. flagLoadingData is
                ' still True, so setting row.Selected here does not call the SelectionChanged
                ' handlers or procSetUpButtons.
                For Each row As DataGridViewRow In dbgTaskItems.Rows
                    If row.Cells(0).Value.ToString = frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey Then
                        row.Selected = True
                        Exit For
                    Else
                        If frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey = "" AndAlso dbgTaskItems.Rows.Count > 0 Then
                            frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey = dbgTaskItems.Rows(0).Cells(0).Value.ToString
                        End If

                    End If
                Next
                ' Only the local reference is dropped. The task itself stays in TasksEdited.
                firstTaskEdited = Nothing

            Case Else

                ' The alias refers to the same object as TaskEdited, so nothing here copies the
                ' task. Any later change to TaskEdited shows on the next refresh.
                Dim VesselEditedTaskEdited As clsTAHeader = TaskEdited

                ' The vessel check and all header fields are set only on a full refresh. Child
                ' dialogs request a grids-only refresh so user edits survive.
                If GridsOnly = False Then

                    ' cmbVessels
                    cmbVessels.Properties.Items(VesselEditedTaskEdited.TAVessel.VesselName).CheckState = CheckState.Checked


                    ' lblClipped
                    lblClipped.Text = VesselEditedTaskEdited.Clipping
                    ' lblTaskNumber
                    lblTaskNumber.Text = VesselEditedTaskEdited.TANumber
                    ' cmbTaskLayoutName
                    cmbTaskLayoutName.Text = VesselEditedTaskEdited.LayoutName
                    ' lblTaskLayoutNumber
                    lblTaskLayoutNumber.Text = VesselEditedTaskEdited.LayoutNo
                    ' txtTaskTitle
                    If WithTitle Then txtTaskTitle.Text = VesselEditedTaskEdited.Title
                    ' txtTaskDescription
                    txtTaskDescription.Text = VesselEditedTaskEdited.Description
                    ' txtTaskComments
                    txtTaskComments.Text = VesselEditedTaskEdited.Comments
                    ' lblTaskStatus
                    lblTaskStatus.Text = VesselEditedTaskEdited.Status
                    ' cmbTaskUrgency
                    Select Case VesselEditedTaskEdited.IsUrgent
                        Case True
                            cmbTaskUrgency.Text = "Urgent"

                        Case False
                            cmbTaskUrgency.Text = "Not urgent"
                    End Select

                    ' lblTaskLocation
                    lblTaskLocation.Text = VesselEditedTaskEdited.Location

                    ' chkIsTaskPrivate
                    chkIsTaskPrivate.Checked = VesselEditedTaskEdited.IsPrivate
                    ' dtpTaskCreatedDate
                    ' dtpTaskDueDate
                    dtpTaskCreatedDate.Value = VesselEditedTaskEdited.DateCreated
                    dtpTaskDueDate.Value = VesselEditedTaskEdited.DateDue

                End If

                ' GridTaskItems
                dbgTaskItems.Rows.Clear()
                Dim taskItemIndex As Integer
                ' The single-task grid fill repeats the serie branch step for step. A change to
                ' columns, images or status rules must be made in both branches, or the two modes
                ' will show different grids.
                For taskItemIndex = 0 To VesselEditedTaskEdited.TAItems.TAItemsCollection.Count - 1
                    Dim rowIndex = dbgTaskItems.Rows.Add(New DataGridViewRow)
                    ' ItemStamp
                    dbgTaskItems.Rows(rowIndex).Cells("ItemStamp").Value = VesselEditedTaskEdited.TAItems.TAItemsCollection(taskItemIndex).ItemStamp
                    ' Task Status Picture
                    ' talk with real owner of sequence
                    Select Case VesselEditedTaskEdited.SequenceActual
                        ' Same stage rule as in serie mode. The row whose Type matches
                        ' SequenceActual gets image 9, and stage 3 marks both "CON" and "NOT".
                        Case 1 ' Creation "FRM"

                            Select Case VesselEditedTaskEdited.TAItems.TAItemsCollection(taskItemIndex).Type
                                Case "FRM"
                                    ' Forward_32.ico
                                    dbgTaskItems.Rows(rowIndex).Cells("TaskStatusPicture").Value = imlIML.Images(9)
                                Case "TOO"
                                    ' Empty_16.png
                                    dbgTaskItems.Rows(rowIndex).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                                Case "CON"
                                    ' Empty_16.png
                                    dbgTaskItems.Rows(rowIndex).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                                Case "NOT"
                                    ' Empty_16.png
                                    dbgTaskItems.Rows(rowIndex).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                            End Select

                        Case 2 ' Realization "TOO"

                            Select Case VesselEditedTaskEdited.TAItems.TAItemsCollection(taskItemIndex).Type
                                Case "FRM"
                                    ' Empty_16.png
                                    dbgTaskItems.Rows(rowIndex).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                                Case "TOO"
                                    ' Forward_32.ico
                                    dbgTaskItems.Rows(rowIndex).Cells("TaskStatusPicture").Value = imlIML.Images(9)
                                Case "CON"
                                    ' Empty_16.png
                                    dbgTaskItems.Rows(rowIndex).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                                Case "NOT"
                                    ' Empty_16.png
                                    dbgTaskItems.Rows(rowIndex).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                            End Select

                        Case 3 ' Confirmation "CON"

                            Select Case VesselEditedTaskEdited.TAItems.TAItemsCollection(taskItemIndex).Type
                                Case "FRM"
                                    ' Empty_16.png
                                    dbgTaskItems.Rows(rowIndex).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                                Case "TOO"
                                    ' Empty_16.png
                                    dbgTaskItems.Rows(rowIndex).Cells("TaskStatusPicture").Value = imlIML.Images(12)
                                Case "CON"
                                    ' Forward_32.ico
                                    dbgTaskItems.Rows(rowIndex).Cells("TaskStatusPicture").Value = imlIML.Images(9)
                                ' Notification rows are marked in stage 3 only, and never in
                                ' stages 1 or 2.
                                Case "NOT"
                                    ' Forward_32.ico
                                    dbgTaskItems.Rows(rowIndex).Cells("TaskStatusPicture").Value = imlIML.Images(9)
                            End Select

                    End Select
                    ' Involved Picture
                    Select Case VesselEditedTaskEdited.TAItems.TAItemsCollection(taskItemIndex).Type
                        Case "FRM" ' Creator
                            ' Task_FRM_16.ico
                            dbgTaskItems.Rows(rowIndex).Cells("InvolvedPicture").Value = imlIML.Images(0)
                        Case "TOO" 'Realization
                            ' Task_TOO_16.ico
                            dbgTaskItems.Rows(rowIndex).Cells("InvolvedPicture").Value = imlIML.Images(1)
                        Case "CON" 'Confirmator
                            ' Task_CON_16.ico
                            dbgTaskItems.Rows(rowIndex).Cells("InvolvedPicture").Value = imlIML.Images(3)
                        Case "NOT" 'Notification 
                            ' Task_NOT_16.ico
                            dbgTaskItems.Rows(rowIndex).Cells("InvolvedPicture").Value = imlIML.Images(2)

                    End Select
                    ' OwnerType
                    Select Case VesselEditedTaskEdited.TAItems.TAItemsCollection(taskItemIndex).Type
                        Case "FRM" ' Creator
                            dbgTaskItems.Rows(rowIndex).Cells("OwnerType").Value = "Creation"
                        Case "TOO" 'Realization
                            dbgTaskItems.Rows(rowIndex).Cells("OwnerType").Value = "Realization"
                        Case "CON" 'Confirmator
                            dbgTaskItems.Rows(rowIndex).Cells("OwnerType").Value = "Confirmation"

                        Case "NOT" 'Notification 
                            dbgTaskItems.Rows(rowIndex).Cells("OwnerType").Value = "Notification"
                    End Select

                    ' OwnerPosition
                    dbgTaskItems.Rows(rowIndex).Cells("OwnerPosition").Value = VesselEditedTaskEdited.TAItems.TAItemsCollection(taskItemIndex).OwnerPositionDisplayed

                    ' StatusPicture -> Status
                    Select Case VesselEditedTaskEdited.TAItems.TAItemsCollection(taskItemIndex).Status
                        Case "Project"
                            ' Empty_16.png
                            dbgTaskItems.Rows(rowIndex).Cells("StatusPicture").Value = imlIML.Images(12)
                        Case "In progress"
                            ' Empty_16.png
                            dbgTaskItems.Rows(rowIndex).Cells("StatusPicture").Value = imlIML.Images(12)
                        Case "Waiting"
                            ' Stoper_32.png
                            dbgTaskItems.Rows(rowIndex).Cells("StatusPicture").Value = imlIML.Images(11)
                        Case "Completed"
                            ' Ok_16.ico
                            dbgTaskItems.Rows(rowIndex).Cells("StatusPicture").Value = imlIML.Images(8)
                    End Select

                    ' TaskItemStatus -> Status
                    dbgTaskItems.Rows(rowIndex).Cells("TaskItemStatus").Value = VesselEditedTaskEdited.TAItems.TAItemsCollection(taskItemIndex).Status

                    ' Completed date
                    If VesselEditedTaskEdited.TAItems.TAItemsCollection(taskItemIndex).Status = "Completed" Then
                        ' DateType is formatted with ToShortDateString, so the grid shows the
                        ' short date format of the current culture.
                        dbgTaskItems.Rows(rowIndex).Cells("CompletedDate").Value = VesselEditedTaskEdited.TAItems.TAItemsCollection(taskItemIndex).DateType.ToShortDateString
                        dbgTaskItems.Rows(rowIndex).Cells("CompletedBy").Value = VesselEditedTaskEdited.TAItems.TAItemsCollection(taskItemIndex).CompletedBy
                    Else
                        dbgTaskItems.Rows(rowIndex).Cells("CompletedDate").Value = "---- -- --"
                        dbgTaskItems.Rows(rowIndex).Cells("CompletedBy").Value = VesselEditedTaskEdited.TAItems.TAItemsCollection(taskItemIndex).OwnerSignature
                    End If

                Next taskItemIndex

                ' GridTaskEnclosures
                dbgTaskEnclosures.Rows.Clear()
                Dim taskEnclosersIndex As Integer
                ' The enclosure grid is filled without restoring a selection. In single mode
                ' procSetUpButtons reselects rows from the frame keys after each refresh.
                For taskEnclosersIndex = 0 To VesselEditedTaskEdited.TAEnclosers.TAEnclosersCollection.Count - 1
                    Dim rowsIndex = dbgTaskEnclosures.Rows.Add(New DataGridViewRow)

                    ' ItemStamp 
                    dbgTaskEnclosures.Rows(rowsIndex).Cells("TaskEnclosureItemStamp").Value = VesselEditedTaskEdited.TAEnclosers.TAEnclosersCollection.ElementAt(taskEnclosersIndex).Value.ItemStamp
                    ' Picture
                    If VesselEditedTaskEdited.TAEnclosers.TAEnclosersCollection.ElementAt(taskEnclosersIndex).Value.IsNew Then
                        dbgTaskEnclosures.Rows(rowsIndex).Cells("TaskEnclosurePicture").Value = imlIML.Images(17)

                    Else
                        dbgTaskEnclosures.Rows(rowsIndex).Cells("TaskEnclosurePicture").Value = imlIML.Images(18)
                    End If
                    ' Title
                    dbgTaskEnclosures.Rows(rowsIndex).Cells("TaskEnclosureTitle").Value = VesselEditedTaskEdited.TAEnclosers.TAEnclosersCollection.ElementAt(taskEnclosersIndex).Value.Title

                Next taskEnclosersIndex

                ' GridDocumentsAttachments
                dbgTaskDocuments.Rows.Clear()

                Dim taskDocumentsIndex As Integer
                ' Documents are filled from TaskEdited, the same object that the document dialogs
                ' receive, so a document they add appears here on the next refresh.
                For taskDocumentsIndex = 0 To VesselEditedTaskEdited.TADocuments.TADocumentsCollection.Count - 1

                    Dim rowsIndex = dbgTaskDocuments.Rows.Add(New DataGridViewRow)

                    ' ItemStamp 
                    dbgTaskDocuments.Rows(rowsIndex).Cells("TaskDocumentItemStamp").Value = VesselEditedTaskEdited.TADocuments.TADocumentsCollection.ElementAt(taskDocumentsIndex).Value.ItemStamp
                    ' Add Picture
                    If VesselEditedTaskEdited.TADocuments.TADocumentsCollection.ElementAt(taskDocumentsIndex).Value.IsNew Then
                        dbgTaskDocuments.Rows(rowsIndex).Cells("TaskDocumentPicture").Value = imlIML.Images(6)
                    Else
                        dbgTaskDocuments.Rows(rowsIndex).Cells("TaskDocumentPicture").Value = imlIML.Images(7)
                    End If
                    ' Add Title
                    dbgTaskDocuments.Rows(rowsIndex).Cells("TaskDocumentTitle").Value = VesselEditedTaskEdited.TADocuments.TADocumentsCollection.ElementAt(taskDocumentsIndex).Value.Document.DocumentName   ' =subject

                Next taskDocumentsIndex

                ' In single mode no key is replaced by the first row's stamp. An empty key stays
                ' empty and no row is selected.
                VesselEditedTaskEdited = Nothing


        End Select

        ' 6. Setting values for current selected
        If Me.cmbVessels.Enabled Then
            ' Focus goes to cmbVessels when it is enabled, otherwise to the title. On Load,
            ' procSetUpButtons has not run yet, so the enabled state at that moment comes from the
            ' designer.
            Me.cmbVessels.Select()
        Else
            Me.txtTaskTitle.Select()
        End If

        ' flagLoadingData = False -> Unfreezing value of flag 
        flagLoadingData = False
    End Sub

    ''' <summary>
    ''' Procedure for  refreshing valid Layout values in cmbTaskLayout control 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub procReloadCmbLayouts()

        ' With no vessels connection string, the layout list is not touched and keeps its designer
        ' or earlier items.
        If flagVesselsConnectionString <> "" Then
            Dim connectionString As String = flagVesselsConnectionString
            Dim connection As New SqlConnection(connectionString)
            ' Every column of the TasksLayouts table is read. Only TaskNo and TaskName are used
            ' below.
            Dim query As String = "SELECT * FROM TasksLayouts"
            Dim command As New SqlCommand(query, connection)

            Try
                connection.Open()
                Dim dataReader As SqlDataReader = command.ExecuteReader()

                ' The list is cleared only after the reader has opened. If Open or ExecuteReader
                ' fails, the old layout names stay in the combo.
                Me.cmbTaskLayoutName.Properties.Items.Clear()
                While dataReader.Read()
                    ' Only rows with a non-null TaskNo exactly 4 characters long become entries. A
                    ' TaskNo of "0012" is listed and "12" is skipped.
                    If dataReader.Item("TaskNo") IsNot DBNull.Value Then
                        If dataReader.Item("TaskNo").ToString.Length = 4 Then
                            ' A null TaskName still adds an empty entry, so the combo keeps one
                            ' entry per accepted row.
                            If dataReader("TaskName") Is DBNull.Value Then
                                Me.cmbTaskLayoutName.Properties.Items.Add("")
                            Else
                                Me.cmbTaskLayoutName.Properties.Items.Add(dataReader.Item("TaskName").ToString)
                            End If

                        End If
                    End If


                End While

                dataReader.Close()
                connection.Close()
            Catch exp As Exception
                ' The error text goes to the user and the combo keeps its earlier items. Load then
                ' carries on, leaving the layout list as it was.
                connection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(exp.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Procedure for initializing and refreshing valid Vessel values in cmbVessels control
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub procReloadCmbVessels()
        Dim index1 As Integer
        ' The vessel list is rebuilt from the application's vessels. Every item starts unchecked,
        ' and procRefreshData checks the vessels that own stored tasks.
        Me.cmbVessels.Properties.Items.Clear()
        For index1 = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
            ' This is the same DBSystem filter as in procLoadTaskSerie, which keeps the combo
            ' items and the TasksEdited keys in step.
            If frmZALVINIA.ZALVINIA.Vessels.ElementAt(index1).Value.VesselStatus.DBSystem = frmZALVINIA.ZALVINIA.DBSystem Then
                cmbVessels.Properties.Items.Add(frmZALVINIA.ZALVINIA.Vessels.ElementAt(index1).Value.VesselName, CheckState.Unchecked)
            End If
        Next index1
    End Sub

    ''' <summary>
    ''' Procedure for setup visibility, editing and default values of control on dialog
    ''' </summary>
    ''' <param name="SelectedTaskItem">Selected Task Item Key</param>
    ''' <param name="SelectedTaskEnclosure">Selected Enclosure Title Key</param>
    ''' <param name="SelectedTaskDocument">Selected Document Title Key</param>
    ''' <remarks>Depends of LockControls variable which use we set up will be set</remarks>
    Private Sub procSetUpButtons(ByVal SelectedTaskItem As String, ByVal SelectedTaskEnclosure As String, ByVal SelectedTaskDocument As String)

        ' Control access depends on serie mode, open mode, whether the opener holds the owner
        ' position, and whether the task's Location equals this DBSystem. In serie mode, all of
        ' these come from the first task only.
        Select Case flagEditSerie

            Case True

                Select Case flagOpenMode

                    ' A new series unlocks every header control, including the vessel picker, so
                    ' the user can choose which vessels get the task. The documents tab stays
                    ' disabled.
                    Case "New"

                        ' Set myVessels
                        cmbVessels.Enabled = True
                        ' Set myTaskLayout
                        cmbTaskLayoutName.Enabled = True
                        ' Set myTaskTitle
                        txtTaskTitle.ReadOnly = False
                        ' Set myTaskDescriptionEN
                        txtTaskDescription.ReadOnly = False
                        ' Set myUrgency
                        cmbTaskUrgency.Enabled = True
                        ' Set myIsPrivate
                        chkIsTaskPrivate.Enabled = True
                        ' Set myDateCreated
                        dtpTaskCreatedDate.Enabled = True
                        ' Set myDateDue
                        dtpTaskDueDate.Enabled = True
                        ' Set myDocuments
                        tabpageDocuments.PageEnabled = False

                    Case "Edit"

                        ' Set myVessels
                        cmbVessels.Enabled = False
                        ' The Case expressions are evaluated at run time in order, and the first
                        ' equal one wins. The first case therefore means the opener holds the
                        ' owner position.
                        Select Case TasksEdited.ElementAt(0).Value.OpenerPosition
                            Case TasksEdited.ElementAt(0).Value.OwnerPosition

                                Select Case TasksEdited.ElementAt(0).Value.Location
                                    ' Owner at the task's own location: layout and creation date
                                    ' are locked, while title, description, urgency, privacy and
                                    ' due date stay editable.
                                    Case frmZALVINIA.ZALVINIA.DBSystem
                                        ' Set myTaskLayout 
                                        cmbTaskLayoutName.Enabled = False
                                        ' Set myTaskTitle
                                        txtTaskTitle.ReadOnly = False
                                        ' Set myTaskDescriptionEN
                                        txtTaskDescription.ReadOnly = False
                                        ' Set myUrgency
                                        cmbTaskUrgency.Enabled = True
                                        ' Set myIsPrivate
                                        chkIsTaskPrivate.Enabled = True
                                        ' Set myDateCreated
                                        dtpTaskCreatedDate.Enabled = False
                                        ' Set myDateDue
                                        dtpTaskDueDate.Enabled = True
                                        ' Set myDocuments
                                        tabpageDocuments.PageEnabled = False
                                    ' Owner with the task located elsewhere: title and description
                                    ' become read-only and privacy is locked, but urgency and due
                                    ' date remain editable.
                                    Case frmZALVINIA.ZALVINIA.DBSystem
                                        ' NOP
                                    Case Else
                                        ' Set myTaskLayout
                                        cmbTaskLayoutName.Enabled = False
                                        ' Set myTaskTitle
                                        txtTaskTitle.ReadOnly = True
                                        ' Set myTaskDescriptionEN
                                        txtTaskDescription.ReadOnly = True
                                        ' Set myUrgency
                                        cmbTaskUrgency.Enabled = True
                                        ' Set myIsPrivate
                                        chkIsTaskPrivate.Enabled = False
                                        ' Set myDateCreated
                                        dtpTaskCreatedDate.Enabled = False
                                        ' Set myDateDue
                                        dtpTaskDueDate.Enabled = True
                                        ' Set myDocuments
                                        tabpageDocuments.PageEnabled = False
                                End Select

                            Case TasksEdited.ElementAt(0).Value.OwnerPosition
                                ' NOP
                            Case Else
                                ' When the opener is not the owner, every header control is
                                ' locked, whatever the location.
                                Select Case TasksEdited.ElementAt(0).Value.Location
                                    Case frmZALVINIA.ZALVINIA.DBSystem
                                        ' Set myTaskLayout
                                        cmbTaskLayoutName.Enabled = False
                                        ' Set myTaskTitle
                                        txtTaskTitle.ReadOnly = True
                                        ' Set myTaskDescriptionEN
                                        txtTaskDescription.ReadOnly = True
                                        ' Set myUrgency
                                        cmbTaskUrgency.Enabled = False
                                        ' Set myIsPrivate
                                        chkIsTaskPrivate.Enabled = False
                                        ' Set myDateCreated
                                        dtpTaskCreatedDate.Enabled = False
                                        ' Set myDateDue
                                        dtpTaskDueDate.Enabled = False
                                        ' Set myDocuments
                                        tabpageDocuments.PageEnabled = False
                                    Case frmZALVINIA.ZALVINIA.DBSystem
                                        ' NOP
                                    Case Else
                                        ' Set myTaskLayout
                                        cmbTaskLayoutName.Enabled = False
                                        ' Set myTaskTitle
                                        txtTaskTitle.ReadOnly = True
                                        ' Set myTaskDescriptionEN
                                        txtTaskDescription.ReadOnly = True
                                        ' Set myUrgency
                                        cmbTaskUrgency.Enabled = False
                                        ' Set myIsPrivate
                                        chkIsTaskPrivate.Enabled = False
                                        ' Set myDateCreated
                                        dtpTaskCreatedDate.Enabled = False
                                        ' Set myDateDue
                                        dtpTaskDueDate.Enabled = False
                                        ' Set myDocuments
                                        tabpageDocuments.PageEnabled = False
                                End Select
                        End Select

                    ' View locks every header control and the documents tab. Grid rows can still
                    ' be selected, since only the header controls are changed.
                    Case "View"

                        ' Set myVessels
                        cmbVessels.Enabled = False
                        ' Set myTaskLayout
                        cmbTaskLayoutName.Enabled = False
                        ' Set myTaskTitle
                        txtTaskTitle.ReadOnly = True
                        ' Set myTaskDescriptionEN
                        txtTaskDescription.ReadOnly = True
                        ' Set myUrgency
                        cmbTaskUrgency.Enabled = False
                        ' Set myIsPrivate
                        chkIsTaskPrivate.Enabled = False
                        ' Set myDateCreated
                        dtpTaskCreatedDate.Enabled = False
                        ' Set myDateDue
                        dtpTaskDueDate.Enabled = False
                        ' Set myDocuments
                        tabpageDocuments.PageEnabled = False

                End Select

            ' Single-task mode never sets tabpageDocuments.PageEnabled, so the documents tab keeps
            ' its designer state.
            Case Else

                Select Case flagOpenMode

                    ' A new single task keeps the vessel picker disabled, unlike a new series, but
                    ' unlocks every other header control.
                    Case "New"
                        ' Set myVessels
                        cmbVessels.Enabled = False
                        ' Set myTaskLayout
                        cmbTaskLayoutName.Enabled = True
                        ' Set myTaskTitle
                        txtTaskTitle.ReadOnly = False
                        ' Set myTaskDescriptionEN
                        txtTaskDescription.ReadOnly = False
                        ' Set myUrgency
                        cmbTaskUrgency.Enabled = True
                        ' Set myIsPrivate
                        chkIsTaskPrivate.Enabled = True
                        ' Set myDateCreated
                        dtpTaskCreatedDate.Enabled = True
                        ' Set myDateDue
                        dtpTaskDueDate.Enabled = True

                    Case "Edit"

                        ' Set myVessels
                        cmbVessels.Enabled = False
                        ' Same opener/owner and location matrix as in serie mode, here read from
                        ' TaskEdited.
                        Select Case TaskEdited.OpenerPosition
                            Case TaskEdited.OwnerPosition
                                Select Case TaskEdited.Location
                                    Case frmZALVINIA.ZALVINIA.DBSystem

                                        ' Set myTaskLayout
                                        cmbTaskLayoutName.Enabled = False
                                        ' Set myTaskTitle
                                        txtTaskTitle.ReadOnly = False
                                        ' Set myTaskDescriptionEN
                                        txtTaskDescription.ReadOnly = False
                                        ' Set myUrgency
                                        cmbTaskUrgency.Enabled = True
                                        ' Set myIsPrivate
                                        chkIsTaskPrivate.Enabled = True
                                        ' Set myDateCreated
                                        dtpTaskCreatedDate.Enabled = False
                                        ' Set myDateDue
                                        dtpTaskDueDate.Enabled = True

                                    Case frmZALVINIA.ZALVINIA.DBSystem
                                        ' NOP

                                    Case Else
                                        ' Set myTaskLayout
                                        cmbTaskLayoutName.Enabled = False
                                        ' Set myTaskTitle
                                        txtTaskTitle.ReadOnly = True
                                        ' Set myTaskDescriptionEN
                                        txtTaskDescription.ReadOnly = True
                                        ' Set myUrgency
                                        cmbTaskUrgency.Enabled = True
                                        ' Set myIsPrivate
                                        chkIsTaskPrivate.Enabled = False
                                        ' Set myDateCreated
                                        dtpTaskCreatedDate.Enabled = False
                                        ' Set myDateDue
                                        dtpTaskDueDate.Enabled = True
                                End Select

                            Case TaskEdited.OwnerPosition
                                ' NOP
                            Case Else

                                ' A non-owner at this location gets every header control locked,
                                ' the same as at any other location.
                                Select Case TaskEdited.Location
                                    Case frmZALVINIA.ZALVINIA.DBSystem
                                        ' Set myTaskLayout
                                        cmbTaskLayoutName.Enabled = False
                                        ' Set myTaskTitle
                                        txtTaskTitle.ReadOnly = True
                                        ' Set myTaskDescriptionEN
                                        txtTaskDescription.ReadOnly = True
                                        ' Set myUrgency
                                        cmbTaskUrgency.Enabled = False
                                        ' Set myIsPrivate
                                        chkIsTaskPrivate.Enabled = False
                                        ' Set myDateCreated
                                        dtpTaskCreatedDate.Enabled = False
                                        ' Set myDateDue
                                        dtpTaskDueDate.Enabled = False

                                    Case frmZALVINIA.ZALVINIA.DBSystem

                                        ' NOP

                                    Case Else
                                        ' Set myTaskLayout
                                        cmbTaskLayoutName.Enabled = False
                                        ' Set myTaskTitle
                                        txtTaskTitle.ReadOnly = True
                                        ' Set myTaskDescriptionEN
                                        txtTaskDescription.ReadOnly = True
                                        ' Set myUrgency
                                        cmbTaskUrgency.Enabled = False
                                        ' Set myIsPrivate
                                        chkIsTaskPrivate.Enabled = False
                                        ' Set myDateCreated
                                        dtpTaskCreatedDate.Enabled = False
                                        ' Set myDateDue
                                        dtpTaskDueDate.Enabled = False
                                End Select

                        End Select

                    ' View mode locks every header control in single mode as well.
                    Case "View"
                        ' Set myVessels
                        cmbVessels.Enabled = False
                        ' Set myTaskLayout
                        cmbTaskLayoutName.Enabled = False
                        ' Set myTaskTitle
                        txtTaskTitle.ReadOnly = True
                        ' Set myTaskDescriptionEN
                        txtTaskDescription.ReadOnly = True
                        ' Set myUrgency
                        cmbTaskUrgency.Enabled = False
                        ' Set myIsPrivate
                        chkIsTaskPrivate.Enabled = False
                        ' Set myDateCreated
                        dtpTaskCreatedDate.Enabled = False
                        ' Set myDateDue
                        dtpTaskDueDate.Enabled = False

                End Select

        End Select

        ' Set Person position Select Key
        If dbgTaskItems.Rows.Count > 0 Then
            ' Rows are selected by comparing the named stamp column with the key. The
            ' SelectionChanged handlers write that key from Cells(0), so the stamp column must
            ' stay the first column. The loop does not stop at a match, and an empty key selects
            ' nothing unless a stamp is empty.
            For Each row As DataGridViewRow In dbgTaskItems.Rows
                If row.Cells("ItemStamp").Value.ToString = SelectedTaskItem Then
                    row.Selected = True
                End If
            Next
        End If

        ' Enclosures
        If dbgTaskEnclosures.Rows.Count > 0 Then
            ' Enclosure rows are reselected from the key passed in, which is how a selection
            ' survives the full grid rebuild in procRefreshData.
            For Each row As DataGridViewRow In dbgTaskEnclosures.Rows
                If row.Cells("TaskEnclosureItemStamp").Value.ToString = SelectedTaskEnclosure Then
                    row.Selected = True
                End If
            Next
        End If

        ' Documents
        If dbgTaskDocuments.Rows.Count > 0 Then
            ' Documents follow the same rule. Callers pass the key of the frame for the current
            ' mode.
            For Each row As DataGridViewRow In dbgTaskDocuments.Rows
                If row.Cells("TaskDocumentItemStamp").Value.ToString = SelectedTaskDocument Then
                    row.Selected = True
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Function that return valid state of the validated control
    ''' </summary>
    ''' <param name="ValidatedControl">Validated control</param>
    ''' <returns>True if data is invalid | False if data is valid</returns>
    ''' <remarks></remarks>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean

        ' A control counts as invalid only while the error provider holds a non-empty message for
        ' it. The message is appended to a fixed prefix, and focus moves to the control before
        ' True is returned.
        If Me.provErrEntry.GetError(ValidatedControl).Length <> 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Improper data entry !" & Me.provErrEntry.GetError(ValidatedControl).ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Procedure  for validation textbox that can,t be empty
    ''' </summary>
    ''' <param name="myTextBox">Validated textbox control </param>
    ''' <param name="cancel_event">Validating status</param>
    ''' <remarks></remarks>
    Private Sub procValidateTxtNoEmpty(ByVal myTextBox As TextBox, ByVal cancel_event As Boolean)

        ' Only a zero-length text counts as empty. A title of a single space passes.
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If

        ' A cancel flag that arrives as True also sets the error, even when the box holds text. A
        ' False flag with text clears any earlier error.
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    ''' <summary>
    ''' Function that set error of the txtTaskTitle
    ''' </summary>
    ''' <param name="sender">Source of the event</param>
    ''' <param name="e">CancelEventArgs</param>
    ''' <remarks>Validate empty text</remarks>
    Private Sub txtTaskTitle_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtTaskTitle.Validating

        ' The sender is cast to TextBox, so the handler only works for controls of that type.
        Dim Control As TextBox = DirectCast(sender, TextBox)
        procValidateTxtNoEmpty(Control, e.Cancel)

    End Sub

    ''' <summary>
    ''' Function that set error of the txtTaskDescription
    ''' </summary>
    ''' <param name="sender">Source of the event</param>
    ''' <param name="e">CancelEventArgs</param>
    ''' <remarks>Validate empty text</remarks>
    Private Sub txtTaskDescription_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtTaskDescription.Validating

        Dim Control As TextBox = DirectCast(sender, TextBox)
        procValidateTxtNoEmpty(Control, e.Cancel)

    End Sub

    ''' <summary>
    ''' Procedure that sets value of the Layout in Tasks and refreshing dialog data
    ''' </summary>
    ''' <param name="sender"> Source of the event</param>
    ''' <param name="e">EventArgs</param>
    ''' <remarks></remarks>
    Private Sub cmbTaskLayoutName_TextChanged(sender As Object, e As EventArgs) Handles cmbTaskLayoutName.TextChanged
        ' procRefreshData sets cmbTaskLayoutName.Text, which raises this event again. Without the
        ' flagLoadingData check, each refresh would change the layout and refresh again in a loop.
        If flagLoadingData = False Then
            Select Case flagEditSerie
                Case True


                    ' The chosen layout is applied to every task in the series, not only to the
                    ' pattern task shown in the form.
                    For index1 As Integer = 0 To TasksEdited.Count - 1
                        Dim EditedTaskInEditedSeries As KeyValuePair(Of String, clsTAHeader) = TasksEdited.ElementAt(index1)
                        EditedTaskInEditedSeries.Value.ChangeLayoutByName(cmbTaskLayoutName.Text)
                    Next index1

                Case Else

                    ' In single mode only TaskEdited receives the new layout.
                    TaskEdited.ChangeLayoutByName(Me.cmbTaskLayoutName.Text)

            End Select


            ' 2. Update Details - General
            procRefreshData(False, False)

            ' 2. Execute Set Buttons after refresh data 
            Select Case flagEditSerie
                ' A full refresh with WithTitle False updates the layout number and the other
                ' header fields. It keeps the title the user may have typed, then reapplies
                ' control access.
                Case True
                    procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskDocuments").ItemKey)
                Case Else
                    procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Procedure that set ItemKey for active selected row in dbgTaskItems
    ''' </summary>
    ''' <param name="sender">Source of the event</param>
    ''' <param name="e">EventArgs</param>
    ''' <remarks></remarks>
    Private Sub dbgTaskItems_SelectionChanged(sender As Object, e As EventArgs) Handles dbgTaskItems.SelectionChanged
        ' Check if Form is loading data
        If flagLoadingData = False Then

            ' Clears the stored key first, so the key stays empty when no row ends up selected.
            Select Case flagEditSerie
                Case True
                    ' Writes to the "TADLGSerie" frame. Keys written here are what procRefreshData
                    ' uses to restore the selection after a rebuild.
                    frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey = ""
                    Dim selectedGrid As DataGridView = (TryCast(sender, DataGridView))
                    ' The Selected check skips the moment during a clear when SelectedRows is not
                    ' empty but the row has already lost its selection.
                    If selectedGrid.SelectedRows.Count > 0 AndAlso selectedGrid.SelectedRows(0).Selected Then
                        ' The row index is remembered for procEditRealization, which opens the
                        ' item dialog from a menu, with no click event to supply a row.
                        flagSelectedRealizationRow = selectedGrid.SelectedRows(0).Cells(0).RowIndex
                        frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey = selectedGrid.SelectedRows(0).Cells(0).Value.ToString

                    End If

                Case Else

                    ' Single mode stores the key in the vessel frame opened by the constructor.
                    frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey = ""
                    Dim selectedGrid As DataGridView = (TryCast(sender, DataGridView))
                    If selectedGrid.SelectedRows.Count > 0 AndAlso selectedGrid.SelectedRows(0).Selected Then
                        flagSelectedRealizationRow = selectedGrid.SelectedRows(0).Cells(0).RowIndex
                        frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey = selectedGrid.SelectedRows(0).Cells(0).Value.ToString

                    End If
            End Select

            ' 2. Execute Set Buttons after refresh data 
            Select Case flagEditSerie
                Case True
                    ' procSetUpButtons runs after each selection change, so the locked state is
                    ' recomputed and rows are reselected from the keys.
                    procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskDocuments").ItemKey)
                Case Else
                    procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Procedure that set ItemKey for active selected row in dbgTaskEnclosure
    ''' </summary>
    ''' <param name="sender">Source of the event</param>
    ''' <param name="e">EventArgs</param>
    ''' <remarks></remarks>
    Private Sub dbgTaskEnclosures_SelectionChanged(sender As Object, e As EventArgs) Handles dbgTaskEnclosures.SelectionChanged
        ' Check if Form is loading data
        If flagLoadingData = False Then

            ' Same pattern as the realization grid. The stored key is cleared, then set from the
            ' selected row.
            Select Case flagEditSerie
                Case True
                    ' The enclosure key is what procEditEnclosure, procViewEnclosure and
                    ' procDeleteEnclosure read, so it must hold the selected row's stamp.
                    frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey = ""
                    Dim selectedGrid As DataGridView = (TryCast(sender, DataGridView))
                    If selectedGrid.SelectedRows.Count > 0 AndAlso selectedGrid.SelectedRows(0).Selected Then
                        frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey = selectedGrid.SelectedRows(0).Cells(0).Value.ToString
                    End If
                Case Else
                    frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey = ""
                    Dim selectedGrid As DataGridView = (TryCast(sender, DataGridView))
                    If selectedGrid.SelectedRows.Count > 0 AndAlso selectedGrid.SelectedRows(0).Selected Then
                        frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey = selectedGrid.SelectedRows(0).Cells(0).Value.ToString
                    End If
            End Select

            ' 2. Execute Set Buttons after refresh data 
            Select Case flagEditSerie
                Case True
                    procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskDocuments").ItemKey)
                Case Else
                    procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
            End Select


        End If
    End Sub

    ''' <summary>
    ''' Procedure that set ItemKey for active selected row in dbgTaskDocuments
    ''' </summary>
    ''' <param name="sender">Source of the event</param>
    ''' <param name="e">EventArgs</param>
    ''' <remarks></remarks>
    Private Sub dbgTaskDocuments_SelectionChanged(sender As Object, e As EventArgs) Handles dbgTaskDocuments.SelectionChanged
        ' Check if Form is loading data
        If flagLoadingData = False Then

            ' The document key is always written to the vessel frame, even in serie mode. This
            ' agrees with the document dialogs, which always read that frame.
            frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey = ""
            Dim selectedGrid As DataGridView = (TryCast(sender, DataGridView))
            If selectedGrid.SelectedRows.Count > 0 AndAlso selectedGrid.SelectedRows(0).Selected Then
                frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey = selectedGrid.SelectedRows(0).Cells(0).Value.ToString
            End If

            ' 2. Execute Set Buttons after refresh data 
            procSetUpButtons(
                             frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey,
                             frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey,
                             frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)


        End If
    End Sub

    ''' <summary>
    ''' Procedure that set action for edit selected Realization on paticular row button
    ''' </summary>
    ''' <param name="sender">Source of the Event</param>
    ''' <param name="e">EventArgs</param>
    ''' <remarks></remarks>
    Private Sub dbgTaskItems_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dbgTaskItems.CellContentClick

        ' Only clicks on content in the column at index 9 open the item dialog. Clicks in every
        ' other column are ignored.
        If e.ColumnIndex = 9 Then

            ' The dialog is configured through public fields and then shown modally. The grids are
            ' refreshed once it closes.
            Dim myop As New dlgTaskItemNewEdit

            Select Case flagEditSerie

                Case True
                    ' In serie mode the first task's Location decides whether the item dialog can
                    ' edit or only view.
                    Select Case TasksEdited.ElementAt(0).Value.Location
                        Case frmZALVINIA.ZALVINIA.DBSystem
                            ' The item dialog gets this dialog's own mode when the task is located
                            ' here. An unknown mode leaves the child's mode unset.
                            Select Case flagOpenMode
                                Case "New"
                                    myop.flagOpenMode = "New"
                                Case "Edit"
                                    myop.flagOpenMode = "Edit"
                                Case "View"
                                    myop.flagOpenMode = "View"
                            End Select
                            ' The item is identified by the stored key, while the count passed
                            ' next is the clicked row. Both refer to the same row only if that
                            ' click has also updated the selection key.
                            myop.flagTAItemItemStamp = frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey
                            myop.flagTAItemCount = e.RowIndex
                            myop.flagVesselsDatabaseConnectionString = TasksEdited.ElementAt(0).Value.VesselsConnectionString
                            ' In a series the item dialog receives the same placeholder task
                            ' number that the header shows.
                            myop.flagTANumber = "******-TA-****"

                            myop.Owner = Me
                            ' flagEditSerie and Owner are set so the item dialog can work with
                            ' this dialog's series.
                            myop.flagEditSerie = True

                            ' The item dialog's language comes from the vessel's DB settings, even
                            ' in serie mode.
                            myop.Language = Vessel.VesselStatus.DBLanguage

                            myop.ShowDialog()
                            ' Only the grids are rebuilt (GridsOnly True), so header edits made
                            ' before opening the item dialog are kept.
                            procRefreshData(True, True)
                            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskDocuments").ItemKey)
                        Case frmZALVINIA.ZALVINIA.DBSystem
                            ' NOP
                        Case Else

                            ' A task located outside this DBSystem always opens its items
                            ' read-only, whatever mode this dialog is in.
                            myop.flagOpenMode = "View"
                            myop.flagTAItemItemStamp = frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey
                            myop.flagTAItemCount = e.RowIndex
                            myop.flagVesselsDatabaseConnectionString = TasksEdited.ElementAt(0).Value.VesselsConnectionString
                            myop.flagTANumber = "******-TA-****"

                            myop.Owner = Me
                            myop.flagEditSerie = True

                            myop.Language = Vessel.VesselStatus.DBLanguage

                            myop.ShowDialog()
                            procRefreshData(True, True)
                            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskDocuments").ItemKey)

                    End Select

                Case Else
                    ' Single mode applies the same location rule using TaskEdited.
                    Select Case TaskEdited.Location
                        Case frmZALVINIA.ZALVINIA.DBSystem

                            Select Case flagOpenMode
                                Case "New"
                                    myop.flagOpenMode = "New"
                                Case "Edit"
                                    myop.flagOpenMode = "Edit"
                                Case "View"
                                    myop.flagOpenMode = "View"
                            End Select


                            ' In single mode the item key comes from the vessel frame, and the
                            ' task number is passed so the child can show it.
                            myop.flagTAItemItemStamp = frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey
                            myop.flagTAItemCount = e.RowIndex
                            myop.flagVesselsDatabaseConnectionString = TaskEdited.VesselsConnectionString
                            myop.flagTANumber = TaskEdited.TANumber

                            myop.Owner = Me

                            myop.Language = Vessel.VesselStatus.DBLanguage

                            myop.ShowDialog()
                            procRefreshData(True, True)
                            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
                        Case frmZALVINIA.ZALVINIA.DBSystem


                        Case Else

                            ' The read-only path for a task located elsewhere, the same as in
                            ' serie mode.
                            myop.flagOpenMode = "View"
                            myop.flagTAItemItemStamp = frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey
                            myop.flagTAItemCount = e.RowIndex
                            myop.flagVesselsDatabaseConnectionString = TaskEdited.VesselsConnectionString
                            myop.flagTANumber = TaskEdited.TANumber

                            myop.Owner = Me

                            myop.Language = Vessel.VesselStatus.DBLanguage

                            myop.ShowDialog()
                            procRefreshData(True, True)
                            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
                    End Select

            End Select
        End If

    End Sub

    ''' <summary>
    ''' Procedure that set action for edit selected Realization on menu 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub procEditRealization()
        ' This does the same as the cell click, but the row index comes from
        ' flagSelectedRealizationRow, because a menu has no clicked cell.
        Dim myop As New dlgTaskItemNewEdit

        Select Case flagEditSerie

            Case True
                Select Case TasksEdited.ElementAt(0).Value.Location
                    Case frmZALVINIA.ZALVINIA.DBSystem
                        Select Case flagOpenMode
                            Case "New"
                                myop.flagOpenMode = "New"
                            Case "Edit"
                                myop.flagOpenMode = "Edit"
                            Case "View"
                                myop.flagOpenMode = "View"
                        End Select
                        myop.flagTAItemItemStamp = frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey
                        ' flagSelectedRealizationRow is 0 until a selection is made, so with no
                        ' earlier selection the first row's index is passed.
                        myop.flagTAItemCount = flagSelectedRealizationRow
                        myop.flagVesselsDatabaseConnectionString = TasksEdited.ElementAt(0).Value.VesselsConnectionString
                        myop.flagTANumber = "******-TA-****"

                        myop.Owner = Me
                        myop.flagEditSerie = True

                        myop.Language = Vessel.VesselStatus.DBLanguage

                        myop.ShowDialog()
                        procRefreshData(True, True)
                        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskDocuments").ItemKey)
                    Case frmZALVINIA.ZALVINIA.DBSystem
                        ' NOP
                    Case Else

                        myop.flagOpenMode = "View"
                        myop.flagTAItemItemStamp = frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey
                        myop.flagTAItemCount = flagSelectedRealizationRow
                        myop.flagVesselsDatabaseConnectionString = TasksEdited.ElementAt(0).Value.VesselsConnectionString
                        myop.flagTANumber = "******-TA-****"

                        myop.Owner = Me
                        myop.flagEditSerie = True

                        myop.Language = Vessel.VesselStatus.DBLanguage

                        myop.ShowDialog()
                        procRefreshData(True, True)
                        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskDocuments").ItemKey)

                End Select

            Case Else
                Select Case TaskEdited.Location
                    Case frmZALVINIA.ZALVINIA.DBSystem
                        Select Case flagOpenMode
                            Case "New"
                                myop.flagOpenMode = "New"
                            Case "Edit"
                                myop.flagOpenMode = "Edit"
                            Case "View"
                                myop.flagOpenMode = "View"
                        End Select
                        myop.flagTAItemItemStamp = frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey
                        myop.flagTAItemCount = flagSelectedRealizationRow
                        myop.flagVesselsDatabaseConnectionString = TaskEdited.VesselsConnectionString
                        myop.flagTANumber = TaskEdited.TANumber

                        myop.Owner = Me

                        myop.Language = Vessel.VesselStatus.DBLanguage

                        myop.ShowDialog()
                        procRefreshData(True, True)
                        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
                    Case frmZALVINIA.ZALVINIA.DBSystem
                        ' NOP
                    Case Else

                        myop.flagOpenMode = "View"
                        myop.flagTAItemItemStamp = frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey
                        myop.flagTAItemCount = flagSelectedRealizationRow
                        myop.flagVesselsDatabaseConnectionString = TaskEdited.VesselsConnectionString
                        myop.flagTANumber = TaskEdited.TANumber

                        myop.Owner = Me

                        myop.Language = Vessel.VesselStatus.DBLanguage

                        myop.ShowDialog()
                        procRefreshData(True, True)
                        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
                End Select

        End Select
    End Sub

    ''' <summary>
    ''' Procedure that set action for refreshing status color in dbgTaskItem if Task is editing
    ''' </summary>
    ''' <param name="sender">Source of her event</param>
    ''' <param name="e">EventArgs</param>
    ''' <remarks></remarks>
    Private Sub timInProgress_Tick(sender As Object, e As EventArgs) Handles timInProgress.Tick
        ' flagInProgressRow is a field used as the loop variable, so it holds the last row index
        ' (or 0) between ticks.
        For flagInProgressRow = 0 To dbgTaskItems.Rows.Count - 1
            ' Rows are found by the status text, not by the picture. The animation therefore
            ' follows each refresh, which rewrites TaskItemStatus.
            If dbgTaskItems.Rows(flagInProgressRow).Cells("TaskItemStatus").Value.ToString = "In progress" Then
                dbgTaskItems.Rows(flagInProgressRow).Cells("StatusPicture").Value = imlInProgress.Images(flagInProgressPicture)
            End If
        Next
        ' The frame index cycles 0 to 7. After frame 7 it becomes 8, which resets it to 0, so
        ' imlInProgress must hold at least 8 images.
        flagInProgressPicture += 1
        If flagInProgressPicture = 8 Then
            flagInProgressPicture = 0
        End If

    End Sub


    ''' <summary>
    ''' Procedure for opening dlg new Enclosure dialog with set parameters and action on close dlg
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub procNewEnclosure()

        ' The enclosure dialog works through its public fields and gets no task object from here.
        Dim myop As New dlgTaskEnclosureNewEdit

        myop.flagOpenMode = "New"

        ' An empty stamp tells the enclosure dialog it is creating, not loading, an enclosure.
        myop.flagTAEnclosureItemStamp = ""
        Select Case flagEditSerie

            Case True

                ' Series enclosures are shown with the placeholder number, and flagEditSerie is
                ' set so the child works with the series.
                myop.flagTANumber = "******-TA-****"
                myop.flagEditSerie = True

                myop.Owner = Me


            Case Else

                myop.flagTANumber = TaskEdited.TANumber

                myop.Owner = Me


        End Select
        ' ShowDialog is modal, so the refresh below runs only after the enclosure dialog has
        ' closed.
        myop.ShowDialog()

        ' The grids are rebuilt so a new enclosure appears with the image for unsaved entries.
        procRefreshData(True, True)

        Select Case flagEditSerie

            Case True
                procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskDocuments").ItemKey)
            Case Else
                procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
        End Select


    End Sub

    ''' <summary>
    ''' Procedure for opening dlg new Document dialog with set parameters and action on close dlg
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub procNewDocument()

        ' The document dialog receives the task object, the current document key and the vessel
        ' directly, so any document it adds goes into TaskEdited.
        Dim myop As New dlgTaskDocumentNewEdit("New", TaskEdited, frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey, Vessel)

        myop.ShowDialog(Me)
        procRefreshData(True, True)

        ' Series have no documents
        procSetUpButtons(
                         frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey,
                         frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey,
                         frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)

    End Sub

    ''' <summary>
    ''' Procedure for opening dlg edit Document dialog with set parameters and action on close dlg
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub procEditDocument()

        ' Edit passes the currently stored document key. With no document selected the key is
        ' empty.
        Dim myop As New dlgTaskDocumentNewEdit("Edit", TaskEdited, frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey, Vessel)

        myop.ShowDialog(Me)
        ' Grids only are rebuilt, so the header keeps unsaved edits while the document row is
        ' updated.
        procRefreshData(True, True)

        procSetUpButtons(
                         frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey,
                         frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey,
                         frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)

    End Sub

    ''' <summary>
    ''' Procedure for deleting Document from datagrid view
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub procDeleteDocument()
        ' The starting value -5 matches no case below. It would show no message and leave the
        ' grids as they are, but both branches assign a result.
        Dim oneState As Integer = -5

        ' Answering No shows "Document not deleted." and leaves the collection untouched.
        If DevExpress.XtraEditors.XtraMessageBox.Show("Delete selected document?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            ' An unsaved document is removed only from the collection. Nothing is written to the
            ' database.
            If TaskEdited.TADocuments.TADocumentsCollection.Item(frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey).IsNew Then
                ' Remove's Boolean result is mapped to 1 or 0, the same codes UpdateDelete
                ' returns.
                Select Case TaskEdited.TADocuments.TADocumentsCollection.Remove(frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
                    Case True
                        oneState = 1
                    Case False
                        oneState = 0
                End Select
            Else
                ' A stored document is deleted through UpdateDelete first.
                oneState = TaskEdited.TADocuments.TADocumentsCollection.Item(frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey).UpdateDelete(False, "") ' Return 0 if not updated / 1 if updated

                ' Removed from the collection only when UpdateDelete succeeded. Only result 1 clears
                ' the key and rebuilds the grids.
                If oneState = 1 Then TaskEdited.TADocuments.TADocumentsCollection.Remove(frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
            End If


            ' Codes -3 and -4 get their own messages. Any code outside -4, -3, 0 and 1 shows
            ' nothing.
            Select Case oneState

                Case -3
                    ' if failure
                    DevExpress.XtraEditors.XtraMessageBox.Show("Document not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case -4 ' if connection error
                    DevExpress.XtraEditors.XtraMessageBox.Show("Connection error.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Case 0
                    DevExpress.XtraEditors.XtraMessageBox.Show("Document not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Case 1
                    ' if success
                    DevExpress.XtraEditors.XtraMessageBox.Show("Document deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    ' Delete select key
                    frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey = ""
                    ' After the key is cleared, the single-mode refresh selects no document row,
                    ' so the user must pick one before editing or deleting again.
                    procRefreshData(True, True)
                    procSetUpButtons(
                                     frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey,
                                     frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey,
                                     frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)

            End Select
        Else
            ' This message is shown on the No answer as well, so it appears even when no deletion
            ' was attempted.
            DevExpress.XtraEditors.XtraMessageBox.Show("Document not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub


    ''' <summary>
    ''' Procedure for opening dlg view Document dialog with set parameters and action on close dlg
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub procViewDocument()

        ' The view dialog is refreshed after closing like the edit dialog, so changes it makes to
        ' the task still show.
        Dim myop As New dlgTaskDocumentNewEdit("View", TaskEdited, frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey, Vessel)

        myop.ShowDialog(Me)
        procRefreshData(True, True)
        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)

    End Sub

    ''' <summary>
    ''' Procedure for opening dlg edit Enclosure dialog with set parameters and action on close dlg
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub procEditEnclosure()

        ' Edit mode takes the selected enclosure's stamp from the frame for the current mode.
        Dim myop As New dlgTaskEnclosureNewEdit

        myop.flagOpenMode = "Edit"

        Select Case flagEditSerie

            Case True
                myop.flagTAEnclosureItemStamp = frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey
                myop.flagTANumber = "******-TA-****"
                myop.flagEditSerie = True

                myop.Owner = Me


            Case Else
                myop.flagTAEnclosureItemStamp = frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey
                myop.flagTANumber = TaskEdited.TANumber

                myop.Owner = Me


        End Select


        ' The dialog is modal. The refresh and the button setup below wait until it closes.
        myop.ShowDialog()

        procRefreshData(True, True)

        Select Case flagEditSerie

            Case True
                procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskDocuments").ItemKey)
            Case Else
                procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
        End Select

    End Sub

    ''' <summary>
    ''' Procedure for opening dlg view Enclosure dialog with set parameters and action on close dlg
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub procViewEnclosure()

        ' Unlike the other child dialogs, viewing an enclosure is not followed by a refresh or a
        ' button setup, so the grids keep their current content.
        Dim myop As New dlgTaskEnclosureNewEdit

        myop.flagOpenMode = "View"

        Select Case flagEditSerie

            Case True
                myop.flagTAEnclosureItemStamp = frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey
                myop.flagTANumber = "******-TA-****"
                myop.flagEditSerie = True

                myop.Owner = Me


            Case Else
                myop.flagTAEnclosureItemStamp = frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey
                myop.flagTANumber = TaskEdited.TANumber

                myop.Owner = Me


        End Select


        ' The dialog's result is not checked, and nothing in this dialog changes afterwards.
        myop.ShowDialog()

    End Sub

    ''' <summary>
    ''' Procedure for deleting Enclosure from datagrid view
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub procDeleteEnclosure()

        ' In serie mode the selected key is deleted from every task of the series, so each task
        ' must hold an enclosure under that same key. The first failing task's result, or else
        ' the last task's result, decides the message.
        Dim oneState As Integer = -5

        ' On No, nothing is changed in any task and a "not deleted" message is shown.
        If DevExpress.XtraEditors.XtraMessageBox.Show("Delete selected enclosure?", "Delete enclosure", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            Select Case flagEditSerie

                Case True

                    ' Every task in the series is processed, even after one fails, so some tasks
                    ' can lose the enclosure while others keep it.
                    For counterEditedCollection As Integer = 0 To TasksEdited.Count - 1
                        ' earlierState keeps the result so far, before this task changes oneState.
                        Dim earlierState As Integer = oneState
                        ' Each task's collection is indexed by the same key, so the key must exist
                        ' in every task of the series.
                        If TasksEdited.ElementAt(counterEditedCollection).Value.TAEnclosers.TAEnclosersCollection.Item(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey).IsNew Then

                            Select Case TasksEdited.ElementAt(counterEditedCollection).Value.TAEnclosers.TAEnclosersCollection.Remove(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey)
                                Case True
                                    oneState = 1
                                Case False
                                    oneState = 0
                            End Select
                        Else

                            ' A stored enclosure is deleted through UpdateDelete and then removed
                            ' from the collection, when UpdateDelete succeeded.
                            oneState = TasksEdited.ElementAt(counterEditedCollection).Value.TAEnclosers.TAEnclosersCollection.Item(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey).UpdateDelete(False, "") ' Return 0 if not updated / 1 if updated
                            If oneState = 1 Then TasksEdited.ElementAt(counterEditedCollection).Value.TAEnclosers.TAEnclosersCollection.Remove(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey)

                        End If
                        ' For results 1, 0, 1 across three tasks, the second task sets 0, and the
                        ' third reverts 1 back to 0, so "not deleted" is shown. Results 1, 1, 1
                        ' end in 1. The first task is never overridden, even though earlierState
                        ' starts at -5.
                        If counterEditedCollection > 0 AndAlso earlierState <> 1 Then oneState = earlierState
                    Next counterEditedCollection

                Case Else

                    ' Single mode follows the same rule as document deletion. Unsaved entries are
                    ' only removed from the collection, and stored ones go through UpdateDelete.
                    If TaskEdited.TAEnclosers.TAEnclosersCollection.Item(frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey).IsNew Then

                        Select Case TaskEdited.TAEnclosers.TAEnclosersCollection.Remove(frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey)
                            Case True
                                oneState = 1
                            Case False
                                oneState = 0
                        End Select

                    Else

                        ' The collection entry is removed only when UpdateDelete returned 1. On
                        ' any other result the row stays and the grids are not rebuilt.
                        oneState = TaskEdited.TAEnclosers.TAEnclosersCollection.Item(frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey).UpdateDelete(False, "") ' Return 0 if not updated / 1 if updated
                        If oneState = 1 Then TaskEdited.TAEnclosers.TAEnclosersCollection.Remove(frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey)

                    End If
            End Select

            ' The same codes as for documents. A result outside the four cases shows no message.
            Select Case oneState

                Case -3
                    ' if failure
                    DevExpress.XtraEditors.XtraMessageBox.Show("Enclosure not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case -4 ' if connection error
                    DevExpress.XtraEditors.XtraMessageBox.Show("Connection error.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Case 0
                    DevExpress.XtraEditors.XtraMessageBox.Show("Enclosure not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Case 1
                    ' if success
                    DevExpress.XtraEditors.XtraMessageBox.Show("Enclosure deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)


                    ' On success the key for the current mode is cleared before the rebuild, so no
                    ' enclosure row stays selected.
                    Select Case flagEditSerie

                        Case True

                            ' Delete select key
                            frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey = ""
                            ' In serie mode the cleared key is then replaced with the first
                            ' remaining enclosure's stamp during the rebuild, so that row becomes
                            ' selected.
                            procRefreshData(True, True)
                            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskDocuments").ItemKey)


                        Case Else
                            ' Delete select key
                            frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey = ""
                            procRefreshData(True, True)
                            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" & Vessel.ItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)

                    End Select

            End Select


        Else
            ' This message is shown only when the user answered No, before any task was touched.
            DevExpress.XtraEditors.XtraMessageBox.Show("Enclosure not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
    End Sub


End Class
