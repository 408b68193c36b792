' Event handlers of the component new/edit dialog that keep ComponentEdited in step with its
' editors and open related windows. Toggling spare status recomputes the shown component number,
' the expiry, unit, location and drawing editors write their values into ComponentEdited, and the
' spin editors only flag out-of-range values through provErrEntry. The change handlers do nothing
' while flagLoadingData is True, so filling the form from code neither rewrites the model nor
' raises errors. flagOpenMode decides where a number is written: the suffix spinner in "New" mode,
' the prefix text box in any other mode. The spare, expiry, unit and location handlers end with
' procSetUpButtons to refresh button state, and the window-opening buttons first ask
' frmZALVINIA.ZALVINIA.ManageFrame for permission.
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Public Class dlgComponentNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Form components events"
    ''' <summary>
    ''' Three outcomes when the box is checked: refused if the owner already has a spare that is not
    ''' this component, otherwise the component becomes a spare. A spare's number ends in 0: suffix
    ''' 0 in "New" mode, or the prefix from funGetComponentNumberPrefix with "0" appended. So if
    ''' that function returns P, the text becomes P0.
    ''' </summary>
    Private Sub chkIsSpareComponent_CheckedChanged(sender As Object, e As EventArgs) Handles chkIsSpareComponent.CheckedChanged
        If flagLoadingData = False Then
            If chkIsSpareComponent.Checked Then ' user wants change this to be spare and ownercomponent is original part
                If OwnerComponent.HaveSpareComponentItem() = True Then
                    ' A ghost that is already a spare means the owner's existing spare is this
                    ' component itself, so checking the box again is allowed.
                    If ComponentEditedGhost.IsSpareComponent = False Then
                        XtraMessageBox.Show("Component already has spare component.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ComponentEdited.IsSpareComponent = False
                        ' Setting Checked here re-enters this handler through its unchecked branch
                        ' before the Select below runs. In non-"New" modes the prefix text is
                        ' therefore set twice, and the value from the line below is the one left
                        ' showing.
                        chkIsSpareComponent.Checked = False
                        Select Case flagOpenMode
                            Case "New"
                                spinComponentNumberSufix.Value = funGetComponentNumberSufix(ComponentEdited.ComponentNumber, ComponentEdited.IsPart)
                            Case Else
                                txtComponentNumberPrefix.Text = ComponentEdited.ComponentNumber
                        End Select
                    Else
                        ' The component is already the owner's spare, so it keeps spare status and
                        ' gets the 0 ending.
                        ComponentEdited.IsSpareComponent = True
                        Select Case flagOpenMode
                            Case "New"
                                spinComponentNumberSufix.Value = 0
                            Case Else
                                txtComponentNumberPrefix.Text = funGetComponentNumberPrefix(ComponentEdited.ComponentNumber, ComponentEdited.IsPart) + "0"
                        End Select
                    End If
                Else
                    ' The owner has no spare yet, so this component can take that role.
                    ComponentEdited.IsSpareComponent = True
                    Select Case flagOpenMode
                        Case "New"
                            spinComponentNumberSufix.Value = 0
                        Case Else
                            txtComponentNumberPrefix.Text = funGetComponentNumberPrefix(ComponentEdited.ComponentNumber, ComponentEdited.IsPart) + "0"
                    End Select
                End If
            Else
                ' Unchecking in "New" mode asks funGetComponentNumberSufix for a fresh suffix. In
                ' other modes it restores flagPredictedComponentNumber rather than deriving a
                ' number.
                ComponentEdited.IsSpareComponent = False
                Select Case flagOpenMode
                    Case "New"
                        spinComponentNumberSufix.Value = funGetComponentNumberSufix(ComponentEdited.ComponentNumber, ComponentEdited.IsPart)
                    Case Else
                        txtComponentNumberPrefix.Text = flagPredictedComponentNumber
                End Select
            End If
            procSetUpButtons()
        End If
    End Sub

    ''' <summary>
    ''' Checking sets the expiry flag and defaults the date to today. Unchecking clears the flag and
    ''' blanks the date editor.
    ''' </summary>
    Private Sub chkExpiry_CheckedChanged(sender As Object, e As EventArgs) Handles chkExpiry.CheckedChanged
        If flagLoadingData = False Then
            Dim c As Boolean = True
            Select Case chkExpiry.Checked
                Case True
                    If chkExpiry.Checked = c Then
                        ComponentEdited.IsExpiryDate = True
                        dtpExpiry.DateTime = Date.Today
                    End If
                Case Else
                    ComponentEdited.IsExpiryDate = False
                    dtpExpiry.Text = ""
            End Select
            procSetUpButtons()
        End If
    End Sub
    ''' <summary>
    ''' An empty unit text shows an error marker, but the unit lookup below still runs with the
    ''' empty title.
    ''' </summary>
    Private Sub cmbUnit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbUnit.SelectedIndexChanged
        If flagLoadingData = False Then
            If cmbUnit.Text = "" Then
                provErrEntry.SetError(cmbUnit, "Empty field not alowed !")
            Else
                provErrEntry.SetError(cmbUnit, "")
            End If
            ' The unit is resolved from its displayed title in the component's language, so the
            ' title must match one known for that language.
            ComponentEdited.GetUnitDataByTitle(cmbUnit.Text, ComponentEdited.Language)
            procSetUpButtons()
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as the unit combo: error marker on empty text, then the location is looked up
    ''' by its displayed title.
    ''' </summary>
    Private Sub cmbLocation_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLocation.SelectedIndexChanged
        If flagLoadingData = False Then
            If cmbLocation.Text = "" Then
                provErrEntry.SetError(cmbLocation, "Empty field not alowed !")
            Else
                provErrEntry.SetError(cmbLocation, "")
            End If
            ComponentEdited.GetLocationDataByTitle(cmbLocation.Text)
            procSetUpButtons()
        End If
    End Sub
    ''' <summary>
    ''' Only sets or clears the error marker and does not change ComponentEdited. For example, with
    ''' MinValue 0 and MaxValue 99, a value of 150 shows "Value out of range! 0 to 99".
    ''' </summary>
    Private Sub spinComponentNumberSufix_TextChanged(sender As Object, e As EventArgs) Handles spinComponentNumberSufix.TextChanged
        If flagLoadingData = False Then
            If spinComponentNumberSufix.Value >= spinComponentNumberSufix.Properties.MinValue And spinComponentNumberSufix.Value <= spinComponentNumberSufix.Properties.MaxValue Then
                provErrEntry.SetError(spinComponentNumberSufix, "")
            Else
                provErrEntry.SetError(spinComponentNumberSufix, "Value out of range! " + spinComponentNumberSufix.Properties.MinValue.ToString + " to " + spinComponentNumberSufix.Properties.MaxValue.ToString)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Range check for run hours, same pattern as the suffix spinner.
    ''' </summary>
    Private Sub spinRunHours_TextChanged(sender As Object, e As EventArgs) Handles spinRunHours.TextChanged
        If flagLoadingData = False Then
            If spinRunHours.Value >= spinRunHours.Properties.MinValue And spinRunHours.Value <= spinRunHours.Properties.MaxValue Then
                provErrEntry.SetError(spinRunHours, "")
            Else
                provErrEntry.SetError(spinRunHours, "Value out of range! " + spinRunHours.Properties.MinValue.ToString + " to " + spinRunHours.Properties.MaxValue.ToString)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Range check for minimum stock, same pattern as the suffix spinner.
    ''' </summary>
    Private Sub spinMinInStock_TextChanged(sender As Object, e As EventArgs) Handles spinMinInStock.TextChanged
        If flagLoadingData = False Then
            If spinMinInStock.Value >= spinMinInStock.Properties.MinValue And spinMinInStock.Value <= spinMinInStock.Properties.MaxValue Then
                provErrEntry.SetError(spinMinInStock, "")
            Else
                provErrEntry.SetError(spinMinInStock, "Value out of range! " + spinMinInStock.Properties.MinValue.ToString + " to " + spinMinInStock.Properties.MaxValue.ToString)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Range check for maximum stock; it is not compared against the minimum stock value here.
    ''' </summary>
    Private Sub spinMaxInStock_TextChanged(sender As Object, e As EventArgs) Handles spinMaxInStock.TextChanged
        If flagLoadingData = False Then
            If spinMaxInStock.Value >= spinMaxInStock.Properties.MinValue And spinMaxInStock.Value <= spinMaxInStock.Properties.MaxValue Then
                provErrEntry.SetError(spinMaxInStock, "")
            Else
                provErrEntry.SetError(spinMaxInStock, "Value out of range! " + spinMaxInStock.Properties.MinValue.ToString + " to " + spinMaxInStock.Properties.MaxValue.ToString)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Range check for catalogue price, same pattern as the suffix spinner.
    ''' </summary>
    Private Sub spinCataloguePrice_TextChanged(sender As Object, e As EventArgs) Handles spinCataloguePrice.TextChanged
        If flagLoadingData = False Then
            If spinCataloguePrice.Value >= spinCataloguePrice.Properties.MinValue And spinCataloguePrice.Value <= spinCataloguePrice.Properties.MaxValue Then
                provErrEntry.SetError(spinCataloguePrice, "")
            Else
                provErrEntry.SetError(spinCataloguePrice, "Value out of range! " + spinCataloguePrice.Properties.MinValue.ToString + " to " + spinCataloguePrice.Properties.MaxValue.ToString)
            End If
        End If
    End Sub
    Private Sub cbtTransactionsHistory_Click(sender As Object, e As EventArgs) Handles cbtTransactionsHistory.Click
        Dim FrameState As Boolean

        ' The frame key is per vessel, "LOGTRA" plus Vessel.ItemStamp, so the instance limit of 1
        ' applies to each vessel separately.
        FrameState = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGTRA" + Vessel.ItemStamp, 1, "View")

        ' This runs whatever FrameState is, and it relies on ManageFrame having created the frame
        ' entry. A "gridLT" selection key is added once, when the first instance is open and no
        ' keys exist yet.
        If frmZALVINIA.ZALVINIA.Frames.Item("LOGTRA" + Vessel.ItemStamp).OpenedInstances = 1 AndAlso
            frmZALVINIA.ZALVINIA.Frames.Item("LOGTRA" + Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
            frmZALVINIA.ZALVINIA.Frames.Item("LOGTRA" + Vessel.ItemStamp).ItemSelectedKeys.Add(
                "gridLT", New modCls.clsItemSelectedKey("gridLT", "", False))
        End If

        If FrameState = True Then
            ' The history window is opened non-modally, owned by this dialog, with the edited
            ' component's number.
            Dim Wnd As New frmLogTransactions(Vessel, ComponentEdited.ComponentNumber, "")
            Wnd.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub cbtChangePartNumber_Click(sender As Object, e As EventArgs) Handles cbtChangePartNumber.Click
        ' Opened modally, so this dialog waits until the part-number change dialog closes.
        Dim ChangePartNumber As New dlgPartNumberChange(ComponentEdited, Vessel)
        ChangePartNumber.ShowDialog(Me)
    End Sub

#Region "Drawings" 'form Catalogue drawings
    Private Sub cmbDrawing_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbDrawing.ButtonClick
        ' Button 1 opens the drawing dialog on ComponentEdited.DrawingDefault. The mode is "New"
        ' when no drawing stamp is set and "Edit" otherwise, and "ComponentNewEdit" is passed as
        ' the fourth argument.
        If e.Button.Index = 1 Then
            Select Case ComponentEdited.DrawingItemStamp
                ' VB string comparison treats Nothing as equal to "", so a Nothing stamp also
                ' takes this "New" branch.
                Case ""
                    'Add code for add new drawing
                    Dim FrameState As Boolean
                    FrameState = frmZALVINIA.ZALVINIA.ManageFrame("Open", "DRAWDLG", 1, "New")
                    If FrameState = True Then
                        Dim editControl As New dlgDrawingNewEdit(ComponentEdited.DrawingDefault, Vessel, "New", "ComponentNewEdit")
                        editControl.Show(Me)
                    Else
                        XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                Case Is <> ""
                    'Add code for edit drawing
                    Dim FrameState As Boolean
                    FrameState = frmZALVINIA.ZALVINIA.ManageFrame("Open", "DRAWDLG", 1, "Edit")
                    If FrameState = True Then
                        Dim editControl As New dlgDrawingNewEdit(ComponentEdited.DrawingDefault, Vessel, "Edit", "ComponentNewEdit")
                        editControl.Show(Me)

                    Else
                        XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

            End Select
        End If

        ' Button 2 clears the combo, which raises EditValueChanged and in turn clears the stamp,
        ' the drawing data and the preview.
        If e.Button.Index = 2 Then
            cmbDrawing.EditValue = ""
        End If
    End Sub
    Private Sub cmbDrawing_EditValueChanged(sender As Object, e As EventArgs) Handles cmbDrawing.EditValueChanged
        If flagLoadingData = False Then
            ' The drawing is reloaded by stamp in both branches, so an empty stamp also resets
            ' DrawingDefault.
            If cmbDrawing.EditValue.ToString = "" Then
                ComponentEdited.DrawingItemStamp = ""
                ComponentEdited.DrawingDefault.LoadByItemStamp(ComponentEdited.DrawingItemStamp)
                picDrawing.Image = Nothing
            Else
                ComponentEdited.DrawingItemStamp = cmbDrawing.EditValue.ToString
                ComponentEdited.DrawingDefault.LoadByItemStamp(ComponentEdited.DrawingItemStamp)

                ' The file path is the third vessel path joined by plain string concatenation, so
                ' that path must already end with a directory separator. A missing file leaves the
                ' preview empty, and LoadAsync keeps the UI responsive while the image loads.
                Dim brochureFile As New System.IO.FileInfo(Vessel.VesselPaths.VesselPathCollection(2).Path + ComponentEdited.DrawingDefault.DrawingFileName)
                If brochureFile.Exists Then
                    picDrawing.LoadAsync(Vessel.VesselPaths.VesselPathCollection(2).Path + ComponentEdited.DrawingDefault.DrawingFileName)
                Else
                    picDrawing.Image = Nothing
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the file path the same way as the preview loader, so both need the same trailing
    ''' separator on the vessel path.
    ''' </summary>
    Private Sub picDrawing_DoubleClick(sender As Object, e As EventArgs) Handles picDrawing.DoubleClick
        If ComponentEdited.DrawingDefault.DrawingFileName <> "" AndAlso File.Exists(Vessel.VesselPaths.VesselPathCollection(2).Path + ComponentEdited.DrawingDefault.DrawingFileName) Then
            ' Opens the file with the shell's default application. An empty file name or a
            ' missing file does nothing.
            Process.Start(Vessel.VesselPaths.VesselPathCollection(2).Path + ComponentEdited.DrawingDefault.DrawingFileName)
        End If
    End Sub
#End Region

#End Region

End Class
