Partial Class dlgRequisitionOrderNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim OptionsSpelling4 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling1 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgRequisitionOrderNewEdit))
        Dim OptionsSpelling2 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling3 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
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
        Dim OptionsSpelling5 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim EditorButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions6 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject21 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject22 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject23 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject24 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim OptionsSpelling6 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling7 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling8 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim StyleFormatCondition1 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim StyleFormatCondition2 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Me.colIsNew = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colOrderItemStatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.txtRequisitionOrderTitle = New DevExpress.XtraEditors.TextEdit()
        Me.txtlblROrderNumber = New DevExpress.XtraEditors.TextEdit()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.tabBase = New DevExpress.XtraTab.XtraTabControl()
        Me.tabBaseHeader = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.cbtPrintLabels = New DevExpress.XtraEditors.SimpleButton()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.panMonit = New DevExpress.XtraEditors.PanelControl()
        Me.dtpMonitDate = New DevExpress.XtraEditors.DateEdit()
        Me.txtMonitBySignature = New DevExpress.XtraEditors.TextEdit()
        Me.chkMonitOrder = New DevExpress.XtraEditors.CheckEdit()
        Me.panApprove = New DevExpress.XtraEditors.PanelControl()
        Me.txtApprovedBySignature = New DevExpress.XtraEditors.TextEdit()
        Me.chkApproveOrder = New DevExpress.XtraEditors.CheckEdit()
        Me.lstComponentsTree = New DevExpress.XtraEditors.ListBoxControl()
        Me.cbtSendBack = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbgridComponentManufacturer = New DevExpress.XtraEditors.LookUpEdit()
        Me.cmbgridComponentTechnicalDesription = New DevExpress.XtraEditors.LookUpEdit()
        Me.cbtPrintOrder = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDeliveryReport = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSendOrder = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbgridInvoicingAddress = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbgridAgent = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDeliveryCondition = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbgridDeliveryPlace = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbgridVendorSupplier = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbTechnicalManager = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl()
        Me.chkIsDeliveryDate = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbPriority = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.dtpDeliveryDate = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.dtplblReceiveDate = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.dtplblSentDate = New DevExpress.XtraEditors.DateEdit()
        Me.chkIsOrderDate = New DevExpress.XtraEditors.CheckEdit()
        Me.dtpOrderDate = New DevExpress.XtraEditors.DateEdit()
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtlblOrderedBy = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.memtxtRemarks = New DevExpress.XtraEditors.MemoEdit()
        Me.dtplblIssueDate = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.txtlblIssuedBy = New DevExpress.XtraEditors.TextEdit()
        Me.cmbGeneralDepartment = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.tabBaseItems = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.gridRequisitionOrderItems = New DevExpress.XtraGrid.GridControl()
        Me.popmnuRequisitionOrderItems = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewRequisitionOrderItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewRequisitionOrderItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditRequisitionOrderItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelRequisitionOrderItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReceiveRequisitionOrderItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompleteRequisitionOrderItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitRequisitionOrderItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClsRORequisitionOrderItemBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.gviewMainViewRequisitionOrderItems = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.mycolStatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.mycolSplit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsDeleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsSplited = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsCanceled = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponentNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCodeNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponentTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRemarks = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colUnitTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colQuantityOrdered = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colQuantityReceived = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolDateReceive = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRequisitionOrderNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCatalogNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colOwnerNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colQuantityExpected = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colUnitPrice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colOrderItemValue = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSplitFrom = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSplitTo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateReceiving = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.cbtPreviewLines = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSplitHistory = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSplitItem = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancelItem = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCompleteItem = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEditItem = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtReceiveItem = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtAddItem = New DevExpress.XtraEditors.SimpleButton()
        Me.SpellCheckerPOL = New DevExpress.XtraSpellChecker.SpellChecker(Me.components)
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.cbtTransactionsHistory = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtChangesHistory = New DevExpress.XtraEditors.SimpleButton()
        Me.printsysOrderLines = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLinkOrderLines = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRequisitionOrderTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblROrderNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBase.SuspendLayout()
        Me.tabBaseHeader.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panMonit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panMonit.SuspendLayout()
        CType(Me.dtpMonitDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpMonitDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMonitBySignature.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMonitOrder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panApprove, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panApprove.SuspendLayout()
        CType(Me.txtApprovedBySignature.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkApproveOrder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstComponentsTree, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbgridComponentManufacturer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbgridComponentTechnicalDesription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbgridInvoicingAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbgridAgent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeliveryCondition.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbgridDeliveryPlace.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbgridVendorSupplier.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTechnicalManager.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.chkIsDeliveryDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPriority.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDeliveryDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDeliveryDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtplblReceiveDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtplblReceiveDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtplblSentDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtplblSentDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsOrderDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpOrderDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpOrderDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.txtlblOrderedBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memtxtRemarks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtplblIssueDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtplblIssueDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblIssuedBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbGeneralDepartment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBaseItems.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.gridRequisitionOrderItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuRequisitionOrderItems.SuspendLayout()
        CType(Me.ClsRORequisitionOrderItemBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gviewMainViewRequisitionOrderItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.printsysOrderLines, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'colIsNew
        '
        Me.colIsNew.FieldName = "IsNew"
        Me.colIsNew.MinWidth = 24
        Me.colIsNew.Name = "colIsNew"
        Me.colIsNew.Width = 87
        '
        'colOrderItemStatus
        '
        Me.colOrderItemStatus.FieldName = "OrderItemStatus"
        Me.colOrderItemStatus.MinWidth = 24
        Me.colOrderItemStatus.Name = "colOrderItemStatus"
        Me.colOrderItemStatus.Width = 24
        '
        'panHeader
        '
        Me.panHeader.BackColor = System.Drawing.Color.Silver
        Me.tabpanBase.SetColumn(Me.panHeader, 0)
        Me.panHeader.ColumnCount = 3
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.panHeader.Controls.Add(Me.panCaptions, 1, 0)
        Me.panHeader.Controls.Add(Me.picHeader, 0, 0)
        Me.panHeader.Controls.Add(Me.btnHelp, 2, 0)
        Me.panHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panHeader.Location = New System.Drawing.Point(3, 2)
        Me.panHeader.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.panHeader.Name = "panHeader"
        Me.tabpanBase.SetRow(Me.panHeader, 0)
        Me.panHeader.RowCount = 1
        Me.panHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.Size = New System.Drawing.Size(908, 56)
        Me.panHeader.TabIndex = 13
        '
        'panCaptions
        '
        Me.panCaptions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panCaptions.ColumnCount = 1
        Me.panCaptions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.Controls.Add(Me.lblSubheader, 0, 1)
        Me.panCaptions.Controls.Add(Me.lblHeader, 0, 0)
        Me.panCaptions.Location = New System.Drawing.Point(50, 0)
        Me.panCaptions.Margin = New System.Windows.Forms.Padding(0)
        Me.panCaptions.Name = "panCaptions"
        Me.panCaptions.RowCount = 2
        Me.panCaptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.Size = New System.Drawing.Size(822, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(3, 28)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(816, 28)
        Me.lblSubheader.TabIndex = 6
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 4)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(814, 20)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Manage requisition order"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.ROSingle_32
        Me.picHeader.InitialImage = Nothing
        Me.picHeader.Location = New System.Drawing.Point(4, 4)
        Me.picHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.picHeader.Name = "picHeader"
        Me.picHeader.Size = New System.Drawing.Size(39, 42)
        Me.picHeader.TabIndex = 1
        Me.picHeader.TabStop = False
        '
        'btnHelp
        '
        Me.btnHelp.FlatAppearance.BorderSize = 0
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelp.Image = My.Resources.Resources.Help_24
        Me.btnHelp.Location = New System.Drawing.Point(876, 4)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(28, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Options.UseTextOptions = True
        Me.LabelControl19.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl19.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl19.Location = New System.Drawing.Point(204, 8)
        Me.LabelControl19.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(41, 16)
        Me.LabelControl19.TabIndex = 100
        Me.LabelControl19.Text = "Title:"
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Options.UseTextOptions = True
        Me.LabelControl17.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl17.Location = New System.Drawing.Point(6, 10)
        Me.LabelControl17.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(83, 16)
        Me.LabelControl17.TabIndex = 98
        Me.LabelControl17.Text = "Component:"
        '
        'txtRequisitionOrderTitle
        '
        Me.txtRequisitionOrderTitle.EditValue = ""
        Me.txtRequisitionOrderTitle.Location = New System.Drawing.Point(250, 4)
        Me.txtRequisitionOrderTitle.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRequisitionOrderTitle.Name = "txtRequisitionOrderTitle"
        Me.txtRequisitionOrderTitle.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtRequisitionOrderTitle.Properties.Appearance.Options.UseFont = True
        Me.txtRequisitionOrderTitle.Properties.MaxLength = 255
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtRequisitionOrderTitle, True)
        Me.txtRequisitionOrderTitle.Size = New System.Drawing.Size(649, 24)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtRequisitionOrderTitle, OptionsSpelling4)
        Me.txtRequisitionOrderTitle.TabIndex = 96
        Me.txtRequisitionOrderTitle.ToolTip = "Requisition order title"
        Me.txtRequisitionOrderTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'txtlblROrderNumber
        '
        Me.txtlblROrderNumber.EditValue = ""
        Me.txtlblROrderNumber.Location = New System.Drawing.Point(83, 6)
        Me.txtlblROrderNumber.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtlblROrderNumber.Name = "txtlblROrderNumber"
        Me.txtlblROrderNumber.Properties.ReadOnly = True
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblROrderNumber, True)
        Me.txtlblROrderNumber.Size = New System.Drawing.Size(114, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblROrderNumber, OptionsSpelling1)
        Me.txtlblROrderNumber.TabIndex = 95
        Me.txtlblROrderNumber.TabStop = False
        Me.txtlblROrderNumber.ToolTip = "Requisition order number dependent on company and general department"
        Me.txtlblROrderNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(721, 7)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(85, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(812, 7)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'tabBase
        '
        Me.TablePanel1.SetColumn(Me.tabBase, 0)
        Me.tabBase.Location = New System.Drawing.Point(4, 42)
        Me.tabBase.Margin = New System.Windows.Forms.Padding(4)
        Me.tabBase.Name = "tabBase"
        Me.TablePanel1.SetRow(Me.tabBase, 1)
        Me.tabBase.SelectedTabPage = Me.tabBaseHeader
        Me.tabBase.Size = New System.Drawing.Size(906, 576)
        Me.tabBase.TabIndex = 102
        Me.tabBase.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabBaseHeader, Me.tabBaseItems})
        '
        'tabBaseHeader
        '
        Me.tabBaseHeader.Controls.Add(Me.PanelControl2)
        Me.tabBaseHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.tabBaseHeader.Name = "tabBaseHeader"
        Me.tabBaseHeader.Size = New System.Drawing.Size(904, 546)
        Me.tabBaseHeader.Text = "Header"
        '
        'PanelControl2
        '
        Me.PanelControl2.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.PanelControl2.Appearance.Options.UseBackColor = True
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.cbtPrintLabels)
        Me.PanelControl2.Controls.Add(Me.panMonit)
        Me.PanelControl2.Controls.Add(Me.panApprove)
        Me.PanelControl2.Controls.Add(Me.lstComponentsTree)
        Me.PanelControl2.Controls.Add(Me.cbtSendBack)
        Me.PanelControl2.Controls.Add(Me.LabelControl6)
        Me.PanelControl2.Controls.Add(Me.cmbgridComponentManufacturer)
        Me.PanelControl2.Controls.Add(Me.cmbgridComponentTechnicalDesription)
        Me.PanelControl2.Controls.Add(Me.cbtPrintOrder)
        Me.PanelControl2.Controls.Add(Me.cbtDeliveryReport)
        Me.PanelControl2.Controls.Add(Me.cbtSendOrder)
        Me.PanelControl2.Controls.Add(Me.LabelControl15)
        Me.PanelControl2.Controls.Add(Me.cmbgridInvoicingAddress)
        Me.PanelControl2.Controls.Add(Me.LabelControl14)
        Me.PanelControl2.Controls.Add(Me.cmbgridAgent)
        Me.PanelControl2.Controls.Add(Me.LabelControl12)
        Me.PanelControl2.Controls.Add(Me.txtDeliveryCondition)
        Me.PanelControl2.Controls.Add(Me.LabelControl11)
        Me.PanelControl2.Controls.Add(Me.cmbgridDeliveryPlace)
        Me.PanelControl2.Controls.Add(Me.LabelControl7)
        Me.PanelControl2.Controls.Add(Me.cmbgridVendorSupplier)
        Me.PanelControl2.Controls.Add(Me.LabelControl13)
        Me.PanelControl2.Controls.Add(Me.cmbTechnicalManager)
        Me.PanelControl2.Controls.Add(Me.LabelControl9)
        Me.PanelControl2.Controls.Add(Me.PanelControl6)
        Me.PanelControl2.Controls.Add(Me.PanelControl5)
        Me.PanelControl2.Controls.Add(Me.LabelControl17)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(904, 546)
        Me.PanelControl2.TabIndex = 105
        '
        'cbtPrintLabels
        '
        Me.cbtPrintLabels.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtPrintLabels.Appearance.Options.UseTextOptions = True
        Me.cbtPrintLabels.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtPrintLabels.ImageOptions.Image = My.Resources.Resources.PrintLabel_16
        Me.cbtPrintLabels.ImageOptions.ImageIndex = 2
        Me.cbtPrintLabels.ImageOptions.ImageList = Me.imlIML
        Me.cbtPrintLabels.Location = New System.Drawing.Point(629, 503)
        Me.cbtPrintLabels.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtPrintLabels.Name = "cbtPrintLabels"
        Me.cbtPrintLabels.Size = New System.Drawing.Size(128, 28)
        Me.cbtPrintLabels.TabIndex = 16
        Me.cbtPrintLabels.Text = "Print labels"
        Me.cbtPrintLabels.ToolTip = "Printout labels for all not canceled spare parts"
        Me.cbtPrintLabels.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'imlIML
        '
        Me.imlIML.ImageStream = CType(resources.GetObject("imlIML.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlIML.InsertImage(My.Resources.Resources.DifferAdvance_32, "DifferAdvance_32", GetType(My.Resources.Resources), 0)
        Me.imlIML.Images.SetKeyName(0, "DifferAdvance_32")
        Me.imlIML.InsertImage(My.Resources.Resources.Disc35_48, "Disc35_48", GetType(My.Resources.Resources), 1)
        Me.imlIML.Images.SetKeyName(1, "Disc35_48")
        Me.imlIML.InsertImage(My.Resources.Resources.Printer_16_1, "Printer_16_1", GetType(My.Resources.Resources), 2)
        Me.imlIML.Images.SetKeyName(2, "Printer_16_1")
        Me.imlIML.InsertImage(My.Resources.Resources.LogChanges_32, "LogChanges_32", GetType(My.Resources.Resources), 3)
        Me.imlIML.Images.SetKeyName(3, "LogChanges_32")
        Me.imlIML.InsertImage(My.Resources.Resources.Cross_32, "Cross_32", GetType(My.Resources.Resources), 4)
        Me.imlIML.Images.SetKeyName(4, "Cross_32")
        Me.imlIML.InsertImage(My.Resources.Resources.Ok_24, "Ok_24", GetType(My.Resources.Resources), 5)
        Me.imlIML.Images.SetKeyName(5, "Ok_24")
        Me.imlIML.InsertImage(My.Resources.Resources.WaitAnim_16, "WaitAnim_16", GetType(My.Resources.Resources), 6)
        Me.imlIML.Images.SetKeyName(6, "WaitAnim_16")
        Me.imlIML.InsertImage(My.Resources.Resources.SendOrder_16, "SendOrder_16", GetType(My.Resources.Resources), 7)
        Me.imlIML.Images.SetKeyName(7, "SendOrder_16")
        Me.imlIML.InsertImage(My.Resources.Resources.DeliveryReport_16, "DeliveryReport_16", GetType(My.Resources.Resources), 8)
        Me.imlIML.Images.SetKeyName(8, "DeliveryReport_16")
        Me.imlIML.InsertImage(My.Resources.Resources.ROItemNew_16, "ROItemNew_16", GetType(My.Resources.Resources), 9)
        Me.imlIML.Images.SetKeyName(9, "ROItemNew_16")
        Me.imlIML.InsertImage(My.Resources.Resources.ROItemReceive_16, "ROItemReceive_16", GetType(My.Resources.Resources), 10)
        Me.imlIML.Images.SetKeyName(10, "ROItemReceive_16")
        Me.imlIML.InsertImage(My.Resources.Resources.ROItemSplit_16, "ROItemSplit_16", GetType(My.Resources.Resources), 11)
        Me.imlIML.Images.SetKeyName(11, "ROItemSplit_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Empty_16, "Empty_16", GetType(My.Resources.Resources), 12)
        Me.imlIML.Images.SetKeyName(12, "Empty_16")
        Me.imlIML.InsertImage(My.Resources.Resources.SendBackOrder_16, "SendBackOrder_16", GetType(My.Resources.Resources), 13)
        Me.imlIML.Images.SetKeyName(13, "SendBackOrder_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogComponents_16, "LogComponents_16", GetType(My.Resources.Resources), 14)
        Me.imlIML.Images.SetKeyName(14, "LogComponents_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogReports_16, "LogReports_16", GetType(My.Resources.Resources), 15)
        Me.imlIML.Images.SetKeyName(15, "LogReports_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogRequisitionOrders_16, "LogRequisitionOrders_16", GetType(My.Resources.Resources), 16)
        Me.imlIML.Images.SetKeyName(16, "LogRequisitionOrders_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogTransactions_16, "LogTransactions_16", GetType(My.Resources.Resources), 17)
        Me.imlIML.Images.SetKeyName(17, "LogTransactions_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogWorkOrders_16, "LogWorkOrders_16", GetType(My.Resources.Resources), 18)
        Me.imlIML.Images.SetKeyName(18, "LogWorkOrders_16")
        Me.imlIML.Images.SetKeyName(19, "PreviewLines_16.png")
        '
        'panMonit
        '
        Me.panMonit.Controls.Add(Me.dtpMonitDate)
        Me.panMonit.Controls.Add(Me.txtMonitBySignature)
        Me.panMonit.Controls.Add(Me.chkMonitOrder)
        Me.panMonit.Location = New System.Drawing.Point(629, 338)
        Me.panMonit.Name = "panMonit"
        Me.panMonit.Size = New System.Drawing.Size(270, 60)
        Me.panMonit.TabIndex = 4
        '
        'dtpMonitDate
        '
        Me.dtpMonitDate.EditValue = Nothing
        Me.dtpMonitDate.Location = New System.Drawing.Point(135, 6)
        Me.dtpMonitDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpMonitDate.Name = "dtpMonitDate"
        Me.dtpMonitDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpMonitDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.dtpMonitDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpMonitDate.Size = New System.Drawing.Size(128, 22)
        Me.dtpMonitDate.TabIndex = 1
        Me.dtpMonitDate.ToolTip = "Date when order is valid"
        Me.dtpMonitDate.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'txtMonitBySignature
        '
        Me.txtMonitBySignature.EditValue = ""
        Me.txtMonitBySignature.Location = New System.Drawing.Point(10, 32)
        Me.txtMonitBySignature.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtMonitBySignature.Name = "txtMonitBySignature"
        Me.txtMonitBySignature.Properties.NullText = "Component number, title"
        Me.txtMonitBySignature.Properties.ReadOnly = True
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtMonitBySignature, False)
        Me.txtMonitBySignature.Size = New System.Drawing.Size(253, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtMonitBySignature, OptionsSpelling2)
        Me.txtMonitBySignature.TabIndex = 2
        Me.txtMonitBySignature.TabStop = False
        Me.txtMonitBySignature.ToolTip = "Requisition order approved by user"
        '
        'chkMonitOrder
        '
        Me.chkMonitOrder.Location = New System.Drawing.Point(6, 4)
        Me.chkMonitOrder.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkMonitOrder.Name = "chkMonitOrder"
        Me.chkMonitOrder.Properties.Appearance.Options.UseTextOptions = True
        Me.chkMonitOrder.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkMonitOrder.Properties.Caption = "Send monit"
        Me.chkMonitOrder.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkMonitOrder.Size = New System.Drawing.Size(124, 24)
        Me.chkMonitOrder.TabIndex = 0
        Me.chkMonitOrder.ToolTip = "Select by autorized person to approve requisition order"
        '
        'panApprove
        '
        Me.panApprove.Controls.Add(Me.txtApprovedBySignature)
        Me.panApprove.Controls.Add(Me.chkApproveOrder)
        Me.panApprove.Location = New System.Drawing.Point(629, 273)
        Me.panApprove.Name = "panApprove"
        Me.panApprove.Size = New System.Drawing.Size(270, 59)
        Me.panApprove.TabIndex = 3
        '
        'txtApprovedBySignature
        '
        Me.txtApprovedBySignature.EditValue = ""
        Me.txtApprovedBySignature.Location = New System.Drawing.Point(10, 30)
        Me.txtApprovedBySignature.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtApprovedBySignature.Name = "txtApprovedBySignature"
        Me.txtApprovedBySignature.Properties.NullText = "Component number, title"
        Me.txtApprovedBySignature.Properties.ReadOnly = True
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtApprovedBySignature, False)
        Me.txtApprovedBySignature.Size = New System.Drawing.Size(253, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtApprovedBySignature, OptionsSpelling3)
        Me.txtApprovedBySignature.TabIndex = 1
        Me.txtApprovedBySignature.TabStop = False
        Me.txtApprovedBySignature.ToolTip = "Requisition order approved by user"
        '
        'chkApproveOrder
        '
        Me.chkApproveOrder.Location = New System.Drawing.Point(5, 4)
        Me.chkApproveOrder.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkApproveOrder.Name = "chkApproveOrder"
        Me.chkApproveOrder.Properties.Appearance.Options.UseTextOptions = True
        Me.chkApproveOrder.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkApproveOrder.Properties.Caption = "Approve order"
        Me.chkApproveOrder.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkApproveOrder.Size = New System.Drawing.Size(124, 24)
        Me.chkApproveOrder.TabIndex = 0
        Me.chkApproveOrder.ToolTip = "Select by autorized person to approve requisition order"
        '
        'lstComponentsTree
        '
        Me.lstComponentsTree.Location = New System.Drawing.Point(94, 6)
        Me.lstComponentsTree.Margin = New System.Windows.Forms.Padding(4)
        Me.lstComponentsTree.Name = "lstComponentsTree"
        Me.lstComponentsTree.Size = New System.Drawing.Size(798, 81)
        Me.lstComponentsTree.TabIndex = 0
        Me.lstComponentsTree.ToolTip = "Select component to find it in component manager"
        '
        'cbtSendBack
        '
        Me.cbtSendBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtSendBack.Appearance.Options.UseTextOptions = True
        Me.cbtSendBack.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtSendBack.ImageOptions.ImageIndex = 13
        Me.cbtSendBack.ImageOptions.ImageList = Me.imlIML
        Me.cbtSendBack.Location = New System.Drawing.Point(764, 436)
        Me.cbtSendBack.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtSendBack.Name = "cbtSendBack"
        Me.cbtSendBack.Size = New System.Drawing.Size(128, 28)
        Me.cbtSendBack.TabIndex = 14
        Me.cbtSendBack.Text = "Send back order"
        Me.cbtSendBack.ToolTip = "Sending back order - available"
        Me.cbtSendBack.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl6.Location = New System.Drawing.Point(10, 312)
        Me.LabelControl6.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(145, 16)
        Me.LabelControl6.TabIndex = 119
        Me.LabelControl6.Text = "Manufacturer:"
        '
        'cmbgridComponentManufacturer
        '
        Me.cmbgridComponentManufacturer.Location = New System.Drawing.Point(162, 307)
        Me.cmbgridComponentManufacturer.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbgridComponentManufacturer.Name = "cmbgridComponentManufacturer"
        Me.cmbgridComponentManufacturer.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        EditorButtonImageOptions1.SvgImage = CType(resources.GetObject("EditorButtonImageOptions1.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions1.SvgImageSize = New System.Drawing.Size(12, 12)
        Me.cmbgridComponentManufacturer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "Clear component manufacturer selection", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.cmbgridComponentManufacturer.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 59, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsVendor", "Is Vendor", 56, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsManufacturer", "Is Manufacturer", 87, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsAgent", "Is Agent", 51, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsTechnicalManager", "Is Technical Manager", 111, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsInvoicingAddress", "Is Invoicing Address", 107, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeliveryAddress", "Is Delivery Address", 103, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VOYAddressNumber", "Number", 60, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CRMAddressNumber", "CRM Address Number", 114, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VATNumber", "VAT Number", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressTitle", "Address Title", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressCountry", "Address Country", 91, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressLine", "Address Line", 71, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPerson", "Contact Person", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPhone", "Contact Phone", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactMobile", "Contact Mobile", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactFax", "Contact Fax", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactEmail", "Contact Email", 75, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConnectionString", "Connection String", 95, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
        Me.cmbgridComponentManufacturer.Properties.DisplayMember = "AddressTitle"
        Me.cmbgridComponentManufacturer.Properties.DropDownItemHeight = 50
        Me.cmbgridComponentManufacturer.Properties.DropDownRows = 6
        Me.cmbgridComponentManufacturer.Properties.NullText = ""
        Me.cmbgridComponentManufacturer.Properties.NullValuePrompt = "Select component manufacturer"
        Me.cmbgridComponentManufacturer.Properties.ShowFooter = False
        Me.cmbgridComponentManufacturer.Properties.ShowLines = False
        Me.cmbgridComponentManufacturer.Properties.ValueMember = "ItemStamp"
        Me.cmbgridComponentManufacturer.Size = New System.Drawing.Size(454, 25)
        Me.cmbgridComponentManufacturer.TabIndex = 6
        '
        'cmbgridComponentTechnicalDesription
        '
        Me.cmbgridComponentTechnicalDesription.Location = New System.Drawing.Point(162, 274)
        Me.cmbgridComponentTechnicalDesription.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbgridComponentTechnicalDesription.Name = "cmbgridComponentTechnicalDesription"
        Me.cmbgridComponentTechnicalDesription.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        EditorButtonImageOptions2.SvgImage = CType(resources.GetObject("EditorButtonImageOptions2.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions2.SvgImageSize = New System.Drawing.Size(12, 12)
        Me.cmbgridComponentTechnicalDesription.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "Clear technical description selection", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.cmbgridComponentTechnicalDesription.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 59, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsLocked", "Is Locked", 55, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsPart", "Is Part", 42, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsRunHours", "Is Run Hours", 72, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsExpiryDate", "Is Expiry Date", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsCriticalEquipment", "Is Critical Equipment", 107, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsUsed", "Is Used", 46, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsReportRequired", "Is Report Required", 101, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsSpareComponent", "Is Spare Component", 108, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ComponentNumber", "Number", 100, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ComponentNumberOwner", "Component Number Owner", 140, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ComponentNumberDefault", "Component Number Default", 143, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ComponentTitleUni", "Title", 200, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ComponentTitleEng", "Component Title Eng", 109, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("DeviceTitle", "Device Title", 65, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Remarks", "Remarks", 51, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("OwnerCodeNumber", "Owner Code Number", 110, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CodeNumber", "Code Number", 75, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("RunHours", "Run Hours", 60, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Notes", "Notes", 38, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("UnitItemStamp", "Unit Item Stamp", 87, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("LocationItemStamp", "Location Item Stamp", 108, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("MinInStock", "Min In Stock", 68, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("MaxInStock", "Max In Stock", 72, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("InStock", "In Stock", 49, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ExpiryDate", "Expiry Date", 66, DevExpress.Utils.FormatType.DateTime, "yyyy-MM-dd", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CatalogNumber", "Catalog Number", 87, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CatalogPrice", "Catalog Price", 73, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CatalogPartDetails", "Catalog Part Details", 105, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("RequiredToStock", "Required To Stock", 97, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("OrderedToStock", "Ordered To Stock", 94, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ManufacturerItemStamp", "Manufacturer Item Stamp", 133, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("DrawingItemStamp", "Drawing Item Stamp", 107, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Replaced", "Replaced", 54, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ComponentType", "Component Type", 92, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConnectionString", "Connection String", 95, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VesselsConnectionString", "Vessels Connection String", 133, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
        Me.cmbgridComponentTechnicalDesription.Properties.DisplayMember = "ComponentTitleUni"
        Me.cmbgridComponentTechnicalDesription.Properties.DropDownItemHeight = 50
        Me.cmbgridComponentTechnicalDesription.Properties.DropDownRows = 6
        Me.cmbgridComponentTechnicalDesription.Properties.NullText = ""
        Me.cmbgridComponentTechnicalDesription.Properties.NullValuePrompt = "Select technical description from component"
        Me.cmbgridComponentTechnicalDesription.Properties.ShowFooter = False
        Me.cmbgridComponentTechnicalDesription.Properties.ShowLines = False
        Me.cmbgridComponentTechnicalDesription.Properties.ValueMember = "ItemStamp"
        Me.cmbgridComponentTechnicalDesription.Size = New System.Drawing.Size(454, 25)
        Me.cmbgridComponentTechnicalDesription.TabIndex = 5
        Me.cmbgridComponentTechnicalDesription.ToolTip = "Component technical desription enclosed"
        Me.cmbgridComponentTechnicalDesription.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtPrintOrder
        '
        Me.cbtPrintOrder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtPrintOrder.Appearance.Options.UseTextOptions = True
        Me.cbtPrintOrder.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtPrintOrder.ImageOptions.ImageIndex = 2
        Me.cbtPrintOrder.ImageOptions.ImageList = Me.imlIML
        Me.cbtPrintOrder.Location = New System.Drawing.Point(764, 503)
        Me.cbtPrintOrder.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtPrintOrder.Name = "cbtPrintOrder"
        Me.cbtPrintOrder.Size = New System.Drawing.Size(128, 28)
        Me.cbtPrintOrder.TabIndex = 17
        Me.cbtPrintOrder.Text = "Print order"
        Me.cbtPrintOrder.ToolTip = "Printout requisition order"
        Me.cbtPrintOrder.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtDeliveryReport
        '
        Me.cbtDeliveryReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtDeliveryReport.Appearance.Options.UseTextOptions = True
        Me.cbtDeliveryReport.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtDeliveryReport.ImageOptions.ImageIndex = 8
        Me.cbtDeliveryReport.ImageOptions.ImageList = Me.imlIML
        Me.cbtDeliveryReport.Location = New System.Drawing.Point(764, 469)
        Me.cbtDeliveryReport.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtDeliveryReport.Name = "cbtDeliveryReport"
        Me.cbtDeliveryReport.Size = New System.Drawing.Size(128, 28)
        Me.cbtDeliveryReport.TabIndex = 15
        Me.cbtDeliveryReport.Text = "Delivery report"
        Me.cbtDeliveryReport.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtSendOrder
        '
        Me.cbtSendOrder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtSendOrder.Appearance.Options.UseTextOptions = True
        Me.cbtSendOrder.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtSendOrder.ImageOptions.ImageIndex = 7
        Me.cbtSendOrder.ImageOptions.ImageList = Me.imlIML
        Me.cbtSendOrder.Location = New System.Drawing.Point(764, 403)
        Me.cbtSendOrder.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtSendOrder.Name = "cbtSendOrder"
        Me.cbtSendOrder.Size = New System.Drawing.Size(128, 28)
        Me.cbtSendOrder.TabIndex = 13
        Me.cbtSendOrder.Text = "Send order"
        Me.cbtSendOrder.ToolTip = "Sending order to realisation"
        Me.cbtSendOrder.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Options.UseTextOptions = True
        Me.LabelControl15.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl15.Location = New System.Drawing.Point(13, 509)
        Me.LabelControl15.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(142, 16)
        Me.LabelControl15.TabIndex = 116
        Me.LabelControl15.Text = "Invoicing address:"
        '
        'cmbgridInvoicingAddress
        '
        Me.cmbgridInvoicingAddress.Location = New System.Drawing.Point(162, 504)
        Me.cmbgridInvoicingAddress.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbgridInvoicingAddress.Name = "cmbgridInvoicingAddress"
        Me.cmbgridInvoicingAddress.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        EditorButtonImageOptions3.SvgImage = CType(resources.GetObject("EditorButtonImageOptions3.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions3.SvgImageSize = New System.Drawing.Size(12, 12)
        Me.cmbgridInvoicingAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "Clear component manufacturer selection", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.cmbgridInvoicingAddress.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 59, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsVendor", "Is Vendor", 56, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsManufacturer", "Is Manufacturer", 87, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsAgent", "Is Agent", 51, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsTechnicalManager", "Is Technical Manager", 111, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsInvoicingAddress", "Is Invoicing Address", 107, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeliveryAddress", "Is Delivery Address", 103, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VOYAddressNumber", "Number", 60, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CRMAddressNumber", "CRM Address Number", 114, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VATNumber", "VAT Number", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressTitle", "Address Title", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressCountry", "Address Country", 91, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressLine", "Address Line", 71, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPerson", "Contact Person", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPhone", "Contact Phone", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactMobile", "Contact Mobile", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactFax", "Contact Fax", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactEmail", "Contact Email", 75, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConnectionString", "Connection String", 95, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
        Me.cmbgridInvoicingAddress.Properties.DisplayMember = "AddressTitle"
        Me.cmbgridInvoicingAddress.Properties.DropDownItemHeight = 50
        Me.cmbgridInvoicingAddress.Properties.DropDownRows = 6
        Me.cmbgridInvoicingAddress.Properties.NullText = ""
        Me.cmbgridInvoicingAddress.Properties.NullValuePrompt = "Select invoicing address for requisition order"
        Me.cmbgridInvoicingAddress.Properties.ShowFooter = False
        Me.cmbgridInvoicingAddress.Properties.ShowLines = False
        Me.cmbgridInvoicingAddress.Properties.ValueMember = "ItemStamp"
        Me.cmbgridInvoicingAddress.Size = New System.Drawing.Size(454, 25)
        Me.cmbgridInvoicingAddress.TabIndex = 12
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Options.UseTextOptions = True
        Me.LabelControl14.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl14.Location = New System.Drawing.Point(10, 475)
        Me.LabelControl14.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(145, 16)
        Me.LabelControl14.TabIndex = 114
        Me.LabelControl14.Text = "Agent:"
        '
        'cmbgridAgent
        '
        Me.cmbgridAgent.Location = New System.Drawing.Point(162, 470)
        Me.cmbgridAgent.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbgridAgent.Name = "cmbgridAgent"
        Me.cmbgridAgent.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        EditorButtonImageOptions4.SvgImage = CType(resources.GetObject("EditorButtonImageOptions4.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions4.SvgImageSize = New System.Drawing.Size(12, 12)
        Me.cmbgridAgent.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "Clear component manufacturer selection", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.cmbgridAgent.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 59, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsVendor", "Is Vendor", 56, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsManufacturer", "Is Manufacturer", 87, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsAgent", "Is Agent", 51, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsTechnicalManager", "Is Technical Manager", 111, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsInvoicingAddress", "Is Invoicing Address", 107, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeliveryAddress", "Is Delivery Address", 103, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VOYAddressNumber", "Number", 60, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CRMAddressNumber", "CRM Address Number", 114, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VATNumber", "VAT Number", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressTitle", "Address Title", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressCountry", "Address Country", 91, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressLine", "Address Line", 71, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPerson", "Contact Person", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPhone", "Contact Phone", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactMobile", "Contact Mobile", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactFax", "Contact Fax", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactEmail", "Contact Email", 75, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConnectionString", "Connection String", 95, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
        Me.cmbgridAgent.Properties.DisplayMember = "AddressTitle"
        Me.cmbgridAgent.Properties.DropDownItemHeight = 50
        Me.cmbgridAgent.Properties.DropDownRows = 6
        Me.cmbgridAgent.Properties.NullText = ""
        Me.cmbgridAgent.Properties.NullValuePrompt = "Select agent for requisition order"
        Me.cmbgridAgent.Properties.ShowFooter = False
        Me.cmbgridAgent.Properties.ShowLines = False
        Me.cmbgridAgent.Properties.ValueMember = "ItemStamp"
        Me.cmbgridAgent.Size = New System.Drawing.Size(454, 25)
        Me.cmbgridAgent.TabIndex = 11
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Options.UseTextOptions = True
        Me.LabelControl12.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl12.Location = New System.Drawing.Point(10, 442)
        Me.LabelControl12.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(146, 16)
        Me.LabelControl12.TabIndex = 112
        Me.LabelControl12.Text = "Delivery conditions:"
        '
        'txtDeliveryCondition
        '
        Me.txtDeliveryCondition.EditValue = ""
        Me.txtDeliveryCondition.Location = New System.Drawing.Point(162, 439)
        Me.txtDeliveryCondition.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtDeliveryCondition.Name = "txtDeliveryCondition"
        Me.txtDeliveryCondition.Properties.MaxLength = 255
        Me.txtDeliveryCondition.Properties.NullText = "Delivery condition for requisition order"
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtDeliveryCondition, True)
        Me.txtDeliveryCondition.Size = New System.Drawing.Size(454, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtDeliveryCondition, OptionsSpelling5)
        Me.txtDeliveryCondition.TabIndex = 10
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Options.UseTextOptions = True
        Me.LabelControl11.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl11.Location = New System.Drawing.Point(13, 412)
        Me.LabelControl11.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(141, 16)
        Me.LabelControl11.TabIndex = 110
        Me.LabelControl11.Text = "Delivery place:"
        '
        'cmbgridDeliveryPlace
        '
        Me.cmbgridDeliveryPlace.Location = New System.Drawing.Point(162, 406)
        Me.cmbgridDeliveryPlace.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbgridDeliveryPlace.Name = "cmbgridDeliveryPlace"
        Me.cmbgridDeliveryPlace.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        EditorButtonImageOptions5.SvgImage = CType(resources.GetObject("EditorButtonImageOptions5.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions5.SvgImageSize = New System.Drawing.Size(12, 12)
        Me.cmbgridDeliveryPlace.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "Clear component manufacturer selection", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.cmbgridDeliveryPlace.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 59, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsVendor", "Is Vendor", 56, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsManufacturer", "Is Manufacturer", 87, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsAgent", "Is Agent", 51, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsTechnicalManager", "Is Technical Manager", 111, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsInvoicingAddress", "Is Invoicing Address", 107, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeliveryAddress", "Is Delivery Address", 103, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VOYAddressNumber", "Number", 60, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CRMAddressNumber", "CRM Address Number", 114, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VATNumber", "VAT Number", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressTitle", "Address Title", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressCountry", "Address Country", 91, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressLine", "Address Line", 71, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPerson", "Contact Person", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPhone", "Contact Phone", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactMobile", "Contact Mobile", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactFax", "Contact Fax", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactEmail", "Contact Email", 75, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConnectionString", "Connection String", 95, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
        Me.cmbgridDeliveryPlace.Properties.DisplayMember = "AddressTitle"
        Me.cmbgridDeliveryPlace.Properties.DropDownItemHeight = 50
        Me.cmbgridDeliveryPlace.Properties.DropDownRows = 6
        Me.cmbgridDeliveryPlace.Properties.NullText = ""
        Me.cmbgridDeliveryPlace.Properties.NullValuePrompt = "Select delivery palce for requisition order"
        Me.cmbgridDeliveryPlace.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.FrameResize
        Me.cmbgridDeliveryPlace.Properties.ShowFooter = False
        Me.cmbgridDeliveryPlace.Properties.ShowLines = False
        Me.cmbgridDeliveryPlace.Properties.ValueMember = "ItemStamp"
        Me.cmbgridDeliveryPlace.Size = New System.Drawing.Size(454, 25)
        Me.cmbgridDeliveryPlace.TabIndex = 9
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl7.Location = New System.Drawing.Point(10, 376)
        Me.LabelControl7.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(146, 16)
        Me.LabelControl7.TabIndex = 108
        Me.LabelControl7.Text = "Vendor/supplier:"
        '
        'cmbgridVendorSupplier
        '
        Me.cmbgridVendorSupplier.Location = New System.Drawing.Point(162, 371)
        Me.cmbgridVendorSupplier.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbgridVendorSupplier.Name = "cmbgridVendorSupplier"
        Me.cmbgridVendorSupplier.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        EditorButtonImageOptions6.SvgImage = CType(resources.GetObject("EditorButtonImageOptions6.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions6.SvgImageSize = New System.Drawing.Size(12, 12)
        Me.cmbgridVendorSupplier.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, EditorButtonImageOptions6, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "Clear component manufacturer selection", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.cmbgridVendorSupplier.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 59, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsVendor", "Is Vendor", 56, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsManufacturer", "Is Manufacturer", 87, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsAgent", "Is Agent", 51, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsTechnicalManager", "Is Technical Manager", 111, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsInvoicingAddress", "Is Invoicing Address", 107, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeliveryAddress", "Is Delivery Address", 103, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VOYAddressNumber", "Number", 60, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CRMAddressNumber", "CRM Address Number", 114, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VATNumber", "VAT Number", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressTitle", "Address Title", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressCountry", "Address Country", 91, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressLine", "Address Line", 71, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPerson", "Contact Person", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPhone", "Contact Phone", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactMobile", "Contact Mobile", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactFax", "Contact Fax", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactEmail", "Contact Email", 75, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConnectionString", "Connection String", 95, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
        Me.cmbgridVendorSupplier.Properties.DisplayMember = "AddressTitle"
        Me.cmbgridVendorSupplier.Properties.DropDownItemHeight = 50
        Me.cmbgridVendorSupplier.Properties.DropDownRows = 6
        Me.cmbgridVendorSupplier.Properties.NullText = ""
        Me.cmbgridVendorSupplier.Properties.NullValuePrompt = "Select vendor/supplier for requisition order"
        Me.cmbgridVendorSupplier.Properties.ShowFooter = False
        Me.cmbgridVendorSupplier.Properties.ShowLines = False
        Me.cmbgridVendorSupplier.Properties.ValueMember = "ItemStamp"
        Me.cmbgridVendorSupplier.Size = New System.Drawing.Size(454, 25)
        Me.cmbgridVendorSupplier.TabIndex = 8
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Options.UseTextOptions = True
        Me.LabelControl13.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl13.Location = New System.Drawing.Point(10, 344)
        Me.LabelControl13.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(145, 16)
        Me.LabelControl13.TabIndex = 106
        Me.LabelControl13.Text = "Technical manager:"
        '
        'cmbTechnicalManager
        '
        Me.cmbTechnicalManager.EditValue = ""
        Me.cmbTechnicalManager.Location = New System.Drawing.Point(162, 341)
        Me.cmbTechnicalManager.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbTechnicalManager.Name = "cmbTechnicalManager"
        Me.cmbTechnicalManager.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.cmbTechnicalManager.Properties.DropDownRows = 10
        Me.cmbTechnicalManager.Properties.ImmediatePopup = True
        Me.cmbTechnicalManager.Properties.NullValuePrompt = "Select technical manager for requisition order"
        Me.cmbTechnicalManager.Properties.PopupFormMinSize = New System.Drawing.Size(0, 160)
        Me.cmbTechnicalManager.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.FrameResize
        Me.cmbTechnicalManager.Properties.Sorted = True
        Me.cmbTechnicalManager.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbTechnicalManager.Size = New System.Drawing.Size(454, 22)
        Me.cmbTechnicalManager.TabIndex = 7
        Me.cmbTechnicalManager.ToolTip = "Technical manager designed to send to"
        Me.cmbTechnicalManager.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Options.UseTextOptions = True
        Me.LabelControl9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl9.Location = New System.Drawing.Point(6, 279)
        Me.LabelControl9.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(148, 16)
        Me.LabelControl9.TabIndex = 102
        Me.LabelControl9.Text = "Technical description:"
        '
        'PanelControl6
        '
        Me.PanelControl6.Controls.Add(Me.chkIsDeliveryDate)
        Me.PanelControl6.Controls.Add(Me.cmbPriority)
        Me.PanelControl6.Controls.Add(Me.dtpDeliveryDate)
        Me.PanelControl6.Controls.Add(Me.LabelControl8)
        Me.PanelControl6.Controls.Add(Me.LabelControl5)
        Me.PanelControl6.Controls.Add(Me.dtplblReceiveDate)
        Me.PanelControl6.Controls.Add(Me.LabelControl4)
        Me.PanelControl6.Controls.Add(Me.dtplblSentDate)
        Me.PanelControl6.Controls.Add(Me.chkIsOrderDate)
        Me.PanelControl6.Controls.Add(Me.dtpOrderDate)
        Me.PanelControl6.Location = New System.Drawing.Point(629, 94)
        Me.PanelControl6.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(271, 172)
        Me.PanelControl6.TabIndex = 2
        '
        'chkIsDeliveryDate
        '
        Me.chkIsDeliveryDate.Location = New System.Drawing.Point(22, 96)
        Me.chkIsDeliveryDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkIsDeliveryDate.Name = "chkIsDeliveryDate"
        Me.chkIsDeliveryDate.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIsDeliveryDate.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsDeliveryDate.Properties.Caption = "Date delivery:"
        Me.chkIsDeliveryDate.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsDeliveryDate.Size = New System.Drawing.Size(112, 24)
        Me.chkIsDeliveryDate.TabIndex = 4
        '
        'cmbPriority
        '
        Me.cmbPriority.Location = New System.Drawing.Point(135, 142)
        Me.cmbPriority.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbPriority.Name = "cmbPriority"
        Me.cmbPriority.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.cmbPriority.Properties.Items.AddRange(New Object() {"Not urgent", "Urgent"})
        Me.cmbPriority.Properties.Sorted = True
        Me.cmbPriority.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPriority.Size = New System.Drawing.Size(126, 22)
        Me.cmbPriority.TabIndex = 6
        '
        'dtpDeliveryDate
        '
        Me.dtpDeliveryDate.EditValue = Nothing
        Me.dtpDeliveryDate.Location = New System.Drawing.Point(135, 95)
        Me.dtpDeliveryDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpDeliveryDate.Name = "dtpDeliveryDate"
        Me.dtpDeliveryDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpDeliveryDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.dtpDeliveryDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpDeliveryDate.Size = New System.Drawing.Size(128, 22)
        Me.dtpDeliveryDate.TabIndex = 5
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Options.UseTextOptions = True
        Me.LabelControl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl8.Location = New System.Drawing.Point(32, 145)
        Me.LabelControl8.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(102, 16)
        Me.LabelControl8.TabIndex = 87
        Me.LabelControl8.Text = "Priority:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl5.Location = New System.Drawing.Point(28, 68)
        Me.LabelControl5.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(102, 16)
        Me.LabelControl5.TabIndex = 86
        Me.LabelControl5.Text = "Date received:"
        '
        'dtplblReceiveDate
        '
        Me.dtplblReceiveDate.EditValue = Nothing
        Me.dtplblReceiveDate.Location = New System.Drawing.Point(135, 64)
        Me.dtplblReceiveDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtplblReceiveDate.Name = "dtplblReceiveDate"
        Me.dtplblReceiveDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.dtplblReceiveDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtplblReceiveDate.Properties.ReadOnly = True
        Me.dtplblReceiveDate.Size = New System.Drawing.Size(128, 22)
        Me.dtplblReceiveDate.TabIndex = 3
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.Location = New System.Drawing.Point(26, 37)
        Me.LabelControl4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(103, 16)
        Me.LabelControl4.TabIndex = 84
        Me.LabelControl4.Text = "Date sent:"
        '
        'dtplblSentDate
        '
        Me.dtplblSentDate.EditValue = Nothing
        Me.dtplblSentDate.Location = New System.Drawing.Point(135, 34)
        Me.dtplblSentDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtplblSentDate.Name = "dtplblSentDate"
        Me.dtplblSentDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.dtplblSentDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtplblSentDate.Properties.ReadOnly = True
        Me.dtplblSentDate.Size = New System.Drawing.Size(128, 22)
        Me.dtplblSentDate.TabIndex = 2
        '
        'chkIsOrderDate
        '
        Me.chkIsOrderDate.Location = New System.Drawing.Point(26, 6)
        Me.chkIsOrderDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkIsOrderDate.Name = "chkIsOrderDate"
        Me.chkIsOrderDate.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIsOrderDate.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsOrderDate.Properties.Caption = "Date order:"
        Me.chkIsOrderDate.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsOrderDate.Size = New System.Drawing.Size(108, 24)
        Me.chkIsOrderDate.TabIndex = 0
        '
        'dtpOrderDate
        '
        Me.dtpOrderDate.EditValue = Nothing
        Me.dtpOrderDate.Location = New System.Drawing.Point(135, 5)
        Me.dtpOrderDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpOrderDate.Name = "dtpOrderDate"
        Me.dtpOrderDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpOrderDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.dtpOrderDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpOrderDate.Size = New System.Drawing.Size(128, 22)
        Me.dtpOrderDate.TabIndex = 1
        Me.dtpOrderDate.ToolTip = "Date when order is valid"
        Me.dtpOrderDate.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'PanelControl5
        '
        Me.PanelControl5.Controls.Add(Me.LabelControl1)
        Me.PanelControl5.Controls.Add(Me.txtlblOrderedBy)
        Me.PanelControl5.Controls.Add(Me.LabelControl10)
        Me.PanelControl5.Controls.Add(Me.LabelControl3)
        Me.PanelControl5.Controls.Add(Me.memtxtRemarks)
        Me.PanelControl5.Controls.Add(Me.dtplblIssueDate)
        Me.PanelControl5.Controls.Add(Me.LabelControl16)
        Me.PanelControl5.Controls.Add(Me.txtlblIssuedBy)
        Me.PanelControl5.Controls.Add(Me.cmbGeneralDepartment)
        Me.PanelControl5.Controls.Add(Me.LabelControl2)
        Me.PanelControl5.Location = New System.Drawing.Point(4, 94)
        Me.PanelControl5.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(617, 172)
        Me.PanelControl5.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(9, 68)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(137, 16)
        Me.LabelControl1.TabIndex = 43
        Me.LabelControl1.Text = "Ordered by:"
        '
        'txtlblOrderedBy
        '
        Me.txtlblOrderedBy.EditValue = ""
        Me.txtlblOrderedBy.Location = New System.Drawing.Point(158, 65)
        Me.txtlblOrderedBy.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtlblOrderedBy.Name = "txtlblOrderedBy"
        Me.txtlblOrderedBy.Properties.NullText = "Component number, title"
        Me.txtlblOrderedBy.Properties.ReadOnly = True
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblOrderedBy, True)
        Me.txtlblOrderedBy.Size = New System.Drawing.Size(454, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblOrderedBy, OptionsSpelling6)
        Me.txtlblOrderedBy.TabIndex = 3
        Me.txtlblOrderedBy.ToolTip = "Requisition order ordered by technical manager"
        Me.txtlblOrderedBy.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Options.UseTextOptions = True
        Me.LabelControl10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl10.Location = New System.Drawing.Point(395, 8)
        Me.LabelControl10.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(74, 16)
        Me.LabelControl10.TabIndex = 80
        Me.LabelControl10.Text = "Date issue:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.Location = New System.Drawing.Point(9, 39)
        Me.LabelControl3.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(136, 16)
        Me.LabelControl3.TabIndex = 41
        Me.LabelControl3.Text = "Issued by:"
        '
        'memtxtRemarks
        '
        Me.memtxtRemarks.EditValue = ""
        Me.memtxtRemarks.Location = New System.Drawing.Point(158, 95)
        Me.memtxtRemarks.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.memtxtRemarks.Name = "memtxtRemarks"
        Me.memtxtRemarks.Properties.MaxLength = 30000
        Me.memtxtRemarks.Properties.NullValuePrompt = "Requisition order remarks"
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.memtxtRemarks, True)
        Me.memtxtRemarks.Size = New System.Drawing.Size(454, 69)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.memtxtRemarks, OptionsSpelling7)
        Me.memtxtRemarks.TabIndex = 4
        '
        'dtplblIssueDate
        '
        Me.dtplblIssueDate.EditValue = Nothing
        Me.dtplblIssueDate.Location = New System.Drawing.Point(480, 5)
        Me.dtplblIssueDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtplblIssueDate.Name = "dtplblIssueDate"
        Me.dtplblIssueDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtplblIssueDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.dtplblIssueDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtplblIssueDate.Properties.ReadOnly = True
        Me.dtplblIssueDate.Size = New System.Drawing.Size(132, 22)
        Me.dtplblIssueDate.TabIndex = 1
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Options.UseTextOptions = True
        Me.LabelControl16.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl16.Location = New System.Drawing.Point(26, 97)
        Me.LabelControl16.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(120, 16)
        Me.LabelControl16.TabIndex = 117
        Me.LabelControl16.Text = "Remarks:"
        '
        'txtlblIssuedBy
        '
        Me.txtlblIssuedBy.EditValue = ""
        Me.txtlblIssuedBy.Location = New System.Drawing.Point(158, 36)
        Me.txtlblIssuedBy.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtlblIssuedBy.Name = "txtlblIssuedBy"
        Me.txtlblIssuedBy.Properties.NullText = "Component number, title"
        Me.txtlblIssuedBy.Properties.ReadOnly = True
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblIssuedBy, True)
        Me.txtlblIssuedBy.Size = New System.Drawing.Size(454, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblIssuedBy, OptionsSpelling8)
        Me.txtlblIssuedBy.TabIndex = 2
        Me.txtlblIssuedBy.ToolTip = "Requisition order issued by user"
        Me.txtlblIssuedBy.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cmbGeneralDepartment
        '
        Me.cmbGeneralDepartment.Location = New System.Drawing.Point(158, 5)
        Me.cmbGeneralDepartment.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbGeneralDepartment.Name = "cmbGeneralDepartment"
        Me.cmbGeneralDepartment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.cmbGeneralDepartment.Properties.Sorted = True
        Me.cmbGeneralDepartment.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbGeneralDepartment.Size = New System.Drawing.Size(229, 22)
        Me.cmbGeneralDepartment.TabIndex = 0
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(6, 8)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(139, 16)
        Me.LabelControl2.TabIndex = 12
        Me.LabelControl2.Text = "General department:"
        '
        'tabBaseItems
        '
        Me.tabBaseItems.Appearance.PageClient.BackColor = System.Drawing.SystemColors.Control
        Me.tabBaseItems.Appearance.PageClient.Options.UseBackColor = True
        Me.tabBaseItems.Controls.Add(Me.PanelControl1)
        Me.tabBaseItems.Margin = New System.Windows.Forms.Padding(4)
        Me.tabBaseItems.Name = "tabBaseItems"
        Me.tabBaseItems.Size = New System.Drawing.Size(904, 546)
        Me.tabBaseItems.Text = "Items"
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.gridRequisitionOrderItems)
        Me.PanelControl1.Controls.Add(Me.PanelControl3)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(904, 546)
        Me.PanelControl1.TabIndex = 104
        '
        'gridRequisitionOrderItems
        '
        Me.gridRequisitionOrderItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridRequisitionOrderItems.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.gridRequisitionOrderItems.ContextMenuStrip = Me.popmnuRequisitionOrderItems
        Me.gridRequisitionOrderItems.DataSource = Me.ClsRORequisitionOrderItemBindingSource
        Me.gridRequisitionOrderItems.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridRequisitionOrderItems.Location = New System.Drawing.Point(4, 4)
        Me.gridRequisitionOrderItems.MainView = Me.gviewMainViewRequisitionOrderItems
        Me.gridRequisitionOrderItems.Margin = New System.Windows.Forms.Padding(4)
        Me.gridRequisitionOrderItems.Name = "gridRequisitionOrderItems"
        Me.gridRequisitionOrderItems.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEdit2})
        Me.gridRequisitionOrderItems.Size = New System.Drawing.Size(897, 492)
        Me.gridRequisitionOrderItems.TabIndex = 2
        Me.gridRequisitionOrderItems.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainViewRequisitionOrderItems})
        '
        'popmnuRequisitionOrderItems
        '
        Me.popmnuRequisitionOrderItems.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuRequisitionOrderItems.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewRequisitionOrderItem, Me.ToolStripSeparator8, Me.NewRequisitionOrderItem, Me.EditRequisitionOrderItem, Me.CancelRequisitionOrderItem, Me.ToolStripSeparator1, Me.ReceiveRequisitionOrderItem, Me.CompleteRequisitionOrderItem, Me.SplitRequisitionOrderItem})
        Me.popmnuRequisitionOrderItems.Name = "popmnuJobs"
        Me.popmnuRequisitionOrderItems.Size = New System.Drawing.Size(182, 198)
        '
        'ViewRequisitionOrderItem
        '
        Me.ViewRequisitionOrderItem.Image = My.Resources.Resources.Info_16
        Me.ViewRequisitionOrderItem.Name = "ViewRequisitionOrderItem"
        Me.ViewRequisitionOrderItem.Size = New System.Drawing.Size(181, 26)
        Me.ViewRequisitionOrderItem.Text = "View item"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(178, 6)
        '
        'NewRequisitionOrderItem
        '
        Me.NewRequisitionOrderItem.Image = My.Resources.Resources.ROSingle_16
        Me.NewRequisitionOrderItem.Name = "NewRequisitionOrderItem"
        Me.NewRequisitionOrderItem.Size = New System.Drawing.Size(181, 26)
        Me.NewRequisitionOrderItem.Text = "Add item"
        '
        'EditRequisitionOrderItem
        '
        Me.EditRequisitionOrderItem.Image = My.Resources.Resources.Wheel_24
        Me.EditRequisitionOrderItem.Name = "EditRequisitionOrderItem"
        Me.EditRequisitionOrderItem.Size = New System.Drawing.Size(181, 26)
        Me.EditRequisitionOrderItem.Text = "Edit item"
        '
        'CancelRequisitionOrderItem
        '
        Me.CancelRequisitionOrderItem.Image = My.Resources.Resources.Cross_16
        Me.CancelRequisitionOrderItem.Name = "CancelRequisitionOrderItem"
        Me.CancelRequisitionOrderItem.Size = New System.Drawing.Size(181, 26)
        Me.CancelRequisitionOrderItem.Text = "Cancel item"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(178, 6)
        '
        'ReceiveRequisitionOrderItem
        '
        Me.ReceiveRequisitionOrderItem.Image = My.Resources.Resources.ROItemReceive_16
        Me.ReceiveRequisitionOrderItem.Name = "ReceiveRequisitionOrderItem"
        Me.ReceiveRequisitionOrderItem.Size = New System.Drawing.Size(181, 26)
        Me.ReceiveRequisitionOrderItem.Text = "Receive item"
        '
        'CompleteRequisitionOrderItem
        '
        Me.CompleteRequisitionOrderItem.Image = My.Resources.Resources.Ok_24
        Me.CompleteRequisitionOrderItem.Name = "CompleteRequisitionOrderItem"
        Me.CompleteRequisitionOrderItem.Size = New System.Drawing.Size(181, 26)
        Me.CompleteRequisitionOrderItem.Text = "Complete item"
        '
        'SplitRequisitionOrderItem
        '
        Me.SplitRequisitionOrderItem.Image = My.Resources.Resources.ROItemSplit_16
        Me.SplitRequisitionOrderItem.Name = "SplitRequisitionOrderItem"
        Me.SplitRequisitionOrderItem.Size = New System.Drawing.Size(181, 26)
        Me.SplitRequisitionOrderItem.Text = "Split item"
        '
        'ClsRORequisitionOrderItemBindingSource
        '
        Me.ClsRORequisitionOrderItemBindingSource.DataSource = GetType(clsRORequisitionOrderItem)
        '
        'gviewMainViewRequisitionOrderItems
        '
        Me.gviewMainViewRequisitionOrderItems.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.gviewMainViewRequisitionOrderItems.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.gviewMainViewRequisitionOrderItems.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.mycolStatus, Me.mycolSplit, Me.colItemStamp, Me.colIsDeleted, Me.colIsNew, Me.colIsSplited, Me.colIsCanceled, Me.colCount, Me.colComponentNumber, Me.colCodeNumber, Me.colComponentTitle, Me.colRemarks, Me.colUnitTitle, Me.colQuantityOrdered, Me.colQuantityReceived, Me.mycolDateReceive, Me.colRequisitionOrderNumber, Me.colCatalogNumber, Me.colOwnerNumber, Me.colQuantityExpected, Me.colUnitPrice, Me.colOrderItemValue, Me.colSplitFrom, Me.colSplitTo, Me.colDateReceiving, Me.colOrderItemStatus, Me.colConnectionString})
        Me.gviewMainViewRequisitionOrderItems.DetailHeight = 431
        StyleFormatCondition1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        StyleFormatCondition1.Appearance.Options.UseFont = True
        StyleFormatCondition1.ApplyToRow = True
        StyleFormatCondition1.Column = Me.colIsNew
        StyleFormatCondition1.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition1.Value1 = True
        StyleFormatCondition2.Appearance.ForeColor = System.Drawing.Color.Red
        StyleFormatCondition2.Appearance.Options.UseForeColor = True
        StyleFormatCondition2.ApplyToRow = True
        StyleFormatCondition2.Column = Me.colOrderItemStatus
        StyleFormatCondition2.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition2.Value1 = "Canceled"
        Me.gviewMainViewRequisitionOrderItems.FormatConditions.AddRange(New DevExpress.XtraGrid.StyleFormatCondition() {StyleFormatCondition1, StyleFormatCondition2})
        Me.gviewMainViewRequisitionOrderItems.GridControl = Me.gridRequisitionOrderItems
        Me.gviewMainViewRequisitionOrderItems.Images = Me.imlIML
        Me.gviewMainViewRequisitionOrderItems.Name = "gviewMainViewRequisitionOrderItems"
        Me.gviewMainViewRequisitionOrderItems.OptionsBehavior.Editable = False
        Me.gviewMainViewRequisitionOrderItems.OptionsBehavior.ReadOnly = True
        Me.gviewMainViewRequisitionOrderItems.OptionsFilter.AllowColumnMRUFilterList = False
        Me.gviewMainViewRequisitionOrderItems.OptionsFilter.AllowFilterEditor = False
        Me.gviewMainViewRequisitionOrderItems.OptionsFilter.AllowFilterIncrementalSearch = False
        Me.gviewMainViewRequisitionOrderItems.OptionsFilter.AllowMRUFilterList = False
        Me.gviewMainViewRequisitionOrderItems.OptionsFilter.AllowMultiSelectInCheckedFilterPopup = False
        Me.gviewMainViewRequisitionOrderItems.OptionsFind.AllowFindPanel = False
        Me.gviewMainViewRequisitionOrderItems.OptionsPrint.ExpandAllDetails = True
        Me.gviewMainViewRequisitionOrderItems.OptionsPrint.PrintDetails = True
        Me.gviewMainViewRequisitionOrderItems.OptionsPrint.PrintPreview = True
        Me.gviewMainViewRequisitionOrderItems.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainViewRequisitionOrderItems.OptionsView.AnimationType = DevExpress.XtraGrid.Views.Base.GridAnimationType.AnimateFocusedItem
        Me.gviewMainViewRequisitionOrderItems.OptionsView.EnableAppearanceOddRow = True
        Me.gviewMainViewRequisitionOrderItems.OptionsView.RowAutoHeight = True
        Me.gviewMainViewRequisitionOrderItems.OptionsView.ShowGroupPanel = False
        Me.gviewMainViewRequisitionOrderItems.OptionsView.ShowIndicator = False
        '
        'mycolStatus
        '
        Me.mycolStatus.Caption = " "
        Me.mycolStatus.ColumnEdit = Me.RepositoryItemPictureEdit2
        Me.mycolStatus.FieldName = "mycolStatus"
        Me.mycolStatus.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.mycolStatus.ImageOptions.Alignment = System.Drawing.StringAlignment.Center
        Me.mycolStatus.ImageOptions.ImageIndex = 5
        Me.mycolStatus.MaxWidth = 35
        Me.mycolStatus.MinWidth = 35
        Me.mycolStatus.Name = "mycolStatus"
        Me.mycolStatus.OptionsColumn.AllowEdit = False
        Me.mycolStatus.OptionsColumn.AllowFocus = False
        Me.mycolStatus.OptionsColumn.AllowMove = False
        Me.mycolStatus.OptionsColumn.AllowSize = False
        Me.mycolStatus.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolStatus.OptionsColumn.ReadOnly = True
        Me.mycolStatus.OptionsFilter.AllowAutoFilter = False
        Me.mycolStatus.OptionsFilter.AllowFilter = False
        Me.mycolStatus.ToolTip = "Completion status"
        Me.mycolStatus.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolStatus.Visible = True
        Me.mycolStatus.VisibleIndex = 0
        Me.mycolStatus.Width = 35
        '
        'RepositoryItemPictureEdit2
        '
        Me.RepositoryItemPictureEdit2.Name = "RepositoryItemPictureEdit2"
        '
        'mycolSplit
        '
        Me.mycolSplit.Caption = " "
        Me.mycolSplit.ColumnEdit = Me.RepositoryItemPictureEdit2
        Me.mycolSplit.FieldName = "mycolSplit"
        Me.mycolSplit.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.mycolSplit.ImageOptions.Alignment = System.Drawing.StringAlignment.Center
        Me.mycolSplit.ImageOptions.ImageIndex = 11
        Me.mycolSplit.MaxWidth = 35
        Me.mycolSplit.MinWidth = 35
        Me.mycolSplit.Name = "mycolSplit"
        Me.mycolSplit.OptionsColumn.AllowEdit = False
        Me.mycolSplit.OptionsColumn.AllowFocus = False
        Me.mycolSplit.OptionsColumn.AllowMove = False
        Me.mycolSplit.OptionsColumn.AllowSize = False
        Me.mycolSplit.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolSplit.OptionsColumn.ReadOnly = True
        Me.mycolSplit.OptionsFilter.AllowAutoFilter = False
        Me.mycolSplit.OptionsFilter.AllowFilter = False
        Me.mycolSplit.ToolTip = "Split status"
        Me.mycolSplit.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolSplit.Visible = True
        Me.mycolSplit.VisibleIndex = 1
        Me.mycolSplit.Width = 35
        '
        'colItemStamp
        '
        Me.colItemStamp.FieldName = "ItemStamp"
        Me.colItemStamp.MinWidth = 24
        Me.colItemStamp.Name = "colItemStamp"
        Me.colItemStamp.Width = 87
        '
        'colIsDeleted
        '
        Me.colIsDeleted.FieldName = "IsDeleted"
        Me.colIsDeleted.MinWidth = 24
        Me.colIsDeleted.Name = "colIsDeleted"
        Me.colIsDeleted.Width = 87
        '
        'colIsSplited
        '
        Me.colIsSplited.FieldName = "IsSplited"
        Me.colIsSplited.MinWidth = 24
        Me.colIsSplited.Name = "colIsSplited"
        Me.colIsSplited.Width = 87
        '
        'colIsCanceled
        '
        Me.colIsCanceled.FieldName = "IsCanceled"
        Me.colIsCanceled.MinWidth = 24
        Me.colIsCanceled.Name = "colIsCanceled"
        Me.colIsCanceled.Width = 87
        '
        'colCount
        '
        Me.colCount.AppearanceCell.Options.UseTextOptions = True
        Me.colCount.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCount.AppearanceHeader.Options.UseTextOptions = True
        Me.colCount.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCount.Caption = "Item"
        Me.colCount.FieldName = "Count"
        Me.colCount.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.colCount.MaxWidth = 46
        Me.colCount.MinWidth = 46
        Me.colCount.Name = "colCount"
        Me.colCount.OptionsColumn.AllowEdit = False
        Me.colCount.OptionsColumn.AllowFocus = False
        Me.colCount.OptionsColumn.AllowMove = False
        Me.colCount.OptionsColumn.AllowSize = False
        Me.colCount.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCount.OptionsColumn.ReadOnly = True
        Me.colCount.OptionsFilter.AllowAutoFilter = False
        Me.colCount.OptionsFilter.AllowFilter = False
        Me.colCount.Visible = True
        Me.colCount.VisibleIndex = 2
        Me.colCount.Width = 46
        '
        'colComponentNumber
        '
        Me.colComponentNumber.AppearanceHeader.Options.UseTextOptions = True
        Me.colComponentNumber.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colComponentNumber.Caption = "Part no."
        Me.colComponentNumber.FieldName = "ComponentNumber"
        Me.colComponentNumber.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.colComponentNumber.MaxWidth = 105
        Me.colComponentNumber.MinWidth = 105
        Me.colComponentNumber.Name = "colComponentNumber"
        Me.colComponentNumber.OptionsColumn.AllowEdit = False
        Me.colComponentNumber.OptionsColumn.AllowFocus = False
        Me.colComponentNumber.OptionsColumn.AllowMove = False
        Me.colComponentNumber.OptionsColumn.AllowSize = False
        Me.colComponentNumber.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colComponentNumber.OptionsColumn.ReadOnly = True
        Me.colComponentNumber.OptionsFilter.AllowAutoFilter = False
        Me.colComponentNumber.OptionsFilter.AllowFilter = False
        Me.colComponentNumber.Visible = True
        Me.colComponentNumber.VisibleIndex = 3
        Me.colComponentNumber.Width = 105
        '
        'colCodeNumber
        '
        Me.colCodeNumber.AppearanceHeader.Options.UseTextOptions = True
        Me.colCodeNumber.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCodeNumber.Caption = "Ref. no."
        Me.colCodeNumber.FieldName = "CodeNumber"
        Me.colCodeNumber.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.colCodeNumber.MaxWidth = 94
        Me.colCodeNumber.MinWidth = 94
        Me.colCodeNumber.Name = "colCodeNumber"
        Me.colCodeNumber.OptionsColumn.AllowEdit = False
        Me.colCodeNumber.OptionsColumn.AllowFocus = False
        Me.colCodeNumber.OptionsColumn.AllowMove = False
        Me.colCodeNumber.OptionsColumn.AllowSize = False
        Me.colCodeNumber.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCodeNumber.OptionsColumn.ReadOnly = True
        Me.colCodeNumber.OptionsFilter.AllowAutoFilter = False
        Me.colCodeNumber.OptionsFilter.AllowFilter = False
        Me.colCodeNumber.Visible = True
        Me.colCodeNumber.VisibleIndex = 4
        Me.colCodeNumber.Width = 94
        '
        'colComponentTitle
        '
        Me.colComponentTitle.FieldName = "ComponentTitle"
        Me.colComponentTitle.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.colComponentTitle.MaxWidth = 350
        Me.colComponentTitle.MinWidth = 210
        Me.colComponentTitle.Name = "colComponentTitle"
        Me.colComponentTitle.OptionsColumn.AllowEdit = False
        Me.colComponentTitle.OptionsColumn.AllowFocus = False
        Me.colComponentTitle.OptionsColumn.AllowMove = False
        Me.colComponentTitle.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colComponentTitle.OptionsColumn.ReadOnly = True
        Me.colComponentTitle.OptionsFilter.AllowAutoFilter = False
        Me.colComponentTitle.OptionsFilter.AllowFilter = False
        Me.colComponentTitle.Visible = True
        Me.colComponentTitle.VisibleIndex = 5
        Me.colComponentTitle.Width = 273
        '
        'colRemarks
        '
        Me.colRemarks.Caption = "Remarks"
        Me.colRemarks.FieldName = "Remarks"
        Me.colRemarks.MaxWidth = 466
        Me.colRemarks.MinWidth = 234
        Me.colRemarks.Name = "colRemarks"
        Me.colRemarks.OptionsColumn.AllowEdit = False
        Me.colRemarks.OptionsColumn.AllowFocus = False
        Me.colRemarks.OptionsColumn.AllowMove = False
        Me.colRemarks.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colRemarks.OptionsColumn.ReadOnly = True
        Me.colRemarks.OptionsFilter.AllowAutoFilter = False
        Me.colRemarks.OptionsFilter.AllowFilter = False
        Me.colRemarks.Visible = True
        Me.colRemarks.VisibleIndex = 10
        Me.colRemarks.Width = 234
        '
        'colUnitTitle
        '
        Me.colUnitTitle.Caption = "Unit"
        Me.colUnitTitle.FieldName = "UnitTitle"
        Me.colUnitTitle.MaxWidth = 70
        Me.colUnitTitle.MinWidth = 70
        Me.colUnitTitle.Name = "colUnitTitle"
        Me.colUnitTitle.OptionsColumn.AllowEdit = False
        Me.colUnitTitle.OptionsColumn.AllowFocus = False
        Me.colUnitTitle.OptionsColumn.AllowMove = False
        Me.colUnitTitle.OptionsColumn.AllowSize = False
        Me.colUnitTitle.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colUnitTitle.OptionsColumn.ReadOnly = True
        Me.colUnitTitle.OptionsFilter.AllowAutoFilter = False
        Me.colUnitTitle.OptionsFilter.AllowFilter = False
        Me.colUnitTitle.Visible = True
        Me.colUnitTitle.VisibleIndex = 6
        Me.colUnitTitle.Width = 70
        '
        'colQuantityOrdered
        '
        Me.colQuantityOrdered.AppearanceCell.Options.UseTextOptions = True
        Me.colQuantityOrdered.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colQuantityOrdered.AppearanceHeader.Options.UseTextOptions = True
        Me.colQuantityOrdered.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colQuantityOrdered.Caption = "Required"
        Me.colQuantityOrdered.FieldName = "QuantityOrdered"
        Me.colQuantityOrdered.MaxWidth = 70
        Me.colQuantityOrdered.MinWidth = 70
        Me.colQuantityOrdered.Name = "colQuantityOrdered"
        Me.colQuantityOrdered.OptionsColumn.AllowEdit = False
        Me.colQuantityOrdered.OptionsColumn.AllowFocus = False
        Me.colQuantityOrdered.OptionsColumn.AllowMove = False
        Me.colQuantityOrdered.OptionsColumn.AllowSize = False
        Me.colQuantityOrdered.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colQuantityOrdered.OptionsColumn.ReadOnly = True
        Me.colQuantityOrdered.OptionsFilter.AllowAutoFilter = False
        Me.colQuantityOrdered.OptionsFilter.AllowFilter = False
        Me.colQuantityOrdered.Visible = True
        Me.colQuantityOrdered.VisibleIndex = 7
        Me.colQuantityOrdered.Width = 70
        '
        'colQuantityReceived
        '
        Me.colQuantityReceived.AppearanceCell.Options.UseTextOptions = True
        Me.colQuantityReceived.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colQuantityReceived.AppearanceHeader.Options.UseTextOptions = True
        Me.colQuantityReceived.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colQuantityReceived.Caption = "Received"
        Me.colQuantityReceived.FieldName = "QuantityReceived"
        Me.colQuantityReceived.MaxWidth = 70
        Me.colQuantityReceived.MinWidth = 70
        Me.colQuantityReceived.Name = "colQuantityReceived"
        Me.colQuantityReceived.OptionsColumn.AllowEdit = False
        Me.colQuantityReceived.OptionsColumn.AllowFocus = False
        Me.colQuantityReceived.OptionsColumn.AllowMove = False
        Me.colQuantityReceived.OptionsColumn.AllowSize = False
        Me.colQuantityReceived.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colQuantityReceived.OptionsColumn.ReadOnly = True
        Me.colQuantityReceived.OptionsFilter.AllowAutoFilter = False
        Me.colQuantityReceived.OptionsFilter.AllowFilter = False
        Me.colQuantityReceived.Visible = True
        Me.colQuantityReceived.VisibleIndex = 8
        Me.colQuantityReceived.Width = 70
        '
        'mycolDateReceive
        '
        Me.mycolDateReceive.Caption = "Receive date"
        Me.mycolDateReceive.FieldName = "mycolDateReceive"
        Me.mycolDateReceive.MaxWidth = 94
        Me.mycolDateReceive.MinWidth = 94
        Me.mycolDateReceive.Name = "mycolDateReceive"
        Me.mycolDateReceive.OptionsColumn.AllowEdit = False
        Me.mycolDateReceive.OptionsColumn.AllowFocus = False
        Me.mycolDateReceive.OptionsColumn.AllowMove = False
        Me.mycolDateReceive.OptionsColumn.AllowSize = False
        Me.mycolDateReceive.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolDateReceive.OptionsColumn.ReadOnly = True
        Me.mycolDateReceive.OptionsFilter.AllowAutoFilter = False
        Me.mycolDateReceive.OptionsFilter.AllowFilter = False
        Me.mycolDateReceive.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.mycolDateReceive.Visible = True
        Me.mycolDateReceive.VisibleIndex = 9
        Me.mycolDateReceive.Width = 94
        '
        'colRequisitionOrderNumber
        '
        Me.colRequisitionOrderNumber.FieldName = "RequisitionOrderNumber"
        Me.colRequisitionOrderNumber.MinWidth = 24
        Me.colRequisitionOrderNumber.Name = "colRequisitionOrderNumber"
        Me.colRequisitionOrderNumber.Width = 87
        '
        'colCatalogNumber
        '
        Me.colCatalogNumber.FieldName = "CatalogNumber"
        Me.colCatalogNumber.MinWidth = 24
        Me.colCatalogNumber.Name = "colCatalogNumber"
        Me.colCatalogNumber.Width = 87
        '
        'colOwnerNumber
        '
        Me.colOwnerNumber.FieldName = "OwnerNumber"
        Me.colOwnerNumber.MinWidth = 24
        Me.colOwnerNumber.Name = "colOwnerNumber"
        Me.colOwnerNumber.Width = 87
        '
        'colQuantityExpected
        '
        Me.colQuantityExpected.FieldName = "QuantityExpected"
        Me.colQuantityExpected.MinWidth = 24
        Me.colQuantityExpected.Name = "colQuantityExpected"
        Me.colQuantityExpected.Width = 46
        '
        'colUnitPrice
        '
        Me.colUnitPrice.FieldName = "UnitPrice"
        Me.colUnitPrice.MinWidth = 24
        Me.colUnitPrice.Name = "colUnitPrice"
        Me.colUnitPrice.Width = 46
        '
        'colOrderItemValue
        '
        Me.colOrderItemValue.FieldName = "OrderItemValue"
        Me.colOrderItemValue.MinWidth = 24
        Me.colOrderItemValue.Name = "colOrderItemValue"
        Me.colOrderItemValue.Width = 46
        '
        'colSplitFrom
        '
        Me.colSplitFrom.FieldName = "SplitFrom"
        Me.colSplitFrom.MinWidth = 24
        Me.colSplitFrom.Name = "colSplitFrom"
        Me.colSplitFrom.Width = 46
        '
        'colSplitTo
        '
        Me.colSplitTo.FieldName = "SplitTo"
        Me.colSplitTo.MinWidth = 24
        Me.colSplitTo.Name = "colSplitTo"
        Me.colSplitTo.Width = 46
        '
        'colDateReceiving
        '
        Me.colDateReceiving.FieldName = "DateReceiving"
        Me.colDateReceiving.MinWidth = 24
        Me.colDateReceiving.Name = "colDateReceiving"
        Me.colDateReceiving.Width = 39
        '
        'colConnectionString
        '
        Me.colConnectionString.FieldName = "ConnectionString"
        Me.colConnectionString.MinWidth = 24
        Me.colConnectionString.Name = "colConnectionString"
        Me.colConnectionString.Width = 36
        '
        'PanelControl3
        '
        Me.PanelControl3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl3.Controls.Add(Me.cbtPreviewLines)
        Me.PanelControl3.Controls.Add(Me.cbtSplitHistory)
        Me.PanelControl3.Controls.Add(Me.cbtSplitItem)
        Me.PanelControl3.Controls.Add(Me.cbtCancelItem)
        Me.PanelControl3.Controls.Add(Me.cbtCompleteItem)
        Me.PanelControl3.Controls.Add(Me.cbtEditItem)
        Me.PanelControl3.Controls.Add(Me.cbtReceiveItem)
        Me.PanelControl3.Controls.Add(Me.cbtAddItem)
        Me.PanelControl3.Location = New System.Drawing.Point(4, 503)
        Me.PanelControl3.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(897, 39)
        Me.PanelControl3.TabIndex = 0
        '
        'cbtPreviewLines
        '
        Me.cbtPreviewLines.Appearance.Options.UseTextOptions = True
        Me.cbtPreviewLines.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtPreviewLines.ImageOptions.ImageIndex = 19
        Me.cbtPreviewLines.ImageOptions.ImageList = Me.imlIML
        Me.cbtPreviewLines.Location = New System.Drawing.Point(616, 5)
        Me.cbtPreviewLines.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtPreviewLines.Name = "cbtPreviewLines"
        Me.cbtPreviewLines.Size = New System.Drawing.Size(114, 28)
        Me.cbtPreviewLines.TabIndex = 106
        Me.cbtPreviewLines.Text = "Preview items"
        Me.cbtPreviewLines.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtSplitHistory
        '
        Me.cbtSplitHistory.Appearance.Options.UseTextOptions = True
        Me.cbtSplitHistory.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtSplitHistory.ImageOptions.ImageIndex = 3
        Me.cbtSplitHistory.ImageOptions.ImageList = Me.imlIML
        Me.cbtSplitHistory.Location = New System.Drawing.Point(735, 5)
        Me.cbtSplitHistory.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtSplitHistory.Name = "cbtSplitHistory"
        Me.cbtSplitHistory.Size = New System.Drawing.Size(114, 28)
        Me.cbtSplitHistory.TabIndex = 107
        Me.cbtSplitHistory.Text = "Split history"
        Me.cbtSplitHistory.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtSplitItem
        '
        Me.cbtSplitItem.Appearance.Options.UseTextOptions = True
        Me.cbtSplitItem.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtSplitItem.ImageOptions.ImageIndex = 11
        Me.cbtSplitItem.ImageOptions.ImageList = Me.imlIML
        Me.cbtSplitItem.Location = New System.Drawing.Point(497, 5)
        Me.cbtSplitItem.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtSplitItem.Name = "cbtSplitItem"
        Me.cbtSplitItem.Size = New System.Drawing.Size(114, 28)
        Me.cbtSplitItem.TabIndex = 105
        Me.cbtSplitItem.Text = "Split item"
        Me.cbtSplitItem.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtCancelItem
        '
        Me.cbtCancelItem.Appearance.Options.UseTextOptions = True
        Me.cbtCancelItem.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtCancelItem.ImageOptions.ImageList = Me.imlIML
        Me.cbtCancelItem.Location = New System.Drawing.Point(160, 5)
        Me.cbtCancelItem.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancelItem.Name = "cbtCancelItem"
        Me.cbtCancelItem.Size = New System.Drawing.Size(81, 28)
        Me.cbtCancelItem.TabIndex = 105
        Me.cbtCancelItem.Text = "Cancel item"
        Me.cbtCancelItem.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtCompleteItem
        '
        Me.cbtCompleteItem.Appearance.Options.UseTextOptions = True
        Me.cbtCompleteItem.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtCompleteItem.ImageOptions.ImageIndex = 5
        Me.cbtCompleteItem.ImageOptions.ImageList = Me.imlIML
        Me.cbtCompleteItem.Location = New System.Drawing.Point(378, 5)
        Me.cbtCompleteItem.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCompleteItem.Name = "cbtCompleteItem"
        Me.cbtCompleteItem.Size = New System.Drawing.Size(114, 28)
        Me.cbtCompleteItem.TabIndex = 104
        Me.cbtCompleteItem.Text = "Complete item"
        Me.cbtCompleteItem.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtEditItem
        '
        Me.cbtEditItem.Appearance.Options.UseTextOptions = True
        Me.cbtEditItem.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtEditItem.ImageOptions.ImageList = Me.imlIML
        Me.cbtEditItem.Location = New System.Drawing.Point(83, 5)
        Me.cbtEditItem.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtEditItem.Name = "cbtEditItem"
        Me.cbtEditItem.Size = New System.Drawing.Size(73, 28)
        Me.cbtEditItem.TabIndex = 104
        Me.cbtEditItem.Text = "Edit item"
        Me.cbtEditItem.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtReceiveItem
        '
        Me.cbtReceiveItem.Appearance.Options.UseTextOptions = True
        Me.cbtReceiveItem.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtReceiveItem.ImageOptions.ImageIndex = 10
        Me.cbtReceiveItem.ImageOptions.ImageList = Me.imlIML
        Me.cbtReceiveItem.Location = New System.Drawing.Point(259, 5)
        Me.cbtReceiveItem.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtReceiveItem.Name = "cbtReceiveItem"
        Me.cbtReceiveItem.Size = New System.Drawing.Size(114, 28)
        Me.cbtReceiveItem.TabIndex = 103
        Me.cbtReceiveItem.Text = "Receive item"
        Me.cbtReceiveItem.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtAddItem
        '
        Me.cbtAddItem.Appearance.Options.UseTextOptions = True
        Me.cbtAddItem.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtAddItem.ImageOptions.ImageList = Me.imlIML
        Me.cbtAddItem.Location = New System.Drawing.Point(4, 5)
        Me.cbtAddItem.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtAddItem.Name = "cbtAddItem"
        Me.cbtAddItem.Size = New System.Drawing.Size(73, 28)
        Me.cbtAddItem.TabIndex = 103
        Me.cbtAddItem.Text = "Add item"
        Me.cbtAddItem.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'SpellCheckerPOL
        '
        Me.SpellCheckerPOL.Culture = New System.Globalization.CultureInfo("pl-PL")
        Me.SpellCheckerPOL.ParentContainer = Nothing
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Options.UseTextOptions = True
        Me.LabelControl18.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl18.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl18.Location = New System.Drawing.Point(7, 9)
        Me.LabelControl18.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(70, 16)
        Me.LabelControl18.TabIndex = 99
        Me.LabelControl18.Text = "Number:"
        '
        'cbtTransactionsHistory
        '
        Me.cbtTransactionsHistory.ImageOptions.ImageIndex = 17
        Me.cbtTransactionsHistory.ImageOptions.ImageList = Me.imlIML
        Me.cbtTransactionsHistory.Location = New System.Drawing.Point(443, 6)
        Me.cbtTransactionsHistory.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtTransactionsHistory.Name = "cbtTransactionsHistory"
        Me.cbtTransactionsHistory.Size = New System.Drawing.Size(190, 28)
        Me.cbtTransactionsHistory.TabIndex = 103
        Me.cbtTransactionsHistory.Text = "Order transactions history"
        '
        'cbtChangesHistory
        '
        Me.cbtChangesHistory.Appearance.Options.UseTextOptions = True
        Me.cbtChangesHistory.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtChangesHistory.ImageOptions.ImageIndex = 14
        Me.cbtChangesHistory.ImageOptions.ImageList = Me.imlIML
        Me.cbtChangesHistory.Location = New System.Drawing.Point(246, 6)
        Me.cbtChangesHistory.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtChangesHistory.Name = "cbtChangesHistory"
        Me.cbtChangesHistory.Size = New System.Drawing.Size(190, 28)
        Me.cbtChangesHistory.TabIndex = 104
        Me.cbtChangesHistory.Text = "Order changes history"
        Me.cbtChangesHistory.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'printsysOrderLines
        '
        Me.printsysOrderLines.Links.AddRange(New Object() {Me.PrintableComponentLinkOrderLines})
        '
        'PrintableComponentLinkOrderLines
        '
        Me.PrintableComponentLinkOrderLines.Component = Me.gridRequisitionOrderItems
        Me.PrintableComponentLinkOrderLines.Landscape = True
        Me.PrintableComponentLinkOrderLines.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.PrintableComponentLinkOrderLines.PrintingSystemBase = Me.printsysOrderLines
        Me.PrintableComponentLinkOrderLines.RtfReportHeader = resources.GetString("PrintableComponentLinkOrderLines.RtfReportHeader")
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.TablePanel1)
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(914, 736)
        Me.tabpanBase.TabIndex = 105
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.PanelControl4)
        Me.TablePanel1.Controls.Add(Me.tabBase)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 60)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 1)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 34.79999!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(914, 626)
        Me.TablePanel1.TabIndex = 14
        '
        'PanelControl4
        '
        Me.TablePanel1.SetColumn(Me.PanelControl4, 0)
        Me.PanelControl4.Controls.Add(Me.txtRequisitionOrderTitle)
        Me.PanelControl4.Controls.Add(Me.LabelControl19)
        Me.PanelControl4.Controls.Add(Me.txtlblROrderNumber)
        Me.PanelControl4.Controls.Add(Me.LabelControl18)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl4.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl4.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelControl4.Name = "PanelControl4"
        Me.TablePanel1.SetRow(Me.PanelControl4, 0)
        Me.PanelControl4.Size = New System.Drawing.Size(914, 35)
        Me.PanelControl4.TabIndex = 0
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.StackPanel2)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 686)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(914, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'StackPanel2
        '
        Me.StackPanel2.Controls.Add(Me.cbtCancel)
        Me.StackPanel2.Controls.Add(Me.cbtOK)
        Me.StackPanel2.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel2.Controls.Add(Me.cbtTransactionsHistory)
        Me.StackPanel2.Controls.Add(Me.cbtChangesHistory)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(4, 4)
        Me.StackPanel2.Name = "StackPanel2"
        Me.StackPanel2.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.StackPanel2.Size = New System.Drawing.Size(907, 41)
        Me.StackPanel2.TabIndex = 2
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(640, 9)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 105
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgRequisitionOrderNewEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(914, 736)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("dlgRequisitionOrderNewEdit.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgRequisitionOrderNewEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dlgRequisitionOrderNewEdit"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRequisitionOrderTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblROrderNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabBase.ResumeLayout(False)
        Me.tabBaseHeader.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panMonit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMonit.ResumeLayout(False)
        CType(Me.dtpMonitDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpMonitDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMonitBySignature.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMonitOrder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panApprove, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panApprove.ResumeLayout(False)
        CType(Me.txtApprovedBySignature.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkApproveOrder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstComponentsTree, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbgridComponentManufacturer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbgridComponentTechnicalDesription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbgridInvoicingAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbgridAgent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeliveryCondition.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbgridDeliveryPlace.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbgridVendorSupplier.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTechnicalManager.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        CType(Me.chkIsDeliveryDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPriority.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDeliveryDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDeliveryDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtplblReceiveDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtplblReceiveDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtplblSentDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtplblSentDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsOrderDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpOrderDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpOrderDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        CType(Me.txtlblOrderedBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memtxtRemarks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtplblIssueDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtplblIssueDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblIssuedBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGeneralDepartment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabBaseItems.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.gridRequisitionOrderItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuRequisitionOrderItems.ResumeLayout(False)
        CType(Me.ClsRORequisitionOrderItemBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gviewMainViewRequisitionOrderItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.printsysOrderLines, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
