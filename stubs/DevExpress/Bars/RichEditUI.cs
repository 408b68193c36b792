// Stands in for DevExpress.XtraRichEdit.UI and the rich edit repository items: the tool bars and bar items that
// act on a RichEditControl (clipboard, font, paragraph commands through the RichTextBox's selection), and the
// controller that ties the items to their control. Table, page, style and field commands have no RichTextBox
// counterpart and only show.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using DevExpress.XtraBars;

namespace DevExpress.XtraRichEdit.UI
{
    public interface IRichEditCommandItem { RichEditControl Control { get; set; } }

    static class RichEditCommands
    {
        static void Style(RichTextBox c, FontStyle s)
        {
            var f = c.SelectionFont ?? c.Font;
            c.SelectionFont = new Font(f, f.Style ^ s);
        }
        static void Size(RichTextBox c, float delta)
        {
            var f = c.SelectionFont ?? c.Font;
            c.SelectionFont = new Font(f.FontFamily, Math.Max(1f, f.Size + delta), f.Style);
        }
        static void Case(RichTextBox c, Func<string, string> change)
        {
            int start = c.SelectionStart, len = c.SelectionLength;
            if (len == 0) return;
            c.SelectedText = change(c.SelectedText);
            c.Select(start, len);
        }
        static void PickColor(RichTextBox c, Action<Color> apply)
        {
            using (var d = new ColorDialog()) if (d.ShowDialog(c.FindForm()) == DialogResult.OK) apply(d.Color);
        }
        /// <summary>
        /// Some commands fall back in this stub. Double underline and double strikeout apply the
        /// single style, and numbering and multilevel lists toggle bullets. Justify aligns left,
        /// superscript and subscript shift the text by 4 pixels without shrinking it, and paste
        /// special pastes at once without its dialog. DevExpress does each as named.
        /// </summary>
        static readonly Dictionary<string, Action<RichEditControl>> run = new Dictionary<string, Action<RichEditControl>>
        {
            { "CutItem", c => c.Cut() }, { "CopyItem", c => c.Copy() }, { "PasteItem", c => c.Paste() }, { "PasteSpecialItem", c => c.Paste() },
            { "ToggleFontBoldItem", c => Style(c, FontStyle.Bold) }, { "ToggleFontItalicItem", c => Style(c, FontStyle.Italic) },
            { "ToggleFontUnderlineItem", c => Style(c, FontStyle.Underline) }, { "ToggleFontDoubleUnderlineItem", c => Style(c, FontStyle.Underline) },
            { "ToggleFontStrikeoutItem", c => Style(c, FontStyle.Strikeout) }, { "ToggleFontDoubleStrikeoutItem", c => Style(c, FontStyle.Strikeout) },
            { "ToggleFontSuperscriptItem", c => c.SelectionCharOffset = c.SelectionCharOffset > 0 ? 0 : 4 },
            { "ToggleFontSubscriptItem", c => c.SelectionCharOffset = c.SelectionCharOffset < 0 ? 0 : -4 },
            { "FontSizeIncreaseItem", c => Size(c, 1f) }, { "FontSizeDecreaseItem", c => Size(c, -1f) },
            { "ChangeFontColorItem", c => PickColor(c, col => c.SelectionColor = col) },
            { "ChangeFontBackColorItem", c => PickColor(c, col => c.SelectionBackColor = col) },
            { "ChangeParagraphBackColorItem", c => PickColor(c, col => c.SelectionBackColor = col) },
            { "MakeTextUpperCaseItem", c => Case(c, s => s.ToUpper()) }, { "MakeTextLowerCaseItem", c => Case(c, s => s.ToLower()) },
            { "ToggleTextCaseItem", c => Case(c, s => new string(s.Select(ch => char.IsUpper(ch) ? char.ToLower(ch) : char.ToUpper(ch)).ToArray())) },
            { "ClearFormattingItem", c => { c.SelectionFont = c.Font; c.SelectionColor = c.ForeColor; c.SelectionBackColor = c.BackColor; c.SelectionCharOffset = 0; } },
            { "ShowFontFormItem", c => { using (var d = new FontDialog { Font = c.SelectionFont ?? c.Font, ShowColor = true, Color = c.SelectionColor }) if (d.ShowDialog(c.FindForm()) == DialogResult.OK) { c.SelectionFont = d.Font; c.SelectionColor = d.Color; } } },
            { "ToggleBulletedListItem", c => c.SelectionBullet = !c.SelectionBullet }, { "ToggleNumberingListItem", c => c.SelectionBullet = !c.SelectionBullet },
            { "ToggleMultiLevelListItem", c => c.SelectionBullet = !c.SelectionBullet },
            { "IncreaseIndentItem", c => c.SelectionIndent += 20 }, { "DecreaseIndentItem", c => c.SelectionIndent = Math.Max(0, c.SelectionIndent - 20) },
            { "ToggleParagraphAlignmentLeftItem", c => c.SelectionAlignment = HorizontalAlignment.Left },
            { "ToggleParagraphAlignmentCenterItem", c => c.SelectionAlignment = HorizontalAlignment.Center },
            { "ToggleParagraphAlignmentRightItem", c => c.SelectionAlignment = HorizontalAlignment.Right },
            { "ToggleParagraphAlignmentJustifyItem", c => c.SelectionAlignment = HorizontalAlignment.Left },
        };
        /// <summary>
        /// Items whose type name is not in the table, such as the table, page, insert, find and
        /// paragraph spacing commands, do nothing when clicked in this stub, unlike DevExpress,
        /// which runs each command.
        /// </summary>
        internal static void Run(BarItem item, RichEditControl c)
        {
            Action<RichEditControl> a;
            if (c != null && run.TryGetValue(item.GetType().Name, out a)) { a(c); c.Focus(); }
        }
        /// <summary>
        /// Only font name and font size are applied; the style and table border edit items change
        /// nothing in this stub, unlike DevExpress, which applies each to the document.
        /// </summary>
        internal static void Apply(BarEditItem item, RichEditControl c)
        {
            if (c == null || item.EditValue == null) return;
            var f = c.SelectionFont ?? c.Font;
            var name = item.GetType().Name;
            float size;
            if (name == "ChangeFontNameItem") c.SelectionFont = new Font(Convert.ToString(item.EditValue), f.Size, f.Style);
            else if (name == "ChangeFontSizeItem" && float.TryParse(Convert.ToString(item.EditValue), out size) && size > 0) c.SelectionFont = new Font(f.FontFamily, size, f.Style);
        }
        /// <summary>"ToggleFontBoldItem" gives "Font Bold".</summary>
        internal static string CaptionOf(Type t)
        {
            var n = Regex.Replace(t.Name, "^(Toggle|Change|Show)|(Item|Bar|FormItem|Form)$", "");
            return Regex.Replace(n, "(?<=[a-z])(?=[A-Z])", " ");
        }
    }

    public class RichEditCommandBarButtonItem : BarButtonItem, IRichEditCommandItem
    {
        public RichEditCommandBarButtonItem() { Caption = RichEditCommands.CaptionOf(GetType()); }
        public RichEditControl Control { get; set; }
        protected override void OnClick() { base.OnClick(); RichEditCommands.Run(this, Control); }
    }
    /// <summary>
    /// The check state follows the click alone and never the formatting at the caret in this stub,
    /// unlike DevExpress, which updates command items from the current selection.
    /// </summary>
    public class RichEditCommandBarCheckItem : BarCheckItem, IRichEditCommandItem
    {
        public RichEditCommandBarCheckItem() { Caption = RichEditCommands.CaptionOf(GetType()); }
        public RichEditControl Control { get; set; }
        protected override void OnClick() { base.OnClick(); RichEditCommands.Run(this, Control); }
    }
    public class RichEditCommandBarSubItem : BarSubItem, IRichEditCommandItem
    {
        public RichEditCommandBarSubItem() { Caption = RichEditCommands.CaptionOf(GetType()); }
        public RichEditControl Control { get; set; }
    }
    public class RichEditCommandBarEditItem : BarEditItem, IRichEditCommandItem
    {
        public RichEditCommandBarEditItem() { Caption = RichEditCommands.CaptionOf(GetType()); }
        public RichEditControl Control { get; set; }
        protected override void OnEditValueChanged() { base.OnEditValueChanged(); RichEditCommands.Apply(this, Control); }
    }

    /// <summary>A tool bar acting on a rich edit control; it hands the control to its items.</summary>
    public class RichEditCommandBar : Bar
    {
        public RichEditCommandBar() { Text = RichEditCommands.CaptionOf(GetType()); }
        public RichEditControl Control { get; set; }
        internal override void PrepareItems()
        {
            if (Control == null) return;
            foreach (var l in LinksPersistInfo) SetControl(l.Item, Control);
        }
        internal static void SetControl(BarItem item, RichEditControl c)
        {
            var ci = item as IRichEditCommandItem;
            if (ci != null && ci.Control == null) ci.Control = c;
            var sub = item as BarSubItem;
            if (sub != null) foreach (var l in sub.LinksPersistInfo) SetControl(l.Item, c);
        }
    }

    /// <summary>Ties the bar items to the rich edit control.</summary>
    public class RichEditBarController : Component, ISupportInitialize
    {
        RichEditControl control;
        public RichEditBarController() { }
        public RichEditBarController(IContainer container) { if (container != null) container.Add(this); }
        public List<BarItem> BarItems { get; } = new List<BarItem>();
        public RichEditControl Control { get { return control; } set { control = value; if (value != null) foreach (var i in BarItems) RichEditCommandBar.SetControl(i, value); } }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class AddSpacingAfterParagraphItem : RichEditCommandBarButtonItem { }
    public class AddSpacingBeforeParagraphItem : RichEditCommandBarButtonItem { }
    public class ChangeFontBackColorItem : RichEditCommandBarButtonItem { }
    public class ChangeFontColorItem : RichEditCommandBarButtonItem { }
    public class ChangeFontNameItem : RichEditCommandBarEditItem { }
    public class ChangeFontSizeItem : RichEditCommandBarEditItem { }
    public class ChangeParagraphBackColorItem : RichEditCommandBarButtonItem { }
    public class ChangeParagraphLineSpacingItem : RichEditCommandBarSubItem { }
    public class ChangeStyleItem : RichEditCommandBarEditItem { }
    public class ChangeTableBorderColorItem : RichEditCommandBarButtonItem { }
    public class ChangeTableBorderLineStyleItem : RichEditCommandBarEditItem { }
    public class ChangeTableBorderLineWeightItem : RichEditCommandBarEditItem { }
    public class ChangeTableBordersItem : RichEditCommandBarSubItem { }
    public class ChangeTableCellsShadingItem : RichEditCommandBarButtonItem { }
    public class ChangeTextCaseItem : RichEditCommandBarSubItem { }
    public class ClearFormattingItem : RichEditCommandBarButtonItem { }
    public class ClipboardBar : RichEditCommandBar { }
    public class CopyItem : RichEditCommandBarButtonItem { }
    public class CutItem : RichEditCommandBarButtonItem { }
    public class DecreaseIndentItem : RichEditCommandBarButtonItem { }
    public class DeleteTableColumnsItem : RichEditCommandBarButtonItem { }
    public class DeleteTableElementsItem : RichEditCommandBarSubItem { }
    public class DeleteTableItem : RichEditCommandBarButtonItem { }
    public class DeleteTableRowsItem : RichEditCommandBarButtonItem { }
    public class EditPageFooterItem : RichEditCommandBarButtonItem { }
    public class EditPageHeaderItem : RichEditCommandBarButtonItem { }
    public class EditingBar : RichEditCommandBar { }
    public class FindItem : RichEditCommandBarButtonItem { }
    public class FontBar : RichEditCommandBar { }
    public class FontSizeDecreaseItem : RichEditCommandBarButtonItem { }
    public class FontSizeIncreaseItem : RichEditCommandBarButtonItem { }
    public class IllustrationsBar : RichEditCommandBar { }
    public class IncreaseIndentItem : RichEditCommandBarButtonItem { }
    public class InsertBookmarkItem : RichEditCommandBarButtonItem { }
    public class InsertFloatingPictureItem : RichEditCommandBarButtonItem { }
    public class InsertHyperlinkItem : RichEditCommandBarButtonItem { }
    public class InsertPageBreakItem : RichEditCommandBarButtonItem { }
    public class InsertPageCountItem : RichEditCommandBarButtonItem { }
    public class InsertPageNumberItem : RichEditCommandBarButtonItem { }
    public class InsertPictureItem : RichEditCommandBarButtonItem { }
    public class InsertSymbolItem : RichEditCommandBarButtonItem { }
    public class InsertTableColumnToLeftItem : RichEditCommandBarButtonItem { }
    public class InsertTableColumnToRightItem : RichEditCommandBarButtonItem { }
    public class InsertTableItem : RichEditCommandBarButtonItem { }
    public class InsertTableRowAboveItem : RichEditCommandBarButtonItem { }
    public class InsertTableRowBelowItem : RichEditCommandBarButtonItem { }
    public class InsertTextBoxItem : RichEditCommandBarButtonItem { }
    public class MakeTextLowerCaseItem : RichEditCommandBarButtonItem { }
    public class MakeTextUpperCaseItem : RichEditCommandBarButtonItem { }
    public class MergeTableCellsItem : RichEditCommandBarButtonItem { }
    public class ParagraphBar : RichEditCommandBar { }
    public class PasteItem : RichEditCommandBarButtonItem { }
    public class PasteSpecialItem : RichEditCommandBarButtonItem { }
    public class RemoveSpacingAfterParagraphItem : RichEditCommandBarButtonItem { }
    public class RemoveSpacingBeforeParagraphItem : RichEditCommandBarButtonItem { }
    public class ReplaceItem : RichEditCommandBarButtonItem { }
    public class ResetTableCellsAllBordersItem : RichEditCommandBarButtonItem { }
    public class SelectTableCellItem : RichEditCommandBarButtonItem { }
    public class SelectTableColumnItem : RichEditCommandBarButtonItem { }
    public class SelectTableElementsItem : RichEditCommandBarSubItem { }
    public class SelectTableItem : RichEditCommandBarButtonItem { }
    public class SelectTableRowItem : RichEditCommandBarButtonItem { }
    public class SetDoubleParagraphSpacingItem : RichEditCommandBarButtonItem { }
    public class SetSesquialteralParagraphSpacingItem : RichEditCommandBarButtonItem { }
    public class SetSingleParagraphSpacingItem : RichEditCommandBarButtonItem { }
    public class ShowDeleteTableCellsFormItem : RichEditCommandBarButtonItem { }
    public class ShowEditStyleFormItem : RichEditCommandBarButtonItem { }
    public class ShowFontFormItem : RichEditCommandBarButtonItem { }
    public class ShowInsertTableCellsFormItem : RichEditCommandBarButtonItem { }
    public class ShowLineSpacingFormItem : RichEditCommandBarButtonItem { }
    public class ShowParagraphFormItem : RichEditCommandBarButtonItem { }
    public class ShowSplitTableCellsForm : RichEditCommandBarButtonItem { }
    public class ShowTableOptionsFormItem : RichEditCommandBarButtonItem { }
    public class ShowTablePropertiesFormItem : RichEditCommandBarButtonItem { }
    public class SplitTableItem : RichEditCommandBarButtonItem { }
    public class StylesBar : RichEditCommandBar { }
    public class SymbolsBar : RichEditCommandBar { }
    public class TableAlignmentBar : RichEditCommandBar { }
    public class TableCellSizeBar : RichEditCommandBar { }
    public class TableDrawBordersBar : RichEditCommandBar { }
    public class TableMergeBar : RichEditCommandBar { }
    public class TableRowsAndColumnsBar : RichEditCommandBar { }
    public class TableStylesBar : RichEditCommandBar { }
    public class TableTableBar : RichEditCommandBar { }
    public class TablesBar : RichEditCommandBar { }
    public class ToggleBulletedListItem : RichEditCommandBarCheckItem { }
    public class ToggleFontBoldItem : RichEditCommandBarCheckItem { }
    public class ToggleFontDoubleStrikeoutItem : RichEditCommandBarCheckItem { }
    public class ToggleFontDoubleUnderlineItem : RichEditCommandBarCheckItem { }
    public class ToggleFontItalicItem : RichEditCommandBarCheckItem { }
    public class ToggleFontStrikeoutItem : RichEditCommandBarCheckItem { }
    public class ToggleFontSubscriptItem : RichEditCommandBarCheckItem { }
    public class ToggleFontSuperscriptItem : RichEditCommandBarCheckItem { }
    public class ToggleFontUnderlineItem : RichEditCommandBarCheckItem { }
    public class ToggleMultiLevelListItem : RichEditCommandBarCheckItem { }
    public class ToggleNumberingListItem : RichEditCommandBarCheckItem { }
    public class ToggleParagraphAlignmentCenterItem : RichEditCommandBarCheckItem { }
    public class ToggleParagraphAlignmentJustifyItem : RichEditCommandBarCheckItem { }
    public class ToggleParagraphAlignmentLeftItem : RichEditCommandBarCheckItem { }
    public class ToggleParagraphAlignmentRightItem : RichEditCommandBarCheckItem { }
    public class ToggleShowTableGridLinesItem : RichEditCommandBarCheckItem { }
    public class ToggleShowWhitespaceItem : RichEditCommandBarCheckItem { }
    public class ToggleTableAutoFitContentsItem : RichEditCommandBarCheckItem { }
    public class ToggleTableAutoFitItem : RichEditCommandBarSubItem { }
    public class ToggleTableAutoFitWindowItem : RichEditCommandBarCheckItem { }
    public class ToggleTableCellsAllBordersItem : RichEditCommandBarCheckItem { }
    public class ToggleTableCellsBottomBorderItem : RichEditCommandBarCheckItem { }
    public class ToggleTableCellsBottomCenterAlignmentItem : RichEditCommandBarCheckItem { }
    public class ToggleTableCellsBottomLeftAlignmentItem : RichEditCommandBarCheckItem { }
    public class ToggleTableCellsBottomRightAlignmentItem : RichEditCommandBarCheckItem { }
    public class ToggleTableCellsInsideBorderItem : RichEditCommandBarCheckItem { }
    public class ToggleTableCellsInsideHorizontalBorderItem : RichEditCommandBarCheckItem { }
    public class ToggleTableCellsInsideVerticalBorderItem : RichEditCommandBarCheckItem { }
    public class ToggleTableCellsLeftBorderItem : RichEditCommandBarCheckItem { }
    public class ToggleTableCellsMiddleCenterAlignmentItem : RichEditCommandBarCheckItem { }
    public class ToggleTableCellsMiddleLeftAlignmentItem : RichEditCommandBarCheckItem { }
    public class ToggleTableCellsMiddleRightAlignmentItem : RichEditCommandBarCheckItem { }
    public class ToggleTableCellsOutsideBorderItem : RichEditCommandBarCheckItem { }
    public class ToggleTableCellsRightBorderItem : RichEditCommandBarCheckItem { }
    public class ToggleTableCellsTopBorderItem : RichEditCommandBarCheckItem { }
    public class ToggleTableCellsTopCenterAlignmentItem : RichEditCommandBarCheckItem { }
    public class ToggleTableCellsTopLeftAlignmentItem : RichEditCommandBarCheckItem { }
    public class ToggleTableCellsTopRightAlignmentItem : RichEditCommandBarCheckItem { }
    public class ToggleTableFixedColumnWidthItem : RichEditCommandBarCheckItem { }
    public class ToggleTextCaseItem : RichEditCommandBarCheckItem { }
}

namespace DevExpress.XtraRichEdit.Design
{
    public class RepositoryItemRichEditFontSizeEdit : DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    {
        public RepositoryItemRichEditFontSizeEdit() { foreach (var s in new[] { 8, 9, 10, 11, 12, 14, 16, 18, 20, 22, 24, 26, 28, 36, 48, 72 }) Items.Add(s.ToString()); }
        public RichEditControl Control { get; set; }
    }
    /// <summary>
    /// The style list starts empty and is never filled in this stub, unlike DevExpress, which lists
    /// the document's styles.
    /// </summary>
    public class RepositoryItemRichEditStyleEdit : DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    {
        public RichEditControl Control { get; set; }
    }
}

namespace DevExpress.XtraRichEdit.Forms.Design
{
    /// <summary>
    /// Starts with no items in this stub, unlike DevExpress, which lists border line styles to pick
    /// from.
    /// </summary>
    public class RepositoryItemBorderLineStyle : DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    {
        public RichEditControl Control { get; set; }
    }
    /// <summary>
    /// Starts with no items in this stub, unlike DevExpress, which lists border line weights to
    /// pick from.
    /// </summary>
    public class RepositoryItemBorderLineWeight : DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    {
        public RichEditControl Control { get; set; }
    }
}
