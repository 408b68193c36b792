Partial Class dlgPrintHeaderFooter
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim OptionsSpelling1 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling2 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgPrintHeaderFooter))
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.rtfHeader = New DevExpress.XtraRichEdit.RichEditControl()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.ClipboardBar1 = New DevExpress.XtraRichEdit.UI.ClipboardBar()
        Me.PasteItem1 = New DevExpress.XtraRichEdit.UI.PasteItem()
        Me.CutItem1 = New DevExpress.XtraRichEdit.UI.CutItem()
        Me.CopyItem1 = New DevExpress.XtraRichEdit.UI.CopyItem()
        Me.PasteSpecialItem1 = New DevExpress.XtraRichEdit.UI.PasteSpecialItem()
        Me.FontBar1 = New DevExpress.XtraRichEdit.UI.FontBar()
        Me.ChangeFontNameItem1 = New DevExpress.XtraRichEdit.UI.ChangeFontNameItem()
        Me.RepositoryItemFontEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemFontEdit()
        Me.ChangeFontSizeItem1 = New DevExpress.XtraRichEdit.UI.ChangeFontSizeItem()
        Me.RepositoryItemRichEditFontSizeEdit1 = New DevExpress.XtraRichEdit.Design.RepositoryItemRichEditFontSizeEdit()
        Me.FontSizeIncreaseItem1 = New DevExpress.XtraRichEdit.UI.FontSizeIncreaseItem()
        Me.FontSizeDecreaseItem1 = New DevExpress.XtraRichEdit.UI.FontSizeDecreaseItem()
        Me.ToggleFontBoldItem1 = New DevExpress.XtraRichEdit.UI.ToggleFontBoldItem()
        Me.ToggleFontItalicItem1 = New DevExpress.XtraRichEdit.UI.ToggleFontItalicItem()
        Me.ToggleFontUnderlineItem1 = New DevExpress.XtraRichEdit.UI.ToggleFontUnderlineItem()
        Me.ToggleFontDoubleUnderlineItem1 = New DevExpress.XtraRichEdit.UI.ToggleFontDoubleUnderlineItem()
        Me.ToggleFontStrikeoutItem1 = New DevExpress.XtraRichEdit.UI.ToggleFontStrikeoutItem()
        Me.ToggleFontDoubleStrikeoutItem1 = New DevExpress.XtraRichEdit.UI.ToggleFontDoubleStrikeoutItem()
        Me.ToggleFontSuperscriptItem1 = New DevExpress.XtraRichEdit.UI.ToggleFontSuperscriptItem()
        Me.ToggleFontSubscriptItem1 = New DevExpress.XtraRichEdit.UI.ToggleFontSubscriptItem()
        Me.ChangeFontColorItem1 = New DevExpress.XtraRichEdit.UI.ChangeFontColorItem()
        Me.ChangeFontBackColorItem1 = New DevExpress.XtraRichEdit.UI.ChangeFontBackColorItem()
        Me.ChangeTextCaseItem1 = New DevExpress.XtraRichEdit.UI.ChangeTextCaseItem()
        Me.MakeTextUpperCaseItem1 = New DevExpress.XtraRichEdit.UI.MakeTextUpperCaseItem()
        Me.MakeTextLowerCaseItem1 = New DevExpress.XtraRichEdit.UI.MakeTextLowerCaseItem()
        Me.ToggleTextCaseItem1 = New DevExpress.XtraRichEdit.UI.ToggleTextCaseItem()
        Me.ClearFormattingItem1 = New DevExpress.XtraRichEdit.UI.ClearFormattingItem()
        Me.ShowFontFormItem1 = New DevExpress.XtraRichEdit.UI.ShowFontFormItem()
        Me.ParagraphBar1 = New DevExpress.XtraRichEdit.UI.ParagraphBar()
        Me.ToggleBulletedListItem1 = New DevExpress.XtraRichEdit.UI.ToggleBulletedListItem()
        Me.ToggleNumberingListItem1 = New DevExpress.XtraRichEdit.UI.ToggleNumberingListItem()
        Me.ToggleMultiLevelListItem1 = New DevExpress.XtraRichEdit.UI.ToggleMultiLevelListItem()
        Me.DecreaseIndentItem1 = New DevExpress.XtraRichEdit.UI.DecreaseIndentItem()
        Me.IncreaseIndentItem1 = New DevExpress.XtraRichEdit.UI.IncreaseIndentItem()
        Me.ToggleParagraphAlignmentLeftItem1 = New DevExpress.XtraRichEdit.UI.ToggleParagraphAlignmentLeftItem()
        Me.ToggleParagraphAlignmentCenterItem1 = New DevExpress.XtraRichEdit.UI.ToggleParagraphAlignmentCenterItem()
        Me.ToggleParagraphAlignmentRightItem1 = New DevExpress.XtraRichEdit.UI.ToggleParagraphAlignmentRightItem()
        Me.ToggleParagraphAlignmentJustifyItem1 = New DevExpress.XtraRichEdit.UI.ToggleParagraphAlignmentJustifyItem()
        Me.ToggleShowWhitespaceItem1 = New DevExpress.XtraRichEdit.UI.ToggleShowWhitespaceItem()
        Me.ChangeParagraphLineSpacingItem1 = New DevExpress.XtraRichEdit.UI.ChangeParagraphLineSpacingItem()
        Me.SetSingleParagraphSpacingItem1 = New DevExpress.XtraRichEdit.UI.SetSingleParagraphSpacingItem()
        Me.SetSesquialteralParagraphSpacingItem1 = New DevExpress.XtraRichEdit.UI.SetSesquialteralParagraphSpacingItem()
        Me.SetDoubleParagraphSpacingItem1 = New DevExpress.XtraRichEdit.UI.SetDoubleParagraphSpacingItem()
        Me.ShowLineSpacingFormItem1 = New DevExpress.XtraRichEdit.UI.ShowLineSpacingFormItem()
        Me.AddSpacingBeforeParagraphItem1 = New DevExpress.XtraRichEdit.UI.AddSpacingBeforeParagraphItem()
        Me.RemoveSpacingBeforeParagraphItem1 = New DevExpress.XtraRichEdit.UI.RemoveSpacingBeforeParagraphItem()
        Me.AddSpacingAfterParagraphItem1 = New DevExpress.XtraRichEdit.UI.AddSpacingAfterParagraphItem()
        Me.RemoveSpacingAfterParagraphItem1 = New DevExpress.XtraRichEdit.UI.RemoveSpacingAfterParagraphItem()
        Me.ChangeParagraphBackColorItem1 = New DevExpress.XtraRichEdit.UI.ChangeParagraphBackColorItem()
        Me.ShowParagraphFormItem1 = New DevExpress.XtraRichEdit.UI.ShowParagraphFormItem()
        Me.StylesBar1 = New DevExpress.XtraRichEdit.UI.StylesBar()
        Me.ChangeStyleItem1 = New DevExpress.XtraRichEdit.UI.ChangeStyleItem()
        Me.RepositoryItemRichEditStyleEdit1 = New DevExpress.XtraRichEdit.Design.RepositoryItemRichEditStyleEdit()
        Me.ShowEditStyleFormItem1 = New DevExpress.XtraRichEdit.UI.ShowEditStyleFormItem()
        Me.EditingBar1 = New DevExpress.XtraRichEdit.UI.EditingBar()
        Me.FindItem1 = New DevExpress.XtraRichEdit.UI.FindItem()
        Me.ReplaceItem1 = New DevExpress.XtraRichEdit.UI.ReplaceItem()
        Me.TableStylesBar1 = New DevExpress.XtraRichEdit.UI.TableStylesBar()
        Me.ChangeTableCellsShadingItem1 = New DevExpress.XtraRichEdit.UI.ChangeTableCellsShadingItem()
        Me.ChangeTableBordersItem1 = New DevExpress.XtraRichEdit.UI.ChangeTableBordersItem()
        Me.ToggleTableCellsBottomBorderItem1 = New DevExpress.XtraRichEdit.UI.ToggleTableCellsBottomBorderItem()
        Me.ToggleTableCellsTopBorderItem1 = New DevExpress.XtraRichEdit.UI.ToggleTableCellsTopBorderItem()
        Me.ToggleTableCellsLeftBorderItem1 = New DevExpress.XtraRichEdit.UI.ToggleTableCellsLeftBorderItem()
        Me.ToggleTableCellsRightBorderItem1 = New DevExpress.XtraRichEdit.UI.ToggleTableCellsRightBorderItem()
        Me.ResetTableCellsAllBordersItem1 = New DevExpress.XtraRichEdit.UI.ResetTableCellsAllBordersItem()
        Me.ToggleTableCellsAllBordersItem1 = New DevExpress.XtraRichEdit.UI.ToggleTableCellsAllBordersItem()
        Me.ToggleTableCellsOutsideBorderItem1 = New DevExpress.XtraRichEdit.UI.ToggleTableCellsOutsideBorderItem()
        Me.ToggleTableCellsInsideBorderItem1 = New DevExpress.XtraRichEdit.UI.ToggleTableCellsInsideBorderItem()
        Me.ToggleTableCellsInsideHorizontalBorderItem1 = New DevExpress.XtraRichEdit.UI.ToggleTableCellsInsideHorizontalBorderItem()
        Me.ToggleTableCellsInsideVerticalBorderItem1 = New DevExpress.XtraRichEdit.UI.ToggleTableCellsInsideVerticalBorderItem()
        Me.ToggleShowTableGridLinesItem1 = New DevExpress.XtraRichEdit.UI.ToggleShowTableGridLinesItem()
        Me.TableDrawBordersBar1 = New DevExpress.XtraRichEdit.UI.TableDrawBordersBar()
        Me.ChangeTableBorderLineStyleItem1 = New DevExpress.XtraRichEdit.UI.ChangeTableBorderLineStyleItem()
        Me.RepositoryItemBorderLineStyle1 = New DevExpress.XtraRichEdit.Forms.Design.RepositoryItemBorderLineStyle()
        Me.ChangeTableBorderLineWeightItem1 = New DevExpress.XtraRichEdit.UI.ChangeTableBorderLineWeightItem()
        Me.RepositoryItemBorderLineWeight1 = New DevExpress.XtraRichEdit.Forms.Design.RepositoryItemBorderLineWeight()
        Me.ChangeTableBorderColorItem1 = New DevExpress.XtraRichEdit.UI.ChangeTableBorderColorItem()
        Me.TableTableBar1 = New DevExpress.XtraRichEdit.UI.TableTableBar()
        Me.SelectTableElementsItem1 = New DevExpress.XtraRichEdit.UI.SelectTableElementsItem()
        Me.SelectTableCellItem1 = New DevExpress.XtraRichEdit.UI.SelectTableCellItem()
        Me.SelectTableColumnItem1 = New DevExpress.XtraRichEdit.UI.SelectTableColumnItem()
        Me.SelectTableRowItem1 = New DevExpress.XtraRichEdit.UI.SelectTableRowItem()
        Me.SelectTableItem1 = New DevExpress.XtraRichEdit.UI.SelectTableItem()
        Me.ShowTablePropertiesFormItem1 = New DevExpress.XtraRichEdit.UI.ShowTablePropertiesFormItem()
        Me.TableRowsAndColumnsBar1 = New DevExpress.XtraRichEdit.UI.TableRowsAndColumnsBar()
        Me.DeleteTableElementsItem1 = New DevExpress.XtraRichEdit.UI.DeleteTableElementsItem()
        Me.ShowDeleteTableCellsFormItem1 = New DevExpress.XtraRichEdit.UI.ShowDeleteTableCellsFormItem()
        Me.DeleteTableColumnsItem1 = New DevExpress.XtraRichEdit.UI.DeleteTableColumnsItem()
        Me.DeleteTableRowsItem1 = New DevExpress.XtraRichEdit.UI.DeleteTableRowsItem()
        Me.DeleteTableItem1 = New DevExpress.XtraRichEdit.UI.DeleteTableItem()
        Me.InsertTableRowAboveItem1 = New DevExpress.XtraRichEdit.UI.InsertTableRowAboveItem()
        Me.InsertTableRowBelowItem1 = New DevExpress.XtraRichEdit.UI.InsertTableRowBelowItem()
        Me.InsertTableColumnToLeftItem1 = New DevExpress.XtraRichEdit.UI.InsertTableColumnToLeftItem()
        Me.InsertTableColumnToRightItem1 = New DevExpress.XtraRichEdit.UI.InsertTableColumnToRightItem()
        Me.ShowInsertTableCellsFormItem1 = New DevExpress.XtraRichEdit.UI.ShowInsertTableCellsFormItem()
        Me.TableMergeBar1 = New DevExpress.XtraRichEdit.UI.TableMergeBar()
        Me.MergeTableCellsItem1 = New DevExpress.XtraRichEdit.UI.MergeTableCellsItem()
        Me.ShowSplitTableCellsForm1 = New DevExpress.XtraRichEdit.UI.ShowSplitTableCellsForm()
        Me.SplitTableItem1 = New DevExpress.XtraRichEdit.UI.SplitTableItem()
        Me.TableCellSizeBar1 = New DevExpress.XtraRichEdit.UI.TableCellSizeBar()
        Me.ToggleTableAutoFitItem1 = New DevExpress.XtraRichEdit.UI.ToggleTableAutoFitItem()
        Me.ToggleTableAutoFitContentsItem1 = New DevExpress.XtraRichEdit.UI.ToggleTableAutoFitContentsItem()
        Me.ToggleTableAutoFitWindowItem1 = New DevExpress.XtraRichEdit.UI.ToggleTableAutoFitWindowItem()
        Me.ToggleTableFixedColumnWidthItem1 = New DevExpress.XtraRichEdit.UI.ToggleTableFixedColumnWidthItem()
        Me.TableAlignmentBar1 = New DevExpress.XtraRichEdit.UI.TableAlignmentBar()
        Me.ToggleTableCellsTopLeftAlignmentItem1 = New DevExpress.XtraRichEdit.UI.ToggleTableCellsTopLeftAlignmentItem()
        Me.ToggleTableCellsMiddleLeftAlignmentItem1 = New DevExpress.XtraRichEdit.UI.ToggleTableCellsMiddleLeftAlignmentItem()
        Me.ToggleTableCellsBottomLeftAlignmentItem1 = New DevExpress.XtraRichEdit.UI.ToggleTableCellsBottomLeftAlignmentItem()
        Me.ToggleTableCellsTopCenterAlignmentItem1 = New DevExpress.XtraRichEdit.UI.ToggleTableCellsTopCenterAlignmentItem()
        Me.ToggleTableCellsMiddleCenterAlignmentItem1 = New DevExpress.XtraRichEdit.UI.ToggleTableCellsMiddleCenterAlignmentItem()
        Me.ToggleTableCellsBottomCenterAlignmentItem1 = New DevExpress.XtraRichEdit.UI.ToggleTableCellsBottomCenterAlignmentItem()
        Me.ToggleTableCellsTopRightAlignmentItem1 = New DevExpress.XtraRichEdit.UI.ToggleTableCellsTopRightAlignmentItem()
        Me.ToggleTableCellsMiddleRightAlignmentItem1 = New DevExpress.XtraRichEdit.UI.ToggleTableCellsMiddleRightAlignmentItem()
        Me.ToggleTableCellsBottomRightAlignmentItem1 = New DevExpress.XtraRichEdit.UI.ToggleTableCellsBottomRightAlignmentItem()
        Me.ShowTableOptionsFormItem1 = New DevExpress.XtraRichEdit.UI.ShowTableOptionsFormItem()
        Me.TablesBar1 = New DevExpress.XtraRichEdit.UI.TablesBar()
        Me.InsertTableItem1 = New DevExpress.XtraRichEdit.UI.InsertTableItem()
        Me.IllustrationsBar1 = New DevExpress.XtraRichEdit.UI.IllustrationsBar()
        Me.InsertPictureItem1 = New DevExpress.XtraRichEdit.UI.InsertPictureItem()
        Me.InsertFloatingPictureItem1 = New DevExpress.XtraRichEdit.UI.InsertFloatingPictureItem()
        Me.SymbolsBar1 = New DevExpress.XtraRichEdit.UI.SymbolsBar()
        Me.InsertSymbolItem1 = New DevExpress.XtraRichEdit.UI.InsertSymbolItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.InsertPageBreakItem1 = New DevExpress.XtraRichEdit.UI.InsertPageBreakItem()
        Me.InsertBookmarkItem1 = New DevExpress.XtraRichEdit.UI.InsertBookmarkItem()
        Me.InsertHyperlinkItem1 = New DevExpress.XtraRichEdit.UI.InsertHyperlinkItem()
        Me.EditPageHeaderItem1 = New DevExpress.XtraRichEdit.UI.EditPageHeaderItem()
        Me.EditPageFooterItem1 = New DevExpress.XtraRichEdit.UI.EditPageFooterItem()
        Me.InsertPageNumberItem1 = New DevExpress.XtraRichEdit.UI.InsertPageNumberItem()
        Me.InsertPageCountItem1 = New DevExpress.XtraRichEdit.UI.InsertPageCountItem()
        Me.InsertTextBoxItem1 = New DevExpress.XtraRichEdit.UI.InsertTextBoxItem()
        Me.SpellCheckerPOL = New DevExpress.XtraSpellChecker.SpellChecker(Me.components)
        Me.rtfFooter = New DevExpress.XtraRichEdit.RichEditControl()
        Me.gboxHeader = New DevExpress.XtraEditors.GroupControl()
        Me.gboxFooter = New DevExpress.XtraEditors.GroupControl()
        Me.RichEditBarControllerHF = New DevExpress.XtraRichEdit.UI.RichEditBarController(Me.components)
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemFontEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRichEditFontSizeEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRichEditStyleEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemBorderLineStyle1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemBorderLineWeight1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxHeader.SuspendLayout()
        CType(Me.gboxFooter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxFooter.SuspendLayout()
        CType(Me.RichEditBarControllerHF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(926, 11)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Print"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(1018, 11)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'rtfHeader
        '
        Me.rtfHeader.ActiveViewType = DevExpress.XtraRichEdit.RichEditViewType.Draft
        Me.rtfHeader.Appearance.Text.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rtfHeader.Appearance.Text.Options.UseFont = True
        Me.rtfHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfHeader.LayoutUnit = DevExpress.XtraRichEdit.DocumentLayoutUnit.Pixel
        Me.rtfHeader.Location = New System.Drawing.Point(2, 28)
        Me.rtfHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rtfHeader.MenuManager = Me.BarManager1
        Me.rtfHeader.Name = "rtfHeader"
        Me.rtfHeader.Options.AutoCorrect.UseSpellCheckerSuggestions = True
        Me.rtfHeader.Size = New System.Drawing.Size(1101, 221)
        Me.rtfHeader.SpellChecker = Me.SpellCheckerPOL
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.rtfHeader, OptionsSpelling1)
        Me.rtfHeader.TabIndex = 0
        Me.rtfHeader.Unit = DevExpress.Office.DocumentUnit.Centimeter
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.ClipboardBar1, Me.FontBar1, Me.ParagraphBar1, Me.StylesBar1, Me.EditingBar1, Me.TableStylesBar1, Me.TableDrawBordersBar1, Me.TableTableBar1, Me.TableRowsAndColumnsBar1, Me.TableMergeBar1, Me.TableCellSizeBar1, Me.TableAlignmentBar1, Me.TablesBar1, Me.IllustrationsBar1, Me.SymbolsBar1})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.InsertPageBreakItem1, Me.InsertTableItem1, Me.InsertPictureItem1, Me.InsertFloatingPictureItem1, Me.InsertBookmarkItem1, Me.InsertHyperlinkItem1, Me.EditPageHeaderItem1, Me.EditPageFooterItem1, Me.InsertPageNumberItem1, Me.InsertPageCountItem1, Me.InsertTextBoxItem1, Me.InsertSymbolItem1, Me.PasteItem1, Me.CutItem1, Me.CopyItem1, Me.PasteSpecialItem1, Me.ChangeFontNameItem1, Me.ChangeFontSizeItem1, Me.FontSizeIncreaseItem1, Me.FontSizeDecreaseItem1, Me.ToggleFontBoldItem1, Me.ToggleFontItalicItem1, Me.ToggleFontUnderlineItem1, Me.ToggleFontDoubleUnderlineItem1, Me.ToggleFontStrikeoutItem1, Me.ToggleFontDoubleStrikeoutItem1, Me.ToggleFontSuperscriptItem1, Me.ToggleFontSubscriptItem1, Me.ChangeFontColorItem1, Me.ChangeFontBackColorItem1, Me.ChangeTextCaseItem1, Me.MakeTextUpperCaseItem1, Me.MakeTextLowerCaseItem1, Me.ToggleTextCaseItem1, Me.ClearFormattingItem1, Me.ShowFontFormItem1, Me.ToggleBulletedListItem1, Me.ToggleNumberingListItem1, Me.ToggleMultiLevelListItem1, Me.DecreaseIndentItem1, Me.IncreaseIndentItem1, Me.ToggleParagraphAlignmentLeftItem1, Me.ToggleParagraphAlignmentCenterItem1, Me.ToggleParagraphAlignmentRightItem1, Me.ToggleParagraphAlignmentJustifyItem1, Me.ToggleShowWhitespaceItem1, Me.ChangeParagraphLineSpacingItem1, Me.SetSingleParagraphSpacingItem1, Me.SetSesquialteralParagraphSpacingItem1, Me.SetDoubleParagraphSpacingItem1, Me.ShowLineSpacingFormItem1, Me.AddSpacingBeforeParagraphItem1, Me.RemoveSpacingBeforeParagraphItem1, Me.AddSpacingAfterParagraphItem1, Me.RemoveSpacingAfterParagraphItem1, Me.ChangeParagraphBackColorItem1, Me.ShowParagraphFormItem1, Me.ChangeStyleItem1, Me.ShowEditStyleFormItem1, Me.FindItem1, Me.ReplaceItem1, Me.ChangeTableCellsShadingItem1, Me.ChangeTableBordersItem1, Me.ToggleTableCellsBottomBorderItem1, Me.ToggleTableCellsTopBorderItem1, Me.ToggleTableCellsLeftBorderItem1, Me.ToggleTableCellsRightBorderItem1, Me.ResetTableCellsAllBordersItem1, Me.ToggleTableCellsAllBordersItem1, Me.ToggleTableCellsOutsideBorderItem1, Me.ToggleTableCellsInsideBorderItem1, Me.ToggleTableCellsInsideHorizontalBorderItem1, Me.ToggleTableCellsInsideVerticalBorderItem1, Me.ToggleShowTableGridLinesItem1, Me.ChangeTableBorderLineStyleItem1, Me.ChangeTableBorderLineWeightItem1, Me.ChangeTableBorderColorItem1, Me.SelectTableElementsItem1, Me.SelectTableCellItem1, Me.SelectTableColumnItem1, Me.SelectTableRowItem1, Me.SelectTableItem1, Me.ShowTablePropertiesFormItem1, Me.DeleteTableElementsItem1, Me.ShowDeleteTableCellsFormItem1, Me.DeleteTableColumnsItem1, Me.DeleteTableRowsItem1, Me.DeleteTableItem1, Me.InsertTableRowAboveItem1, Me.InsertTableRowBelowItem1, Me.InsertTableColumnToLeftItem1, Me.InsertTableColumnToRightItem1, Me.ShowInsertTableCellsFormItem1, Me.MergeTableCellsItem1, Me.ShowSplitTableCellsForm1, Me.SplitTableItem1, Me.ToggleTableAutoFitItem1, Me.ToggleTableAutoFitContentsItem1, Me.ToggleTableAutoFitWindowItem1, Me.ToggleTableFixedColumnWidthItem1, Me.ToggleTableCellsTopLeftAlignmentItem1, Me.ToggleTableCellsMiddleLeftAlignmentItem1, Me.ToggleTableCellsBottomLeftAlignmentItem1, Me.ToggleTableCellsTopCenterAlignmentItem1, Me.ToggleTableCellsMiddleCenterAlignmentItem1, Me.ToggleTableCellsBottomCenterAlignmentItem1, Me.ToggleTableCellsTopRightAlignmentItem1, Me.ToggleTableCellsMiddleRightAlignmentItem1, Me.ToggleTableCellsBottomRightAlignmentItem1, Me.ShowTableOptionsFormItem1})
        Me.BarManager1.MaxItemId = 110
        Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemFontEdit1, Me.RepositoryItemRichEditFontSizeEdit1, Me.RepositoryItemRichEditStyleEdit1, Me.RepositoryItemBorderLineStyle1, Me.RepositoryItemBorderLineWeight1})
        '
        'ClipboardBar1
        '
        Me.ClipboardBar1.Control = Me.rtfHeader
        Me.ClipboardBar1.DockCol = 0
        Me.ClipboardBar1.DockRow = 0
        Me.ClipboardBar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.ClipboardBar1.FloatLocation = New System.Drawing.Point(22, 192)
        Me.ClipboardBar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.PasteItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.CutItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.CopyItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PasteSpecialItem1)})
        '
        'PasteItem1
        '
        Me.PasteItem1.Id = 12
        Me.PasteItem1.Name = "PasteItem1"
        '
        'CutItem1
        '
        Me.CutItem1.Id = 13
        Me.CutItem1.Name = "CutItem1"
        '
        'CopyItem1
        '
        Me.CopyItem1.Id = 14
        Me.CopyItem1.Name = "CopyItem1"
        '
        'PasteSpecialItem1
        '
        Me.PasteSpecialItem1.Id = 15
        Me.PasteSpecialItem1.Name = "PasteSpecialItem1"
        '
        'FontBar1
        '
        Me.FontBar1.Control = Me.rtfHeader
        Me.FontBar1.DockCol = 1
        Me.FontBar1.DockRow = 0
        Me.FontBar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.FontBar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeFontNameItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeFontSizeItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.FontSizeIncreaseItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.FontSizeDecreaseItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleFontBoldItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleFontItalicItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleFontUnderlineItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleFontDoubleUnderlineItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleFontStrikeoutItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleFontDoubleStrikeoutItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleFontSuperscriptItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleFontSubscriptItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeFontColorItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeFontBackColorItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeTextCaseItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ClearFormattingItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ShowFontFormItem1)})
        '
        'ChangeFontNameItem1
        '
        Me.ChangeFontNameItem1.Edit = Me.RepositoryItemFontEdit1
        Me.ChangeFontNameItem1.Id = 16
        Me.ChangeFontNameItem1.Name = "ChangeFontNameItem1"
        '
        'RepositoryItemFontEdit1
        '
        Me.RepositoryItemFontEdit1.AutoHeight = False
        Me.RepositoryItemFontEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemFontEdit1.Name = "RepositoryItemFontEdit1"
        '
        'ChangeFontSizeItem1
        '
        Me.ChangeFontSizeItem1.Edit = Me.RepositoryItemRichEditFontSizeEdit1
        Me.ChangeFontSizeItem1.Id = 17
        Me.ChangeFontSizeItem1.Name = "ChangeFontSizeItem1"
        '
        'RepositoryItemRichEditFontSizeEdit1
        '
        Me.RepositoryItemRichEditFontSizeEdit1.AutoHeight = False
        Me.RepositoryItemRichEditFontSizeEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemRichEditFontSizeEdit1.Control = Me.rtfHeader
        Me.RepositoryItemRichEditFontSizeEdit1.Name = "RepositoryItemRichEditFontSizeEdit1"
        '
        'FontSizeIncreaseItem1
        '
        Me.FontSizeIncreaseItem1.Id = 18
        Me.FontSizeIncreaseItem1.Name = "FontSizeIncreaseItem1"
        '
        'FontSizeDecreaseItem1
        '
        Me.FontSizeDecreaseItem1.Id = 19
        Me.FontSizeDecreaseItem1.Name = "FontSizeDecreaseItem1"
        '
        'ToggleFontBoldItem1
        '
        Me.ToggleFontBoldItem1.Id = 20
        Me.ToggleFontBoldItem1.Name = "ToggleFontBoldItem1"
        '
        'ToggleFontItalicItem1
        '
        Me.ToggleFontItalicItem1.Id = 21
        Me.ToggleFontItalicItem1.Name = "ToggleFontItalicItem1"
        '
        'ToggleFontUnderlineItem1
        '
        Me.ToggleFontUnderlineItem1.Id = 22
        Me.ToggleFontUnderlineItem1.Name = "ToggleFontUnderlineItem1"
        '
        'ToggleFontDoubleUnderlineItem1
        '
        Me.ToggleFontDoubleUnderlineItem1.Id = 23
        Me.ToggleFontDoubleUnderlineItem1.Name = "ToggleFontDoubleUnderlineItem1"
        '
        'ToggleFontStrikeoutItem1
        '
        Me.ToggleFontStrikeoutItem1.Id = 24
        Me.ToggleFontStrikeoutItem1.Name = "ToggleFontStrikeoutItem1"
        '
        'ToggleFontDoubleStrikeoutItem1
        '
        Me.ToggleFontDoubleStrikeoutItem1.Id = 25
        Me.ToggleFontDoubleStrikeoutItem1.Name = "ToggleFontDoubleStrikeoutItem1"
        '
        'ToggleFontSuperscriptItem1
        '
        Me.ToggleFontSuperscriptItem1.Id = 26
        Me.ToggleFontSuperscriptItem1.Name = "ToggleFontSuperscriptItem1"
        '
        'ToggleFontSubscriptItem1
        '
        Me.ToggleFontSubscriptItem1.Id = 27
        Me.ToggleFontSubscriptItem1.Name = "ToggleFontSubscriptItem1"
        '
        'ChangeFontColorItem1
        '
        Me.ChangeFontColorItem1.Id = 28
        Me.ChangeFontColorItem1.Name = "ChangeFontColorItem1"
        '
        'ChangeFontBackColorItem1
        '
        Me.ChangeFontBackColorItem1.Id = 29
        Me.ChangeFontBackColorItem1.Name = "ChangeFontBackColorItem1"
        '
        'ChangeTextCaseItem1
        '
        Me.ChangeTextCaseItem1.Id = 30
        Me.ChangeTextCaseItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.MakeTextUpperCaseItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.MakeTextLowerCaseItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTextCaseItem1)})
        Me.ChangeTextCaseItem1.Name = "ChangeTextCaseItem1"
        '
        'MakeTextUpperCaseItem1
        '
        Me.MakeTextUpperCaseItem1.Id = 31
        Me.MakeTextUpperCaseItem1.Name = "MakeTextUpperCaseItem1"
        '
        'MakeTextLowerCaseItem1
        '
        Me.MakeTextLowerCaseItem1.Id = 32
        Me.MakeTextLowerCaseItem1.Name = "MakeTextLowerCaseItem1"
        '
        'ToggleTextCaseItem1
        '
        Me.ToggleTextCaseItem1.Id = 33
        Me.ToggleTextCaseItem1.Name = "ToggleTextCaseItem1"
        '
        'ClearFormattingItem1
        '
        Me.ClearFormattingItem1.Id = 34
        Me.ClearFormattingItem1.Name = "ClearFormattingItem1"
        '
        'ShowFontFormItem1
        '
        Me.ShowFontFormItem1.Id = 35
        Me.ShowFontFormItem1.Name = "ShowFontFormItem1"
        '
        'ParagraphBar1
        '
        Me.ParagraphBar1.Control = Me.rtfHeader
        Me.ParagraphBar1.DockCol = 3
        Me.ParagraphBar1.DockRow = 2
        Me.ParagraphBar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.ParagraphBar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleBulletedListItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleNumberingListItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleMultiLevelListItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.DecreaseIndentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.IncreaseIndentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleParagraphAlignmentLeftItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleParagraphAlignmentCenterItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleParagraphAlignmentRightItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleParagraphAlignmentJustifyItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleShowWhitespaceItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeParagraphLineSpacingItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeParagraphBackColorItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ShowParagraphFormItem1)})
        Me.ParagraphBar1.Offset = 459
        '
        'ToggleBulletedListItem1
        '
        Me.ToggleBulletedListItem1.Id = 36
        Me.ToggleBulletedListItem1.Name = "ToggleBulletedListItem1"
        '
        'ToggleNumberingListItem1
        '
        Me.ToggleNumberingListItem1.Id = 37
        Me.ToggleNumberingListItem1.Name = "ToggleNumberingListItem1"
        '
        'ToggleMultiLevelListItem1
        '
        Me.ToggleMultiLevelListItem1.Id = 38
        Me.ToggleMultiLevelListItem1.Name = "ToggleMultiLevelListItem1"
        '
        'DecreaseIndentItem1
        '
        Me.DecreaseIndentItem1.Id = 39
        Me.DecreaseIndentItem1.Name = "DecreaseIndentItem1"
        '
        'IncreaseIndentItem1
        '
        Me.IncreaseIndentItem1.Id = 40
        Me.IncreaseIndentItem1.Name = "IncreaseIndentItem1"
        '
        'ToggleParagraphAlignmentLeftItem1
        '
        Me.ToggleParagraphAlignmentLeftItem1.Id = 41
        Me.ToggleParagraphAlignmentLeftItem1.Name = "ToggleParagraphAlignmentLeftItem1"
        '
        'ToggleParagraphAlignmentCenterItem1
        '
        Me.ToggleParagraphAlignmentCenterItem1.Id = 42
        Me.ToggleParagraphAlignmentCenterItem1.Name = "ToggleParagraphAlignmentCenterItem1"
        '
        'ToggleParagraphAlignmentRightItem1
        '
        Me.ToggleParagraphAlignmentRightItem1.Id = 43
        Me.ToggleParagraphAlignmentRightItem1.Name = "ToggleParagraphAlignmentRightItem1"
        '
        'ToggleParagraphAlignmentJustifyItem1
        '
        Me.ToggleParagraphAlignmentJustifyItem1.Id = 44
        Me.ToggleParagraphAlignmentJustifyItem1.Name = "ToggleParagraphAlignmentJustifyItem1"
        '
        'ToggleShowWhitespaceItem1
        '
        Me.ToggleShowWhitespaceItem1.Id = 45
        Me.ToggleShowWhitespaceItem1.Name = "ToggleShowWhitespaceItem1"
        '
        'ChangeParagraphLineSpacingItem1
        '
        Me.ChangeParagraphLineSpacingItem1.Id = 46
        Me.ChangeParagraphLineSpacingItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.SetSingleParagraphSpacingItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetSesquialteralParagraphSpacingItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetDoubleParagraphSpacingItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ShowLineSpacingFormItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.AddSpacingBeforeParagraphItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.RemoveSpacingBeforeParagraphItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.AddSpacingAfterParagraphItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.RemoveSpacingAfterParagraphItem1)})
        Me.ChangeParagraphLineSpacingItem1.Name = "ChangeParagraphLineSpacingItem1"
        '
        'SetSingleParagraphSpacingItem1
        '
        Me.SetSingleParagraphSpacingItem1.Id = 47
        Me.SetSingleParagraphSpacingItem1.Name = "SetSingleParagraphSpacingItem1"
        '
        'SetSesquialteralParagraphSpacingItem1
        '
        Me.SetSesquialteralParagraphSpacingItem1.Id = 48
        Me.SetSesquialteralParagraphSpacingItem1.Name = "SetSesquialteralParagraphSpacingItem1"
        '
        'SetDoubleParagraphSpacingItem1
        '
        Me.SetDoubleParagraphSpacingItem1.Id = 49
        Me.SetDoubleParagraphSpacingItem1.Name = "SetDoubleParagraphSpacingItem1"
        '
        'ShowLineSpacingFormItem1
        '
        Me.ShowLineSpacingFormItem1.Id = 50
        Me.ShowLineSpacingFormItem1.Name = "ShowLineSpacingFormItem1"
        '
        'AddSpacingBeforeParagraphItem1
        '
        Me.AddSpacingBeforeParagraphItem1.Id = 51
        Me.AddSpacingBeforeParagraphItem1.Name = "AddSpacingBeforeParagraphItem1"
        '
        'RemoveSpacingBeforeParagraphItem1
        '
        Me.RemoveSpacingBeforeParagraphItem1.Id = 52
        Me.RemoveSpacingBeforeParagraphItem1.Name = "RemoveSpacingBeforeParagraphItem1"
        '
        'AddSpacingAfterParagraphItem1
        '
        Me.AddSpacingAfterParagraphItem1.Id = 53
        Me.AddSpacingAfterParagraphItem1.Name = "AddSpacingAfterParagraphItem1"
        '
        'RemoveSpacingAfterParagraphItem1
        '
        Me.RemoveSpacingAfterParagraphItem1.Id = 54
        Me.RemoveSpacingAfterParagraphItem1.Name = "RemoveSpacingAfterParagraphItem1"
        '
        'ChangeParagraphBackColorItem1
        '
        Me.ChangeParagraphBackColorItem1.Id = 55
        Me.ChangeParagraphBackColorItem1.Name = "ChangeParagraphBackColorItem1"
        '
        'ShowParagraphFormItem1
        '
        Me.ShowParagraphFormItem1.Id = 56
        Me.ShowParagraphFormItem1.Name = "ShowParagraphFormItem1"
        '
        'StylesBar1
        '
        Me.StylesBar1.Control = Me.rtfHeader
        Me.StylesBar1.DockCol = 2
        Me.StylesBar1.DockRow = 0
        Me.StylesBar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.StylesBar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeStyleItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ShowEditStyleFormItem1)})
        '
        'ChangeStyleItem1
        '
        Me.ChangeStyleItem1.Edit = Me.RepositoryItemRichEditStyleEdit1
        Me.ChangeStyleItem1.Id = 57
        Me.ChangeStyleItem1.Name = "ChangeStyleItem1"
        '
        'RepositoryItemRichEditStyleEdit1
        '
        Me.RepositoryItemRichEditStyleEdit1.AutoHeight = False
        Me.RepositoryItemRichEditStyleEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemRichEditStyleEdit1.Control = Me.rtfHeader
        Me.RepositoryItemRichEditStyleEdit1.Name = "RepositoryItemRichEditStyleEdit1"
        '
        'ShowEditStyleFormItem1
        '
        Me.ShowEditStyleFormItem1.Id = 58
        Me.ShowEditStyleFormItem1.Name = "ShowEditStyleFormItem1"
        '
        'EditingBar1
        '
        Me.EditingBar1.Control = Me.rtfHeader
        Me.EditingBar1.DockCol = 3
        Me.EditingBar1.DockRow = 0
        Me.EditingBar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.EditingBar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.FindItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ReplaceItem1)})
        '
        'FindItem1
        '
        Me.FindItem1.Id = 59
        Me.FindItem1.Name = "FindItem1"
        '
        'ReplaceItem1
        '
        Me.ReplaceItem1.Id = 60
        Me.ReplaceItem1.Name = "ReplaceItem1"
        '
        'TableStylesBar1
        '
        Me.TableStylesBar1.Control = Me.rtfHeader
        Me.TableStylesBar1.DockCol = 2
        Me.TableStylesBar1.DockRow = 1
        Me.TableStylesBar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.TableStylesBar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeTableCellsShadingItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeTableBordersItem1)})
        Me.TableStylesBar1.Offset = 187
        '
        'ChangeTableCellsShadingItem1
        '
        Me.ChangeTableCellsShadingItem1.Id = 61
        Me.ChangeTableCellsShadingItem1.Name = "ChangeTableCellsShadingItem1"
        '
        'ChangeTableBordersItem1
        '
        Me.ChangeTableBordersItem1.Id = 62
        Me.ChangeTableBordersItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsBottomBorderItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsTopBorderItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsLeftBorderItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsRightBorderItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ResetTableCellsAllBordersItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsAllBordersItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsOutsideBorderItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsInsideBorderItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsInsideHorizontalBorderItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsInsideVerticalBorderItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleShowTableGridLinesItem1)})
        Me.ChangeTableBordersItem1.Name = "ChangeTableBordersItem1"
        '
        'ToggleTableCellsBottomBorderItem1
        '
        Me.ToggleTableCellsBottomBorderItem1.Id = 63
        Me.ToggleTableCellsBottomBorderItem1.Name = "ToggleTableCellsBottomBorderItem1"
        '
        'ToggleTableCellsTopBorderItem1
        '
        Me.ToggleTableCellsTopBorderItem1.Id = 64
        Me.ToggleTableCellsTopBorderItem1.Name = "ToggleTableCellsTopBorderItem1"
        '
        'ToggleTableCellsLeftBorderItem1
        '
        Me.ToggleTableCellsLeftBorderItem1.Id = 65
        Me.ToggleTableCellsLeftBorderItem1.Name = "ToggleTableCellsLeftBorderItem1"
        '
        'ToggleTableCellsRightBorderItem1
        '
        Me.ToggleTableCellsRightBorderItem1.Id = 66
        Me.ToggleTableCellsRightBorderItem1.Name = "ToggleTableCellsRightBorderItem1"
        '
        'ResetTableCellsAllBordersItem1
        '
        Me.ResetTableCellsAllBordersItem1.Id = 67
        Me.ResetTableCellsAllBordersItem1.Name = "ResetTableCellsAllBordersItem1"
        '
        'ToggleTableCellsAllBordersItem1
        '
        Me.ToggleTableCellsAllBordersItem1.Id = 68
        Me.ToggleTableCellsAllBordersItem1.Name = "ToggleTableCellsAllBordersItem1"
        '
        'ToggleTableCellsOutsideBorderItem1
        '
        Me.ToggleTableCellsOutsideBorderItem1.Id = 69
        Me.ToggleTableCellsOutsideBorderItem1.Name = "ToggleTableCellsOutsideBorderItem1"
        '
        'ToggleTableCellsInsideBorderItem1
        '
        Me.ToggleTableCellsInsideBorderItem1.Id = 70
        Me.ToggleTableCellsInsideBorderItem1.Name = "ToggleTableCellsInsideBorderItem1"
        '
        'ToggleTableCellsInsideHorizontalBorderItem1
        '
        Me.ToggleTableCellsInsideHorizontalBorderItem1.Id = 71
        Me.ToggleTableCellsInsideHorizontalBorderItem1.Name = "ToggleTableCellsInsideHorizontalBorderItem1"
        '
        'ToggleTableCellsInsideVerticalBorderItem1
        '
        Me.ToggleTableCellsInsideVerticalBorderItem1.Id = 72
        Me.ToggleTableCellsInsideVerticalBorderItem1.Name = "ToggleTableCellsInsideVerticalBorderItem1"
        '
        'ToggleShowTableGridLinesItem1
        '
        Me.ToggleShowTableGridLinesItem1.Id = 73
        Me.ToggleShowTableGridLinesItem1.Name = "ToggleShowTableGridLinesItem1"
        '
        'TableDrawBordersBar1
        '
        Me.TableDrawBordersBar1.Control = Me.rtfHeader
        Me.TableDrawBordersBar1.DockCol = 6
        Me.TableDrawBordersBar1.DockRow = 1
        Me.TableDrawBordersBar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.TableDrawBordersBar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeTableBorderLineStyleItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeTableBorderLineWeightItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeTableBorderColorItem1)})
        Me.TableDrawBordersBar1.Offset = 640
        '
        'ChangeTableBorderLineStyleItem1
        '
        Me.ChangeTableBorderLineStyleItem1.Edit = Me.RepositoryItemBorderLineStyle1
        Me.ChangeTableBorderLineStyleItem1.EditWidth = 130
        Me.ChangeTableBorderLineStyleItem1.Id = 74
        Me.ChangeTableBorderLineStyleItem1.Name = "ChangeTableBorderLineStyleItem1"
        '
        'RepositoryItemBorderLineStyle1
        '
        Me.RepositoryItemBorderLineStyle1.AutoHeight = False
        Me.RepositoryItemBorderLineStyle1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemBorderLineStyle1.Control = Me.rtfHeader
        Me.RepositoryItemBorderLineStyle1.Name = "RepositoryItemBorderLineStyle1"
        '
        'ChangeTableBorderLineWeightItem1
        '
        Me.ChangeTableBorderLineWeightItem1.Edit = Me.RepositoryItemBorderLineWeight1
        Me.ChangeTableBorderLineWeightItem1.EditValue = 20
        Me.ChangeTableBorderLineWeightItem1.EditWidth = 130
        Me.ChangeTableBorderLineWeightItem1.Id = 75
        Me.ChangeTableBorderLineWeightItem1.Name = "ChangeTableBorderLineWeightItem1"
        '
        'RepositoryItemBorderLineWeight1
        '
        Me.RepositoryItemBorderLineWeight1.AutoHeight = False
        Me.RepositoryItemBorderLineWeight1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemBorderLineWeight1.Control = Me.rtfHeader
        Me.RepositoryItemBorderLineWeight1.Name = "RepositoryItemBorderLineWeight1"
        '
        'ChangeTableBorderColorItem1
        '
        Me.ChangeTableBorderColorItem1.Id = 76
        Me.ChangeTableBorderColorItem1.Name = "ChangeTableBorderColorItem1"
        '
        'TableTableBar1
        '
        Me.TableTableBar1.Control = Me.rtfHeader
        Me.TableTableBar1.DockCol = 3
        Me.TableTableBar1.DockRow = 1
        Me.TableTableBar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.TableTableBar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.SelectTableElementsItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleShowTableGridLinesItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ShowTablePropertiesFormItem1)})
        Me.TableTableBar1.Offset = 187
        '
        'SelectTableElementsItem1
        '
        Me.SelectTableElementsItem1.Id = 77
        Me.SelectTableElementsItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.SelectTableCellItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SelectTableColumnItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SelectTableRowItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SelectTableItem1)})
        Me.SelectTableElementsItem1.Name = "SelectTableElementsItem1"
        '
        'SelectTableCellItem1
        '
        Me.SelectTableCellItem1.Id = 78
        Me.SelectTableCellItem1.Name = "SelectTableCellItem1"
        '
        'SelectTableColumnItem1
        '
        Me.SelectTableColumnItem1.Id = 79
        Me.SelectTableColumnItem1.Name = "SelectTableColumnItem1"
        '
        'SelectTableRowItem1
        '
        Me.SelectTableRowItem1.Id = 80
        Me.SelectTableRowItem1.Name = "SelectTableRowItem1"
        '
        'SelectTableItem1
        '
        Me.SelectTableItem1.Id = 81
        Me.SelectTableItem1.Name = "SelectTableItem1"
        '
        'ShowTablePropertiesFormItem1
        '
        Me.ShowTablePropertiesFormItem1.Id = 82
        Me.ShowTablePropertiesFormItem1.Name = "ShowTablePropertiesFormItem1"
        '
        'TableRowsAndColumnsBar1
        '
        Me.TableRowsAndColumnsBar1.Control = Me.rtfHeader
        Me.TableRowsAndColumnsBar1.DockCol = 5
        Me.TableRowsAndColumnsBar1.DockRow = 1
        Me.TableRowsAndColumnsBar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.TableRowsAndColumnsBar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.DeleteTableElementsItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.InsertTableRowAboveItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.InsertTableRowBelowItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.InsertTableColumnToLeftItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.InsertTableColumnToRightItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ShowInsertTableCellsFormItem1)})
        '
        'DeleteTableElementsItem1
        '
        Me.DeleteTableElementsItem1.Id = 83
        Me.DeleteTableElementsItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ShowDeleteTableCellsFormItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.DeleteTableColumnsItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.DeleteTableRowsItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.DeleteTableItem1)})
        Me.DeleteTableElementsItem1.Name = "DeleteTableElementsItem1"
        '
        'ShowDeleteTableCellsFormItem1
        '
        Me.ShowDeleteTableCellsFormItem1.Id = 84
        Me.ShowDeleteTableCellsFormItem1.Name = "ShowDeleteTableCellsFormItem1"
        '
        'DeleteTableColumnsItem1
        '
        Me.DeleteTableColumnsItem1.Id = 85
        Me.DeleteTableColumnsItem1.Name = "DeleteTableColumnsItem1"
        '
        'DeleteTableRowsItem1
        '
        Me.DeleteTableRowsItem1.Id = 86
        Me.DeleteTableRowsItem1.Name = "DeleteTableRowsItem1"
        '
        'DeleteTableItem1
        '
        Me.DeleteTableItem1.Id = 87
        Me.DeleteTableItem1.Name = "DeleteTableItem1"
        '
        'InsertTableRowAboveItem1
        '
        Me.InsertTableRowAboveItem1.Id = 88
        Me.InsertTableRowAboveItem1.Name = "InsertTableRowAboveItem1"
        '
        'InsertTableRowBelowItem1
        '
        Me.InsertTableRowBelowItem1.Id = 89
        Me.InsertTableRowBelowItem1.Name = "InsertTableRowBelowItem1"
        '
        'InsertTableColumnToLeftItem1
        '
        Me.InsertTableColumnToLeftItem1.Id = 90
        Me.InsertTableColumnToLeftItem1.Name = "InsertTableColumnToLeftItem1"
        '
        'InsertTableColumnToRightItem1
        '
        Me.InsertTableColumnToRightItem1.Id = 91
        Me.InsertTableColumnToRightItem1.Name = "InsertTableColumnToRightItem1"
        '
        'ShowInsertTableCellsFormItem1
        '
        Me.ShowInsertTableCellsFormItem1.Id = 92
        Me.ShowInsertTableCellsFormItem1.Name = "ShowInsertTableCellsFormItem1"
        '
        'TableMergeBar1
        '
        Me.TableMergeBar1.Control = Me.rtfHeader
        Me.TableMergeBar1.DockCol = 4
        Me.TableMergeBar1.DockRow = 1
        Me.TableMergeBar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.TableMergeBar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.MergeTableCellsItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ShowSplitTableCellsForm1), New DevExpress.XtraBars.LinkPersistInfo(Me.SplitTableItem1)})
        '
        'MergeTableCellsItem1
        '
        Me.MergeTableCellsItem1.Id = 93
        Me.MergeTableCellsItem1.Name = "MergeTableCellsItem1"
        '
        'ShowSplitTableCellsForm1
        '
        Me.ShowSplitTableCellsForm1.Id = 94
        Me.ShowSplitTableCellsForm1.Name = "ShowSplitTableCellsForm1"
        '
        'SplitTableItem1
        '
        Me.SplitTableItem1.Id = 95
        Me.SplitTableItem1.Name = "SplitTableItem1"
        '
        'TableCellSizeBar1
        '
        Me.TableCellSizeBar1.Control = Me.rtfHeader
        Me.TableCellSizeBar1.DockCol = 0
        Me.TableCellSizeBar1.DockRow = 2
        Me.TableCellSizeBar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.TableCellSizeBar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableAutoFitItem1)})
        '
        'ToggleTableAutoFitItem1
        '
        Me.ToggleTableAutoFitItem1.Id = 96
        Me.ToggleTableAutoFitItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableAutoFitContentsItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableAutoFitWindowItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableFixedColumnWidthItem1)})
        Me.ToggleTableAutoFitItem1.Name = "ToggleTableAutoFitItem1"
        '
        'ToggleTableAutoFitContentsItem1
        '
        Me.ToggleTableAutoFitContentsItem1.Id = 97
        Me.ToggleTableAutoFitContentsItem1.Name = "ToggleTableAutoFitContentsItem1"
        '
        'ToggleTableAutoFitWindowItem1
        '
        Me.ToggleTableAutoFitWindowItem1.Id = 98
        Me.ToggleTableAutoFitWindowItem1.Name = "ToggleTableAutoFitWindowItem1"
        '
        'ToggleTableFixedColumnWidthItem1
        '
        Me.ToggleTableFixedColumnWidthItem1.Id = 99
        Me.ToggleTableFixedColumnWidthItem1.Name = "ToggleTableFixedColumnWidthItem1"
        '
        'TableAlignmentBar1
        '
        Me.TableAlignmentBar1.Control = Me.rtfHeader
        Me.TableAlignmentBar1.DockCol = 1
        Me.TableAlignmentBar1.DockRow = 2
        Me.TableAlignmentBar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.TableAlignmentBar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsTopLeftAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsMiddleLeftAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsBottomLeftAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsTopCenterAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsMiddleCenterAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsBottomCenterAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsTopRightAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsMiddleRightAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsBottomRightAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ShowTableOptionsFormItem1)})
        '
        'ToggleTableCellsTopLeftAlignmentItem1
        '
        Me.ToggleTableCellsTopLeftAlignmentItem1.Id = 100
        Me.ToggleTableCellsTopLeftAlignmentItem1.Name = "ToggleTableCellsTopLeftAlignmentItem1"
        '
        'ToggleTableCellsMiddleLeftAlignmentItem1
        '
        Me.ToggleTableCellsMiddleLeftAlignmentItem1.Id = 101
        Me.ToggleTableCellsMiddleLeftAlignmentItem1.Name = "ToggleTableCellsMiddleLeftAlignmentItem1"
        '
        'ToggleTableCellsBottomLeftAlignmentItem1
        '
        Me.ToggleTableCellsBottomLeftAlignmentItem1.Id = 102
        Me.ToggleTableCellsBottomLeftAlignmentItem1.Name = "ToggleTableCellsBottomLeftAlignmentItem1"
        '
        'ToggleTableCellsTopCenterAlignmentItem1
        '
        Me.ToggleTableCellsTopCenterAlignmentItem1.Id = 103
        Me.ToggleTableCellsTopCenterAlignmentItem1.Name = "ToggleTableCellsTopCenterAlignmentItem1"
        '
        'ToggleTableCellsMiddleCenterAlignmentItem1
        '
        Me.ToggleTableCellsMiddleCenterAlignmentItem1.Id = 104
        Me.ToggleTableCellsMiddleCenterAlignmentItem1.Name = "ToggleTableCellsMiddleCenterAlignmentItem1"
        '
        'ToggleTableCellsBottomCenterAlignmentItem1
        '
        Me.ToggleTableCellsBottomCenterAlignmentItem1.Id = 105
        Me.ToggleTableCellsBottomCenterAlignmentItem1.Name = "ToggleTableCellsBottomCenterAlignmentItem1"
        '
        'ToggleTableCellsTopRightAlignmentItem1
        '
        Me.ToggleTableCellsTopRightAlignmentItem1.Id = 106
        Me.ToggleTableCellsTopRightAlignmentItem1.Name = "ToggleTableCellsTopRightAlignmentItem1"
        '
        'ToggleTableCellsMiddleRightAlignmentItem1
        '
        Me.ToggleTableCellsMiddleRightAlignmentItem1.Id = 107
        Me.ToggleTableCellsMiddleRightAlignmentItem1.Name = "ToggleTableCellsMiddleRightAlignmentItem1"
        '
        'ToggleTableCellsBottomRightAlignmentItem1
        '
        Me.ToggleTableCellsBottomRightAlignmentItem1.Id = 108
        Me.ToggleTableCellsBottomRightAlignmentItem1.Name = "ToggleTableCellsBottomRightAlignmentItem1"
        '
        'ShowTableOptionsFormItem1
        '
        Me.ShowTableOptionsFormItem1.Id = 109
        Me.ShowTableOptionsFormItem1.Name = "ShowTableOptionsFormItem1"
        '
        'TablesBar1
        '
        Me.TablesBar1.Control = Me.rtfHeader
        Me.TablesBar1.DockCol = 1
        Me.TablesBar1.DockRow = 1
        Me.TablesBar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.TablesBar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.InsertTableItem1)})
        Me.TablesBar1.Offset = 13
        '
        'InsertTableItem1
        '
        Me.InsertTableItem1.Id = 1
        Me.InsertTableItem1.Name = "InsertTableItem1"
        '
        'IllustrationsBar1
        '
        Me.IllustrationsBar1.Control = Me.rtfHeader
        Me.IllustrationsBar1.DockCol = 0
        Me.IllustrationsBar1.DockRow = 1
        Me.IllustrationsBar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.IllustrationsBar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.InsertPictureItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.InsertFloatingPictureItem1)})
        '
        'InsertPictureItem1
        '
        Me.InsertPictureItem1.Id = 2
        Me.InsertPictureItem1.Name = "InsertPictureItem1"
        '
        'InsertFloatingPictureItem1
        '
        Me.InsertFloatingPictureItem1.Id = 3
        Me.InsertFloatingPictureItem1.Name = "InsertFloatingPictureItem1"
        '
        'SymbolsBar1
        '
        Me.SymbolsBar1.Control = Me.rtfHeader
        Me.SymbolsBar1.DockCol = 2
        Me.SymbolsBar1.DockRow = 2
        Me.SymbolsBar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.SymbolsBar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.InsertSymbolItem1)})
        Me.SymbolsBar1.Offset = 397
        '
        'InsertSymbolItem1
        '
        Me.InsertSymbolItem1.Id = 11
        Me.InsertSymbolItem1.Name = "InsertSymbolItem1"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(4)
        Me.barDockControlTop.Size = New System.Drawing.Size(1113, 92)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 663)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1113, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 92)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 571)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1113, 92)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 571)
        '
        'InsertPageBreakItem1
        '
        Me.InsertPageBreakItem1.Id = 0
        Me.InsertPageBreakItem1.Name = "InsertPageBreakItem1"
        '
        'InsertBookmarkItem1
        '
        Me.InsertBookmarkItem1.Id = 4
        Me.InsertBookmarkItem1.Name = "InsertBookmarkItem1"
        '
        'InsertHyperlinkItem1
        '
        Me.InsertHyperlinkItem1.Id = 5
        Me.InsertHyperlinkItem1.Name = "InsertHyperlinkItem1"
        '
        'EditPageHeaderItem1
        '
        Me.EditPageHeaderItem1.Id = 6
        Me.EditPageHeaderItem1.Name = "EditPageHeaderItem1"
        '
        'EditPageFooterItem1
        '
        Me.EditPageFooterItem1.Id = 7
        Me.EditPageFooterItem1.Name = "EditPageFooterItem1"
        '
        'InsertPageNumberItem1
        '
        Me.InsertPageNumberItem1.Id = 8
        Me.InsertPageNumberItem1.Name = "InsertPageNumberItem1"
        '
        'InsertPageCountItem1
        '
        Me.InsertPageCountItem1.Id = 9
        Me.InsertPageCountItem1.Name = "InsertPageCountItem1"
        '
        'InsertTextBoxItem1
        '
        Me.InsertTextBoxItem1.Id = 10
        Me.InsertTextBoxItem1.Name = "InsertTextBoxItem1"
        '
        'SpellCheckerPOL
        '
        Me.SpellCheckerPOL.Culture = New System.Globalization.CultureInfo("pl-PL")
        Me.SpellCheckerPOL.ParentContainer = Me
        '
        'rtfFooter
        '
        Me.rtfFooter.ActiveViewType = DevExpress.XtraRichEdit.RichEditViewType.Draft
        Me.rtfFooter.Appearance.Text.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rtfFooter.Appearance.Text.Options.UseFont = True
        Me.rtfFooter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfFooter.LayoutUnit = DevExpress.XtraRichEdit.DocumentLayoutUnit.Pixel
        Me.rtfFooter.Location = New System.Drawing.Point(2, 28)
        Me.rtfFooter.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rtfFooter.MenuManager = Me.BarManager1
        Me.rtfFooter.Name = "rtfFooter"
        Me.rtfFooter.Size = New System.Drawing.Size(1101, 221)
        Me.rtfFooter.SpellChecker = Me.SpellCheckerPOL
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.rtfFooter, OptionsSpelling2)
        Me.rtfFooter.TabIndex = 0
        Me.rtfFooter.Unit = DevExpress.Office.DocumentUnit.Centimeter
        '
        'gboxHeader
        '
        Me.gboxHeader.CaptionImageOptions.Image = My.Resources.Resources.DocHeader_16
        Me.tabpanBase.SetColumn(Me.gboxHeader, 0)
        Me.gboxHeader.Controls.Add(Me.rtfHeader)
        Me.gboxHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxHeader.Location = New System.Drawing.Point(4, 5)
        Me.gboxHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gboxHeader.Name = "gboxHeader"
        Me.tabpanBase.SetRow(Me.gboxHeader, 0)
        Me.gboxHeader.Size = New System.Drawing.Size(1105, 251)
        Me.gboxHeader.TabIndex = 0
        Me.gboxHeader.Text = "Header comments"
        '
        'gboxFooter
        '
        Me.gboxFooter.CaptionImageOptions.Image = My.Resources.Resources.DocFooter_16
        Me.tabpanBase.SetColumn(Me.gboxFooter, 0)
        Me.gboxFooter.Controls.Add(Me.rtfFooter)
        Me.gboxFooter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxFooter.Location = New System.Drawing.Point(4, 266)
        Me.gboxFooter.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gboxFooter.Name = "gboxFooter"
        Me.tabpanBase.SetRow(Me.gboxFooter, 1)
        Me.gboxFooter.Size = New System.Drawing.Size(1105, 251)
        Me.gboxFooter.TabIndex = 1
        Me.gboxFooter.Text = "Footer comments"
        '
        'RichEditBarControllerHF
        '
        Me.RichEditBarControllerHF.BarItems.Add(Me.InsertPageBreakItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.InsertTableItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.InsertPictureItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.InsertFloatingPictureItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.InsertBookmarkItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.InsertHyperlinkItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.EditPageHeaderItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.EditPageFooterItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.InsertPageNumberItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.InsertPageCountItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.InsertTextBoxItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.InsertSymbolItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.PasteItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.CutItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.CopyItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.PasteSpecialItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ChangeFontNameItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ChangeFontSizeItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.FontSizeIncreaseItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.FontSizeDecreaseItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleFontBoldItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleFontItalicItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleFontUnderlineItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleFontDoubleUnderlineItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleFontStrikeoutItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleFontDoubleStrikeoutItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleFontSuperscriptItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleFontSubscriptItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ChangeFontColorItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ChangeFontBackColorItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ChangeTextCaseItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.MakeTextUpperCaseItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.MakeTextLowerCaseItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleTextCaseItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ClearFormattingItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ShowFontFormItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleBulletedListItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleNumberingListItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleMultiLevelListItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.DecreaseIndentItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.IncreaseIndentItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleParagraphAlignmentLeftItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleParagraphAlignmentCenterItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleParagraphAlignmentRightItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleParagraphAlignmentJustifyItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleShowWhitespaceItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ChangeParagraphLineSpacingItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.SetSingleParagraphSpacingItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.SetSesquialteralParagraphSpacingItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.SetDoubleParagraphSpacingItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ShowLineSpacingFormItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.AddSpacingBeforeParagraphItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.RemoveSpacingBeforeParagraphItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.AddSpacingAfterParagraphItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.RemoveSpacingAfterParagraphItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ChangeParagraphBackColorItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ShowParagraphFormItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ChangeStyleItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ShowEditStyleFormItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.FindItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ReplaceItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ChangeTableCellsShadingItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ChangeTableBordersItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleTableCellsBottomBorderItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleTableCellsTopBorderItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleTableCellsLeftBorderItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleTableCellsRightBorderItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ResetTableCellsAllBordersItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleTableCellsAllBordersItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleTableCellsOutsideBorderItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleTableCellsInsideBorderItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleTableCellsInsideHorizontalBorderItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleTableCellsInsideVerticalBorderItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleShowTableGridLinesItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ChangeTableBorderLineStyleItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ChangeTableBorderLineWeightItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ChangeTableBorderColorItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.SelectTableElementsItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.SelectTableCellItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.SelectTableColumnItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.SelectTableRowItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.SelectTableItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ShowTablePropertiesFormItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.DeleteTableElementsItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ShowDeleteTableCellsFormItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.DeleteTableColumnsItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.DeleteTableRowsItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.DeleteTableItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.InsertTableRowAboveItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.InsertTableRowBelowItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.InsertTableColumnToLeftItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.InsertTableColumnToRightItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ShowInsertTableCellsFormItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.MergeTableCellsItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ShowSplitTableCellsForm1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.SplitTableItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleTableAutoFitItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleTableAutoFitContentsItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleTableAutoFitWindowItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleTableFixedColumnWidthItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleTableCellsTopLeftAlignmentItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleTableCellsMiddleLeftAlignmentItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleTableCellsBottomLeftAlignmentItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleTableCellsTopCenterAlignmentItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleTableCellsMiddleCenterAlignmentItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleTableCellsBottomCenterAlignmentItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleTableCellsTopRightAlignmentItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleTableCellsMiddleRightAlignmentItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ToggleTableCellsBottomRightAlignmentItem1)
        Me.RichEditBarControllerHF.BarItems.Add(Me.ShowTableOptionsFormItem1)
        Me.RichEditBarControllerHF.Control = Me.rtfHeader
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.gboxFooter)
        Me.tabpanBase.Controls.Add(Me.gboxHeader)
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 92)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(1113, 571)
        Me.tabpanBase.TabIndex = 12
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 522)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(1113, 49)
        Me.StackPanel1.TabIndex = 0
        '
        'dlgPrintHeaderFooter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1113, 663)
        Me.Controls.Add(Me.tabpanBase)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.IconOptions.Icon = CType(resources.GetObject("dlgPrintHeaderFooter.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgPrintHeaderFooter"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Log Reports"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemFontEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRichEditFontSizeEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRichEditStyleEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemBorderLineStyle1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemBorderLineWeight1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxHeader.ResumeLayout(False)
        CType(Me.gboxFooter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxFooter.ResumeLayout(False)
        CType(Me.RichEditBarControllerHF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents PasteItem1 As DevExpress.XtraRichEdit.UI.PasteItem
    Friend WithEvents CutItem1 As DevExpress.XtraRichEdit.UI.CutItem
    Friend WithEvents CopyItem1 As DevExpress.XtraRichEdit.UI.CopyItem
    Friend WithEvents PasteSpecialItem1 As DevExpress.XtraRichEdit.UI.PasteSpecialItem
    Friend WithEvents FontBar1 As DevExpress.XtraRichEdit.UI.FontBar
    Friend WithEvents ChangeFontNameItem1 As DevExpress.XtraRichEdit.UI.ChangeFontNameItem
    Friend WithEvents RepositoryItemFontEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
    Friend WithEvents ChangeFontSizeItem1 As DevExpress.XtraRichEdit.UI.ChangeFontSizeItem
    Friend WithEvents RepositoryItemRichEditFontSizeEdit1 As DevExpress.XtraRichEdit.Design.RepositoryItemRichEditFontSizeEdit
    Friend WithEvents FontSizeIncreaseItem1 As DevExpress.XtraRichEdit.UI.FontSizeIncreaseItem
    Friend WithEvents FontSizeDecreaseItem1 As DevExpress.XtraRichEdit.UI.FontSizeDecreaseItem
    Friend WithEvents ToggleFontBoldItem1 As DevExpress.XtraRichEdit.UI.ToggleFontBoldItem
    Friend WithEvents ToggleFontItalicItem1 As DevExpress.XtraRichEdit.UI.ToggleFontItalicItem
    Friend WithEvents ToggleFontUnderlineItem1 As DevExpress.XtraRichEdit.UI.ToggleFontUnderlineItem
    Friend WithEvents ToggleFontDoubleUnderlineItem1 As DevExpress.XtraRichEdit.UI.ToggleFontDoubleUnderlineItem
    Friend WithEvents ToggleFontStrikeoutItem1 As DevExpress.XtraRichEdit.UI.ToggleFontStrikeoutItem
    Friend WithEvents ToggleFontDoubleStrikeoutItem1 As DevExpress.XtraRichEdit.UI.ToggleFontDoubleStrikeoutItem
    Friend WithEvents ToggleFontSuperscriptItem1 As DevExpress.XtraRichEdit.UI.ToggleFontSuperscriptItem
    Friend WithEvents ToggleFontSubscriptItem1 As DevExpress.XtraRichEdit.UI.ToggleFontSubscriptItem
    Friend WithEvents ChangeFontColorItem1 As DevExpress.XtraRichEdit.UI.ChangeFontColorItem
    Friend WithEvents ChangeFontBackColorItem1 As DevExpress.XtraRichEdit.UI.ChangeFontBackColorItem
    Friend WithEvents ChangeTextCaseItem1 As DevExpress.XtraRichEdit.UI.ChangeTextCaseItem
    Friend WithEvents MakeTextUpperCaseItem1 As DevExpress.XtraRichEdit.UI.MakeTextUpperCaseItem
    Friend WithEvents MakeTextLowerCaseItem1 As DevExpress.XtraRichEdit.UI.MakeTextLowerCaseItem
    Friend WithEvents ToggleTextCaseItem1 As DevExpress.XtraRichEdit.UI.ToggleTextCaseItem
    Friend WithEvents ClearFormattingItem1 As DevExpress.XtraRichEdit.UI.ClearFormattingItem
    Friend WithEvents ShowFontFormItem1 As DevExpress.XtraRichEdit.UI.ShowFontFormItem
    Friend WithEvents ParagraphBar1 As DevExpress.XtraRichEdit.UI.ParagraphBar
    Friend WithEvents ToggleBulletedListItem1 As DevExpress.XtraRichEdit.UI.ToggleBulletedListItem
    Friend WithEvents ToggleNumberingListItem1 As DevExpress.XtraRichEdit.UI.ToggleNumberingListItem
    Friend WithEvents ToggleMultiLevelListItem1 As DevExpress.XtraRichEdit.UI.ToggleMultiLevelListItem
    Friend WithEvents DecreaseIndentItem1 As DevExpress.XtraRichEdit.UI.DecreaseIndentItem
    Friend WithEvents IncreaseIndentItem1 As DevExpress.XtraRichEdit.UI.IncreaseIndentItem
    Friend WithEvents ToggleParagraphAlignmentLeftItem1 As DevExpress.XtraRichEdit.UI.ToggleParagraphAlignmentLeftItem
    Friend WithEvents ToggleParagraphAlignmentCenterItem1 As DevExpress.XtraRichEdit.UI.ToggleParagraphAlignmentCenterItem
    Friend WithEvents ToggleParagraphAlignmentRightItem1 As DevExpress.XtraRichEdit.UI.ToggleParagraphAlignmentRightItem
    Friend WithEvents ToggleParagraphAlignmentJustifyItem1 As DevExpress.XtraRichEdit.UI.ToggleParagraphAlignmentJustifyItem
    Friend WithEvents ToggleShowWhitespaceItem1 As DevExpress.XtraRichEdit.UI.ToggleShowWhitespaceItem
    Friend WithEvents ChangeParagraphLineSpacingItem1 As DevExpress.XtraRichEdit.UI.ChangeParagraphLineSpacingItem
    Friend WithEvents SetSingleParagraphSpacingItem1 As DevExpress.XtraRichEdit.UI.SetSingleParagraphSpacingItem
    Friend WithEvents SetSesquialteralParagraphSpacingItem1 As DevExpress.XtraRichEdit.UI.SetSesquialteralParagraphSpacingItem
    Friend WithEvents SetDoubleParagraphSpacingItem1 As DevExpress.XtraRichEdit.UI.SetDoubleParagraphSpacingItem
    Friend WithEvents ShowLineSpacingFormItem1 As DevExpress.XtraRichEdit.UI.ShowLineSpacingFormItem
    Friend WithEvents AddSpacingBeforeParagraphItem1 As DevExpress.XtraRichEdit.UI.AddSpacingBeforeParagraphItem
    Friend WithEvents RemoveSpacingBeforeParagraphItem1 As DevExpress.XtraRichEdit.UI.RemoveSpacingBeforeParagraphItem
    Friend WithEvents AddSpacingAfterParagraphItem1 As DevExpress.XtraRichEdit.UI.AddSpacingAfterParagraphItem
    Friend WithEvents RemoveSpacingAfterParagraphItem1 As DevExpress.XtraRichEdit.UI.RemoveSpacingAfterParagraphItem
    Friend WithEvents ChangeParagraphBackColorItem1 As DevExpress.XtraRichEdit.UI.ChangeParagraphBackColorItem
    Friend WithEvents ShowParagraphFormItem1 As DevExpress.XtraRichEdit.UI.ShowParagraphFormItem
    Friend WithEvents StylesBar1 As DevExpress.XtraRichEdit.UI.StylesBar
    Friend WithEvents ChangeStyleItem1 As DevExpress.XtraRichEdit.UI.ChangeStyleItem
    Friend WithEvents RepositoryItemRichEditStyleEdit1 As DevExpress.XtraRichEdit.Design.RepositoryItemRichEditStyleEdit
    Friend WithEvents ShowEditStyleFormItem1 As DevExpress.XtraRichEdit.UI.ShowEditStyleFormItem
    Friend WithEvents EditingBar1 As DevExpress.XtraRichEdit.UI.EditingBar
    Friend WithEvents FindItem1 As DevExpress.XtraRichEdit.UI.FindItem
    Friend WithEvents ReplaceItem1 As DevExpress.XtraRichEdit.UI.ReplaceItem
    Friend WithEvents TableStylesBar1 As DevExpress.XtraRichEdit.UI.TableStylesBar
    Friend WithEvents ChangeTableCellsShadingItem1 As DevExpress.XtraRichEdit.UI.ChangeTableCellsShadingItem
    Friend WithEvents ChangeTableBordersItem1 As DevExpress.XtraRichEdit.UI.ChangeTableBordersItem
    Friend WithEvents ToggleTableCellsBottomBorderItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsBottomBorderItem
    Friend WithEvents ToggleTableCellsTopBorderItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsTopBorderItem
    Friend WithEvents ToggleTableCellsLeftBorderItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsLeftBorderItem
    Friend WithEvents ToggleTableCellsRightBorderItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsRightBorderItem
    Friend WithEvents ResetTableCellsAllBordersItem1 As DevExpress.XtraRichEdit.UI.ResetTableCellsAllBordersItem
    Friend WithEvents ToggleTableCellsAllBordersItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsAllBordersItem
    Friend WithEvents ToggleTableCellsOutsideBorderItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsOutsideBorderItem
    Friend WithEvents ToggleTableCellsInsideBorderItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsInsideBorderItem
    Friend WithEvents ToggleTableCellsInsideHorizontalBorderItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsInsideHorizontalBorderItem
    Friend WithEvents ToggleTableCellsInsideVerticalBorderItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsInsideVerticalBorderItem
    Friend WithEvents ToggleShowTableGridLinesItem1 As DevExpress.XtraRichEdit.UI.ToggleShowTableGridLinesItem
    Friend WithEvents TableDrawBordersBar1 As DevExpress.XtraRichEdit.UI.TableDrawBordersBar
    Friend WithEvents ChangeTableBorderLineStyleItem1 As DevExpress.XtraRichEdit.UI.ChangeTableBorderLineStyleItem
    Friend WithEvents RepositoryItemBorderLineStyle1 As DevExpress.XtraRichEdit.Forms.Design.RepositoryItemBorderLineStyle
    Friend WithEvents ChangeTableBorderLineWeightItem1 As DevExpress.XtraRichEdit.UI.ChangeTableBorderLineWeightItem
    Friend WithEvents RepositoryItemBorderLineWeight1 As DevExpress.XtraRichEdit.Forms.Design.RepositoryItemBorderLineWeight
    Friend WithEvents ChangeTableBorderColorItem1 As DevExpress.XtraRichEdit.UI.ChangeTableBorderColorItem
    Friend WithEvents TableTableBar1 As DevExpress.XtraRichEdit.UI.TableTableBar
    Friend WithEvents SelectTableElementsItem1 As DevExpress.XtraRichEdit.UI.SelectTableElementsItem
    Friend WithEvents SelectTableCellItem1 As DevExpress.XtraRichEdit.UI.SelectTableCellItem
    Friend WithEvents SelectTableColumnItem1 As DevExpress.XtraRichEdit.UI.SelectTableColumnItem
    Friend WithEvents SelectTableRowItem1 As DevExpress.XtraRichEdit.UI.SelectTableRowItem
    Friend WithEvents SelectTableItem1 As DevExpress.XtraRichEdit.UI.SelectTableItem
    Friend WithEvents ShowTablePropertiesFormItem1 As DevExpress.XtraRichEdit.UI.ShowTablePropertiesFormItem
    Friend WithEvents TableRowsAndColumnsBar1 As DevExpress.XtraRichEdit.UI.TableRowsAndColumnsBar
    Friend WithEvents DeleteTableElementsItem1 As DevExpress.XtraRichEdit.UI.DeleteTableElementsItem
    Friend WithEvents ShowDeleteTableCellsFormItem1 As DevExpress.XtraRichEdit.UI.ShowDeleteTableCellsFormItem
    Friend WithEvents DeleteTableColumnsItem1 As DevExpress.XtraRichEdit.UI.DeleteTableColumnsItem
    Friend WithEvents DeleteTableRowsItem1 As DevExpress.XtraRichEdit.UI.DeleteTableRowsItem
    Friend WithEvents DeleteTableItem1 As DevExpress.XtraRichEdit.UI.DeleteTableItem
    Friend WithEvents InsertTableRowAboveItem1 As DevExpress.XtraRichEdit.UI.InsertTableRowAboveItem
    Friend WithEvents InsertTableRowBelowItem1 As DevExpress.XtraRichEdit.UI.InsertTableRowBelowItem
    Friend WithEvents InsertTableColumnToLeftItem1 As DevExpress.XtraRichEdit.UI.InsertTableColumnToLeftItem
    Friend WithEvents InsertTableColumnToRightItem1 As DevExpress.XtraRichEdit.UI.InsertTableColumnToRightItem
    Friend WithEvents ShowInsertTableCellsFormItem1 As DevExpress.XtraRichEdit.UI.ShowInsertTableCellsFormItem
    Friend WithEvents TableMergeBar1 As DevExpress.XtraRichEdit.UI.TableMergeBar
    Friend WithEvents InsertTableItem1 As DevExpress.XtraRichEdit.UI.InsertTableItem
    Friend WithEvents InsertPictureItem1 As DevExpress.XtraRichEdit.UI.InsertPictureItem
    Friend WithEvents InsertFloatingPictureItem1 As DevExpress.XtraRichEdit.UI.InsertFloatingPictureItem
    Friend WithEvents InsertSymbolItem1 As DevExpress.XtraRichEdit.UI.InsertSymbolItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents InsertPageBreakItem1 As DevExpress.XtraRichEdit.UI.InsertPageBreakItem
    Friend WithEvents InsertBookmarkItem1 As DevExpress.XtraRichEdit.UI.InsertBookmarkItem
    Friend WithEvents InsertHyperlinkItem1 As DevExpress.XtraRichEdit.UI.InsertHyperlinkItem
    Friend WithEvents EditPageHeaderItem1 As DevExpress.XtraRichEdit.UI.EditPageHeaderItem
    Friend WithEvents EditPageFooterItem1 As DevExpress.XtraRichEdit.UI.EditPageFooterItem
    Friend WithEvents InsertPageNumberItem1 As DevExpress.XtraRichEdit.UI.InsertPageNumberItem
    Friend WithEvents InsertPageCountItem1 As DevExpress.XtraRichEdit.UI.InsertPageCountItem
    Friend WithEvents InsertTextBoxItem1 As DevExpress.XtraRichEdit.UI.InsertTextBoxItem
    Friend WithEvents gboxHeader As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gboxFooter As DevExpress.XtraEditors.GroupControl
End Class
