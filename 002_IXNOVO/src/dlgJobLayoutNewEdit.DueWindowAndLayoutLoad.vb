Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Public Class dlgJobLayoutNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Advanced report"
    ''' <summary>
    ''' Button 1 opens the linked advanced report for viewing and button 2 unlinks it. Clearing
    ''' EditValue raises EditValueChanged, which empties the stamp and disables both buttons.
    ''' </summary>
    Private Sub cmbAdvancedReportTitle_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbAdvancedReportTitle.ButtonClick
        Select Case e.Button.Index
            Case 1
                If JobLayoutEdited.AdvancedReportItemStamp <> "" Then cbtViewAdvancedReport_Click(sender, e)
            Case 2
                If Not cmbAdvancedReportTitle.Properties.ReadOnly Then cmbAdvancedReportTitle.EditValue = ""
        End Select
    End Sub

    Private Sub cmbAdvancedReportTitle_EditValueChanged(sender As Object, e As EventArgs) Handles cmbAdvancedReportTitle.EditValueChanged
        If flagLoadingData = True Then Exit Sub
        ' The ItemStamp goes into the edited layout, its report data is reloaded, and
        ' procSetUpButtons enables the view and clear buttons only for a non-empty stamp.
        JobLayoutEdited.AdvancedReportItemStamp = If(cmbAdvancedReportTitle.EditValue, "").ToString
        JobLayoutEdited.GetAdvancedReportDataByItemStamp()
        procSetUpButtons()
    End Sub
#End Region

#Region "Due window"
    ''' <summary>
    ''' The due window handlers only refresh the form: procSetUpButtons checks the window against
    ''' the period while the box is checked. cbtOK copies the window into the layout.
    ''' </summary>
    Private Sub chkIsDueWindow_CheckedChanged(sender As Object, e As EventArgs) Handles chkIsDueWindow.CheckedChanged
        If flagLoadingData = True Then Exit Sub
        If chkIsDueWindow.Checked Then
            procValidateDueWindowType()
        Else
            provErrEntry.SetError(cmbDueWindowType, "")
        End If
        procSetUpButtons()
    End Sub

    Private Sub cmbDueWindowType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDueWindowType.SelectedIndexChanged
        Select Case cmbDueWindowType.Text
            Case "Days"
                spinDueWindow.Properties.AdvancedModeOptions.Label = "Window period value (days)"
            Case "Weeks"
                spinDueWindow.Properties.AdvancedModeOptions.Label = "Window period value (weeks)"
            Case "Months"
                spinDueWindow.Properties.AdvancedModeOptions.Label = "Window period value (months)"
            Case "Years"
                spinDueWindow.Properties.AdvancedModeOptions.Label = "Window period value (years)"
            Case Else
                spinDueWindow.Properties.AdvancedModeOptions.Label = "Window period value (-)"
        End Select
        If flagLoadingData = True Then Exit Sub
        If chkIsDueWindow.Checked Then procValidateDueWindowType()
        procSetUpButtons()
    End Sub

    Private Sub spinDueWindow_EditValueChanged(sender As Object, e As EventArgs) Handles spinDueWindow.EditValueChanged
        If flagLoadingData = True Then Exit Sub
        If chkIsDueWindow.Checked Then procValidateDueWindowType()
        procSetUpButtons()
    End Sub

    Private Sub spinDueWindow_TextChanged(sender As Object, e As EventArgs) Handles spinDueWindow.TextChanged
        If flagLoadingData = True Then Exit Sub
        If spinDueWindow.Value >= spinDueWindow.Properties.MinValue And spinDueWindow.Value <= spinDueWindow.Properties.MaxValue Then
            provErrEntry.SetError(spinDueWindow, "")
        Else
            provErrEntry.SetError(spinDueWindow, "Value out of range!")
        End If
    End Sub

    ''' <summary>
    ''' A checked window needs a type; procSetUpButtons replaces this error with the result of
    ''' funValidateIsDueWindow when a period is chosen.
    ''' </summary>
    Private Sub procValidateDueWindowType()
        If cmbDueWindowType.Text = "" Then
            provErrEntry.SetError(cmbDueWindowType, "Due window period not defined")
        Else
            provErrEntry.SetError(cmbDueWindowType, "")
        End If
    End Sub
#End Region

#Region "Custom Button Click"
    Private Sub gboxJobLayoutGeneral_CustomButtonClick(sender As Object, e As BaseButtonEventArgs) Handles gboxJobLayoutGeneral.CustomButtonClick
        ' Button 0 translates the title and button 1 the description. Nothing changes in View
        ' mode, where both fields are read-only.
        Select Case e.Button.Properties.VisibleIndex
            Case Is = 0
                If txtJobLayoutTitle.Properties.ReadOnly Then Exit Sub
                Dim dlg As New dlgTranslator(txtJobLayoutTitle.Text, "Replace")
                dlg.ShowDialog(Me)
                If frmZALVINIA.ZALVINIA.IsTranslated Then
                    txtJobLayoutTitle.Text = frmZALVINIA.ZALVINIA.TranslationResult
                    frmZALVINIA.ZALVINIA.IsTranslated = False
                    frmZALVINIA.ZALVINIA.TranslationResult = ""
                End If
            Case Is = 1
                If txtDescription.Properties.ReadOnly Then Exit Sub
                Dim dlg As New dlgTranslator(txtDescription.Text, "Append")
                dlg.ShowDialog(Me)
                If frmZALVINIA.ZALVINIA.IsTranslated Then
                    txtDescription.Text = frmZALVINIA.ZALVINIA.TranslationResult
                    frmZALVINIA.ZALVINIA.IsTranslated = False
                    frmZALVINIA.ZALVINIA.TranslationResult = ""
                End If
        End Select
    End Sub
#End Region

#Region "Load layout"
    ''' <summary>
    ''' Reads a layout archive written by procSaveLayout: the .vla entry is extracted to vessel
    ''' path 5 and read back in the order it was written (Layout, an optional AdvancedReport, then
    ''' Trend sections up to the four-Chr(135) end marker); any other entry is the report file and
    ''' goes to vessel path 6. The layout fields are copied into JobLayoutEdited, a New layout also
    ''' takes the type letter, and the report and trends are kept for cbtOK to store.
    ''' </summary>
    Private Sub procLoadLayout(ByVal nPathFileNameZipped As String)
        Dim sFileNameComp As String = ""
        Try
            With frmZALVINIA.zipCompressor
                .Close()
                .Open(nPathFileNameZipped)
                For NumPt As Integer = 0 To .FileCount() - 1
                    Dim EntryName As String = .GetFileName(NumPt)
                    If EntryName.EndsWith(".vla") Then
                        If .ExtractFile(NumPt, Vessel.VesselPaths.VesselPathCollection(5).Path, EntryName, AddressOf Me.zipprogress, 0) Then sFileNameComp = Vessel.VesselPaths.VesselPathCollection(5).Path & EntryName
                    Else
                        .ExtractFile(NumPt, Vessel.VesselPaths.VesselPathCollection(6).Path, EntryName, AddressOf Me.zipprogress, 0)
                    End If
                Next
                .Close()
            End With
        Catch ex As Exception
            frmZALVINIA.zipCompressor.Close()
            XtraMessageBox.Show(ex.Message, "File decompression error.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        If sFileNameComp = "" Then
            XtraMessageBox.Show("Improper layout file.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim LayoutTypeLetter As String = ""
        Try
            Using nBin As New System.IO.BinaryReader(New System.IO.Compression.GZipStream(New System.IO.FileStream(sFileNameComp, IO.FileMode.Open), System.IO.Compression.CompressionMode.Decompress))
                nBin.ReadString() ' DBVersion
                Dim Section As String = nBin.ReadString()
                Do While Section <> Chr(135) & Chr(135) & Chr(135) & Chr(135)
                    Select Case Section
                        Case Chr(135) & Chr(135) & "Layout"
                            With JobLayoutEdited
                                LayoutTypeLetter = nBin.ReadString()
                                .LayoutTitle = nBin.ReadString()
                                .Description = nBin.ReadString()
                                .Department = nBin.ReadString()
                                .Incharged = nBin.ReadString()
                                .PeriodType = nBin.ReadString()
                                .Period = nBin.ReadInt32()
                                .RunHoursAlert = nBin.ReadInt32()
                                .AdvancedReportItemStamp = nBin.ReadString()
                                .APNCode = nBin.ReadString()
                                .IsDueWindow = nBin.ReadBoolean()
                                .DueWindowType = nBin.ReadString()
                                .DueWindowValue = nBin.ReadInt32()
                            End With
                        Case Chr(135) & Chr(135) & "AdvancedReport"
                            AdvancedReportEdited = New clsMAAdvancedReport(Vessel.DatabaseConnectionString)
                            With AdvancedReportEdited
                                .ItemStamp = nBin.ReadString()
                                .IsDeleted = nBin.ReadBoolean()
                                .AdvancedReportTitle = nBin.ReadString()
                                .AdvancedReportFile = nBin.ReadString()
                                .AdvancedReportDescription = nBin.ReadString()
                                .AdvancedReportType = nBin.ReadString()
                                .AdvancedReportXml = nBin.ReadString()
                            End With
                        Case Chr(135) & Chr(135) & "Trend"
                            Dim Trend As New clsMATrends(Vessel.DatabaseConnectionString)
                            With Trend
                                .ItemStamp = nBin.ReadString()
                                .IsDeleted = nBin.ReadBoolean()
                                .AdvancedReportItemStamp = nBin.ReadString()
                                .IsInternal = nBin.ReadBoolean()
                                .TrendTitle = nBin.ReadString()
                                .TrendDescription = nBin.ReadString()
                                .TrendPointPage = nBin.ReadString()
                                .TrendPointCell = nBin.ReadString()
                                .TrendUnitTitle = nBin.ReadString()
                            End With
                            TrendsEdited.Add(Trend)
                    End Select
                    ' Each section ends with three Chr(135); the string after it opens the next
                    ' section or ends the file.
                    nBin.ReadString()
                    Section = nBin.ReadString()
                Loop
            End Using
            IO.File.Delete(sFileNameComp)
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message, "Improper layout file.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        flagIsLayoutFromFile = True
        If flagOpenMode = "New" AndAlso LayoutTypeLetter <> "" Then JobLayoutEdited.LayoutCodeName = LayoutTypeLetter
        flagLoadingData = True
        procReloadCmbAdvancedReportsTitles()
        procGetJobLayoutData()
        flagLoadingData = False
        procSetUpButtons()
    End Sub
#End Region

End Class
