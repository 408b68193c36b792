' Hosts one alert from the main window's event list as a card, with a title, a description link
' and action buttons, all driven by the event's EventName text. The constructor chooses which
' buttons are visible or enabled and which header image to show; the click handlers use the same
' names to choose between a printable report, a manager window opened on the event's item, or an
' edit dialog. Every handler first reloads the shared Vessel field by the event's IMO number,
' because window keys such as "DOMAN" & Vessel.ItemStamp are built from it. Windows are opened
' through frmZALVINIA.ZALVINIA.ManageFrame and its Frames table, which keep open-window counts and
' the selected grid keys used for remote selection.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit.Model
Imports DevExpress.XtraReports.UI
''' <summary>
''' Card control for a single clsInfoPanelEvent; the owning form reads IsWaitingOverdue and calls
''' SetIsOverdue to restyle the card by age.
''' </summary>
Public Class ctrlEventControl
    ''' <summary>
    ''' Set only by SetIsOverdue; False until that method has run at least once.
    ''' </summary>
    Public IsWaitingOverdue As Boolean = False
    ''' <summary>
    ''' The New instance here is replaced in the constructor by the event passed in, so every
    ''' handler works on the caller's object.
    ''' </summary>
    Public InfoPanelEvent As New clsInfoPanelEvent
    ''' <summary>
    ''' One vessel object shared by all handlers; each handler reloads it by IMO number, so after
    ''' any click it holds the vessel of this card's event.
    ''' </summary>
    Private Vessel As New clsVessel(New clsVesselPathCollection)

    ''' <summary>
    ''' The event must already be filled in, because its name, title and description are read right
    ''' away to set up the card.
    ''' </summary>
    Sub New(ByVal relInfoPanelEvent As clsInfoPanelEvent)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        InfoPanelEvent = relInfoPanelEvent
        ' The header shows EventName, the label shows EventTitle and the link shows
        ' EventDescription; the link text is also what the user clicks to open details.
        With InfoPanelEvent
            gboxEventHeader.Text = .EventName
            lblNumberTitle.Text = .EventTitle
            hyplinkEventDescription.Text = .EventDescription

            'define settings of control in order to type of events
            Select Case .EventName
                ' Each case sets the same three controls plus a header image index, so any
                ' EventName not listed here keeps the designer's settings. Only the two "to
                ' approve" events show the approve check box, and only "New document" and "New
                ' document version" enable the cancel button.
                Case "Requisition order to approve"
                    chkApproveEventSource.Visible = True
                    cbtEditEventSource.Enabled = True
                    cbtCancelEvent.Enabled = False
                    Me.gboxEventHeader.CaptionImageOptions.ImageIndex = 9
                Case "Work order to approve"
                    chkApproveEventSource.Visible = True
                    cbtEditEventSource.Enabled = True
                    cbtCancelEvent.Enabled = False
                    Me.gboxEventHeader.CaptionImageOptions.ImageIndex = 9
                Case "New document"
                    chkApproveEventSource.Visible = False
                    cbtEditEventSource.Enabled = False
                    cbtCancelEvent.Enabled = True
                    Me.gboxEventHeader.CaptionImageOptions.ImageIndex = 5
                Case "New document version"
                    chkApproveEventSource.Visible = False
                    cbtEditEventSource.Enabled = False
                    cbtCancelEvent.Enabled = True
                    Me.gboxEventHeader.CaptionImageOptions.ImageIndex = 5
                Case "Task to report"
                    chkApproveEventSource.Visible = False
                    cbtEditEventSource.Enabled = False
                    cbtCancelEvent.Enabled = False
                    Me.gboxEventHeader.CaptionImageOptions.ImageIndex = 13
                    ' This is the only case that also recolours the card body.
                    tabpanEventBase.BackColor = Color.LightYellow
                Case "Document to renew"
                    chkApproveEventSource.Visible = False
                    cbtEditEventSource.Enabled = False
                    cbtCancelEvent.Enabled = False
                    Me.gboxEventHeader.CaptionImageOptions.ImageIndex = 5
                Case "Job to report"
                    chkApproveEventSource.Visible = False
                    cbtEditEventSource.Enabled = True
                    cbtCancelEvent.Enabled = False
                    Me.gboxEventHeader.CaptionImageOptions.ImageIndex = 3
                Case "Report to confirm"
                    chkApproveEventSource.Visible = False
                    cbtEditEventSource.Enabled = True
                    cbtCancelEvent.Enabled = False
                    Me.gboxEventHeader.CaptionImageOptions.ImageIndex = 4
                Case "Transfer to complete"
                    chkApproveEventSource.Visible = False
                    cbtEditEventSource.Enabled = True
                    cbtCancelEvent.Enabled = False
                    Me.gboxEventHeader.CaptionImageOptions.ImageIndex = 14
                ' These two names have empty branches in every Select in this class, so their
                ' cards keep the designer defaults and clicks on them do nothing.
                Case "New requisition order"
                Case "New work order"
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Clicking the description opens a different view for each event type: a report preview for
    ''' the approval events, a manager window focused on the item for document and task events, or a
    ''' read-only dialog for job, report and transfer events.
    ''' </summary>
    Private Sub hyplinkEventDescription_Click(sender As Object, e As EventArgs) Handles hyplinkEventDescription.Click
        'description opens details report

        With InfoPanelEvent
            Select Case .EventName
                Case "Requisition order to approve"
                    ' The header object is loaded by the event's item stamp for the vessel just
                    ' loaded, so the vessel must be loaded before the header is built.
                    Vessel.LoadByIMONumber(.VesselIMONo)
                    Dim MyROH As New clsRORequisitionOrderHeader(Vessel, .EventItemStamp, True, False)
                    Dim repX As New repRequisitionOrderPrintout(MyROH, Vessel, frmZALVINIA.ZALVINIA.StatusSystem)
                    ' CreateDocument builds the report pages before ReportPrintTool shows them in
                    ' the ribbon preview window.
                    repX.CreateDocument()
                    Dim Printer As New ReportPrintTool(repX)
                    Printer.ShowRibbonPreview()

                Case "Work order to approve"
                    Vessel.LoadByIMONumber(.VesselIMONo)
                    Dim MyWOH As New clsWOWorkOrderHeader(Vessel, .EventItemStamp, True, False)
                    ' Unlike the header, the work order item is built from EventTitle rather than
                    ' from the item stamp.
                    Dim MyWOI As New clsWOWorkOrderItem(.EventTitle, Vessel, False)


                    Dim repX As New repWorkOrderPrintout(MyWOH, MyWOI, Vessel, frmZALVINIA.ZALVINIA.StatusSystem)
                    repX.CreateDocument()
                    Dim Printer As New ReportPrintTool(repX)
                    Printer.ShowRibbonPreview()

                Case "New document"
                    Vessel.LoadByIMONumber(.VesselIMONo)
                    ' ManageFrame returns the flag that decides below whether a new documents
                    ' manager is created or an open one is reused; the frame key carries the
                    ' vessel's ItemStamp, so each vessel has its own document manager slot.
                    Dim flgIsOpen As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "DOMAN" & Vessel.ItemStamp, 1, "View")
                    ' When this is the only instance and it has no selected keys yet, a
                    ' "dbgDocuments" key is seeded so the later Item("dbgDocuments") lookups find
                    ' an entry; if the frame already has keys, they are left as they are.
                    If frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
                        frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Add("dbgDocuments", New clsItemSelectedKey("dbgDocuments", .EventItemStamp, False))
                    End If

                    ' True means a fresh documents manager form is built as an MDI child; False
                    ' falls through to finding the already open manager by its window caption.
                    If flgIsOpen = True Then
                        ' The previous cursor is saved so it can be restored after the form is
                        ' loaded and the document selected.
                        Dim formerCursor As Cursor = Cursor.Current
                        Cursor.Current = Cursors.WaitCursor
                        Dim formDocumentsManager As New frmDocumentsManager With {.MdiParent = frmZALVINIA, .Text = InfoPanelEvent.VesselName & " - document's manager"}
                        ' The new form's own Vessel is loaded separately from this control's
                        ' Vessel, using the same IMO number.
                        formDocumentsManager.Vessel.LoadByIMONumber(.VesselIMONo)
                        formDocumentsManager.flagOpenFrom = "AlertControl"
                        formDocumentsManager.Show()
                        formDocumentsManager.Select()
                        ' Both flags are set before SelectDocument and SetUpButtons run, and
                        ' flagLoadingData is cleared only after focus moves to the grid, so the
                        ' form sees the selection as a remote load while it happens.
                        formDocumentsManager.flagLoadingData = True
                        formDocumentsManager.flagIsRemoteSelect = True
                        ' The frame's stored key is set to the event item first, and then that
                        ' same stored value is passed on, so the frame table and the form agree on
                        ' the selected document.
                        frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Item("dbgDocuments").ItemKey = .EventItemStamp
                        formDocumentsManager.SelectDocument(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Item("dbgDocuments").ItemKey)
                        formDocumentsManager.SetUpButtons(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Item("dbgDocuments").ItemKey)
                        formDocumentsManager.advgridvMainView.Focus()
                        formDocumentsManager.flagLoadingData = False
                        Cursor.Current = formerCursor
                    Else
                        ' The match is on caption text, which must equal the one set when the form
                        ' was created (vessel name plus " - document's manager"); if no open form
                        ' has that caption, nothing is selected and the event is not marked as
                        ' read.
                        For i As Integer = 0 To Application.OpenForms.Count - 1
                            If Application.OpenForms(i).Text = .VesselName & " - document's manager" Then
                                DirectCast(Application.OpenForms(i), frmDocumentsManager).Select()
                                DirectCast(Application.OpenForms(i), frmDocumentsManager).flagLoadingData = True
                                DirectCast(Application.OpenForms(i), frmDocumentsManager).flagIsRemoteSelect = True
                                frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Item("dbgDocuments").ItemKey = .EventItemStamp
                                DirectCast(Application.OpenForms(i), frmDocumentsManager).SelectDocument(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Item("dbgDocuments").ItemKey)
                                DirectCast(Application.OpenForms(i), frmDocumentsManager).SetUpButtons(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Item("dbgDocuments").ItemKey)
                                DirectCast(Application.OpenForms(i), frmDocumentsManager).advgridvMainView.Focus()
                                DirectCast(Application.OpenForms(i), frmDocumentsManager).flagLoadingData = False
                                ' Called inside the loop, so the event is marked read once for
                                ' each matching open form.
                                .MarkAsReaded(frmZALVINIA.ZALVINIA.User.FirstName, frmZALVINIA.ZALVINIA.User.LastName, frmZALVINIA.ZALVINIA.User.UserSignature)
                            End If
                        Next
                    End If

                ' Same flow as "New document": open or reuse this vessel's documents manager and
                ' select the event's item.
                Case "New document version"
                    Vessel.LoadByIMONumber(.VesselIMONo)
                    Dim flgIsOpen As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "DOMAN" & Vessel.ItemStamp, 1, "View")
                    If frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
                        frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Add("dbgDocuments", New clsItemSelectedKey("dbgDocuments", .EventItemStamp, False))
                    End If

                    If flgIsOpen = True Then
                        Dim formerCursor As Cursor = Cursor.Current
                        Cursor.Current = Cursors.WaitCursor
                        Dim formDocumentsManager As New frmDocumentsManager With {.MdiParent = frmZALVINIA, .Text = InfoPanelEvent.VesselName & " - document's manager"}
                        formDocumentsManager.Vessel.LoadByIMONumber(.VesselIMONo)
                        formDocumentsManager.flagOpenFrom = "AlertControl"
                        formDocumentsManager.Show()
                        formDocumentsManager.Select()
                        formDocumentsManager.flagLoadingData = True
                        formDocumentsManager.flagIsRemoteSelect = True
                        frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Item("dbgDocuments").ItemKey = .EventItemStamp
                        formDocumentsManager.SelectDocument(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Item("dbgDocuments").ItemKey)
                        formDocumentsManager.SetUpButtons(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Item("dbgDocuments").ItemKey)
                        formDocumentsManager.advgridvMainView.Focus()
                        formDocumentsManager.flagLoadingData = False
                        Cursor.Current = formerCursor
                    Else
                        For i As Integer = 0 To Application.OpenForms.Count - 1
                            If Application.OpenForms(i).Text = .VesselName & " - document's manager" Then
                                DirectCast(Application.OpenForms(i), frmDocumentsManager).Select()
                                DirectCast(Application.OpenForms(i), frmDocumentsManager).flagLoadingData = True
                                DirectCast(Application.OpenForms(i), frmDocumentsManager).flagIsRemoteSelect = True
                                frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Item("dbgDocuments").ItemKey = .EventItemStamp
                                DirectCast(Application.OpenForms(i), frmDocumentsManager).SelectDocument(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Item("dbgDocuments").ItemKey)
                                DirectCast(Application.OpenForms(i), frmDocumentsManager).SetUpButtons(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Item("dbgDocuments").ItemKey)
                                DirectCast(Application.OpenForms(i), frmDocumentsManager).advgridvMainView.Focus()
                                DirectCast(Application.OpenForms(i), frmDocumentsManager).flagLoadingData = False
                                .MarkAsReaded(frmZALVINIA.ZALVINIA.User.FirstName, frmZALVINIA.ZALVINIA.User.LastName, frmZALVINIA.ZALVINIA.User.UserSignature)
                            End If
                        Next
                    End If
                ' The vessel is loaded here, but the tasks manager frame key does not depend on
                ' it, so one "TasksManager" frame serves all vessels.
                Case "Task to report"
                    Vessel.LoadByIMONumber(.VesselIMONo)
                    ' The seeded key is "dbgTasks", and the selection goes through
                    ' RemoteSelectItemGrid instead of SelectDocument.
                    Dim flgIsOpen As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "TasksManager", 1, "View")
                    If frmZALVINIA.ZALVINIA.Frames("TasksManager").OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys.Count = 0 Then
                        frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys.Add("dbgTasks", New clsItemSelectedKey("dbgTasks", .EventItemStamp, False))
                    End If

                    If flgIsOpen = True Then
                        Dim formerCursor As Cursor = Cursor.Current
                        Cursor.Current = Cursors.WaitCursor
                        ' The caption "All vessels - tasks manager" is set here and is also what
                        ' the Else branch searches for, so the two strings must stay equal.
                        Dim formTasksManager As New frmTasksManager With {.MdiParent = frmZALVINIA, .Text = "All vessels - tasks manager", .flagOpenFrom = "AlertControl"}
                        formTasksManager.Show()
                        ' Here flagLoadingData is set before Select, while in the documents flow
                        ' it is set after Select.
                        formTasksManager.flagLoadingData = True
                        formTasksManager.Select()

                        formTasksManager.flagIsRemoteSelect = True
                        frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys.Item("dbgTasks").ItemKey = .EventItemStamp
                        formTasksManager.RemoteSelectItemGrid(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys.Item("dbgTasks").ItemKey)
                        formTasksManager.advgridvMainView.Focus()
                        formTasksManager.flagLoadingData = False
                        Cursor.Current = formerCursor
                    Else

                        ' Reuses the open tasks manager found by caption and selects the event's
                        ' task in its grid.
                        For i As Integer = 0 To Application.OpenForms.Count - 1
                            If Application.OpenForms(i).Text = "All vessels - tasks manager" Then
                                DirectCast(Application.OpenForms(i), frmTasksManager).Select()
                                DirectCast(Application.OpenForms(i), frmTasksManager).flagLoadingData = True
                                DirectCast(Application.OpenForms(i), frmTasksManager).flagIsRemoteSelect = True
                                frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys.Item("dbgTasks").ItemKey = .EventItemStamp
                                DirectCast(Application.OpenForms(i), frmTasksManager).RemoteSelectItemGrid(frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys.Item("dbgTasks").ItemKey)
                                DirectCast(Application.OpenForms(i), frmTasksManager).advgridvMainView.Focus()
                                DirectCast(Application.OpenForms(i), frmTasksManager).flagLoadingData = False
                                .MarkAsReaded(frmZALVINIA.ZALVINIA.User.FirstName, frmZALVINIA.ZALVINIA.User.LastName, frmZALVINIA.ZALVINIA.User.UserSignature)
                            End If
                        Next
                    End If

                ' Same documents manager flow as "New document", keyed on this vessel's "DOMAN"
                ' frame.
                Case "Document to renew"
                    Vessel.LoadByIMONumber(.VesselIMONo)
                    Dim flgIsOpen As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "DOMAN" & Vessel.ItemStamp, 1, "View")
                    If frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
                        frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Add("dbgDocuments", New clsItemSelectedKey("dbgDocuments", .EventItemStamp, False))
                    End If

                    If flgIsOpen = True Then
                        Dim formerCursor As Cursor = Cursor.Current
                        Cursor.Current = Cursors.WaitCursor
                        Dim formDocumentsManager As New frmDocumentsManager With {.MdiParent = frmZALVINIA, .Text = InfoPanelEvent.VesselName & " - document's manager"}
                        formDocumentsManager.Vessel.LoadByIMONumber(.VesselIMONo)
                        formDocumentsManager.flagOpenFrom = "AlertControl"
                        formDocumentsManager.Show()
                        formDocumentsManager.Select()
                        formDocumentsManager.flagLoadingData = True
                        formDocumentsManager.flagIsRemoteSelect = True
                        frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Item("dbgDocuments").ItemKey = .EventItemStamp
                        formDocumentsManager.SelectDocument(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Item("dbgDocuments").ItemKey)
                        formDocumentsManager.SetUpButtons(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Item("dbgDocuments").ItemKey)
                        formDocumentsManager.advgridvMainView.Focus()
                        formDocumentsManager.flagLoadingData = False
                        Cursor.Current = formerCursor
                    Else
                        For i As Integer = 0 To Application.OpenForms.Count - 1
                            If Application.OpenForms(i).Text = .VesselName & " - document's manager" Then
                                DirectCast(Application.OpenForms(i), frmDocumentsManager).Select()
                                DirectCast(Application.OpenForms(i), frmDocumentsManager).flagLoadingData = True
                                DirectCast(Application.OpenForms(i), frmDocumentsManager).flagIsRemoteSelect = True
                                frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Item("dbgDocuments").ItemKey = .EventItemStamp
                                DirectCast(Application.OpenForms(i), frmDocumentsManager).SelectDocument(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Item("dbgDocuments").ItemKey)
                                DirectCast(Application.OpenForms(i), frmDocumentsManager).SetUpButtons(frmZALVINIA.ZALVINIA.Frames("DOMAN" & Vessel.ItemStamp).ItemSelectedKeys.Item("dbgDocuments").ItemKey)
                                DirectCast(Application.OpenForms(i), frmDocumentsManager).advgridvMainView.Focus()
                                DirectCast(Application.OpenForms(i), frmDocumentsManager).flagLoadingData = False
                                .MarkAsReaded(frmZALVINIA.ZALVINIA.User.FirstName, frmZALVINIA.ZALVINIA.User.LastName, frmZALVINIA.ZALVINIA.User.UserSignature)
                            End If
                        Next
                    End If
                ' Opens the job in a dialog in "View" mode; here ManageFrame is called with 2
                ' where the edit button passes 1 for the same "JOBDLG" key.
                Case "Job to report"
                    Vessel.LoadByIMONumber(.VesselIMONo)
                    ' A False result means no new window may be opened, and the user is told so
                    ' instead.
                    If frmZALVINIA.ZALVINIA.ManageFrame("Open", "JOBDLG" & Vessel.ItemStamp, 2, "View") = True Then
                        Dim MyJ As New clsMAJob(.EventItemStamp, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True)
                        With New dlgJobNewEdit(MyJ, Vessel, "View", "AlertControl")
                            .Show(frmZALVINIA)
                        End With
                        ' The event is marked read only after the dialog has been shown.
                        .MarkAsReaded(frmZALVINIA.ZALVINIA.User.FirstName, frmZALVINIA.ZALVINIA.User.LastName, frmZALVINIA.ZALVINIA.User.UserSignature)
                    Else 'If custom frame is abandoned 
                        XtraMessageBox.Show("Can't open more windows.", "Alert control", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                ' The log report item is created empty for the vessel and then loaded by the
                ' event's item stamp before the view dialog gets it.
                Case "Report to confirm"
                    Vessel.LoadByIMONumber(.VesselIMONo)
                    If frmZALVINIA.ZALVINIA.ManageFrame("Open", "JREPDLG" & Vessel.ItemStamp, 2, "View") = True Then
                        Dim MyJ As New clsMALogReportItem(Vessel)
                        MyJ.LoadByItemStamp(.EventItemStamp)
                        With New dlgJobReportNewEdit(MyJ, Vessel, "View", "AlertControl")
                            .Show(frmZALVINIA)
                        End With
                        .MarkAsReaded(frmZALVINIA.ZALVINIA.User.FirstName, frmZALVINIA.ZALVINIA.User.LastName, frmZALVINIA.ZALVINIA.User.UserSignature)
                    Else 'If custom frame is abandoned 
                        XtraMessageBox.Show("Can't open more windows.", "Alert control", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                ' Opens the transfer in a view dialog; the clsMATransfer constructor takes the
                ' vessels connection string first and the database connection string second, the
                ' reverse of clsMAJob.
                Case "Transfer to complete"
                    Vessel.LoadByIMONumber(.VesselIMONo)
                    If frmZALVINIA.ZALVINIA.ManageFrame("Open", "TRANDLG" & Vessel.ItemStamp, 1, "View") = True Then
                        Dim MyT As New clsMATransfer(.EventItemStamp, Vessel.VesselsConnectionString, Vessel.DatabaseConnectionString)
                        With New dlgTransferPARTNewEdit(MyT, Vessel, "View", "AlertControl")
                            .Show(frmZALVINIA)
                        End With
                    Else 'If custom frame is abandoned 
                        XtraMessageBox.Show("Can't open more windows.", "Alert control", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Case "New requisition order"
                Case "New work order"
            End Select
        End With

    End Sub
    ''' <summary>
    ''' Opens the event's source item in "Edit" mode; the constructor enables this button only for
    ''' the approval, job, report and transfer events.
    ''' </summary>
    Private Sub cbtEditEventSource_Click(sender As Object, e As EventArgs) Handles cbtEditEventSource.Click
        With InfoPanelEvent
            Select Case .EventName
                Case "Requisition order to approve"
                    Vessel.LoadByIMONumber(.VesselIMONo)
                    ' The flag is stored first because the seeding check below must run whatever
                    ' ManageFrame returned.
                    Dim flgIsOpen As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "RODLG" & Vessel.ItemStamp, 1, "Edit")
                    ' On the first instance with no keys, a "gridROItems" key with an empty item
                    ' key is seeded for the requisition dialog.
                    If frmZALVINIA.ZALVINIA.Frames("RODLG" & Vessel.ItemStamp).OpenedInstances = 1 AndAlso _
                        frmZALVINIA.ZALVINIA.Frames("RODLG" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
                        frmZALVINIA.ZALVINIA.Frames("RODLG" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridROItems", New clsItemSelectedKey("gridROItems", "", False))
                    End If

                    If flgIsOpen = True Then
                        Dim MyROH As New clsRORequisitionOrderHeader(Vessel, .EventItemStamp, True, False)
                        ' The order is marked read in the vessel's DBSystem and for the current
                        ' user before the editor opens, so this happens even if the dialog is
                        ' closed without changes.
                        MyROH.SetAsReaded(Vessel.DBSystem)
                        MyROH.SetAsReadedTechnicalManager(frmZALVINIA.ZALVINIA.User.FirstName, frmZALVINIA.ZALVINIA.User.LastName)
                        ' The dialog is modeless with the main form as its owner, so this handler
                        ' returns right after Show.
                        With New dlgRequisitionOrderNewEdit(MyROH, Vessel, "Edit", "AlertControl")
                            .Owner = frmZALVINIA
                            .Show()
                        End With
                    Else 'If custom frame is abandoned 
                        XtraMessageBox.Show("Can't open more windows.", "Alert control", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                Case "Work order to approve"
                    Vessel.LoadByIMONumber(.VesselIMONo)
                    If frmZALVINIA.ZALVINIA.ManageFrame("Open", "WODLG" & Vessel.ItemStamp, 1, "Edit") = True Then
                        Dim MyWOH As New clsWOWorkOrderHeader(Vessel, .EventItemStamp, True, False)
                        MyWOH.SetAsReaded(Vessel.DBSystem)
                        MyWOH.SetAsReadedTechnicalManager(frmZALVINIA.ZALVINIA.User.FirstName, frmZALVINIA.ZALVINIA.User.LastName)
                        With New dlgWorkOrderNewEdit(MyWOH, Vessel, "Edit", "AlertControl")
                            .Owner = frmZALVINIA
                            .Show()
                        End With
                    Else 'If custom frame is abandoned 
                        XtraMessageBox.Show("Can't open more windows.", "Alert control", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                ' Document and task events have empty branches here, matching the disabled edit
                ' button set for them in the constructor.
                Case "New document"
                Case "New document version"
                Case "Task to report"
                Case "Document to renew"
                Case "Job to report"
                    Vessel.LoadByIMONumber(.VesselIMONo)
                    ' Same "JOBDLG" key as the view path, but in "Edit" mode with 1 passed to
                    ' ManageFrame.
                    If frmZALVINIA.ZALVINIA.ManageFrame("Open", "JOBDLG" & Vessel.ItemStamp, 1, "Edit") = True Then
                        Dim MyJ As New clsMAJob(.EventItemStamp, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True)
                        With New dlgJobNewEdit(MyJ, Vessel, "Edit", "AlertControl")
                            .Show(frmZALVINIA)
                        End With
                        .MarkAsReaded(frmZALVINIA.ZALVINIA.User.FirstName, frmZALVINIA.ZALVINIA.User.LastName, frmZALVINIA.ZALVINIA.User.UserSignature)
                    Else 'If custom frame is abandoned 
                        XtraMessageBox.Show("Can't open more windows.", "Alert control", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Case "Report to confirm"
                    Vessel.LoadByIMONumber(.VesselIMONo)
                    ' The report is loaded by item stamp, as in the view path, and shown in "Edit"
                    ' mode.
                    If frmZALVINIA.ZALVINIA.ManageFrame("Open", "JREPDLG" & Vessel.ItemStamp, 1, "Edit") = True Then
                        Dim MyJ As New clsMALogReportItem(Vessel)
                        MyJ.LoadByItemStamp(.EventItemStamp)
                        With New dlgJobReportNewEdit(MyJ, Vessel, "Edit", "AlertControl")
                            .Show(frmZALVINIA)
                        End With
                        .MarkAsReaded(frmZALVINIA.ZALVINIA.User.FirstName, frmZALVINIA.ZALVINIA.User.LastName, frmZALVINIA.ZALVINIA.User.UserSignature)
                    Else 'If custom frame is abandoned 
                        XtraMessageBox.Show("Can't open more windows.", "Alert control", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                Case "Transfer to complete"
                    Vessel.LoadByIMONumber(.VesselIMONo)
                    ' Edit mode of the transfer dialog; this branch does not call MarkAsReaded.
                    If frmZALVINIA.ZALVINIA.ManageFrame("Open", "TRANDLG" & Vessel.ItemStamp, 1, "Edit") = True Then
                        Dim MyT As New clsMATransfer(.EventItemStamp, Vessel.VesselsConnectionString, Vessel.DatabaseConnectionString)
                        With New dlgTransferPARTNewEdit(MyT, Vessel, "Edit", "AlertControl")
                            .Show(frmZALVINIA)
                        End With
                    Else 'If custom frame is abandoned 
                        XtraMessageBox.Show("Can't open more windows.", "Alert control", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Case "New requisition order"
                Case "New work order"
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Marks the event read for the current user and then has the main form run ShowEvents(False).
    ''' </summary>
    Private Sub cbtCancelEvent_Click(sender As Object, e As EventArgs) Handles cbtCancelEvent.Click
        InfoPanelEvent.MarkAsReaded(frmZALVINIA.ZALVINIA.User.FirstName, frmZALVINIA.ZALVINIA.User.LastName, frmZALVINIA.ZALVINIA.User.UserSignature)
        frmZALVINIA.ShowEvents(False)
    End Sub

    ''' <summary>
    ''' Runs on every change of Checked, and SetApproved is called whatever the new state is.
    ''' </summary>
    Private Sub chkApproveEventSource_CheckedChanged(sender As Object, e As EventArgs) Handles chkApproveEventSource.CheckedChanged
        Select Case InfoPanelEvent.EventName
            Case "Requisition order to approve"
                Vessel.LoadByIMONumber(InfoPanelEvent.VesselIMONo)
                Dim MyhROH As New clsRORequisitionOrderHeader(Vessel, InfoPanelEvent.EventItemStamp, True, False)
                ' The approval is recorded with the current user's signature on the requisition
                ' header loaded by the event's item stamp.
                MyhROH.SetApproved(frmZALVINIA.ZALVINIA.User.UserSignature)

            Case "Work order to approve"
                Vessel.LoadByIMONumber(InfoPanelEvent.VesselIMONo)
                Dim MyWOH As New clsWOWorkOrderHeader(Vessel, InfoPanelEvent.EventItemStamp, True, False)
                MyWOH.SetApproved(frmZALVINIA.ZALVINIA.User.UserSignature)
        End Select

        ' After the first check the box is disabled, so the user cannot uncheck it and set off
        ' another SetApproved call.
        If chkApproveEventSource.Checked = True Then
            chkApproveEventSource.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' The preview window gets the side list as a 2D string array with one column per event and
    ''' five rows per column.
    ''' </summary>
    Private Sub cbtPrintEvents_Click(sender As Object, e As EventArgs) Handles cbtPrintEvents.Click
        'printing list with all events for specific vessel, if exists active order's events for printing

        Vessel.LoadByIMONumber(InfoPanelEvent.VesselIMONo)
        ' The frame key is the vessel's IMO number plus "AlertControl", so only one print preview
        ' per vessel is allowed by this key.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", Vessel.VesselIMONo & "AlertControl", 1, "View") = True Then
            Dim formPrintPreview As New frmPrintPreview With {.flgCaller = "AlertControl", .flgVesselItemStamp = Vessel.ItemStamp}
            'get information from panel
            If frmZALVINIA.EventsSideList.Count <> 0 Then
                ' The bounds (4, n-1) give rows 0 to 4 and one column per event; with 3 events the
                ' array is 5 by 3. If the list is empty, the array is not assigned and the loop
                ' below does not run.
                formPrintPreview.PrintInfoPanelEvents = New String(4, frmZALVINIA.EventsSideList.Count - 1) {}
            End If

            ' Every entry of frmZALVINIA.EventsSideList is copied, whatever its vessel, not just the
            ' events of the loaded vessel.
            For i As Integer = 0 To frmZALVINIA.EventsSideList.Count - 1
                ' Row 0 gets a fixed value and rows 1 to 4 get vessel name, event name, short date
                ' of TimeStamp and description.
                formPrintPreview.PrintInfoPanelEvents(0, i) = "8"
                formPrintPreview.PrintInfoPanelEvents(1, i) = frmZALVINIA.EventsSideList(i).VesselName
                formPrintPreview.PrintInfoPanelEvents(2, i) = frmZALVINIA.EventsSideList(i).EventName
                formPrintPreview.PrintInfoPanelEvents(3, i) = frmZALVINIA.EventsSideList(i).TimeStamp.ToShortDateString()
                formPrintPreview.PrintInfoPanelEvents(4, i) = frmZALVINIA.EventsSideList(i).EventDescription
            Next
            ' Shown modally, so this handler waits until the preview is closed.
            formPrintPreview.ShowDialog()
        Else 'If custom frame is abandoned 
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Handles the custom buttons on the card header; only the button at VisibleIndex 0 does
    ''' anything, and it opens or reuses the "Events" manager and selects this event in it.
    ''' </summary>
    Private Sub gboxEventHeader_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxEventHeader.CustomButtonClick
        Select Case e.Button.Properties.VisibleIndex
            Case 0
                ' The seeding below runs whatever the result is, and it uses the event's
                ' ItemStamp, while both branches then overwrite the key with EventItemStamp.
                Dim flgIsOpen As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "EventsManager", 1, "View")
                If frmZALVINIA.ZALVINIA.Frames("EventsManager").OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("EventsManager").ItemSelectedKeys.Count = 0 Then
                    frmZALVINIA.ZALVINIA.Frames("EventsManager").ItemSelectedKeys.Add("dbgEvents", New clsItemSelectedKey("dbgEvents", InfoPanelEvent.ItemStamp, False))
                End If

                If flgIsOpen = True Then
                    ' The selected key is set before the form is created, so the new form can read
                    ' it when RemoteSelectEvent is called below.
                    frmZALVINIA.ZALVINIA.Frames("EventsManager").ItemSelectedKeys.Item("dbgEvents").ItemKey = InfoPanelEvent.EventItemStamp
                    ' The first two characters of the user's login are passed on; a login shorter
                    ' than two characters makes Substring throw.
                    With New frmEventsManager(frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2), frmZALVINIA.ZALVINIA.User.UserSignature, "AlertControl") With {.MdiParent = frmZALVINIA, .Text = "Events"}
                        .Show()
                    End With
                    ' After Show, the loop finds every form with the caption "Events", the new one
                    ' included, and applies the remote selection to each.
                    For i As Integer = 0 To Application.OpenForms.Count - 1
                        If Application.OpenForms(i).Text = "Events" Then
                            DirectCast(Application.OpenForms(i), frmEventsManager).Select()
                            DirectCast(Application.OpenForms(i), frmEventsManager).RemoteSelectEvent(frmZALVINIA.ZALVINIA.Frames("EventsManager").ItemSelectedKeys.Item("dbgEvents").ItemKey)
                            DirectCast(Application.OpenForms(i), frmEventsManager).SetUpButtons()
                            DirectCast(Application.OpenForms(i), frmEventsManager).advgridvMainView.Focus()
                        End If
                    Next
                Else
                    ' This branch skips creating a form and only reselects the event in the
                    ' already open "Events" windows.
                    frmZALVINIA.ZALVINIA.Frames("EventsManager").ItemSelectedKeys.Item("dbgEvents").ItemKey = InfoPanelEvent.EventItemStamp
                    For x As Integer = 0 To Application.OpenForms.Count - 1
                        If Application.OpenForms(x).Text = "Events" Then
                            DirectCast(Application.OpenForms(x), frmEventsManager).Select()
                            DirectCast(Application.OpenForms(x), frmEventsManager).RemoteSelectEvent(frmZALVINIA.ZALVINIA.Frames("EventsManager").ItemSelectedKeys.Item("dbgEvents").ItemKey)
                            DirectCast(Application.OpenForms(x), frmEventsManager).SetUpButtons()
                            DirectCast(Application.OpenForms(x), frmEventsManager).advgridvMainView.Focus()
                        End If
                    Next
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Flags the card as overdue when the event is older than Minutes and sets the header image to
    ''' match. The caller decides the limit, and each call sets both the flag and the image again.
    ''' </summary>
    Public Sub SetIsOverdue(ByVal Minutes As Integer)
        ' The age is counted in whole minutes from TimeStamp to now, and an age equal to the limit
        ' is not overdue. With a limit of 30, an event 45 minutes old is overdue (image 7), and
        ' one 30 minutes old is not.
        If CInt(DateDiff(DateInterval.Minute, InfoPanelEvent.TimeStamp, Date.Now)) > Minutes Then
            IsWaitingOverdue = True
            Me.gboxEventHeader.CaptionImageOptions.ImageIndex = 7
        Else
            IsWaitingOverdue = False
            ' The not-overdue branch always sets image 9, so it replaces whatever per-type image
            ' the constructor chose.
            Me.gboxEventHeader.CaptionImageOptions.ImageIndex = 9
        End If
    End Sub
End Class
