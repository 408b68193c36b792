<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class dlgRequisitionOrderSplitHistory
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
        Dim StyleFormatCondition2 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim StyleFormatCondition3 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgRequisitionOrderSplitHistory))
        Me.gridRequisitionOrderItemHistory = New DevExpress.XtraGrid.GridControl()
        Me.ClsROSplitHistoryItemBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.gviewMainViewRequisitionOrderItems = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colSplitFrom = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSplitTo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.cbtPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.printsysROItemsHistory = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLinkROItemHistory = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        CType(Me.gridRequisitionOrderItemHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsROSplitHistoryItemBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gviewMainViewRequisitionOrderItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printsysROItemsHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkROItemHistory.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gridRequisitionOrderItemHistory
        '
        Me.gridRequisitionOrderItemHistory.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tabpanBase.SetColumn(Me.gridRequisitionOrderItemHistory, 0)
        Me.gridRequisitionOrderItemHistory.DataSource = Me.ClsROSplitHistoryItemBindingSource
        Me.gridRequisitionOrderItemHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridRequisitionOrderItemHistory.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridRequisitionOrderItemHistory.Location = New System.Drawing.Point(4, 4)
        Me.gridRequisitionOrderItemHistory.MainView = Me.gviewMainViewRequisitionOrderItems
        Me.gridRequisitionOrderItemHistory.Margin = New System.Windows.Forms.Padding(4)
        Me.gridRequisitionOrderItemHistory.Name = "gridRequisitionOrderItemHistory"
        Me.gridRequisitionOrderItemHistory.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEdit2})
        Me.tabpanBase.SetRow(Me.gridRequisitionOrderItemHistory, 0)
        Me.gridRequisitionOrderItemHistory.Size = New System.Drawing.Size(453, 312)
        Me.gridRequisitionOrderItemHistory.TabIndex = 3
        Me.gridRequisitionOrderItemHistory.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainViewRequisitionOrderItems})
        '
        'ClsROSplitHistoryItemBindingSource
        '
        Me.ClsROSplitHistoryItemBindingSource.DataSource = GetType(IXNOVO.clsROSplitHistoryItem)
        '
        'gviewMainViewRequisitionOrderItems
        '
        Me.gviewMainViewRequisitionOrderItems.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.gviewMainViewRequisitionOrderItems.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.gviewMainViewRequisitionOrderItems.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colSplitFrom, Me.colSplitTo})
        Me.gviewMainViewRequisitionOrderItems.DetailHeight = 431
        StyleFormatCondition2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        StyleFormatCondition2.Appearance.Options.UseFont = True
        StyleFormatCondition2.ApplyToRow = True
        StyleFormatCondition2.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition2.Value1 = True
        StyleFormatCondition3.Appearance.ForeColor = System.Drawing.Color.Red
        StyleFormatCondition3.Appearance.Options.UseForeColor = True
        StyleFormatCondition3.ApplyToRow = True
        StyleFormatCondition3.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition3.Value1 = "Canceled"
        Me.gviewMainViewRequisitionOrderItems.FormatConditions.AddRange(New DevExpress.XtraGrid.StyleFormatCondition() {StyleFormatCondition2, StyleFormatCondition3})
        Me.gviewMainViewRequisitionOrderItems.GridControl = Me.gridRequisitionOrderItemHistory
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
        Me.gviewMainViewRequisitionOrderItems.OptionsView.AnimationType = DevExpress.XtraGrid.Views.Base.GridAnimationType.AnimateAllContent
        Me.gviewMainViewRequisitionOrderItems.OptionsView.EnableAppearanceOddRow = True
        Me.gviewMainViewRequisitionOrderItems.OptionsView.RowAutoHeight = True
        Me.gviewMainViewRequisitionOrderItems.OptionsView.ShowGroupPanel = False
        Me.gviewMainViewRequisitionOrderItems.OptionsView.ShowIndicator = False
        '
        'colSplitFrom
        '
        Me.colSplitFrom.Caption = "Split from order number"
        Me.colSplitFrom.FieldName = "SplitFrom"
        Me.colSplitFrom.MinWidth = 146
        Me.colSplitFrom.Name = "colSplitFrom"
        Me.colSplitFrom.Visible = True
        Me.colSplitFrom.VisibleIndex = 0
        Me.colSplitFrom.Width = 582
        '
        'colSplitTo
        '
        Me.colSplitTo.Caption = "Split to order number"
        Me.colSplitTo.FieldName = "SplitTo"
        Me.colSplitTo.MinWidth = 146
        Me.colSplitTo.Name = "colSplitTo"
        Me.colSplitTo.Visible = True
        Me.colSplitTo.VisibleIndex = 1
        Me.colSplitTo.Width = 582
        '
        'RepositoryItemPictureEdit2
        '
        Me.RepositoryItemPictureEdit2.Name = "RepositoryItemPictureEdit2"
        '
        'cbtPrint
        '
        Me.cbtPrint.ImageOptions.Image = My.Resources.Resources.Printer_16_1
        Me.cbtPrint.Location = New System.Drawing.Point(365, 11)
        Me.cbtPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtPrint.Name = "cbtPrint"
        Me.cbtPrint.Size = New System.Drawing.Size(86, 27)
        Me.cbtPrint.TabIndex = 4
        Me.cbtPrint.Text = "Print"
        '
        'printsysROItemsHistory
        '
        Me.printsysROItemsHistory.Links.AddRange(New Object() {Me.PrintableComponentLinkROItemHistory})
        '
        'PrintableComponentLinkROItemHistory
        '
        Me.PrintableComponentLinkROItemHistory.Component = Me.gridRequisitionOrderItemHistory
        Me.PrintableComponentLinkROItemHistory.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkROItemHistory.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkROItemHistory.ImageCollection.InsertImage(My.Resources.Resources.VOYAGER_90x18, "VOYAGER_90x18", GetType(My.Resources.Resources), 0)
        Me.PrintableComponentLinkROItemHistory.ImageCollection.Images.SetKeyName(0, "VOYAGER_90x18")
        Me.PrintableComponentLinkROItemHistory.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.PrintableComponentLinkROItemHistory.PrintingSystemBase = Me.printsysROItemsHistory
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.gridRequisitionOrderItemHistory)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(461, 370)
        Me.tabpanBase.TabIndex = 5
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtPrint)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 320)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 1)
        Me.StackPanel1.Size = New System.Drawing.Size(461, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'dlgRequisitionOrderSplitHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(461, 370)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgRequisitionOrderSplitHistory"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Requisition order split history"
        CType(Me.gridRequisitionOrderItemHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsROSplitHistoryItemBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gviewMainViewRequisitionOrderItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.printsysROItemsHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkROItemHistory.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gridRequisitionOrderItemHistory As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainViewRequisitionOrderItems As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemPictureEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents cbtPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ClsROSplitHistoryItemBindingSource As BindingSource
    Friend WithEvents colSplitFrom As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSplitTo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents printsysROItemsHistory As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLinkROItemHistory As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
End Class
