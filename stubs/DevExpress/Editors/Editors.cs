// Stands in for the DevExpress.XtraEditors editors: BaseControl, BaseEdit and the text, button, pop-up, combo,
// look-up, checked combo, date, time, spin, hyperlink, check, radio, picture and progress editors. Each is a
// Windows Forms control holding a plain control (TextBox, CheckBox, ...) that shows, keeps and returns EditValue
// and raises the change events; its settings live in Properties (Repository.cs).
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using ItemCheckEventHandler = DevExpress.XtraEditors.Controls.ItemCheckEventHandler;
using ItemCheckEventArgs = DevExpress.XtraEditors.Controls.ItemCheckEventArgs;
using BorderStyles = DevExpress.XtraEditors.Controls.BorderStyles;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraEditors.Mask;

namespace DevExpress.XtraEditors.Mask
{
    public enum MaskType { None, DateTime, DateTimeAdvancingCaret, Numeric, RegEx, Regular, Simple, Custom, TimeSpan, DateOnly, TimeOnly }
    public enum AutoCompleteType { Default, None, Strong, Optimistic }
    /// <summary>The text box inside a text editor.</summary>
    public class TextBoxMaskBox : TextBox
    {
        public string MaskBoxText { get { return Text; } set { Text = value; } }
    }
}

namespace DevExpress.XtraEditors
{
    public enum ImageLocation { Default, TopLeft, TopCenter, TopRight, MiddleLeft, MiddleCenter, MiddleRight, BottomLeft, BottomCenter, BottomRight }
    public enum LabelAutoSizeMode { Default, None, Horizontal, Vertical }
    public enum SplitFixedPanel { None, Panel1, Panel2 }
    public enum SplitPanelVisibility { Both, Panel1, Panel2 }
    public enum RadioItemVertAlignment { Center, Top, Bottom }
    public enum RadioItemHorzAlignment { Near, Center, Far }
    public enum RadioGroupItemsLayout { Default, Column, Flow }
    public enum FindMode { Default, Always, FindClick }
    public enum PopupFilterMode { Default, StartsWith, Contains }
    public enum HotTrackSelectMode { SelectItemOnHotTrack, SelectItemOnHotTrackEx, SelectItemOnClick }
    public enum HighlightStyle { Default, Standard, Skinned }
    public enum ImageAlignToText { None, LeftTop, LeftCenter, LeftBottom, RightTop, RightCenter, RightBottom, TopLeft, TopCenter, TopRight, BottomLeft, BottomCenter, BottomRight }
    public enum SvgImageSizeMode { Clip, Stretch, Zoom, Squeeze, StretchHorizontal, StretchVertical }
    public enum FormatCondition { None, Equal, NotEqual, Between, NotBetween, Less, Greater, GreaterOrEqual, LessOrEqual, Expression }
    public enum EditorShowMode { Default, MouseDown, MouseUp, Click, MouseDownFocused, DoubleClick }

    /// <summary>Base of the product's controls: a Control with look and feel and tool-tip settings.</summary>
    public class BaseControl : Control, ISupportInitialize
    {
        static readonly ToolTip sharedTip = new ToolTip();
        string toolTip = "";
        SuperToolTip superTip;
        public BaseControl() { LookAndFeel = new DevExpress.LookAndFeel.UserLookAndFeel(this); }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; private set; }
        public string ToolTip { get { return toolTip; } set { toolTip = value ?? ""; ApplyToolTip(); } }
        public string ToolTipTitle { get; set; }
        public ToolTipIconType ToolTipIconType { get; set; }
        public ToolTipAnchor ToolTipAnchor { get; set; }
        public SuperToolTip SuperTip { get { return superTip; } set { superTip = value; ApplyToolTip(); } }
        public ToolTipController ToolTipController { get; set; }
        public DefaultBoolean AllowHtmlTextInToolTip { get; set; }
        /// <summary>
        /// Stored but not applied: ApplyAppearance reads only the editor's own
        /// Properties.Appearance, whereas DevExpress takes an editor's appearance settings from the
        /// StyleController it is given.
        /// </summary>
        public IStyleController StyleController { get; set; }
        /// <summary>
        /// Stored but not drawn: a text editor's box always gets a single-line border, whatever
        /// this says, whereas DevExpress draws the border style named here.
        /// </summary>
        public BorderStyles BorderStyle { get; set; }
        public virtual bool IsLoading { get { return false; } }
        public bool AutoSizeInLayoutControl { get; set; }
        /// <summary>
        /// Only ToolTip and SuperTip's text are shown here, as plain text in one Windows Forms
        /// ToolTip that all these controls share and that is also set on each child. ToolTipTitle,
        /// ToolTipIconType and ToolTipController play no part in it. DevExpress instead shows a
        /// title, an icon and a SuperTip's formatted items through its tool-tip controller.
        /// </summary>
        void ApplyToolTip()
        {
            string t = superTip != null && !superTip.IsEmpty ? superTip.ToString() : toolTip;
            sharedTip.SetToolTip(this, t);
            foreach (Control c in Controls) sharedTip.SetToolTip(c, t);
        }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public void BeginUpdate() { SuspendLayout(); }
        public void EndUpdate() { ResumeLayout(); Invalidate(); }
    }

    public interface IStyleController { AppearanceObject Appearance { get; } }

    /// <summary>Base of the editors: holds EditValue and Properties, raises EditValueChanging and EditValueChanged.</summary>
    public class BaseEdit : BaseControl
    {
        static readonly ErrorProvider errors = new ErrorProvider { BlinkStyle = ErrorBlinkStyle.NeverBlink };
        RepositoryItem properties;
        object editValue, oldEditValue;
        string errorText = "";
        protected bool updating;
        public BaseEdit()
        {
            properties = CreateRepositoryItem(); properties.owner = this;
            SetStyle(ControlStyles.SupportsTransparentBackColor, true);
            Size = new Size(100, 20);
        }
        protected virtual RepositoryItem CreateRepositoryItem() { return new RepositoryItem(); }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public RepositoryItem Properties { get { return properties; } }
        /// <summary>Puts a shared settings object in place (in-place editors of a grid).</summary>
        public void SetProperties(RepositoryItem item) { if (item == null) return; properties = item; properties.owner = this; OnPropertiesChangedCore(); }
        internal void OnPropertiesChangedCore() { if (!IsDisposed) OnPropertiesChanged(); }
        protected virtual void OnPropertiesChanged() { UpdateDisplay(); }
        public virtual string EditorTypeName { get { return GetType().Name; } }

        [Bindable(true)]
        public virtual object EditValue { get { return editValue; } set { SetEditValueCore(value, false); } }
        public object OldEditValue { get { return oldEditValue; } }
        public bool IsModified { get; set; }
        public bool EnterMoveNextControl { get; set; }
        public bool InplaceType { get; set; }
        public bool IsEditorActive { get { return ContainsFocus; } }
        /// <summary>True while the Properties are initialised (BeginInit ... EndInit): a value set then raises no change events.</summary>
        public override bool IsLoading { get { return properties.IsLoading; } }
        public virtual string DisplayText { get { return Properties.GetDisplayText(editValue); } }
        public bool ReadOnly { get { return properties.ReadOnly; } set { properties.ReadOnly = value; } }
        public string ErrorText { get { return errorText; } set { errorText = value ?? ""; errors.SetError(this, errorText); } }
        /// <summary>
        /// ErrorIcon and ErrorIconAlignment are only stored: ErrorText goes to the shared
        /// ErrorProvider, which shows its default icon next to the editor, whereas DevExpress draws
        /// the error icon inside the editor.
        /// </summary>
        public Image ErrorIcon { get; set; }
        public ErrorIconAlignment ErrorIconAlignment { get; set; }
        public event EventHandler EditValueChanged;
        public event ChangingEventHandler EditValueChanging;
        public event ConvertEditValueEventHandler FormatEditValue { add { properties.FormatEditValue += value; } remove { properties.FormatEditValue -= value; } }
        public event ConvertEditValueEventHandler ParseEditValue { add { properties.ParseEditValue += value; } remove { properties.ParseEditValue -= value; } }
        public event CustomDisplayTextEventHandler CustomDisplayText { add { properties.CustomDisplayText += value; } remove { properties.CustomDisplayText -= value; } }
        public event EventHandler Modified;
        public event InvalidValueExceptionEventHandler InvalidValue;

        internal static bool IsNull(object v) { return v == null || v is DBNull; }
        static bool Same(object a, object b) { if (IsNull(a) && IsNull(b)) return (a == null) == (b == null); return Equals(a, b); }

        /// <summary>Changes the value: EditValueChanging may cancel or replace it, then EditValueChanged.</summary>
        protected internal bool SetEditValueCore(object value, bool fromUser) { return SetEditValueCore(value, fromUser, !fromUser); }
        /// <summary>As above; showValue shows the new value before EditValueChanged (a value the user picked rather
        /// than typed, so that the handlers read the new Text).</summary>
        protected internal bool SetEditValueCore(object value, bool fromUser, bool showValue)
        {
            if (Same(editValue, value)) { if (!fromUser) UpdateDisplay(); return false; }
            var args = new ChangingEventArgs(editValue, value);
            if (!IsLoading) { EditValueChanging?.Invoke(this, args); properties.RaiseEditValueChanging(this, args); }
            if (args.Cancel) { UpdateDisplay(); return false; }
            oldEditValue = editValue; editValue = args.NewValue;
            if (fromUser) { IsModified = true; Modified?.Invoke(this, EventArgs.Empty); }
            if (showValue || !Same(args.NewValue, value)) UpdateDisplay();
            OnEditValueChanged();
            return true;
        }
        protected virtual void OnEditValueChanged()
        {
            if (IsLoading) return;
            EditValueChanged?.Invoke(this, EventArgs.Empty);
            properties.RaiseEditValueChanged(this);
        }
        /// <summary>Shows the current EditValue in the inner control.</summary>
        protected virtual void UpdateDisplay() { }
        public virtual bool DoValidate() { var e = new CancelEventArgs(); OnValidating(e); if (!e.Cancel) OnValidated(EventArgs.Empty); return !e.Cancel; }
        public virtual bool DoValidate(PopupCloseMode mode) { return DoValidate(); }
        public virtual void Reset() { EditValue = null; }
        public virtual void SelectAll() { }
        /// <summary>
        /// An empty body, so a key sent here is dropped; DevExpress's SendKey makes the editor
        /// handle the key as if it had been pressed in it, as a grid does with the key that opens
        /// an in-place editor.
        /// </summary>
        public virtual void SendKey(Message msg, KeyEventArgs e) { }
        public void RefreshEditValue() { UpdateDisplay(); }
        public virtual void CancelUpdateEditValue() { }
        public void ClosePopupAndFocus() { }
        protected void RaiseInvalidValue(InvalidValueExceptionEventArgs e) { InvalidValue?.Invoke(this, e); }
        protected override void OnEnter(EventArgs e) { base.OnEnter(e); properties.RaiseEnter(this); }
        protected override void OnLeave(EventArgs e) { base.OnLeave(e); properties.RaiseLeave(this); }
        protected override void OnClick(EventArgs e) { base.OnClick(e); properties.RaiseClick(this); }
        protected override void OnDoubleClick(EventArgs e) { base.OnDoubleClick(e); properties.RaiseDoubleClick(this); }
        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e); properties.RaiseKeyDown(this, e);
            if (!e.Handled && EnterMoveNextControl && e.KeyCode == Keys.Enter && !e.Shift && !e.Control) { var f = FindForm(); if (f != null) f.SelectNextControl(this, true, true, true, true); e.Handled = true; }
        }
        protected override void OnKeyPress(KeyPressEventArgs e) { base.OnKeyPress(e); properties.RaiseKeyPress(this, e); }
        /// <summary>Passes the inner control's keys and mouse to the editor's own events.</summary>
        protected void Forward(Control inner)
        {
            inner.KeyDown += (s, e) => OnKeyDown(e);
            inner.KeyUp += (s, e) => OnKeyUp(e);
            inner.KeyPress += (s, e) => OnKeyPress(e);
            inner.Click += (s, e) => OnClick(e);
            inner.DoubleClick += (s, e) => OnDoubleClick(e);
            inner.MouseDown += (s, e) => OnMouseDown(Translate(inner, e));
            inner.MouseUp += (s, e) => OnMouseUp(Translate(inner, e));
            inner.MouseMove += (s, e) => OnMouseMove(Translate(inner, e));
            inner.MouseEnter += (s, e) => OnMouseEnter(e);
            inner.MouseLeave += (s, e) => OnMouseLeave(e);
            inner.MouseWheel += (s, e) => OnMouseWheel(e);
        }
        MouseEventArgs Translate(Control inner, MouseEventArgs e) { var p = PointToClient(inner.PointToScreen(e.Location)); return new MouseEventArgs(e.Button, e.Clicks, p.X, p.Y, e.Delta); }
        protected void ApplyAppearance(Control inner)
        {
            var a = properties.Appearance;
            if (a.Options.UseFont || !a.IsFontDefault) inner.Font = a.Font; else inner.Font = Font;
            if (a.Options.UseForeColor && !a.ForeColor.IsEmpty) inner.ForeColor = a.ForeColor; else inner.ForeColor = ForeColor;
            if (a.Options.UseBackColor && !a.BackColor.IsEmpty) { try { inner.BackColor = a.BackColor; } catch (ArgumentException) { } }
        }
    }

    public class InvalidValueExceptionEventArgs : EventArgs
    {
        public InvalidValueExceptionEventArgs(string errorText, object value) { ErrorText = errorText; Value = value; }
        public string ErrorText { get; set; }
        public object Value { get; private set; }
        public ExceptionMode ExceptionMode { get; set; }
        public Exception Exception { get; set; }
    }
    public delegate void InvalidValueExceptionEventHandler(object sender, InvalidValueExceptionEventArgs e);
    public enum ExceptionMode { DisplayError, ThrowException, NoAction, Ignore }

    /// <summary>A single-line text editor on a TextBox.</summary>
    public class TextEdit : BaseEdit
    {
        protected readonly TextBoxMaskBox box = new TextBoxMaskBox();
        /// <summary>The advanced mode's label (AdvancedModeOptions.Label), shown above the text.</summary>
        readonly Label caption = new Label { Dock = DockStyle.Top, Visible = false, ForeColor = SystemColors.GrayText, BackColor = Color.Transparent, AutoEllipsis = true };
        public TextEdit()
        {
            box.Dock = DockStyle.Fill; box.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            Controls.Add(box); Controls.Add(caption);
            box.TextChanged += (s, e) => { if (!updating) OnUserText(box.Text); OnTextChanged(e); };
            box.Leave += (s, e) => OnBoxLeave();
            Forward(box);
            Size = new Size(100, box.PreferredHeight);
        }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemTextEdit(); }
        public new RepositoryItemTextEdit Properties { get { return (RepositoryItemTextEdit)base.Properties; } }
        public TextBoxMaskBox MaskBox { get { return box; } }
        public override string Text { get { return box == null ? "" : box.Text; } set { if (box != null) EditValue = ParseText(value ?? ""); } }
        public int SelectionStart { get { return box.SelectionStart; } set { box.SelectionStart = value; } }
        public int SelectionLength { get { return box.SelectionLength; } set { box.SelectionLength = value; } }
        public string SelectedText { get { return box.SelectedText; } set { box.SelectedText = value; } }
        public bool CanUndo { get { return box.CanUndo; } }
        public string[] Lines { get { return box.Lines; } set { box.Lines = value; OnUserText(box.Text); } }
        public override void SelectAll() { box.SelectAll(); }
        public void Select(int start, int length) { box.Select(start, length); }
        public void DeselectAll() { box.DeselectAll(); }
        public void Copy() { box.Copy(); }
        public void Cut() { box.Cut(); }
        public void Paste() { box.Paste(); }
        public void Undo() { box.Undo(); }
        public void ScrollToCaret() { box.ScrollToCaret(); }
        public void AppendText(string text) { box.AppendText(text); }
        public void DoNotRaiseEvents() { }
        protected virtual void OnUserText(string text) { SetEditValueCore(ParseText(text), true); }
        protected virtual void OnBoxLeave() { if (!ContainsFocus) UpdateDisplay(); }
        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); if (box.Visible) box.Focus(); }
        /// <summary>Turns typed text into a value: a number for numeric masks, else the text.</summary>
        protected virtual object ParseText(string text)
        {
            // No mask limits what is typed: every text arrives here, and only a numeric mask turns
            // it into a decimal (text that does not parse stays text), whereas DevExpress's masks
            // refuse keystrokes that do not fit the mask.
            object v = text;
            var p = base.Properties as RepositoryItemTextEdit;
            if (p != null && p.IsNumericMask)
            {
                decimal d;
                if (text.Trim().Length == 0) v = null;
                else if (decimal.TryParse(text, NumberStyles.Any, CultureInfo.CurrentCulture, out d)) v = d;
            }
            return Properties.RaiseParseEditValue(v);
        }
        protected virtual string FormatText(object value) { return IsNull(value) ? "" : base.Properties.GetDisplayText(base.Properties.RaiseFormatEditValue(value)); }
        protected override void UpdateDisplay()
        {
            if (box == null) return;
            string t = FormatText(EditValue);
            if (box.Text != t) { updating = true; try { box.Text = t; } finally { updating = false; } }
        }
        protected override void OnPropertiesChanged()
        {
            if (box == null) return;
            var p = base.Properties as RepositoryItemTextEdit;
            box.ReadOnly = base.Properties.ReadOnly;
            if (p != null)
            {
                box.MaxLength = p.MaxLength > 0 ? p.MaxLength : 32767;
                box.PasswordChar = p.PasswordChar; box.CharacterCasing = p.CharacterCasing;
                box.UseSystemPasswordChar = p.UseSystemPasswordChar;
                caption.Text = p.UseAdvancedMode == DefaultBoolean.True ? p.AdvancedModeOptions.Label : ""; caption.Visible = caption.Text.Length > 0;
            }
            var h = base.Properties.Appearance.TextOptions.HAlignment;
            box.TextAlign = h == HorzAlignment.Far ? HorizontalAlignment.Right : h == HorzAlignment.Center ? HorizontalAlignment.Center : HorizontalAlignment.Left;
            ApplyAppearance(box);
            caption.Font = box.Font; caption.Height = box.Font.Height + 2; Height = AutoHeight(Height);
            base.OnPropertiesChanged();
        }
        protected override void OnFontChanged(EventArgs e) { base.OnFontChanged(e); ApplyAppearance(box); caption.Font = box.Font; caption.Height = box.Font.Height + 2; Height = AutoHeight(Height); }
        /// <summary>The label keeps the height of its font's line when a form's scaling has shrunk it below.</summary>
        protected override void OnLayout(LayoutEventArgs e) { if (caption.Height != caption.Font.Height + 2) caption.Height = caption.Font.Height + 2; base.OnLayout(e); }
        /// <summary>DevExpress's AutoHeight (true by default): a one-line editor is high enough for its label and its text box,
        /// whatever lower height its designer or a form's font scaling gives it.</summary>
        protected override void SetBoundsCore(int x, int y, int width, int height, BoundsSpecified specified) { base.SetBoundsCore(x, y, width, AutoHeight(height), specified); }
        int AutoHeight(int height) { return box != null && !box.Multiline && base.Properties != null && base.Properties.AutoHeight ? Math.Max(height, (caption.Text.Length > 0 ? caption.Font.Height + 2 : 0) + box.PreferredHeight) : height; }
    }

    /// <summary>A multi-line text editor.</summary>
    public class MemoEdit : TextEdit
    {
        public MemoEdit() { box.Multiline = true; box.AcceptsReturn = true; box.ScrollBars = ScrollBars.Vertical; box.WordWrap = true; Size = new Size(100, 96); }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemMemoEdit(); }
        public new RepositoryItemMemoEdit Properties { get { return (RepositoryItemMemoEdit)base.Properties; } }
        protected override void OnPropertiesChanged()
        {
            var p = base.Properties as RepositoryItemMemoEdit;
            if (p != null && box != null) { box.ScrollBars = p.ScrollBars; box.WordWrap = p.WordWrap; box.AcceptsReturn = p.AcceptsReturn; box.AcceptsTab = p.AcceptsTab; }
            base.OnPropertiesChanged();
        }
    }

    /// <summary>A text editor with buttons at its sides; raises ButtonPressed and ButtonClick.</summary>
    public class ButtonEdit : TextEdit
    {
        readonly Panel rightPanel = new Panel { Dock = DockStyle.Right, Width = 0 };
        readonly Panel leftPanel = new Panel { Dock = DockStyle.Left, Width = 0 };
        EditorButtonCollection wired;
        bool buttonsDirty = true;
        public ButtonEdit()
        {
            Controls.Add(rightPanel); Controls.Add(leftPanel); box.BringToFront();
            OnPropertiesChanged();
        }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemButtonEdit(); }
        public new RepositoryItemButtonEdit Properties { get { return (RepositoryItemButtonEdit)base.Properties; } }
        public event ButtonPressedEventHandler ButtonClick;
        public event ButtonPressedEventHandler ButtonPressed;
        public void PerformClick(EditorButton button) { OnClickButton(button); }
        protected virtual void OnClickButton(EditorButton button)
        {
            var e = new ButtonPressedEventArgs(button);
            ButtonPressed?.Invoke(this, e); Properties.RaiseButtonPressed(this, e);
            ButtonClick?.Invoke(this, e); Properties.RaiseButtonClick(this, e);
        }
        protected override void OnPropertiesChanged()
        {
            var p = base.Properties as RepositoryItemButtonEdit;
            if (p != null && rightPanel != null)
            {
                if (!ReferenceEquals(wired, p.Buttons)) { wired = p.Buttons; wired.CollectionChanged += (s, e) => { buttonsDirty = true; if (!IsDisposed) BuildButtons(); }; buttonsDirty = true; }
                if (buttonsDirty) BuildButtons();
            }
            base.OnPropertiesChanged();
            // Without a text editor (DisableTextEditor, HideTextEditor) the value is shown and can't be typed.
            if (p != null && box != null && p.TextEditStyle != TextEditStyles.Standard) box.ReadOnly = true;
        }
        void BuildButtons()
        {
            buttonsDirty = false;
            var p = base.Properties as RepositoryItemButtonEdit; if (p == null) return;
            foreach (var panel in new[] { rightPanel, leftPanel }) { foreach (Control c in panel.Controls) c.Dispose(); panel.Controls.Clear(); panel.Width = 0; }
            foreach (var b in p.Buttons)
            {
                if (!b.Visible) continue;
                var btn = new Button { FlatStyle = FlatStyle.Flat, TabStop = false, Dock = b.IsLeft ? DockStyle.Left : DockStyle.Right, Width = b.Width > 0 ? b.Width : 20, Enabled = b.Enabled, Tag = b, Margin = Padding.Empty };
                btn.FlatAppearance.BorderSize = 1;
                if (b.Image != null) btn.Image = b.Image; else btn.Text = b.GetText();
                if (!string.IsNullOrEmpty(b.ToolTip)) new ToolTip().SetToolTip(btn, b.ToolTip);
                var eb = b; btn.Click += (s, e) => OnClickButton(eb);
                var panel = b.IsLeft ? leftPanel : rightPanel;
                var shown = ButtonControl(b, btn);
                panel.Controls.Add(shown); shown.BringToFront(); panel.Width += shown.Width;
            }
        }
        /// <summary>The control that shows a button: the plain button, unless the editor draws that button otherwise.</summary>
        protected virtual Control ButtonControl(EditorButton button, Button plain) { return plain; }
        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.Handled) return;
            var p = base.Properties as RepositoryItemButtonEdit; if (p == null) return;
            foreach (var b in p.Buttons) if (b.Visible && b.Enabled && b.Shortcut != null && b.Shortcut.IsExist && b.Shortcut.Key == e.KeyData) { OnClickButton(b); e.Handled = true; return; }
        }
    }

    /// <summary>A button editor with a drop-down window (ShowPopup, ClosePopup, CloseUp, Closed).</summary>
    public class PopupBaseEdit : ButtonEdit
    {
        PopupWindow dropDown;
        bool closing;
        public PopupBaseEdit()
        {
            box.Click += (s, e) => { if (base.Properties is RepositoryItemPopupBase && ((TextEditStyleOf() != TextEditStyles.Standard) || ((RepositoryItemPopupBase)base.Properties).ShowDropDownOnClick)) TogglePopup(); };
            // The window that a click on the editor brings to the front gives the keyboard to the editor; while the
            // drop-down is open, its list keeps it.
            box.GotFocus += (s, e) => { if (IsPopupOpen) BeginInvoke((MethodInvoker)(() => { if (IsPopupOpen) dropDown.FocusContent(); })); };
        }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemPopupBase(); }
        public new RepositoryItemPopupBase Properties { get { return (RepositoryItemPopupBase)base.Properties; } }
        public bool IsPopupOpen { get { return dropDown != null && dropDown.Visible; } }
        public event EventHandler Popup;
        public event CancelEventHandler QueryPopUp;
        public event CancelEventHandler QueryCloseUp;
        public event CloseUpEventHandler CloseUp;
        public event ClosedEventHandler Closed;
        TextEditStyles TextEditStyleOf() { var p = base.Properties as RepositoryItemButtonEdit; return p == null ? TextEditStyles.Standard : p.TextEditStyle; }
        void TogglePopup() { if (IsPopupOpen) ClosePopup(); else ShowPopup(); }
        protected override void OnClickButton(EditorButton button)
        {
            // The button at ActionButtonIndex opens and closes the drop-down, whatever its kind.
            if (button.Index == Properties.ActionButtonIndex) TogglePopup();
            base.OnClickButton(button);
        }
        protected override void OnKeyDown(KeyEventArgs e)
        {
            if ((e.KeyCode == Keys.Down && e.Alt) || e.KeyCode == Keys.F4) { TogglePopup(); e.Handled = true; return; }
            base.OnKeyDown(e);
        }
        /// <summary>The control shown in the drop-down; null shows none.</summary>
        protected virtual Control CreatePopupControl() { return null; }
        /// <summary>The value the drop-down holds when it closes.</summary>
        protected virtual object GetPopupValue() { return EditValue; }
        public virtual void ShowPopup()
        {
            if (IsPopupOpen || !Enabled) return;
            // A read-only editor opens its drop-down when AllowDropDownWhenReadOnly is True, and by Default only a date
            // editor or a memo's does, as DevExpress documents; the drop-down then takes no pick.
            var allow = Properties.AllowDropDownWhenReadOnly;
            if (Properties.ReadOnly && !(allow == DefaultBoolean.True || allow == DefaultBoolean.Default && (this is DateEdit || this is MemoExEdit))) return;
            var q = new CancelEventArgs(); QueryPopUp?.Invoke(this, q); Properties.RaiseQueryPopUp(this, q); if (q.Cancel) return;
            var c = CreatePopupControl(); if (c == null) return;
            var host = new ToolStripControlHost(c) { Margin = Padding.Empty, Padding = Padding.Empty, AutoSize = false, Size = c.Size };
            dropDown = new PopupWindow { Padding = Padding.Empty, AutoSize = true, Editor = this };
            dropDown.Items.Add(host);
            dropDown.Closed += (s, e) => { if (!closing) FinishPopup(false, PopupCloseMode.Cancel); };
            dropDown.Show(this, new Point(0, Height));
            dropDown.FocusContent();
            Popup?.Invoke(this, EventArgs.Empty); Properties.RaisePopup(this);
        }
        public void ClosePopup() { if (IsPopupOpen) FinishPopup(true, PopupCloseMode.Normal); }
        public void CancelPopup() { if (IsPopupOpen) FinishPopup(false, PopupCloseMode.Cancel); }
        protected void FinishPopup(bool accept, PopupCloseMode mode)
        {
            if (closing || dropDown == null) return;
            closing = true;
            try
            {
                var q = new CancelEventArgs(); QueryCloseUp?.Invoke(this, q); Properties.RaiseQueryCloseUp(this, q);
                if (q.Cancel && dropDown.Visible) return;
                object value = accept ? GetPopupValue() : EditValue;
                var args = new CloseUpEventArgs(value, accept, mode);
                CloseUp?.Invoke(this, args); Properties.RaiseCloseUp(this, args);
                var dd = dropDown; dropDown = null;
                if (dd.Visible) dd.Close();
                ReleaseKeyboard(dd);
                dd.Dispose();
                if (args.AcceptValue && !Properties.ReadOnly) { SetEditValueCore(args.Value, true, true); UpdateDisplay(); }
                if (box.Visible && !box.IsDisposed) box.Focus();
                var ce = new ClosedEventArgs(mode);
                Closed?.Invoke(this, ce); Properties.RaiseClosed(this, ce);
            }
            finally { closing = false; }
        }
        protected int PopupWidth(int minimum) { return Math.Max(Width, Math.Max(minimum, Properties.PopupFormMinSize.Width)); }
        /// <summary>Mono's Windows Forms keeps a shown drop-down as the keyboard capture after it closes (only its menu
        /// tracking lets go), so keys would go on to the closed drop-down and the next click would reach it disposed;
        /// the drop-down lets go of the keyboard here, as Mono's own menus do.</summary>
        static void ReleaseKeyboard(ToolStrip strip) { PopupWindow.SetKeyboard(strip, false); }
    }

    /// <summary>A popup editor's drop-down window. While it is open it has the keyboard, as the editor's popup does:
    /// Esc closes it, and every other key goes on to the control it shows (the list's arrows move its highlighted item,
    /// Enter chooses it), where a menu's drop-down would take the arrows and Enter for its own items.</summary>
    internal class PopupWindow : ToolStripDropDown
    {
        internal Control Editor;
        protected override bool ProcessDialogKey(Keys keyData) { return keyData == Keys.Escape && base.ProcessDialogKey(keyData); }

        /// <summary>Another window coming to the front closes the drop-down, but its own editor's window does not (the
        /// first click into a window that was shown without being brought to the front both opens the drop-down and
        /// brings the window to the front); the drop-down then keeps the keyboard.</summary>
        protected override void OnClosing(ToolStripDropDownClosingEventArgs e)
        {
            if (e.CloseReason == ToolStripDropDownCloseReason.AppFocusChange && Editor != null && Form.ActiveForm != null && Form.ActiveForm == Editor.TopLevelControl)
            {
                e.Cancel = true;
                BeginInvoke((MethodInvoker)(() => { if (Visible) { SetKeyboard(this, true); FocusContent(); } }));
            }
            base.OnClosing(e);
        }

        /// <summary>The keys go to the drop-down's control, or to the first one that a panel holds (the date editor's calendar).</summary>
        internal void FocusContent()
        {
            if (Items.Count == 0 || !(Items[0] is ToolStripControlHost host)) return;
            var target = host.Control; while (!target.CanSelect && target.Controls.Count > 0) target = target.Controls[0];
            target.Focus();
        }

        internal static void SetKeyboard(ToolStrip strip, bool active)
        {
            var property = typeof(ToolStrip).GetProperty("KeyboardActive", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic);
            if (property != null) property.SetValue(strip, active, null);
        }
    }

    /// <summary>A list that closes its owner's drop-down on click or Enter. With no item chosen yet, Down or Up chooses
    /// the first item, as the editor's popup does (the list would start from its first item and skip it).</summary>
    internal class PopupList : ListBox
    {
        public PopupList(PopupBaseEdit owner, Action<bool> finish)
        {
            IntegralHeight = false; BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            MouseClick += (s, e) => { if (IndexFromPoint(e.Location) >= 0) finish(true); };
            KeyDown += (s, e) => { if (e.KeyCode == Keys.Enter) { finish(true); e.Handled = true; } else if (e.KeyCode == Keys.Escape) { finish(false); e.Handled = true; } };
        }

        public override bool PreProcessMessage(ref Message msg)
        {
            var key = (Keys)(int)msg.WParam;
            if (msg.Msg != 0x100 || (key != Keys.Down && key != Keys.Up) || Items.Count == 0 || SelectedIndex >= 0) return base.PreProcessMessage(ref msg);
            SelectedIndex = 0;
            return true;
        }
    }

    /// <summary>A combo box: a text editor whose drop-down lists Properties.Items.</summary>
    public class ComboBoxEdit : PopupBaseEdit
    {
        int lastIndex = -1;
        public ComboBoxEdit() { box.KeyDown += (s, e) => { if (!e.Alt && (e.KeyCode == Keys.Down || e.KeyCode == Keys.Up) && !IsPopupOpen && !Properties.ReadOnly) { int n = Properties.Items.Count; if (n > 0) { int i = SelectedIndex + (e.KeyCode == Keys.Down ? 1 : -1); if (i >= 0 && i < n) SetEditValueCore(ItemValue(Properties.Items[i]), true); } e.Handled = true; } }; }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemComboBox(); }
        public new RepositoryItemComboBox Properties { get { return (RepositoryItemComboBox)base.Properties; } }
        public event EventHandler SelectedIndexChanged;
        public event EventHandler SelectedValueChanged;
        public event ListBoxDrawItemEventHandler DrawItem;
        protected virtual object ItemValue(object item) { return item; }
        protected virtual int IndexOfValue(object value)
        {
            if (IsNull(value)) return -1;
            var items = Properties.Items;
            int i = items.IndexOf(value); if (i >= 0) return i;
            string s = Convert.ToString(value);
            for (i = 0; i < items.Count; i++) if (Convert.ToString(ItemValue(items[i])) == s) return i;
            return -1;
        }
        public int SelectedIndex
        {
            get { return IndexOfValue(EditValue); }
            set { EditValue = value >= 0 && value < Properties.Items.Count ? ItemValue(Properties.Items[value]) : null; }
        }
        public object SelectedItem
        {
            get { int i = SelectedIndex; return i >= 0 ? Properties.Items[i] : EditValue; }
            set { EditValue = value == null ? null : ItemValue(value); }
        }
        protected override void OnEditValueChanged()
        {
            int i = SelectedIndex;
            base.OnEditValueChanged();
            if (i != lastIndex) { lastIndex = i; if (!IsLoading) OnSelectedIndexChanged(EventArgs.Empty); }
            if (!IsLoading) { SelectedValueChanged?.Invoke(this, EventArgs.Empty); Properties.RaiseSelectedValueChanged(this); }
        }
        protected virtual void OnSelectedIndexChanged(EventArgs e) { SelectedIndexChanged?.Invoke(this, e); Properties.RaiseSelectedIndexChanged(this); }
        protected override object ParseText(string text)
        {
            int i = -1; var items = Properties.Items;
            for (int k = 0; k < items.Count; k++) if (Convert.ToString(items[k]) == text) { i = k; break; }
            return i >= 0 ? ItemValue(items[i]) : Properties.RaiseParseEditValue(text);
        }
        PopupList list;
        protected override Control CreatePopupControl()
        {
            list = new PopupList(this, ok => FinishPopup(ok, ok ? PopupCloseMode.Normal : PopupCloseMode.Cancel));
            list.Font = box.Font;
            if (Properties.DropDownItemHeight > 0 || DrawItem != null)
            {
                list.DrawMode = DrawMode.OwnerDrawFixed; if (Properties.DropDownItemHeight > 0) list.ItemHeight = Properties.DropDownItemHeight;
                list.DrawItem += (s, e) =>
                {
                    if (e.Index < 0) return;
                    var a = new ListBoxDrawItemEventArgs(e.Graphics, Properties.AppearanceDropDown, e.Bounds, list.Items[e.Index], e.Index, e.State);
                    DrawItem?.Invoke(this, a);
                    if (a.Handled) return;
                    e.DrawBackground(); TextRenderer.DrawText(e.Graphics, list.GetItemText(list.Items[e.Index]), e.Font, e.Bounds, e.ForeColor, TextFormatFlags.VerticalCenter);
                };
            }
            var items = new List<object>(); foreach (var o in Properties.Items) items.Add(o);
            if (Properties.Sorted) items.Sort((a, b) => string.Compare(Convert.ToString(a), Convert.ToString(b), StringComparison.CurrentCulture));
            list.Items.AddRange(items.ToArray());
            int i = SelectedIndex; if (i >= 0) list.SelectedItem = Properties.Items[i];
            int rows = Math.Max(1, Math.Min(items.Count, Properties.DropDownRows > 0 ? Properties.DropDownRows : 7));
            list.Size = new Size(PopupWidth(60), rows * list.ItemHeight + 4);
            return list;
        }
        protected override object GetPopupValue() { return list != null && list.SelectedItem != null ? ItemValue(list.SelectedItem) : EditValue; }
    }

    /// <summary>
    /// No code of its own, so it acts as a plain combo box, unlike DevExpress's MRUEdit, which adds
    /// each newly entered value to its list of items.
    /// </summary>
    public class MRUEdit : ComboBoxEdit { }

    public class ListBoxDrawItemEventArgs : EventArgs
    {
        public ListBoxDrawItemEventArgs(Graphics graphics, AppearanceObject appearance, Rectangle bounds, object item, int index, DrawItemState state)
        { Graphics = graphics; Appearance = appearance; Bounds = bounds; Item = item; Index = index; State = state; }
        public Graphics Graphics { get; private set; }
        public AppearanceObject Appearance { get; private set; }
        public Rectangle Bounds { get; private set; }
        public object Item { get; private set; }
        public int Index { get; private set; }
        public DrawItemState State { get; private set; }
        public bool Handled { get; set; }
    }
    public delegate void ListBoxDrawItemEventHandler(object sender, ListBoxDrawItemEventArgs e);

    /// <summary>A combo box whose items are ImageComboBoxItem (description shown, Value returned).</summary>
    public class ImageComboBoxEdit : ComboBoxEdit
    {
        /// <summary>
        /// Its drop-down is ComboBoxEdit's list, which shows no images, while DevExpress's
        /// ImageComboBoxEdit draws each item's image from its image lists beside the description.
        /// </summary>
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemImageComboBox(); }
        public new RepositoryItemImageComboBox Properties { get { return (RepositoryItemImageComboBox)base.Properties; } }
        protected override object ItemValue(object item) { var i = item as ImageComboBoxItem; return i != null ? i.Value : item; }
        protected override int IndexOfValue(object value)
        {
            var items = Properties.Items;
            for (int i = 0; i < items.Count; i++) if (RepositoryItemLookUpEditBase.ValuesEqual(items[i].Value, value)) return i;
            return -1;
        }
        protected override object ParseText(string text)
        {
            foreach (ImageComboBoxItem i in Properties.Items) if (i.Description == text) return i.Value;
            return EditValue;
        }
        public new ImageComboBoxItem SelectedItem { get { int i = SelectedIndex; return i >= 0 ? Properties.Items[i] : null; } set { EditValue = value == null ? null : value.Value; } }
    }

    /// <summary>Base of look-ups: EditValue is the ValueMember of the chosen row, the text its DisplayMember.</summary>
    public class LookUpEditBase : PopupBaseEdit
    {
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemLookUpEditBase(); }
        public new RepositoryItemLookUpEditBase Properties { get { return (RepositoryItemLookUpEditBase)base.Properties; } }
        public object GetSelectedDataRow() { return Properties.GetDataSourceRowByKeyValue(EditValue); }
        public object GetColumnValue(string fieldName) { return RepositoryItemLookUpEditBase.GetFieldValue(GetSelectedDataRow(), fieldName); }
        public object GetColumnValue(LookUpColumnInfo column) { return column == null ? null : GetColumnValue(column.FieldName); }
        public int ItemIndex
        {
            get { return IsNull(EditValue) ? -1 : Properties.GetIndexByKeyValue(EditValue); }
            set { var r = Properties.GetDataSourceRowByIndex(value); EditValue = r == null ? null : RepositoryItemLookUpEditBase.GetFieldValue(r, Properties.KeyMember); }
        }
        public object SelectedItem { get { return GetSelectedDataRow(); } }
        protected override object ParseText(string text)
        {
            if (text.Length == 0) return null;
            var r = Properties.GetDataSourceRowByDisplayValue(text);
            if (r != null) return RepositoryItemLookUpEditBase.GetFieldValue(r, Properties.KeyMember);
            var e = new ProcessNewValueEventArgs(text);
            if (Properties.RaiseProcessNewValue(this, e)) { r = Properties.GetDataSourceRowByDisplayValue(e.DisplayValue); if (r != null) return RepositoryItemLookUpEditBase.GetFieldValue(r, Properties.KeyMember); }
            return EditValue;
        }
        protected override void OnBoxLeave() { UpdateDisplay(); }
        ListView view;
        protected virtual IList<LookUpColumnInfo> PopupColumns() { return new[] { new LookUpColumnInfo(Properties.ShownMember, Properties.ShownMember, 100) }; }
        protected override Control CreatePopupControl()
        {
            view = new PopupListView { View = View.Details, FullRowSelect = true, MultiSelect = false, HideSelection = false, GridLines = Properties.ShowLines, Font = box.Font };
            view.HeaderStyle = Properties.ShowHeader ? ColumnHeaderStyle.Nonclickable : ColumnHeaderStyle.None;
            var cols = PopupColumns();
            int total = 0;
            foreach (var c in cols) { var h = view.Columns.Add(string.IsNullOrEmpty(c.Caption) ? c.FieldName : c.Caption, c.Width > 0 ? c.Width : 100); h.TextAlign = c.Alignment == HorzAlignment.Far ? HorizontalAlignment.Right : c.Alignment == HorzAlignment.Center ? HorizontalAlignment.Center : HorizontalAlignment.Left; total += h.Width; }
            var rows = Properties.GetRows();
            int sel = ItemIndex;
            for (int r = 0; r < rows.Count; r++)
            {
                var cells = new string[cols.Count];
                for (int k = 0; k < cols.Count; k++)
                {
                    var v = RepositoryItemLookUpEditBase.GetFieldValue(rows[r], cols[k].FieldName);
                    cells[k] = IsNull(v) ? "" : !string.IsNullOrEmpty(cols[k].FormatString) ? new FormatInfo { FormatString = cols[k].FormatString }.GetDisplayText(v) : Convert.ToString(v);
                }
                var item = new ListViewItem(cells) { Tag = r };
                view.Items.Add(item);
                if (r == sel) { item.Selected = true; item.Focused = true; }
            }
            if (cols.Count == 1) view.Columns[0].Width = Math.Max(PopupWidth(60) - 24, view.Columns[0].Width);
            int visibleRows = Math.Max(1, Math.Min(rows.Count, Properties.DropDownRows > 0 ? Properties.DropDownRows : 7));
            int itemH = view.Font.Height + 4;
            view.Size = new Size(PopupWidth(Math.Min(total + 24, 800)), (visibleRows + (Properties.ShowHeader ? 1 : 0)) * itemH + 8);
            if (sel >= 0 && sel < view.Items.Count) view.EnsureVisible(sel);
            view.MouseClick += (s, e) => { if (view.GetItemAt(e.X, e.Y) != null) FinishPopup(true, PopupCloseMode.Normal); };
            view.KeyDown += (s, e) => { if (e.KeyCode == Keys.Enter) { FinishPopup(true, PopupCloseMode.Normal); e.Handled = true; } else if (e.KeyCode == Keys.Escape) { FinishPopup(false, PopupCloseMode.Cancel); e.Handled = true; } };
            return view;
        }
        protected override object GetPopupValue()
        {
            if (view == null || view.SelectedItems.Count == 0) return EditValue;
            var r = Properties.GetDataSourceRowByIndex((int)view.SelectedItems[0].Tag);
            return r == null ? EditValue : RepositoryItemLookUpEditBase.GetFieldValue(r, Properties.KeyMember);
        }
    }

    /// <summary>A look-up's list: with no row chosen yet, Down or Up chooses the first row, as the look-up's popup does
    /// (the list would start from its first row and skip it).</summary>
    internal class PopupListView : ListView
    {
        public override bool PreProcessMessage(ref Message msg)
        {
            var key = (Keys)(int)msg.WParam;
            if (msg.Msg != 0x100 || (key != Keys.Down && key != Keys.Up) || Items.Count == 0 || SelectedItems.Count > 0) return base.PreProcessMessage(ref msg);
            Items[0].Selected = true; Items[0].Focused = true;
            return true;
        }
    }

    public class LookUpEdit : LookUpEditBase
    {
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemLookUpEdit(); }
        public new RepositoryItemLookUpEdit Properties { get { return (RepositoryItemLookUpEdit)base.Properties; } }
        protected override IList<LookUpColumnInfo> PopupColumns()
        {
            var l = new List<LookUpColumnInfo>(); foreach (var c in Properties.Columns) if (c.Visible) l.Add(c);
            // When no column is visible, an empty Columns included, the drop-down shows only the
            // ShownMember field; DevExpress's LookUpEdit fills an empty Columns collection with a
            // column for each field of its data source.
            return l.Count > 0 ? l : base.PopupColumns();
        }
    }
    /// <summary>
    /// No code of its own: its drop-down is LookUpEditBase's one-column list, not the grid with a
    /// search box that DevExpress's SearchLookUpEdit shows.
    /// </summary>
    public class SearchLookUpEdit : LookUpEditBase { }
    /// <summary>
    /// No code of its own: its drop-down is LookUpEditBase's one-column list, not the grid control
    /// that DevExpress's GridLookUpEdit shows.
    /// </summary>
    public class GridLookUpEdit : LookUpEditBase { }

    /// <summary>A combo whose drop-down is a checked list: the items' check states are the value; EditValue is the
    /// checked values joined by SeparatorChar, and setting EditValue checks the items it names.</summary>
    public class CheckedComboBoxEdit : PopupBaseEdit
    {
        CheckedListBox list;
        bool syncing;
        ComboBoxItemCollection hooked;
        public CheckedComboBoxEdit() { }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemCheckedComboBoxEdit(); }
        public new RepositoryItemCheckedComboBoxEdit Properties { get { return (RepositoryItemCheckedComboBoxEdit)base.Properties; } }
        public event ItemCheckEventHandler ItemCheck;
        public void CheckAll() { SetAll(CheckState.Checked); }
        public void UnCheckAll() { SetAll(CheckState.Unchecked); }
        void SetAll(CheckState s) { syncing = true; try { foreach (CheckedListBoxItem i in Properties.Items) i.CheckState = s; } finally { syncing = false; } OnItemsChanged(); }
        public void SetEditValue(object value) { EditValue = value; }
        public new void RefreshEditValue() { OnItemsChanged(); }
        /// <summary>Follows the items: their checks give EditValue and the text.</summary>
        void OnItemsChanged()
        {
            if (syncing) return;
            syncing = true;
            try { SetEditValueCore(Properties.GetCheckedItems(), false); UpdateDisplay(); }
            finally { syncing = false; }
        }
        void Hook()
        {
            var items = Properties.Items;
            if (!ReferenceEquals(hooked, items)) { hooked = items; items.CollectionChanged += (s, e) => { Hook(); OnItemsChanged(); }; }
            foreach (CheckedListBoxItem i in items) i.StateChanged = x => OnItemsChanged();
        }
        protected override void OnPropertiesChanged() { if (Properties != null) Hook(); base.OnPropertiesChanged(); }
        protected override void OnEditValueChanged()
        {
            if (!syncing) { syncing = true; try { Properties.CheckByValue(EditValue); UpdateDisplay(); } finally { syncing = false; } }
            base.OnEditValueChanged();
        }
        protected override string FormatText(object value)
        {
            string t = Properties.GetCheckedItemsText();
            return t.Length > 0 || Properties.Items.Count > 0 ? t : base.FormatText(value);
        }
        protected override object ParseText(string text) { return EditValue; }
        protected override Control CreatePopupControl()
        {
            list = new CheckedListBox { CheckOnClick = true, IntegralHeight = false, Font = box.Font, BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle };
            // Only the items are listed: no "(Select All)" item heads the list as in DevExpress's
            // CheckedComboBoxEdit by default, and there are no OK or Cancel buttons; Enter closes
            // the drop-down and keeps the checks.
            foreach (CheckedListBoxItem i in Properties.Items) list.Items.Add(i, i.CheckState);
            list.ItemCheck += (s, e) =>
            {
                if (Properties.ReadOnly) { e.NewValue = e.CurrentValue; return; }
                var item = (CheckedListBoxItem)list.Items[e.Index];
                var a = new ItemCheckEventArgs(e.Index, e.NewValue);
                BeginInvoke((Action)(() => { item.CheckState = a.State; ItemCheck?.Invoke(this, a); Properties.RaiseItemCheck(this, a); }));
            };
            list.KeyDown += (s, e) => { if (e.KeyCode == Keys.Enter) { FinishPopup(true, PopupCloseMode.Normal); e.Handled = true; } };
            int rows = Math.Max(1, Math.Min(Properties.Items.Count, Properties.DropDownRows > 0 ? Properties.DropDownRows : 7));
            list.Size = new Size(PopupWidth(80), rows * (list.ItemHeight + 2) + 6);
            return list;
        }
        protected override object GetPopupValue() { return Properties.GetCheckedItems(); }
    }

    /// <summary>A date editor: EditValue is a DateTime or null; the drop-down is a month calendar.</summary>
    public class DateEdit : PopupBaseEdit
    {
        MonthCalendar calendar;
        object popupValue;
        public DateEdit() { }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemDateEdit(); }
        public new RepositoryItemDateEdit Properties { get { return (RepositoryItemDateEdit)base.Properties; } }
        public event EventHandler DateTimeChanged;
        public DateTime DateTime
        {
            get { var v = EditValue; if (v is DateTime) return (DateTime)v; DateTime d; return v != null && !(v is DBNull) && DateTime.TryParse(Convert.ToString(v), out d) ? d : DateTime.MinValue; }
            set { EditValue = value; }
        }
        /// <summary>
        /// Of type DateTime and read-only here, returning the same value as DateTime; DevExpress's
        /// DateEdit.DateTimeOffset is a settable System.DateTimeOffset.
        /// </summary>
        public DateTime DateTimeOffset { get { return DateTime; } }
        protected override void OnEditValueChanged() { base.OnEditValueChanged(); if (IsLoading) return; DateTimeChanged?.Invoke(this, EventArgs.Empty); Properties.RaiseDateTimeChanged(this); }
        protected override object ParseText(string text)
        {
            if (text.Trim().Length == 0) return null;
            DateTime d;
            string fmt = Properties.EffectiveFormat;
            if (fmt.Length > 1 && DateTime.TryParseExact(text, fmt, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, out d)) return d;
            if (DateTime.TryParse(text, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, out d)) return d;
            return EditValue;
        }
        protected override Control CreatePopupControl()
        {
            // The drop-down's own font (AppearanceDropDown's) from the start, as the calendar grows with its font:
            // measured at another one it outgrew the panel once shown. Mono's calendar makes each row of days as tall as
            // its font's Height and leaves out a day whose line is taller: at the menu font (11 pt) it drew no days.
            var panel = new Panel { BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, Font = Properties.AppearanceDropDown.Font };
            calendar = new MonthCalendar { MaxSelectionCount = 1, Location = new Point(0, 0) };
            var min = Properties.MinValue; var max = Properties.MaxValue;
            if (min > calendar.MinDate && min < calendar.MaxDate) calendar.MinDate = min.Date;
            if (max > calendar.MinDate && max < calendar.MaxDate && max > min) calendar.MaxDate = max.Date;
            var cur = EditValue is DateTime ? (DateTime)EditValue : DateTime.Today;
            if (cur >= calendar.MinDate && cur <= calendar.MaxDate) calendar.SetDate(cur);
            popupValue = EditValue;
            calendar.DateSelected += (s, e) => { popupValue = Combine(e.Start); FinishPopup(true, PopupCloseMode.Normal); };
            calendar.KeyDown += (s, e) => { if (e.KeyCode == Keys.Enter) { popupValue = Combine(calendar.SelectionStart); FinishPopup(true, PopupCloseMode.Normal); } else if (e.KeyCode == Keys.Escape) FinishPopup(false, PopupCloseMode.Cancel); };
            panel.Controls.Add(calendar);
            var size = calendar.Size;
            var today = new Button { Text = "Today", Location = new Point(4, size.Height + 2), Width = 70 };
            today.Click += (s, e) => { popupValue = Combine(DateTime.Today); FinishPopup(true, PopupCloseMode.Normal); };
            panel.Controls.Add(today);
            if (Properties.ShowClear)
            {
                var clear = new Button { Text = "Clear", Location = new Point(size.Width - 74, size.Height + 2), Width = 70 };
                clear.Click += (s, e) => { popupValue = null; FinishPopup(true, PopupCloseMode.Normal); };
                panel.Controls.Add(clear);
            }
            panel.Size = new Size(size.Width + 2, size.Height + today.Height + 6);
            return panel;
        }
        DateTime Combine(DateTime date) { var old = EditValue is DateTime ? (DateTime)EditValue : DateTime.MinValue; return date.Date + old.TimeOfDay; }
        protected override object GetPopupValue() { return popupValue; }
    }

    /// <summary>A time editor: EditValue is a DateTime whose time part the user types or spins.</summary>
    public class TimeEdit : ButtonEdit
    {
        public TimeEdit() { EditValue = DateTime.Today; }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemTimeEdit(); }
        public new RepositoryItemTimeEdit Properties { get { return (RepositoryItemTimeEdit)base.Properties; } }
        public DateTime Time { get { return EditValue is DateTime ? (DateTime)EditValue : DateTime.MinValue; } set { EditValue = value; } }
        protected override object ParseText(string text)
        {
            DateTime d; TimeSpan t;
            if (text.Trim().Length == 0) return null;
            if (TimeSpan.TryParse(text, out t)) return DateTime.Today + t;
            if (DateTime.TryParse(text, out d)) return d;
            return EditValue;
        }
        protected override void OnClickButton(EditorButton button)
        {
            // Each spin step moves the time by one minute, whatever the caret is on; DevExpress's
            // TimeEdit steps the part of the time (hours, minutes or seconds) that the caret is
            // in.
            if (button.Kind == ButtonPredefines.SpinUp || button.Kind == ButtonPredefines.SpinDown) { if (!Properties.ReadOnly) SetEditValueCore(Time.AddMinutes(button.Kind == ButtonPredefines.SpinUp ? 1 : -1), false); }
            base.OnClickButton(button);
        }
    }

    /// <summary>A number editor: EditValue is a decimal kept between MinValue and MaxValue; the buttons and arrow keys step it.</summary>
    public class SpinEdit : ButtonEdit
    {
        public SpinEdit() { EditValue = 0m; box.TextAlign = HorizontalAlignment.Right; }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemSpinEdit(); }
        public new RepositoryItemSpinEdit Properties { get { return (RepositoryItemSpinEdit)base.Properties; } }
        public decimal Value
        {
            get { var v = EditValue; if (IsNull(v)) return 0m; try { return Convert.ToDecimal(v, CultureInfo.CurrentCulture); } catch (FormatException) { return 0m; } }
            set { EditValue = Clamp(value); }
        }
        decimal Clamp(decimal v)
        {
            var p = Properties;
            if (p.MaxValue > p.MinValue || (p.MaxValue == p.MinValue && p.MaxValue != 0)) { if (v < p.MinValue) v = p.MinValue; if (v > p.MaxValue) v = p.MaxValue; }
            if (!p.IsFloatValue) v = Math.Round(v);
            return v;
        }
        protected override object ParseText(string text)
        {
            decimal d;
            if (text.Trim().Length == 0) return Properties.AllowNullInput == DefaultBoolean.True ? null : (object)0m;
            if (decimal.TryParse(text, NumberStyles.Any, CultureInfo.CurrentCulture, out d)) return d;
            return EditValue;
        }
        protected override string FormatText(object value)
        {
            if (value is IFormattable && string.IsNullOrEmpty(Properties.DisplayFormat.FormatString) && !Properties.IsNumericMask)
                return ((IFormattable)value).ToString(Properties.IsFloatValue ? "G" : "0", CultureInfo.CurrentCulture);
            return base.FormatText(value);
        }
        protected override void OnBoxLeave() { if (!IsNull(EditValue)) { var c = Clamp(Value); if (c != Value || !(EditValue is decimal)) SetEditValueCore(c, true); } base.OnBoxLeave(); }
        public void Spin(bool up)
        {
            if (Properties.ReadOnly) return;
            if (Properties.RaiseSpin(this, up)) return;
            SetEditValueCore(Clamp(Value + (up ? Properties.Increment : -Properties.Increment)), false);
        }
        /// <summary>The spin button (the first, whatever its kind) shows two arrows, one above the other, in one narrow
        /// button: the upper one increments the value, the lower one decrements it.</summary>
        protected override Control ButtonControl(EditorButton button, Button plain)
        {
            if (button.Index != 0) return plain;
            var spin = new Panel { Dock = plain.Dock, Width = button.Width > 0 ? button.Width : 17, Margin = Padding.Empty };
            foreach (var up in new[] { false, true })
            {
                var arrow = new Button { FlatStyle = FlatStyle.Flat, TabStop = false, Dock = up ? DockStyle.Top : DockStyle.Fill, Enabled = button.Enabled, Margin = Padding.Empty };
                arrow.FlatAppearance.BorderSize = 1;
                bool isUp = up; arrow.Click += (s, e) => Spin(isUp);
                arrow.Paint += (s, e) =>
                {
                    int x = arrow.Width / 2, y = arrow.Height / 2, d = isUp ? -1 : 1;
                    e.Graphics.FillPolygon(arrow.Enabled ? SystemBrushes.ControlText : SystemBrushes.GrayText, new[] { new Point(x - 3, y - d * 2), new Point(x + 4, y - d * 2), new Point(x, y + d * 2) });
                };
                spin.Controls.Add(arrow);
                if (up) spin.Resize += (s, e) => arrow.Height = spin.Height / 2;
            }
            plain.Dispose();
            return spin;
        }
        protected override void OnClickButton(EditorButton button)
        {
            if (button.Kind == ButtonPredefines.SpinUp || button.Kind == ButtonPredefines.SpinDown || button.Kind == ButtonPredefines.SpinRight || button.Kind == ButtonPredefines.SpinLeft)
                Spin(button.Kind == ButtonPredefines.SpinUp || button.Kind == ButtonPredefines.SpinRight);
            base.OnClickButton(button);
        }
        protected override void OnKeyDown(KeyEventArgs e)
        {
            if (!e.Alt && (e.KeyCode == Keys.Up || e.KeyCode == Keys.Down)) { Spin(e.KeyCode == Keys.Up); e.Handled = true; return; }
            base.OnKeyDown(e);
        }
        protected override void OnMouseWheel(MouseEventArgs e) { base.OnMouseWheel(e); if (ContainsFocus && Properties.AllowMouseWheelSpin) Spin(e.Delta > 0); }
    }
    /// <summary>
    /// Only a spin editor here, with no calculator drop-down; DevExpress's CalcEdit opens a
    /// calculator to work out its value.
    /// </summary>
    public class CalcEdit : SpinEdit { }

    /// <summary>A text editor shown as a link; a click raises OpenLink and, unless handled, opens the link.</summary>
    public class HyperLinkEdit : ButtonEdit
    {
        public HyperLinkEdit()
        {
            box.ForeColor = Color.Blue; box.Cursor = Cursors.Hand;
            box.Click += (s, e) => { if (Properties.SingleClick) ShowBrowser(); };
            box.DoubleClick += (s, e) => { if (!Properties.SingleClick) ShowBrowser(); };
        }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemHyperLinkEdit(); }
        public new RepositoryItemHyperLinkEdit Properties { get { return (RepositoryItemHyperLinkEdit)base.Properties; } }
        public event OpenLinkEventHandler OpenLink;
        public void ShowBrowser()
        {
            var e = new OpenLinkEventArgs(EditValue);
            OpenLink?.Invoke(this, e); Properties.RaiseOpenLink(this, e);
            if (e.Handled || IsNull(e.EditValue)) return;
            try { System.Diagnostics.Process.Start(Convert.ToString(e.EditValue)); } catch (Exception ex) { MessageBox.Show(ex.Message); }
        }
        protected override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            if (box != null) { box.Font = new Font(box.Font, FontStyle.Underline); if (!Properties.LinkColor.IsEmpty) box.ForeColor = Properties.LinkColor; else box.ForeColor = Color.Blue; }
        }
    }

    /// <summary>A text editor whose drop-down is a large multi-line box.</summary>
    public class MemoExEdit : PopupBaseEdit
    {
        TextBox memo;
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemMemoExEdit(); }
        public new RepositoryItemMemoExEdit Properties { get { return (RepositoryItemMemoExEdit)base.Properties; } }
        protected override Control CreatePopupControl()
        {
            memo = new TextBox { Multiline = true, AcceptsReturn = true, ScrollBars = Properties.ScrollBars, WordWrap = Properties.WordWrap, ReadOnly = Properties.ReadOnly, Text = Convert.ToString(EditValue), Font = box.Font };
            var min = Properties.PopupFormMinSize;
            memo.Size = new Size(Math.Max(Width, Math.Max(min.Width, 250)), Math.Max(min.Height, 150));
            // The drop-down is this text box alone, without the OK and Cancel buttons of
            // DevExpress's MemoExEdit: Ctrl+Enter keeps the text and Esc drops it.
            memo.KeyDown += (s, e) => { if (e.KeyCode == Keys.Escape) FinishPopup(false, PopupCloseMode.Cancel); else if (e.KeyCode == Keys.Enter && e.Control) FinishPopup(true, PopupCloseMode.Normal); };
            return memo;
        }
        protected override object GetPopupValue() { return memo == null ? EditValue : memo.Text; }
    }

    /// <summary>A check box editor: Checked and EditValue (ValueChecked / ValueUnchecked), CheckedChanged.</summary>
    public class CheckEdit : BaseEdit
    {
        readonly CheckBox check = new CheckBox { Dock = DockStyle.Fill, AutoCheck = false, UseVisualStyleBackColor = true };
        bool lastChecked;
        CheckState lastState;
        public CheckEdit()
        {
            Controls.Add(check);
            check.Click += (s, e) => { if (!Properties.ReadOnly) Toggle(); };
            Forward(check);
            SetEditValueCore(false, false);
            Size = new Size(75, 20);
        }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemCheckEdit(); }
        public new RepositoryItemCheckEdit Properties { get { return (RepositoryItemCheckEdit)base.Properties; } }
        public event EventHandler CheckedChanged;
        public event EventHandler CheckStateChanged;
        public override string Text { get { return Properties == null ? "" : Properties.Caption; } set { if (Properties != null) Properties.Caption = value; } }
        public bool Checked { get { return CheckState == CheckState.Checked; } set { CheckState = value ? CheckState.Checked : CheckState.Unchecked; } }
        public CheckState CheckState { get { return Properties.GetStateByValue(EditValue); } set { EditValue = Properties.GetValueByState(value); } }
        void Toggle()
        {
            var s = CheckState;
            var next = s == CheckState.Checked ? (Properties.AllowGrayed ? CheckState.Indeterminate : CheckState.Unchecked) : s == CheckState.Indeterminate ? CheckState.Unchecked : CheckState.Checked;
            SetEditValueCore(Properties.GetValueByState(next), true);
            UpdateDisplay();
        }
        protected override void OnEditValueChanged()
        {
            base.OnEditValueChanged();
            var st = CheckState;
            if (IsLoading) return;
            if (st != lastState) { lastState = st; CheckStateChanged?.Invoke(this, EventArgs.Empty); Properties.RaiseCheckStateChanged(this); }
            bool c = st == CheckState.Checked;
            if (c != lastChecked) { lastChecked = c; OnCheckedChanged(EventArgs.Empty); }
        }
        protected virtual void OnCheckedChanged(EventArgs e) { CheckedChanged?.Invoke(this, e); Properties.RaiseCheckedChanged(this); }
        protected override void UpdateDisplay() { if (check != null) check.CheckState = CheckState; }
        protected override void OnPropertiesChanged()
        {
            if (check == null) return;
            check.Text = Properties.Caption;
            check.CheckAlign = Properties.GlyphAlignment == HorzAlignment.Far ? ContentAlignment.MiddleRight : ContentAlignment.MiddleLeft;
            check.TextAlign = Properties.Appearance.TextOptions.HAlignment == HorzAlignment.Far ? ContentAlignment.MiddleRight : Properties.Appearance.TextOptions.HAlignment == HorzAlignment.Center ? ContentAlignment.MiddleCenter : ContentAlignment.MiddleLeft;
            ApplyAppearance(check);
            lastState = CheckState; lastChecked = lastState == CheckState.Checked;
            base.OnPropertiesChanged();
        }
        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); check.Focus(); }
    }
    /// <summary>
    /// Looks and works as CheckEdit's check box, not as the sliding on/off switch with its on and
    /// off captions that DevExpress draws.
    /// </summary>
    public class ToggleSwitch : CheckEdit
    {
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemToggleSwitch(); }
        public new RepositoryItemToggleSwitch Properties { get { return (RepositoryItemToggleSwitch)base.Properties; } }
        public bool IsOn { get { return Checked; } set { Checked = value; } }
        public event EventHandler Toggled { add { CheckedChanged += value; } remove { CheckedChanged -= value; } }
    }

    /// <summary>A group of radio buttons, one per Properties.Items entry: SelectedIndex and EditValue (the item's Value).</summary>
    public class RadioGroup : BaseEdit
    {
        readonly List<RadioButton> buttons = new List<RadioButton>();
        int selectedIndex = -1;
        bool building;
        public RadioGroup() { Size = new Size(100, 96); }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemRadioGroup(); }
        public new RepositoryItemRadioGroup Properties { get { return (RepositoryItemRadioGroup)base.Properties; } }
        public event EventHandler SelectedIndexChanged;
        public int SelectedIndex
        {
            get { return selectedIndex; }
            set { Select(value, false); }
        }
        void Select(int index, bool fromUser)
        {
            if (index < -1 || index >= Properties.Items.Count) index = -1;
            if (index == selectedIndex) return;
            selectedIndex = index;
            SetEditValueCore(index >= 0 ? Properties.Items[index].Value : null, fromUser);
            ShowSelection();
            if (!IsLoading) { SelectedIndexChanged?.Invoke(this, EventArgs.Empty); Properties.RaiseSelectedIndexChanged(this); }
        }
        protected override void OnEditValueChanged()
        {
            if (selectedIndex < 0 || !RepositoryItemLookUpEditBase.ValuesEqual(Properties.Items[selectedIndex].Value, EditValue))
            {
                int i = Properties.Items.GetItemIndexByValue(EditValue);
                if (i < 0) for (int k = 0; k < Properties.Items.Count; k++) if (RepositoryItemLookUpEditBase.ValuesEqual(Properties.Items[k].Value, EditValue)) { i = k; break; }
                if (i != selectedIndex) { selectedIndex = i; ShowSelection(); base.OnEditValueChanged(); if (!IsLoading) { SelectedIndexChanged?.Invoke(this, EventArgs.Empty); Properties.RaiseSelectedIndexChanged(this); } return; }
            }
            base.OnEditValueChanged();
        }
        void ShowSelection() { building = true; for (int i = 0; i < buttons.Count; i++) buttons[i].Checked = i == selectedIndex; building = false; }
        protected override void OnPropertiesChanged()
        {
            if (buttons == null) return;
            var items = Properties.Items;
            bool same = buttons.Count == items.Count;
            for (int i = 0; same && i < items.Count; i++) same = buttons[i].Text == items[i].Description && buttons[i].Enabled == items[i].Enabled;
            if (!same)
            {
                SuspendLayout();
                foreach (var b in buttons) { Controls.Remove(b); b.Dispose(); }
                buttons.Clear();
                for (int i = 0; i < items.Count; i++)
                {
                    int idx = i;
                    var rb = new RadioButton { Text = items[i].Description, Enabled = items[i].Enabled, Visible = items[i].Visible, AutoCheck = false, UseVisualStyleBackColor = true };
                    rb.Click += (s, e) => { if (!Properties.ReadOnly) Select(idx, true); };
                    Forward(rb);
                    buttons.Add(rb); Controls.Add(rb);
                }
                if (selectedIndex >= items.Count) selectedIndex = -1;
                ResumeLayout(); PerformLayout();
            }
            foreach (var b in buttons) ApplyAppearance(b);
            ShowSelection();
        }
        protected override void OnLayout(LayoutEventArgs e)
        {
            base.OnLayout(e);
            int n = buttons.Count; if (n == 0) return;
            int cols = Properties.Columns > 0 ? Math.Min(Properties.Columns, n) : (Width >= Height * 2 ? n : 1);
            int rows = (n + cols - 1) / cols;
            var r = DisplayRectangle;
            int w = Math.Max(1, r.Width / cols), h = Math.Max(1, r.Height / rows);
            for (int i = 0; i < n; i++)
            {
                int c = i % cols, row = i / cols;
                int bh = Math.Min(h, buttons[i].PreferredSize.Height + 4);
                int y = r.Top + row * h + (Properties.ItemVertAlignment == RadioItemVertAlignment.Top ? 0 : Properties.ItemVertAlignment == RadioItemVertAlignment.Bottom ? h - bh : (h - bh) / 2);
                buttons[i].SetBounds(r.Left + c * w + 2, y, w - 4, bh);
            }
        }
        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); if (selectedIndex >= 0 && selectedIndex < buttons.Count) buttons[selectedIndex].Focus(); else if (buttons.Count > 0) buttons[0].Focus(); }
    }

    /// <summary>A picture box editor: EditValue is an Image or the bytes of one; the context menu loads, saves and clears it.</summary>
    public class PictureEdit : BaseEdit
    {
        readonly PictureBox picture = new PictureBox { Dock = DockStyle.Fill, SizeMode = PictureBoxSizeMode.Zoom };
        public PictureEdit()
        {
            Controls.Add(picture); Forward(picture);
            // The menu offers Load, Save, Copy, Paste and Delete only; DevExpress's PictureEdit
            // menu also has Cut.
            var menu = new ContextMenuStrip();
            menu.Items.Add("Load...", null, (s, e) => LoadImage());
            menu.Items.Add("Save...", null, (s, e) => SaveImage());
            menu.Items.Add("Copy", null, (s, e) => { if (Image != null) Clipboard.SetImage(Image); });
            menu.Items.Add("Paste", null, (s, e) => { if (!Properties.ReadOnly && Clipboard.ContainsImage()) SetEditValueCore(Clipboard.GetImage(), true); });
            menu.Items.Add("Delete", null, (s, e) => { if (!Properties.ReadOnly) SetEditValueCore(null, true); });
            menu.Opening += (s, e) => { if (!Properties.ShowMenu) e.Cancel = true; };
            picture.ContextMenuStrip = menu;
        }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemPictureEdit(); }
        public new RepositoryItemPictureEdit Properties { get { return (RepositoryItemPictureEdit)base.Properties; } }
        public event EventHandler ImageChanged;
        public Image Image
        {
            get { var v = EditValue; if (v is Image) return (Image)v; if (v is byte[] && ((byte[])v).Length > 0) { try { return Image.FromStream(new System.IO.MemoryStream((byte[])v)); } catch (ArgumentException) { } } return null; }
            set { EditValue = value; }
        }
        /// <summary>
        /// Only stored: the picture box shows the Image from EditValue and never draws this,
        /// whereas DevExpress's PictureEdit displays an assigned SVG image.
        /// </summary>
        public DevExpress.Utils.Svg.SvgImage SvgImage { get; set; }
        public void LoadImage()
        {
            if (Properties.ReadOnly) return;
            using (var d = new OpenFileDialog { Filter = "Images|*.bmp;*.gif;*.jpg;*.jpeg;*.png;*.tif;*.tiff;*.ico|All files|*.*" })
                if (d.ShowDialog(FindForm()) == DialogResult.OK) SetEditValueCore(Image.FromStream(new System.IO.MemoryStream(System.IO.File.ReadAllBytes(d.FileName))), true);
        }
        public void SaveImage()
        {
            var img = Image; if (img == null) return;
            using (var d = new SaveFileDialog { Filter = "PNG|*.png|JPEG|*.jpg|Bitmap|*.bmp" })
                if (d.ShowDialog(FindForm()) == DialogResult.OK) img.Save(d.FileName);
        }
        /// <summary>Loads the picture file named (at once) and shows it.</summary>
        public void LoadAsync(string path)
        {
            object img = null;
            try { if (!string.IsNullOrEmpty(path) && System.IO.File.Exists(path)) img = Image.FromStream(new System.IO.MemoryStream(System.IO.File.ReadAllBytes(path))); }
            catch (ArgumentException) { img = Properties.ErrorImage; }
            SetEditValueCore(img, false);
        }
        public void CutImage() { CopyImage(); if (!Properties.ReadOnly) SetEditValueCore(null, true); }
        public void CopyImage() { if (Image != null) Clipboard.SetImage(Image); }
        public void PasteImage() { if (!Properties.ReadOnly && Clipboard.ContainsImage()) SetEditValueCore(Clipboard.GetImage(), true); }
        protected override void OnEditValueChanged() { base.OnEditValueChanged(); if (IsLoading) return; ImageChanged?.Invoke(this, EventArgs.Empty); Properties.RaiseImageChanged(this); }
        protected override void UpdateDisplay() { if (picture != null) picture.Image = Image; }
        protected override void OnPropertiesChanged()
        {
            if (picture == null) return;
            switch (Properties.SizeMode)
            {
                case PictureSizeMode.Clip: picture.SizeMode = Properties.PictureAlignment == ContentAlignment.MiddleCenter ? PictureBoxSizeMode.CenterImage : PictureBoxSizeMode.Normal; break;
                case PictureSizeMode.Stretch: case PictureSizeMode.StretchHorizontal: case PictureSizeMode.StretchVertical: picture.SizeMode = PictureBoxSizeMode.StretchImage; break;
                default: picture.SizeMode = PictureBoxSizeMode.Zoom; break;
            }
            if (Properties.Appearance.Options.UseBackColor && !Properties.Appearance.BackColor.IsEmpty) { try { picture.BackColor = Properties.Appearance.BackColor; } catch (ArgumentException) { } }
            base.OnPropertiesChanged();
        }
    }

    /// <summary>A progress bar: Position within Properties.Minimum..Maximum; PerformStep and Increment move it, and so does
    /// Text, which sets EditValue. It is drawn along its ProgressKind; under the Flat, UltraFlat and Style3D looks in
    /// StartColor to EndColor and, ProgressViewStyle Broken, in blocks; under the others in one solid colour.</summary>
    public class ProgressBarControl : BaseEdit
    {
        readonly Control bar = new Control { Dock = DockStyle.Fill };
        public ProgressBarControl() { Controls.Add(bar); Forward(bar); bar.Paint += PaintBar; bar.Resize += (s, e) => bar.Invalidate(); SetEditValueCore(0, false); Size = new Size(100, 18); }
        public override string Text { get { return Convert.ToString(EditValue); } set { EditValue = value; } }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemProgressBar(); }
        public new RepositoryItemProgressBar Properties { get { return (RepositoryItemProgressBar)base.Properties; } }
        public event EventHandler PositionChanged;
        public int Position
        {
            get { var v = EditValue; if (IsNull(v)) return Properties.Minimum; try { return Convert.ToInt32(v); } catch (FormatException) { return Properties.Minimum; } }
            set { EditValue = Math.Max(Properties.Minimum, Math.Min(Properties.Maximum, value)); }
        }
        public void PerformStep() { Position = Position + Properties.Step; }
        public void Increment(int value) { Position = Position + value; }
        public void Reset() { Position = Properties.Minimum; }
        protected override void OnEditValueChanged() { base.OnEditValueChanged(); if (IsLoading) return; PositionChanged?.Invoke(this, EventArgs.Empty); }
        protected override void UpdateDisplay() { if (bar != null) bar.Invalidate(); }
        /// <summary>
        /// Draws no caption: DevExpress's progress bar writes its position or percentage over the
        /// bar when ShowTitle is set.
        /// </summary>
        void PaintBar(object sender, PaintEventArgs e)
        {
            var p = Properties; var r = bar.ClientRectangle; var look = p.LookAndFeel.ActiveStyle;
            Color back = p.Appearance.Options.UseBackColor ? p.Appearance.BackColor : SystemColors.Control;
            e.Graphics.Clear(back);
            ControlPaint.DrawBorder(e.Graphics, r, SystemColors.ControlDark, ButtonBorderStyle.Solid);
            r.Inflate(-1, -1);
            bool vertical = p.ProgressKind == ProgressKind.Vertical, flat = look == DevExpress.LookAndFeel.LookAndFeelStyle.Flat || look == DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat || look == DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
            int min = Math.Min(p.Minimum, p.Maximum), max = Math.Max(p.Minimum, p.Maximum), length = vertical ? r.Height : r.Width;
            int done = max == min ? 0 : (int)((long)length * (Math.Max(min, Math.Min(max, Position)) - min) / (max - min));
            if (done <= 0 || r.Width <= 0 || r.Height <= 0) return;
            Color start = flat && !p.StartColor.IsEmpty ? p.StartColor : SystemColors.Highlight, end = flat && !p.EndColor.IsEmpty ? p.EndColor : start;
            // The start colour where the progress starts: the left end, or the bottom of a vertical bar.
            using (var brush = vertical ? new System.Drawing.Drawing2D.LinearGradientBrush(r, end, start, System.Drawing.Drawing2D.LinearGradientMode.Vertical) : new System.Drawing.Drawing2D.LinearGradientBrush(r, start, end, System.Drawing.Drawing2D.LinearGradientMode.Horizontal))
                e.Graphics.FillRectangle(brush, vertical ? new Rectangle(r.Left, r.Bottom - done, r.Width, done) : new Rectangle(r.Left, r.Top, done, r.Height));
            if (!flat || p.ProgressViewStyle != ProgressViewStyle.Broken) return;
            // Blocks as long as the bar is thick, two pixels apart.
            int block = vertical ? r.Width : r.Height;
            using (var gap = new SolidBrush(back))
                for (int at = block; at < done; at += block + 2)
                    e.Graphics.FillRectangle(gap, vertical ? new Rectangle(r.Left, r.Bottom - at - 2, r.Width, 2) : new Rectangle(r.Left + at, r.Top, 2, r.Height));
        }
    }
    /// <summary>
    /// Drawn as a plain progress bar filled up to its Position; DevExpress's marquee bar shows a
    /// block that keeps moving across it and shows no position.
    /// </summary>
    public class MarqueeProgressBarControl : ProgressBarControl { }
}

namespace DevExpress.XtraEditors.Controls
{
    /// <summary>A month calendar editor: EditValue / DateTime is the picked date, kept between MinValue and MaxValue.</summary>
    public class CalendarControl : BaseEdit
    {
        readonly MonthCalendar calendar = new MonthCalendar { MaxSelectionCount = 1 };
        DateTime minValue = DateTime.MinValue, maxValue = DateTime.MinValue;
        public CalendarControl()
        {
            Controls.Add(calendar); Forward(calendar);
            calendar.DateSelected += (s, e) => { if (!updating && !Properties.ReadOnly) SetEditValueCore(e.Start.Date, true); };
            CalendarTimeProperties = new RepositoryItemTimeEdit();
            Size = calendar.Size;
        }
        public RepositoryItemTimeEdit CalendarTimeProperties { get; private set; }
        public event EventHandler DateTimeChanged;
        public DateTime DateTime { get { return EditValue is DateTime ? (DateTime)EditValue : DateTime.MinValue; } set { EditValue = value; } }
        public DateTime SelectionStart { get { return DateTime; } }
        public DateTime MinValue { get { return minValue; } set { minValue = value; ApplyRange(); } }
        public DateTime MaxValue { get { return maxValue; } set { maxValue = value; ApplyRange(); } }
        /// <summary>
        /// ShowToday, ShowWeekNumbers, FirstDayOfWeek and CalendarView are only stored, and the
        /// month calendar never gets them; DevExpress's calendar shows week numbers and starts its
        /// weeks on FirstDayOfWeek as these ask.
        /// </summary>
        public DefaultBoolean ShowToday { get; set; }
        public bool ShowWeekNumbers { get; set; }
        public DayOfWeek FirstDayOfWeek { get; set; }
        public object CalendarView { get; set; }
        void ApplyRange()
        {
            updating = true;
            try
            {
                calendar.MinDate = minValue > new DateTime(1753, 1, 1) ? minValue.Date : new DateTime(1753, 1, 1);
                calendar.MaxDate = maxValue > calendar.MinDate && maxValue < new DateTime(9998, 12, 31) ? maxValue.Date : new DateTime(9998, 12, 31);
            }
            finally { updating = false; }
        }
        protected override void OnEditValueChanged() { base.OnEditValueChanged(); if (IsLoading) return; DateTimeChanged?.Invoke(this, EventArgs.Empty); }
        protected override void UpdateDisplay()
        {
            if (calendar == null || !(EditValue is DateTime)) return;
            var d = ((DateTime)EditValue).Date;
            if (d < calendar.MinDate || d > calendar.MaxDate) return;
            updating = true; try { calendar.SetDate(d); } finally { updating = false; }
        }
    }
}
