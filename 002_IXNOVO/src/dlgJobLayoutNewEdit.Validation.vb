' Validates the job layout dialog's fields through a shared DevExpress error provider and exports
' the edited layout to a zip file. Change and Validating handlers write error text onto
' provErrEntry for each control, and funValidateControls later reads that text back, refreshing
' each control first by moving focus into it and then onto btnHelp. Handlers skip their work while
' flagLoadingData is set, so filling the form raises no errors. Saving writes the layout, its
' advanced report and the report's trends as a gzip'd binary stream to a .vla file, packs it (plus
' any report file) into the chosen zip through the main form's shared compressor, then deletes the
' .vla. Loading a file into a new layout renumbers it from its type.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Imports System.IO

Partial Public Class dlgJobLayoutNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Regenerates the layout number whenever the type changes: "Automation" and "Megatest" draw it
    ''' from 0–999, every other type from 1000–9999, and the resulting LayoutCodeName is shown in
    ''' txtlblJobLayoutNumber.
    ''' </summary>
    Private Sub cmbJobLayoutType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbJobLayoutType.SelectedIndexChanged
        ' flagLoadingData is set while the form is being filled, so programmatic changes neither
        ' renumber the layout nor flag errors.
        If flagLoadingData = True Then Exit Sub
        Select Case cmbJobLayoutType.Text
            Case "Automation"
                JobLayoutEdited.SetJobLayoutNumberByJobTypeName(cmbJobLayoutType.Text, 0, 999)
            Case "Megatest"
                JobLayoutEdited.SetJobLayoutNumberByJobTypeName(cmbJobLayoutType.Text, 0, 999)
            Case Else
                JobLayoutEdited.SetJobLayoutNumberByJobTypeName(cmbJobLayoutType.Text, 1000, 9999)
        End Select
        txtlblJobLayoutNumber.Text = JobLayoutEdited.LayoutCodeName
        ' "-" is the placeholder entry, and it is flagged here at once instead of waiting for
        ' Validating.
        If cmbJobLayoutType.Text = "-" Then
            provErrEntry.SetError(cmbJobLayoutType, "Improper job type !")
        Else
            provErrEntry.SetError(cmbJobLayoutType, "")
        End If
        ' The APN code error is cleared because the type decides whether the APN code is checked
        ' at all (see funValidateControls).
        provErrEntry.SetError(cmbAPNCode, "")
        procSetUpButtons()
    End Sub

    ''' <summary>
    ''' Keeps PeriodType and the period spin's label in step with the selected period unit.
    ''' </summary>
    Private Sub cmbPeriod_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPeriod.SelectedIndexChanged
        If flagLoadingData = True Then Exit Sub
        If cmbPeriod.Text = "" Then
            provErrEntry.SetError(cmbPeriod, "Empty field not alowed !")
        Else
            provErrEntry.SetError(cmbPeriod, "")
            ' Only the first letter is stored, e.g. "Weeks" gives "W" and "Hours" gives "H"; an
            ' empty selection leaves PeriodType unchanged.
            JobLayoutEdited.PeriodType = cmbPeriod.Text.Substring(0, 1)
        End If
        ' "Hours" and any unrecognised text both get the "(-)" label; for hours,
        ' funValidateControls checks spinPeriodHours instead of this spin.
        Select Case cmbPeriod.Text
            Case "Hours"
                spinPeriodDate.Properties.AdvancedModeOptions.Label = "Period value (-)"
            Case "Days"
                spinPeriodDate.Properties.AdvancedModeOptions.Label = "Period value (days)"
            Case "Weeks"
                spinPeriodDate.Properties.AdvancedModeOptions.Label = "Period value (weeks)"
            Case "Months"
                spinPeriodDate.Properties.AdvancedModeOptions.Label = "Period value (months)"
            Case "Years"
                spinPeriodDate.Properties.AdvancedModeOptions.Label = "Period value (years)"
            Case Else
                spinPeriodDate.Properties.AdvancedModeOptions.Label = "Period value (-)"
        End Select
        procSetUpButtons()
    End Sub

    ''' <summary>
    ''' Only sets or clears the empty-field error; nothing is written to JobLayoutEdited here.
    ''' </summary>
    Private Sub cmbIncharged_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbIncharged.SelectedIndexChanged
        If flagLoadingData = True Then Exit Sub
        If cmbIncharged.Text = "" Then
            provErrEntry.SetError(cmbIncharged, "Empty field not alowed !")
            Exit Sub
        Else
            provErrEntry.SetError(cmbIncharged, "")
        End If
    End Sub

    ''' <summary>
    ''' Reads the error text previously set on the control; non-empty text converts to True through
    ''' its Length, is shown in a message box, and focus returns to the control so the user lands on
    ''' the faulty field.
    ''' </summary>
    Function funIsInvalidField(ValidatedControl As System.Windows.Forms.Control) As Boolean
        If provErrEntry.GetError(ValidatedControl).Length Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The empty-text test and the incoming flag decide whether the empty-field error is set or
    ''' cleared; the result is kept only as error text on provErrEntry, which funIsInvalidField
    ''' reads later.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As TextEdit, ByVal cancel_event As Boolean)

        'Do not allow empty field
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If

        If cancel_event Then
            Me.provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            Me.provErrEntry.SetError(myTextBox, "")
        End If

    End Sub

    ''' <summary>
    ''' Same empty-text rule as procValidateTxtNoEmptyDX, applied to the multi-line description box.
    ''' </summary>
    Private Sub procValidateMemoNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.MemoEdit, ByVal cancel_event As Boolean)

        'Do not allow empty field
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If

        If cancel_event Then
            Me.provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            Me.provErrEntry.SetError(myTextBox, "")
        End If

    End Sub

    ''' <summary>
    ''' Same empty-text rule, applied to combo boxes.
    ''' </summary>
    Private Sub procValidateCmbNoEmptyDX(ByVal myCmb As ComboBoxEdit, ByVal cancel_event As Boolean)

        'Do not allow empty field
        If myCmb.Text.Length = 0 Then
            cancel_event = True
        End If

        If cancel_event Then
            Me.provErrEntry.SetError(myCmb, "Empty field not alowed !")
        Else
            Me.provErrEntry.SetError(myCmb, "")
        End If

    End Sub

    ''' <summary>
    ''' Same empty-text rule, applied to the lookup editor used for the APN code.
    ''' </summary>
    Private Sub procValidateLoopNoEmptyDX(ByVal myCmb As LookUpEdit, ByVal cancel_event As Boolean)

        'Do not allow empty field
        If myCmb.Text.Length = 0 Then
            cancel_event = True
        End If

        If cancel_event Then
            Me.provErrEntry.SetError(myCmb, "Empty field not alowed !")
        Else
            Me.provErrEntry.SetError(myCmb, "")
        End If

    End Sub

    ''' <summary>
    ''' Flags a combo whose text equals Content, e.g. the "-" placeholder of the job type, with
    ''' "Improper selection !".
    ''' </summary>
    Private Sub procValidateCmbNoContentDX(ByVal myCmb As ComboBoxEdit, ByVal Content As String, ByVal cancel_event As Boolean)

        'Do not allow content selection
        If myCmb.Text = Content Then
            cancel_event = True
        End If

        If cancel_event Then
            Me.provErrEntry.SetError(myCmb, "Improper selection !")
        Else
            Me.provErrEntry.SetError(myCmb, "")
        End If

    End Sub

    ''' <summary>
    ''' Flags a spin whose value lies outside its own MinValue..MaxValue; the bounds are read from
    ''' the control, so changing them on the control changes the accepted range.
    ''' </summary>
    Private Sub procValidateSpinInRangeDX(ByVal mySpin As SpinEdit, ByVal cancel_event As Boolean)

        'Do not allow value out of range
        If mySpin.Value < mySpin.Properties.MinValue Or mySpin.Value > mySpin.Properties.MaxValue Then
            cancel_event = True
        End If

        If cancel_event Then
            Me.provErrEntry.SetError(mySpin, "Value out of range !")
        Else
            Me.provErrEntry.SetError(mySpin, "")
        End If

    End Sub

    ''' <summary>
    ''' Checks the fields in a fixed order and stops at the first one with recorded error text,
    ''' returning False after its message box; True means every checked field passed.
    ''' </summary>
    Private Function funValidateControls() As Boolean

        ' Focusing the control and then btnHelp makes the control lose focus, which raises its
        ' Validating event and refreshes its error text before funIsInvalidField reads it; each
        ' check below uses the same pair of calls.
        txtJobLayoutTitle.Focus()
        btnHelp.Focus()
        If funIsInvalidField(txtJobLayoutTitle) Then
            Return False
        End If

        cmbDepartment.Focus()
        btnHelp.Focus()
        If funIsInvalidField(cmbDepartment) Then
            Return False
        End If

        cmbJobLayoutType.Focus()
        btnHelp.Focus()
        If funIsInvalidField(cmbJobLayoutType) Then
            Return False
        End If

        cmbIncharged.Focus()
        btnHelp.Focus()
        If funIsInvalidField(cmbIncharged) Then
            Return False
        End If

        txtDescription.Focus()
        btnHelp.Focus()
        If funIsInvalidField(txtDescription) Then
            Return False
        End If

        cmbPeriod.Focus()
        btnHelp.Focus()
        If funIsInvalidField(cmbPeriod) Then
            Return False
        End If

        ' The APN code is required only when the layout code starts with "A" or "M"; the length
        ' test keeps Substring from failing on an empty code.
        If JobLayoutEdited.LayoutCodeName.Length > 0 AndAlso (JobLayoutEdited.LayoutCodeName.Substring(0, 1) = "A" Or JobLayoutEdited.LayoutCodeName.Substring(0, 1) = "M") Then
            cmbAPNCode.Focus()
            btnHelp.Focus()
            If funIsInvalidField(cmbAPNCode) Then
                Return False
            End If
        End If

        ' An empty period checks no spin; "Hours" checks the hour period and run-hours alert
        ' spins, and any other unit checks the date-based period spin.
        Select Case cmbPeriod.Text
            Case ""
            Case "Hours"
                spinPeriodHours.Focus()
                btnHelp.Focus()
                If funIsInvalidField(spinPeriodHours) Then
                    Return False
                End If

                spinRunHoursAlert.Focus()
                btnHelp.Focus()
                If funIsInvalidField(spinRunHoursAlert) Then
                    Return False
                End If

            Case Else
                spinPeriodDate.Focus()
                btnHelp.Focus()
                If funIsInvalidField(spinPeriodDate) Then
                    Return False
                End If

        End Select

        ' With a due window enabled, funValidateIsDueWindow gets the period unit, the value of the
        ' spin matching that unit (the date spin for an empty unit as well), and the window type
        ' and size, with CInt rounding the spin values; the error recorded on cmbDueWindowType
        ' then decides the check.
        If chkIsDueWindow.Checked Then
            Select Case cmbPeriod.Text
                Case ""
                    funValidateIsDueWindow(cmbPeriod.Text, CInt(spinPeriodDate.Value), cmbDueWindowType.Text, CInt(spinDueWindow.Value))
                Case "Hours"
                    funValidateIsDueWindow(cmbPeriod.Text, CInt(spinPeriodHours.Value), cmbDueWindowType.Text, CInt(spinDueWindow.Value))
                Case Else
                    funValidateIsDueWindow(cmbPeriod.Text, CInt(spinPeriodDate.Value), cmbDueWindowType.Text, CInt(spinDueWindow.Value))
            End Select
            cmbDueWindowType.Focus()
            btnHelp.Focus()
            If funIsInvalidField(cmbDueWindowType) Then
                Return False
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Each Validating handler passes its control to the helper that matches the editor kind.
    ''' </summary>
    Private Sub txtJobLayoutTitle_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtJobLayoutTitle.Validating
        procValidateTxtNoEmptyDX(txtJobLayoutTitle, e.Cancel)
    End Sub

    ''' <summary>
    ''' One handler serves three combos; sender is cast to ComboBoxEdit, so any control added to
    ''' this Handles list must be a ComboBoxEdit.
    ''' </summary>
    Private Sub cmbEmpty_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbDepartment.Validating, cmbIncharged.Validating, cmbPeriod.Validating
        procValidateCmbNoEmptyDX(CType(sender, DevExpress.XtraEditors.ComboBoxEdit), e.Cancel)
    End Sub

    Private Sub cmbJobLayoutType_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbJobLayoutType.Validating
        ' "-" is passed as the forbidden content, matching the placeholder check in
        ' cmbJobLayoutType_SelectedIndexChanged.
        procValidateCmbNoContentDX(CType(cmbJobLayoutType, DevExpress.XtraEditors.ComboBoxEdit), "-", e.Cancel)
    End Sub

    Private Sub cmbAPNCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbAPNCode.Validating
        procValidateLoopNoEmptyDX(cmbAPNCode, e.Cancel)
    End Sub

    Private Sub txtDescription_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDescription.Validating
        procValidateMemoNoEmptyDX(txtDescription, e.Cancel)
    End Sub

    Private Sub spinPeriodDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles spinPeriodDate.Validating
        procValidateSpinInRangeDX(spinPeriodDate, e.Cancel)
    End Sub

    Private Sub spinPeriodHours_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles spinPeriodHours.Validating
        procValidateSpinInRangeDX(spinPeriodHours, e.Cancel)
    End Sub

    Private Sub spinRunHoursAlert_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles spinRunHoursAlert.Validating
        procValidateSpinInRangeDX(spinRunHoursAlert, e.Cancel)
    End Sub

    ''' <summary>
    ''' Re-checks the range on every text change, so a corrected value clears its error before focus
    ''' leaves; the three TextChanged handlers mirror the Validating range check.
    ''' </summary>
    Private Sub spinPeriodDate_TextChanged(sender As Object, e As EventArgs) Handles spinPeriodDate.TextChanged
        If flagLoadingData = True Then Exit Sub
        If spinPeriodDate.Value >= spinPeriodDate.Properties.MinValue And spinPeriodDate.Value <= spinPeriodDate.Properties.MaxValue Then
            provErrEntry.SetError(spinPeriodDate, "")
        Else
            provErrEntry.SetError(spinPeriodDate, "Value out of range!")
        End If
    End Sub

    Private Sub spinPeriodHours_TextChanged(sender As Object, e As EventArgs) Handles spinPeriodHours.TextChanged
        If flagLoadingData = True Then Exit Sub
        If spinPeriodHours.Value >= spinPeriodHours.Properties.MinValue And spinPeriodHours.Value <= spinPeriodHours.Properties.MaxValue Then
            provErrEntry.SetError(spinPeriodHours, "")
        Else
            provErrEntry.SetError(spinPeriodHours, "Value out of range!")
        End If
    End Sub

    Private Sub spinRunHoursAlert_TextChanged(sender As Object, e As EventArgs) Handles spinRunHoursAlert.TextChanged
        If flagLoadingData = True Then Exit Sub
        If spinRunHoursAlert.Value >= spinRunHoursAlert.Properties.MinValue And spinRunHoursAlert.Value <= spinRunHoursAlert.Properties.MaxValue Then
            provErrEntry.SetError(spinRunHoursAlert, "")
        Else
            provErrEntry.SetError(spinRunHoursAlert, "Value out of range!")
        End If
    End Sub

    ''' <summary>
    ''' Opens the linked advanced report read-only in a dialog owned by this form, but only when
    ''' ManageFrame allows another window under the "ADVRDLG" key for this vessel.
    ''' </summary>
    Private Sub cbtViewAdvancedReport_Click(sender As Object, e As EventArgs)

        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "ADVRDLG" & Vessel.ItemStamp, 2, "View") = True Then
            Dim newAdvancedReport As New clsMAAdvancedReport(Vessel.DatabaseConnectionString)
            ' The report is loaded by the layout's AdvancedReportItemStamp.
            newAdvancedReport.LoadByItemStamp(JobLayoutEdited.AdvancedReportItemStamp)
            Dim dialogAdvancedReportNewEdit As New dlgAdvancedReportNewEdit(newAdvancedReport, Vessel, "View", "JobLayoutNewEdit")
            dialogAdvancedReportNewEdit.Show(Me)
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Opens the component log for this layout, passing its ItemStamp.
    ''' </summary>
    Private Sub cbtJobLayoutLog_Click(sender As Object, e As EventArgs) Handles cbtJobLayoutLog.Click
        Dim canOpenFrame As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGCOM" & Vessel.ItemStamp, 1, "View")
        ' When the frame reports one opened instance and no stored selection keys, a "gridLC" key
        ' is seeded; this runs whether or not canOpenFrame allowed the window.
        If frmZALVINIA.ZALVINIA.Frames("LOGCOM" & Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("LOGCOM" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
            frmZALVINIA.ZALVINIA.Frames("LOGCOM" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridLC", New modCls.clsItemSelectedKey("gridLC", "", False))
        End If
        If canOpenFrame Then
            Dim nfrmLogComponents As New frmLogComponents(Vessel, (JobLayoutEdited.ItemStamp))
            nfrmLogComponents.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' The starting folder comes from the owning layouts manager when the dialog was opened from
    ''' there, otherwise the desktop; in that case the CType requires Owner to be a
    ''' frmLayoutsManager.
    ''' </summary>
    Private Sub cbtSaveLayout_Click(sender As Object, e As EventArgs) Handles cbtSaveLayout.Click
        If flagOpenFrom = "JobLayoutsManager" Then
            dlgSaveLayout.InitialDirectory = (CType(Me.Owner, frmLayoutsManager)).LastSaveLoadFolder
        Else
            dlgSaveLayout.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        End If
        ' The suggested file name is the layout title, or "Layout title" when the title is empty.
        If txtJobLayoutTitle.Text <> "" Then
            dlgSaveLayout.FileName = txtJobLayoutTitle.Text
        Else
            dlgSaveLayout.FileName = "Layout title"
        End If
        If dlgSaveLayout.ShowDialog = DialogResult.OK Then
            Dim SaveLayoutFileName As String = dlgSaveLayout.FileName
            If flagOpenFrom = "JobLayoutsManager" Then
                ' Stores the chosen folder on the owner, so the next save or load from the manager
                ' starts there.
                dlgSaveLayout.CustomPlaces.Add(System.IO.Path.GetDirectoryName(dlgSaveLayout.FileName))
                CType(Me.Owner, frmLayoutsManager).LastSaveLoadFolder = dlgSaveLayout.CustomPlaces.Last.Path
            End If
            procSaveLayout(SaveLayoutFileName)
        End If
    End Sub

    ''' <summary>
    ''' Chooses the starting folder the same way as cbtSaveLayout_Click, then loads the picked file.
    ''' </summary>
    Private Sub cbtLoadLayout_Click(sender As Object, e As EventArgs) Handles cbtLoadLayout.Click
        If flagOpenFrom = "JobLayoutsManager" Then
            dlgLoadLayout.InitialDirectory = (CType(Me.Owner, frmLayoutsManager)).LastSaveLoadFolder
        Else
            dlgLoadLayout.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        End If
        If dlgLoadLayout.ShowDialog = DialogResult.OK Then
            Dim LoadLayoutFileName As String = dlgLoadLayout.FileName
            If flagOpenFrom = "JobLayoutsManager" Then
                dlgLoadLayout.CustomPlaces.Add(System.IO.Path.GetDirectoryName(dlgLoadLayout.FileName))
                CType(Me.Owner, frmLayoutsManager).LastSaveLoadFolder = dlgLoadLayout.CustomPlaces.Last.Path
            End If
            procLoadLayout(LoadLayoutFileName)
            ' In "New" mode a loaded layout gets a fresh number from its type, using the same
            ' ranges as cmbJobLayoutType_SelectedIndexChanged, because procSaveLayout stores only
            ' the first letter of the code; "Edit" keeps the existing number.
            Select Case flagOpenMode
                Case "New"
                    Select Case cmbJobLayoutType.Text
                        Case "Automation"
                            JobLayoutEdited.SetJobLayoutNumberByJobTypeName(cmbJobLayoutType.Text, 0, 999)
                        Case "Megatest"
                            JobLayoutEdited.SetJobLayoutNumberByJobTypeName(cmbJobLayoutType.Text, 0, 999)
                        Case Else
                            JobLayoutEdited.SetJobLayoutNumberByJobTypeName(cmbJobLayoutType.Text, 1000, 9999)
                    End Select
                Case "Edit"
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Progress callback handed to zipCompressor.AddFile; it ignores its arguments and returns True
    ''' on every call.
    ''' </summary>
    Private Function zipprogress(ByVal iFileLength As Long, ByVal iSoFar As Long, ByVal pUserData As Object) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Writes the layout to a gzip'd binary .vla file named after LayoutCodeName in the vessel
    ''' folder at index 5, zips it into nPathFileNameZipped, and removes the .vla afterwards.
    ''' </summary>
    Private Sub procSaveLayout(ByVal nPathFileNameZipped As String)

        'Gzip file
        Dim myCryptedFile As System.IO.FileStream = Nothing
        Dim myGzipFile As System.IO.Compression.GZipStream = Nothing

        Dim sFileNameComp As String = Vessel.VesselPaths.VesselPathCollection(5).Path & JobLayoutEdited.LayoutCodeName & ".vla"
        Dim fleLayout As System.IO.FileInfo
        Dim sFilePathZipped As String = nPathFileNameZipped
        Dim AdvancedReportFileName As String = ""

        Dim nBin As System.IO.BinaryWriter = Nothing

        ' An empty target path shows a message and writes nothing.
        If sFilePathZipped <> "" Then

            Try

                ' FileMode.Create overwrites any .vla left from an earlier save of the same code.
                myCryptedFile = New System.IO.FileStream(sFileNameComp, IO.FileMode.Create)
                myGzipFile = New System.IO.Compression.GZipStream(myCryptedFile, System.IO.Compression.CompressionMode.Compress)

                ' BinaryWriter writes each String with a length prefix and each other value in its
                ' own binary form, so the order and types of the fields below are the file format;
                ' a reader must consume them in exactly this order.
                nBin = New System.IO.BinaryWriter(myGzipFile)

                'Save DBVersion
                nBin.Write(Vessel.VesselStatus.DBVersion)
                ' Each section starts with two Chr(135) characters plus a section name and ends
                ' with three Chr(135); the whole stream ends with four.
                nBin.Write(Chr(135) & Chr(135) & "Layout")

                With JobLayoutEdited

                    ' Only the first character of the layout code is saved, not its number.
                    nBin.Write(.LayoutCodeName.Substring(0, 1))
                    nBin.Write(.LayoutTitle)
                    nBin.Write(.Description)
                    nBin.Write(.Department)
                    nBin.Write(.Incharged)
                    nBin.Write(.PeriodType)
                    nBin.Write(.Period)
                    nBin.Write(.RunHoursAlert)
                    nBin.Write(.AdvancedReportItemStamp)
                    nBin.Write(.APNCode)
                    nBin.Write(.IsDueWindow)
                    nBin.Write(.DueWindowType)
                    nBin.Write(.DueWindowValue)
                    nBin.Write(Chr(135) & Chr(135) & Chr(135))

                    ' The advanced report section and its trends are written only when the layout
                    ' links a report; AdvancedReportEdited and TrendsEdited are form fields, so
                    ' this replaces whatever they held.
                    If .AdvancedReportItemStamp <> "" Then

                        AdvancedReportEdited = New clsMAAdvancedReport(.AdvancedReportItemStamp, Vessel.DatabaseConnectionString)
                        AdvancedReportFileName = AdvancedReportEdited.AdvancedReportFile
                        nBin.Write(Chr(135) & Chr(135) & "AdvancedReport")

                        With AdvancedReportEdited

                            nBin.Write(.ItemStamp)
                            nBin.Write(.IsDeleted)
                            nBin.Write(.AdvancedReportTitle)
                            nBin.Write(.AdvancedReportFile)
                            nBin.Write(.AdvancedReportDescription)
                            nBin.Write(.AdvancedReportType)
                            nBin.Write(.AdvancedReportXml)
                            nBin.Write(Chr(135) & Chr(135) & Chr(135))

                            If .HaveTrends Then

                                TrendsEdited = New clsMATrendsList(.ItemStamp, Vessel.DatabaseConnectionString)

                                ' Writes one "Trend" section per trend, in list order.
                                For kkx = 0 To TrendsEdited.Count - 1

                                    With TrendsEdited.Item(kkx)

                                        nBin.Write(Chr(135) & Chr(135) & "Trend")

                                        nBin.Write(.ItemStamp)
                                        nBin.Write(.IsDeleted)
                                        nBin.Write(.AdvancedReportItemStamp)
                                        nBin.Write(.IsInternal)
                                        nBin.Write(.TrendTitle)
                                        nBin.Write(.TrendDescription)
                                        nBin.Write(.TrendPointPage)
                                        nBin.Write(.TrendPointCell)
                                        nBin.Write(.TrendUnitTitle)
                                        nBin.Write(Chr(135) & Chr(135) & Chr(135))

                                    End With

                                Next kkx

                            End If

                        End With

                    End If

                End With

                nBin.Write(Chr(135) & Chr(135) & Chr(135) & Chr(135))
                ' Closing the writer flushes and closes the gzip and file streams beneath it, so
                ' the .vla is complete before it is zipped.
                nBin.Close()

                Try

                    ' zipCompressor belongs to the main form and is shared; calling Close before
                    ' Create ends any archive it still has open.
                    With frmZALVINIA.zipCompressor

                        .CompressionLevel = 9

                        .Close()

                        .Create(sFilePathZipped)

                        Try

                            ' The .vla goes into the archive under its bare file name, without the
                            ' vessel folder path.
                            .AddFile(sFileNameComp, (JobLayoutEdited.LayoutCodeName & ".vla"), AddressOf Me.zipprogress, 0)
                            'add report file
                            If AdvancedReportFileName <> "" And AdvancedReportEdited.AdvancedReportType = "File" Then
                                ' A report of type "File" also adds its file from the vessel
                                ' folder at index 6, stored under its own name.
                                .AddFile((Vessel.VesselPaths.VesselPathCollection(6).Path & AdvancedReportFileName), AdvancedReportFileName, AddressOf Me.zipprogress, 0)
                            End If

                        Catch ex As Exception

                            ' The archive is closed before rethrowing, so the outer handler's
                            ' message does not leave it open.
                            .Close()
                            Throw

                        End Try

                        .Close()

                    End With

                    'Cancella il file non compresso
                    fleLayout = New System.IO.FileInfo(sFileNameComp)

                    ' Deletion happens only after the archive was written; a compression error
                    ' skips this and leaves the .vla on disk.
                    If fleLayout.Exists Then

                        fleLayout.Delete()

                    End If

                Catch ex As Exception

                    XtraMessageBox.Show(ex.Message, "File compression error.", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End Try

            Catch ex As Exception

                ' Only the outermost object that exists is closed, because closing a wrapper also
                ' closes the stream beneath it.
                If nBin IsNot Nothing Then
                    nBin.Close()
                ElseIf myGzipFile IsNot Nothing Then
                    myGzipFile.Close()
                ElseIf myCryptedFile IsNot Nothing Then
                    myCryptedFile.Close()
                End If
                ' Errors while creating or writing the .vla are reported as an improper file name.
                XtraMessageBox.Show(ex.Message, "Improper file name.", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        Else

            XtraMessageBox.Show("Improper layout file name.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

    End Sub

End Class
