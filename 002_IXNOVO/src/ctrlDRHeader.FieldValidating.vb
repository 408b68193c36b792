' Validates the daily report header fields and keeps the parent frmVessel's MonitoringDailyReport
' collection in step with each result. Each Validating handler runs a shared validator and then
' reads provErrEntry for that control. An error adds a numbered monitoring item tied to _DRNumber
' and element 0, no error removes it, and after either change GetMonitoringData is called on the
' parent form. For the charterer voyage number and the three crew names, an edited report is also
' compared with DRHeaderLast; a difference adds a second monitoring item and shows a warning, and
' a match deletes that item. Other handlers mirror text boxes into labels, call
' procSetUncompleted, open voyage views, filter keys and swap the fuel and oil panel heights.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.BandedGrid.ViewInfo
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraEditors.Drawing
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Partial Public Class ctrlDRHeader
    Inherits System.Windows.Forms.UserControl


#Region " Event handling "

    ''' <summary>
    ''' Runs in three stages: the empty check (monitoring 1103), then, only for an edited report, a
    ''' comparison with the previous header's charterer voyage number. Which rule applies depends on
    ''' whether the vessel is a timetable vessel and whether both values are numeric. The monitoring
    ''' number and error provider used depend on that rule.
    ''' </summary>
    Private Sub cmbChartererVoyageNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbChartererVoyageNo.Validating
        Dim cmb As ComboBox = sender
        ' The validator receives e.Cancel. Its outcome is read back below from provErrEntry rather
        ' than from a return value, so the two must stay consistent.
        procValidateCmbNoEmpty(cmb, e.Cancel)

        ' On an empty entry the handler records 1103 and exits early, so no voyage number
        ' comparison runs until the field has a value.
        If provErrEntry.GetError(cmb) <> "" Then
            ' AddIfNewMonitoringItem is used, so repeated failed validations of the same field
            ' should not pile up duplicate 1103 items. GetMonitoringData gets True as its second
            ' argument after an add and False after a remove.
            Dim tmpDRMonitoring As New clsDRMonitoring(1103, _DRNumber, 0, "Kapitan", _DRDatabaseConnectionString)
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(tmpDRMonitoring)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            Exit Sub
        Else
            ' A valid entry withdraws any earlier 1103 item for element 0. This happens on every
            ' pass, whether or not one was raised.
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1103, 0)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
        End If

        ' The comparison with the previous header only runs while the report is being edited.
        If _DRIsEdited Then
            ' With exactly one header in DailyReport.DRHeader there is no comparison at all. Any
            ' other count goes on to read DRHeaderLast.
            If CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Count <> 1 Then
                If CType(Me.ParentForm, frmVessel).Vessel.VesselStatus.IsTimetableVessel Then
                    ' Timetable vessels follow a numeric sequence only when both the new and the
                    ' previous values are numeric. If either is not, the text must stay unchanged
                    ' instead. Or evaluates both IsNumeric calls.
                    If Not IsNumeric(cmb.Text) Or Not IsNumeric(CType(Me.ParentForm, frmVessel).DailyReport.DRHeaderLast.ChartererVoyageNumber) Then
                        ' Plain text comparison, for example previous "A12" and entered "A12"
                        ' matches and goes to the removal branch. Entered "A13" goes on to raise
                        ' 3102.
                        If cmb.Text <> CType(Me.ParentForm, frmVessel).DailyReport.DRHeaderLast.ChartererVoyageNumber Then
                            Dim IsExist As Boolean = False
                            Dim IsSolved As Boolean = False
                            ' Finds the first item with number 3102 on element 0 and stops there.
                            ' IsExist tells whether one was found, and IsSolved copies its
                            ' MonitoringSolved flag.
                            For i As Integer = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                If CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).MonitoringNumber = 3102 And CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).DRElementNumber = 0 Then
                                    IsExist = True
                                    If CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).MonitoringSolved Then
                                        IsSolved = True
                                        Exit For
                                    Else
                                        IsSolved = False
                                        Exit For
                                    End If
                                End If
                            Next
                            ' The warning shows when no item exists yet or when the existing one
                            ' is unsolved. An item already marked solved suppresses it, so the
                            ' user is not warned again about an accepted change.
                            If Not IsSolved Then
                                provInformation.SetError(cmb, "Charterer voyage number changed in unexpected way")
                            Else
                                provInformation.SetError(cmb, "")
                            End If
                            ' A new 3102 item is only created when none exists, so an unsolved
                            ' item keeps its state across repeated validations.
                            If Not IsExist Then                         'If there is no such monitoring in monitoring collection
                                Dim tmpDRMonitoring As New clsDRMonitoring(3102, _DRNumber, 0, "Kapitan", _DRDatabaseConnectionString)
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(tmpDRMonitoring)
                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                            End If
                        Else
                            ' The value matches again, so any 3102 item is withdrawn. If no
                            ' matching item exists the loop does nothing and the provider text is
                            ' left as it was.
                            For i As Integer = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                If CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).MonitoringNumber = 3102 And CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).DRElementNumber = 0 Then
                                    ' Items flagged IsNew are only removed from the collection.
                                    ' Items without the flag first go through UpdateDelete and are
                                    ' then removed, so both the stored record and the cached entry
                                    ' are dropped.
                                    If CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).IsNew Then  'It if in cache
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(3102, 0)
                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                    Else
                                        ' Called before RemoveMonitoringItem while index i still
                                        ' points at this item; removing first would lose the
                                        ' reference.
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).UpdateDelete(False, "")
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(3102, 0)
                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                    End If
                                    ' Exit Sub ends the handler once the one matching item is
                                    ' handled. No further items are looked at.
                                    provInformation.SetError(cmb, "")
                                    Exit Sub
                                End If
                            Next
                        End If
                    Else
                        ' Both values are known to be numeric here. Example: previous "41" and
                        ' entered "42" gives 42 = 41 + 1 and goes to the removal branch, while
                        ' "41" or "45" raises 2108.
                        If CInt(cmb.Text) <> CInt(CType(Me.ParentForm, frmVessel).DailyReport.DRHeaderLast.ChartererVoyageNumber) + 1 Then
                            Dim IsExist As Boolean = False
                            Dim IsSolved As Boolean = False
                            ' Same lookup pattern as for 3102, here for monitoring 2108 on element
                            ' 0: the first match decides IsExist and IsSolved.
                            For i As Integer = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                If CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).MonitoringNumber = 2108 And CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).DRElementNumber = 0 Then
                                    IsExist = True
                                    If CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).MonitoringSolved Then
                                        IsSolved = True
                                        Exit For
                                    Else
                                        IsSolved = False
                                        Exit For
                                    End If
                                End If
                            Next
                            ' This rule reports through provMessage, while the non-numeric
                            ' timetable rule above reports through provInformation.
                            If Not IsSolved Then
                                provMessage.SetError(cmb, "Charterer voyage number - changed improper way")
                            Else
                                provMessage.SetError(cmb, "")
                            End If
                            If Not IsExist Then                         'If there is no such monitoring in monitoring collection
                                Dim tmpDRMonitoring As New clsDRMonitoring(2108, _DRNumber, 0, "Kapitan", _DRDatabaseConnectionString)
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(tmpDRMonitoring)
                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                            End If
                        Else
                            ' The voyage number is back in sequence, so the 2108 item is deleted
                            ' with the same IsNew split as above and the message is cleared.
                            For i As Integer = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                If CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).MonitoringNumber = 2108 And CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).DRElementNumber = 0 Then
                                    If CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).IsNew Then  'It if in cache
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2108, 0)
                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                    Else
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).UpdateDelete(False, "")
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2108, 0)
                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                    End If
                                    provMessage.SetError(cmb, "")
                                    Exit Sub
                                End If
                            Next
                        End If
                    End If
                Else
                    ' Non-timetable vessels must keep the previous charterer voyage number
                    ' unchanged. Any text difference raises 2106.
                    If cmb.Text <> CType(Me.ParentForm, frmVessel).DailyReport.DRHeaderLast.ChartererVoyageNumber Then
                        Dim IsExist As Boolean = False
                        Dim IsSolved As Boolean = False
                        For i As Integer = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                            If CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).MonitoringNumber = 2106 And CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).DRElementNumber = 0 Then
                                IsExist = True
                                If CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).MonitoringSolved Then
                                    IsSolved = True
                                    Exit For
                                Else
                                    IsSolved = False
                                    Exit For
                                End If
                            End If
                        Next
                        ' Shown while 2106 is missing or unsolved. It is cleared once the existing
                        ' item is marked solved.
                        If Not IsSolved Then
                            provMessage.SetError(cmb, "Owner voyage number - changed")
                        Else
                            provMessage.SetError(cmb, "")
                        End If
                        If Not IsExist Then                         'If there is no such monitoring in monitoring collection
                            Dim tmpDRMonitoring As New clsDRMonitoring(2106, _DRNumber, 0, "Kapitan", _DRDatabaseConnectionString)
                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(tmpDRMonitoring)
                            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                        End If
                    Else
                        ' A matching value withdraws 2106. Persisted items are deleted through
                        ' UpdateDelete before they are removed from the collection.
                        For i As Integer = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                            If CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).MonitoringNumber = 2106 And CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).DRElementNumber = 0 Then
                                If CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).IsNew Then  'It if in cache
                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2106, 0)
                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                Else
                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).UpdateDelete(False, "")
                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2106, 0)
                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                End If
                                provMessage.SetError(cmb, "")
                                Exit Sub
                            End If
                        Next
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same three stages as the charterer voyage handler: the empty check records 1107, and in an
    ''' edited report a master name differing from DRHeaderLast.MasterName raises 2102 unless that
    ''' item is solved.
    ''' </summary>
    Private Sub cmbMAName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbMAName.Validating
        Dim cmb As ComboBox = sender
        procValidateCmbNoEmpty(cmb, e.Cancel)

        If provErrEntry.GetError(cmb) <> "" Then
            Dim tmpDRMonitoring As New clsDRMonitoring(1107, _DRNumber, 0, "Kapitan", _DRDatabaseConnectionString)
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(tmpDRMonitoring)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            Exit Sub
        Else
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1107, 0)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
        End If

        If _DRIsEdited Then
            If CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Count <> 1 Then
                ' Exact, case-sensitive string comparison, so a change only in case or spacing
                ' still counts as a different name.
                If cmb.Text <> CType(Me.ParentForm, frmVessel).DailyReport.DRHeaderLast.MasterName Then
                    Dim IsExist As Boolean = False
                    Dim IsSolved As Boolean = False
                    For i As Integer = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                        If CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).MonitoringNumber = 2102 And CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).DRElementNumber = 0 Then
                            IsExist = True
                            If CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).MonitoringSolved Then
                                IsSolved = True
                                Exit For
                            Else
                                IsSolved = False
                                Exit For
                            End If
                        End If
                    Next
                    If Not IsSolved Then
                        provMessage.SetError(cmb, "Master name - changed")
                    Else
                        provMessage.SetError(cmb, "")
                    End If
                    If Not IsExist Then                         'If there is no such monitoring in monitoring collection
                        Dim tmpDRMonitoring As New clsDRMonitoring(2102, _DRNumber, 0, "Kapitan", _DRDatabaseConnectionString)
                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(tmpDRMonitoring)
                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                    End If
                Else
                    ' The name matches the previous header again, so 2102 is deleted and the
                    ' message cleared. With no matching item nothing changes.
                    For i As Integer = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                        If CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).MonitoringNumber = 2102 And CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).DRElementNumber = 0 Then
                            If CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).IsNew Then  'It if in cache
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2102, 0)
                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                            Else
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).UpdateDelete(False, "")
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2102, 0)
                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                            End If
                            provMessage.SetError(cmb, "")
                            Exit Sub
                        End If
                    Next
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Chief engineer name check: 1108 for an empty entry, and 2103 when the name differs from
    ''' DRHeaderLast.CEName in an edited report with other than one header.
    ''' </summary>
    Private Sub cmbCEName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbCEName.Validating
        Dim cmb As ComboBox = sender
        procValidateCmbNoEmpty(cmb, e.Cancel)

        If provErrEntry.GetError(cmb) <> "" Then
            Dim tmpDRMonitoring As New clsDRMonitoring(1108, _DRNumber, 0, "Kapitan", _DRDatabaseConnectionString)
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(tmpDRMonitoring)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            Exit Sub
        Else
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1108, 0)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
        End If

        If _DRIsEdited Then
            If CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Count <> 1 Then
                ' An unsolved or newly created 2103 item keeps the message shown. A solved one
                ' clears it.
                If cmb.Text <> CType(Me.ParentForm, frmVessel).DailyReport.DRHeaderLast.CEName Then
                    Dim IsExist As Boolean = False
                    Dim IsSolved As Boolean = False
                    For i As Integer = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                        If CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).MonitoringNumber = 2103 And CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).DRElementNumber = 0 Then
                            IsExist = True
                            If CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).MonitoringSolved Then
                                IsSolved = True
                                Exit For
                            Else
                                IsSolved = False
                                Exit For
                            End If
                        End If
                    Next
                    If Not IsSolved Then
                        provMessage.SetError(cmb, "Chief Engineer name - changed")
                    Else
                        provMessage.SetError(cmb, "")
                    End If
                    If Not IsExist Then                         'If there is no such monitoring in monitoring collection
                        Dim tmpDRMonitoring As New clsDRMonitoring(2103, _DRNumber, 0, "Kapitan", _DRDatabaseConnectionString)
                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(tmpDRMonitoring)
                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                    End If
                Else
                    For i As Integer = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                        If CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).MonitoringNumber = 2103 And CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).DRElementNumber = 0 Then
                            If CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).IsNew Then  'It if in cache
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2103, 0)
                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                            Else
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).UpdateDelete(False, "")
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2103, 0)
                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                            End If
                            provMessage.SetError(cmb, "")
                            Exit Sub
                        End If
                    Next
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Chief officer name check: 1109 for an empty entry, and 2104 when the name differs from
    ''' DRHeaderLast.COName. Solved and removal handling is the same as for the other names.
    ''' </summary>
    Private Sub cmbCOName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbCOName.Validating
        Dim cmb As ComboBox = sender
        procValidateCmbNoEmpty(cmb, e.Cancel)

        If provErrEntry.GetError(cmb) <> "" Then
            Dim tmpDRMonitoring As New clsDRMonitoring(1109, _DRNumber, 0, "Kapitan", _DRDatabaseConnectionString)
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(tmpDRMonitoring)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            Exit Sub
        Else
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1109, 0)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
        End If

        If _DRIsEdited Then
            If CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Count <> 1 Then
                ' Same exact comparison as the other name fields, against the COName of the last
                ' header.
                If cmb.Text <> CType(Me.ParentForm, frmVessel).DailyReport.DRHeaderLast.COName Then
                    Dim IsExist As Boolean = False
                    Dim IsSolved As Boolean = False
                    For i As Integer = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                        If CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).MonitoringNumber = 2104 And CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).DRElementNumber = 0 Then
                            IsExist = True
                            If CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).MonitoringSolved Then
                                IsSolved = True
                                Exit For
                            Else
                                IsSolved = False
                                Exit For
                            End If
                        End If
                    Next
                    If Not IsSolved Then
                        provMessage.SetError(cmb, "Chief Officer name - changed")
                    Else
                        provMessage.SetError(cmb, "")
                    End If
                    If Not IsExist Then                         'If there is no such monitoring in monitoring collection
                        Dim tmpDRMonitoring As New clsDRMonitoring(2104, _DRNumber, 0, "Kapitan", _DRDatabaseConnectionString)
                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(tmpDRMonitoring)
                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                    End If
                Else
                    For i As Integer = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                        If CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).MonitoringNumber = 2104 And CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).DRElementNumber = 0 Then
                            If CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).IsNew Then  'It if in cache
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2104, 0)
                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                            Else
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport(i).UpdateDelete(False, "")
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2104, 0)
                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                            End If
                            provMessage.SetError(cmb, "")
                            Exit Sub
                        End If
                    Next
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hour check for the start time. Unlike the combo boxes there is no comparison with the
    ''' previous header, only 1105 raised or withdrawn.
    ''' </summary>
    Private Sub txtFromUTC_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFromUTC.Validating
        Dim txt As MaskedTextBox = sender
        procValidateTxtHour(txt, e.Cancel)
        ' An invalid hour adds 1105, and a valid one removes it, so the collection follows the
        ' field's current state on every validation.
        If provErrEntry.GetError(txt) <> "" Then
            Dim tmpDRMonitoring As New clsDRMonitoring(1105, _DRNumber, 0, "Kapitan", _DRDatabaseConnectionString)
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(tmpDRMonitoring)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
        Else
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1105, 0)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the end time, using monitoring 1106.
    ''' </summary>
    Private Sub txtToUTC_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtToUTC.Validating
        Dim txt As MaskedTextBox = sender
        procValidateTxtHour(txt, e.Cancel)
        If provErrEntry.GetError(txt) <> "" Then
            Dim tmpDRMonitoring As New clsDRMonitoring(1106, _DRNumber, 0, "Kapitan", _DRDatabaseConnectionString)
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(tmpDRMonitoring)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
        Else
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1106, 0)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
        End If
    End Sub

    ''' <summary>
    ''' Copies the raw masked text into the label so the label follows each keystroke, and calls
    ''' procSetUncompleted on every change.
    ''' </summary>
    Private Sub txtInitialLat_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInitialLat.TextChanged
        lblInitialLat.Text = txtInitialLat.Text
        procSetUncompleted()
    End Sub

    ''' <summary>
    ''' Latitude format check for the initial position, using monitoring 1110.
    ''' </summary>
    Private Sub txtInitialLat_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtInitialLat.Validating
        Dim txt As MaskedTextBox = sender
        procValidateTxtLatitude(txt, e.Cancel)
        If provErrEntry.GetError(txt) <> "" Then
            Dim tmpDRMonitoring As New clsDRMonitoring(1110, _DRNumber, 0, "Kapitan", _DRDatabaseConnectionString)
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(tmpDRMonitoring)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
        Else
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1110, 0)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
        End If
    End Sub

    ''' <summary>
    ''' A double click copies the initial latitude into the final one. The assignment also raises
    ''' TextChanged when the text differs, which updates lblFinalLat.
    ''' </summary>
    Private Sub txtFinalLat_DoubleClick(sender As Object, e As EventArgs) Handles txtFinalLat.DoubleClick
        txtFinalLat.Text = txtInitialLat.Text
        procSetUncompleted()
    End Sub

    ''' <summary>
    ''' Mirrors the final latitude into its label and calls procSetUncompleted, also when the text
    ''' was set by the double click above.
    ''' </summary>
    Private Sub txtFinalLat_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFinalLat.TextChanged
        lblFinalLat.Text = txtFinalLat.Text
        procSetUncompleted()
    End Sub

    ''' <summary>
    ''' Final latitude uses monitoring 1112, while the initial one uses 1110.
    ''' </summary>
    Private Sub txtFinalLat_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFinalLat.Validating
        Dim txt As MaskedTextBox = sender
        procValidateTxtLatitude(txt, e.Cancel)
        If provErrEntry.GetError(txt) <> "" Then
            Dim tmpDRMonitoring As New clsDRMonitoring(1112, _DRNumber, 0, "Kapitan", _DRDatabaseConnectionString)
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(tmpDRMonitoring)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
        Else
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1112, 0)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the initial longitude into its label and calls procSetUncompleted.
    ''' </summary>
    Private Sub txtInitialLon_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInitialLon.TextChanged
        lblInitialLon.Text = txtInitialLon.Text
        procSetUncompleted()
    End Sub

    ''' <summary>
    ''' Longitude format check for the initial position, using monitoring 1111.
    ''' </summary>
    Private Sub txtInitialLon_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtInitialLon.Validating
        Dim txt As MaskedTextBox = sender
        procValidateTxtLongitude(txt, e.Cancel)
        If provErrEntry.GetError(txt) <> "" Then
            Dim tmpDRMonitoring As New clsDRMonitoring(1111, _DRNumber, 0, "Kapitan", _DRDatabaseConnectionString)
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(tmpDRMonitoring)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
        Else
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1111, 0)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
        End If
    End Sub

    ''' <summary>
    ''' Copies the initial longitude into the final one. procSetUncompleted runs through the
    ''' TextChanged handler when the text actually changes.
    ''' </summary>
    Private Sub txtFinalLon_DoubleClick(sender As Object, e As EventArgs) Handles txtFinalLon.DoubleClick
        txtFinalLon.Text = txtInitialLon.Text
    End Sub

    ''' <summary>
    ''' Mirrors the final longitude into its label and calls procSetUncompleted.
    ''' </summary>
    Private Sub txtFinalLon_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFinalLon.TextChanged
        lblFinalLon.Text = txtFinalLon.Text
        procSetUncompleted()
    End Sub

    ''' <summary>
    ''' Final longitude uses monitoring 1113.
    ''' </summary>
    Private Sub txtFinalLon_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFinalLon.Validating
        Dim txt As MaskedTextBox = sender
        procValidateTxtLongitude(txt, e.Cancel)
        If provErrEntry.GetError(txt) <> "" Then
            Dim tmpDRMonitoring As New clsDRMonitoring(1113, _DRNumber, 0, "Kapitan", _DRDatabaseConnectionString)
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(tmpDRMonitoring)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
        Else
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1113, 0)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the distance text into its label and calls procSetUncompleted.
    ''' </summary>
    Private Sub txtDailyDistance_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDailyDistance.TextChanged
        lblDailyDistance.Text = txtDailyDistance.Text
        procSetUncompleted()
    End Sub

    ''' <summary>
    ''' Two checks in order: the number format (1114), then, only if that passed, a plausibility
    ''' limit (1115).
    ''' </summary>
    Private Sub txtDailyDistance_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDailyDistance.Validating
        Dim txt As TextBox = sender
        procValidateTxtNumber(txt, e.Cancel)
        If provErrEntry.GetError(txt) <> "" Then
            Dim tmpDRMonitoring As New clsDRMonitoring(1114, _DRNumber, 0, "Kapitan", _DRDatabaseConnectionString)
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(tmpDRMonitoring)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
        Else
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1114, 0)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
        End If
        ' Gates the CDbl conversion on provErrEntry having no error for this box, so non-numeric
        ' text never reaches it.
        If provErrEntry.GetError(txt) = "" Then
            ' The limit is a full day at VesselMaxSpeed. Example: a maximum speed of 15 gives 360,
            ' so 400 raises 1115 and 350 withdraws it.
            If CDbl(txt.Text) > CType(Me.ParentForm, frmVessel).Vessel.VesselMaxSpeed * 24 Then
                Dim tmpDRMonitoring As New clsDRMonitoring(1115, _DRNumber, 0, "Kapitan", _DRDatabaseConnectionString)
                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(tmpDRMonitoring)
                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            Else
                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1115, 0)
                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens a read-only voyage view for the owner voyage shown in the label.
    ''' </summary>
    Private Sub lblOwnerVoyageNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblOwnerVoyageNo.Click
        Dim dlg As New dlgVoyageView
        ' The label text is the voyage number to load, and "Owner" selects which number it is
        ' looked up by.
        dlg.VoyageEdited.LoadByNumber(Me.lblOwnerVoyageNo.Text, "Owner", DRDatabaseConnectionString)
        dlg.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' explicitly.
        dlg.Dispose()
    End Sub

    ''' <summary>
    ''' Same as the owner view, but loads the voyage by its charterer number.
    ''' </summary>
    Private Sub lblChartererVoyageNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblChartererVoyageNo.Click
        Dim dlg As New dlgVoyageView
        dlg.VoyageEdited.LoadByNumber(Me.lblChartererVoyageNo.Text, "Charterer", DRDatabaseConnectionString)
        dlg.ShowDialog()
        dlg.Dispose()
    End Sub

    ''' <summary>
    ''' Restricts keyboard input in the distance box. Pasted text bypasses this, which is why the
    ''' Validating handler still checks the number.
    ''' </summary>
    Private Sub txtDailyDistance_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDailyDistance.KeyPress
        ' Control keys such as backspace, digits and punctuation such as '.', ',' and '-' pass
        ' through. Anything else is swallowed by setting Handled.
        If Char.IsControl(e.KeyChar) Or Char.IsDigit(e.KeyChar) Or Char.IsPunctuation(e.KeyChar) Then
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Toggles which of the fuel and oil panels is expanded. One panel is 125 high and the other
    ''' 22, and the oil panel sits directly under the fuel panel.
    ''' </summary>
    Private Sub cbtExpandFuels_Click(sender As Object, e As EventArgs) Handles cbtExpandFuels.Click
        ' Any height other than 125 counts as collapsed, so the first click expands the fuel panel
        ' whatever its starting height.
        If flpanFuels.Height <> 125 Then
            flpanFuels.Height = 125
            flpanOils.Height = 22
            ' The oil panel's Top is set from the fuel panel's Top plus its new height. Example: a
            ' fuel panel at Top 10 expanded to 125 puts the oil panel at 135.
            flpanOils.Top = flpanFuels.Top + 125
            cbtExpandFuels.ImageIndex = 1
            cbtExpandOils.ImageIndex = 0
        Else
            flpanFuels.Height = 22
            flpanOils.Height = 125
            flpanOils.Top = flpanFuels.Top + 22
            cbtExpandFuels.ImageIndex = 0
            cbtExpandOils.ImageIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the fuel toggle, driven by the oil panel's height. Both buttons leave the panels
    ''' in one of the same two layouts.
    ''' </summary>
    Private Sub cbtExpandOils_Click(sender As Object, e As EventArgs) Handles cbtExpandOils.Click
        ' Expanding the oils collapses the fuels to 22 and moves the oil panel up to sit just
        ' below them.
        If flpanOils.Height <> 125 Then
            flpanFuels.Height = 22
            flpanOils.Height = 125
            flpanOils.Top = flpanFuels.Top + 22
            cbtExpandFuels.ImageIndex = 0
            cbtExpandOils.ImageIndex = 1
        Else
            flpanFuels.Height = 125
            flpanOils.Height = 22
            flpanOils.Top = flpanFuels.Top + 125
            cbtExpandFuels.ImageIndex = 1
            cbtExpandOils.ImageIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Keeps the fuel and oil total grids sized to the fuel panel's width. Both follow this one
    ''' panel, not the oil panel.
    ''' </summary>
    Private Sub flpanFuels_Resize(sender As Object, e As EventArgs) Handles flpanFuels.Resize
        ' A fuel panel 300 wide gives both grids a width of 274, 26 less than the panel.
        dbgFuelTotal.Width = flpanFuels.Width - 26
        dbgOilTotal.Width = flpanFuels.Width - 26
    End Sub

#End Region

End Class
