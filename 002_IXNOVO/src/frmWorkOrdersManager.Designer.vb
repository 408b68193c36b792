<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWorkOrdersManager
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWorkOrdersManager))
        Dim StyleFormatCondition1 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim StyleFormatCondition2 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim StyleFormatCondition3 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim ButtonImageOptions13 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions14 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.colStatusGeneral = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsReaded = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsReadedTM = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.gboxButtons = New DevExpress.XtraEditors.GroupControl()
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtView = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxFilter = New DevExpress.XtraEditors.GroupControl()
        Me.chkSaveAsDefault = New DevExpress.XtraEditors.CheckEdit()
        Me.chkAll = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbIncharged = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.chkCanceled = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.chkFiled = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbPriority = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.chkSent = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.chkProject = New DevExpress.XtraEditors.CheckEdit()
        Me.cbtSearchAllCriteria = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.cmbchkSelectedGroups = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.rbtgroupGroups = New DevExpress.XtraEditors.RadioGroup()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.cmbGeneralDepartment = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbCompanyDepartment = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.cmbchkSelectedYears = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.rbtgroupYears = New DevExpress.XtraEditors.RadioGroup()
        Me.gridWorkOrders = New DevExpress.XtraGrid.GridControl()
        Me.popmnuWorkOrders = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewWorkOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditWorkOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteWorkOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.gviewMainView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.mycolIsMonit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEditIcon = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.mycolUrgency = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolStatusSending = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolStatusCompletion = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPercentCompleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colWorkOrderNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemHyperLinkEdit = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit()
        Me.colContractorType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colWorkOrderTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateDueBeginRescheduled = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateDueEndRescheduled = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolRescheduling = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIncharged = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolTechnicalManager = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponentNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGeneralDepartment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsDeleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsUrgent = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsTechnicalDataEnclosed = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLanguage = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateIssue = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateDueBegin = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateDueEnd = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateRange = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStatusNewEdit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStatusCompletion = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStatusDue = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsMonit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ClsWOWorkOrderHeaderBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.printsysWorkOrders = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLinkWorkOrders = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxX = New DevExpress.XtraEditors.GroupControl()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxButtons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxButtons.SuspendLayout()
        CType(Me.gboxFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxFilter.SuspendLayout()
        CType(Me.chkSaveAsDefault.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAll.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIncharged.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCanceled.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFiled.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPriority.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProject.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.cmbchkSelectedGroups.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbtgroupGroups.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.cmbGeneralDepartment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCompanyDepartment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.cmbchkSelectedYears.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbtgroupYears.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridWorkOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuWorkOrders.SuspendLayout()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsWOWorkOrderHeaderBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printsysWorkOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkWorkOrders.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxX.SuspendLayout()
        Me.SuspendLayout()
        '
        'colStatusGeneral
        '
        Me.colStatusGeneral.FieldName = "StatusGeneral"
        Me.colStatusGeneral.MinWidth = 24
        Me.colStatusGeneral.Name = "colStatusGeneral"
        Me.colStatusGeneral.Width = 24
        '
        'colIsReaded
        '
        Me.colIsReaded.FieldName = "IsReaded"
        Me.colIsReaded.MinWidth = 24
        Me.colIsReaded.Name = "colIsReaded"
        Me.colIsReaded.Width = 87
        '
        'colIsReadedTM
        '
        Me.colIsReadedTM.Caption = "Readed TM"
        Me.colIsReadedTM.FieldName = "IsReadedTechnicalManager"
        Me.colIsReadedTM.MinWidth = 24
        Me.colIsReadedTM.Name = "colIsReadedTM"
        Me.colIsReadedTM.Width = 87
        '
        'imlIML
        '
        Me.imlIML.ImageStream = CType(resources.GetObject("imlIML.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlIML.InsertImage(My.Resources.Resources.Printer_16_1, "Printer_16_1", GetType(My.Resources.Resources), 0)
        Me.imlIML.Images.SetKeyName(0, "Printer_16_1")
        Me.imlIML.InsertImage(My.Resources.Resources.Loope_16, "Loope_16", GetType(My.Resources.Resources), 1)
        Me.imlIML.Images.SetKeyName(1, "Loope_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Info_16, "Info_16", GetType(My.Resources.Resources), 2)
        Me.imlIML.Images.SetKeyName(2, "Info_16")
        Me.imlIML.Images.SetKeyName(3, "Empty_16.png")
        Me.imlIML.InsertImage(My.Resources.Resources.DifferAdvance_32, "DifferAdvance_32", GetType(My.Resources.Resources), 4)
        Me.imlIML.Images.SetKeyName(4, "DifferAdvance_32")
        Me.imlIML.InsertImage(My.Resources.Resources.WaitAnim_16, "WaitAnim_16", GetType(My.Resources.Resources), 5)
        Me.imlIML.Images.SetKeyName(5, "WaitAnim_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Ok_24, "Ok_24", GetType(My.Resources.Resources), 6)
        Me.imlIML.Images.SetKeyName(6, "Ok_24")
        Me.imlIML.InsertImage(My.Resources.Resources.WOSingle_16, "WOSingle_16", GetType(My.Resources.Resources), 7)
        Me.imlIML.Images.SetKeyName(7, "WOSingle_16")
        Me.imlIML.InsertImage(My.Resources.Resources.WOrders_16, "WOrders_16", GetType(My.Resources.Resources), 8)
        Me.imlIML.Images.SetKeyName(8, "WOrders_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Urgent_16, "Urgent_16", GetType(My.Resources.Resources), 9)
        Me.imlIML.Images.SetKeyName(9, "Urgent_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Cross_32, "Cross_32", GetType(My.Resources.Resources), 10)
        Me.imlIML.Images.SetKeyName(10, "Cross_32")
        Me.imlIML.InsertImage(My.Resources.Resources.WOSingleProject_16_N, "WOSingleProject_16_N", GetType(My.Resources.Resources), 11)
        Me.imlIML.Images.SetKeyName(11, "WOSingleProject_16_N")
        Me.imlIML.InsertImage(My.Resources.Resources.WOSingleSent_16_N, "WOSingleSent_16_N", GetType(My.Resources.Resources), 12)
        Me.imlIML.Images.SetKeyName(12, "WOSingleSent_16_N")
        Me.imlIML.InsertImage(My.Resources.Resources.WOSingleCanceled_16_N, "WOSingleCanceled_16_N", GetType(My.Resources.Resources), 13)
        Me.imlIML.Images.SetKeyName(13, "WOSingleCanceled_16_N")
        Me.imlIML.InsertImage(My.Resources.Resources.WOSingleFiled_16_N, "WOSingleFiled_16_N", GetType(My.Resources.Resources), 14)
        Me.imlIML.Images.SetKeyName(14, "WOSingleFiled_16_N")
        Me.imlIML.InsertImage(My.Resources.Resources.WOSingleProject_16, "WOSingleProject_16", GetType(My.Resources.Resources), 15)
        Me.imlIML.Images.SetKeyName(15, "WOSingleProject_16")
        Me.imlIML.InsertImage(My.Resources.Resources.WOSingleSent_16, "WOSingleSent_16", GetType(My.Resources.Resources), 16)
        Me.imlIML.Images.SetKeyName(16, "WOSingleSent_16")
        Me.imlIML.InsertImage(My.Resources.Resources.WOSingleCanceled_16, "WOSingleCanceled_16", GetType(My.Resources.Resources), 17)
        Me.imlIML.Images.SetKeyName(17, "WOSingleCanceled_16")
        Me.imlIML.InsertImage(My.Resources.Resources.WOSingleFiled_16, "WOSingleFiled_16", GetType(My.Resources.Resources), 18)
        Me.imlIML.Images.SetKeyName(18, "WOSingleFiled_16")
        Me.imlIML.Images.SetKeyName(19, "newmail_16x16.png")
        '
        'gboxButtons
        '
        Me.TablePanel1.SetColumn(Me.gboxButtons, 0)
        Me.gboxButtons.Controls.Add(Me.cbtDelete)
        Me.gboxButtons.Controls.Add(Me.cbtView)
        Me.gboxButtons.Controls.Add(Me.cbtEdit)
        Me.gboxButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxButtons.Location = New System.Drawing.Point(4, 4)
        Me.gboxButtons.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxButtons.Name = "gboxButtons"
        Me.TablePanel1.SetRow(Me.gboxButtons, 0)
        Me.gboxButtons.Size = New System.Drawing.Size(289, 332)
        Me.gboxButtons.TabIndex = 0
        Me.gboxButtons.Text = "Commands"
        '
        'cbtDelete
        '
        Me.cbtDelete.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtDelete.Location = New System.Drawing.Point(14, 101)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(132, 28)
        Me.cbtDelete.TabIndex = 2
        Me.cbtDelete.Text = "Delete work order"
        Me.cbtDelete.ToolTip = "Delete selected work order"
        Me.cbtDelete.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtView
        '
        Me.cbtView.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtView.Location = New System.Drawing.Point(14, 30)
        Me.cbtView.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtView.Name = "cbtView"
        Me.cbtView.Size = New System.Drawing.Size(132, 28)
        Me.cbtView.TabIndex = 0
        Me.cbtView.Text = "View work order"
        Me.cbtView.ToolTip = "View selected work order"
        Me.cbtView.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtEdit
        '
        Me.cbtEdit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtEdit.Location = New System.Drawing.Point(14, 65)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(132, 28)
        Me.cbtEdit.TabIndex = 1
        Me.cbtEdit.Text = "Edit work order"
        Me.cbtEdit.ToolTip = "Edit selected work order"
        Me.cbtEdit.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'gboxFilter
        '
        Me.TablePanel1.SetColumn(Me.gboxFilter, 0)
        Me.gboxFilter.Controls.Add(Me.chkSaveAsDefault)
        Me.gboxFilter.Controls.Add(Me.chkAll)
        Me.gboxFilter.Controls.Add(Me.cmbIncharged)
        Me.gboxFilter.Controls.Add(Me.chkCanceled)
        Me.gboxFilter.Controls.Add(Me.LabelControl4)
        Me.gboxFilter.Controls.Add(Me.chkFiled)
        Me.gboxFilter.Controls.Add(Me.cmbPriority)
        Me.gboxFilter.Controls.Add(Me.chkSent)
        Me.gboxFilter.Controls.Add(Me.LabelControl3)
        Me.gboxFilter.Controls.Add(Me.chkProject)
        Me.gboxFilter.Controls.Add(Me.cbtSearchAllCriteria)
        Me.gboxFilter.Controls.Add(Me.PanelControl4)
        Me.gboxFilter.Controls.Add(Me.PanelControl3)
        Me.gboxFilter.Controls.Add(Me.PanelControl1)
        Me.gboxFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxFilter.Location = New System.Drawing.Point(4, 344)
        Me.gboxFilter.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxFilter.Name = "gboxFilter"
        Me.TablePanel1.SetRow(Me.gboxFilter, 1)
        Me.gboxFilter.Size = New System.Drawing.Size(289, 439)
        Me.gboxFilter.TabIndex = 0
        Me.gboxFilter.Text = "Filter"
        '
        'chkSaveAsDefault
        '
        Me.chkSaveAsDefault.Location = New System.Drawing.Point(8, 406)
        Me.chkSaveAsDefault.Name = "chkSaveAsDefault"
        Me.chkSaveAsDefault.Properties.Caption = "Save as default"
        Me.chkSaveAsDefault.Size = New System.Drawing.Size(114, 24)
        Me.chkSaveAsDefault.TabIndex = 11
        '
        'chkAll
        '
        Me.chkAll.Location = New System.Drawing.Point(151, 85)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Properties.Caption = "All statuses"
        Me.chkAll.Size = New System.Drawing.Size(114, 24)
        Me.chkAll.TabIndex = 4
        '
        'cmbIncharged
        '
        Me.cmbIncharged.Location = New System.Drawing.Point(108, 224)
        Me.cmbIncharged.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbIncharged.Name = "cmbIncharged"
        Me.cmbIncharged.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbIncharged.Properties.Sorted = True
        Me.cmbIncharged.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbIncharged.Size = New System.Drawing.Size(167, 22)
        Me.cmbIncharged.TabIndex = 7
        '
        'chkCanceled
        '
        Me.chkCanceled.Location = New System.Drawing.Point(151, 31)
        Me.chkCanceled.Name = "chkCanceled"
        Me.chkCanceled.Properties.Caption = "Canceled"
        Me.chkCanceled.Size = New System.Drawing.Size(114, 24)
        Me.chkCanceled.TabIndex = 3
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.Location = New System.Drawing.Point(6, 225)
        Me.LabelControl4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(94, 16)
        Me.LabelControl4.TabIndex = 29
        Me.LabelControl4.Text = "Incharged:"
        '
        'chkFiled
        '
        Me.chkFiled.Location = New System.Drawing.Point(8, 85)
        Me.chkFiled.Name = "chkFiled"
        Me.chkFiled.Properties.Caption = "Filed"
        Me.chkFiled.Size = New System.Drawing.Size(114, 24)
        Me.chkFiled.TabIndex = 2
        '
        'cmbPriority
        '
        Me.cmbPriority.Location = New System.Drawing.Point(108, 192)
        Me.cmbPriority.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbPriority.Name = "cmbPriority"
        Me.cmbPriority.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPriority.Properties.Items.AddRange(New Object() {"All priority", "Not urgent", "Urgent"})
        Me.cmbPriority.Properties.Sorted = True
        Me.cmbPriority.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPriority.Size = New System.Drawing.Size(167, 22)
        Me.cmbPriority.TabIndex = 6
        '
        'chkSent
        '
        Me.chkSent.Location = New System.Drawing.Point(8, 58)
        Me.chkSent.Name = "chkSent"
        Me.chkSent.Properties.Caption = "Sent"
        Me.chkSent.Size = New System.Drawing.Size(114, 24)
        Me.chkSent.TabIndex = 1
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.Location = New System.Drawing.Point(4, 192)
        Me.LabelControl3.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(97, 16)
        Me.LabelControl3.TabIndex = 27
        Me.LabelControl3.Text = "Priority:"
        '
        'chkProject
        '
        Me.chkProject.Location = New System.Drawing.Point(8, 31)
        Me.chkProject.Name = "chkProject"
        Me.chkProject.Properties.Caption = "Not sent"
        Me.chkProject.Size = New System.Drawing.Size(114, 24)
        Me.chkProject.TabIndex = 0
        '
        'cbtSearchAllCriteria
        '
        Me.cbtSearchAllCriteria.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchAllCriteria.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtSearchAllCriteria.Location = New System.Drawing.Point(130, 404)
        Me.cbtSearchAllCriteria.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchAllCriteria.Name = "cbtSearchAllCriteria"
        Me.cbtSearchAllCriteria.Size = New System.Drawing.Size(146, 28)
        Me.cbtSearchAllCriteria.TabIndex = 10
        Me.cbtSearchAllCriteria.Text = "Search all criteria"
        Me.cbtSearchAllCriteria.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.cmbchkSelectedGroups)
        Me.PanelControl4.Controls.Add(Me.rbtgroupGroups)
        Me.PanelControl4.Location = New System.Drawing.Point(4, 330)
        Me.PanelControl4.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(279, 66)
        Me.PanelControl4.TabIndex = 9
        '
        'cmbchkSelectedGroups
        '
        Me.cmbchkSelectedGroups.Location = New System.Drawing.Point(10, 34)
        Me.cmbchkSelectedGroups.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbchkSelectedGroups.Name = "cmbchkSelectedGroups"
        Me.cmbchkSelectedGroups.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbchkSelectedGroups.Size = New System.Drawing.Size(262, 22)
        Me.cmbchkSelectedGroups.TabIndex = 1
        '
        'rbtgroupGroups
        '
        Me.rbtgroupGroups.Location = New System.Drawing.Point(10, 5)
        Me.rbtgroupGroups.Name = "rbtgroupGroups"
        Me.rbtgroupGroups.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "All groups"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Selected only")})
        Me.rbtgroupGroups.Properties.Padding = New System.Windows.Forms.Padding(0)
        Me.rbtgroupGroups.Size = New System.Drawing.Size(262, 23)
        Me.rbtgroupGroups.TabIndex = 0
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.cmbGeneralDepartment)
        Me.PanelControl3.Controls.Add(Me.LabelControl2)
        Me.PanelControl3.Controls.Add(Me.LabelControl1)
        Me.PanelControl3.Controls.Add(Me.cmbCompanyDepartment)
        Me.PanelControl3.Location = New System.Drawing.Point(4, 114)
        Me.PanelControl3.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(279, 70)
        Me.PanelControl3.TabIndex = 5
        '
        'cmbGeneralDepartment
        '
        Me.cmbGeneralDepartment.Location = New System.Drawing.Point(104, 38)
        Me.cmbGeneralDepartment.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbGeneralDepartment.Name = "cmbGeneralDepartment"
        Me.cmbGeneralDepartment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbGeneralDepartment.Properties.Sorted = True
        Me.cmbGeneralDepartment.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbGeneralDepartment.Size = New System.Drawing.Size(167, 22)
        Me.cmbGeneralDepartment.TabIndex = 1
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(3, 39)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(94, 16)
        Me.LabelControl2.TabIndex = 10
        Me.LabelControl2.Text = "General dept:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(3, 7)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(94, 16)
        Me.LabelControl1.TabIndex = 9
        Me.LabelControl1.Text = "Company dept:"
        '
        'cmbCompanyDepartment
        '
        Me.cmbCompanyDepartment.Location = New System.Drawing.Point(104, 6)
        Me.cmbCompanyDepartment.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbCompanyDepartment.Name = "cmbCompanyDepartment"
        Me.cmbCompanyDepartment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCompanyDepartment.Properties.Items.AddRange(New Object() {"All departments", "Office", "Ship"})
        Me.cmbCompanyDepartment.Properties.Sorted = True
        Me.cmbCompanyDepartment.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCompanyDepartment.Size = New System.Drawing.Size(167, 22)
        Me.cmbCompanyDepartment.TabIndex = 0
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.cmbchkSelectedYears)
        Me.PanelControl1.Controls.Add(Me.rbtgroupYears)
        Me.PanelControl1.Location = New System.Drawing.Point(4, 256)
        Me.PanelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(279, 66)
        Me.PanelControl1.TabIndex = 8
        '
        'cmbchkSelectedYears
        '
        Me.cmbchkSelectedYears.Location = New System.Drawing.Point(10, 34)
        Me.cmbchkSelectedYears.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbchkSelectedYears.Name = "cmbchkSelectedYears"
        Me.cmbchkSelectedYears.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbchkSelectedYears.Size = New System.Drawing.Size(262, 22)
        Me.cmbchkSelectedYears.TabIndex = 1
        '
        'rbtgroupYears
        '
        Me.rbtgroupYears.Location = New System.Drawing.Point(10, 5)
        Me.rbtgroupYears.Name = "rbtgroupYears"
        Me.rbtgroupYears.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "All years"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Selected only")})
        Me.rbtgroupYears.Properties.Padding = New System.Windows.Forms.Padding(0)
        Me.rbtgroupYears.Size = New System.Drawing.Size(262, 23)
        Me.rbtgroupYears.TabIndex = 0
        '
        'gridWorkOrders
        '
        Me.gridWorkOrders.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.gridWorkOrders.ContextMenuStrip = Me.popmnuWorkOrders
        Me.gridWorkOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridWorkOrders.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridWorkOrders.Location = New System.Drawing.Point(2, 28)
        Me.gridWorkOrders.MainView = Me.gviewMainView
        Me.gridWorkOrders.Margin = New System.Windows.Forms.Padding(4)
        Me.gridWorkOrders.Name = "gridWorkOrders"
        Me.gridWorkOrders.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEditIcon, Me.RepositoryItemHyperLinkEdit})
        Me.gridWorkOrders.Size = New System.Drawing.Size(995, 751)
        Me.gridWorkOrders.TabIndex = 0
        Me.gridWorkOrders.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainView})
        '
        'popmnuWorkOrders
        '
        Me.popmnuWorkOrders.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuWorkOrders.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewWorkOrder, Me.ToolStripSeparator1, Me.EditWorkOrder, Me.DeleteWorkOrder})
        Me.popmnuWorkOrders.Name = "popmnuJobs"
        Me.popmnuWorkOrders.Size = New System.Drawing.Size(203, 88)
        '
        'ViewWorkOrder
        '
        Me.ViewWorkOrder.Image = My.Resources.Resources.Info_16
        Me.ViewWorkOrder.Name = "ViewWorkOrder"
        Me.ViewWorkOrder.Size = New System.Drawing.Size(202, 26)
        Me.ViewWorkOrder.Text = "View work order"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(199, 6)
        '
        'EditWorkOrder
        '
        Me.EditWorkOrder.Image = My.Resources.Resources.Wheel_24
        Me.EditWorkOrder.Name = "EditWorkOrder"
        Me.EditWorkOrder.Size = New System.Drawing.Size(202, 26)
        Me.EditWorkOrder.Text = "Edit work order"
        '
        'DeleteWorkOrder
        '
        Me.DeleteWorkOrder.Image = My.Resources.Resources.Cross_32
        Me.DeleteWorkOrder.Name = "DeleteWorkOrder"
        Me.DeleteWorkOrder.Size = New System.Drawing.Size(202, 26)
        Me.DeleteWorkOrder.Text = "Delete work order"
        '
        'gviewMainView
        '
        Me.gviewMainView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.mycolIsMonit, Me.mycolUrgency, Me.mycolStatusSending, Me.mycolStatusCompletion, Me.colPercentCompleted, Me.colWorkOrderNumber, Me.colContractorType, Me.colWorkOrderTitle, Me.colDateDueBeginRescheduled, Me.colDateDueEndRescheduled, Me.mycolRescheduling, Me.colIncharged, Me.mycolTechnicalManager, Me.colComponentNumber, Me.colGeneralDepartment, Me.colItemStamp, Me.colIsDeleted, Me.colIsUrgent, Me.colIsReaded, Me.colIsTechnicalDataEnclosed, Me.colCount, Me.colLanguage, Me.colDateIssue, Me.colDateDueBegin, Me.colDateDueEnd, Me.colDateRange, Me.colStatusNewEdit, Me.colStatusGeneral, Me.colStatusCompletion, Me.colStatusDue, Me.colIsReadedTM, Me.colIsMonit})
        Me.gviewMainView.DetailHeight = 431
        StyleFormatCondition1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        StyleFormatCondition1.Appearance.Options.UseFont = True
        StyleFormatCondition1.ApplyToRow = True
        StyleFormatCondition1.Condition = DevExpress.XtraGrid.FormatConditionEnum.Expression
        StyleFormatCondition1.Expression = "Iif([IsReaded]=True Or [IsReadedTechnicalManager]=True,False  ,True )"
        StyleFormatCondition2.Appearance.ForeColor = System.Drawing.Color.Gray
        StyleFormatCondition2.Appearance.Options.UseForeColor = True
        StyleFormatCondition2.ApplyToRow = True
        StyleFormatCondition2.Column = Me.colStatusGeneral
        StyleFormatCondition2.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition2.Value1 = "Filed"
        StyleFormatCondition3.Appearance.ForeColor = System.Drawing.Color.Red
        StyleFormatCondition3.Appearance.Options.UseForeColor = True
        StyleFormatCondition3.ApplyToRow = True
        StyleFormatCondition3.Column = Me.colStatusGeneral
        StyleFormatCondition3.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition3.Value1 = "Canceled"
        Me.gviewMainView.FormatConditions.AddRange(New DevExpress.XtraGrid.StyleFormatCondition() {StyleFormatCondition1, StyleFormatCondition2, StyleFormatCondition3})
        Me.gviewMainView.GridControl = Me.gridWorkOrders
        Me.gviewMainView.Images = Me.imlIML
        Me.gviewMainView.Name = "gviewMainView"
        Me.gviewMainView.OptionsBehavior.Editable = False
        Me.gviewMainView.OptionsBehavior.ReadOnly = True
        Me.gviewMainView.OptionsFind.AlwaysVisible = True
        Me.gviewMainView.OptionsMenu.EnableColumnMenu = False
        Me.gviewMainView.OptionsPrint.ExpandAllDetails = True
        Me.gviewMainView.OptionsPrint.PrintDetails = True
        Me.gviewMainView.OptionsPrint.PrintPreview = True
        Me.gviewMainView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainView.OptionsView.AnimationType = DevExpress.XtraGrid.Views.Base.GridAnimationType.AnimateFocusedItem
        Me.gviewMainView.OptionsView.EnableAppearanceOddRow = True
        Me.gviewMainView.OptionsView.ShowGroupPanel = False
        Me.gviewMainView.OptionsView.ShowIndicator = False
        '
        'mycolIsMonit
        '
        Me.mycolIsMonit.Caption = " "
        Me.mycolIsMonit.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.mycolIsMonit.FieldName = "mycolIsMonit"
        Me.mycolIsMonit.ImageOptions.ImageIndex = 19
        Me.mycolIsMonit.MaxWidth = 35
        Me.mycolIsMonit.MinWidth = 35
        Me.mycolIsMonit.Name = "mycolIsMonit"
        Me.mycolIsMonit.OptionsColumn.AllowEdit = False
        Me.mycolIsMonit.OptionsColumn.AllowFocus = False
        Me.mycolIsMonit.OptionsColumn.AllowMove = False
        Me.mycolIsMonit.OptionsColumn.AllowShowHide = False
        Me.mycolIsMonit.OptionsColumn.AllowSize = False
        Me.mycolIsMonit.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolIsMonit.OptionsColumn.FixedWidth = True
        Me.mycolIsMonit.OptionsColumn.ReadOnly = True
        Me.mycolIsMonit.OptionsColumn.TabStop = False
        Me.mycolIsMonit.OptionsFilter.AllowAutoFilter = False
        Me.mycolIsMonit.OptionsFilter.AllowFilter = False
        Me.mycolIsMonit.ToolTip = "Is monit sent"
        Me.mycolIsMonit.UnboundDataType = GetType(Object)
        Me.mycolIsMonit.Visible = True
        Me.mycolIsMonit.VisibleIndex = 0
        Me.mycolIsMonit.Width = 35
        '
        'RepositoryItemPictureEditIcon
        '
        Me.RepositoryItemPictureEditIcon.Name = "RepositoryItemPictureEditIcon"
        '
        'mycolUrgency
        '
        Me.mycolUrgency.Caption = " "
        Me.mycolUrgency.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.mycolUrgency.FieldName = "mycolUrgency"
        Me.mycolUrgency.ImageOptions.ImageIndex = 9
        Me.mycolUrgency.MinWidth = 35
        Me.mycolUrgency.Name = "mycolUrgency"
        Me.mycolUrgency.OptionsColumn.AllowEdit = False
        Me.mycolUrgency.OptionsColumn.AllowFocus = False
        Me.mycolUrgency.OptionsColumn.AllowMove = False
        Me.mycolUrgency.OptionsColumn.AllowShowHide = False
        Me.mycolUrgency.OptionsColumn.AllowSize = False
        Me.mycolUrgency.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolUrgency.OptionsColumn.FixedWidth = True
        Me.mycolUrgency.OptionsColumn.ReadOnly = True
        Me.mycolUrgency.OptionsFilter.AllowFilter = False
        Me.mycolUrgency.ToolTip = "Urgency"
        Me.mycolUrgency.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolUrgency.Visible = True
        Me.mycolUrgency.VisibleIndex = 1
        Me.mycolUrgency.Width = 35
        '
        'mycolStatusSending
        '
        Me.mycolStatusSending.Caption = " "
        Me.mycolStatusSending.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.mycolStatusSending.FieldName = "mycolStatusSending"
        Me.mycolStatusSending.ImageOptions.ImageIndex = 7
        Me.mycolStatusSending.MaxWidth = 35
        Me.mycolStatusSending.MinWidth = 35
        Me.mycolStatusSending.Name = "mycolStatusSending"
        Me.mycolStatusSending.OptionsColumn.AllowEdit = False
        Me.mycolStatusSending.OptionsColumn.AllowFocus = False
        Me.mycolStatusSending.OptionsColumn.AllowMove = False
        Me.mycolStatusSending.OptionsColumn.AllowShowHide = False
        Me.mycolStatusSending.OptionsColumn.AllowSize = False
        Me.mycolStatusSending.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolStatusSending.OptionsColumn.FixedWidth = True
        Me.mycolStatusSending.OptionsColumn.ReadOnly = True
        Me.mycolStatusSending.OptionsFilter.AllowFilter = False
        Me.mycolStatusSending.ToolTip = "Sending status"
        Me.mycolStatusSending.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolStatusSending.Visible = True
        Me.mycolStatusSending.VisibleIndex = 2
        Me.mycolStatusSending.Width = 35
        '
        'mycolStatusCompletion
        '
        Me.mycolStatusCompletion.Caption = " "
        Me.mycolStatusCompletion.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.mycolStatusCompletion.FieldName = "mycolStatusCompletion"
        Me.mycolStatusCompletion.ImageOptions.ImageIndex = 6
        Me.mycolStatusCompletion.MinWidth = 35
        Me.mycolStatusCompletion.Name = "mycolStatusCompletion"
        Me.mycolStatusCompletion.OptionsColumn.AllowEdit = False
        Me.mycolStatusCompletion.OptionsColumn.AllowFocus = False
        Me.mycolStatusCompletion.OptionsColumn.AllowMove = False
        Me.mycolStatusCompletion.OptionsColumn.AllowShowHide = False
        Me.mycolStatusCompletion.OptionsColumn.AllowSize = False
        Me.mycolStatusCompletion.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolStatusCompletion.OptionsColumn.FixedWidth = True
        Me.mycolStatusCompletion.OptionsColumn.ReadOnly = True
        Me.mycolStatusCompletion.OptionsFilter.AllowFilter = False
        Me.mycolStatusCompletion.ToolTip = "Completion status"
        Me.mycolStatusCompletion.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolStatusCompletion.Visible = True
        Me.mycolStatusCompletion.VisibleIndex = 3
        Me.mycolStatusCompletion.Width = 35
        '
        'colPercentCompleted
        '
        Me.colPercentCompleted.AppearanceCell.Options.UseTextOptions = True
        Me.colPercentCompleted.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPercentCompleted.AppearanceHeader.Options.UseTextOptions = True
        Me.colPercentCompleted.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPercentCompleted.Caption = "[%]"
        Me.colPercentCompleted.FieldName = "PercentCompleted"
        Me.colPercentCompleted.MaxWidth = 35
        Me.colPercentCompleted.MinWidth = 35
        Me.colPercentCompleted.Name = "colPercentCompleted"
        Me.colPercentCompleted.OptionsColumn.AllowEdit = False
        Me.colPercentCompleted.OptionsColumn.AllowFocus = False
        Me.colPercentCompleted.OptionsColumn.AllowMove = False
        Me.colPercentCompleted.OptionsColumn.AllowShowHide = False
        Me.colPercentCompleted.OptionsColumn.AllowSize = False
        Me.colPercentCompleted.OptionsColumn.ReadOnly = True
        Me.colPercentCompleted.ToolTip = "Percent completed"
        Me.colPercentCompleted.Visible = True
        Me.colPercentCompleted.VisibleIndex = 4
        Me.colPercentCompleted.Width = 35
        '
        'colWorkOrderNumber
        '
        Me.colWorkOrderNumber.Caption = "Number"
        Me.colWorkOrderNumber.ColumnEdit = Me.RepositoryItemHyperLinkEdit
        Me.colWorkOrderNumber.FieldName = "WorkOrderNumber"
        Me.colWorkOrderNumber.MaxWidth = 129
        Me.colWorkOrderNumber.MinWidth = 129
        Me.colWorkOrderNumber.Name = "colWorkOrderNumber"
        Me.colWorkOrderNumber.OptionsColumn.AllowEdit = False
        Me.colWorkOrderNumber.OptionsColumn.AllowFocus = False
        Me.colWorkOrderNumber.OptionsColumn.AllowMove = False
        Me.colWorkOrderNumber.OptionsColumn.AllowShowHide = False
        Me.colWorkOrderNumber.OptionsColumn.AllowSize = False
        Me.colWorkOrderNumber.OptionsColumn.FixedWidth = True
        Me.colWorkOrderNumber.OptionsColumn.ReadOnly = True
        Me.colWorkOrderNumber.Visible = True
        Me.colWorkOrderNumber.VisibleIndex = 5
        Me.colWorkOrderNumber.Width = 129
        '
        'RepositoryItemHyperLinkEdit
        '
        Me.RepositoryItemHyperLinkEdit.AutoHeight = False
        Me.RepositoryItemHyperLinkEdit.Name = "RepositoryItemHyperLinkEdit"
        '
        'colContractorType
        '
        Me.colContractorType.Caption = "Contractor"
        Me.colContractorType.FieldName = "ContractorType"
        Me.colContractorType.MaxWidth = 76
        Me.colContractorType.MinWidth = 76
        Me.colContractorType.Name = "colContractorType"
        Me.colContractorType.OptionsColumn.AllowEdit = False
        Me.colContractorType.OptionsColumn.AllowFocus = False
        Me.colContractorType.OptionsColumn.AllowMove = False
        Me.colContractorType.OptionsColumn.AllowShowHide = False
        Me.colContractorType.OptionsColumn.AllowSize = False
        Me.colContractorType.OptionsColumn.FixedWidth = True
        Me.colContractorType.OptionsColumn.ReadOnly = True
        Me.colContractorType.Visible = True
        Me.colContractorType.VisibleIndex = 7
        Me.colContractorType.Width = 76
        '
        'colWorkOrderTitle
        '
        Me.colWorkOrderTitle.Caption = "Title"
        Me.colWorkOrderTitle.FieldName = "WorkOrderTitle"
        Me.colWorkOrderTitle.MinWidth = 234
        Me.colWorkOrderTitle.Name = "colWorkOrderTitle"
        Me.colWorkOrderTitle.OptionsColumn.AllowEdit = False
        Me.colWorkOrderTitle.OptionsColumn.AllowFocus = False
        Me.colWorkOrderTitle.OptionsColumn.AllowMove = False
        Me.colWorkOrderTitle.OptionsColumn.AllowShowHide = False
        Me.colWorkOrderTitle.OptionsColumn.ReadOnly = True
        Me.colWorkOrderTitle.Visible = True
        Me.colWorkOrderTitle.VisibleIndex = 6
        Me.colWorkOrderTitle.Width = 234
        '
        'colDateDueBeginRescheduled
        '
        Me.colDateDueBeginRescheduled.Caption = "Date begin"
        Me.colDateDueBeginRescheduled.FieldName = "DateDueBeginRescheduled"
        Me.colDateDueBeginRescheduled.MaxWidth = 87
        Me.colDateDueBeginRescheduled.MinWidth = 87
        Me.colDateDueBeginRescheduled.Name = "colDateDueBeginRescheduled"
        Me.colDateDueBeginRescheduled.OptionsColumn.AllowEdit = False
        Me.colDateDueBeginRescheduled.OptionsColumn.AllowFocus = False
        Me.colDateDueBeginRescheduled.OptionsColumn.AllowMove = False
        Me.colDateDueBeginRescheduled.OptionsColumn.AllowShowHide = False
        Me.colDateDueBeginRescheduled.OptionsColumn.AllowSize = False
        Me.colDateDueBeginRescheduled.OptionsColumn.FixedWidth = True
        Me.colDateDueBeginRescheduled.OptionsColumn.ReadOnly = True
        Me.colDateDueBeginRescheduled.Visible = True
        Me.colDateDueBeginRescheduled.VisibleIndex = 8
        Me.colDateDueBeginRescheduled.Width = 87
        '
        'colDateDueEndRescheduled
        '
        Me.colDateDueEndRescheduled.Caption = "Date end"
        Me.colDateDueEndRescheduled.FieldName = "DateDueEndRescheduled"
        Me.colDateDueEndRescheduled.MaxWidth = 87
        Me.colDateDueEndRescheduled.MinWidth = 87
        Me.colDateDueEndRescheduled.Name = "colDateDueEndRescheduled"
        Me.colDateDueEndRescheduled.OptionsColumn.AllowEdit = False
        Me.colDateDueEndRescheduled.OptionsColumn.AllowFocus = False
        Me.colDateDueEndRescheduled.OptionsColumn.AllowMove = False
        Me.colDateDueEndRescheduled.OptionsColumn.AllowShowHide = False
        Me.colDateDueEndRescheduled.OptionsColumn.AllowSize = False
        Me.colDateDueEndRescheduled.OptionsColumn.FixedWidth = True
        Me.colDateDueEndRescheduled.OptionsColumn.ReadOnly = True
        Me.colDateDueEndRescheduled.Visible = True
        Me.colDateDueEndRescheduled.VisibleIndex = 9
        Me.colDateDueEndRescheduled.Width = 87
        '
        'mycolRescheduling
        '
        Me.mycolRescheduling.AppearanceCell.Options.UseTextOptions = True
        Me.mycolRescheduling.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolRescheduling.AppearanceHeader.Options.UseTextOptions = True
        Me.mycolRescheduling.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolRescheduling.Caption = "Rescheduling"
        Me.mycolRescheduling.FieldName = "mycolRescheduling"
        Me.mycolRescheduling.MaxWidth = 87
        Me.mycolRescheduling.MinWidth = 87
        Me.mycolRescheduling.Name = "mycolRescheduling"
        Me.mycolRescheduling.OptionsColumn.AllowEdit = False
        Me.mycolRescheduling.OptionsColumn.AllowFocus = False
        Me.mycolRescheduling.OptionsColumn.AllowMove = False
        Me.mycolRescheduling.OptionsColumn.AllowShowHide = False
        Me.mycolRescheduling.OptionsColumn.AllowSize = False
        Me.mycolRescheduling.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolRescheduling.OptionsColumn.FixedWidth = True
        Me.mycolRescheduling.OptionsColumn.ReadOnly = True
        Me.mycolRescheduling.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.mycolRescheduling.Visible = True
        Me.mycolRescheduling.VisibleIndex = 10
        Me.mycolRescheduling.Width = 87
        '
        'colIncharged
        '
        Me.colIncharged.Caption = "Incharged"
        Me.colIncharged.FieldName = "Incharged"
        Me.colIncharged.MaxWidth = 105
        Me.colIncharged.MinWidth = 105
        Me.colIncharged.Name = "colIncharged"
        Me.colIncharged.OptionsColumn.AllowEdit = False
        Me.colIncharged.OptionsColumn.AllowFocus = False
        Me.colIncharged.OptionsColumn.AllowMove = False
        Me.colIncharged.OptionsColumn.AllowSize = False
        Me.colIncharged.OptionsColumn.FixedWidth = True
        Me.colIncharged.OptionsColumn.ReadOnly = True
        Me.colIncharged.Visible = True
        Me.colIncharged.VisibleIndex = 11
        Me.colIncharged.Width = 105
        '
        'mycolTechnicalManager
        '
        Me.mycolTechnicalManager.Caption = "Technical manager"
        Me.mycolTechnicalManager.FieldName = "mycolTechnicalManager"
        Me.mycolTechnicalManager.MaxWidth = 175
        Me.mycolTechnicalManager.MinWidth = 175
        Me.mycolTechnicalManager.Name = "mycolTechnicalManager"
        Me.mycolTechnicalManager.OptionsColumn.AllowEdit = False
        Me.mycolTechnicalManager.OptionsColumn.AllowFocus = False
        Me.mycolTechnicalManager.OptionsColumn.AllowMove = False
        Me.mycolTechnicalManager.OptionsColumn.AllowSize = False
        Me.mycolTechnicalManager.OptionsColumn.FixedWidth = True
        Me.mycolTechnicalManager.OptionsColumn.ReadOnly = True
        Me.mycolTechnicalManager.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.mycolTechnicalManager.Visible = True
        Me.mycolTechnicalManager.VisibleIndex = 12
        Me.mycolTechnicalManager.Width = 175
        '
        'colComponentNumber
        '
        Me.colComponentNumber.Caption = "Component"
        Me.colComponentNumber.FieldName = "ComponentNumber"
        Me.colComponentNumber.MinWidth = 129
        Me.colComponentNumber.Name = "colComponentNumber"
        Me.colComponentNumber.OptionsColumn.AllowEdit = False
        Me.colComponentNumber.OptionsColumn.AllowFocus = False
        Me.colComponentNumber.OptionsColumn.AllowMove = False
        Me.colComponentNumber.OptionsColumn.AllowShowHide = False
        Me.colComponentNumber.OptionsColumn.FixedWidth = True
        Me.colComponentNumber.OptionsColumn.ReadOnly = True
        Me.colComponentNumber.Visible = True
        Me.colComponentNumber.VisibleIndex = 13
        Me.colComponentNumber.Width = 129
        '
        'colGeneralDepartment
        '
        Me.colGeneralDepartment.Caption = "General department"
        Me.colGeneralDepartment.FieldName = "GeneralDepartment"
        Me.colGeneralDepartment.MinWidth = 140
        Me.colGeneralDepartment.Name = "colGeneralDepartment"
        Me.colGeneralDepartment.OptionsColumn.AllowEdit = False
        Me.colGeneralDepartment.OptionsColumn.AllowFocus = False
        Me.colGeneralDepartment.OptionsColumn.AllowMove = False
        Me.colGeneralDepartment.OptionsColumn.AllowShowHide = False
        Me.colGeneralDepartment.OptionsColumn.FixedWidth = True
        Me.colGeneralDepartment.OptionsColumn.ReadOnly = True
        Me.colGeneralDepartment.Visible = True
        Me.colGeneralDepartment.VisibleIndex = 14
        Me.colGeneralDepartment.Width = 140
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
        'colIsUrgent
        '
        Me.colIsUrgent.FieldName = "IsUrgent"
        Me.colIsUrgent.MinWidth = 24
        Me.colIsUrgent.Name = "colIsUrgent"
        Me.colIsUrgent.Width = 87
        '
        'colIsTechnicalDataEnclosed
        '
        Me.colIsTechnicalDataEnclosed.FieldName = "IsTechnicalDataEnclosed"
        Me.colIsTechnicalDataEnclosed.MinWidth = 24
        Me.colIsTechnicalDataEnclosed.Name = "colIsTechnicalDataEnclosed"
        Me.colIsTechnicalDataEnclosed.Width = 87
        '
        'colCount
        '
        Me.colCount.FieldName = "Count"
        Me.colCount.MinWidth = 24
        Me.colCount.Name = "colCount"
        Me.colCount.Width = 87
        '
        'colLanguage
        '
        Me.colLanguage.FieldName = "Language"
        Me.colLanguage.MinWidth = 24
        Me.colLanguage.Name = "colLanguage"
        Me.colLanguage.Width = 87
        '
        'colDateIssue
        '
        Me.colDateIssue.FieldName = "DateIssue"
        Me.colDateIssue.MinWidth = 24
        Me.colDateIssue.Name = "colDateIssue"
        Me.colDateIssue.Width = 24
        '
        'colDateDueBegin
        '
        Me.colDateDueBegin.FieldName = "DateDueBegin"
        Me.colDateDueBegin.MinWidth = 24
        Me.colDateDueBegin.Name = "colDateDueBegin"
        Me.colDateDueBegin.Width = 24
        '
        'colDateDueEnd
        '
        Me.colDateDueEnd.FieldName = "DateDueEnd"
        Me.colDateDueEnd.MinWidth = 24
        Me.colDateDueEnd.Name = "colDateDueEnd"
        Me.colDateDueEnd.Width = 24
        '
        'colDateRange
        '
        Me.colDateRange.FieldName = "DateRange"
        Me.colDateRange.MinWidth = 24
        Me.colDateRange.Name = "colDateRange"
        Me.colDateRange.Width = 24
        '
        'colStatusNewEdit
        '
        Me.colStatusNewEdit.FieldName = "StatusNewEdit"
        Me.colStatusNewEdit.MinWidth = 24
        Me.colStatusNewEdit.Name = "colStatusNewEdit"
        Me.colStatusNewEdit.Width = 24
        '
        'colStatusCompletion
        '
        Me.colStatusCompletion.FieldName = "StatusCompletion"
        Me.colStatusCompletion.MinWidth = 24
        Me.colStatusCompletion.Name = "colStatusCompletion"
        Me.colStatusCompletion.Width = 24
        '
        'colStatusDue
        '
        Me.colStatusDue.FieldName = "StatusDue"
        Me.colStatusDue.MinWidth = 24
        Me.colStatusDue.Name = "colStatusDue"
        Me.colStatusDue.Width = 24
        '
        'colIsMonit
        '
        Me.colIsMonit.Caption = "Is Monit"
        Me.colIsMonit.FieldName = "IsMonit"
        Me.colIsMonit.MinWidth = 25
        Me.colIsMonit.Name = "colIsMonit"
        Me.colIsMonit.Width = 94
        '
        'printsysWorkOrders
        '
        Me.printsysWorkOrders.Links.AddRange(New Object() {Me.PrintableComponentLinkWorkOrders})
        '
        'PrintableComponentLinkWorkOrders
        '
        Me.PrintableComponentLinkWorkOrders.Component = Me.gridWorkOrders
        Me.PrintableComponentLinkWorkOrders.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkWorkOrders.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkWorkOrders.ImageCollection.InsertImage(My.Resources.Resources.VOYAGER_90x18, "VOYAGER_90x18", GetType(My.Resources.Resources), 0)
        Me.PrintableComponentLinkWorkOrders.ImageCollection.Images.SetKeyName(0, "VOYAGER_90x18")
        Me.PrintableComponentLinkWorkOrders.Landscape = True
        Me.PrintableComponentLinkWorkOrders.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.PrintableComponentLinkWorkOrders.PrintingSystemBase = Me.printsysWorkOrders
        Me.PrintableComponentLinkWorkOrders.RtfReportHeader = resources.GetString("PrintableComponentLinkWorkOrders.RtfReportHeader")
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 297.2!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 41.62!)})
        Me.tabpanBase.Controls.Add(Me.TablePanel1)
        Me.tabpanBase.Controls.Add(Me.gboxX)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(1302, 787)
        Me.tabpanBase.TabIndex = 1
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.gboxFilter)
        Me.TablePanel1.Controls.Add(Me.gboxButtons)
        Me.TablePanel1.Location = New System.Drawing.Point(0, 0)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 0)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 130.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 447.1996!)})
        Me.TablePanel1.Size = New System.Drawing.Size(297, 787)
        Me.TablePanel1.TabIndex = 5
        '
        'gboxX
        '
        Me.gboxX.CaptionImageOptions.Image = My.Resources.Resources.WOrders_16
        Me.tabpanBase.SetColumn(Me.gboxX, 1)
        Me.gboxX.Controls.Add(Me.gridWorkOrders)
        ButtonImageOptions13.Image = My.Resources.Resources.Help_16_1
        ButtonImageOptions14.Image = My.Resources.Resources.Printer_16_1
        Me.gboxX.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions13, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions14, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", 1, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxX.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxX.Location = New System.Drawing.Point(300, 3)
        Me.gboxX.Name = "gboxX"
        Me.tabpanBase.SetRow(Me.gboxX, 0)
        Me.gboxX.Size = New System.Drawing.Size(999, 781)
        Me.gboxX.TabIndex = 4
        Me.gboxX.Text = "Work orders"
        '
        'frmWorkOrdersManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1302, 787)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmWorkOrdersManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(1194, 789)
        Me.Name = "frmWorkOrdersManager"
        Me.Text = "Work orders manager"
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxButtons, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxButtons.ResumeLayout(False)
        CType(Me.gboxFilter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxFilter.ResumeLayout(False)
        CType(Me.chkSaveAsDefault.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAll.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIncharged.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCanceled.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFiled.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPriority.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProject.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        CType(Me.cmbchkSelectedGroups.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbtgroupGroups.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.cmbGeneralDepartment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCompanyDepartment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.cmbchkSelectedYears.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbtgroupYears.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridWorkOrders, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuWorkOrders.ResumeLayout(False)
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsWOWorkOrderHeaderBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.printsysWorkOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkWorkOrders.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxX.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents gridWorkOrders As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemPictureEditIcon As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents popmnuWorkOrders As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewWorkOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditWorkOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteWorkOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClsWOWorkOrderHeaderBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsDeleted As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsUrgent As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsReaded As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsTechnicalDataEnclosed As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLanguage As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWorkOrderNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWorkOrderTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGeneralDepartment As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComponentNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colContractorType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateIssue As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateDueBegin As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateDueEnd As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateDueBeginRescheduled As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateDueEndRescheduled As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateRange As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStatusNewEdit As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStatusGeneral As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStatusCompletion As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStatusDue As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIncharged As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPercentCompleted As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gboxButtons As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gboxFilter As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtSearchAllCriteria As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmbchkSelectedGroups As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cbtView As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbCompanyDepartment As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbGeneralDepartment As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbPriority As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbIncharged As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbchkSelectedYears As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents mycolUrgency As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolStatusCompletion As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolRescheduling As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents printsysWorkOrders As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLinkWorkOrders As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents mycolStatusSending As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsReadedTM As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolTechnicalManager As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemHyperLinkEdit As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents gboxX As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents chkAll As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkCanceled As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkFiled As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSent As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkProject As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSaveAsDefault As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents rbtgroupYears As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents rbtgroupGroups As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents mycolIsMonit As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsMonit As DevExpress.XtraGrid.Columns.GridColumn

End Class
