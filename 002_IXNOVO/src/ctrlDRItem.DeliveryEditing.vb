' Handles adding, editing and deleting the fuel and oil deliveries, surveys and stoppages that
' belong to the daily report item shown in this control. The add and edit routines first require
' the From and To hour labels to be filled. They then take the parent frmVessel, fill a modal
' dialog's flag fields with vessel stamps, item stamps, report header values and a begin and end
' moment, show the dialog, dispose it and redraw the affected table. The delete routines ask for
' confirmation, call UpdateDelete on the matching child record of the item found in
' DRItemsCollection by DRItemItemStamp, and then redraw. Every routine reassigns the shared
' MyVessel field from ParentForm before use, and any exception is caught and reported only as a
' generic message box.
Imports DevExpress.XtraEditors

Partial Public Class ctrlDRItem
    Inherits System.Windows.Forms.UserControl

#Region "Deliveries"
    ''' <summary>
    ''' Opens the delivery selection dialog for this item, limited to the time window shown in the
    ''' labels, and afterwards redraws the deliveries table from the item's current state in the
    ''' daily report.
    ''' </summary>
    Private Sub procNewDelivery()
        ' Both flags start True, and both hour checks below write to FinalHourCorrect. An empty
        ' From or an empty To label is therefore enough to block the dialog.
        Dim InitialHourCorrect As Boolean = True
        Dim FinalHourCorrect As Boolean = True

        'Initial hour correct
        If lblMAFromUTC.Text.Length = 0 Then
            ' An empty From label clears the same flag the To check uses, so the outer test below
            ' fails and the "hour not set" message is shown.
            FinalHourCorrect = False
        End If

        'Final hour correct
        If lblMAToUTC.Text.Length = 0 Then
            ' Only emptiness is tested here. Text that is present but malformed passes this check
            ' and fails later inside the Try when it is parsed.
            FinalHourCorrect = False
        End If

        ' This gate is the only place the hour labels are checked before parsing. Anything that
        ' gets past it but cannot be parsed ends in the catch message rather than this Else
        ' branch.
        If FinalHourCorrect Then
            ' InitialHourCorrect keeps its True start value, so this comparison succeeds whenever
            ' the outer test has passed.
            If FinalHourCorrect = InitialHourCorrect Then
                Try
                    ' MyVessel is a shared field refreshed on every call. If the control is not
                    ' hosted on a frmVessel, TryCast yields Nothing, the next member access
                    ' throws, and the catch reports that the window can't open.
                    MyVessel = TryCast(Me.ParentForm, frmVessel)
                    ' The dialog receives all its context through flag fields set before
                    ' ShowDialog. It must therefore be fully populated first, because nothing is
                    ' passed to it afterwards.
                    Dim DeliveryWin As New dlgSelectDelivery
                    DeliveryWin.flagVesselItemStamp = MyVessel.Vessel.ItemStamp
                    DeliveryWin.flagDRItemItemStamp = DRItemItemStamp
                    DeliveryWin.flagDRNumber = MyVessel.DailyReport.DRHeader.Number
                    DeliveryWin.flagOVN = MyVessel.DailyReport.DRHeader.OwnerVoyageNumber
                    DeliveryWin.flagCVN = MyVessel.DailyReport.DRHeader.ChartererVoyageNumber
                    DeliveryWin.flagDRType = DRIType
                    DeliveryWin.flagVesselConectionString = MyVessel.Vessel.DatabaseConnectionString
                    Dim MyDate As DateTime

                    ' The window start is the begin date label converted with CDate, plus the hour
                    ' and minute taken from the From label. CDate follows the current culture, so
                    ' the label text must match it.
                    MyDate = CDate(lblMADateBegin.Text)
                    ' Characters 0 and 1 are read as the hour and characters 3 and 4 as the
                    ' minute, so the label is expected in a two-digit "HH?mm" shape. For example,
                    ' "07:45" adds 7 hours and then 45 minutes to the begin date.
                    MyDate = MyDate.AddHours(CDbl(lblMAFromUTC.Text.Substring(0, 2)))
                    ' If the label is shorter than five characters, Substring throws and the catch
                    ' message is shown instead of the dialog.
                    DeliveryWin.flagDateInitial = MyDate.AddMinutes(CDbl(lblMAFromUTC.Text.Substring(3, 2)))

                    ' The window end is built the same way from the end date label and the To
                    ' label. For example, "23:10" gives 23:10 on the end date, which can be a
                    ' later day than the start.
                    MyDate = CDate(lblMADateEnd.Text)
                    MyDate = MyDate.AddHours(CDbl(lblMAToUTC.Text.Substring(0, 2)))
                    DeliveryWin.flagDateFinal = MyDate.AddMinutes(CDbl(lblMAToUTC.Text.Substring(3, 2)))

                    ' ShowDialog blocks until the user closes the dialog, so the dispose and
                    ' refresh below run only after that.
                    DeliveryWin.ShowDialog()
                    ' The dialog is disposed explicitly because a form shown with ShowDialog is
                    ' not disposed when it closes.
                    DeliveryWin.Dispose()
                    ' The table is redrawn whatever the dialog returned, from the item looked up
                    ' again by DRItemItemStamp, so a cancelled dialog simply redraws unchanged
                    ' data.
                    procRefreshTableDeliveries(MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp))
                Catch ex As Exception
                    ' The exception detail is dropped, so a failed parse, a missing parent form or
                    ' a missing item key all show this same text.
                    XtraMessageBox.Show("Can't open delivery window.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Try
            End If
        Else
            ' Shown when either hour label is empty. No dialog is created in this case.
            XtraMessageBox.Show("From(LT) or To(LT) hour not set. Can't open delivery window.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as procNewDelivery but opens the survey selection dialog, passing the same stamps,
    ''' header values and time window.
    ''' </summary>
    Private Sub procNewSurvey()
        Dim InitialHourCorrect As Boolean = True
        Dim FinalHourCorrect As Boolean = True

        'Initial hour correct
        If lblMAFromUTC.Text.Length = 0 Then
            FinalHourCorrect = False
        End If

        'Final hour correct
        If lblMAToUTC.Text.Length = 0 Then
            FinalHourCorrect = False
        End If

        If FinalHourCorrect Then
            If FinalHourCorrect = InitialHourCorrect Then
                Try
                    MyVessel = TryCast(Me.ParentForm, frmVessel)
                    ' The survey selection dialog takes the same flag set as the delivery one, and
                    ' the local keeps the delivery-style name.
                    Dim DeliveryWin As New dlgSelectSurvey
                    DeliveryWin.flagVesselItemStamp = MyVessel.Vessel.ItemStamp
                    DeliveryWin.flagDRItemItemStamp = DRItemItemStamp
                    DeliveryWin.flagDRNumber = MyVessel.DailyReport.DRHeader.Number
                    DeliveryWin.flagOVN = MyVessel.DailyReport.DRHeader.OwnerVoyageNumber
                    DeliveryWin.flagCVN = MyVessel.DailyReport.DRHeader.ChartererVoyageNumber
                    DeliveryWin.flagDRType = DRIType
                    DeliveryWin.flagVesselConectionString = MyVessel.Vessel.DatabaseConnectionString
                    Dim MyDate As DateTime

                    MyDate = CDate(lblMADateBegin.Text)
                    MyDate = MyDate.AddHours(CDbl(lblMAFromUTC.Text.Substring(0, 2)))
                    DeliveryWin.flagDateInitial = MyDate.AddMinutes(CDbl(lblMAFromUTC.Text.Substring(3, 2)))

                    MyDate = CDate(lblMADateEnd.Text)
                    MyDate = MyDate.AddHours(CDbl(lblMAToUTC.Text.Substring(0, 2)))
                    DeliveryWin.flagDateFinal = MyDate.AddMinutes(CDbl(lblMAToUTC.Text.Substring(3, 2)))

                    DeliveryWin.ShowDialog()
                    DeliveryWin.Dispose()
                    ' Surveys are redrawn through the deliveries table refresh, the same call the
                    ' survey edit and delete routines use.
                    procRefreshTableDeliveries(MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp))
                Catch ex As Exception
                    ' As with deliveries, every failure inside the Try block lands here with no
                    ' further detail.
                    XtraMessageBox.Show("Can't open survey window.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Try
            End If
        Else
            XtraMessageBox.Show("From(LT) or To(LT) hour not set. Can't open survey window.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
#End Region

#Region "Deliveries - Stoppage"
    ''' <summary>
    ''' Opens the stoppage dialog in "New" mode for this item. The hour labels only gate the call,
    ''' while the stoppage moment itself comes from the item stored in the daily report.
    ''' </summary>
    Private Sub procNewStoppage()
        Dim InitialHourCorrect As Boolean = True
        Dim FinalHourCorrect As Boolean = True

        'Initial hour correct
        If lblMAFromUTC.Text.Length = 0 Then
            FinalHourCorrect = False
        End If

        'Final hour correct
        If lblMAToUTC.Text.Length = 0 Then
            FinalHourCorrect = False
        End If

        If FinalHourCorrect Then
            If FinalHourCorrect = InitialHourCorrect Then
                Try
                    MyVessel = TryCast(Me.ParentForm, frmVessel)
                    ' flagOpenFrom and flagOpenMode are plain strings the dialog reads, so their
                    ' exact spelling must match what it compares against.
                    Dim ItemWin As New dlgDRStoppageNewEdit
                    ItemWin.flagOpenFrom = "DRItem"
                    ItemWin.flagOpenMode = "New"
                    ItemWin.flagDRItemItemStamp = DRItemItemStamp
                    ' The item is looked up by DRItemItemStamp again for each value. A missing key
                    ' throws on the first lookup and ends in the catch message.
                    ItemWin.flagDRItemHourBegin = MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp).HourBegin
                    ItemWin.flagDRItemHourEnd = MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp).HourEnd
                    ItemWin.flagVesselItemStamp = MyVessel.Vessel.ItemStamp
                    Dim MyDate As DateTime
                    ' The default stoppage moment is the item's DateEnd plus its stored HourEnd
                    ' text, not the To label. For example, an HourEnd of "18:30" adds 18 hours and
                    ' 30 minutes to DateEnd.
                    MyDate = MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp).DateEnd
                    ' HourEnd is parsed with the same two-digit positions as the labels, so a
                    ' stored value shorter than five characters throws here.
                    MyDate = MyDate.AddHours(CDbl(MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp).HourEnd.Substring(0, 2)))
                    ItemWin.flagDRStoppageDateTime = MyDate.AddMinutes(CDbl(MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp).HourEnd.Substring(3, 2)))
                    ItemWin.flagOVN = MyVessel.DailyReport.DRHeader.OwnerVoyageNumber
                    ItemWin.flagCVN = MyVessel.DailyReport.DRHeader.ChartererVoyageNumber
                    ItemWin.flagPortName = MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp).PortName
                    ItemWin.flagDRNumber = MyVessel.DailyReport.DRHeader.Number
                    ItemWin.ShowDialog()
                    ItemWin.Dispose()
                    ' Only the stoppages table is redrawn after this dialog, and that happens
                    ' regardless of how the dialog was closed.
                    procRefreshTableStoppages(MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp))
                Catch ex As Exception
                    XtraMessageBox.Show("Can't open stoppage window.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Try
            End If
        Else
            XtraMessageBox.Show("From(LT) or To(LT) hour not set. Can't open stoppage window.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
#End Region

#Region "Edit UnEdit Delete"
    ''' <summary>
    ''' Opens the fuel delivery dialog in "Edit" mode for the delivery whose stamp is given, passing
    ''' the same label-based time window as the add routines.
    ''' </summary>
    Private Sub procEditFuelDelivery(ByVal DeliveryItemStamp As String)
        Dim InitialHourCorrect As Boolean = True
        Dim FinalHourCorrect As Boolean = True

        'Initial hour correct
        If lblMAFromUTC.Text.Length = 0 Then
            FinalHourCorrect = False
        End If

        'Final hour correct
        If lblMAToUTC.Text.Length = 0 Then
            FinalHourCorrect = False
        End If

        If FinalHourCorrect Then
            If FinalHourCorrect = InitialHourCorrect Then
                Try
                    MyVessel = TryCast(Me.ParentForm, frmVessel)
                    Dim DeliveryWin As New dlgFuelDeliveryNewEdit
                    ' The delivery stamp tells the dialog which existing record to load. The item
                    ' stamp is not passed, so the record is identified by this stamp alone.
                    DeliveryWin.flagDeliveryItemStamp = DeliveryItemStamp
                    DeliveryWin.flagVesselItemStamp = MyVessel.Vessel.ItemStamp
                    DeliveryWin.flagOVN = MyVessel.DailyReport.DRHeader.OwnerVoyageNumber
                    DeliveryWin.flagCVN = MyVessel.DailyReport.DRHeader.ChartererVoyageNumber
                    ' With "Edit" the dialog works on the existing record named by
                    ' flagDeliveryItemStamp rather than creating one.
                    DeliveryWin.flagOpenMode = "Edit"

                    Dim MyDate As DateTime
                    MyDate = CDate(lblMADateBegin.Text)
                    MyDate = MyDate.AddHours(CDbl(lblMAFromUTC.Text.Substring(0, 2)))
                    DeliveryWin.flagDateInitial = MyDate.AddMinutes(CDbl(lblMAFromUTC.Text.Substring(3, 2)))
                    MyDate = CDate(lblMADateEnd.Text)
                    MyDate = MyDate.AddHours(CDbl(lblMAToUTC.Text.Substring(0, 2)))
                    DeliveryWin.flagDateFinal = MyDate.AddMinutes(CDbl(lblMAToUTC.Text.Substring(3, 2)))

                    DeliveryWin.ShowDialog()
                    DeliveryWin.Dispose()
                    ' The redraw uses this control's own DRItemItemStamp, not the delivery stamp,
                    ' because the table lists every delivery of the item.
                    procRefreshTableDeliveries(MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp))
                Catch ex As Exception
                    XtraMessageBox.Show("Can't open delivery windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Try
            End If
        Else
            XtraMessageBox.Show("From(LT) or To(LT) hour not set. Can't open delivery window.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Oil delivery counterpart of procEditFuelDelivery. Its dialog is given only the stamps, the
    ''' mode and the time window, with no voyage numbers.
    ''' </summary>
    Private Sub procEditOilDelivery(ByVal DeliveryItemStamp As String)
        Dim InitialHourCorrect As Boolean = True
        Dim FinalHourCorrect As Boolean = True

        'Initial hour correct
        If lblMAFromUTC.Text.Length = 0 Then
            FinalHourCorrect = False
        End If

        'Final hour correct
        If lblMAToUTC.Text.Length = 0 Then
            FinalHourCorrect = False
        End If

        If FinalHourCorrect Then
            If FinalHourCorrect = InitialHourCorrect Then
                Try
                    MyVessel = TryCast(Me.ParentForm, frmVessel)
                    Dim DeliveryWin As New dlgOilDeliveryNewEdit
                    ' The delivery stamp selects the oil delivery record to edit inside the
                    ' dialog.
                    DeliveryWin.flagDeliveryItemStamp = DeliveryItemStamp
                    DeliveryWin.flagVesselItemStamp = MyVessel.Vessel.ItemStamp
                    DeliveryWin.flagOpenMode = "Edit"

                    Dim MyDate As DateTime
                    MyDate = CDate(lblMADateBegin.Text)
                    MyDate = MyDate.AddHours(CDbl(lblMAFromUTC.Text.Substring(0, 2)))
                    DeliveryWin.flagDateInitial = MyDate.AddMinutes(CDbl(lblMAFromUTC.Text.Substring(3, 2)))
                    MyDate = CDate(lblMADateEnd.Text)
                    MyDate = MyDate.AddHours(CDbl(lblMAToUTC.Text.Substring(0, 2)))
                    DeliveryWin.flagDateFinal = MyDate.AddMinutes(CDbl(lblMAToUTC.Text.Substring(3, 2)))

                    DeliveryWin.ShowDialog()
                    DeliveryWin.Dispose()
                    procRefreshTableDeliveries(MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp))
                Catch ex As Exception
                    XtraMessageBox.Show("Can't open delivery windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Try
            End If
        Else
            XtraMessageBox.Show("From(LT) or To(LT) hour not set. Can't open delivery window.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Opens the fuel survey dialog in "Edit" mode for the given survey stamp. Unlike the delivery
    ''' edit, it also sets flagOpenFrom to "DRItem".
    ''' </summary>
    Private Sub procEditFuelSurvey(ByVal SurveyItemStamp As String)
        Dim InitialHourCorrect As Boolean = True
        Dim FinalHourCorrect As Boolean = True

        'Initial hour correct
        If lblMAFromUTC.Text.Length = 0 Then
            FinalHourCorrect = False
        End If

        'Final hour correct
        If lblMAToUTC.Text.Length = 0 Then
            FinalHourCorrect = False
        End If

        If FinalHourCorrect Then
            If FinalHourCorrect = InitialHourCorrect Then
                Try
                    MyVessel = TryCast(Me.ParentForm, frmVessel)
                    Dim SurveyWin As New dlgFuelSurveyNewEdit
                    SurveyWin.flagSurveyItemStamp = SurveyItemStamp
                    SurveyWin.flagVesselItemStamp = MyVessel.Vessel.ItemStamp
                    SurveyWin.flagOVN = MyVessel.DailyReport.DRHeader.OwnerVoyageNumber
                    SurveyWin.flagCVN = MyVessel.DailyReport.DRHeader.ChartererVoyageNumber
                    SurveyWin.flagOpenMode = "Edit"
                    ' flagOpenFrom is a plain string read by the dialog and must match the value
                    ' it expects for calls made from an item.
                    SurveyWin.flagOpenFrom = "DRItem"

                    Dim MyDate As DateTime
                    MyDate = CDate(lblMADateBegin.Text)
                    MyDate = MyDate.AddHours(CDbl(lblMAFromUTC.Text.Substring(0, 2)))
                    SurveyWin.flagDateInitial = MyDate.AddMinutes(CDbl(lblMAFromUTC.Text.Substring(3, 2)))
                    MyDate = CDate(lblMADateEnd.Text)
                    MyDate = MyDate.AddHours(CDbl(lblMAToUTC.Text.Substring(0, 2)))
                    SurveyWin.flagDateFinal = MyDate.AddMinutes(CDbl(lblMAToUTC.Text.Substring(3, 2)))

                    SurveyWin.ShowDialog()
                    SurveyWin.Dispose()
                    ' The survey is redrawn through the deliveries table refresh, as in
                    ' procNewSurvey.
                    procRefreshTableDeliveries(MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp))
                Catch ex As Exception
                    XtraMessageBox.Show("Can't open survey windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Try
            End If
        Else
            XtraMessageBox.Show("From(LT) or To(LT) hour not set. Can't open survey window.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Oil survey counterpart of procEditFuelSurvey, with the same flags, time window and refresh
    ''' path.
    ''' </summary>
    Private Sub procEditOilSurvey(ByVal SurveyItemStamp As String)
        Dim InitialHourCorrect As Boolean = True
        Dim FinalHourCorrect As Boolean = True

        'Initial hour correct
        If lblMAFromUTC.Text.Length = 0 Then
            FinalHourCorrect = False
        End If

        'Final hour correct
        If lblMAToUTC.Text.Length = 0 Then
            FinalHourCorrect = False
        End If

        If FinalHourCorrect Then
            If FinalHourCorrect = InitialHourCorrect Then
                Try
                    MyVessel = TryCast(Me.ParentForm, frmVessel)
                    Dim SurveyWin As New dlgOilSurveyNewEdit
                    SurveyWin.flagSurveyItemStamp = SurveyItemStamp
                    SurveyWin.flagVesselItemStamp = MyVessel.Vessel.ItemStamp
                    SurveyWin.flagOVN = MyVessel.DailyReport.DRHeader.OwnerVoyageNumber
                    SurveyWin.flagCVN = MyVessel.DailyReport.DRHeader.ChartererVoyageNumber
                    SurveyWin.flagOpenMode = "Edit"
                    SurveyWin.flagOpenFrom = "DRItem"

                    Dim MyDate As DateTime
                    MyDate = CDate(lblMADateBegin.Text)
                    MyDate = MyDate.AddHours(CDbl(lblMAFromUTC.Text.Substring(0, 2)))
                    SurveyWin.flagDateInitial = MyDate.AddMinutes(CDbl(lblMAFromUTC.Text.Substring(3, 2)))
                    MyDate = CDate(lblMADateEnd.Text)
                    MyDate = MyDate.AddHours(CDbl(lblMAToUTC.Text.Substring(0, 2)))
                    SurveyWin.flagDateFinal = MyDate.AddMinutes(CDbl(lblMAToUTC.Text.Substring(3, 2)))

                    SurveyWin.ShowDialog()
                    SurveyWin.Dispose()
                    ' Redraws the same deliveries table used for fuel surveys and for both kinds
                    ' of delivery.
                    procRefreshTableDeliveries(MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp))
                Catch ex As Exception
                    XtraMessageBox.Show("Can't open survey windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Try
            End If
        Else
            XtraMessageBox.Show("From(LT) or To(LT) hour not set. Can't open survey window.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Same as procNewStoppage but in "Edit" mode, with the chosen stoppage's stamp added so the
    ''' dialog loads the existing record.
    ''' </summary>
    Private Sub procEditStoppage(ByVal StoppageItemStamp As String)
        Dim InitialHourCorrect As Boolean = True
        Dim FinalHourCorrect As Boolean = True

        'Initial hour correct
        If lblMAFromUTC.Text.Length = 0 Then
            FinalHourCorrect = False
        End If

        'Final hour correct
        If lblMAToUTC.Text.Length = 0 Then
            FinalHourCorrect = False
        End If

        If FinalHourCorrect Then
            If FinalHourCorrect = InitialHourCorrect Then
                Try
                    MyVessel = TryCast(Me.ParentForm, frmVessel)
                    Dim ItemWin As New dlgDRStoppageNewEdit
                    ItemWin.flagOpenFrom = "DRItem"
                    ItemWin.flagOpenMode = "Edit"
                    ItemWin.flagDRItemItemStamp = DRItemItemStamp
                    ItemWin.flagDRItemHourBegin = MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp).HourBegin
                    ItemWin.flagDRItemHourEnd = MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp).HourEnd
                    ' This is the only flag that differs from the New path apart from the mode,
                    ' and it names the stoppage to load.
                    ItemWin.flagDRStoppageItemStamp = StoppageItemStamp
                    ItemWin.flagVesselItemStamp = MyVessel.Vessel.ItemStamp
                    Dim MyDate As DateTime
                    ' The stoppage moment is still derived from the item's DateEnd and HourEnd,
                    ' not from the stoppage being edited. For example, an HourEnd of "06:05" gives
                    ' 06:05 on DateEnd.
                    MyDate = MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp).DateEnd
                    MyDate = MyDate.AddHours(CDbl(MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp).HourEnd.Substring(0, 2)))
                    ItemWin.flagDRStoppageDateTime = MyDate.AddMinutes(CDbl(MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp).HourEnd.Substring(3, 2)))
                    ItemWin.flagOVN = MyVessel.DailyReport.DRHeader.OwnerVoyageNumber
                    ItemWin.flagCVN = MyVessel.DailyReport.DRHeader.ChartererVoyageNumber
                    ItemWin.flagPortName = MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp).PortName
                    ItemWin.flagDRNumber = MyVessel.DailyReport.DRHeader.Number
                    ItemWin.ShowDialog()
                    ItemWin.Dispose()
                    procRefreshTableStoppages(MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp))
                Catch ex As Exception
                    XtraMessageBox.Show("Can't open stoppage windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Try
            End If
        Else
            XtraMessageBox.Show("From(LT) or To(LT) hour not set. Can't open stoppage window.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation, marks the chosen fuel delivery through UpdateDelete, writes a
    ''' change-log entry naming the fuel, then redraws the table and confirms.
    ''' </summary>
    Private Sub procDeleteFuelDelivery(ByVal DeliveryItemStamp As String)
        Try
            MyVessel = TryCast(Me.ParentForm, frmVessel)
            ' Nothing is changed unless the user answers Yes. Any other answer leaves the routine
            ' without a message.
            If XtraMessageBox.Show("Delete selected fuel delivery?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' The delivery is found by scanning the dictionary's Values for a matching
                ' ItemStamp. If none matches, First throws InvalidOperationException and the catch
                ' message is shown before any change is made.
                MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp).FuelsDeliveries.FuelsDeliveries.Values.First(Function(d) d.ItemStamp = DeliveryItemStamp).UpdateDelete(False, "")
                ' The fuel name is read by a second First search after UpdateDelete has run. The
                ' entry must still be in Values at this point, otherwise this throws and the catch
                ' message appears even though UpdateDelete already ran.
                procLogInChangeDRItem(DRItemItemStamp, "Fuel delivery - fuel " + MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp).FuelsDeliveries.FuelsDeliveries.Values.First(Function(d) d.ItemStamp = DeliveryItemStamp).FuelName + " deleted", "-", "-", "1")
                ' Redrawing after the log entry means the table reflects the record state that
                ' UpdateDelete left behind.
                procRefreshTableDeliveries(MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp))
                XtraMessageBox.Show("Fuel delivery deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' Covers a missing parent form, a missing item key, no matching delivery and any
            ' failure inside UpdateDelete or the logging call.
            XtraMessageBox.Show("Can't delete fuel delivery.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Oil delivery version of procDeleteFuelDelivery, using OilsDeliveries and logging the oil
    ''' name.
    ''' </summary>
    Private Sub procDeleteOilDelivery(ByVal DeliveryItemStamp As String)
        Try
            MyVessel = TryCast(Me.ParentForm, frmVessel)
            If XtraMessageBox.Show("Delete selected oil delivery?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Matching is by ItemStamp over Values, so a stamp that is not present throws and
                ' is reported through the catch message.
                MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp).OilsDeliveries.OilsDeliveries.Values.First(Function(d) d.ItemStamp = DeliveryItemStamp).UpdateDelete(False, "")
                procLogInChangeDRItem(DRItemItemStamp, "Oil delivery - oil " + MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp).OilsDeliveries.OilsDeliveries.Values.First(Function(d) d.ItemStamp = DeliveryItemStamp).OilName + " deleted", "-", "-", "1")
                procRefreshTableDeliveries(MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp))
                XtraMessageBox.Show("Oil delivery deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Can't delete oil delivery.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Fuel survey version of the delete flow, working on FuelsSurveys and logging the fuel name.
    ''' </summary>
    Private Sub procDeleteFuelSurvey(ByVal SurveyItemStamp As String)
        Try
            MyVessel = TryCast(Me.ParentForm, frmVessel)
            If XtraMessageBox.Show("Delete selected fuel survey?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp).FuelsSurveys.FuelsSurveys.Values.First(Function(s) s.ItemStamp = SurveyItemStamp).UpdateDelete(False, "")
                procLogInChangeDRItem(DRItemItemStamp, "Fuel survey - fuel " + MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp).FuelsSurveys.FuelsSurveys.Values.First(Function(s) s.ItemStamp = SurveyItemStamp).FuelName + " deleted", "-", "-", "1")
                ' Survey deletions redraw the deliveries table, the same refresh used by the
                ' survey add and edit routines.
                procRefreshTableDeliveries(MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp))
                XtraMessageBox.Show("Fuel survey deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Can't delete fuel survey.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Oil survey version of the delete flow, working on OilsSurveys and logging the oil name.
    ''' </summary>
    Private Sub procDeleteOilSurvey(ByVal SurveyItemStamp As String)
        Try
            MyVessel = TryCast(Me.ParentForm, frmVessel)
            If XtraMessageBox.Show("Delete selected oil survey?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' As in the other deletes, the name for the log is fetched by a second search
                ' after UpdateDelete, so the record must still be findable then.
                MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp).OilsSurveys.OilsSurveys.Values.First(Function(s) s.ItemStamp = SurveyItemStamp).UpdateDelete(False, "")
                procLogInChangeDRItem(DRItemItemStamp, "Oil survey - oil " + MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp).OilsSurveys.OilsSurveys.Values.First(Function(s) s.ItemStamp = SurveyItemStamp).OilName + " deleted", "-", "-", "1")
                procRefreshTableDeliveries(MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp))
                XtraMessageBox.Show("Oil survey deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Can't delete oil survey.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a stoppage after confirmation. It looks the stoppage up directly by key instead of
    ''' scanning values, and writes no change-log entry.
    ''' </summary>
    Private Sub procDeleteStoppage(ByVal StoppageItemStamp As String)
        Try
            MyVessel = TryCast(Me.ParentForm, frmVessel)
            If XtraMessageBox.Show("Delete selected stoppage?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' DRStoppages is indexed by the stamp itself, so an unknown stamp throws on lookup
                ' and the catch message is shown before UpdateDelete runs.
                MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp).Stoppages.DRStoppages(StoppageItemStamp).UpdateDelete(False, "")
                ' Only the stoppages table is redrawn, matching the refresh used by the stoppage
                ' add and edit routines.
                procRefreshTableStoppages(MyVessel.DailyReport.DRItems.DRItemsCollection(DRItemItemStamp))
                XtraMessageBox.Show("Stoppage deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Can't delete stoppage.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

#End Region

End Class
