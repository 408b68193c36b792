' Holds the state of one report item in the ctrlDRItem user control, behind properties whose
' setters also drive the layout, the background colour and the status image. The constructor
' copies a clsDRItem into those properties. RefreshData later reloads the port lists and each item
' table from a clsDRItem, aggregates consumptions and rebuilds the view through procSetUpView.
' Completion is tracked separately for the MA, CE and CO sections, and the three are combined into
' one overall flag. The expand buttons trade space between paired panels, so one panel of each
' pair is open while the other is collapsed.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit.Commands
Imports Newtonsoft.Json


Partial Public Class ctrlDRItem
    Inherits System.Windows.Forms.UserControl

    Public Property DRItemItemStamp() As String
        Get
            Return _DRItemItemStamp
        End Get
        Set(ByVal value As String)
            _DRItemItemStamp = value
        End Set
    End Property
    Public Property DRItemQueue() As Integer
        Get
            Return _DRItemQueue
        End Get
        Set(ByVal value As Integer)
            _DRItemQueue = value
        End Set
    End Property
    ''' <summary>
    ''' Setting the type also fixes the caption, its icon and the CO panel. For Sea, Manouvering and
    ''' Anchor the CO panel collapses to height 0 and is disabled. CO is then marked as not edited
    ''' and completed, so it can never hold the combined completion flag at False. Port opens the
    ''' panel to 360. Any other string leaves caption and panel untouched but still re-stacks the
    ''' panels.
    ''' </summary>
    Public Property DRIType() As String
        Get
            Return _DRIType
        End Get
        Set(ByVal value As String)
            _DRIType = value
            Select Case _DRIType
                Case "Sea"
                    lblDRItemCaption.Text = "Sea"
                    lblDRItemCaption.ImageOptions.ImageIndex = 0
                    panItemBodyCO.Height = 0
                    panItemBodyCO.Enabled = False
                    DRCOItemIsEdited = False
                    DRItemCOIsCompleted = True
                Case "Manouvering"
                    lblDRItemCaption.Text = "Maneuvering"
                    lblDRItemCaption.ImageOptions.ImageIndex = 1
                    panItemBodyCO.Height = 0
                    panItemBodyCO.Enabled = False
                    DRCOItemIsEdited = False
                    DRItemCOIsCompleted = True
                Case "Anchor"
                    lblDRItemCaption.Text = "Anchor"
                    lblDRItemCaption.ImageOptions.ImageIndex = 2
                    panItemBodyCO.Height = 0
                    panItemBodyCO.Enabled = False
                    DRCOItemIsEdited = False
                    DRItemCOIsCompleted = True
                Case "Port"
                    lblDRItemCaption.Text = "Port"
                    lblDRItemCaption.ImageOptions.ImageIndex = 3
                    panItemBodyCO.Height = 360
                    panItemBodyCO.Enabled = True
            End Select
            ' Stacks the panels as CE below MA and CO below CE, then sizes the control to CO's
            ' bottom plus 3. Example: MA at Top 0 with Height 200 and CE with Height 150 give
            ' CE.Top 200 and CO.Top 350, and a Port item becomes 350 + 360 + 3 = 713 high.
            panItemBodyCE.Top = panItemBodyMA.Top + panItemBodyMA.Height
            panItemBodyCO.Top = panItemBodyCE.Top + panItemBodyCE.Height
            Me.Height = panItemBodyCO.Top + panItemBodyCO.Height + 3
        End Set
    End Property
    Public Property DRItemStatusView() As String
        Get
            Return _DRItemStatusView
        End Get
        Set(ByVal value As String)
            _DRItemStatusView = value
        End Set
    End Property
    ''' <summary>
    ''' Selection is shown only through the background colour: ActiveCaption when selected, Control
    ''' otherwise.
    ''' </summary>
    Public Property DRItemIsSelected() As Boolean
        Get
            Return _DRItemIsSelected
        End Get
        Set(ByVal value As Boolean)
            _DRItemIsSelected = value
            Select Case _DRItemIsSelected
                Case True
                    Me.BackColor = SystemColors.ActiveCaption
                Case False
                    Me.BackColor = SystemColors.Control
            End Select
        End Set
    End Property
    Public Property DRIsLoadingData() As Boolean
        Get
            Return _DRIsLoadingData
        End Get
        Set(ByVal value As Boolean)
            _DRIsLoadingData = value
        End Set
    End Property
    ''' <summary>
    ''' Writes the backing field of DRItemStatusView directly as "Edit" or "View", then rebuilds the
    ''' view. This runs on every assignment, even when the value does not change.
    ''' </summary>
    Public Property DRItemIsEdited() As Boolean
        Get
            Return _DRItemIsEdited
        End Get
        Set(ByVal value As Boolean)
            _DRItemIsEdited = value
            Select Case _DRItemIsEdited
                Case True
                    _DRItemStatusView = "Edit"
                    procSetUpView()
                Case False
                    _DRItemStatusView = "View"
                    procSetUpView()
            End Select
        End Set
    End Property
    Public Property DRItemIsNew() As Boolean
        Get
            Return _DRItemIsNew
        End Get
        Set(ByVal value As Boolean)
            _DRItemIsNew = value
        End Set
    End Property
    Public Property DRMAItemIsEdited() As Boolean
        Get
            Return _DRMAItemIsEdited
        End Get
        Set(ByVal value As Boolean)
            _DRMAItemIsEdited = value
        End Set
    End Property
    Public Property DRCEItemIsEdited() As Boolean
        Get
            Return _DRCEItemIsEdited
        End Get
        Set(ByVal value As Boolean)
            _DRCEItemIsEdited = value
        End Set
    End Property
    Public Property DRCOItemIsEdited() As Boolean
        Get
            Return _DRCOItemIsEdited
        End Get
        Set(ByVal value As Boolean)
            _DRCOItemIsEdited = value
        End Set
    End Property
    ''' <summary>
    ''' The status picture changes only when this property is assigned: image 2 for completed, image
    ''' 0 otherwise. The section setters below update the field but not the picture.
    ''' </summary>
    Public Property DRItemIsCompleted() As Boolean
        Get
            Return _DRItemIsCompleted
        End Get
        Set(ByVal value As Boolean)
            _DRItemIsCompleted = value
            If _DRItemIsCompleted Then
                tlpanpicDRItemStatusPicture.Image = imlStatusDX.Images(2)

            Else
                tlpanpicDRItemStatusPicture.Image = imlStatusDX.Images(0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Each section setter recomputes the overall flag as MA And CE And CO. For example, MA True,
    ''' CE True and CO False give False.
    ''' </summary>
    Public Property DRItemMAIsCompleted() As Boolean
        Get
            Return _DRItemMAIsCompleted
        End Get
        Set(ByVal value As Boolean)
            _DRItemMAIsCompleted = value
            If _DRItemMAIsCompleted And _DRItemCEIsCompleted And _DRItemCOIsCompleted Then
                _DRItemIsCompleted = True

            Else
                _DRItemIsCompleted = False
            End If
        End Set
    End Property
    Public Property DRItemCEIsCompleted() As Boolean
        Get
            Return _DRItemCEIsCompleted
        End Get
        Set(ByVal value As Boolean)
            _DRItemCEIsCompleted = value
            If _DRItemMAIsCompleted And _DRItemCEIsCompleted And _DRItemCOIsCompleted Then
                _DRItemIsCompleted = True
            Else
                _DRItemIsCompleted = False
            End If
        End Set
    End Property
    Public Property DRItemCOIsCompleted() As Boolean
        Get
            Return _DRItemCOIsCompleted
        End Get
        Set(ByVal value As Boolean)
            _DRItemCOIsCompleted = value
            If _DRItemMAIsCompleted And _DRItemCEIsCompleted And _DRItemCOIsCompleted Then
                _DRItemIsCompleted = True
            Else
                _DRItemIsCompleted = False
            End If
        End Set
    End Property
    Public Property DRItemLocation() As String
        Get
            Return _DRItemLocation
        End Get
        Set(ByVal value As String)
            _DRItemLocation = value
        End Set
    End Property
    Public Property DRDatabaseConnectionString() As String
        Get
            Return _DRDatabaseConnectionString
        End Get
        Set(ByVal value As String)
            _DRDatabaseConnectionString = value
        End Set
    End Property
    Public Property DRVesselIMONo() As String
        Get
            Return _DRVesselIMONo
        End Get
        Set(ByVal value As String)
            _DRVesselIMONo = value
        End Set
    End Property
    Public SplittersPostionsInitial As New modCls.clsFrameInternalSettings()
    Public SplittersPostionsFinal As New modCls.clsFrameInternalSettings()
    ''' <summary>
    ''' Hour offset taken from the clsDRItem in the constructor; it stays 0 until then.
    ''' </summary>
    Private DRITimeZone As Integer = 0
    ''' <summary>
    ''' The type is assigned before the dates because its setter lays out the CO panel. Assigning
    ''' DRItemIsEdited already calls procSetUpView, before the connection string and the vessel are
    ''' stored. DRIsLoadingData is left True here; the constructor itself never resets it to False.
    ''' </summary>
    Public Sub New(ByVal DatabaseConnectionString As String, ByVal VesselIMONo As String, ByVal DRItem As clsDRItem, ByVal IsBottom As Boolean, ByRef OwnerForm As Form)
        InitializeComponent()
        Me.DRItemItemStamp = DRItem.ItemStamp
        Me.DRItemQueue = DRItem.Count
        Me.DRIType = DRItem.Type
        ' The discharge and load date pickers are filled only for Port items. Other types keep the
        ' pickers' own initial values.
        If Me.DRIType = "Port" Then
            Me.dtpCODisCome.Value = DRItem.DateDiscBegin
            Me.dtpCODisComp.Value = DRItem.DateDiscEnd
            Me.dtpCOLoadCome.Value = DRItem.DateLoadBegin
            Me.dtpCOLoadComp.Value = DRItem.DateLoadEnd
        End If

        Me.DRItemIsEdited = DRItem.IsEdited
        Me.DRItemIsNew = DRItem.IsNew
        Me.DRItemIsSelected = False
        Me.DRIsLoadingData = True
        ' IsBottom False gives location "M", and True gives "B".
        Select Case IsBottom
            Case False
                Me.DRItemLocation = "M"
            Case True
                Me.DRItemLocation = "B"
        End Select
        Me.DRDatabaseConnectionString = DatabaseConnectionString
        Me.DRVesselIMONo = VesselIMONo
        Me.MyOwnerForm = OwnerForm
        DRITimeZone = DRItem.TimeZone
    End Sub

    ''' <summary>
    ''' Consumption and delivery share a fixed 270 pixels: the expanded panel is 228 high and the
    ''' other 42. Delivery's Top always follows consumption's height, and image index 1 marks the
    ''' expanded button. Clicking while consumption is already open hands the space to delivery.
    ''' </summary>
    Private Sub cbtExpandConsumption_Click(sender As Object, e As EventArgs) Handles cbtExpandConsumption.Click
        If flpanConsumption.Height <> 228 Then
            flpanConsumption.Height = 228
            flpanDelivery.Height = 42
            flpanDelivery.Top = flpanConsumption.Top + 228
            cbtExpandConsumption.ImageIndex = 1
            cbtExpandDelivery.ImageIndex = 0
        Else
            flpanConsumption.Height = 42
            flpanDelivery.Height = 228
            flpanDelivery.Top = flpanConsumption.Top + 42
            cbtExpandConsumption.ImageIndex = 0
            cbtExpandDelivery.ImageIndex = 1
        End If
    End Sub
    ''' <summary>
    ''' Mirror of the consumption toggle. Opening delivery collapses consumption, and clicking again
    ''' while delivery is open gives the 228 back to consumption.
    ''' </summary>
    Private Sub cbtExpandDelivery_Click(sender As Object, e As EventArgs) Handles cbtExpandDelivery.Click
        If flpanDelivery.Height <> 228 Then
            flpanConsumption.Height = 42
            flpanDelivery.Height = 228
            flpanDelivery.Top = flpanConsumption.Top + 42
            cbtExpandConsumption.ImageIndex = 0
            cbtExpandDelivery.ImageIndex = 1
        Else
            flpanConsumption.Height = 228
            flpanDelivery.Height = 42
            flpanDelivery.Top = flpanConsumption.Top + 228
            cbtExpandConsumption.ImageIndex = 1
            cbtExpandDelivery.ImageIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Same toggle for the discharge and load pair, using 108 expanded and 42 collapsed, with load
    ''' positioned under discharge.
    ''' </summary>
    Private Sub cbtExpandDischarge_Click(sender As Object, e As EventArgs) Handles cbtExpandDischarge.Click
        If flpanDischarge.Height <> 108 Then
            flpanDischarge.Height = 108
            flpanLoad.Height = 42
            flpanLoad.Top = flpanDischarge.Top + 108
            cbtExpandDischarge.ImageIndex = 1
            cbtExpandLoad.ImageIndex = 0
        Else
            flpanDischarge.Height = 42
            flpanLoad.Height = 108
            flpanLoad.Top = flpanDischarge.Top + 42
            cbtExpandDischarge.ImageIndex = 0
            cbtExpandLoad.ImageIndex = 1
        End If
    End Sub
    ''' <summary>
    ''' Mirror of the discharge toggle, with the load panel's Top recomputed from discharge's new
    ''' height.
    ''' </summary>
    Private Sub cbtExpandLoad_Click(sender As Object, e As EventArgs) Handles cbtExpandLoad.Click
        If flpanLoad.Height <> 108 Then
            flpanDischarge.Height = 42
            flpanLoad.Height = 108
            flpanLoad.Top = flpanDischarge.Top + 42
            cbtExpandDischarge.ImageIndex = 0
            cbtExpandLoad.ImageIndex = 1
        Else
            flpanDischarge.Height = 108
            flpanLoad.Height = 42
            flpanLoad.Top = flpanDischarge.Top + 108
            cbtExpandDischarge.ImageIndex = 1
            cbtExpandLoad.ImageIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Clears every error-provider marker first, so stale validation icons do not survive a reload.
    ''' A full refresh loads the port lists before the tables and before procRefreshDataDRItem
    ''' applies the item's own data. With FuelConsumptionsOnly only the fuel table reloads.
    ''' Consumption aggregation and view setup run on both paths.
    ''' </summary>
    Public Sub RefreshData(ByVal DRItem As clsDRItem, Optional ByVal FuelConsumptionsOnly As Boolean = False)
        provErrEntry.Clear()
        If FuelConsumptionsOnly = False Then
            procRefreshListsPorts()
            procRefreshTableFuelConsumption(DRItem)
            procRefreshTableOilConsumption(DRItem)
            procRefreshTableDocuments(DRItem)
            procRefreshTableDeliveries(DRItem)
            procRefreshTableDischarged(DRItem)
            procRefreshTableLoaded(DRItem)
            procRefreshTableStoppages(DRItem)
            procRefreshDataDRItem(DRItem)
        Else
            procRefreshTableFuelConsumption(DRItem)
        End If
        procAgregateConsumptions(DRItem)
        procSetUpView()
    End Sub

    Private Sub procRefreshListsPorts()
        ' With an empty connection string, both port lists are left exactly as they were.
        If _DRDatabaseConnectionString <> "" Then
            Dim sqlConnString As String = _DRDatabaseConnectionString
            Dim sqlConnection As New SqlConnection(sqlConnString)
            Dim sqlString As String = "SELECT PRT_PortName FROM Ports ORDER BY PRT_PortName"
            Dim sqlCommand As New SqlCommand(sqlString, sqlConnection)
            Dim dr As SqlDataReader = Nothing
            Try
                sqlConnection.Open()
                dr = sqlCommand.ExecuteReader()
                cmbMANextPort.Items.Clear()
                ' "-none-" is always the first next-port entry, ahead of the alphabetically
                ' ordered names.
                cmbMANextPort.Items.Add("-none-")
                Do While dr.Read
                    ' A null port name is added as an empty entry, so the combo keeps one item per
                    ' returned row.
                    If dr.Item("PRT_PortName") Is System.DBNull.Value Then
                        cmbMANextPort.Items.Add("")
                    Else
                        cmbMANextPort.Items.Add(dr.Item("PRT_PortName").ToString)
                    End If
                Loop
                dr.Close()
                sqlConnection.Close()
            Catch ex As Exception
                ' On failure the message is shown and the reader and connection are closed.
                ' Entries read before the error stay in the combo.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                If dr IsNot Nothing Then dr.Close()
                sqlConnection.Close()
            End Try
        End If

        If _DRDatabaseConnectionString <> "" Then
            ' The local-port list is rebuilt from the database on every refresh. A placeholder
            ' clsPortLocal named "-none-" is inserted at index 0 before it is bound as the
            ' lookup's data source.
            PortsLocalList = New clsPortLocalList(_DRDatabaseConnectionString)
            Dim portLocal = New clsPortLocal(_DRDatabaseConnectionString)
            portLocal.PortNameLocal = "-none-"
            PortsLocalList.Insert(0, portLocal)
            cmbMAPortsLocal.Properties.DataSource = PortsLocalList
            cmbMAPortsLocal.Refresh()
        End If
    End Sub

End Class
