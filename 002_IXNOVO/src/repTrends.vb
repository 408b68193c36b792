Public Class repTrends

    Dim Vessel As New clsVessel(New clsVesselPathCollection())
    Dim JobEdited As clsMAJob
    Dim ConnectionString As String = ""
    Dim arrTrendsListSelected As New ArrayList
    Dim ReportsList As clsMALogReportItemList
    Dim strJobEditedItemStamp As String = ""
    Dim boolEncloseTable As Boolean = False
    Dim datDateFrom As Date = Date.Today
    Dim datDateTo As Date = Date.Today

    ''' <summary>
    ''' Each entry of relTrendsListSelected is read through ToString as a trend key, and each gives
    ''' one chart series.
    ''' </summary>
    Public Sub New(ByVal relTrendsListSelected As ArrayList, ByVal CreatedBy As String, ByVal DatabaseConnectionString As String, ByVal VesselItemStamp As String, ByVal relJobEditedItemStamp As String, ByVal relEncloseTable As Boolean, ByVal relDateFrom As Date, ByVal relDateTo As Date)
        ' This call is required by the designer.
        InitializeComponent()

        ConnectionString = DatabaseConnectionString
        ' This must be set before LoadByItemStamp, which loads the vessel through it.
        Vessel.DatabaseConnectionString = ConnectionString
        arrTrendsListSelected = relTrendsListSelected
        strJobEditedItemStamp = relJobEditedItemStamp
        boolEncloseTable = relEncloseTable 'True = l'utilisateur désire avoir la table entourée d'un cadre
        datDateFrom = relDateFrom
        datDateTo = relDateTo

        ' The vessel is loaded before the job because the job is built from the vessel's
        ' connection strings.
        Vessel.LoadByItemStamp(VesselItemStamp)
        JobEdited = New clsMAJob(strJobEditedItemStamp, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True)

        'Etablir les données à inscrire dans l'entête
        hedlblVesselName.Text = Vessel.VesselName
        fotlblCreatedBy.Text = CreatedBy
        detlblComponentData.Text = JobEdited.ComponentNumber + " - " + JobEdited.ComponentTitle
        detlblJobData.Text = JobEdited.JobNumber + " - " + JobEdited.JobTitle
        Me.DisplayName = JobEdited.JobNumber & " - " & JobEdited.JobTitle & " - trends"

        ' ToShortDateString follows the current culture, so the range text changes with the
        ' machine's locale.
        detlblRangeData.Text = datDateFrom.ToShortDateString + " to " + datDateTo.ToShortDateString

        ' With an empty connection string, no series is loaded and the subreport gets no source,
        ' so only the header prints.
        If ConnectionString <> "" Then

            'Charger les lectures de tendances sélectionnées
            procLoadAdvancedReportTrends()

            'Charger la table
            Dim subRepDataSource As New repTrendsSub(arrTrendsListSelected, strJobEditedItemStamp, datDateFrom, datDateTo, Vessel, boolEncloseTable)
            subrepTable.ReportSource = subRepDataSource

        End If

    End Sub

    ''' <summary>
    ''' This overload charts the job's own logged values as a single series instead of selected
    ''' trends.
    ''' </summary>
    Public Sub New(ByVal CreatedBy As String, ByVal DatabaseConnectionString As String, ByVal VesselItemStamp As String, ByVal relJobEditedItemStamp As String, ByVal relEncloseTable As Boolean, ByVal relDateFrom As Date, ByVal relDateTo As Date)
        ' This call is required by the designer.
        InitializeComponent()

        ConnectionString = DatabaseConnectionString
        Vessel.DatabaseConnectionString = ConnectionString
        strJobEditedItemStamp = relJobEditedItemStamp
        boolEncloseTable = relEncloseTable 'True = l'utilisateur désire avoir la table entourée d'un cadre
        datDateFrom = relDateFrom
        datDateTo = relDateTo

        Vessel.LoadByItemStamp(VesselItemStamp)
        JobEdited = New clsMAJob(strJobEditedItemStamp, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True)
        'Activer la liste des entrées du journal
        ReportsList = New clsMALogReportItemList(JobEdited.JobNumber, Vessel, datDateFrom, datDateTo)

        'Etablir les données à inscrire dans l'entête
        hedlblVesselName.Text = Vessel.VesselName
        fotlblCreatedBy.Text = CreatedBy
        detlblComponentData.Text = JobEdited.ComponentNumber + " - " + JobEdited.ComponentTitle
        detlblJobData.Text = JobEdited.JobNumber + " - " + JobEdited.JobTitle
        Me.DisplayName = JobEdited.JobNumber & " - " & JobEdited.JobTitle & " - trends"

        detlblRangeData.Text = datDateFrom.ToShortDateString + " to " + datDateTo.ToShortDateString

        If ConnectionString <> "" Then

            'Charger les données des rapports du travail
            procLoadJobReportsTrends()

            'Charger la table
            Dim subRepDataSource As New repTrendsSub(ReportsList, strJobEditedItemStamp, datDateFrom, datDateTo, Vessel, boolEncloseTable)
            subrepTable.ReportSource = subRepDataSource

        End If

    End Sub

#Region "Procedures"

    Private Sub procLoadAdvancedReportTrends()

        'Cacher les legendes par défaut
        graGraph.Series(0).Visible = False
        ' The designer defines exactly two placeholder series, so indices 0 and 1 always exist.
        ' They are hidden so that only the series added below appear in the chart and legend.
        graGraph.Series(1).Visible = False

        ' With an empty selection no series is added, so the chart shows only the hidden
        ' placeholders.
        For i = 0 To arrTrendsListSelected.Count - 1
            'Nom de la série, pour trouver les unités de celle-ci
            Dim objTrendProcessed As New clsMATrends(arrTrendsListSelected(i).ToString(), Vessel.DatabaseConnectionString)
            'Liste des données à loader pour compléter la série
            Dim ReportItemsList As New clsMATrendsReportsList(strJobEditedItemStamp, arrTrendsListSelected(i).ToString(), datDateFrom, datDateTo, Vessel.DatabaseConnectionString)
            'Charger la série
            Dim newSeries As New DevExpress.XtraCharts.Series("Serie " & (i + 1).ToString, DevExpress.XtraCharts.ViewType.Line)
            ' This name replaces the constructor's "Serie n" and becomes the legend text, in the
            ' form "title [unit]".
            newSeries.Name = objTrendProcessed.TrendTitle & " [" & objTrendProcessed.TrendUnitTitle & "]"
            'Ajouter les points de la série à la table
            For j = 0 To ReportItemsList.Count - 1
                'Créer le point à ajouter à la série
                Dim newSeriesPoint As New DevExpress.XtraCharts.SeriesPoint(ReportItemsList.Item(j).TrendDate, Math.Round(ReportItemsList.Item(j).TrendValue, 2))
                'Ajouter le point à la série
                newSeries.Points.Add(newSeriesPoint)
            Next
            'Ajouter la série au graphique
            graGraph.Series.Add(newSeries)

        Next

    End Sub

    ''' <summary>
    ''' Reads ReportsList, which only the second constructor fills before calling this. Called from
    ''' anywhere else, ReportsList is still Nothing.
    ''' </summary>
    Private Sub procLoadJobReportsTrends()

        'Cacher les legendes par défaut
        graGraph.Series(0).Visible = False
        ' The job series is added after these two, so it sits at index 2.
        graGraph.Series(1).Visible = False

        'Charger la série
        Dim newSeries As New DevExpress.XtraCharts.Series("Serie " & (2).ToString, DevExpress.XtraCharts.ViewType.Line)
        ' This replaces the name "Serie 2" given just above, and the legend shows it.
        newSeries.Name = JobEdited.JobTitle & " [" & JobEdited.APNUnit & "]"
        'Ajouter les points de la série à la table
        For j = 0 To ReportsList.Count - 1
            'Créer le point à ajouter à la série
            Dim newSeriesPoint As New DevExpress.XtraCharts.SeriesPoint(ReportsList.Item(j).DateTime, Math.Round(ReportsList.Item(j).APNValue, 2))
            'Ajouter le point à la série
            newSeries.Points.Add(newSeriesPoint)
        Next
        'Ajouter la série au graphique
        graGraph.Series.Add(newSeries)

    End Sub

#End Region

End Class
