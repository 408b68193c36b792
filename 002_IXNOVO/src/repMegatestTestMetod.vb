''' <summary>
''' Fills the report's vessel name, print date and creator labels, then binds two grids: job layouts
''' loaded for "Megatest" from the vessel's database connection, and automation codes from its
''' vessels connection. In the layouts grid, the period-type letters are shown as words.
''' </summary>
Public Class repMegatestTestMetod
    Private LayoutsList As clsMAJobLayoutList
    Private AutomationCodes As clsMAAutomationCodeList
    Public Sub New(ByRef relVessel As clsVessel, ByVal relUserName As String)
        InitializeComponent()

        headlblVesselName.Text = relVessel.VesselName
        detlblVesselName.Text = relVessel.VesselName
        detlblPrintDate.Text = "Printed: " & DateTime.Today.ToShortDateString()

        fotlblCreatedBy.Text = relUserName

        ' Kept in a field because the unbound-column handler reads rows from this same list, using
        ' the grid's row index.
        LayoutsList = New clsMAJobLayoutList("Megatest", relVessel.DatabaseConnectionString)
        gridJobLayouts.DataSource = LayoutsList
        gridJobLayouts.MainView.RefreshData()


        AutomationCodes = New clsMAAutomationCodeList(relVessel.VesselsConnectionString)
        gridMegatestCodes.DataSource = AutomationCodes
        gridMegatestCodes.MainView.RefreshData()
    End Sub

    Private Sub gviewMainViewJobLayouts_CustomUnboundColumnData(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles gviewMainViewJobLayouts.CustomUnboundColumnData
        If e.Column.FieldName = "mycolPeriodType" And e.IsGetData Then
            ' A code other than H, D, W, M or Y leaves e.Value unset. For example, "W" displays as
            ' "Weeks".
            Select Case LayoutsList(e.ListSourceRowIndex).PeriodType
                Case "H"
                    e.Value = "Hours"
                Case "D"
                    e.Value = "Days"
                Case "W"
                    e.Value = "Weeks"
                Case "M"
                    e.Value = "Months"
                Case "Y"
                    e.Value = "Years"
            End Select
        End If
    End Sub

End Class
