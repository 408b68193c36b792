' Shows a grid of change records, taken from a clsDRFarChanges object built for a span of days
' that the user can change before refreshing. The caller must set ConnectionString and
' flgVesselItemStamp before the form loads, because Load uses both. Load rescales fonts and
' positions when the screen is not 96 DPI, loads the vessel by its item stamp, restores the saved
' form size and fills the grid. Closing the form saves its size, and Print opens a preview of the
' grid's main view.
Imports DevExpress.XtraGrid.Views.Base

Public Class dlgDRFarChanges

    Public flgVesselItemStamp As String
    Public ConnectionString As String

    ''' <summary>
    ''' Day span passed to clsDRFarChanges; it stays 30 until the spin editor supplies a numeric
    ''' value.
    ''' </summary>
    Dim intFarChangesDaysSpan As Integer = 30
    ''' <summary>
    ''' Replaced by a new instance on every refresh, and the grid's data source points at its item
    ''' list.
    ''' </summary>
    Private DRFarChanges As clsDRFarChanges
    Private Vessel As New clsVessel(New clsVesselPathCollection)

    ''' <summary>
    ''' Each time this dialog loses activation, the main form frmZALVINIA is redrawn.
    ''' </summary>
    Private Sub dlgDRFarChanges_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    Private Sub dlgDRFarChanges_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        SaveFormSize(Me, Nothing)
    End Sub

    Private Sub dlgDRFarChanges_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim g As Graphics

        ' The Graphics object is only used to read the horizontal DPI, and it is disposed once
        ' scaling is done.
        g = Me.CreateGraphics
        ' Example at 120 DPI: the form font of 9 pt becomes 9*96/120 = 7.2 pt, and the Help button
        ' moves CInt(24*120/96) = 30 px right and CInt(4*120/96) = 5 px down.
        If g.DpiX <> 96 Then
            'Adjust the form:
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 96 / g.DpiX)

            Me.cbtHelp.Left = Me.cbtHelp.Left + CInt(24 * g.DpiX / 96)
            Me.cbtHelp.Top = Me.cbtHelp.Top + CInt(4 * g.DpiX / 96)

            Me.cbtPrint.Left = Me.cbtPrint.Left + CInt(24 * g.DpiX / 96)
            Me.cbtPrint.Top = Me.cbtPrint.Top + CInt(4 * g.DpiX / 96)

            ' Control and grid fonts use the factor 100/DpiX rather than 96/DpiX, so a 10 pt font
            ' becomes 10*100/120 ≈ 8.33 pt at 120 DPI.
            Me.cbtRefresh.Font = New Font(Me.cbtRefresh.Font.FontFamily, Me.cbtRefresh.Font.Size * 100 / g.DpiX)
            Me.cbtRefresh.Top = Me.cbtRefresh.Top + CInt(8 * g.DpiX / 96)

            Me.spinFarChangesDaysSpan.Font = New Font(Me.spinFarChangesDaysSpan.Font.FontFamily, Me.spinFarChangesDaysSpan.Font.Size * 100 / g.DpiX)
            Me.spinFarChangesDaysSpan.Top = Me.spinFarChangesDaysSpan.Top + CInt(8 * g.DpiX / 96)

            Me.lblDays.Font = New Font(Me.lblDays.Font.FontFamily, Me.lblDays.Font.Size * 100 / g.DpiX)
            Me.lblDays.Top = Me.lblDays.Top + CInt(8 * g.DpiX / 96)

            Me.dbgDRFarChanges.Font = New Font(Me.dbgDRFarChanges.Font.FontFamily, Me.dbgDRFarChanges.Font.Size * 100 / g.DpiX)

            ' The new Font is given FontStyle.Bold explicitly, because a font built only from
            ' family and size would be regular.
            Me.agviewMain.Appearance.GroupRow.Font = New Font(Me.agviewMain.Appearance.GroupRow.Font.FontFamily, Me.agviewMain.Appearance.GroupRow.Font.Size * 100 / g.DpiX, FontStyle.Bold)

            Me.colDailyReportNumber.AppearanceHeader.Font = New Font(Me.colDailyReportNumber.AppearanceHeader.Font.FontFamily, Me.colDailyReportNumber.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colDailyReportNumber.AppearanceCell.Font = New Font(Me.colDailyReportNumber.AppearanceCell.Font.FontFamily, Me.colDailyReportNumber.AppearanceCell.Font.Size * 100 / g.DpiX)

            Me.colDailyReportDate.AppearanceHeader.Font = New Font(Me.colDailyReportDate.AppearanceHeader.Font.FontFamily, Me.colDailyReportDate.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colDailyReportDate.AppearanceCell.Font = New Font(Me.colDailyReportDate.AppearanceCell.Font.FontFamily, Me.colDailyReportDate.AppearanceCell.Font.Size * 100 / g.DpiX)

            Me.colElementNumber.AppearanceHeader.Font = New Font(Me.colElementNumber.AppearanceHeader.Font.FontFamily, Me.colElementNumber.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colElementNumber.AppearanceCell.Font = New Font(Me.colElementNumber.AppearanceCell.Font.FontFamily, Me.colElementNumber.AppearanceCell.Font.Size * 100 / g.DpiX)

            Me.colElementDescription.AppearanceHeader.Font = New Font(Me.colElementDescription.AppearanceHeader.Font.FontFamily, Me.colElementDescription.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colElementDescription.AppearanceCell.Font = New Font(Me.colElementDescription.AppearanceCell.Font.FontFamily, Me.colElementDescription.AppearanceCell.Font.Size * 100 / g.DpiX)

            Me.colDaysSpan.AppearanceHeader.Font = New Font(Me.colDaysSpan.AppearanceHeader.Font.FontFamily, Me.colDaysSpan.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colDaysSpan.AppearanceCell.Font = New Font(Me.colDaysSpan.AppearanceCell.Font.FontFamily, Me.colDaysSpan.AppearanceCell.Font.Size * 100 / g.DpiX)

            Me.colLogDateTime.AppearanceHeader.Font = New Font(Me.colLogDateTime.AppearanceHeader.Font.FontFamily, Me.colLogDateTime.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colLogDateTime.AppearanceCell.Font = New Font(Me.colLogDateTime.AppearanceCell.Font.FontFamily, Me.colLogDateTime.AppearanceCell.Font.Size * 100 / g.DpiX)

            Me.colLogUserNamePosition.AppearanceHeader.Font = New Font(Me.colLogUserNamePosition.AppearanceHeader.Font.FontFamily, Me.colLogUserNamePosition.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colLogUserNamePosition.AppearanceCell.Font = New Font(Me.colLogUserNamePosition.AppearanceCell.Font.FontFamily, Me.colLogUserNamePosition.AppearanceCell.Font.Size * 100 / g.DpiX)

            Me.colLogUserPosition.AppearanceHeader.Font = New Font(Me.colLogUserPosition.AppearanceHeader.Font.FontFamily, Me.colLogUserPosition.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colLogUserPosition.AppearanceCell.Font = New Font(Me.colLogUserPosition.AppearanceCell.Font.FontFamily, Me.colLogUserPosition.AppearanceCell.Font.Size * 100 / g.DpiX)

            Me.colFromValue.AppearanceHeader.Font = New Font(Me.colFromValue.AppearanceHeader.Font.FontFamily, Me.colFromValue.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colFromValue.AppearanceCell.Font = New Font(Me.colFromValue.AppearanceCell.Font.FontFamily, Me.colFromValue.AppearanceCell.Font.Size * 100 / g.DpiX)

            Me.colToValue.AppearanceHeader.Font = New Font(Me.colToValue.AppearanceHeader.Font.FontFamily, Me.colToValue.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colToValue.AppearanceCell.Font = New Font(Me.colToValue.AppearanceCell.Font.FontFamily, Me.colToValue.AppearanceCell.Font.Size * 100 / g.DpiX)

            Me.colLogPicture.AppearanceHeader.Font = New Font(Me.colLogPicture.AppearanceHeader.Font.FontFamily, Me.colLogPicture.AppearanceHeader.Font.Size * 100 / g.DpiX)
            Me.colLogPicture.AppearanceCell.Font = New Font(Me.colLogPicture.AppearanceCell.Font.FontFamily, Me.colLogPicture.AppearanceCell.Font.Size * 100 / g.DpiX)

        End If
        g.Dispose()

        ' flgVesselItemStamp must already be set here, since the vessel is loaded during Load.
        Vessel.LoadByItemStamp(flgVesselItemStamp)

        ' The saved size is restored before the first data load.
        GetFormSize(Me, False)

        procRefreshData()

    End Sub

    Private Sub procRefreshData()

        ' A fresh object is built from the current connection string and span, so any span change
        ' only shows up after this runs.
        DRFarChanges = New clsDRFarChanges(ConnectionString, intFarChangesDaysSpan)
        Me.dbgDRFarChanges.DataSource = DRFarChanges.DRFarChangesItemsList
        ' Makes the grid's main view reread the newly assigned list.
        Me.dbgDRFarChanges.MainView.RefreshData()

    End Sub

    Private Sub spinFarChangesDaysSpan_EditValueChanged(sender As Object, e As EventArgs) Handles spinFarChangesDaysSpan.EditValueChanged

        ' IsNumeric guards CInt, so empty or non-numeric text keeps the previous span. CInt rounds
        ' fractions to the nearest even integer: "7.5" gives 8 and "6.5" gives 6. Changing the
        ' value does not reload the grid; that only happens through Refresh.
        If IsNumeric(spinFarChangesDaysSpan.Text) Then
            ' Need to do an update only if numeric value is supplied:
            intFarChangesDaysSpan = CInt(spinFarChangesDaysSpan.Text)
        End If

    End Sub

    Private Sub cbtRefresh_Click(sender As Object, e As EventArgs) Handles cbtRefresh.Click
        ' The current cursor is saved so it can be put back after the reload.
        Dim oldCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor

        procRefreshData()

        Cursor.Current = oldCursor
    End Sub

    Private Sub agviewMain_CustomDrawCell(sender As Object, e As RowCellCustomDrawEventArgs) Handles agviewMain.CustomDrawCell

        ' Only the LogPicture column is custom drawn. A cell value of "0" draws image 0 and "1"
        ' draws image 1, each 12 px right of the cell's left edge and aligned to its top. Any
        ' other value draws no icon.
        If e.Column.FieldName = "LogPicture" Then
            Select Case e.CellValue.ToString
                Case "0"
                    ' Edit icon
                    e.Graphics.DrawImage(imlLogPictures.Images(0), e.Bounds.Location.X + 12, e.Bounds.Location.Y)
                Case "1"
                    ' Delete icon
                    e.Graphics.DrawImage(imlLogPictures.Images(1), e.Bounds.Location.X + 12, e.Bounds.Location.Y)
                Case Else
                    Return
            End Select
        End If

    End Sub


    Private Sub cbtPrint_Click(sender As Object, e As EventArgs) Handles cbtPrint.Click
        ' The wait cursor stays shown while the preview is being built, then the saved cursor is
        ' restored.
        Dim oldCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor

        ' DevExpress builds a print preview window with a ribbon from the grid's main view,
        ' including its current grouping and layout.
        Me.dbgDRFarChanges.MainView.ShowRibbonPrintPreview()

        Cursor.Current = oldCursor
    End Sub

End Class
