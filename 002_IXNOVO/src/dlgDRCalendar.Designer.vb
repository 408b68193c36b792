Imports DevExpress.Utils.Layout
Imports DevExpress.XtraGrid.Views.Layout

Partial Class dlgDRCalendar
    Inherits DevExpress.XtraEditors.XtraForm


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim StyleFormatCondition9 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim StyleFormatCondition10 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim StyleFormatCondition11 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim StyleFormatCondition12 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim StyleFormatCondition1 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim StyleFormatCondition2 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim StyleFormatCondition3 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim StyleFormatCondition4 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgDRCalendar))
        Me.colDateBeginCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_colDateBeginCV = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colDateEndCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_colDateEndCV = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colHourBerthedCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_colHourBerthedCV = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colHourUnberthedCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_colHourUnberthedCV = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.agviewDetails = New DevExpress.XtraGrid.Views.Layout.LayoutView()
        Me.colStatusCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_colStatusCV = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colDRCalendarItemStampCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_colDRCalendarItemStampCV = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colTypeCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_colTypeCV = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colNumberFromToCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_colNumberFromToCV = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colHourBeginCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_colHourBeginCV = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colHourBeginTimeTypeCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_7 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colHourEndCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_colHourEndCV = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colHourEndTimeTypeCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_8 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colYearMonthCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_colYearMonthCV = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colVoyageNumberCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_colVoyageNumberCV = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colMasterNameCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_colMasterNameCV = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colCEName = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_4 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colHourCOSPCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_colHourCOSPCV = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colHourCOSPTimeTypeCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_9 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colHourEOSPCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_colHourEOSPCV = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colHourEOSPTimeTypeCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_10 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colHourBerthedTimeTypeCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_11 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colHourUnberthedTimeTypeCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_12 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colPortNameCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_colPortNameCV = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colAnchorOperationDropCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_colAnchorOperationCV = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colHourAnchorDropCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_colHourAnchorCV = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colHourAnchorDropTimeTypeCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_13 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colAnchorOperationUpCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_14 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colHourAnchorUpCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_15 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colHourAnchorUpTimeTypeCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_16 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colCommentsGENCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_colCommentsGENCV = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colCommentsMACV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_colCommentsMACV = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colCommentsCECV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_colCommentsCECV = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colCommentsCOCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_colCommentsCOCV = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colFuelsDeliveriesCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colFuelsSurveysCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_1 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colOilsDeliveriesCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_2 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colOilsSurveysCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_3 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colCargoLoadedCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_5 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colCargoDischargedCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_6 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colDischCommDateCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_17 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colDischCompDateCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_18 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colLoadCommDateCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_19 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colLoadCompDateCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_20 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colDischCommHourCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_21 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colDischCompHourCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_22 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colLoadCommHourCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_23 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colLoadCompHourCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_24 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colDischCommHourTimeTypeCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_25 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colDischCompHourTimeTypeCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_26 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colLoadCommHourTimeTypeCV = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_27 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colLoadCompHourTimeType = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1_28 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.dbgDRCalendar = New DevExpress.XtraGrid.GridControl()
        Me.agviewMain = New DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView()
        Me.gbandMain = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.colStatus1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colVoyageNumber1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colYearMonth1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colType1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colPortName1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colDateBegin1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colHourBegin1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colHourBeginTimeType = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colDateEnd1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colHourEnd1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colHourEndTimeType = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colNumberFromTo1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colMasterName1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colDRCalendarItemStampMV = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colNumberFrom1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colNumberTo1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colHourEOSP1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colHourCOSP1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colHourBerthed1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colHourUnberthed1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colAnchorOperation1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colHourAnchor1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colCommentsGEN = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colCommentsMA = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colCommentsCE = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colCommentsCO = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.imlImages = New System.Windows.Forms.ImageList(Me.components)
        Me.CardView1 = New DevExpress.XtraGrid.Views.Card.CardView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.AdvBandedGridView1 = New DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView()
        Me.BandedGridView2 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.bandBasic = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.colStatus = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colVoyageNumber = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colYearMonth = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colType = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colPortName = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colNumberFromTo = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colDateBegin = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colDateEnd = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colMasterName = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colNumberFrom = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colNumberTo = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colHourBegin = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colHourEnd = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colHourBerthed = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colHourUnberthed = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colHourEOSP = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colHourCOSP = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colAnchorOperation = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colHourAnchor = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridView1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.GridBand1 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.BandedGridColumn1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.LayoutView1 = New DevExpress.XtraGrid.Views.Layout.LayoutView()
        Me.LayoutViewCard2 = New DevExpress.XtraGrid.Views.Layout.LayoutViewCard()
        Me.LayoutViewCard1 = New DevExpress.XtraGrid.Views.Layout.LayoutViewCard()
        Me.Group2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.Group4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.Group1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.item1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.item2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.item3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.item4 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.Group3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.item5 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.item6 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.item7 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.item8 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.ClsDRCalendarItemBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.popmnuReports = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuPortPartlyReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPortFullReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOperatingReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.GridBand2 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.GridBand3 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.BandedGridColumn2 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn3 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn4 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridBand4 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.cbtPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtHelp = New DevExpress.XtraEditors.SimpleButton()
        Me.chkbtnViewType = New DevExpress.XtraEditors.CheckButton()
        Me.chkbtnViewExpand = New DevExpress.XtraEditors.CheckButton()
        Me.gboxFilterType = New DevExpress.XtraEditors.GroupControl()
        Me.rbtgroupFilter = New DevExpress.XtraEditors.RadioGroup()
        Me.cbtOperatingReport = New DevExpress.XtraEditors.SimpleButton()
        Me.dlgSaveEngRep = New System.Windows.Forms.SaveFileDialog()
        Me.cbtPortPartlyReport = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtPortFullReport = New DevExpress.XtraEditors.SimpleButton()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.printsysCalendar = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentCalendar = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        CType(Me.layoutViewField_colDateBeginCV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_colDateEndCV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_colHourBerthedCV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_colHourUnberthedCV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.agviewDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_colStatusCV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_colDRCalendarItemStampCV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_colTypeCV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_colNumberFromToCV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_colHourBeginCV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_colHourEndCV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_colYearMonthCV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_colVoyageNumberCV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_colMasterNameCV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_colHourCOSPCV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_colHourEOSPCV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_colPortNameCV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_colAnchorOperationCV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_colHourAnchorCV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_colCommentsGENCV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_colCommentsMACV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_colCommentsCECV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_colCommentsCOCV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1_28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dbgDRCalendar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.agviewMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CardView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AdvBandedGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BandedGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BandedGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutViewCard2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutViewCard1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.item1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.item2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.item3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.item4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.item5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.item6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.item7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.item8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsDRCalendarItemBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuReports.SuspendLayout()
        CType(Me.gboxFilterType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxFilterType.SuspendLayout()
        CType(Me.rbtgroupFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printsysCalendar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentCalendar.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'colDateBeginCV
        '
        Me.colDateBeginCV.FieldName = "DateBegin"
        Me.colDateBeginCV.LayoutViewField = Me.layoutViewField_colDateBeginCV
        Me.colDateBeginCV.MinWidth = 24
        Me.colDateBeginCV.Name = "colDateBeginCV"
        Me.colDateBeginCV.Width = 87
        '
        'layoutViewField_colDateBeginCV
        '
        Me.layoutViewField_colDateBeginCV.EditorPreferredWidth = 106
        Me.layoutViewField_colDateBeginCV.Location = New System.Drawing.Point(0, 0)
        Me.layoutViewField_colDateBeginCV.MaxSize = New System.Drawing.Size(221, 25)
        Me.layoutViewField_colDateBeginCV.MinSize = New System.Drawing.Size(221, 25)
        Me.layoutViewField_colDateBeginCV.Name = "layoutViewField_colDateBeginCV"
        Me.layoutViewField_colDateBeginCV.Size = New System.Drawing.Size(190, 20)
        Me.layoutViewField_colDateBeginCV.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_colDateBeginCV.TextSize = New System.Drawing.Size(107, 16)
        '
        'colDateEndCV
        '
        Me.colDateEndCV.FieldName = "DateEnd"
        Me.colDateEndCV.LayoutViewField = Me.layoutViewField_colDateEndCV
        Me.colDateEndCV.MinWidth = 24
        Me.colDateEndCV.Name = "colDateEndCV"
        Me.colDateEndCV.Width = 87
        '
        'layoutViewField_colDateEndCV
        '
        Me.layoutViewField_colDateEndCV.EditorPreferredWidth = 106
        Me.layoutViewField_colDateEndCV.Location = New System.Drawing.Point(0, 20)
        Me.layoutViewField_colDateEndCV.MaxSize = New System.Drawing.Size(221, 25)
        Me.layoutViewField_colDateEndCV.MinSize = New System.Drawing.Size(221, 25)
        Me.layoutViewField_colDateEndCV.Name = "layoutViewField_colDateEndCV"
        Me.layoutViewField_colDateEndCV.Size = New System.Drawing.Size(190, 20)
        Me.layoutViewField_colDateEndCV.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_colDateEndCV.TextSize = New System.Drawing.Size(107, 16)
        '
        'colHourBerthedCV
        '
        Me.colHourBerthedCV.FieldName = "HourBerthed"
        Me.colHourBerthedCV.LayoutViewField = Me.layoutViewField_colHourBerthedCV
        Me.colHourBerthedCV.MinWidth = 24
        Me.colHourBerthedCV.Name = "colHourBerthedCV"
        Me.colHourBerthedCV.Width = 87
        '
        'layoutViewField_colHourBerthedCV
        '
        Me.layoutViewField_colHourBerthedCV.EditorPreferredWidth = 106
        Me.layoutViewField_colHourBerthedCV.Location = New System.Drawing.Point(0, 40)
        Me.layoutViewField_colHourBerthedCV.MaxSize = New System.Drawing.Size(0, 25)
        Me.layoutViewField_colHourBerthedCV.MinSize = New System.Drawing.Size(164, 25)
        Me.layoutViewField_colHourBerthedCV.Name = "layoutViewField_colHourBerthedCV"
        Me.layoutViewField_colHourBerthedCV.Size = New System.Drawing.Size(190, 20)
        Me.layoutViewField_colHourBerthedCV.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_colHourBerthedCV.TextSize = New System.Drawing.Size(107, 16)
        '
        'colHourUnberthedCV
        '
        Me.colHourUnberthedCV.FieldName = "HourUnberthed"
        Me.colHourUnberthedCV.LayoutViewField = Me.layoutViewField_colHourUnberthedCV
        Me.colHourUnberthedCV.MinWidth = 24
        Me.colHourUnberthedCV.Name = "colHourUnberthedCV"
        Me.colHourUnberthedCV.Width = 87
        '
        'layoutViewField_colHourUnberthedCV
        '
        Me.layoutViewField_colHourUnberthedCV.EditorPreferredWidth = 106
        Me.layoutViewField_colHourUnberthedCV.Location = New System.Drawing.Point(0, 60)
        Me.layoutViewField_colHourUnberthedCV.MaxSize = New System.Drawing.Size(0, 25)
        Me.layoutViewField_colHourUnberthedCV.MinSize = New System.Drawing.Size(164, 25)
        Me.layoutViewField_colHourUnberthedCV.Name = "layoutViewField_colHourUnberthedCV"
        Me.layoutViewField_colHourUnberthedCV.Size = New System.Drawing.Size(190, 20)
        Me.layoutViewField_colHourUnberthedCV.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_colHourUnberthedCV.TextSize = New System.Drawing.Size(107, 16)
        '
        'agviewDetails
        '
        Me.agviewDetails.CardMinSize = New System.Drawing.Size(888, 503)
        Me.agviewDetails.Columns.AddRange(New DevExpress.XtraGrid.Columns.LayoutViewColumn() {Me.colStatusCV, Me.colDRCalendarItemStampCV, Me.colTypeCV, Me.colNumberFromToCV, Me.colDateBeginCV, Me.colDateEndCV, Me.colHourBeginCV, Me.colHourBeginTimeTypeCV, Me.colHourEndCV, Me.colHourEndTimeTypeCV, Me.colYearMonthCV, Me.colVoyageNumberCV, Me.colMasterNameCV, Me.colCEName, Me.colHourCOSPCV, Me.colHourCOSPTimeTypeCV, Me.colHourEOSPCV, Me.colHourEOSPTimeTypeCV, Me.colHourBerthedCV, Me.colHourBerthedTimeTypeCV, Me.colHourUnberthedCV, Me.colHourUnberthedTimeTypeCV, Me.colPortNameCV, Me.colAnchorOperationDropCV, Me.colHourAnchorDropCV, Me.colHourAnchorDropTimeTypeCV, Me.colAnchorOperationUpCV, Me.colHourAnchorUpCV, Me.colHourAnchorUpTimeTypeCV, Me.colCommentsGENCV, Me.colCommentsMACV, Me.colCommentsCECV, Me.colCommentsCOCV, Me.colFuelsDeliveriesCV, Me.colFuelsSurveysCV, Me.colOilsDeliveriesCV, Me.colOilsSurveysCV, Me.colCargoLoadedCV, Me.colCargoDischargedCV, Me.colDischCommDateCV, Me.colDischCompDateCV, Me.colLoadCommDateCV, Me.colLoadCompDateCV, Me.colDischCommHourCV, Me.colDischCompHourCV, Me.colLoadCommHourCV, Me.colLoadCompHourCV, Me.colDischCommHourTimeTypeCV, Me.colDischCompHourTimeTypeCV, Me.colLoadCommHourTimeTypeCV, Me.colLoadCompHourTimeType})
        Me.agviewDetails.DetailHeight = 431
        StyleFormatCondition9.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        StyleFormatCondition9.Appearance.Options.UseFont = True
        StyleFormatCondition9.Column = Me.colDateBeginCV
        StyleFormatCondition9.Condition = DevExpress.XtraGrid.FormatConditionEnum.Expression
        StyleFormatCondition9.Expression = "Iif([Type]='Port',True  ,False )"
        StyleFormatCondition9.Value1 = True
        StyleFormatCondition9.Value2 = False
        StyleFormatCondition10.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        StyleFormatCondition10.Appearance.Options.UseFont = True
        StyleFormatCondition10.Column = Me.colDateEndCV
        StyleFormatCondition10.Condition = DevExpress.XtraGrid.FormatConditionEnum.Expression
        StyleFormatCondition10.Expression = "Iif([Type]='Port',True  ,False )"
        StyleFormatCondition10.Value1 = True
        StyleFormatCondition10.Value2 = False
        StyleFormatCondition11.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        StyleFormatCondition11.Appearance.Options.UseFont = True
        StyleFormatCondition11.Column = Me.colHourBerthedCV
        StyleFormatCondition11.Condition = DevExpress.XtraGrid.FormatConditionEnum.Expression
        StyleFormatCondition11.Expression = "Iif([Type]='Port',True  ,False )"
        StyleFormatCondition11.Value1 = True
        StyleFormatCondition11.Value2 = False
        StyleFormatCondition12.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        StyleFormatCondition12.Appearance.Options.UseFont = True
        StyleFormatCondition12.Column = Me.colHourUnberthedCV
        StyleFormatCondition12.Condition = DevExpress.XtraGrid.FormatConditionEnum.Expression
        StyleFormatCondition12.Expression = "Iif([Type]='Port',True  ,False )"
        StyleFormatCondition12.Value1 = True
        StyleFormatCondition12.Value2 = False
        Me.agviewDetails.FormatConditions.AddRange(New DevExpress.XtraGrid.StyleFormatCondition() {StyleFormatCondition9, StyleFormatCondition10, StyleFormatCondition11, StyleFormatCondition12})
        Me.agviewDetails.GridControl = Me.dbgDRCalendar
        Me.agviewDetails.HiddenItems.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.layoutViewField_colDRCalendarItemStampCV})
        Me.agviewDetails.Images = Me.imlImages
        Me.agviewDetails.Name = "agviewDetails"
        Me.agviewDetails.OptionsBehavior.AllowRuntimeCustomization = False
        Me.agviewDetails.OptionsBehavior.Editable = False
        Me.agviewDetails.OptionsBehavior.ReadOnly = True
        Me.agviewDetails.OptionsBehavior.ScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Never
        Me.agviewDetails.OptionsCustomization.AllowSort = False
        Me.agviewDetails.OptionsCustomization.ShowSaveLoadLayoutButtons = False
        Me.agviewDetails.OptionsFind.AlwaysVisible = True
        Me.agviewDetails.OptionsSingleRecordMode.StretchCardToViewHeight = True
        Me.agviewDetails.OptionsSingleRecordMode.StretchCardToViewWidth = True
        Me.agviewDetails.OptionsView.ShowCardCaption = False
        Me.agviewDetails.OptionsView.ShowCardFieldBorders = True
        Me.agviewDetails.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colHourBeginTimeTypeCV, DevExpress.Data.ColumnSortOrder.Ascending)})
        Me.agviewDetails.TemplateCard = Me.LayoutViewCard1
        '
        'colStatusCV
        '
        Me.colStatusCV.Caption = "Status"
        Me.colStatusCV.FieldName = "Status"
        Me.colStatusCV.LayoutViewField = Me.layoutViewField_colStatusCV
        Me.colStatusCV.MinWidth = 24
        Me.colStatusCV.Name = "colStatusCV"
        Me.colStatusCV.Width = 87
        '
        'layoutViewField_colStatusCV
        '
        Me.layoutViewField_colStatusCV.EditorPreferredWidth = 118
        Me.layoutViewField_colStatusCV.Location = New System.Drawing.Point(0, 0)
        Me.layoutViewField_colStatusCV.MaxSize = New System.Drawing.Size(291, 25)
        Me.layoutViewField_colStatusCV.MinSize = New System.Drawing.Size(210, 25)
        Me.layoutViewField_colStatusCV.Name = "layoutViewField_colStatusCV"
        Me.layoutViewField_colStatusCV.Size = New System.Drawing.Size(190, 20)
        Me.layoutViewField_colStatusCV.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_colStatusCV.TextSize = New System.Drawing.Size(96, 16)
        '
        'colDRCalendarItemStampCV
        '
        Me.colDRCalendarItemStampCV.FieldName = "DRCalendarItemStamp"
        Me.colDRCalendarItemStampCV.LayoutViewField = Me.layoutViewField_colDRCalendarItemStampCV
        Me.colDRCalendarItemStampCV.MinWidth = 24
        Me.colDRCalendarItemStampCV.Name = "colDRCalendarItemStampCV"
        Me.colDRCalendarItemStampCV.Width = 87
        '
        'layoutViewField_colDRCalendarItemStampCV
        '
        Me.layoutViewField_colDRCalendarItemStampCV.EditorPreferredWidth = 108
        Me.layoutViewField_colDRCalendarItemStampCV.Location = New System.Drawing.Point(0, 0)
        Me.layoutViewField_colDRCalendarItemStampCV.Name = "layoutViewField_colDRCalendarItemStampCV"
        Me.layoutViewField_colDRCalendarItemStampCV.Size = New System.Drawing.Size(801, 409)
        Me.layoutViewField_colDRCalendarItemStampCV.TextSize = New System.Drawing.Size(143, 16)
        '
        'colTypeCV
        '
        Me.colTypeCV.Caption = "Type"
        Me.colTypeCV.FieldName = "Type"
        Me.colTypeCV.LayoutViewField = Me.layoutViewField_colTypeCV
        Me.colTypeCV.MinWidth = 24
        Me.colTypeCV.Name = "colTypeCV"
        Me.colTypeCV.Width = 87
        '
        'layoutViewField_colTypeCV
        '
        Me.layoutViewField_colTypeCV.EditorPreferredWidth = 118
        Me.layoutViewField_colTypeCV.Location = New System.Drawing.Point(0, 20)
        Me.layoutViewField_colTypeCV.MaxSize = New System.Drawing.Size(291, 25)
        Me.layoutViewField_colTypeCV.MinSize = New System.Drawing.Size(210, 25)
        Me.layoutViewField_colTypeCV.Name = "layoutViewField_colTypeCV"
        Me.layoutViewField_colTypeCV.Size = New System.Drawing.Size(190, 20)
        Me.layoutViewField_colTypeCV.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_colTypeCV.TextSize = New System.Drawing.Size(96, 16)
        '
        'colNumberFromToCV
        '
        Me.colNumberFromToCV.Caption = "Daily reports"
        Me.colNumberFromToCV.CustomizationCaption = "Daily reports"
        Me.colNumberFromToCV.FieldName = "NumberFromTo"
        Me.colNumberFromToCV.LayoutViewField = Me.layoutViewField_colNumberFromToCV
        Me.colNumberFromToCV.MinWidth = 24
        Me.colNumberFromToCV.Name = "colNumberFromToCV"
        Me.colNumberFromToCV.Width = 87
        '
        'layoutViewField_colNumberFromToCV
        '
        Me.layoutViewField_colNumberFromToCV.EditorPreferredWidth = 118
        Me.layoutViewField_colNumberFromToCV.Location = New System.Drawing.Point(0, 60)
        Me.layoutViewField_colNumberFromToCV.MaxSize = New System.Drawing.Size(291, 25)
        Me.layoutViewField_colNumberFromToCV.MinSize = New System.Drawing.Size(210, 25)
        Me.layoutViewField_colNumberFromToCV.Name = "layoutViewField_colNumberFromToCV"
        Me.layoutViewField_colNumberFromToCV.Size = New System.Drawing.Size(190, 20)
        Me.layoutViewField_colNumberFromToCV.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_colNumberFromToCV.TextSize = New System.Drawing.Size(96, 16)
        '
        'colHourBeginCV
        '
        Me.colHourBeginCV.FieldName = "HourBegin"
        Me.colHourBeginCV.LayoutViewField = Me.layoutViewField_colHourBeginCV
        Me.colHourBeginCV.MinWidth = 24
        Me.colHourBeginCV.Name = "colHourBeginCV"
        Me.colHourBeginCV.Width = 87
        '
        'layoutViewField_colHourBeginCV
        '
        Me.layoutViewField_colHourBeginCV.EditorPreferredWidth = 42
        Me.layoutViewField_colHourBeginCV.Location = New System.Drawing.Point(190, 0)
        Me.layoutViewField_colHourBeginCV.MaxSize = New System.Drawing.Size(134, 25)
        Me.layoutViewField_colHourBeginCV.MinSize = New System.Drawing.Size(134, 25)
        Me.layoutViewField_colHourBeginCV.Name = "layoutViewField_colHourBeginCV"
        Me.layoutViewField_colHourBeginCV.Size = New System.Drawing.Size(115, 20)
        Me.layoutViewField_colHourBeginCV.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_colHourBeginCV.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.layoutViewField_colHourBeginCV.TextSize = New System.Drawing.Size(81, 16)
        Me.layoutViewField_colHourBeginCV.TextToControlDistance = 5
        '
        'colHourBeginTimeTypeCV
        '
        Me.colHourBeginTimeTypeCV.Caption = " "
        Me.colHourBeginTimeTypeCV.CustomizationCaption = " "
        Me.colHourBeginTimeTypeCV.FieldName = "HourBeginTimeType"
        Me.colHourBeginTimeTypeCV.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_7
        Me.colHourBeginTimeTypeCV.MinWidth = 24
        Me.colHourBeginTimeTypeCV.Name = "colHourBeginTimeTypeCV"
        Me.colHourBeginTimeTypeCV.Width = 87
        '
        'layoutViewField_LayoutViewColumn1_7
        '
        Me.layoutViewField_LayoutViewColumn1_7.EditorPreferredWidth = 34
        Me.layoutViewField_LayoutViewColumn1_7.Location = New System.Drawing.Point(305, 0)
        Me.layoutViewField_LayoutViewColumn1_7.MaxSize = New System.Drawing.Size(52, 25)
        Me.layoutViewField_LayoutViewColumn1_7.MinSize = New System.Drawing.Size(52, 25)
        Me.layoutViewField_LayoutViewColumn1_7.Name = "layoutViewField_LayoutViewColumn1_7"
        Me.layoutViewField_LayoutViewColumn1_7.Size = New System.Drawing.Size(45, 20)
        Me.layoutViewField_LayoutViewColumn1_7.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_LayoutViewColumn1_7.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.layoutViewField_LayoutViewColumn1_7.TextSize = New System.Drawing.Size(9, 16)
        Me.layoutViewField_LayoutViewColumn1_7.TextToControlDistance = 5
        '
        'colHourEndCV
        '
        Me.colHourEndCV.FieldName = "HourEnd"
        Me.colHourEndCV.LayoutViewField = Me.layoutViewField_colHourEndCV
        Me.colHourEndCV.MinWidth = 24
        Me.colHourEndCV.Name = "colHourEndCV"
        Me.colHourEndCV.Width = 87
        '
        'layoutViewField_colHourEndCV
        '
        Me.layoutViewField_colHourEndCV.EditorPreferredWidth = 42
        Me.layoutViewField_colHourEndCV.Location = New System.Drawing.Point(190, 20)
        Me.layoutViewField_colHourEndCV.MaxSize = New System.Drawing.Size(134, 25)
        Me.layoutViewField_colHourEndCV.MinSize = New System.Drawing.Size(134, 25)
        Me.layoutViewField_colHourEndCV.Name = "layoutViewField_colHourEndCV"
        Me.layoutViewField_colHourEndCV.Size = New System.Drawing.Size(115, 20)
        Me.layoutViewField_colHourEndCV.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_colHourEndCV.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.layoutViewField_colHourEndCV.TextSize = New System.Drawing.Size(81, 16)
        Me.layoutViewField_colHourEndCV.TextToControlDistance = 5
        '
        'colHourEndTimeTypeCV
        '
        Me.colHourEndTimeTypeCV.Caption = " "
        Me.colHourEndTimeTypeCV.CustomizationCaption = " "
        Me.colHourEndTimeTypeCV.FieldName = "HourEndTimeType"
        Me.colHourEndTimeTypeCV.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_8
        Me.colHourEndTimeTypeCV.MinWidth = 24
        Me.colHourEndTimeTypeCV.Name = "colHourEndTimeTypeCV"
        Me.colHourEndTimeTypeCV.Width = 87
        '
        'layoutViewField_LayoutViewColumn1_8
        '
        Me.layoutViewField_LayoutViewColumn1_8.EditorPreferredWidth = 34
        Me.layoutViewField_LayoutViewColumn1_8.Location = New System.Drawing.Point(305, 20)
        Me.layoutViewField_LayoutViewColumn1_8.MaxSize = New System.Drawing.Size(52, 25)
        Me.layoutViewField_LayoutViewColumn1_8.MinSize = New System.Drawing.Size(52, 25)
        Me.layoutViewField_LayoutViewColumn1_8.Name = "layoutViewField_LayoutViewColumn1_8"
        Me.layoutViewField_LayoutViewColumn1_8.Size = New System.Drawing.Size(45, 20)
        Me.layoutViewField_LayoutViewColumn1_8.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_LayoutViewColumn1_8.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.layoutViewField_LayoutViewColumn1_8.TextSize = New System.Drawing.Size(9, 16)
        Me.layoutViewField_LayoutViewColumn1_8.TextToControlDistance = 5
        '
        'colYearMonthCV
        '
        Me.colYearMonthCV.FieldName = "YearMonth"
        Me.colYearMonthCV.LayoutViewField = Me.layoutViewField_colYearMonthCV
        Me.colYearMonthCV.MinWidth = 24
        Me.colYearMonthCV.Name = "colYearMonthCV"
        Me.colYearMonthCV.Width = 87
        '
        'layoutViewField_colYearMonthCV
        '
        Me.layoutViewField_colYearMonthCV.EditorPreferredWidth = 118
        Me.layoutViewField_colYearMonthCV.Location = New System.Drawing.Point(0, 80)
        Me.layoutViewField_colYearMonthCV.MaxSize = New System.Drawing.Size(291, 25)
        Me.layoutViewField_colYearMonthCV.MinSize = New System.Drawing.Size(210, 25)
        Me.layoutViewField_colYearMonthCV.Name = "layoutViewField_colYearMonthCV"
        Me.layoutViewField_colYearMonthCV.Size = New System.Drawing.Size(190, 20)
        Me.layoutViewField_colYearMonthCV.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_colYearMonthCV.TextSize = New System.Drawing.Size(96, 16)
        '
        'colVoyageNumberCV
        '
        Me.colVoyageNumberCV.FieldName = "VoyageNumber"
        Me.colVoyageNumberCV.LayoutViewField = Me.layoutViewField_colVoyageNumberCV
        Me.colVoyageNumberCV.MinWidth = 24
        Me.colVoyageNumberCV.Name = "colVoyageNumberCV"
        Me.colVoyageNumberCV.Width = 87
        '
        'layoutViewField_colVoyageNumberCV
        '
        Me.layoutViewField_colVoyageNumberCV.EditorPreferredWidth = 118
        Me.layoutViewField_colVoyageNumberCV.Location = New System.Drawing.Point(0, 40)
        Me.layoutViewField_colVoyageNumberCV.MaxSize = New System.Drawing.Size(291, 25)
        Me.layoutViewField_colVoyageNumberCV.MinSize = New System.Drawing.Size(210, 25)
        Me.layoutViewField_colVoyageNumberCV.Name = "layoutViewField_colVoyageNumberCV"
        Me.layoutViewField_colVoyageNumberCV.Size = New System.Drawing.Size(190, 20)
        Me.layoutViewField_colVoyageNumberCV.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_colVoyageNumberCV.TextSize = New System.Drawing.Size(96, 16)
        '
        'colMasterNameCV
        '
        Me.colMasterNameCV.FieldName = "MasterName"
        Me.colMasterNameCV.LayoutViewField = Me.layoutViewField_colMasterNameCV
        Me.colMasterNameCV.MinWidth = 24
        Me.colMasterNameCV.Name = "colMasterNameCV"
        Me.colMasterNameCV.Width = 87
        '
        'layoutViewField_colMasterNameCV
        '
        Me.layoutViewField_colMasterNameCV.EditorPreferredWidth = 118
        Me.layoutViewField_colMasterNameCV.Location = New System.Drawing.Point(0, 100)
        Me.layoutViewField_colMasterNameCV.MaxSize = New System.Drawing.Size(291, 25)
        Me.layoutViewField_colMasterNameCV.MinSize = New System.Drawing.Size(210, 25)
        Me.layoutViewField_colMasterNameCV.Name = "layoutViewField_colMasterNameCV"
        Me.layoutViewField_colMasterNameCV.Size = New System.Drawing.Size(190, 20)
        Me.layoutViewField_colMasterNameCV.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_colMasterNameCV.TextSize = New System.Drawing.Size(96, 16)
        '
        'colCEName
        '
        Me.colCEName.FieldName = "CEName"
        Me.colCEName.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_4
        Me.colCEName.MinWidth = 24
        Me.colCEName.Name = "colCEName"
        Me.colCEName.Width = 87
        '
        'layoutViewField_LayoutViewColumn1_4
        '
        Me.layoutViewField_LayoutViewColumn1_4.EditorPreferredWidth = 136
        Me.layoutViewField_LayoutViewColumn1_4.Location = New System.Drawing.Point(0, 0)
        Me.layoutViewField_LayoutViewColumn1_4.Name = "layoutViewField_LayoutViewColumn1_4"
        Me.layoutViewField_LayoutViewColumn1_4.Size = New System.Drawing.Size(203, 20)
        Me.layoutViewField_LayoutViewColumn1_4.TextSize = New System.Drawing.Size(94, 16)
        '
        'colHourCOSPCV
        '
        Me.colHourCOSPCV.FieldName = "HourCOSP"
        Me.colHourCOSPCV.LayoutViewField = Me.layoutViewField_colHourCOSPCV
        Me.colHourCOSPCV.MinWidth = 24
        Me.colHourCOSPCV.Name = "colHourCOSPCV"
        Me.colHourCOSPCV.Width = 87
        '
        'layoutViewField_colHourCOSPCV
        '
        Me.layoutViewField_colHourCOSPCV.EditorPreferredWidth = 45
        Me.layoutViewField_colHourCOSPCV.Location = New System.Drawing.Point(350, 0)
        Me.layoutViewField_colHourCOSPCV.MaxSize = New System.Drawing.Size(122, 25)
        Me.layoutViewField_colHourCOSPCV.MinSize = New System.Drawing.Size(122, 25)
        Me.layoutViewField_colHourCOSPCV.Name = "layoutViewField_colHourCOSPCV"
        Me.layoutViewField_colHourCOSPCV.Size = New System.Drawing.Size(105, 20)
        Me.layoutViewField_colHourCOSPCV.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_colHourCOSPCV.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.layoutViewField_colHourCOSPCV.TextSize = New System.Drawing.Size(68, 16)
        Me.layoutViewField_colHourCOSPCV.TextToControlDistance = 5
        '
        'colHourCOSPTimeTypeCV
        '
        Me.colHourCOSPTimeTypeCV.Caption = " "
        Me.colHourCOSPTimeTypeCV.CustomizationCaption = " "
        Me.colHourCOSPTimeTypeCV.FieldName = "HourCOSPTimeType"
        Me.colHourCOSPTimeTypeCV.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_9
        Me.colHourCOSPTimeTypeCV.MinWidth = 24
        Me.colHourCOSPTimeTypeCV.Name = "colHourCOSPTimeTypeCV"
        Me.colHourCOSPTimeTypeCV.Width = 87
        '
        'layoutViewField_LayoutViewColumn1_9
        '
        Me.layoutViewField_LayoutViewColumn1_9.EditorPreferredWidth = 34
        Me.layoutViewField_LayoutViewColumn1_9.Location = New System.Drawing.Point(455, 0)
        Me.layoutViewField_LayoutViewColumn1_9.MaxSize = New System.Drawing.Size(52, 25)
        Me.layoutViewField_LayoutViewColumn1_9.MinSize = New System.Drawing.Size(52, 25)
        Me.layoutViewField_LayoutViewColumn1_9.Name = "layoutViewField_LayoutViewColumn1_9"
        Me.layoutViewField_LayoutViewColumn1_9.Size = New System.Drawing.Size(45, 20)
        Me.layoutViewField_LayoutViewColumn1_9.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_LayoutViewColumn1_9.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.layoutViewField_LayoutViewColumn1_9.TextSize = New System.Drawing.Size(9, 16)
        Me.layoutViewField_LayoutViewColumn1_9.TextToControlDistance = 5
        '
        'colHourEOSPCV
        '
        Me.colHourEOSPCV.FieldName = "HourEOSP"
        Me.colHourEOSPCV.LayoutViewField = Me.layoutViewField_colHourEOSPCV
        Me.colHourEOSPCV.MinWidth = 24
        Me.colHourEOSPCV.Name = "colHourEOSPCV"
        Me.colHourEOSPCV.Width = 87
        '
        'layoutViewField_colHourEOSPCV
        '
        Me.layoutViewField_colHourEOSPCV.EditorPreferredWidth = 46
        Me.layoutViewField_colHourEOSPCV.Location = New System.Drawing.Point(350, 20)
        Me.layoutViewField_colHourEOSPCV.MaxSize = New System.Drawing.Size(122, 25)
        Me.layoutViewField_colHourEOSPCV.MinSize = New System.Drawing.Size(122, 25)
        Me.layoutViewField_colHourEOSPCV.Name = "layoutViewField_colHourEOSPCV"
        Me.layoutViewField_colHourEOSPCV.Size = New System.Drawing.Size(105, 20)
        Me.layoutViewField_colHourEOSPCV.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_colHourEOSPCV.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.layoutViewField_colHourEOSPCV.TextSize = New System.Drawing.Size(67, 16)
        Me.layoutViewField_colHourEOSPCV.TextToControlDistance = 5
        '
        'colHourEOSPTimeTypeCV
        '
        Me.colHourEOSPTimeTypeCV.Caption = " "
        Me.colHourEOSPTimeTypeCV.CustomizationCaption = " "
        Me.colHourEOSPTimeTypeCV.FieldName = "HourEOSPTimeType"
        Me.colHourEOSPTimeTypeCV.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_10
        Me.colHourEOSPTimeTypeCV.MinWidth = 24
        Me.colHourEOSPTimeTypeCV.Name = "colHourEOSPTimeTypeCV"
        Me.colHourEOSPTimeTypeCV.Width = 87
        '
        'layoutViewField_LayoutViewColumn1_10
        '
        Me.layoutViewField_LayoutViewColumn1_10.EditorPreferredWidth = 34
        Me.layoutViewField_LayoutViewColumn1_10.Location = New System.Drawing.Point(455, 20)
        Me.layoutViewField_LayoutViewColumn1_10.MaxSize = New System.Drawing.Size(52, 25)
        Me.layoutViewField_LayoutViewColumn1_10.MinSize = New System.Drawing.Size(52, 25)
        Me.layoutViewField_LayoutViewColumn1_10.Name = "layoutViewField_LayoutViewColumn1_10"
        Me.layoutViewField_LayoutViewColumn1_10.Size = New System.Drawing.Size(45, 20)
        Me.layoutViewField_LayoutViewColumn1_10.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_LayoutViewColumn1_10.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.layoutViewField_LayoutViewColumn1_10.TextSize = New System.Drawing.Size(9, 16)
        Me.layoutViewField_LayoutViewColumn1_10.TextToControlDistance = 5
        '
        'colHourBerthedTimeTypeCV
        '
        Me.colHourBerthedTimeTypeCV.Caption = " "
        Me.colHourBerthedTimeTypeCV.CustomizationCaption = " "
        Me.colHourBerthedTimeTypeCV.FieldName = "HourBerthedTimeType"
        Me.colHourBerthedTimeTypeCV.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_11
        Me.colHourBerthedTimeTypeCV.MinWidth = 24
        Me.colHourBerthedTimeTypeCV.Name = "colHourBerthedTimeTypeCV"
        Me.colHourBerthedTimeTypeCV.Width = 87
        '
        'layoutViewField_LayoutViewColumn1_11
        '
        Me.layoutViewField_LayoutViewColumn1_11.EditorPreferredWidth = 34
        Me.layoutViewField_LayoutViewColumn1_11.Location = New System.Drawing.Point(190, 40)
        Me.layoutViewField_LayoutViewColumn1_11.MaxSize = New System.Drawing.Size(52, 25)
        Me.layoutViewField_LayoutViewColumn1_11.MinSize = New System.Drawing.Size(52, 25)
        Me.layoutViewField_LayoutViewColumn1_11.Name = "layoutViewField_LayoutViewColumn1_11"
        Me.layoutViewField_LayoutViewColumn1_11.Size = New System.Drawing.Size(45, 20)
        Me.layoutViewField_LayoutViewColumn1_11.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_LayoutViewColumn1_11.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.layoutViewField_LayoutViewColumn1_11.TextSize = New System.Drawing.Size(9, 16)
        Me.layoutViewField_LayoutViewColumn1_11.TextToControlDistance = 5
        '
        'colHourUnberthedTimeTypeCV
        '
        Me.colHourUnberthedTimeTypeCV.Caption = " "
        Me.colHourUnberthedTimeTypeCV.FieldName = "HourUnberthedTimeType"
        Me.colHourUnberthedTimeTypeCV.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_12
        Me.colHourUnberthedTimeTypeCV.MinWidth = 24
        Me.colHourUnberthedTimeTypeCV.Name = "colHourUnberthedTimeTypeCV"
        Me.colHourUnberthedTimeTypeCV.Width = 87
        '
        'layoutViewField_LayoutViewColumn1_12
        '
        Me.layoutViewField_LayoutViewColumn1_12.EditorPreferredWidth = 34
        Me.layoutViewField_LayoutViewColumn1_12.Location = New System.Drawing.Point(190, 60)
        Me.layoutViewField_LayoutViewColumn1_12.MaxSize = New System.Drawing.Size(52, 25)
        Me.layoutViewField_LayoutViewColumn1_12.MinSize = New System.Drawing.Size(52, 25)
        Me.layoutViewField_LayoutViewColumn1_12.Name = "layoutViewField_LayoutViewColumn1_12"
        Me.layoutViewField_LayoutViewColumn1_12.Size = New System.Drawing.Size(45, 20)
        Me.layoutViewField_LayoutViewColumn1_12.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_LayoutViewColumn1_12.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.layoutViewField_LayoutViewColumn1_12.TextSize = New System.Drawing.Size(9, 16)
        Me.layoutViewField_LayoutViewColumn1_12.TextToControlDistance = 5
        '
        'colPortNameCV
        '
        Me.colPortNameCV.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.colPortNameCV.AppearanceCell.Options.UseFont = True
        Me.colPortNameCV.FieldName = "PortName"
        Me.colPortNameCV.LayoutViewField = Me.layoutViewField_colPortNameCV
        Me.colPortNameCV.MinWidth = 24
        Me.colPortNameCV.Name = "colPortNameCV"
        Me.colPortNameCV.Width = 87
        '
        'layoutViewField_colPortNameCV
        '
        Me.layoutViewField_colPortNameCV.EditorPreferredWidth = 118
        Me.layoutViewField_colPortNameCV.Location = New System.Drawing.Point(0, 120)
        Me.layoutViewField_colPortNameCV.MaxSize = New System.Drawing.Size(291, 25)
        Me.layoutViewField_colPortNameCV.MinSize = New System.Drawing.Size(210, 25)
        Me.layoutViewField_colPortNameCV.Name = "layoutViewField_colPortNameCV"
        Me.layoutViewField_colPortNameCV.Size = New System.Drawing.Size(190, 43)
        Me.layoutViewField_colPortNameCV.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_colPortNameCV.TextSize = New System.Drawing.Size(96, 16)
        '
        'colAnchorOperationDropCV
        '
        Me.colAnchorOperationDropCV.Caption = "Anchor dropped"
        Me.colAnchorOperationDropCV.CustomizationCaption = "Anchor dropped"
        Me.colAnchorOperationDropCV.FieldName = "AnchorOperationDrop"
        Me.colAnchorOperationDropCV.LayoutViewField = Me.layoutViewField_colAnchorOperationCV
        Me.colAnchorOperationDropCV.MinWidth = 24
        Me.colAnchorOperationDropCV.Name = "colAnchorOperationDropCV"
        Me.colAnchorOperationDropCV.Width = 87
        '
        'layoutViewField_colAnchorOperationCV
        '
        Me.layoutViewField_colAnchorOperationCV.EditorPreferredWidth = 118
        Me.layoutViewField_colAnchorOperationCV.Location = New System.Drawing.Point(235, 40)
        Me.layoutViewField_colAnchorOperationCV.MaxSize = New System.Drawing.Size(234, 25)
        Me.layoutViewField_colAnchorOperationCV.MinSize = New System.Drawing.Size(234, 25)
        Me.layoutViewField_colAnchorOperationCV.Name = "layoutViewField_colAnchorOperationCV"
        Me.layoutViewField_colAnchorOperationCV.Size = New System.Drawing.Size(200, 20)
        Me.layoutViewField_colAnchorOperationCV.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_colAnchorOperationCV.TextSize = New System.Drawing.Size(107, 16)
        '
        'colHourAnchorDropCV
        '
        Me.colHourAnchorDropCV.FieldName = "HourAnchorDrop"
        Me.colHourAnchorDropCV.LayoutViewField = Me.layoutViewField_colHourAnchorCV
        Me.colHourAnchorDropCV.MinWidth = 24
        Me.colHourAnchorDropCV.Name = "colHourAnchorDropCV"
        Me.colHourAnchorDropCV.Width = 87
        '
        'layoutViewField_colHourAnchorCV
        '
        Me.layoutViewField_colHourAnchorCV.EditorPreferredWidth = 48
        Me.layoutViewField_colHourAnchorCV.Location = New System.Drawing.Point(435, 40)
        Me.layoutViewField_colHourAnchorCV.MaxSize = New System.Drawing.Size(164, 25)
        Me.layoutViewField_colHourAnchorCV.MinSize = New System.Drawing.Size(164, 25)
        Me.layoutViewField_colHourAnchorCV.Name = "layoutViewField_colHourAnchorCV"
        Me.layoutViewField_colHourAnchorCV.Size = New System.Drawing.Size(140, 20)
        Me.layoutViewField_colHourAnchorCV.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_colHourAnchorCV.TextSize = New System.Drawing.Size(107, 16)
        '
        'colHourAnchorDropTimeTypeCV
        '
        Me.colHourAnchorDropTimeTypeCV.Caption = " "
        Me.colHourAnchorDropTimeTypeCV.FieldName = "HourAnchorDropTimeType"
        Me.colHourAnchorDropTimeTypeCV.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_13
        Me.colHourAnchorDropTimeTypeCV.MinWidth = 24
        Me.colHourAnchorDropTimeTypeCV.Name = "colHourAnchorDropTimeTypeCV"
        Me.colHourAnchorDropTimeTypeCV.Width = 87
        '
        'layoutViewField_LayoutViewColumn1_13
        '
        Me.layoutViewField_LayoutViewColumn1_13.EditorPreferredWidth = 34
        Me.layoutViewField_LayoutViewColumn1_13.Location = New System.Drawing.Point(575, 40)
        Me.layoutViewField_LayoutViewColumn1_13.MaxSize = New System.Drawing.Size(52, 25)
        Me.layoutViewField_LayoutViewColumn1_13.MinSize = New System.Drawing.Size(52, 25)
        Me.layoutViewField_LayoutViewColumn1_13.Name = "layoutViewField_LayoutViewColumn1_13"
        Me.layoutViewField_LayoutViewColumn1_13.Size = New System.Drawing.Size(45, 20)
        Me.layoutViewField_LayoutViewColumn1_13.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_LayoutViewColumn1_13.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.layoutViewField_LayoutViewColumn1_13.TextSize = New System.Drawing.Size(9, 16)
        Me.layoutViewField_LayoutViewColumn1_13.TextToControlDistance = 5
        '
        'colAnchorOperationUpCV
        '
        Me.colAnchorOperationUpCV.Caption = "Anchor up"
        Me.colAnchorOperationUpCV.CustomizationCaption = "Anchor up"
        Me.colAnchorOperationUpCV.FieldName = "AnchorOperationUp"
        Me.colAnchorOperationUpCV.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_14
        Me.colAnchorOperationUpCV.MinWidth = 24
        Me.colAnchorOperationUpCV.Name = "colAnchorOperationUpCV"
        Me.colAnchorOperationUpCV.Width = 87
        '
        'layoutViewField_LayoutViewColumn1_14
        '
        Me.layoutViewField_LayoutViewColumn1_14.EditorPreferredWidth = 118
        Me.layoutViewField_LayoutViewColumn1_14.Location = New System.Drawing.Point(235, 60)
        Me.layoutViewField_LayoutViewColumn1_14.MaxSize = New System.Drawing.Size(234, 25)
        Me.layoutViewField_LayoutViewColumn1_14.MinSize = New System.Drawing.Size(234, 25)
        Me.layoutViewField_LayoutViewColumn1_14.Name = "layoutViewField_LayoutViewColumn1_14"
        Me.layoutViewField_LayoutViewColumn1_14.Size = New System.Drawing.Size(200, 20)
        Me.layoutViewField_LayoutViewColumn1_14.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_LayoutViewColumn1_14.TextSize = New System.Drawing.Size(107, 16)
        '
        'colHourAnchorUpCV
        '
        Me.colHourAnchorUpCV.FieldName = "HourAnchorUp"
        Me.colHourAnchorUpCV.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_15
        Me.colHourAnchorUpCV.MinWidth = 24
        Me.colHourAnchorUpCV.Name = "colHourAnchorUpCV"
        Me.colHourAnchorUpCV.Width = 87
        '
        'layoutViewField_LayoutViewColumn1_15
        '
        Me.layoutViewField_LayoutViewColumn1_15.EditorPreferredWidth = 48
        Me.layoutViewField_LayoutViewColumn1_15.Location = New System.Drawing.Point(435, 60)
        Me.layoutViewField_LayoutViewColumn1_15.MaxSize = New System.Drawing.Size(164, 25)
        Me.layoutViewField_LayoutViewColumn1_15.MinSize = New System.Drawing.Size(164, 25)
        Me.layoutViewField_LayoutViewColumn1_15.Name = "layoutViewField_LayoutViewColumn1_15"
        Me.layoutViewField_LayoutViewColumn1_15.Size = New System.Drawing.Size(140, 20)
        Me.layoutViewField_LayoutViewColumn1_15.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_LayoutViewColumn1_15.TextSize = New System.Drawing.Size(107, 16)
        '
        'colHourAnchorUpTimeTypeCV
        '
        Me.colHourAnchorUpTimeTypeCV.Caption = " "
        Me.colHourAnchorUpTimeTypeCV.FieldName = "HourAnchorUpTimeType"
        Me.colHourAnchorUpTimeTypeCV.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_16
        Me.colHourAnchorUpTimeTypeCV.MinWidth = 24
        Me.colHourAnchorUpTimeTypeCV.Name = "colHourAnchorUpTimeTypeCV"
        Me.colHourAnchorUpTimeTypeCV.Width = 87
        '
        'layoutViewField_LayoutViewColumn1_16
        '
        Me.layoutViewField_LayoutViewColumn1_16.EditorPreferredWidth = 34
        Me.layoutViewField_LayoutViewColumn1_16.Location = New System.Drawing.Point(575, 60)
        Me.layoutViewField_LayoutViewColumn1_16.MaxSize = New System.Drawing.Size(52, 25)
        Me.layoutViewField_LayoutViewColumn1_16.MinSize = New System.Drawing.Size(52, 25)
        Me.layoutViewField_LayoutViewColumn1_16.Name = "layoutViewField_LayoutViewColumn1_16"
        Me.layoutViewField_LayoutViewColumn1_16.Size = New System.Drawing.Size(45, 20)
        Me.layoutViewField_LayoutViewColumn1_16.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_LayoutViewColumn1_16.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.layoutViewField_LayoutViewColumn1_16.TextSize = New System.Drawing.Size(9, 16)
        Me.layoutViewField_LayoutViewColumn1_16.TextToControlDistance = 5
        '
        'colCommentsGENCV
        '
        Me.colCommentsGENCV.AppearanceCell.Options.UseTextOptions = True
        Me.colCommentsGENCV.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.colCommentsGENCV.Caption = "Common"
        Me.colCommentsGENCV.CustomizationCaption = "Common"
        Me.colCommentsGENCV.FieldName = "CommentsGEN"
        Me.colCommentsGENCV.LayoutViewField = Me.layoutViewField_colCommentsGENCV
        Me.colCommentsGENCV.MinWidth = 24
        Me.colCommentsGENCV.Name = "colCommentsGENCV"
        Me.colCommentsGENCV.Width = 87
        '
        'layoutViewField_colCommentsGENCV
        '
        Me.layoutViewField_colCommentsGENCV.EditorPreferredWidth = 829
        Me.layoutViewField_colCommentsGENCV.Location = New System.Drawing.Point(0, 0)
        Me.layoutViewField_colCommentsGENCV.Name = "layoutViewField_colCommentsGENCV"
        Me.layoutViewField_colCommentsGENCV.Size = New System.Drawing.Size(777, 20)
        Me.layoutViewField_colCommentsGENCV.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.SupportHorz
        Me.layoutViewField_colCommentsGENCV.TextSize = New System.Drawing.Size(68, 16)
        '
        'colCommentsMACV
        '
        Me.colCommentsMACV.AppearanceCell.Options.UseTextOptions = True
        Me.colCommentsMACV.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.colCommentsMACV.Caption = "Master"
        Me.colCommentsMACV.CustomizationCaption = "Master"
        Me.colCommentsMACV.FieldName = "CommentsMA"
        Me.colCommentsMACV.LayoutViewField = Me.layoutViewField_colCommentsMACV
        Me.colCommentsMACV.MinWidth = 24
        Me.colCommentsMACV.Name = "colCommentsMACV"
        Me.colCommentsMACV.Width = 87
        '
        'layoutViewField_colCommentsMACV
        '
        Me.layoutViewField_colCommentsMACV.EditorPreferredWidth = 829
        Me.layoutViewField_colCommentsMACV.Location = New System.Drawing.Point(0, 20)
        Me.layoutViewField_colCommentsMACV.Name = "layoutViewField_colCommentsMACV"
        Me.layoutViewField_colCommentsMACV.Size = New System.Drawing.Size(777, 20)
        Me.layoutViewField_colCommentsMACV.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.SupportHorz
        Me.layoutViewField_colCommentsMACV.TextSize = New System.Drawing.Size(68, 16)
        '
        'colCommentsCECV
        '
        Me.colCommentsCECV.AppearanceCell.Options.UseTextOptions = True
        Me.colCommentsCECV.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.colCommentsCECV.Caption = "C/Engineer"
        Me.colCommentsCECV.CustomizationCaption = "C/Engineer"
        Me.colCommentsCECV.FieldName = "CommentsCE"
        Me.colCommentsCECV.LayoutViewField = Me.layoutViewField_colCommentsCECV
        Me.colCommentsCECV.MinWidth = 24
        Me.colCommentsCECV.Name = "colCommentsCECV"
        Me.colCommentsCECV.Width = 87
        '
        'layoutViewField_colCommentsCECV
        '
        Me.layoutViewField_colCommentsCECV.EditorPreferredWidth = 829
        Me.layoutViewField_colCommentsCECV.Location = New System.Drawing.Point(0, 40)
        Me.layoutViewField_colCommentsCECV.Name = "layoutViewField_colCommentsCECV"
        Me.layoutViewField_colCommentsCECV.Size = New System.Drawing.Size(777, 20)
        Me.layoutViewField_colCommentsCECV.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.SupportHorz
        Me.layoutViewField_colCommentsCECV.TextSize = New System.Drawing.Size(68, 16)
        '
        'colCommentsCOCV
        '
        Me.colCommentsCOCV.AppearanceCell.Options.UseTextOptions = True
        Me.colCommentsCOCV.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.colCommentsCOCV.Caption = "C/Officer"
        Me.colCommentsCOCV.CustomizationCaption = "C/Officer"
        Me.colCommentsCOCV.FieldName = "CommentsCO"
        Me.colCommentsCOCV.LayoutViewField = Me.layoutViewField_colCommentsCOCV
        Me.colCommentsCOCV.MinWidth = 24
        Me.colCommentsCOCV.Name = "colCommentsCOCV"
        Me.colCommentsCOCV.Width = 87
        '
        'layoutViewField_colCommentsCOCV
        '
        Me.layoutViewField_colCommentsCOCV.EditorPreferredWidth = 829
        Me.layoutViewField_colCommentsCOCV.Location = New System.Drawing.Point(0, 60)
        Me.layoutViewField_colCommentsCOCV.Name = "layoutViewField_colCommentsCOCV"
        Me.layoutViewField_colCommentsCOCV.Size = New System.Drawing.Size(777, 20)
        Me.layoutViewField_colCommentsCOCV.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.SupportHorz
        Me.layoutViewField_colCommentsCOCV.TextSize = New System.Drawing.Size(68, 16)
        '
        'colFuelsDeliveriesCV
        '
        Me.colFuelsDeliveriesCV.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.colFuelsDeliveriesCV.AppearanceCell.Options.UseFont = True
        Me.colFuelsDeliveriesCV.FieldName = "FuelsDeliveries"
        Me.colFuelsDeliveriesCV.LayoutViewField = Me.layoutViewField_LayoutViewColumn1
        Me.colFuelsDeliveriesCV.MinWidth = 24
        Me.colFuelsDeliveriesCV.Name = "colFuelsDeliveriesCV"
        Me.colFuelsDeliveriesCV.Width = 87
        '
        'layoutViewField_LayoutViewColumn1
        '
        Me.layoutViewField_LayoutViewColumn1.EditorPreferredWidth = 136
        Me.layoutViewField_LayoutViewColumn1.Location = New System.Drawing.Point(0, 20)
        Me.layoutViewField_LayoutViewColumn1.Name = "layoutViewField_LayoutViewColumn1"
        Me.layoutViewField_LayoutViewColumn1.Size = New System.Drawing.Size(203, 20)
        Me.layoutViewField_LayoutViewColumn1.TextSize = New System.Drawing.Size(94, 16)
        '
        'colFuelsSurveysCV
        '
        Me.colFuelsSurveysCV.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.colFuelsSurveysCV.AppearanceCell.Options.UseFont = True
        Me.colFuelsSurveysCV.FieldName = "FuelsSurveys"
        Me.colFuelsSurveysCV.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_1
        Me.colFuelsSurveysCV.MinWidth = 24
        Me.colFuelsSurveysCV.Name = "colFuelsSurveysCV"
        Me.colFuelsSurveysCV.Width = 87
        '
        'layoutViewField_LayoutViewColumn1_1
        '
        Me.layoutViewField_LayoutViewColumn1_1.EditorPreferredWidth = 136
        Me.layoutViewField_LayoutViewColumn1_1.Location = New System.Drawing.Point(0, 40)
        Me.layoutViewField_LayoutViewColumn1_1.Name = "layoutViewField_LayoutViewColumn1_1"
        Me.layoutViewField_LayoutViewColumn1_1.Size = New System.Drawing.Size(203, 20)
        Me.layoutViewField_LayoutViewColumn1_1.TextSize = New System.Drawing.Size(94, 16)
        '
        'colOilsDeliveriesCV
        '
        Me.colOilsDeliveriesCV.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.colOilsDeliveriesCV.AppearanceCell.Options.UseFont = True
        Me.colOilsDeliveriesCV.FieldName = "OilsDeliveries"
        Me.colOilsDeliveriesCV.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_2
        Me.colOilsDeliveriesCV.MinWidth = 24
        Me.colOilsDeliveriesCV.Name = "colOilsDeliveriesCV"
        Me.colOilsDeliveriesCV.Width = 87
        '
        'layoutViewField_LayoutViewColumn1_2
        '
        Me.layoutViewField_LayoutViewColumn1_2.EditorPreferredWidth = 136
        Me.layoutViewField_LayoutViewColumn1_2.Location = New System.Drawing.Point(0, 60)
        Me.layoutViewField_LayoutViewColumn1_2.Name = "layoutViewField_LayoutViewColumn1_2"
        Me.layoutViewField_LayoutViewColumn1_2.Size = New System.Drawing.Size(203, 20)
        Me.layoutViewField_LayoutViewColumn1_2.TextSize = New System.Drawing.Size(94, 16)
        '
        'colOilsSurveysCV
        '
        Me.colOilsSurveysCV.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.colOilsSurveysCV.AppearanceCell.Options.UseFont = True
        Me.colOilsSurveysCV.FieldName = "OilsSurveys"
        Me.colOilsSurveysCV.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_3
        Me.colOilsSurveysCV.MinWidth = 24
        Me.colOilsSurveysCV.Name = "colOilsSurveysCV"
        Me.colOilsSurveysCV.Width = 87
        '
        'layoutViewField_LayoutViewColumn1_3
        '
        Me.layoutViewField_LayoutViewColumn1_3.EditorPreferredWidth = 136
        Me.layoutViewField_LayoutViewColumn1_3.Location = New System.Drawing.Point(0, 80)
        Me.layoutViewField_LayoutViewColumn1_3.Name = "layoutViewField_LayoutViewColumn1_3"
        Me.layoutViewField_LayoutViewColumn1_3.Size = New System.Drawing.Size(203, 40)
        Me.layoutViewField_LayoutViewColumn1_3.TextSize = New System.Drawing.Size(94, 16)
        '
        'colCargoLoadedCV
        '
        Me.colCargoLoadedCV.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.colCargoLoadedCV.AppearanceCell.Options.UseFont = True
        Me.colCargoLoadedCV.FieldName = "CargoLoaded"
        Me.colCargoLoadedCV.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_5
        Me.colCargoLoadedCV.MinWidth = 24
        Me.colCargoLoadedCV.Name = "colCargoLoadedCV"
        Me.colCargoLoadedCV.Width = 87
        '
        'layoutViewField_LayoutViewColumn1_5
        '
        Me.layoutViewField_LayoutViewColumn1_5.EditorPreferredWidth = 272
        Me.layoutViewField_LayoutViewColumn1_5.Location = New System.Drawing.Point(0, 100)
        Me.layoutViewField_LayoutViewColumn1_5.Name = "layoutViewField_LayoutViewColumn1_5"
        Me.layoutViewField_LayoutViewColumn1_5.Size = New System.Drawing.Size(360, 20)
        Me.layoutViewField_LayoutViewColumn1_5.TextSize = New System.Drawing.Size(144, 16)
        '
        'colCargoDischargedCV
        '
        Me.colCargoDischargedCV.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.colCargoDischargedCV.AppearanceCell.Options.UseFont = True
        Me.colCargoDischargedCV.FieldName = "CargoDischarged"
        Me.colCargoDischargedCV.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_6
        Me.colCargoDischargedCV.MinWidth = 24
        Me.colCargoDischargedCV.Name = "colCargoDischargedCV"
        Me.colCargoDischargedCV.Width = 87
        '
        'layoutViewField_LayoutViewColumn1_6
        '
        Me.layoutViewField_LayoutViewColumn1_6.EditorPreferredWidth = 272
        Me.layoutViewField_LayoutViewColumn1_6.Location = New System.Drawing.Point(0, 80)
        Me.layoutViewField_LayoutViewColumn1_6.Name = "layoutViewField_LayoutViewColumn1_6"
        Me.layoutViewField_LayoutViewColumn1_6.Size = New System.Drawing.Size(360, 20)
        Me.layoutViewField_LayoutViewColumn1_6.TextSize = New System.Drawing.Size(144, 16)
        '
        'colDischCommDateCV
        '
        Me.colDischCommDateCV.Caption = "Discharging commenced"
        Me.colDischCommDateCV.FieldName = "DischCommDate"
        Me.colDischCommDateCV.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_17
        Me.colDischCommDateCV.MinWidth = 24
        Me.colDischCommDateCV.Name = "colDischCommDateCV"
        Me.colDischCommDateCV.Width = 87
        '
        'layoutViewField_LayoutViewColumn1_17
        '
        Me.layoutViewField_LayoutViewColumn1_17.EditorPreferredWidth = 111
        Me.layoutViewField_LayoutViewColumn1_17.Location = New System.Drawing.Point(0, 0)
        Me.layoutViewField_LayoutViewColumn1_17.MaxSize = New System.Drawing.Size(0, 25)
        Me.layoutViewField_LayoutViewColumn1_17.MinSize = New System.Drawing.Size(245, 25)
        Me.layoutViewField_LayoutViewColumn1_17.Name = "layoutViewField_LayoutViewColumn1_17"
        Me.layoutViewField_LayoutViewColumn1_17.Size = New System.Drawing.Size(222, 20)
        Me.layoutViewField_LayoutViewColumn1_17.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_LayoutViewColumn1_17.TextSize = New System.Drawing.Size(144, 16)
        '
        'colDischCompDateCV
        '
        Me.colDischCompDateCV.Caption = "Discharging completed"
        Me.colDischCompDateCV.FieldName = "DischCompDate"
        Me.colDischCompDateCV.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_18
        Me.colDischCompDateCV.MinWidth = 24
        Me.colDischCompDateCV.Name = "colDischCompDateCV"
        Me.colDischCompDateCV.Width = 87
        '
        'layoutViewField_LayoutViewColumn1_18
        '
        Me.layoutViewField_LayoutViewColumn1_18.EditorPreferredWidth = 111
        Me.layoutViewField_LayoutViewColumn1_18.Location = New System.Drawing.Point(0, 20)
        Me.layoutViewField_LayoutViewColumn1_18.MaxSize = New System.Drawing.Size(0, 25)
        Me.layoutViewField_LayoutViewColumn1_18.MinSize = New System.Drawing.Size(245, 25)
        Me.layoutViewField_LayoutViewColumn1_18.Name = "layoutViewField_LayoutViewColumn1_18"
        Me.layoutViewField_LayoutViewColumn1_18.Size = New System.Drawing.Size(222, 20)
        Me.layoutViewField_LayoutViewColumn1_18.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_LayoutViewColumn1_18.TextSize = New System.Drawing.Size(144, 16)
        '
        'colLoadCommDateCV
        '
        Me.colLoadCommDateCV.Caption = "Loading commenced"
        Me.colLoadCommDateCV.FieldName = "LoadCommDate"
        Me.colLoadCommDateCV.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_19
        Me.colLoadCommDateCV.MinWidth = 24
        Me.colLoadCommDateCV.Name = "colLoadCommDateCV"
        Me.colLoadCommDateCV.Width = 87
        '
        'layoutViewField_LayoutViewColumn1_19
        '
        Me.layoutViewField_LayoutViewColumn1_19.EditorPreferredWidth = 111
        Me.layoutViewField_LayoutViewColumn1_19.Location = New System.Drawing.Point(0, 40)
        Me.layoutViewField_LayoutViewColumn1_19.MaxSize = New System.Drawing.Size(0, 25)
        Me.layoutViewField_LayoutViewColumn1_19.MinSize = New System.Drawing.Size(245, 25)
        Me.layoutViewField_LayoutViewColumn1_19.Name = "layoutViewField_LayoutViewColumn1_19"
        Me.layoutViewField_LayoutViewColumn1_19.Size = New System.Drawing.Size(222, 20)
        Me.layoutViewField_LayoutViewColumn1_19.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_LayoutViewColumn1_19.TextSize = New System.Drawing.Size(144, 16)
        '
        'colLoadCompDateCV
        '
        Me.colLoadCompDateCV.Caption = "Loading completed"
        Me.colLoadCompDateCV.FieldName = "LoadCompDate"
        Me.colLoadCompDateCV.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_20
        Me.colLoadCompDateCV.MinWidth = 24
        Me.colLoadCompDateCV.Name = "colLoadCompDateCV"
        Me.colLoadCompDateCV.Width = 87
        '
        'layoutViewField_LayoutViewColumn1_20
        '
        Me.layoutViewField_LayoutViewColumn1_20.EditorPreferredWidth = 111
        Me.layoutViewField_LayoutViewColumn1_20.Location = New System.Drawing.Point(0, 60)
        Me.layoutViewField_LayoutViewColumn1_20.MaxSize = New System.Drawing.Size(0, 25)
        Me.layoutViewField_LayoutViewColumn1_20.MinSize = New System.Drawing.Size(245, 25)
        Me.layoutViewField_LayoutViewColumn1_20.Name = "layoutViewField_LayoutViewColumn1_20"
        Me.layoutViewField_LayoutViewColumn1_20.Size = New System.Drawing.Size(222, 20)
        Me.layoutViewField_LayoutViewColumn1_20.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_LayoutViewColumn1_20.TextSize = New System.Drawing.Size(144, 16)
        '
        'colDischCommHourCV
        '
        Me.colDischCommHourCV.Caption = "Hour"
        Me.colDischCommHourCV.FieldName = "DischCommHour"
        Me.colDischCommHourCV.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_21
        Me.colDischCommHourCV.MinWidth = 24
        Me.colDischCommHourCV.Name = "colDischCommHourCV"
        Me.colDischCommHourCV.Width = 87
        '
        'layoutViewField_LayoutViewColumn1_21
        '
        Me.layoutViewField_LayoutViewColumn1_21.EditorPreferredWidth = 45
        Me.layoutViewField_LayoutViewColumn1_21.Location = New System.Drawing.Point(222, 0)
        Me.layoutViewField_LayoutViewColumn1_21.MaxSize = New System.Drawing.Size(87, 25)
        Me.layoutViewField_LayoutViewColumn1_21.MinSize = New System.Drawing.Size(87, 25)
        Me.layoutViewField_LayoutViewColumn1_21.Name = "layoutViewField_LayoutViewColumn1_21"
        Me.layoutViewField_LayoutViewColumn1_21.Size = New System.Drawing.Size(75, 20)
        Me.layoutViewField_LayoutViewColumn1_21.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_LayoutViewColumn1_21.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.layoutViewField_LayoutViewColumn1_21.TextSize = New System.Drawing.Size(32, 16)
        Me.layoutViewField_LayoutViewColumn1_21.TextToControlDistance = 5
        '
        'colDischCompHourCV
        '
        Me.colDischCompHourCV.Caption = "Hour"
        Me.colDischCompHourCV.FieldName = "DischCompHour"
        Me.colDischCompHourCV.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_22
        Me.colDischCompHourCV.MinWidth = 24
        Me.colDischCompHourCV.Name = "colDischCompHourCV"
        Me.colDischCompHourCV.Width = 87
        '
        'layoutViewField_LayoutViewColumn1_22
        '
        Me.layoutViewField_LayoutViewColumn1_22.EditorPreferredWidth = 45
        Me.layoutViewField_LayoutViewColumn1_22.Location = New System.Drawing.Point(222, 20)
        Me.layoutViewField_LayoutViewColumn1_22.MaxSize = New System.Drawing.Size(87, 25)
        Me.layoutViewField_LayoutViewColumn1_22.MinSize = New System.Drawing.Size(87, 25)
        Me.layoutViewField_LayoutViewColumn1_22.Name = "layoutViewField_LayoutViewColumn1_22"
        Me.layoutViewField_LayoutViewColumn1_22.Size = New System.Drawing.Size(75, 20)
        Me.layoutViewField_LayoutViewColumn1_22.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_LayoutViewColumn1_22.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.layoutViewField_LayoutViewColumn1_22.TextSize = New System.Drawing.Size(32, 16)
        Me.layoutViewField_LayoutViewColumn1_22.TextToControlDistance = 5
        '
        'colLoadCommHourCV
        '
        Me.colLoadCommHourCV.Caption = "Hour"
        Me.colLoadCommHourCV.FieldName = "LoadCommHour"
        Me.colLoadCommHourCV.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_23
        Me.colLoadCommHourCV.MinWidth = 24
        Me.colLoadCommHourCV.Name = "colLoadCommHourCV"
        Me.colLoadCommHourCV.Width = 87
        '
        'layoutViewField_LayoutViewColumn1_23
        '
        Me.layoutViewField_LayoutViewColumn1_23.EditorPreferredWidth = 45
        Me.layoutViewField_LayoutViewColumn1_23.Location = New System.Drawing.Point(222, 40)
        Me.layoutViewField_LayoutViewColumn1_23.MaxSize = New System.Drawing.Size(87, 25)
        Me.layoutViewField_LayoutViewColumn1_23.MinSize = New System.Drawing.Size(87, 25)
        Me.layoutViewField_LayoutViewColumn1_23.Name = "layoutViewField_LayoutViewColumn1_23"
        Me.layoutViewField_LayoutViewColumn1_23.Size = New System.Drawing.Size(75, 20)
        Me.layoutViewField_LayoutViewColumn1_23.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_LayoutViewColumn1_23.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.layoutViewField_LayoutViewColumn1_23.TextSize = New System.Drawing.Size(32, 16)
        Me.layoutViewField_LayoutViewColumn1_23.TextToControlDistance = 5
        '
        'colLoadCompHourCV
        '
        Me.colLoadCompHourCV.Caption = "Hour"
        Me.colLoadCompHourCV.FieldName = "LoadCompHour"
        Me.colLoadCompHourCV.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_24
        Me.colLoadCompHourCV.MinWidth = 24
        Me.colLoadCompHourCV.Name = "colLoadCompHourCV"
        Me.colLoadCompHourCV.Width = 87
        '
        'layoutViewField_LayoutViewColumn1_24
        '
        Me.layoutViewField_LayoutViewColumn1_24.EditorPreferredWidth = 45
        Me.layoutViewField_LayoutViewColumn1_24.Location = New System.Drawing.Point(222, 60)
        Me.layoutViewField_LayoutViewColumn1_24.MaxSize = New System.Drawing.Size(87, 25)
        Me.layoutViewField_LayoutViewColumn1_24.MinSize = New System.Drawing.Size(87, 25)
        Me.layoutViewField_LayoutViewColumn1_24.Name = "layoutViewField_LayoutViewColumn1_24"
        Me.layoutViewField_LayoutViewColumn1_24.Size = New System.Drawing.Size(75, 20)
        Me.layoutViewField_LayoutViewColumn1_24.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_LayoutViewColumn1_24.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.layoutViewField_LayoutViewColumn1_24.TextSize = New System.Drawing.Size(32, 16)
        Me.layoutViewField_LayoutViewColumn1_24.TextToControlDistance = 5
        '
        'colDischCommHourTimeTypeCV
        '
        Me.colDischCommHourTimeTypeCV.Caption = " "
        Me.colDischCommHourTimeTypeCV.FieldName = "DischCommHourTimeType"
        Me.colDischCommHourTimeTypeCV.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_25
        Me.colDischCommHourTimeTypeCV.MinWidth = 24
        Me.colDischCommHourTimeTypeCV.Name = "colDischCommHourTimeTypeCV"
        Me.colDischCommHourTimeTypeCV.Width = 87
        '
        'layoutViewField_LayoutViewColumn1_25
        '
        Me.layoutViewField_LayoutViewColumn1_25.EditorPreferredWidth = 34
        Me.layoutViewField_LayoutViewColumn1_25.Location = New System.Drawing.Point(297, 0)
        Me.layoutViewField_LayoutViewColumn1_25.MaxSize = New System.Drawing.Size(52, 25)
        Me.layoutViewField_LayoutViewColumn1_25.MinSize = New System.Drawing.Size(52, 25)
        Me.layoutViewField_LayoutViewColumn1_25.Name = "layoutViewField_LayoutViewColumn1_25"
        Me.layoutViewField_LayoutViewColumn1_25.Size = New System.Drawing.Size(45, 20)
        Me.layoutViewField_LayoutViewColumn1_25.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_LayoutViewColumn1_25.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.layoutViewField_LayoutViewColumn1_25.TextSize = New System.Drawing.Size(9, 16)
        Me.layoutViewField_LayoutViewColumn1_25.TextToControlDistance = 5
        '
        'colDischCompHourTimeTypeCV
        '
        Me.colDischCompHourTimeTypeCV.Caption = " "
        Me.colDischCompHourTimeTypeCV.FieldName = "DischCompHourTimeType"
        Me.colDischCompHourTimeTypeCV.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_26
        Me.colDischCompHourTimeTypeCV.MinWidth = 24
        Me.colDischCompHourTimeTypeCV.Name = "colDischCompHourTimeTypeCV"
        Me.colDischCompHourTimeTypeCV.Width = 87
        '
        'layoutViewField_LayoutViewColumn1_26
        '
        Me.layoutViewField_LayoutViewColumn1_26.EditorPreferredWidth = 34
        Me.layoutViewField_LayoutViewColumn1_26.Location = New System.Drawing.Point(297, 20)
        Me.layoutViewField_LayoutViewColumn1_26.MaxSize = New System.Drawing.Size(52, 25)
        Me.layoutViewField_LayoutViewColumn1_26.MinSize = New System.Drawing.Size(52, 25)
        Me.layoutViewField_LayoutViewColumn1_26.Name = "layoutViewField_LayoutViewColumn1_26"
        Me.layoutViewField_LayoutViewColumn1_26.Size = New System.Drawing.Size(45, 20)
        Me.layoutViewField_LayoutViewColumn1_26.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_LayoutViewColumn1_26.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.layoutViewField_LayoutViewColumn1_26.TextSize = New System.Drawing.Size(9, 16)
        Me.layoutViewField_LayoutViewColumn1_26.TextToControlDistance = 5
        '
        'colLoadCommHourTimeTypeCV
        '
        Me.colLoadCommHourTimeTypeCV.Caption = " "
        Me.colLoadCommHourTimeTypeCV.FieldName = "LoadCommHourTimeType"
        Me.colLoadCommHourTimeTypeCV.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_27
        Me.colLoadCommHourTimeTypeCV.MinWidth = 24
        Me.colLoadCommHourTimeTypeCV.Name = "colLoadCommHourTimeTypeCV"
        Me.colLoadCommHourTimeTypeCV.Width = 87
        '
        'layoutViewField_LayoutViewColumn1_27
        '
        Me.layoutViewField_LayoutViewColumn1_27.EditorPreferredWidth = 34
        Me.layoutViewField_LayoutViewColumn1_27.Location = New System.Drawing.Point(297, 40)
        Me.layoutViewField_LayoutViewColumn1_27.MaxSize = New System.Drawing.Size(52, 25)
        Me.layoutViewField_LayoutViewColumn1_27.MinSize = New System.Drawing.Size(52, 25)
        Me.layoutViewField_LayoutViewColumn1_27.Name = "layoutViewField_LayoutViewColumn1_27"
        Me.layoutViewField_LayoutViewColumn1_27.Size = New System.Drawing.Size(45, 20)
        Me.layoutViewField_LayoutViewColumn1_27.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_LayoutViewColumn1_27.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.layoutViewField_LayoutViewColumn1_27.TextSize = New System.Drawing.Size(9, 16)
        Me.layoutViewField_LayoutViewColumn1_27.TextToControlDistance = 5
        '
        'colLoadCompHourTimeType
        '
        Me.colLoadCompHourTimeType.Caption = " "
        Me.colLoadCompHourTimeType.FieldName = "LoadCompHourTimeType"
        Me.colLoadCompHourTimeType.LayoutViewField = Me.layoutViewField_LayoutViewColumn1_28
        Me.colLoadCompHourTimeType.MinWidth = 24
        Me.colLoadCompHourTimeType.Name = "colLoadCompHourTimeType"
        Me.colLoadCompHourTimeType.Width = 87
        '
        'layoutViewField_LayoutViewColumn1_28
        '
        Me.layoutViewField_LayoutViewColumn1_28.EditorPreferredWidth = 34
        Me.layoutViewField_LayoutViewColumn1_28.Location = New System.Drawing.Point(297, 60)
        Me.layoutViewField_LayoutViewColumn1_28.MaxSize = New System.Drawing.Size(52, 25)
        Me.layoutViewField_LayoutViewColumn1_28.MinSize = New System.Drawing.Size(52, 25)
        Me.layoutViewField_LayoutViewColumn1_28.Name = "layoutViewField_LayoutViewColumn1_28"
        Me.layoutViewField_LayoutViewColumn1_28.Size = New System.Drawing.Size(45, 20)
        Me.layoutViewField_LayoutViewColumn1_28.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_LayoutViewColumn1_28.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.layoutViewField_LayoutViewColumn1_28.TextSize = New System.Drawing.Size(9, 16)
        Me.layoutViewField_LayoutViewColumn1_28.TextToControlDistance = 5
        '
        'dbgDRCalendar
        '
        Me.dbgDRCalendar.AllowRestoreSelectionAndFocusedRow = DevExpress.Utils.DefaultBoolean.[True]
        Me.tabpanBase.SetColumn(Me.dbgDRCalendar, 0)
        Me.dbgDRCalendar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dbgDRCalendar.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        GridLevelNode1.LevelTemplate = Me.agviewDetails
        GridLevelNode1.RelationName = "Level1"
        Me.dbgDRCalendar.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.dbgDRCalendar.Location = New System.Drawing.Point(4, 93)
        Me.dbgDRCalendar.MainView = Me.agviewMain
        Me.dbgDRCalendar.Margin = New System.Windows.Forms.Padding(4)
        Me.dbgDRCalendar.Name = "dbgDRCalendar"
        Me.tabpanBase.SetRow(Me.dbgDRCalendar, 1)
        Me.dbgDRCalendar.Size = New System.Drawing.Size(948, 598)
        Me.dbgDRCalendar.TabIndex = 0
        Me.ttInfo.SetToolTip(Me.dbgDRCalendar, "More details for selected event")
        Me.dbgDRCalendar.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.agviewMain, Me.CardView1, Me.AdvBandedGridView1, Me.BandedGridView2, Me.BandedGridView1, Me.LayoutView1, Me.agviewDetails})
        '
        'agviewMain
        '
        Me.agviewMain.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.gbandMain})
        Me.agviewMain.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.colDRCalendarItemStampMV, Me.colNumberFrom1, Me.colNumberTo1, Me.colNumberFromTo1, Me.colStatus1, Me.colType1, Me.colPortName1, Me.colDateBegin1, Me.colDateEnd1, Me.colHourBegin1, Me.colHourBeginTimeType, Me.colHourEnd1, Me.colHourEndTimeType, Me.colYearMonth1, Me.colVoyageNumber1, Me.colMasterName1, Me.colHourEOSP1, Me.colHourCOSP1, Me.colHourBerthed1, Me.colHourUnberthed1, Me.colAnchorOperation1, Me.colHourAnchor1, Me.colCommentsGEN, Me.colCommentsMA, Me.colCommentsCE, Me.colCommentsCO})
        Me.agviewMain.DetailHeight = 431
        StyleFormatCondition1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        StyleFormatCondition1.Appearance.Options.UseFont = True
        StyleFormatCondition1.Column = Me.colDateBegin1
        StyleFormatCondition1.Condition = DevExpress.XtraGrid.FormatConditionEnum.Expression
        StyleFormatCondition1.Expression = "Iif([Type]='Port',True  ,False )"
        StyleFormatCondition1.Value1 = True
        StyleFormatCondition1.Value2 = False
        StyleFormatCondition2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        StyleFormatCondition2.Appearance.Options.UseFont = True
        StyleFormatCondition2.Column = Me.colDateEnd1
        StyleFormatCondition2.Condition = DevExpress.XtraGrid.FormatConditionEnum.Expression
        StyleFormatCondition2.Expression = "Iif([Type]='Port',True  ,False )"
        StyleFormatCondition2.Value1 = True
        StyleFormatCondition2.Value2 = False
        StyleFormatCondition3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        StyleFormatCondition3.Appearance.Options.UseFont = True
        StyleFormatCondition3.Column = Me.colHourBegin1
        StyleFormatCondition3.Condition = DevExpress.XtraGrid.FormatConditionEnum.Expression
        StyleFormatCondition3.Expression = "Iif([Type]='Port',True  ,False )"
        StyleFormatCondition3.Value1 = True
        StyleFormatCondition3.Value2 = False
        StyleFormatCondition4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        StyleFormatCondition4.Appearance.Options.UseFont = True
        StyleFormatCondition4.Column = Me.colHourEnd1
        StyleFormatCondition4.Condition = DevExpress.XtraGrid.FormatConditionEnum.Expression
        StyleFormatCondition4.Expression = "Iif([Type]='Port',True  ,False )"
        StyleFormatCondition4.Value1 = True
        StyleFormatCondition4.Value2 = False
        Me.agviewMain.FormatConditions.AddRange(New DevExpress.XtraGrid.StyleFormatCondition() {StyleFormatCondition1, StyleFormatCondition2, StyleFormatCondition3, StyleFormatCondition4})
        Me.agviewMain.GridControl = Me.dbgDRCalendar
        Me.agviewMain.GroupCount = 3
        Me.agviewMain.Images = Me.imlImages
        Me.agviewMain.Name = "agviewMain"
        Me.agviewMain.OptionsBehavior.AutoExpandAllGroups = True
        Me.agviewMain.OptionsBehavior.Editable = False
        Me.agviewMain.OptionsBehavior.ReadOnly = True
        Me.agviewMain.OptionsCustomization.AllowBandMoving = False
        Me.agviewMain.OptionsCustomization.AllowColumnMoving = False
        Me.agviewMain.OptionsCustomization.AllowGroup = False
        Me.agviewMain.OptionsCustomization.AllowQuickHideColumns = False
        Me.agviewMain.OptionsFind.AlwaysVisible = True
        Me.agviewMain.OptionsFind.ShowCloseButton = False
        Me.agviewMain.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.agviewMain.OptionsView.ColumnAutoWidth = True
        Me.agviewMain.OptionsView.ShowIndicator = False
        Me.agviewMain.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colStatus1, DevExpress.Data.ColumnSortOrder.Descending), New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colYearMonth1, DevExpress.Data.ColumnSortOrder.Descending), New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colDateBegin1, DevExpress.Data.ColumnSortOrder.Descending), New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colDateEnd1, DevExpress.Data.ColumnSortOrder.Descending), New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colHourEnd1, DevExpress.Data.ColumnSortOrder.Descending)})
        '
        'gbandMain
        '
        Me.gbandMain.Caption = "Calendar basics"
        Me.gbandMain.Columns.Add(Me.colStatus1)
        Me.gbandMain.Columns.Add(Me.colVoyageNumber1)
        Me.gbandMain.Columns.Add(Me.colYearMonth1)
        Me.gbandMain.Columns.Add(Me.colType1)
        Me.gbandMain.Columns.Add(Me.colPortName1)
        Me.gbandMain.Columns.Add(Me.colDateBegin1)
        Me.gbandMain.Columns.Add(Me.colHourBegin1)
        Me.gbandMain.Columns.Add(Me.colHourBeginTimeType)
        Me.gbandMain.Columns.Add(Me.colDateEnd1)
        Me.gbandMain.Columns.Add(Me.colHourEnd1)
        Me.gbandMain.Columns.Add(Me.colHourEndTimeType)
        Me.gbandMain.Columns.Add(Me.colNumberFromTo1)
        Me.gbandMain.Columns.Add(Me.colMasterName1)
        Me.gbandMain.ImageOptions.ImageIndex = 4
        Me.gbandMain.MinWidth = 1050
        Me.gbandMain.Name = "gbandMain"
        Me.gbandMain.VisibleIndex = 0
        Me.gbandMain.Width = 1552
        '
        'colStatus1
        '
        Me.colStatus1.FieldName = "Status"
        Me.colStatus1.MinWidth = 116
        Me.colStatus1.Name = "colStatus1"
        Me.colStatus1.OptionsColumn.FixedWidth = True
        Me.colStatus1.Visible = True
        Me.colStatus1.Width = 190
        '
        'colVoyageNumber1
        '
        Me.colVoyageNumber1.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline)
        Me.colVoyageNumber1.AppearanceCell.ForeColor = System.Drawing.Color.Blue
        Me.colVoyageNumber1.AppearanceCell.Options.UseFont = True
        Me.colVoyageNumber1.AppearanceCell.Options.UseForeColor = True
        Me.colVoyageNumber1.Caption = "Voyage number"
        Me.colVoyageNumber1.FieldName = "VoyageNumber"
        Me.colVoyageNumber1.MinWidth = 134
        Me.colVoyageNumber1.Name = "colVoyageNumber1"
        Me.colVoyageNumber1.OptionsColumn.FixedWidth = True
        Me.colVoyageNumber1.Visible = True
        Me.colVoyageNumber1.Width = 134
        '
        'colYearMonth1
        '
        Me.colYearMonth1.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline)
        Me.colYearMonth1.AppearanceCell.ForeColor = System.Drawing.Color.Blue
        Me.colYearMonth1.AppearanceCell.Options.UseFont = True
        Me.colYearMonth1.AppearanceCell.Options.UseForeColor = True
        Me.colYearMonth1.FieldName = "YearMonth"
        Me.colYearMonth1.MinWidth = 146
        Me.colYearMonth1.Name = "colYearMonth1"
        Me.colYearMonth1.OptionsColumn.FixedWidth = True
        Me.colYearMonth1.Visible = True
        Me.colYearMonth1.Width = 146
        '
        'colType1
        '
        Me.colType1.FieldName = "Type"
        Me.colType1.MinWidth = 101
        Me.colType1.Name = "colType1"
        Me.colType1.OptionsColumn.FixedWidth = True
        Me.colType1.Visible = True
        Me.colType1.Width = 101
        '
        'colPortName1
        '
        Me.colPortName1.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.colPortName1.AppearanceCell.ForeColor = System.Drawing.Color.Blue
        Me.colPortName1.AppearanceCell.Options.UseFont = True
        Me.colPortName1.AppearanceCell.Options.UseForeColor = True
        Me.colPortName1.Caption = "Port name"
        Me.colPortName1.FieldName = "PortName"
        Me.colPortName1.MinWidth = 140
        Me.colPortName1.Name = "colPortName1"
        Me.colPortName1.OptionsColumn.FixedWidth = True
        Me.colPortName1.Visible = True
        Me.colPortName1.Width = 140
        '
        'colDateBegin1
        '
        Me.colDateBegin1.FieldName = "DateBegin"
        Me.colDateBegin1.MinWidth = 94
        Me.colDateBegin1.Name = "colDateBegin1"
        Me.colDateBegin1.OptionsColumn.FixedWidth = True
        Me.colDateBegin1.Visible = True
        Me.colDateBegin1.Width = 94
        '
        'colHourBegin1
        '
        Me.colHourBegin1.FieldName = "HourBegin"
        Me.colHourBegin1.MinWidth = 70
        Me.colHourBegin1.Name = "colHourBegin1"
        Me.colHourBegin1.OptionsColumn.FixedWidth = True
        Me.colHourBegin1.Visible = True
        Me.colHourBegin1.Width = 70
        '
        'colHourBeginTimeType
        '
        Me.colHourBeginTimeType.Caption = "Time"
        Me.colHourBeginTimeType.FieldName = "HourBeginTimeType"
        Me.colHourBeginTimeType.MinWidth = 35
        Me.colHourBeginTimeType.Name = "colHourBeginTimeType"
        Me.colHourBeginTimeType.OptionsColumn.FixedWidth = True
        Me.colHourBeginTimeType.Visible = True
        Me.colHourBeginTimeType.Width = 35
        '
        'colDateEnd1
        '
        Me.colDateEnd1.FieldName = "DateEnd"
        Me.colDateEnd1.MinWidth = 94
        Me.colDateEnd1.Name = "colDateEnd1"
        Me.colDateEnd1.OptionsColumn.FixedWidth = True
        Me.colDateEnd1.Visible = True
        Me.colDateEnd1.Width = 94
        '
        'colHourEnd1
        '
        Me.colHourEnd1.FieldName = "HourEnd"
        Me.colHourEnd1.MinWidth = 87
        Me.colHourEnd1.Name = "colHourEnd1"
        Me.colHourEnd1.OptionsColumn.FixedWidth = True
        Me.colHourEnd1.Visible = True
        Me.colHourEnd1.Width = 87
        '
        'colHourEndTimeType
        '
        Me.colHourEndTimeType.Caption = "Time"
        Me.colHourEndTimeType.FieldName = "HourEndTimeType"
        Me.colHourEndTimeType.MinWidth = 35
        Me.colHourEndTimeType.Name = "colHourEndTimeType"
        Me.colHourEndTimeType.OptionsColumn.FixedWidth = True
        Me.colHourEndTimeType.Visible = True
        Me.colHourEndTimeType.Width = 35
        '
        'colNumberFromTo1
        '
        Me.colNumberFromTo1.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline)
        Me.colNumberFromTo1.AppearanceCell.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.colNumberFromTo1.AppearanceCell.Options.UseFont = True
        Me.colNumberFromTo1.AppearanceCell.Options.UseForeColor = True
        Me.colNumberFromTo1.Caption = "Daily reports"
        Me.colNumberFromTo1.FieldName = "NumberFromTo"
        Me.colNumberFromTo1.MinWidth = 192
        Me.colNumberFromTo1.Name = "colNumberFromTo1"
        Me.colNumberFromTo1.OptionsColumn.FixedWidth = True
        Me.colNumberFromTo1.Visible = True
        Me.colNumberFromTo1.Width = 192
        '
        'colMasterName1
        '
        Me.colMasterName1.Caption = "Master name"
        Me.colMasterName1.FieldName = "MasterName"
        Me.colMasterName1.MinWidth = 234
        Me.colMasterName1.Name = "colMasterName1"
        Me.colMasterName1.Visible = True
        Me.colMasterName1.Width = 234
        '
        'colDRCalendarItemStampMV
        '
        Me.colDRCalendarItemStampMV.FieldName = "DRCalendarItemStamp"
        Me.colDRCalendarItemStampMV.MinWidth = 24
        Me.colDRCalendarItemStampMV.Name = "colDRCalendarItemStampMV"
        Me.colDRCalendarItemStampMV.Width = 87
        '
        'colNumberFrom1
        '
        Me.colNumberFrom1.FieldName = "NumberFrom"
        Me.colNumberFrom1.MinWidth = 24
        Me.colNumberFrom1.Name = "colNumberFrom1"
        Me.colNumberFrom1.Width = 87
        '
        'colNumberTo1
        '
        Me.colNumberTo1.FieldName = "NumberTo"
        Me.colNumberTo1.MinWidth = 24
        Me.colNumberTo1.Name = "colNumberTo1"
        Me.colNumberTo1.Width = 87
        '
        'colHourEOSP1
        '
        Me.colHourEOSP1.FieldName = "HourEOSP"
        Me.colHourEOSP1.MinWidth = 24
        Me.colHourEOSP1.Name = "colHourEOSP1"
        Me.colHourEOSP1.Width = 87
        '
        'colHourCOSP1
        '
        Me.colHourCOSP1.FieldName = "HourCOSP"
        Me.colHourCOSP1.MinWidth = 24
        Me.colHourCOSP1.Name = "colHourCOSP1"
        Me.colHourCOSP1.Width = 87
        '
        'colHourBerthed1
        '
        Me.colHourBerthed1.FieldName = "HourBerthed"
        Me.colHourBerthed1.MinWidth = 24
        Me.colHourBerthed1.Name = "colHourBerthed1"
        Me.colHourBerthed1.Width = 87
        '
        'colHourUnberthed1
        '
        Me.colHourUnberthed1.FieldName = "HourUnberthed"
        Me.colHourUnberthed1.MinWidth = 24
        Me.colHourUnberthed1.Name = "colHourUnberthed1"
        Me.colHourUnberthed1.Width = 87
        '
        'colAnchorOperation1
        '
        Me.colAnchorOperation1.FieldName = "AnchorOperation"
        Me.colAnchorOperation1.MinWidth = 24
        Me.colAnchorOperation1.Name = "colAnchorOperation1"
        Me.colAnchorOperation1.Width = 87
        '
        'colHourAnchor1
        '
        Me.colHourAnchor1.FieldName = "HourAnchor"
        Me.colHourAnchor1.MinWidth = 24
        Me.colHourAnchor1.Name = "colHourAnchor1"
        Me.colHourAnchor1.Width = 87
        '
        'colCommentsGEN
        '
        Me.colCommentsGEN.FieldName = "CommentsGEN"
        Me.colCommentsGEN.MinWidth = 24
        Me.colCommentsGEN.Name = "colCommentsGEN"
        Me.colCommentsGEN.Width = 87
        '
        'colCommentsMA
        '
        Me.colCommentsMA.FieldName = "CommentsMA"
        Me.colCommentsMA.MinWidth = 24
        Me.colCommentsMA.Name = "colCommentsMA"
        Me.colCommentsMA.Width = 87
        '
        'colCommentsCE
        '
        Me.colCommentsCE.FieldName = "CommentsCE"
        Me.colCommentsCE.MinWidth = 24
        Me.colCommentsCE.Name = "colCommentsCE"
        Me.colCommentsCE.Width = 87
        '
        'colCommentsCO
        '
        Me.colCommentsCO.FieldName = "CommentsCO"
        Me.colCommentsCO.MinWidth = 24
        Me.colCommentsCO.Name = "colCommentsCO"
        Me.colCommentsCO.Width = 87
        '
        'imlImages
        '
        Me.imlImages.ImageStream = CType(resources.GetObject("imlImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlImages.TransparentColor = System.Drawing.Color.Transparent
        Me.imlImages.Images.SetKeyName(0, "Waves_32.png")
        Me.imlImages.Images.SetKeyName(1, "Propeller_32_2.png")
        Me.imlImages.Images.SetKeyName(2, "Anchor_32.png")
        Me.imlImages.Images.SetKeyName(3, "Forklift_32.png")
        Me.imlImages.Images.SetKeyName(4, "CalendarMonth_32.png")
        Me.imlImages.Images.SetKeyName(5, "Stoper_32.png")
        Me.imlImages.Images.SetKeyName(6, "DocPic_48.png")
        '
        'CardView1
        '
        Me.CardView1.CardWidth = 234
        Me.CardView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1})
        Me.CardView1.DetailHeight = 431
        Me.CardView1.GridControl = Me.dbgDRCalendar
        Me.CardView1.Name = "CardView1"
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "GridColumn1"
        Me.GridColumn1.CustomizationCaption = "Col1"
        Me.GridColumn1.FieldName = "Status"
        Me.GridColumn1.MinWidth = 24
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 87
        '
        'AdvBandedGridView1
        '
        Me.AdvBandedGridView1.DetailHeight = 431
        Me.AdvBandedGridView1.GridControl = Me.dbgDRCalendar
        Me.AdvBandedGridView1.Name = "AdvBandedGridView1"
        Me.AdvBandedGridView1.OptionsFind.AlwaysVisible = True
        Me.AdvBandedGridView1.OptionsFind.ShowCloseButton = False
        '
        'BandedGridView2
        '
        Me.BandedGridView2.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.bandBasic})
        Me.BandedGridView2.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.colNumberFrom, Me.colNumberTo, Me.colStatus, Me.colVoyageNumber, Me.colYearMonth, Me.colType, Me.colPortName, Me.colNumberFromTo, Me.colDateBegin, Me.colDateEnd, Me.colMasterName, Me.colHourBegin, Me.colHourEnd, Me.colHourBerthed, Me.colHourUnberthed, Me.colHourEOSP, Me.colHourCOSP, Me.colAnchorOperation, Me.colHourAnchor})
        Me.BandedGridView2.DetailHeight = 431
        Me.BandedGridView2.GridControl = Me.dbgDRCalendar
        Me.BandedGridView2.GroupCount = 3
        Me.BandedGridView2.Images = Me.imlImages
        Me.BandedGridView2.Name = "BandedGridView2"
        Me.BandedGridView2.OptionsFind.AlwaysVisible = True
        Me.BandedGridView2.OptionsFind.ShowCloseButton = False
        Me.BandedGridView2.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colStatus, DevExpress.Data.ColumnSortOrder.Ascending), New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colVoyageNumber, DevExpress.Data.ColumnSortOrder.Ascending), New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colYearMonth, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'bandBasic
        '
        Me.bandBasic.Caption = "Calendar basic"
        Me.bandBasic.Columns.Add(Me.colStatus)
        Me.bandBasic.Columns.Add(Me.colVoyageNumber)
        Me.bandBasic.Columns.Add(Me.colYearMonth)
        Me.bandBasic.Columns.Add(Me.colType)
        Me.bandBasic.Columns.Add(Me.colPortName)
        Me.bandBasic.Columns.Add(Me.colNumberFromTo)
        Me.bandBasic.Columns.Add(Me.colDateBegin)
        Me.bandBasic.Columns.Add(Me.colDateEnd)
        Me.bandBasic.Columns.Add(Me.colMasterName)
        Me.bandBasic.MinWidth = 24
        Me.bandBasic.Name = "bandBasic"
        Me.bandBasic.OptionsBand.AllowHotTrack = False
        Me.bandBasic.OptionsBand.AllowMove = False
        Me.bandBasic.VisibleIndex = 0
        Me.bandBasic.Width = 969
        '
        'colStatus
        '
        Me.colStatus.FieldName = "Status"
        Me.colStatus.MinWidth = 24
        Me.colStatus.Name = "colStatus"
        Me.colStatus.Visible = True
        Me.colStatus.Width = 97
        '
        'colVoyageNumber
        '
        Me.colVoyageNumber.FieldName = "VoyageNumber"
        Me.colVoyageNumber.MinWidth = 24
        Me.colVoyageNumber.Name = "colVoyageNumber"
        Me.colVoyageNumber.Visible = True
        Me.colVoyageNumber.Width = 102
        '
        'colYearMonth
        '
        Me.colYearMonth.FieldName = "YearMonth"
        Me.colYearMonth.MinWidth = 24
        Me.colYearMonth.Name = "colYearMonth"
        Me.colYearMonth.Visible = True
        Me.colYearMonth.Width = 119
        '
        'colType
        '
        Me.colType.FieldName = "Type"
        Me.colType.MinWidth = 24
        Me.colType.Name = "colType"
        Me.colType.Visible = True
        Me.colType.Width = 101
        '
        'colPortName
        '
        Me.colPortName.FieldName = "PortName"
        Me.colPortName.MinWidth = 24
        Me.colPortName.Name = "colPortName"
        Me.colPortName.Visible = True
        Me.colPortName.Width = 122
        '
        'colNumberFromTo
        '
        Me.colNumberFromTo.FieldName = "NumberFromTo"
        Me.colNumberFromTo.MinWidth = 24
        Me.colNumberFromTo.Name = "colNumberFromTo"
        Me.colNumberFromTo.Visible = True
        Me.colNumberFromTo.Width = 171
        '
        'colDateBegin
        '
        Me.colDateBegin.FieldName = "DateBegin"
        Me.colDateBegin.MinWidth = 24
        Me.colDateBegin.Name = "colDateBegin"
        Me.colDateBegin.Visible = True
        Me.colDateBegin.Width = 85
        '
        'colDateEnd
        '
        Me.colDateEnd.FieldName = "DateEnd"
        Me.colDateEnd.MinWidth = 24
        Me.colDateEnd.Name = "colDateEnd"
        Me.colDateEnd.Visible = True
        Me.colDateEnd.Width = 85
        '
        'colMasterName
        '
        Me.colMasterName.FieldName = "MasterName"
        Me.colMasterName.MinWidth = 24
        Me.colMasterName.Name = "colMasterName"
        Me.colMasterName.Visible = True
        Me.colMasterName.Width = 85
        '
        'colNumberFrom
        '
        Me.colNumberFrom.FieldName = "NumberFrom"
        Me.colNumberFrom.MinWidth = 24
        Me.colNumberFrom.Name = "colNumberFrom"
        Me.colNumberFrom.RowIndex = 2
        Me.colNumberFrom.Width = 87
        '
        'colNumberTo
        '
        Me.colNumberTo.FieldName = "NumberTo"
        Me.colNumberTo.MinWidth = 24
        Me.colNumberTo.Name = "colNumberTo"
        Me.colNumberTo.RowIndex = 2
        Me.colNumberTo.Width = 87
        '
        'colHourBegin
        '
        Me.colHourBegin.FieldName = "HourBegin"
        Me.colHourBegin.MinWidth = 24
        Me.colHourBegin.Name = "colHourBegin"
        Me.colHourBegin.Width = 85
        '
        'colHourEnd
        '
        Me.colHourEnd.FieldName = "HourEnd"
        Me.colHourEnd.MinWidth = 24
        Me.colHourEnd.Name = "colHourEnd"
        Me.colHourEnd.RowIndex = 1
        Me.colHourEnd.Visible = True
        Me.colHourEnd.Width = 85
        '
        'colHourBerthed
        '
        Me.colHourBerthed.FieldName = "HourBerthed"
        Me.colHourBerthed.MinWidth = 24
        Me.colHourBerthed.Name = "colHourBerthed"
        Me.colHourBerthed.RowIndex = 1
        Me.colHourBerthed.Visible = True
        Me.colHourBerthed.Width = 85
        '
        'colHourUnberthed
        '
        Me.colHourUnberthed.FieldName = "HourUnberthed"
        Me.colHourUnberthed.MinWidth = 24
        Me.colHourUnberthed.Name = "colHourUnberthed"
        Me.colHourUnberthed.RowIndex = 1
        Me.colHourUnberthed.Visible = True
        Me.colHourUnberthed.Width = 85
        '
        'colHourEOSP
        '
        Me.colHourEOSP.FieldName = "HourEOSP"
        Me.colHourEOSP.MinWidth = 24
        Me.colHourEOSP.Name = "colHourEOSP"
        Me.colHourEOSP.RowIndex = 1
        Me.colHourEOSP.Visible = True
        Me.colHourEOSP.Width = 85
        '
        'colHourCOSP
        '
        Me.colHourCOSP.FieldName = "HourCOSP"
        Me.colHourCOSP.MinWidth = 24
        Me.colHourCOSP.Name = "colHourCOSP"
        Me.colHourCOSP.RowIndex = 1
        Me.colHourCOSP.Visible = True
        Me.colHourCOSP.Width = 85
        '
        'colAnchorOperation
        '
        Me.colAnchorOperation.FieldName = "AnchorOperation"
        Me.colAnchorOperation.MinWidth = 24
        Me.colAnchorOperation.Name = "colAnchorOperation"
        Me.colAnchorOperation.RowIndex = 1
        Me.colAnchorOperation.Visible = True
        Me.colAnchorOperation.Width = 85
        '
        'colHourAnchor
        '
        Me.colHourAnchor.FieldName = "HourAnchor"
        Me.colHourAnchor.MinWidth = 24
        Me.colHourAnchor.Name = "colHourAnchor"
        Me.colHourAnchor.RowIndex = 1
        Me.colHourAnchor.Visible = True
        Me.colHourAnchor.Width = 108
        '
        'BandedGridView1
        '
        Me.BandedGridView1.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.GridBand1})
        Me.BandedGridView1.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.BandedGridColumn1})
        Me.BandedGridView1.DetailHeight = 431
        Me.BandedGridView1.GridControl = Me.dbgDRCalendar
        Me.BandedGridView1.Name = "BandedGridView1"
        '
        'GridBand1
        '
        Me.GridBand1.Caption = "GridBand1"
        Me.GridBand1.Columns.Add(Me.BandedGridColumn1)
        Me.GridBand1.MinWidth = 11
        Me.GridBand1.Name = "GridBand1"
        Me.GridBand1.VisibleIndex = 0
        Me.GridBand1.Width = 87
        '
        'BandedGridColumn1
        '
        Me.BandedGridColumn1.Caption = "BandedGridColumn1"
        Me.BandedGridColumn1.FieldName = "MasterName"
        Me.BandedGridColumn1.MinWidth = 24
        Me.BandedGridColumn1.Name = "BandedGridColumn1"
        Me.BandedGridColumn1.Visible = True
        Me.BandedGridColumn1.Width = 87
        '
        'LayoutView1
        '
        Me.LayoutView1.DetailHeight = 431
        Me.LayoutView1.GridControl = Me.dbgDRCalendar
        Me.LayoutView1.Name = "LayoutView1"
        Me.LayoutView1.TemplateCard = Me.LayoutViewCard2
        '
        'LayoutViewCard2
        '
        Me.LayoutViewCard2.CustomizationFormText = "TemplateCard"
        Me.LayoutViewCard2.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.LayoutViewCard2.Name = "LayoutViewCard2"
        Me.LayoutViewCard2.OptionsItemText.TextToControlDistance = 5
        Me.LayoutViewCard2.Text = "TemplateCard"
        '
        'LayoutViewCard1
        '
        Me.LayoutViewCard1.CustomizationFormText = "TemplateCard"
        Me.LayoutViewCard1.GroupBordersVisible = False
        Me.LayoutViewCard1.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.LayoutViewCard1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.layoutViewField_colStatusCV, Me.layoutViewField_colTypeCV, Me.layoutViewField_colNumberFromToCV, Me.layoutViewField_colVoyageNumberCV, Me.layoutViewField_colMasterNameCV, Me.layoutViewField_colYearMonthCV, Me.layoutViewField_colPortNameCV, Me.Group2, Me.Group4, Me.Group1, Me.Group3})
        Me.LayoutViewCard1.Name = "layoutViewTemplateCard"
        Me.LayoutViewCard1.OptionsItemText.AlignControlsWithHiddenText = True
        Me.LayoutViewCard1.OptionsItemText.TextToControlDistance = 5
        Me.LayoutViewCard1.Text = "TemplateCard"
        '
        'Group2
        '
        Me.Group2.CustomizationFormText = "Deliveries, surveys"
        Me.Group2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.layoutViewField_LayoutViewColumn1, Me.layoutViewField_LayoutViewColumn1_1, Me.layoutViewField_LayoutViewColumn1_2, Me.layoutViewField_LayoutViewColumn1_3, Me.layoutViewField_LayoutViewColumn1_4})
        Me.Group2.Location = New System.Drawing.Point(190, 0)
        Me.Group2.Name = "Group2"
        Me.Group2.Size = New System.Drawing.Size(227, 163)
        Me.Group2.Text = "Deliveries, surveys"
        Me.Group2.TextLocation = DevExpress.Utils.Locations.Default
        '
        'Group4
        '
        Me.Group4.CustomizationFormText = "Comments"
        Me.Group4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.layoutViewField_colCommentsGENCV, Me.layoutViewField_colCommentsMACV, Me.layoutViewField_colCommentsCECV, Me.layoutViewField_colCommentsCOCV})
        Me.Group4.Location = New System.Drawing.Point(0, 286)
        Me.Group4.Name = "Group4"
        Me.Group4.Size = New System.Drawing.Size(801, 123)
        Me.Group4.Text = "Comments"
        '
        'Group1
        '
        Me.Group1.CustomizationFormText = "Dates, times"
        Me.Group1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.layoutViewField_colDateBeginCV, Me.layoutViewField_colDateEndCV, Me.layoutViewField_colHourCOSPCV, Me.layoutViewField_colHourEOSPCV, Me.layoutViewField_colAnchorOperationCV, Me.layoutViewField_colHourBerthedCV, Me.layoutViewField_colHourBeginCV, Me.layoutViewField_colHourEndCV, Me.layoutViewField_colHourUnberthedCV, Me.layoutViewField_LayoutViewColumn1_7, Me.layoutViewField_LayoutViewColumn1_8, Me.layoutViewField_LayoutViewColumn1_10, Me.layoutViewField_LayoutViewColumn1_9, Me.item1, Me.item2, Me.layoutViewField_colHourAnchorCV, Me.item3, Me.layoutViewField_LayoutViewColumn1_11, Me.layoutViewField_LayoutViewColumn1_14, Me.layoutViewField_LayoutViewColumn1_12, Me.layoutViewField_LayoutViewColumn1_15, Me.layoutViewField_LayoutViewColumn1_16, Me.item4, Me.layoutViewField_LayoutViewColumn1_13})
        Me.Group1.Location = New System.Drawing.Point(0, 163)
        Me.Group1.Name = "Group1"
        Me.Group1.Size = New System.Drawing.Size(801, 123)
        Me.Group1.Text = "Dates, times"
        '
        'item1
        '
        Me.item1.AllowHotTrack = False
        Me.item1.CustomizationFormText = "item1"
        Me.item1.Location = New System.Drawing.Point(500, 0)
        Me.item1.Name = "item1"
        Me.item1.Size = New System.Drawing.Size(277, 20)
        Me.item1.TextSize = New System.Drawing.Size(107, 0)
        '
        'item2
        '
        Me.item2.AllowHotTrack = False
        Me.item2.CustomizationFormText = "item2"
        Me.item2.Location = New System.Drawing.Point(500, 20)
        Me.item2.Name = "item2"
        Me.item2.Size = New System.Drawing.Size(277, 20)
        Me.item2.TextSize = New System.Drawing.Size(107, 0)
        '
        'item3
        '
        Me.item3.AllowHotTrack = False
        Me.item3.CustomizationFormText = "item3"
        Me.item3.Location = New System.Drawing.Point(620, 40)
        Me.item3.Name = "item3"
        Me.item3.Size = New System.Drawing.Size(157, 20)
        Me.item3.TextSize = New System.Drawing.Size(107, 0)
        '
        'item4
        '
        Me.item4.AllowHotTrack = False
        Me.item4.CustomizationFormText = "item4"
        Me.item4.Location = New System.Drawing.Point(620, 60)
        Me.item4.Name = "item4"
        Me.item4.Size = New System.Drawing.Size(157, 20)
        Me.item4.TextSize = New System.Drawing.Size(107, 0)
        '
        'Group3
        '
        Me.Group3.CustomizationFormText = "Cargo operations date, time"
        Me.Group3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.layoutViewField_LayoutViewColumn1_17, Me.layoutViewField_LayoutViewColumn1_18, Me.layoutViewField_LayoutViewColumn1_19, Me.layoutViewField_LayoutViewColumn1_20, Me.layoutViewField_LayoutViewColumn1_5, Me.layoutViewField_LayoutViewColumn1_6, Me.layoutViewField_LayoutViewColumn1_21, Me.layoutViewField_LayoutViewColumn1_22, Me.layoutViewField_LayoutViewColumn1_23, Me.layoutViewField_LayoutViewColumn1_24, Me.layoutViewField_LayoutViewColumn1_25, Me.layoutViewField_LayoutViewColumn1_26, Me.layoutViewField_LayoutViewColumn1_27, Me.layoutViewField_LayoutViewColumn1_28, Me.item5, Me.item6, Me.item7, Me.item8})
        Me.Group3.Location = New System.Drawing.Point(417, 0)
        Me.Group3.Name = "Group3"
        Me.Group3.Size = New System.Drawing.Size(384, 163)
        Me.Group3.Text = "Cargo operations date, time"
        '
        'item5
        '
        Me.item5.AllowHotTrack = False
        Me.item5.CustomizationFormText = "item5"
        Me.item5.Location = New System.Drawing.Point(342, 0)
        Me.item5.Name = "item5"
        Me.item5.Size = New System.Drawing.Size(18, 20)
        Me.item5.TextSize = New System.Drawing.Size(144, 0)
        '
        'item6
        '
        Me.item6.AllowHotTrack = False
        Me.item6.CustomizationFormText = "item6"
        Me.item6.Location = New System.Drawing.Point(342, 20)
        Me.item6.Name = "item6"
        Me.item6.Size = New System.Drawing.Size(18, 20)
        Me.item6.TextSize = New System.Drawing.Size(144, 0)
        '
        'item7
        '
        Me.item7.AllowHotTrack = False
        Me.item7.CustomizationFormText = "item7"
        Me.item7.Location = New System.Drawing.Point(342, 40)
        Me.item7.Name = "item7"
        Me.item7.Size = New System.Drawing.Size(18, 20)
        Me.item7.TextSize = New System.Drawing.Size(144, 0)
        '
        'item8
        '
        Me.item8.AllowHotTrack = False
        Me.item8.CustomizationFormText = "item8"
        Me.item8.Location = New System.Drawing.Point(342, 60)
        Me.item8.Name = "item8"
        Me.item8.Size = New System.Drawing.Size(18, 20)
        Me.item8.TextSize = New System.Drawing.Size(144, 0)
        '
        'popmnuReports
        '
        Me.popmnuReports.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuReports.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPortPartlyReport, Me.mnuPortFullReport, Me.mnuOperatingReport})
        Me.popmnuReports.Name = "ContextMenuStrip1"
        Me.popmnuReports.Size = New System.Drawing.Size(196, 82)
        '
        'mnuPortPartlyReport
        '
        Me.mnuPortPartlyReport.Image = My.Resources.Resources.DocAdvanced_32
        Me.mnuPortPartlyReport.Name = "mnuPortPartlyReport"
        Me.mnuPortPartlyReport.Size = New System.Drawing.Size(195, 26)
        Me.mnuPortPartlyReport.Text = "Port partly report"
        '
        'mnuPortFullReport
        '
        Me.mnuPortFullReport.Image = My.Resources.Resources.DocAdvanced_32
        Me.mnuPortFullReport.Name = "mnuPortFullReport"
        Me.mnuPortFullReport.Size = New System.Drawing.Size(195, 26)
        Me.mnuPortFullReport.Text = "Port full report"
        '
        'mnuOperatingReport
        '
        Me.mnuOperatingReport.Image = My.Resources.Resources.DocAdvanced_32
        Me.mnuOperatingReport.Name = "mnuOperatingReport"
        Me.mnuOperatingReport.Size = New System.Drawing.Size(195, 26)
        Me.mnuOperatingReport.Text = "Operating report"
        '
        'GridBand2
        '
        Me.GridBand2.Caption = "GridBand2"
        Me.GridBand2.Name = "GridBand2"
        Me.GridBand2.VisibleIndex = -1
        Me.GridBand2.Width = 1425
        '
        'GridBand3
        '
        Me.GridBand3.Caption = "GridBand3"
        Me.GridBand3.Name = "GridBand3"
        Me.GridBand3.VisibleIndex = -1
        Me.GridBand3.Width = 1425
        '
        'BandedGridColumn2
        '
        Me.BandedGridColumn2.FieldName = "NumberFrom"
        Me.BandedGridColumn2.Name = "BandedGridColumn2"
        Me.BandedGridColumn2.Visible = True
        Me.BandedGridColumn2.Width = 83
        '
        'BandedGridColumn3
        '
        Me.BandedGridColumn3.FieldName = "NumberTo"
        Me.BandedGridColumn3.Name = "BandedGridColumn3"
        Me.BandedGridColumn3.RowIndex = 1
        Me.BandedGridColumn3.Visible = True
        Me.BandedGridColumn3.Width = 83
        '
        'BandedGridColumn4
        '
        Me.BandedGridColumn4.Name = "BandedGridColumn4"
        '
        'GridBand4
        '
        Me.GridBand4.Caption = "GridBand4"
        Me.GridBand4.Name = "GridBand4"
        Me.GridBand4.VisibleIndex = -1
        Me.GridBand4.Width = 1425
        '
        'cbtPrint
        '
        Me.cbtPrint.AllowFocus = False
        Me.cbtPrint.ImageOptions.Image = CType(resources.GetObject("cbtPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.cbtPrint.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtPrint.Location = New System.Drawing.Point(744, 27)
        Me.cbtPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtPrint.Name = "cbtPrint"
        Me.cbtPrint.Size = New System.Drawing.Size(29, 27)
        Me.cbtPrint.TabIndex = 2
        '
        'cbtHelp
        '
        Me.cbtHelp.AllowFocus = False
        Me.cbtHelp.ImageOptions.Image = CType(resources.GetObject("cbtHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.cbtHelp.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtHelp.Location = New System.Drawing.Point(707, 27)
        Me.cbtHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtHelp.Name = "cbtHelp"
        Me.cbtHelp.Size = New System.Drawing.Size(29, 27)
        Me.cbtHelp.TabIndex = 1
        '
        'chkbtnViewType
        '
        Me.chkbtnViewType.AllowFocus = False
        Me.chkbtnViewType.Location = New System.Drawing.Point(781, 27)
        Me.chkbtnViewType.Margin = New System.Windows.Forms.Padding(4)
        Me.chkbtnViewType.Name = "chkbtnViewType"
        Me.chkbtnViewType.Size = New System.Drawing.Size(94, 27)
        Me.chkbtnViewType.TabIndex = 3
        Me.chkbtnViewType.Text = "Detail view"
        '
        'chkbtnViewExpand
        '
        Me.chkbtnViewExpand.AllowFocus = False
        Me.chkbtnViewExpand.Checked = True
        Me.chkbtnViewExpand.Location = New System.Drawing.Point(883, 27)
        Me.chkbtnViewExpand.Margin = New System.Windows.Forms.Padding(4)
        Me.chkbtnViewExpand.Name = "chkbtnViewExpand"
        Me.chkbtnViewExpand.Size = New System.Drawing.Size(60, 27)
        Me.chkbtnViewExpand.TabIndex = 4
        Me.chkbtnViewExpand.Text = "Expand"
        '
        'gboxFilterType
        '
        Me.gboxFilterType.Controls.Add(Me.rbtgroupFilter)
        Me.gboxFilterType.Location = New System.Drawing.Point(4, 11)
        Me.gboxFilterType.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxFilterType.Name = "gboxFilterType"
        Me.gboxFilterType.Size = New System.Drawing.Size(326, 59)
        Me.gboxFilterType.TabIndex = 8
        Me.gboxFilterType.Text = "Deliveries, surveys filter"
        '
        'rbtgroupFilter
        '
        Me.rbtgroupFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rbtgroupFilter.Location = New System.Drawing.Point(2, 28)
        Me.rbtgroupFilter.Name = "rbtgroupFilter"
        Me.rbtgroupFilter.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "No filter", True, Nothing, "rbtNoFilter"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Fuels", True, Nothing, "rbtFuels"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Oils", True, Nothing, "rbtOils"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Ports", True, Nothing, "rbtPorts")})
        Me.rbtgroupFilter.Size = New System.Drawing.Size(322, 29)
        Me.rbtgroupFilter.TabIndex = 4
        '
        'cbtOperatingReport
        '
        Me.cbtOperatingReport.AllowFocus = False
        Me.cbtOperatingReport.Location = New System.Drawing.Point(584, 27)
        Me.cbtOperatingReport.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOperatingReport.Name = "cbtOperatingReport"
        Me.cbtOperatingReport.Size = New System.Drawing.Size(115, 27)
        Me.cbtOperatingReport.TabIndex = 7
        Me.cbtOperatingReport.TabStop = False
        Me.cbtOperatingReport.Text = "Operating report"
        Me.cbtOperatingReport.ToolTip = "Loading, discharging report for port"
        Me.cbtOperatingReport.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'dlgSaveEngRep
        '
        Me.dlgSaveEngRep.Filter = "MS Excel 97-2003 file | *.xls"
        Me.dlgSaveEngRep.Title = "Save Engineering Report"
        '
        'cbtPortPartlyReport
        '
        Me.cbtPortPartlyReport.AllowFocus = False
        Me.cbtPortPartlyReport.Location = New System.Drawing.Point(338, 27)
        Me.cbtPortPartlyReport.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtPortPartlyReport.Name = "cbtPortPartlyReport"
        Me.cbtPortPartlyReport.Size = New System.Drawing.Size(115, 27)
        Me.cbtPortPartlyReport.TabIndex = 5
        Me.cbtPortPartlyReport.TabStop = False
        Me.cbtPortPartlyReport.Text = "Port partly report"
        Me.cbtPortPartlyReport.ToolTip = "Generates port report for single berth stay."
        Me.cbtPortPartlyReport.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtPortFullReport
        '
        Me.cbtPortFullReport.AllowFocus = False
        Me.cbtPortFullReport.Location = New System.Drawing.Point(461, 27)
        Me.cbtPortFullReport.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtPortFullReport.Name = "cbtPortFullReport"
        Me.cbtPortFullReport.Size = New System.Drawing.Size(115, 27)
        Me.cbtPortFullReport.TabIndex = 6
        Me.cbtPortFullReport.TabStop = False
        Me.cbtPortFullReport.Text = "Port full report"
        Me.cbtPortFullReport.ToolTip = "Generates port report for entire port stay."
        Me.cbtPortFullReport.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'ttInfo
        '
        Me.ttInfo.AutoPopDelay = 5000
        Me.ttInfo.InitialDelay = 2000
        Me.ttInfo.ReshowDelay = 100
        Me.ttInfo.ShowAlways = True
        Me.ttInfo.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'printsysCalendar
        '
        Me.printsysCalendar.Links.AddRange(New Object() {Me.PrintableComponentCalendar})
        '
        'PrintableComponentCalendar
        '
        Me.PrintableComponentCalendar.Component = Me.dbgDRCalendar
        Me.PrintableComponentCalendar.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentCalendar.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentCalendar.ImageCollection.InsertImage(My.Resources.Resources.VOYAGER_120x24, "VOYAGER_120x24", GetType(My.Resources.Resources), 0)
        Me.PrintableComponentCalendar.ImageCollection.Images.SetKeyName(0, "VOYAGER_120x24")
        Me.PrintableComponentCalendar.Landscape = True
        Me.PrintableComponentCalendar.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.PrintableComponentCalendar.PrintingSystemBase = Me.printsysCalendar
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.dbgDRCalendar)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Margin = New System.Windows.Forms.Padding(4)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 26.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(956, 695)
        Me.tabpanBase.TabIndex = 9
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.gboxFilterType)
        Me.StackPanel1.Controls.Add(Me.cbtPortPartlyReport)
        Me.StackPanel1.Controls.Add(Me.cbtPortFullReport)
        Me.StackPanel1.Controls.Add(Me.cbtOperatingReport)
        Me.StackPanel1.Controls.Add(Me.cbtHelp)
        Me.StackPanel1.Controls.Add(Me.cbtPrint)
        Me.StackPanel1.Controls.Add(Me.chkbtnViewType)
        Me.StackPanel1.Controls.Add(Me.chkbtnViewExpand)
        Me.StackPanel1.Location = New System.Drawing.Point(4, 4)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.StackPanel1.Name = "StackPanel1"
        Me.tabpanBase.SetRow(Me.StackPanel1, 0)
        Me.StackPanel1.Size = New System.Drawing.Size(948, 81)
        Me.StackPanel1.TabIndex = 0
        '
        'dlgDRCalendar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(956, 695)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("dlgDRCalendar.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(958, 47)
        Me.Name = "dlgDRCalendar"
        Me.Text = "Daily report calendar"
        CType(Me.layoutViewField_colDateBeginCV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_colDateEndCV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_colHourBerthedCV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_colHourUnberthedCV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.agviewDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_colStatusCV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_colDRCalendarItemStampCV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_colTypeCV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_colNumberFromToCV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_colHourBeginCV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_colHourEndCV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_colYearMonthCV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_colVoyageNumberCV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_colMasterNameCV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_colHourCOSPCV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_colHourEOSPCV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_colPortNameCV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_colAnchorOperationCV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_colHourAnchorCV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_colCommentsGENCV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_colCommentsMACV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_colCommentsCECV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_colCommentsCOCV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1_28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dbgDRCalendar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.agviewMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CardView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AdvBandedGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BandedGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BandedGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutViewCard2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutViewCard1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.item1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.item2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.item3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.item4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.item5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.item6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.item7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.item8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsDRCalendarItemBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuReports.ResumeLayout(False)
        CType(Me.gboxFilterType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxFilterType.ResumeLayout(False)
        CType(Me.rbtgroupFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.printsysCalendar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentCalendar.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


End Class
