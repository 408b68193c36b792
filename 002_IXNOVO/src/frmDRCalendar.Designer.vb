<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmDRCalendar
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim MiniMap8 As DevExpress.XtraMap.MiniMap = New DevExpress.XtraMap.MiniMap()
        Dim FixedMiniMapBehavior4 As DevExpress.XtraMap.FixedMiniMapBehavior = New DevExpress.XtraMap.FixedMiniMapBehavior()
        Dim MapOverlay2 As DevExpress.XtraMap.MapOverlay = New DevExpress.XtraMap.MapOverlay()
        Dim MapOverlayImageItem2 As DevExpress.XtraMap.MapOverlayImageItem = New DevExpress.XtraMap.MapOverlayImageItem()
        Dim DailyPrintStyle3 As DevExpress.XtraScheduler.Printing.DailyPrintStyle = New DevExpress.XtraScheduler.Printing.DailyPrintStyle()
        Dim WeeklyPrintStyle3 As DevExpress.XtraScheduler.Printing.WeeklyPrintStyle = New DevExpress.XtraScheduler.Printing.WeeklyPrintStyle()
        Dim MonthlyPrintStyle3 As DevExpress.XtraScheduler.Printing.MonthlyPrintStyle = New DevExpress.XtraScheduler.Printing.MonthlyPrintStyle()
        Dim TriFoldPrintStyle3 As DevExpress.XtraScheduler.Printing.TriFoldPrintStyle = New DevExpress.XtraScheduler.Printing.TriFoldPrintStyle()
        Dim CalendarDetailsPrintStyle3 As DevExpress.XtraScheduler.Printing.CalendarDetailsPrintStyle = New DevExpress.XtraScheduler.Printing.CalendarDetailsPrintStyle()
        Dim MemoPrintStyle3 As DevExpress.XtraScheduler.Printing.MemoPrintStyle = New DevExpress.XtraScheduler.Printing.MemoPrintStyle()
        Dim TimeRuler3 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler()
        Dim TimeRuler4 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler()
        Dim TimeRuler5 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDRCalendar))
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.MiniMapImageTilesLayer29 = New DevExpress.XtraMap.MiniMapImageTilesLayer()
        Me.BingMapDataProvider27 = New DevExpress.XtraMap.BingMapDataProvider()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.tabpanViews = New DevExpress.Utils.Layout.TablePanel()
        Me.mapDetailView = New DevExpress.XtraMap.MapControl()
        Me.ShipsPositions = New DevExpress.XtraMap.VectorItemsLayer()
        Me.ImageLayer1 = New DevExpress.XtraMap.ImageLayer()
        Me.BingMapDataProvider1 = New DevExpress.XtraMap.BingMapDataProvider()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.calCalendar = New DevExpress.XtraScheduler.SchedulerControl()
        Me.CalendarDataStorage = New DevExpress.XtraScheduler.SchedulerDataStorage(Me.components)
        Me.ClsDRCalendarItemBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.svgList = New DevExpress.Utils.SvgImageCollection(Me.components)
        Me.docviewDetailsView = New DevExpress.XtraPrinting.Preview.DocumentViewer()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.chkDetailView = New DevExpress.XtraEditors.CheckButton()
        Me.chkMapView = New DevExpress.XtraEditors.CheckButton()
        Me.cbtPortReport = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtOperatingReport = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtHelp = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtPrintCalendar = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtPrintDetails = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtPrintMap = New DevExpress.XtraEditors.SimpleButton()
        Me.progAppointmentsUpdate = New DevExpress.XtraEditors.ProgressBarControl()
        Me.TablePanel2 = New DevExpress.Utils.Layout.TablePanel()
        Me.txtSearchCalendar = New DevExpress.XtraEditors.ButtonEdit()
        Me.cmbFilterCalendar = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.backwCalendarData = New System.ComponentModel.BackgroundWorker()
        Me.MiniMapImageTilesLayer1 = New DevExpress.XtraMap.MiniMapImageTilesLayer()
        Me.BingMapDataProvider2 = New DevExpress.XtraMap.BingMapDataProvider()
        Me.MiniMapImageTilesLayer2 = New DevExpress.XtraMap.MiniMapImageTilesLayer()
        Me.BingMapDataProvider3 = New DevExpress.XtraMap.BingMapDataProvider()
        Me.MiniMapImageTilesLayer3 = New DevExpress.XtraMap.MiniMapImageTilesLayer()
        Me.BingMapDataProvider4 = New DevExpress.XtraMap.BingMapDataProvider()
        Me.MiniMapImageTilesLayer4 = New DevExpress.XtraMap.MiniMapImageTilesLayer()
        Me.BingMapDataProvider5 = New DevExpress.XtraMap.BingMapDataProvider()
        Me.MiniMapImageTilesLayer5 = New DevExpress.XtraMap.MiniMapImageTilesLayer()
        Me.BingMapDataProvider6 = New DevExpress.XtraMap.BingMapDataProvider()
        Me.MiniMapImageTilesLayer6 = New DevExpress.XtraMap.MiniMapImageTilesLayer()
        Me.BingMapDataProvider7 = New DevExpress.XtraMap.BingMapDataProvider()
        Me.MiniMapImageTilesLayer8 = New DevExpress.XtraMap.MiniMapImageTilesLayer()
        Me.BingMapDataProvider9 = New DevExpress.XtraMap.BingMapDataProvider()
        Me.MiniMapImageTilesLayer7 = New DevExpress.XtraMap.MiniMapImageTilesLayer()
        Me.BingMapDataProvider8 = New DevExpress.XtraMap.BingMapDataProvider()
        Me.MiniMapImageTilesLayer9 = New DevExpress.XtraMap.MiniMapImageTilesLayer()
        Me.BingMapDataProvider10 = New DevExpress.XtraMap.BingMapDataProvider()
        Me.MiniMapImageTilesLayer10 = New DevExpress.XtraMap.MiniMapImageTilesLayer()
        Me.BingMapDataProvider11 = New DevExpress.XtraMap.BingMapDataProvider()
        Me.MiniMapImageTilesLayer11 = New DevExpress.XtraMap.MiniMapImageTilesLayer()
        Me.BingMapDataProvider12 = New DevExpress.XtraMap.BingMapDataProvider()
        Me.MiniMapImageTilesLayer12 = New DevExpress.XtraMap.MiniMapImageTilesLayer()
        Me.BingMapDataProvider13 = New DevExpress.XtraMap.BingMapDataProvider()
        Me.MiniMapImageTilesLayer13 = New DevExpress.XtraMap.MiniMapImageTilesLayer()
        Me.BingMapDataProvider14 = New DevExpress.XtraMap.BingMapDataProvider()
        Me.MiniMapImageTilesLayer14 = New DevExpress.XtraMap.MiniMapImageTilesLayer()
        Me.BingMapDataProvider15 = New DevExpress.XtraMap.BingMapDataProvider()
        Me.MiniMapImageTilesLayer15 = New DevExpress.XtraMap.MiniMapImageTilesLayer()
        Me.BingMapDataProvider16 = New DevExpress.XtraMap.BingMapDataProvider()
        Me.MiniMapImageTilesLayer16 = New DevExpress.XtraMap.MiniMapImageTilesLayer()
        Me.BingMapDataProvider17 = New DevExpress.XtraMap.BingMapDataProvider()
        Me.MiniMapImageTilesLayer17 = New DevExpress.XtraMap.MiniMapImageTilesLayer()
        Me.BingMapDataProvider18 = New DevExpress.XtraMap.BingMapDataProvider()
        Me.MiniMapImageTilesLayer18 = New DevExpress.XtraMap.MiniMapImageTilesLayer()
        Me.BingMapDataProvider19 = New DevExpress.XtraMap.BingMapDataProvider()
        Me.MiniMapImageTilesLayer19 = New DevExpress.XtraMap.MiniMapImageTilesLayer()
        Me.BingMapDataProvider20 = New DevExpress.XtraMap.BingMapDataProvider()
        Me.pngList = New DevExpress.Utils.ImageCollection(Me.components)
        Me.MiniMapImageTilesLayer20 = New DevExpress.XtraMap.MiniMapImageTilesLayer()
        Me.BingMapDataProvider21 = New DevExpress.XtraMap.BingMapDataProvider()
        Me.MiniMapImageTilesLayer21 = New DevExpress.XtraMap.MiniMapImageTilesLayer()
        Me.BingMapDataProvider22 = New DevExpress.XtraMap.BingMapDataProvider()
        Me.MiniMapImageTilesLayer22 = New DevExpress.XtraMap.MiniMapImageTilesLayer()
        Me.MiniMapImageTilesLayer23 = New DevExpress.XtraMap.MiniMapImageTilesLayer()
        Me.BingMapDataProvider23 = New DevExpress.XtraMap.BingMapDataProvider()
        Me.MiniMapImageTilesLayer24 = New DevExpress.XtraMap.MiniMapImageTilesLayer()
        Me.BingMapDataProvider24 = New DevExpress.XtraMap.BingMapDataProvider()
        Me.MiniMapImageTilesLayer25 = New DevExpress.XtraMap.MiniMapImageTilesLayer()
        Me.MiniMapImageTilesLayer26 = New DevExpress.XtraMap.MiniMapImageTilesLayer()
        Me.BingMapDataProvider25 = New DevExpress.XtraMap.BingMapDataProvider()
        Me.MiniMapImageTilesLayer27 = New DevExpress.XtraMap.MiniMapImageTilesLayer()
        Me.BingMapDataProvider26 = New DevExpress.XtraMap.BingMapDataProvider()
        Me.MiniMapImageTilesLayer28 = New DevExpress.XtraMap.MiniMapImageTilesLayer()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.tabpanViews, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanViews.SuspendLayout()
        CType(Me.mapDetailView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.calCalendar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CalendarDataStorage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsDRCalendarItemBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.svgList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.progAppointmentsUpdate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel2.SuspendLayout()
        CType(Me.txtSearchCalendar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFilterCalendar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pngList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MiniMapImageTilesLayer29
        '
        Me.MiniMapImageTilesLayer29.DataProvider = Me.BingMapDataProvider27
        '
        'BingMapDataProvider27
        '
        Me.BingMapDataProvider27.BingKey = "YOUR_BING_MAPS_KEY"
        Me.BingMapDataProvider27.Kind = DevExpress.XtraMap.BingMapKind.Area
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.tabpanViews)
        Me.tabpanBase.Controls.Add(Me.TablePanel1)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Margin = New System.Windows.Forms.Padding(4)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(1201, 810)
        Me.tabpanBase.TabIndex = 0
        '
        'tabpanViews
        '
        Me.tabpanBase.SetColumn(Me.tabpanViews, 0)
        Me.tabpanViews.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 50.0!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 50.0!, False), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 50.0!)})
        Me.tabpanViews.Controls.Add(Me.mapDetailView)
        Me.tabpanViews.Controls.Add(Me.PanelControl1)
        Me.tabpanViews.Controls.Add(Me.docviewDetailsView)
        Me.tabpanViews.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanViews.Location = New System.Drawing.Point(3, 53)
        Me.tabpanViews.Name = "tabpanViews"
        Me.tabpanBase.SetRow(Me.tabpanViews, 1)
        Me.tabpanViews.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.tabpanViews.Size = New System.Drawing.Size(1195, 754)
        Me.tabpanViews.TabIndex = 2
        '
        'mapDetailView
        '
        Me.tabpanViews.SetColumn(Me.mapDetailView, 2)
        Me.mapDetailView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mapDetailView.Layers.Add(Me.ShipsPositions)
        Me.mapDetailView.Layers.Add(Me.ImageLayer1)
        Me.mapDetailView.Location = New System.Drawing.Point(800, 3)
        Me.mapDetailView.Measurements.DistanceUnits = DevExpress.XtraMap.MeasureUnit.NauticalMile
        FixedMiniMapBehavior4.ZoomLevel = 0.3R
        MiniMap8.Behavior = FixedMiniMapBehavior4
        MiniMap8.Layers.Add(Me.MiniMapImageTilesLayer29)
        Me.mapDetailView.MiniMap = MiniMap8
        Me.mapDetailView.Name = "mapDetailView"
        MapOverlay2.Items.Add(MapOverlayImageItem2)
        Me.mapDetailView.Overlays.Add(MapOverlay2)
        Me.tabpanViews.SetRow(Me.mapDetailView, 0)
        Me.mapDetailView.Size = New System.Drawing.Size(392, 748)
        Me.mapDetailView.TabIndex = 3
        '
        'ShipsPositions
        '
        Me.ShipsPositions.AllowEditItems = False
        Me.ShipsPositions.ItemImageIndex = 0
        Me.ShipsPositions.ItemStyle.Fill = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ShipsPositions.Name = "Ship positions"
        '
        'ImageLayer1
        '
        Me.ImageLayer1.DataProvider = Me.BingMapDataProvider1
        '
        'BingMapDataProvider1
        '
        Me.BingMapDataProvider1.BingKey = "YOUR_BING_MAPS_KEY"
        Me.BingMapDataProvider1.Kind = DevExpress.XtraMap.BingMapKind.Area
        '
        'PanelControl1
        '
        Me.tabpanViews.SetColumn(Me.PanelControl1, 0)
        Me.PanelControl1.Controls.Add(Me.calCalendar)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl1.Name = "PanelControl1"
        Me.tabpanViews.SetRow(Me.PanelControl1, 0)
        Me.PanelControl1.Size = New System.Drawing.Size(392, 748)
        Me.PanelControl1.TabIndex = 2
        '
        'calCalendar
        '
        Me.calCalendar.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.Gantt
        Me.calCalendar.Appearance.Selection.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.calCalendar.Appearance.Selection.Options.UseFont = True
        Me.calCalendar.DataStorage = Me.CalendarDataStorage
        Me.calCalendar.DateNavigationBar.CalendarButton.Show = True
        Me.calCalendar.DateNavigationBar.ShowTodayButton = True
        Me.calCalendar.DateNavigationBar.ShowViewSelectorButton = True
        Me.calCalendar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.calCalendar.HtmlImages = Me.svgList
        Me.calCalendar.Location = New System.Drawing.Point(2, 2)
        Me.calCalendar.Margin = New System.Windows.Forms.Padding(4)
        Me.calCalendar.Name = "calCalendar"
        Me.calCalendar.OptionsBehavior.ShowRemindersForm = False
        Me.calCalendar.OptionsCustomization.AllowAppointmentConflicts = DevExpress.XtraScheduler.AppointmentConflictsMode.Forbidden
        Me.calCalendar.OptionsCustomization.AllowAppointmentCopy = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.calCalendar.OptionsCustomization.AllowAppointmentCreate = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.calCalendar.OptionsCustomization.AllowAppointmentDelete = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.calCalendar.OptionsCustomization.AllowAppointmentDrag = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.calCalendar.OptionsCustomization.AllowAppointmentDragBetweenResources = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.calCalendar.OptionsCustomization.AllowAppointmentMultiSelect = False
        Me.calCalendar.OptionsCustomization.AllowInplaceEditor = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.calCalendar.OptionsFlyout.SubjectAutoHeight = True
        Me.calCalendar.OptionsPrint.PrintPreviewFormKind = DevExpress.XtraScheduler.Printing.PrintPreviewFormKind.Standard
        Me.calCalendar.PaintStyleName = "Skin"
        DailyPrintStyle3.AppointmentFont = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DailyPrintStyle3.HeadingsFont = New System.Drawing.Font("Arial Narrow", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        WeeklyPrintStyle3.AppointmentFont = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        WeeklyPrintStyle3.HeadingsFont = New System.Drawing.Font("Arial Narrow", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        MonthlyPrintStyle3.AppointmentFont = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        MonthlyPrintStyle3.HeadingsFont = New System.Drawing.Font("Arial Narrow", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        TriFoldPrintStyle3.AppointmentFont = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        TriFoldPrintStyle3.HeadingsFont = New System.Drawing.Font("Arial Narrow", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        CalendarDetailsPrintStyle3.AppointmentFont = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        CalendarDetailsPrintStyle3.HeadingsFont = New System.Drawing.Font("Arial Narrow", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        MemoPrintStyle3.AppointmentFont = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        MemoPrintStyle3.HeadingsFont = New System.Drawing.Font("Arial Narrow", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.calCalendar.PrintStyles.Add(DailyPrintStyle3)
        Me.calCalendar.PrintStyles.Add(WeeklyPrintStyle3)
        Me.calCalendar.PrintStyles.Add(MonthlyPrintStyle3)
        Me.calCalendar.PrintStyles.Add(TriFoldPrintStyle3)
        Me.calCalendar.PrintStyles.Add(CalendarDetailsPrintStyle3)
        Me.calCalendar.PrintStyles.Add(MemoPrintStyle3)
        Me.calCalendar.Size = New System.Drawing.Size(388, 744)
        Me.calCalendar.Start = New Date(2020, 11, 2, 0, 0, 0, 0)
        Me.calCalendar.TabIndex = 0
        Me.calCalendar.Text = "Calendar"
        Me.calCalendar.Views.AgendaView.AppointmentDisplayOptions.AllowMultiLineSubject = True
        Me.calCalendar.Views.AgendaView.AppointmentDisplayOptions.ShowReminder = False
        Me.calCalendar.Views.DayView.Appearance.Selection.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.calCalendar.Views.DayView.Appearance.Selection.Options.UseFont = True
        Me.calCalendar.Views.DayView.AppointmentDisplayOptions.ShowClippedText = True
        Me.calCalendar.Views.DayView.AppointmentDisplayOptions.ShowReminder = False
        Me.calCalendar.Views.DayView.Enabled = False
        Me.calCalendar.Views.DayView.ShowAllDayArea = False
        Me.calCalendar.Views.DayView.TimeRulers.Add(TimeRuler3)
        Me.calCalendar.Views.FullWeekView.AppointmentDisplayOptions.AppointmentAutoHeight = True
        Me.calCalendar.Views.FullWeekView.AppointmentDisplayOptions.ShowClippedText = True
        Me.calCalendar.Views.FullWeekView.AppointmentDisplayOptions.ShowReminder = False
        Me.calCalendar.Views.FullWeekView.DisplayName = "Week Calendar"
        Me.calCalendar.Views.FullWeekView.Enabled = True
        Me.calCalendar.Views.FullWeekView.MenuCaption = "&Week Calendar"
        Me.calCalendar.Views.FullWeekView.ShortDisplayName = "Week Calendar"
        Me.calCalendar.Views.FullWeekView.ShowAllAppointmentsAtTimeCells = True
        Me.calCalendar.Views.FullWeekView.ShowAllDayArea = False
        Me.calCalendar.Views.FullWeekView.TimeRulers.Add(TimeRuler4)
        Me.calCalendar.Views.FullWeekView.WorkTime = New DevExpress.XtraScheduler.WorkTimeInterval(System.TimeSpan.Parse("08:00:00"), System.TimeSpan.Parse("16:00:00"))
        Me.calCalendar.Views.GanttView.AppointmentDisplayOptions.StatusDisplayType = DevExpress.XtraScheduler.AppointmentStatusDisplayType.Bounds
        Me.calCalendar.Views.GanttView.AppointmentDisplayOptions.TimeDisplayType = DevExpress.XtraScheduler.AppointmentTimeDisplayType.Text
        Me.calCalendar.Views.MonthView.AppointmentDisplayOptions.EndTimeVisibility = DevExpress.XtraScheduler.AppointmentTimeVisibility.Never
        Me.calCalendar.Views.MonthView.AppointmentDisplayOptions.StartTimeVisibility = DevExpress.XtraScheduler.AppointmentTimeVisibility.Never
        Me.calCalendar.Views.MonthView.AppointmentDisplayOptions.StretchAppointments = True
        Me.calCalendar.Views.TimelineView.Enabled = False
        Me.calCalendar.Views.TimelineView.StatusDisplayType = DevExpress.XtraScheduler.SchedulerViewStatusDisplayType.Never
        Me.calCalendar.Views.TimelineView.TimelineScrollBarVisible = True
        Me.calCalendar.Views.WeekView.DisplayName = "Other Week Calendar"
        Me.calCalendar.Views.WeekView.Enabled = False
        Me.calCalendar.Views.WorkWeekView.Enabled = False
        Me.calCalendar.Views.WorkWeekView.ShowAllDayArea = False
        Me.calCalendar.Views.WorkWeekView.TimeRulers.Add(TimeRuler5)
        Me.calCalendar.Views.YearView.MenuCaption = "&Year Calendar"
        Me.calCalendar.Views.YearView.UseOptimizedScrolling = False
        '
        'CalendarDataStorage
        '
        Me.CalendarDataStorage.AppointmentDependencies.AutoReload = False
        Me.CalendarDataStorage.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("DRCalendarItemStamp", "DRCalendarItemStamp"))
        Me.CalendarDataStorage.Appointments.DataSource = Me.ClsDRCalendarItemBindingSource
        Me.CalendarDataStorage.Appointments.Labels.CreateNewLabel(0, "None", "&None", System.Drawing.SystemColors.Window)
        Me.CalendarDataStorage.Appointments.Labels.CreateNewLabel(1, "Important", "&Important", System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(190, Byte), Integer)))
        Me.CalendarDataStorage.Appointments.Labels.CreateNewLabel(2, "Business", "&Business", System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(255, Byte), Integer)))
        Me.CalendarDataStorage.Appointments.Labels.CreateNewLabel(3, "Personal", "&Personal", System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(156, Byte), Integer)))
        Me.CalendarDataStorage.Appointments.Labels.CreateNewLabel(4, "Vacation", "&Vacation", System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(199, Byte), Integer)))
        Me.CalendarDataStorage.Appointments.Labels.CreateNewLabel(5, "Must Attend", "Must &Attend", System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(147, Byte), Integer)))
        Me.CalendarDataStorage.Appointments.Labels.CreateNewLabel(6, "Travel Required", "&Travel Required", System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(255, Byte), Integer)))
        Me.CalendarDataStorage.Appointments.Labels.CreateNewLabel(7, "Needs Preparation", "&Needs Preparation", System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(152, Byte), Integer)))
        Me.CalendarDataStorage.Appointments.Labels.CreateNewLabel(8, "Birthday", "&Birthday", System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(233, Byte), Integer)))
        Me.CalendarDataStorage.Appointments.Labels.CreateNewLabel(9, "Anniversary", "&Anniversary", System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(223, Byte), Integer)))
        Me.CalendarDataStorage.Appointments.Labels.CreateNewLabel(10, "Phone Call", "Phone &Call", System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(165, Byte), Integer)))
        Me.CalendarDataStorage.Appointments.Mappings.[End] = "DateHourEnd"
        Me.CalendarDataStorage.Appointments.Mappings.Start = "DateHourBegin"
        Me.CalendarDataStorage.Appointments.Mappings.Status = Nothing
        Me.CalendarDataStorage.Labels.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentLabelCustomFieldMapping())
        '
        'ClsDRCalendarItemBindingSource
        '
        Me.ClsDRCalendarItemBindingSource.DataSource = GetType(IXNOVO.clsDRCalendarItem)
        '
        'svgList
        '
        Me.svgList.Add("mapit", "image://svgimages/outlook inspired/mapit.svg")
        Me.svgList.Add("detailed", "image://svgimages/outlook inspired/detailed.svg")
        '
        'docviewDetailsView
        '
        Me.docviewDetailsView.AutoScroll = True
        Me.tabpanViews.SetColumn(Me.docviewDetailsView, 1)
        Me.docviewDetailsView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.docviewDetailsView.IsMetric = True
        Me.docviewDetailsView.Location = New System.Drawing.Point(401, 3)
        Me.docviewDetailsView.Name = "docviewDetailsView"
        Me.tabpanViews.SetRow(Me.docviewDetailsView, 0)
        Me.docviewDetailsView.ShowPageMargins = False
        Me.docviewDetailsView.Size = New System.Drawing.Size(392, 748)
        Me.docviewDetailsView.TabIndex = 1
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 175.2001!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 191.2002!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 98.98!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 1.02!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 100.0!)})
        Me.TablePanel1.Controls.Add(Me.StackPanel1)
        Me.TablePanel1.Controls.Add(Me.progAppointmentsUpdate)
        Me.TablePanel1.Controls.Add(Me.TablePanel2)
        Me.TablePanel1.Controls.Add(Me.cmbFilterCalendar)
        Me.TablePanel1.Location = New System.Drawing.Point(0, 0)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 0)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(1201, 50)
        Me.TablePanel1.TabIndex = 1
        '
        'StackPanel1
        '
        Me.TablePanel1.SetColumn(Me.StackPanel1, 2)
        Me.StackPanel1.Controls.Add(Me.chkDetailView)
        Me.StackPanel1.Controls.Add(Me.chkMapView)
        Me.StackPanel1.Controls.Add(Me.cbtPortReport)
        Me.StackPanel1.Controls.Add(Me.cbtOperatingReport)
        Me.StackPanel1.Controls.Add(Me.cbtHelp)
        Me.StackPanel1.Controls.Add(Me.cbtPrintCalendar)
        Me.StackPanel1.Controls.Add(Me.cbtPrintDetails)
        Me.StackPanel1.Controls.Add(Me.cbtPrintMap)
        Me.StackPanel1.Location = New System.Drawing.Point(370, 4)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.StackPanel1.Name = "StackPanel1"
        Me.TablePanel1.SetRow(Me.StackPanel1, 0)
        Me.StackPanel1.Size = New System.Drawing.Size(719, 42)
        Me.StackPanel1.TabIndex = 3
        '
        'chkDetailView
        '
        Me.chkDetailView.ImageOptions.ImageIndex = 1
        Me.chkDetailView.ImageOptions.ImageList = Me.svgList
        Me.chkDetailView.Location = New System.Drawing.Point(3, 6)
        Me.chkDetailView.Name = "chkDetailView"
        Me.chkDetailView.Size = New System.Drawing.Size(85, 29)
        Me.chkDetailView.TabIndex = 13
        Me.chkDetailView.TabStop = False
        Me.chkDetailView.Text = "Details"
        '
        'chkMapView
        '
        Me.chkMapView.ImageOptions.ImageIndex = 0
        Me.chkMapView.ImageOptions.ImageList = Me.svgList
        Me.chkMapView.Location = New System.Drawing.Point(94, 6)
        Me.chkMapView.Name = "chkMapView"
        Me.chkMapView.Size = New System.Drawing.Size(85, 29)
        Me.chkMapView.TabIndex = 14
        Me.chkMapView.TabStop = False
        Me.chkMapView.Text = "Map"
        '
        'cbtPortReport
        '
        Me.cbtPortReport.AllowFocus = False
        Me.cbtPortReport.Location = New System.Drawing.Point(187, 6)
        Me.cbtPortReport.Margin = New System.Windows.Forms.Padding(5)
        Me.cbtPortReport.Name = "cbtPortReport"
        Me.cbtPortReport.Size = New System.Drawing.Size(90, 29)
        Me.cbtPortReport.TabIndex = 10
        Me.cbtPortReport.TabStop = False
        Me.cbtPortReport.Text = "Port report"
        Me.cbtPortReport.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtOperatingReport
        '
        Me.cbtOperatingReport.AllowFocus = False
        Me.cbtOperatingReport.Location = New System.Drawing.Point(287, 6)
        Me.cbtOperatingReport.Margin = New System.Windows.Forms.Padding(5)
        Me.cbtOperatingReport.Name = "cbtOperatingReport"
        Me.cbtOperatingReport.Size = New System.Drawing.Size(110, 29)
        Me.cbtOperatingReport.TabIndex = 11
        Me.cbtOperatingReport.TabStop = False
        Me.cbtOperatingReport.Text = "Operating report"
        Me.cbtOperatingReport.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtHelp
        '
        Me.cbtHelp.AllowFocus = False
        Me.cbtHelp.ImageOptions.Image = CType(resources.GetObject("cbtHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.cbtHelp.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtHelp.Location = New System.Drawing.Point(407, 6)
        Me.cbtHelp.Margin = New System.Windows.Forms.Padding(5)
        Me.cbtHelp.Name = "cbtHelp"
        Me.cbtHelp.Size = New System.Drawing.Size(29, 29)
        Me.cbtHelp.TabIndex = 8
        '
        'cbtPrintCalendar
        '
        Me.cbtPrintCalendar.AllowFocus = False
        Me.cbtPrintCalendar.ImageOptions.Image = CType(resources.GetObject("cbtPrintCalendar.ImageOptions.Image"), System.Drawing.Image)
        Me.cbtPrintCalendar.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtPrintCalendar.Location = New System.Drawing.Point(446, 6)
        Me.cbtPrintCalendar.Margin = New System.Windows.Forms.Padding(5)
        Me.cbtPrintCalendar.Name = "cbtPrintCalendar"
        Me.cbtPrintCalendar.Size = New System.Drawing.Size(90, 29)
        Me.cbtPrintCalendar.TabIndex = 9
        Me.cbtPrintCalendar.Text = "Calendar"
        '
        'cbtPrintDetails
        '
        Me.cbtPrintDetails.AllowFocus = False
        Me.cbtPrintDetails.ImageOptions.Image = CType(resources.GetObject("cbtPrintDetails.ImageOptions.Image"), System.Drawing.Image)
        Me.cbtPrintDetails.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtPrintDetails.Location = New System.Drawing.Point(546, 6)
        Me.cbtPrintDetails.Margin = New System.Windows.Forms.Padding(5)
        Me.cbtPrintDetails.Name = "cbtPrintDetails"
        Me.cbtPrintDetails.Size = New System.Drawing.Size(90, 29)
        Me.cbtPrintDetails.TabIndex = 15
        Me.cbtPrintDetails.Text = "Details"
        '
        'cbtPrintMap
        '
        Me.cbtPrintMap.AllowFocus = False
        Me.cbtPrintMap.ImageOptions.Image = CType(resources.GetObject("cbtPrintMap.ImageOptions.Image"), System.Drawing.Image)
        Me.cbtPrintMap.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtPrintMap.Location = New System.Drawing.Point(646, 6)
        Me.cbtPrintMap.Margin = New System.Windows.Forms.Padding(5)
        Me.cbtPrintMap.Name = "cbtPrintMap"
        Me.cbtPrintMap.Size = New System.Drawing.Size(70, 29)
        Me.cbtPrintMap.TabIndex = 16
        Me.cbtPrintMap.Text = "Map"
        '
        'progAppointmentsUpdate
        '
        Me.TablePanel1.SetColumn(Me.progAppointmentsUpdate, 4)
        Me.progAppointmentsUpdate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.progAppointmentsUpdate.Location = New System.Drawing.Point(1105, 4)
        Me.progAppointmentsUpdate.Margin = New System.Windows.Forms.Padding(4)
        Me.progAppointmentsUpdate.Name = "progAppointmentsUpdate"
        Me.progAppointmentsUpdate.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Broken
        Me.progAppointmentsUpdate.Properties.ShowTitle = True
        Me.TablePanel1.SetRow(Me.progAppointmentsUpdate, 0)
        Me.progAppointmentsUpdate.Size = New System.Drawing.Size(92, 42)
        Me.progAppointmentsUpdate.TabIndex = 2
        Me.progAppointmentsUpdate.ToolTip = "Progress of calendar data collection"
        Me.progAppointmentsUpdate.Visible = False
        '
        'TablePanel2
        '
        Me.TablePanel1.SetColumn(Me.TablePanel2, 1)
        Me.TablePanel2.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel2.Controls.Add(Me.txtSearchCalendar)
        Me.TablePanel2.Location = New System.Drawing.Point(175, 0)
        Me.TablePanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel2.Name = "TablePanel2"
        Me.TablePanel1.SetRow(Me.TablePanel2, 0)
        Me.TablePanel2.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 22.8!)})
        Me.TablePanel2.Size = New System.Drawing.Size(191, 50)
        Me.TablePanel2.TabIndex = 1
        '
        'txtSearchCalendar
        '
        Me.txtSearchCalendar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSearchCalendar.Location = New System.Drawing.Point(4, 4)
        Me.txtSearchCalendar.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearchCalendar.Name = "txtSearchCalendar"
        Me.txtSearchCalendar.Properties.AdvancedModeOptions.Label = "Search"
        Me.txtSearchCalendar.Properties.AutoHeight = False
        EditorButtonImageOptions3.Image = My.Resources.Resources.Loope_16
        EditorButtonImageOptions4.Image = My.Resources.Resources.Cross_16
        Me.txtSearchCalendar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtSearchCalendar.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtSearchCalendar.Size = New System.Drawing.Size(184, 42)
        Me.txtSearchCalendar.TabIndex = 0
        Me.txtSearchCalendar.ToolTip = "Search in calendar"
        '
        'cmbFilterCalendar
        '
        Me.TablePanel1.SetColumn(Me.cmbFilterCalendar, 0)
        Me.cmbFilterCalendar.EditValue = "No filter"
        Me.cmbFilterCalendar.Location = New System.Drawing.Point(4, 4)
        Me.cmbFilterCalendar.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbFilterCalendar.Name = "cmbFilterCalendar"
        Me.cmbFilterCalendar.Properties.AdvancedModeOptions.Label = "Filter"
        Me.cmbFilterCalendar.Properties.AutoHeight = False
        Me.cmbFilterCalendar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.cmbFilterCalendar.Properties.Items.AddRange(New Object() {"No filter", "Ports only", "Fuel deliveries", "Oil deliveries"})
        Me.cmbFilterCalendar.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.TablePanel1.SetRow(Me.cmbFilterCalendar, 0)
        Me.cmbFilterCalendar.Size = New System.Drawing.Size(167, 42)
        Me.cmbFilterCalendar.TabIndex = 0
        '
        'backwCalendarData
        '
        Me.backwCalendarData.WorkerSupportsCancellation = True
        '
        'MiniMapImageTilesLayer1
        '
        Me.MiniMapImageTilesLayer1.DataProvider = Me.BingMapDataProvider2
        '
        'BingMapDataProvider2
        '
        Me.BingMapDataProvider2.BingKey = "YOUR_BING_MAPS_KEY"
        Me.BingMapDataProvider2.Kind = DevExpress.XtraMap.BingMapKind.Area
        '
        'MiniMapImageTilesLayer2
        '
        Me.MiniMapImageTilesLayer2.DataProvider = Me.BingMapDataProvider3
        '
        'BingMapDataProvider3
        '
        Me.BingMapDataProvider3.BingKey = "YOUR_BING_MAPS_KEY"
        Me.BingMapDataProvider3.Kind = DevExpress.XtraMap.BingMapKind.Area
        '
        'MiniMapImageTilesLayer3
        '
        Me.MiniMapImageTilesLayer3.DataProvider = Me.BingMapDataProvider4
        '
        'BingMapDataProvider4
        '
        Me.BingMapDataProvider4.BingKey = "YOUR_BING_MAPS_KEY"
        Me.BingMapDataProvider4.Kind = DevExpress.XtraMap.BingMapKind.Area
        '
        'MiniMapImageTilesLayer4
        '
        Me.MiniMapImageTilesLayer4.DataProvider = Me.BingMapDataProvider5
        '
        'BingMapDataProvider5
        '
        Me.BingMapDataProvider5.BingKey = "YOUR_BING_MAPS_KEY"
        Me.BingMapDataProvider5.Kind = DevExpress.XtraMap.BingMapKind.Area
        '
        'MiniMapImageTilesLayer5
        '
        Me.MiniMapImageTilesLayer5.DataProvider = Me.BingMapDataProvider6
        '
        'BingMapDataProvider6
        '
        Me.BingMapDataProvider6.BingKey = "YOUR_BING_MAPS_KEY"
        Me.BingMapDataProvider6.Kind = DevExpress.XtraMap.BingMapKind.Area
        '
        'MiniMapImageTilesLayer6
        '
        Me.MiniMapImageTilesLayer6.DataProvider = Me.BingMapDataProvider7
        '
        'BingMapDataProvider7
        '
        Me.BingMapDataProvider7.BingKey = "YOUR_BING_MAPS_KEY"
        Me.BingMapDataProvider7.Kind = DevExpress.XtraMap.BingMapKind.Area
        '
        'MiniMapImageTilesLayer8
        '
        Me.MiniMapImageTilesLayer8.DataProvider = Me.BingMapDataProvider9
        '
        'BingMapDataProvider9
        '
        Me.BingMapDataProvider9.BingKey = "YOUR_BING_MAPS_KEY"
        Me.BingMapDataProvider9.Kind = DevExpress.XtraMap.BingMapKind.Area
        '
        'MiniMapImageTilesLayer7
        '
        Me.MiniMapImageTilesLayer7.DataProvider = Me.BingMapDataProvider8
        '
        'BingMapDataProvider8
        '
        Me.BingMapDataProvider8.BingKey = "YOUR_BING_MAPS_KEY"
        Me.BingMapDataProvider8.Kind = DevExpress.XtraMap.BingMapKind.Area
        '
        'MiniMapImageTilesLayer9
        '
        Me.MiniMapImageTilesLayer9.DataProvider = Me.BingMapDataProvider10
        '
        'BingMapDataProvider10
        '
        Me.BingMapDataProvider10.BingKey = "YOUR_BING_MAPS_KEY"
        Me.BingMapDataProvider10.Kind = DevExpress.XtraMap.BingMapKind.Area
        '
        'MiniMapImageTilesLayer10
        '
        Me.MiniMapImageTilesLayer10.DataProvider = Me.BingMapDataProvider11
        '
        'BingMapDataProvider11
        '
        Me.BingMapDataProvider11.BingKey = "YOUR_BING_MAPS_KEY"
        Me.BingMapDataProvider11.Kind = DevExpress.XtraMap.BingMapKind.Area
        '
        'MiniMapImageTilesLayer11
        '
        Me.MiniMapImageTilesLayer11.DataProvider = Me.BingMapDataProvider12
        '
        'BingMapDataProvider12
        '
        Me.BingMapDataProvider12.BingKey = "YOUR_BING_MAPS_KEY"
        Me.BingMapDataProvider12.Kind = DevExpress.XtraMap.BingMapKind.Area
        '
        'MiniMapImageTilesLayer12
        '
        Me.MiniMapImageTilesLayer12.DataProvider = Me.BingMapDataProvider13
        '
        'BingMapDataProvider13
        '
        Me.BingMapDataProvider13.BingKey = "YOUR_BING_MAPS_KEY"
        Me.BingMapDataProvider13.Kind = DevExpress.XtraMap.BingMapKind.Area
        '
        'MiniMapImageTilesLayer13
        '
        Me.MiniMapImageTilesLayer13.DataProvider = Me.BingMapDataProvider14
        '
        'BingMapDataProvider14
        '
        Me.BingMapDataProvider14.BingKey = "YOUR_BING_MAPS_KEY"
        Me.BingMapDataProvider14.Kind = DevExpress.XtraMap.BingMapKind.Area
        '
        'MiniMapImageTilesLayer14
        '
        Me.MiniMapImageTilesLayer14.DataProvider = Me.BingMapDataProvider15
        '
        'BingMapDataProvider15
        '
        Me.BingMapDataProvider15.BingKey = "YOUR_BING_MAPS_KEY"
        Me.BingMapDataProvider15.Kind = DevExpress.XtraMap.BingMapKind.Area
        '
        'MiniMapImageTilesLayer15
        '
        Me.MiniMapImageTilesLayer15.DataProvider = Me.BingMapDataProvider16
        '
        'BingMapDataProvider16
        '
        Me.BingMapDataProvider16.BingKey = "YOUR_BING_MAPS_KEY"
        Me.BingMapDataProvider16.Kind = DevExpress.XtraMap.BingMapKind.Area
        '
        'MiniMapImageTilesLayer16
        '
        Me.MiniMapImageTilesLayer16.DataProvider = Me.BingMapDataProvider17
        '
        'BingMapDataProvider17
        '
        Me.BingMapDataProvider17.BingKey = "YOUR_BING_MAPS_KEY"
        Me.BingMapDataProvider17.Kind = DevExpress.XtraMap.BingMapKind.Area
        '
        'MiniMapImageTilesLayer17
        '
        Me.MiniMapImageTilesLayer17.DataProvider = Me.BingMapDataProvider18
        '
        'BingMapDataProvider18
        '
        Me.BingMapDataProvider18.BingKey = "YOUR_BING_MAPS_KEY"
        Me.BingMapDataProvider18.Kind = DevExpress.XtraMap.BingMapKind.Area
        '
        'MiniMapImageTilesLayer18
        '
        Me.MiniMapImageTilesLayer18.DataProvider = Me.BingMapDataProvider19
        '
        'BingMapDataProvider19
        '
        Me.BingMapDataProvider19.BingKey = "YOUR_BING_MAPS_KEY"
        Me.BingMapDataProvider19.Kind = DevExpress.XtraMap.BingMapKind.Area
        '
        'MiniMapImageTilesLayer19
        '
        Me.MiniMapImageTilesLayer19.DataProvider = Me.BingMapDataProvider20
        '
        'BingMapDataProvider20
        '
        Me.BingMapDataProvider20.BingKey = "YOUR_BING_MAPS_KEY"
        Me.BingMapDataProvider20.Kind = DevExpress.XtraMap.BingMapKind.Area
        '
        'pngList
        '
        Me.pngList.ImageStream = CType(resources.GetObject("pngList.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.pngList.Images.SetKeyName(0, "VesselRed_16_16_16_32.png")
        '
        'MiniMapImageTilesLayer20
        '
        Me.MiniMapImageTilesLayer20.DataProvider = Me.BingMapDataProvider21
        '
        'BingMapDataProvider21
        '
        Me.BingMapDataProvider21.BingKey = "YOUR_BING_MAPS_KEY"
        Me.BingMapDataProvider21.Kind = DevExpress.XtraMap.BingMapKind.Area
        '
        'MiniMapImageTilesLayer21
        '
        Me.MiniMapImageTilesLayer21.DataProvider = Me.BingMapDataProvider22
        '
        'BingMapDataProvider22
        '
        Me.BingMapDataProvider22.BingKey = "YOUR_BING_MAPS_KEY"
        Me.BingMapDataProvider22.Kind = DevExpress.XtraMap.BingMapKind.Area
        '
        'MiniMapImageTilesLayer22
        '
        Me.MiniMapImageTilesLayer22.DataProvider = Me.BingMapDataProvider22
        '
        'MiniMapImageTilesLayer23
        '
        Me.MiniMapImageTilesLayer23.DataProvider = Me.BingMapDataProvider23
        '
        'BingMapDataProvider23
        '
        Me.BingMapDataProvider23.BingKey = "YOUR_BING_MAPS_KEY"
        Me.BingMapDataProvider23.Kind = DevExpress.XtraMap.BingMapKind.Area
        '
        'MiniMapImageTilesLayer24
        '
        Me.MiniMapImageTilesLayer24.DataProvider = Me.BingMapDataProvider24
        '
        'BingMapDataProvider24
        '
        Me.BingMapDataProvider24.BingKey = "YOUR_BING_MAPS_KEY"
        Me.BingMapDataProvider24.Kind = DevExpress.XtraMap.BingMapKind.Area
        '
        'MiniMapImageTilesLayer25
        '
        Me.MiniMapImageTilesLayer25.DataProvider = Me.BingMapDataProvider24
        '
        'MiniMapImageTilesLayer26
        '
        Me.MiniMapImageTilesLayer26.DataProvider = Me.BingMapDataProvider25
        '
        'BingMapDataProvider25
        '
        Me.BingMapDataProvider25.BingKey = "YOUR_BING_MAPS_KEY"
        Me.BingMapDataProvider25.Kind = DevExpress.XtraMap.BingMapKind.Area
        '
        'MiniMapImageTilesLayer27
        '
        Me.MiniMapImageTilesLayer27.DataProvider = Me.BingMapDataProvider26
        '
        'BingMapDataProvider26
        '
        Me.BingMapDataProvider26.BingKey = "YOUR_BING_MAPS_KEY"
        Me.BingMapDataProvider26.Kind = DevExpress.XtraMap.BingMapKind.Area
        '
        'MiniMapImageTilesLayer28
        '
        Me.MiniMapImageTilesLayer28.DataProvider = Me.BingMapDataProvider26
        '
        'frmDRCalendar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1201, 810)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Image = My.Resources.Resources.Calendar_32
        Me.MinimumSize = New System.Drawing.Size(1100, 40)
        Me.Name = "frmDRCalendar"
        Me.Text = "Daily Report calendar"
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.tabpanViews, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanViews.ResumeLayout(False)
        CType(Me.mapDetailView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.calCalendar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CalendarDataStorage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsDRCalendarItemBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.svgList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.progAppointmentsUpdate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel2.ResumeLayout(False)
        CType(Me.txtSearchCalendar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFilterCalendar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pngList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents calCalendar As DevExpress.XtraScheduler.SchedulerControl
    Friend WithEvents CalendarDataStorage As DevExpress.XtraScheduler.SchedulerDataStorage
    Friend WithEvents ClsDRCalendarItemBindingSource As BindingSource
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents cmbFilterCalendar As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TablePanel2 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents txtSearchCalendar As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents backwCalendarData As System.ComponentModel.BackgroundWorker
    Friend WithEvents progAppointmentsUpdate As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents cbtPortReport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtOperatingReport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtHelp As DevExpress.XtraEditors.SimpleButton
    Private WithEvents cbtPrintCalendar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkDetailView As DevExpress.XtraEditors.CheckButton
    Friend WithEvents chkMapView As DevExpress.XtraEditors.CheckButton
    Friend WithEvents svgList As DevExpress.Utils.SvgImageCollection
    Friend WithEvents tabpanViews As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents docviewDetailsView As DevExpress.XtraPrinting.Preview.DocumentViewer
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents mapDetailView As DevExpress.XtraMap.MapControl
    Friend WithEvents ShipsPositions As DevExpress.XtraMap.VectorItemsLayer
    Friend WithEvents ImageLayer1 As DevExpress.XtraMap.ImageLayer
    Friend WithEvents BingMapDataProvider1 As DevExpress.XtraMap.BingMapDataProvider
    Friend WithEvents MiniMapImageTilesLayer1 As DevExpress.XtraMap.MiniMapImageTilesLayer
    Friend WithEvents BingMapDataProvider2 As DevExpress.XtraMap.BingMapDataProvider
    Friend WithEvents MiniMapImageTilesLayer2 As DevExpress.XtraMap.MiniMapImageTilesLayer
    Friend WithEvents BingMapDataProvider3 As DevExpress.XtraMap.BingMapDataProvider
    Friend WithEvents MiniMapImageTilesLayer3 As DevExpress.XtraMap.MiniMapImageTilesLayer
    Friend WithEvents BingMapDataProvider4 As DevExpress.XtraMap.BingMapDataProvider
    Friend WithEvents MiniMapImageTilesLayer4 As DevExpress.XtraMap.MiniMapImageTilesLayer
    Friend WithEvents BingMapDataProvider5 As DevExpress.XtraMap.BingMapDataProvider
    Friend WithEvents MiniMapImageTilesLayer5 As DevExpress.XtraMap.MiniMapImageTilesLayer
    Friend WithEvents BingMapDataProvider6 As DevExpress.XtraMap.BingMapDataProvider
    Friend WithEvents MiniMapImageTilesLayer6 As DevExpress.XtraMap.MiniMapImageTilesLayer
    Friend WithEvents BingMapDataProvider7 As DevExpress.XtraMap.BingMapDataProvider
    Private WithEvents cbtPrintDetails As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents MiniMapImageTilesLayer8 As DevExpress.XtraMap.MiniMapImageTilesLayer
    Friend WithEvents BingMapDataProvider9 As DevExpress.XtraMap.BingMapDataProvider
    Friend WithEvents MiniMapImageTilesLayer9 As DevExpress.XtraMap.MiniMapImageTilesLayer
    Friend WithEvents BingMapDataProvider10 As DevExpress.XtraMap.BingMapDataProvider
    Private WithEvents cbtPrintMap As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents MiniMapImageTilesLayer7 As DevExpress.XtraMap.MiniMapImageTilesLayer
    Friend WithEvents BingMapDataProvider8 As DevExpress.XtraMap.BingMapDataProvider
    Friend WithEvents MiniMapImageTilesLayer10 As DevExpress.XtraMap.MiniMapImageTilesLayer
    Friend WithEvents BingMapDataProvider11 As DevExpress.XtraMap.BingMapDataProvider
    Friend WithEvents MiniMapImageTilesLayer14 As DevExpress.XtraMap.MiniMapImageTilesLayer
    Friend WithEvents MiniMapImageTilesLayer11 As DevExpress.XtraMap.MiniMapImageTilesLayer
    Friend WithEvents BingMapDataProvider12 As DevExpress.XtraMap.BingMapDataProvider
    Friend WithEvents MiniMapImageTilesLayer12 As DevExpress.XtraMap.MiniMapImageTilesLayer
    Friend WithEvents BingMapDataProvider13 As DevExpress.XtraMap.BingMapDataProvider
    Friend WithEvents MiniMapImageTilesLayer13 As DevExpress.XtraMap.MiniMapImageTilesLayer
    Friend WithEvents BingMapDataProvider14 As DevExpress.XtraMap.BingMapDataProvider
    Friend WithEvents MiniMapImageTilesLayer16 As DevExpress.XtraMap.MiniMapImageTilesLayer
    Friend WithEvents BingMapDataProvider15 As DevExpress.XtraMap.BingMapDataProvider
    Friend WithEvents MiniMapImageTilesLayer15 As DevExpress.XtraMap.MiniMapImageTilesLayer
    Friend WithEvents BingMapDataProvider16 As DevExpress.XtraMap.BingMapDataProvider
    Friend WithEvents BingMapDataProvider17 As DevExpress.XtraMap.BingMapDataProvider
    Friend WithEvents BingMapDataProvider20 As DevExpress.XtraMap.BingMapDataProvider
    Friend WithEvents MiniMapImageTilesLayer17 As DevExpress.XtraMap.MiniMapImageTilesLayer
    Friend WithEvents BingMapDataProvider18 As DevExpress.XtraMap.BingMapDataProvider
    Friend WithEvents MiniMapImageTilesLayer18 As DevExpress.XtraMap.MiniMapImageTilesLayer
    Friend WithEvents BingMapDataProvider19 As DevExpress.XtraMap.BingMapDataProvider
    Friend WithEvents MiniMapImageTilesLayer19 As DevExpress.XtraMap.MiniMapImageTilesLayer
    Friend WithEvents MiniMapImageTilesLayer20 As DevExpress.XtraMap.MiniMapImageTilesLayer
    Friend WithEvents pngList As DevExpress.Utils.ImageCollection
    Friend WithEvents MiniMapImageTilesLayer21 As DevExpress.XtraMap.MiniMapImageTilesLayer
    Friend WithEvents BingMapDataProvider22 As DevExpress.XtraMap.BingMapDataProvider
    Friend WithEvents BingMapDataProvider21 As DevExpress.XtraMap.BingMapDataProvider
    Friend WithEvents BingMapDataProvider24 As DevExpress.XtraMap.BingMapDataProvider
    Friend WithEvents MiniMapImageTilesLayer22 As DevExpress.XtraMap.MiniMapImageTilesLayer
    Friend WithEvents MiniMapImageTilesLayer23 As DevExpress.XtraMap.MiniMapImageTilesLayer
    Friend WithEvents BingMapDataProvider23 As DevExpress.XtraMap.BingMapDataProvider
    Friend WithEvents MiniMapImageTilesLayer24 As DevExpress.XtraMap.MiniMapImageTilesLayer
    Friend WithEvents BingMapDataProvider26 As DevExpress.XtraMap.BingMapDataProvider
    Friend WithEvents MiniMapImageTilesLayer25 As DevExpress.XtraMap.MiniMapImageTilesLayer
    Friend WithEvents MiniMapImageTilesLayer26 As DevExpress.XtraMap.MiniMapImageTilesLayer
    Friend WithEvents BingMapDataProvider25 As DevExpress.XtraMap.BingMapDataProvider
    Friend WithEvents MiniMapImageTilesLayer27 As DevExpress.XtraMap.MiniMapImageTilesLayer
    Friend WithEvents MiniMapImageTilesLayer28 As DevExpress.XtraMap.MiniMapImageTilesLayer
    Friend WithEvents MiniMapImageTilesLayer29 As DevExpress.XtraMap.MiniMapImageTilesLayer
    Friend WithEvents BingMapDataProvider27 As DevExpress.XtraMap.BingMapDataProvider
End Class
