''' <summary>
''' Fills a printable vessel report with the vessel name, today's date and the user, then binds two
''' grids: automation job layouts read through the vessel's database connection, and automation
''' codes read through its vessels connection. In the job-layout grid, the unbound period column
''' turns each row's one-letter PeriodType into a word; any other letter leaves the cell unset.
''' </summary>
Public Class repAutomationTestMetod

    Private LayoutsList As clsMAJobLayoutList
    Private AutomationCodes As clsMAAutomationCodeList

    Public Sub New(ByRef relVessel As clsVessel, ByVal relUserName As String)
        InitializeComponent()
        headlblVesselName.Text = relVessel.VesselName
        detlblVesselName.Text = relVessel.VesselName
        detlblPrintDate.Text = "Printed: " & Date.Today.ToShortDateString
        fotlblCreatedBy.Text = relUserName

        LayoutsList = New clsMAJobLayoutList("Automation", relVessel.DatabaseConnectionString)
        gridJobLayouts.DataSource = LayoutsList
        gridJobLayouts.MainView.RefreshData()

        AutomationCodes = New clsMAAutomationCodeList(relVessel.VesselsConnectionString)
        gridAutomationCodes.DataSource = AutomationCodes
        gridAutomationCodes.MainView.RefreshData()


    End Sub

    Private Sub gviewMainViewJobLayouts_CustomUnboundColumnData(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles gviewMainViewJobLayouts.CustomUnboundColumnData
        If e.Column.FieldName = "mycolPeriodType" And e.IsGetData Then
            ' ListSourceRowIndex points into LayoutsList itself, not the displayed row, so the
            ' label stays with its layout even after the grid is sorted or filtered.
            Select Case LayoutsList.Item(e.ListSourceRowIndex).PeriodType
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
