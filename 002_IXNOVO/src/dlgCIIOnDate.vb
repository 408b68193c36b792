''' <summary>
''' Shows a vessel's attained CII for the date picked in datCIIDate. Each date change builds a new
''' clsDRCII for that date, shows its CIIAttained to three decimals and limits the picker to its
''' DateInitial–DateCalculated range. The constructor does one first build with change events
''' ignored, then sets the picker.
''' </summary>
Public Class dlgCIIOnDate

    ''' <summary>
    ''' While True, the change handler skips rebuilding.
    ''' </summary>
    Private flagLoadingData As Boolean = False

    Private Vessel As clsVessel
    Private Fuels As clsFuels

    Private CIIAttained As clsDRCII

    Public Sub New(nVessel As clsVessel)
        flagLoadingData = True
        InitializeComponent()
        Vessel = nVessel
        procRefteshCII()
        flagLoadingData = False
        ' These run after the flag is cleared, so the handler rebuilds; the picker ends at
        ' DateCalculated.
        datCIIDate.EditValue = CIIAttained.DateInitial
        datCIIDate.EditValue = CIIAttained.DateCalculated
    End Sub

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

    Private Sub procRefteshCII()
        ' True is passed only for "1A Super" or "1A" with ApplyIceClassCFactor on.
        If frmZALVINIA.ZALVINIA.ApplyIceClassCFactor Then
            Select Case Vessel.IceClass
                Case "1A Super"
                    CIIAttained = New clsDRCII(Vessel, datCIIDate.DateTime.Year, frmZALVINIA.ZALVINIA.ExcludeOffHire, True, datCIIDate.DateTime.Date)
                Case "1A"
                    CIIAttained = New clsDRCII(Vessel, datCIIDate.DateTime.Year, frmZALVINIA.ZALVINIA.ExcludeOffHire, True, datCIIDate.DateTime.Date)
                Case Else
                    CIIAttained = New clsDRCII(Vessel, datCIIDate.DateTime.Year, frmZALVINIA.ZALVINIA.ExcludeOffHire, False, datCIIDate.DateTime.Date)
            End Select
        Else
            CIIAttained = New clsDRCII(Vessel, datCIIDate.DateTime.Year, frmZALVINIA.ZALVINIA.ExcludeOffHire, False, datCIIDate.DateTime.Date)
        End If
        ' Later picks stay within the new result's range.
        datCIIDate.MinValue = CIIAttained.DateInitial
        datCIIDate.MaxValue = CIIAttained.DateCalculated
        lblCIIForSelctedDate.Text = FormatNumber(CIIAttained.CIIAttained, 3)
    End Sub

    Private Sub datCIIDate_EditValueChanged(sender As Object, e As EventArgs) Handles datCIIDate.EditValueChanged
        If flagLoadingData = False Then procRefteshCII()
    End Sub
End Class
