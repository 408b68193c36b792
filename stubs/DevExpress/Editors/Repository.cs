// Stands in for DevExpress.XtraEditors.Repository: the settings objects (Properties) of the editors, which
// the designers fill and the grid's columns reuse as in-place editors; they keep what is set and tell their editor.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using ItemCheckEventHandler = DevExpress.XtraEditors.Controls.ItemCheckEventHandler;
using ItemCheckEventArgs = DevExpress.XtraEditors.Controls.ItemCheckEventArgs;
using BorderStyles = DevExpress.XtraEditors.Controls.BorderStyles;
using DevExpress.XtraEditors.Mask;

namespace DevExpress.XtraEditors.Repository
{
    /// <summary>Base of all editor settings.</summary>
    public class RepositoryItem : Component, ISupportInitialize
    {
        bool readOnly, enabled = true;
        int initCount;
        internal BaseEdit owner;
        public RepositoryItem()
        {
            Appearance = new AppearanceObject(); AppearanceDisabled = new AppearanceObject(); AppearanceFocused = new AppearanceObject(); AppearanceReadOnly = new AppearanceObject();
            DisplayFormat = new FormatInfo(); EditFormat = new FormatInfo(); LookAndFeel = new DevExpress.LookAndFeel.UserLookAndFeel(this);
            Appearance.Changed += (s, e) => OnPropertiesChanged();
            AutoHeight = true; AllowFocused = true; NullText = "";
        }
        public BaseEdit OwnerEdit { get { return owner; } }
        public string Name { get; set; }
        public object Tag { get; set; }
        public virtual string EditorTypeName { get { return GetType().Name.Replace("RepositoryItem", ""); } }
        public AppearanceObject Appearance { get; private set; }
        public AppearanceObject AppearanceDisabled { get; private set; }
        public AppearanceObject AppearanceFocused { get; private set; }
        public AppearanceObject AppearanceReadOnly { get; private set; }
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; private set; }
        public FormatInfo DisplayFormat { get; private set; }
        public FormatInfo EditFormat { get; private set; }
        public bool ReadOnly { get { return readOnly; } set { readOnly = value; OnPropertiesChanged(); } }
        public bool Enabled { get { return enabled; } set { enabled = value; OnPropertiesChanged(); } }
        public bool AutoHeight { get; set; }
        public bool AllowFocused { get; set; }
        public bool UseReadOnlyAppearance { get; set; }
        public bool UseParentBackground { get; set; }
        public BorderStyles BorderStyle { get; set; }
        public string NullText { get; set; }
        public DefaultBoolean AllowHtmlDraw { get; set; }
        public DefaultBoolean AllowMouseWheel { get; set; }
        public Padding Padding { get; set; }
        public ContextMenuStrip ContextMenuStrip { get; set; }
        public EditValueChangedFiringMode EditValueChangedFiringMode { get; set; }
        public int EditValueChangedDelay { get; set; }
        public bool ExportMode { get; set; }
        public event EventHandler EditValueChanged;
        public event ChangingEventHandler EditValueChanging;
        public event CustomDisplayTextEventHandler CustomDisplayText;
        public event ConvertEditValueEventHandler FormatEditValue;
        public event ConvertEditValueEventHandler ParseEditValue;
        public event EventHandler Click;
        public event EventHandler DoubleClick;
        public event EventHandler Enter;
        public event EventHandler Leave;
        public event EventHandler Validating;
        public event KeyEventHandler KeyDown;
        public event KeyPressEventHandler KeyPress;
        public event EventHandler PropertiesChanged;
        protected internal virtual void OnPropertiesChanged() { if (owner != null) owner.OnPropertiesChangedCore(); PropertiesChanged?.Invoke(this, EventArgs.Empty); }
        protected internal void RaiseEditValueChanged(object sender) { EditValueChanged?.Invoke(sender, EventArgs.Empty); }
        protected internal void RaiseEditValueChanging(object sender, ChangingEventArgs e) { EditValueChanging?.Invoke(sender, e); }
        protected internal void RaiseClick(object sender) { Click?.Invoke(sender, EventArgs.Empty); }
        protected internal void RaiseDoubleClick(object sender) { DoubleClick?.Invoke(sender, EventArgs.Empty); }
        protected internal void RaiseKeyDown(object sender, KeyEventArgs e) { KeyDown?.Invoke(sender, e); }
        protected internal void RaiseKeyPress(object sender, KeyPressEventArgs e) { KeyPress?.Invoke(sender, e); }
        protected internal void RaiseEnter(object sender) { Enter?.Invoke(sender, EventArgs.Empty); }
        protected internal void RaiseLeave(object sender) { Leave?.Invoke(sender, EventArgs.Empty); Validating?.Invoke(sender, EventArgs.Empty); }
        protected internal object RaiseFormatEditValue(object value) { if (FormatEditValue == null) return value; var e = new ConvertEditValueEventArgs(value); FormatEditValue(this, e); return e.Value; }
        protected internal object RaiseParseEditValue(object value) { if (ParseEditValue == null) return value; var e = new ConvertEditValueEventArgs(value); ParseEditValue(this, e); return e.Value; }
        /// <summary>The text shown for a value: format, then the CustomDisplayText handlers.</summary>
        public virtual string GetDisplayText(object editValue) { return GetDisplayText(DisplayFormat, editValue); }
        public virtual string GetDisplayText(FormatInfo format, object editValue)
        {
            string text = GetDisplayTextCore(format, editValue);
            if (CustomDisplayText != null) { var e = new CustomDisplayTextEventArgs(editValue, text); CustomDisplayText(owner ?? (object)this, e); text = e.DisplayText; }
            return text;
        }
        protected virtual string GetDisplayTextCore(FormatInfo format, object editValue)
        {
            if (editValue == null || editValue is DBNull) return NullText ?? "";
            return format != null && !string.IsNullOrEmpty(format.FormatString) ? format.GetDisplayText(editValue) : Convert.ToString(editValue);
        }
        /// <summary>Makes an editor of this kind that uses these settings (the grid's in-place editors).</summary>
        public virtual BaseEdit CreateEditor() { var e = CreateEditorCore(); e.SetProperties(this); return e; }
        protected virtual BaseEdit CreateEditorCore() { return new TextEdit(); }
        public virtual void Assign(RepositoryItem item)
        {
            if (item == null) return;
            Appearance.Assign(item.Appearance); DisplayFormat.Assign(item.DisplayFormat); EditFormat.Assign(item.EditFormat);
            readOnly = item.readOnly; enabled = item.enabled; NullText = item.NullText; BorderStyle = item.BorderStyle; AutoHeight = item.AutoHeight; AllowFocused = item.AllowFocused;
            EditValueChanged += (s, e) => item.EditValueChanged?.Invoke(s, e);
        }
        public virtual RepositoryItem Clone() { var c = (RepositoryItem)Activator.CreateInstance(GetType()); c.Assign(this); return c; }
        /// <summary>True between BeginInit and EndInit (a counter): the editor raises no value change events then.</summary>
        public bool IsLoading { get { return initCount > 0; } }
        public void BeginInit() { initCount++; }
        public void EndInit() { if (initCount > 0) initCount--; OnPropertiesChanged(); }
        /// <summary>
        /// Takes no lock in this stub, and IsLockUpdate below stays false; in DevExpress
        /// BeginUpdate and EndUpdate nest as a counter, and change notices wait until the last
        /// EndUpdate.
        /// </summary>
        public void BeginUpdate() { }
        public void EndUpdate() { OnPropertiesChanged(); }
        public bool IsLockUpdate { get { return false; } }
    }

    public class RepositoryItemCollection : CollectionBase
    {
        public RepositoryItemCollection() { }
        public RepositoryItemCollection(object owner) { }
        public RepositoryItem this[int index] { get { return (RepositoryItem)List[index]; } }
        public RepositoryItem this[string name] { get { foreach (RepositoryItem i in List) if (i.Name == name) return i; return null; } }
        public int Add(RepositoryItem item) { return List.Contains(item) ? List.IndexOf(item) : List.Add(item); }
        public RepositoryItem Add(string editorName)
        {
            var t = Type.GetType("DevExpress.XtraEditors.Repository.RepositoryItem" + editorName);
            var item = t == null ? new RepositoryItemTextEdit() : (RepositoryItem)Activator.CreateInstance(t);
            Add(item); return item;
        }
        public void AddRange(RepositoryItem[] items) { foreach (var i in items) Add(i); }
        public void Remove(RepositoryItem item) { List.Remove(item); }
        public bool Contains(RepositoryItem item) { return List.Contains(item); }
        public int IndexOf(RepositoryItem item) { return List.IndexOf(item); }
    }

    public class PersistentRepository : Component
    {
        public PersistentRepository() { Items = new RepositoryItemCollection(); }
        public PersistentRepository(IContainer container) : this() { if (container != null) container.Add(this); }
        public RepositoryItemCollection Items { get; private set; }
    }

    // ---- text ----
    public class MaskProperties
    {
        public MaskType MaskType { get; set; }
        public string EditMask { get; set; } = "";
        public bool UseMaskAsDisplayFormat { get; set; }
        public bool ShowPlaceHolders { get; set; } = true;
        public bool IgnoreMaskBlank { get; set; } = true;
        public char PlaceHolder { get; set; } = '_';
        public bool SaveLiteral { get; set; } = true;
        public bool BeepOnError { get; set; }
        public AutoCompleteType AutoComplete { get; set; }
        public System.Globalization.CultureInfo Culture { get; set; }
        /// <summary>
        /// Copies only the mask type, the mask and UseMaskAsDisplayFormat in this stub; DevExpress
        /// copies all mask settings, such as the placeholder, ShowPlaceHolders and SaveLiteral.
        /// </summary>
        public void Assign(MaskProperties m) { MaskType = m.MaskType; EditMask = m.EditMask; UseMaskAsDisplayFormat = m.UseMaskAsDisplayFormat; }
    }

    /// <summary>The newer mask settings: Set(name, value) pairs (mask, MaskManagerType, ...), read back into Mask.</summary>
    public class MaskSettings
    {
        readonly Dictionary<string, object> values = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
        readonly MaskProperties mask;
        internal MaskSettings(MaskProperties mask) { this.mask = mask; }
        public void Set(string name, object value)
        {
            values[name] = value;
            if (string.Equals(name, "mask", StringComparison.OrdinalIgnoreCase)) mask.EditMask = Convert.ToString(value);
            else if (string.Equals(name, "MaskManagerType", StringComparison.OrdinalIgnoreCase))
            {
                var t = value as Type;
                if (t == typeof(DevExpress.Data.Mask.NumericMaskManager)) mask.MaskType = MaskType.Numeric;
                else if (t == typeof(DevExpress.Data.Mask.SimpleMaskManager)) mask.MaskType = MaskType.Simple;
                else if (t == typeof(DevExpress.Data.Mask.RegularMaskManager)) mask.MaskType = MaskType.RegEx;
                else if (t == typeof(DevExpress.Data.Mask.DateTimeMaskManager)) mask.MaskType = MaskType.DateTime;
            }
            else if (string.Equals(name, "showPlaceholders", StringComparison.OrdinalIgnoreCase)) mask.ShowPlaceHolders = Convert.ToBoolean(value);
            else if (string.Equals(name, "ignoreMaskBlank", StringComparison.OrdinalIgnoreCase)) mask.IgnoreMaskBlank = Convert.ToBoolean(value);
        }
        public object Get(string name) { object v; return values.TryGetValue(name, out v) ? v : null; }
        public T Get<T>(string name) { object v = Get(name); return v is T ? (T)v : default(T); }
        public string MaskExpression { get { return mask.EditMask; } set { Set("mask", value); } }
        public Type MaskManagerType { get { return Get("MaskManagerType") as Type; } set { Set("MaskManagerType", value); } }
        public bool UseMaskAsDisplayFormat { get { return mask.UseMaskAsDisplayFormat; } set { mask.UseMaskAsDisplayFormat = value; } }
    }

    public class AdvancedModeOptions
    {
        public string Label { get; set; } = "";
        public AppearanceObject LabelAppearance { get; } = new AppearanceObject();
        public AppearanceObject ShiftedLabelAppearance { get; } = new AppearanceObject();
        public DefaultBoolean AllowCaretAnimation { get; set; }
        public DefaultBoolean AllowSelectionAnimation { get; set; }
        public DefaultBoolean UseDirectXPaint { get; set; }
        public Color SelectionColor { get; set; }
    }

    public class RepositoryItemTextEdit : RepositoryItem
    {
        int maxLength; char passwordChar; CharacterCasing casing; DefaultBoolean useAdvancedMode = DefaultBoolean.Default;
        public RepositoryItemTextEdit() { Mask = new MaskProperties(); MaskSettings = new MaskSettings(Mask); AdvancedModeOptions = new AdvancedModeOptions(); NullValuePrompt = ""; }
        public MaskProperties Mask { get; private set; }
        public MaskSettings MaskSettings { get; private set; }
        public AdvancedModeOptions AdvancedModeOptions { get; private set; }
        public DefaultBoolean UseAdvancedMode { get { return useAdvancedMode; } set { useAdvancedMode = value; OnPropertiesChanged(); } }
        public DefaultBoolean UseAdvancedModeDefault { get; set; }
        public int MaxLength { get { return maxLength; } set { maxLength = value; OnPropertiesChanged(); } }
        public char PasswordChar { get { return passwordChar; } set { passwordChar = value; OnPropertiesChanged(); } }
        public bool UseSystemPasswordChar { get; set; }
        public CharacterCasing CharacterCasing { get { return casing; } set { casing = value; OnPropertiesChanged(); } }
        public string NullValuePrompt { get; set; }
        public bool NullValuePromptShowForEmptyValue { get; set; }
        public bool ShowNullValuePromptWhenFocused { get; set; }
        public bool ValidateOnEnterKey { get; set; }
        public bool HideSelection { get; set; } = true;
        public bool UseMaskAsDisplayFormat { get { return Mask.UseMaskAsDisplayFormat; } set { Mask.UseMaskAsDisplayFormat = value; } }
        public DefaultBoolean AllowNullInput { get; set; }
        public HorzAlignment TextAlignment { get; set; }
        public object NullValue { get; set; }
        public AutoCompleteMode AutoCompleteMode { get; set; }
        public AutoCompleteSource AutoCompleteSource { get; set; }
        public AutoCompleteStringCollection AutoCompleteCustomSource { get; set; }
        protected override BaseEdit CreateEditorCore() { return new TextEdit(); }
        internal bool IsNumericMask
        {
            get
            {
                if (Mask.MaskType == MaskType.Numeric) return true;
                if (Mask.MaskType != MaskType.None) return false;
                string m = Mask.EditMask ?? "";
                return m.Length > 0 && "nNcCpPfFdD".IndexOf(m[0]) >= 0 && System.Text.RegularExpressions.Regex.IsMatch(m, "^[nNcCpPfFdD][0-9]*$");
            }
        }
        protected override string GetDisplayTextCore(FormatInfo format, object editValue)
        {
            if ((format == null || string.IsNullOrEmpty(format.FormatString)) && IsNumericMask && editValue is IFormattable && !string.IsNullOrEmpty(Mask.EditMask))
                return ((IFormattable)editValue).ToString(Mask.EditMask, null);
            return base.GetDisplayTextCore(format, editValue);
        }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item); var t = item as RepositoryItemTextEdit; if (t == null) return;
            Mask.Assign(t.Mask); maxLength = t.maxLength; passwordChar = t.passwordChar; casing = t.casing; NullValuePrompt = t.NullValuePrompt;
        }
    }

    public class RepositoryItemMemoEdit : RepositoryItemTextEdit
    {
        public ScrollBars ScrollBars { get; set; } = ScrollBars.Vertical;
        public bool WordWrap { get; set; } = true;
        public bool AcceptsReturn { get; set; } = true;
        public bool AcceptsTab { get; set; }
        public int LinesCount { get; set; }
        protected override BaseEdit CreateEditorCore() { return new MemoEdit(); }
    }

    public class RepositoryItemButtonEdit : RepositoryItemTextEdit
    {
        TextEditStyles textEditStyle;
        public RepositoryItemButtonEdit() { Buttons = new EditorButtonCollection(); Buttons.Add(new EditorButton()); Buttons.HoldsDefaults = true; Buttons.CollectionChanged += (s, e) => OnPropertiesChanged(); }
        public EditorButtonCollection Buttons { get; private set; }
        public TextEditStyles TextEditStyle { get { return textEditStyle; } set { textEditStyle = value; OnPropertiesChanged(); } }
        public BorderStyles ButtonsBorderStyle { get; set; }
        public ButtonsStyle ButtonsStyle { get; set; }
        public event ButtonPressedEventHandler ButtonClick;
        public event ButtonPressedEventHandler ButtonPressed;
        protected internal void RaiseButtonClick(object sender, ButtonPressedEventArgs e) { ButtonClick?.Invoke(sender, e); }
        protected internal void RaiseButtonPressed(object sender, ButtonPressedEventArgs e) { ButtonPressed?.Invoke(sender, e); }
        protected override BaseEdit CreateEditorCore() { return new ButtonEdit(); }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item); var b = item as RepositoryItemButtonEdit; if (b == null) return;
            textEditStyle = b.textEditStyle; Buttons.Assign(b.Buttons);
            ButtonClick += (s, e) => b.ButtonClick?.Invoke(s, e); ButtonPressed += (s, e) => b.ButtonPressed?.Invoke(s, e);
        }
    }
    public enum ButtonsStyle { Default, Flat, UltraFlat, Style3D, HotFlat, Office2003 }

    public class RepositoryItemSpinEdit : RepositoryItemButtonEdit
    {
        // One spin button by default, as DevExpress makes it (SpinButtonIndex 0); the designers put theirs in its place.
        public RepositoryItemSpinEdit() { Increment = 1m; }
        public decimal MinValue { get; set; }
        public decimal MaxValue { get; set; }
        public decimal Increment { get; set; }
        public bool IsFloatValue { get; set; } = true;
        public SpinStyles SpinStyle { get; set; }
        public bool AllowMouseWheelSpin { get; set; } = true;
        public event SpinEventHandler Spin;
        internal bool RaiseSpin(object sender, bool up) { if (Spin == null) return false; var e = new SpinEventArgs(up); Spin(sender, e); return e.Handled; }
        protected override BaseEdit CreateEditorCore() { return new SpinEdit(); }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item); var s = item as RepositoryItemSpinEdit; if (s == null) return;
            MinValue = s.MinValue; MaxValue = s.MaxValue; Increment = s.Increment; IsFloatValue = s.IsFloatValue;
        }
    }
    public enum SpinStyles { Vertical, Horizontal }

    public class RepositoryItemHyperLinkEdit : RepositoryItemButtonEdit
    {
        public RepositoryItemHyperLinkEdit() { Buttons.Clear(); SingleClick = true; }
        public string Caption { get; set; } = "";
        public bool SingleClick { get; set; }
        public Color LinkColor { get; set; }
        public Image Image { get; set; }
        public HorzAlignment ImageAlignment { get; set; }
        public string Browser { get; set; }
        public bool OpenLinkOnClick { get; set; } = true;
        public bool StartLinkOnClickingEmptySpace { get; set; } = true;
        public event OpenLinkEventHandler OpenLink;
        internal void RaiseOpenLink(object sender, OpenLinkEventArgs e) { OpenLink?.Invoke(sender, e); }
        protected override BaseEdit CreateEditorCore() { return new HyperLinkEdit(); }
        protected override string GetDisplayTextCore(FormatInfo format, object editValue) { return string.IsNullOrEmpty(Caption) ? base.GetDisplayTextCore(format, editValue) : Caption; }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item); var h = item as RepositoryItemHyperLinkEdit; if (h == null) return;
            Caption = h.Caption; SingleClick = h.SingleClick; OpenLink += (s, e) => h.OpenLink?.Invoke(s, e);
        }
    }

    // ---- pop-up editors ----
    public class RepositoryItemPopupBase : RepositoryItemButtonEdit
    {
        public RepositoryItemPopupBase() { Buttons.Clear(); Buttons.Add(new EditorButton(ButtonPredefines.Combo)); }
        public ResizeMode PopupResizeMode { get; set; }
        public bool PopupSizeable { get; set; }
        public Size PopupFormMinSize { get; set; }
        public Size PopupFormSize { get; set; }
        public bool ShowPopupCloseButton { get; set; }
        public KeyShortcut CloseUpKey { get; set; } = new KeyShortcut(Keys.F4);
        public bool ImmediatePopup { get; set; }
        public int ActionButtonIndex { get; set; }
        public DefaultBoolean AllowDropDownWhenReadOnly { get; set; } = DefaultBoolean.Default;
        public ShowDropDown ShowDropDown { get; set; }
        public bool CloseOnLostFocus { get; set; } = true;
        public bool CloseOnOuterMouseClick { get; set; } = true;
        public bool ShowDropDownOnClick { get; set; }
        public AppearanceObject AppearanceDropDown { get; } = new AppearanceObject();
        public event EventHandler Popup;
        public event CancelEventHandler QueryPopUp;
        public event CancelEventHandler QueryCloseUp;
        public event CloseUpEventHandler CloseUp;
        public event ClosedEventHandler Closed;
        internal void RaisePopup(object s) { Popup?.Invoke(s, EventArgs.Empty); }
        internal void RaiseQueryPopUp(object s, CancelEventArgs e) { QueryPopUp?.Invoke(s, e); }
        internal void RaiseQueryCloseUp(object s, CancelEventArgs e) { QueryCloseUp?.Invoke(s, e); }
        internal void RaiseCloseUp(object s, CloseUpEventArgs e) { CloseUp?.Invoke(s, e); }
        internal void RaiseClosed(object s, ClosedEventArgs e) { Closed?.Invoke(s, e); }
        protected override BaseEdit CreateEditorCore() { return new PopupBaseEdit(); }
    }

    public class RepositoryItemComboBox : RepositoryItemPopupBase
    {
        public RepositoryItemComboBox() { Items = CreateItems(); Items.CollectionChanged += (s, e) => OnPropertiesChanged(); DropDownRows = 7; }
        protected virtual ComboBoxItemCollection CreateItems() { return new ComboBoxItemCollection(); }
        public ComboBoxItemCollection Items { get; private set; }
        public int DropDownRows { get; set; }
        public int DropDownItemHeight { get; set; }
        public bool Sorted { get; set; }
        public bool CaseSensitiveSearch { get; set; }
        public bool AutoComplete { get; set; } = true;
        public bool CycleOnDblClick { get; set; } = true;
        public bool UseCtrlScroll { get; set; }
        public HighlightStyle HighlightedItemStyle { get; set; }
        public HotTrackSelectMode HotTrackSelectMode { get; set; }
        public event EventHandler SelectedIndexChanged;
        public event EventHandler SelectedValueChanged;
        internal void RaiseSelectedIndexChanged(object s) { SelectedIndexChanged?.Invoke(s, EventArgs.Empty); }
        internal void RaiseSelectedValueChanged(object s) { SelectedValueChanged?.Invoke(s, EventArgs.Empty); }
        protected override BaseEdit CreateEditorCore() { return new ComboBoxEdit(); }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item); var c = item as RepositoryItemComboBox; if (c == null) return;
            Items.Assign(c.Items); DropDownRows = c.DropDownRows; Sorted = c.Sorted;
        }
    }

    public class RepositoryItemImageComboBox : RepositoryItemComboBox
    {
        // Its text can't be typed: a click on its box opens its list (ShowDropDown SingleClick).
        public RepositoryItemImageComboBox() { TextEditStyle = TextEditStyles.DisableTextEditor; }
        protected override ComboBoxItemCollection CreateItems() { return new ImageComboBoxItemCollection(); }
        public new ImageComboBoxItemCollection Items { get { return (ImageComboBoxItemCollection)base.Items; } }
        public object SmallImages { get; set; }
        public object LargeImages { get; set; }
        public HorzAlignment GlyphAlignment { get; set; }
        protected override BaseEdit CreateEditorCore() { return new ImageComboBoxEdit(); }
        protected override string GetDisplayTextCore(FormatInfo format, object editValue)
        {
            var i = Items.GetItem(editValue);
            return i != null ? i.Description : base.GetDisplayTextCore(format, editValue);
        }
    }

    /// <summary>
    /// Makes a plain ComboBoxEdit in this stub; DevExpress makes an MRUEdit, which adds values the
    /// user enters to its list.
    /// </summary>
    public class RepositoryItemMRUEdit : RepositoryItemComboBox { protected override BaseEdit CreateEditorCore() { return new ComboBoxEdit(); } }

    /// <summary>Settings of a look-up: the data source, its display and value members and the columns shown.</summary>
    public class RepositoryItemLookUpEditBase : RepositoryItemPopupBase
    {
        object dataSource; string displayMember = "", valueMember = "";
        public object DataSource { get { return dataSource; } set { dataSource = value; OnDataSourceChanged(); } }
        public string DisplayMember { get { return displayMember; } set { displayMember = value ?? ""; OnPropertiesChanged(); } }
        public string ValueMember { get { return valueMember; } set { valueMember = value ?? ""; OnPropertiesChanged(); } }
        public int DropDownRows { get; set; } = 7;
        public int DropDownItemHeight { get; set; }
        public bool CaseSensitiveSearch { get; set; }
        public bool ShowFooter { get; set; } = true;
        public bool ShowHeader { get; set; } = true;
        public bool ShowLines { get; set; } = true;
        public BestFitMode BestFitMode { get; set; }
        public SearchMode SearchMode { get; set; }
        public bool AutoSearchColumnIndex { get; set; }
        public bool HighlightedItemStyle { get; set; }
        public TextEditStyles TextEditStyleDefault { get; set; }
        public bool AllowNullInputDefault { get; set; }
        public PopupFilterMode PopupFilterMode { get; set; }
        public bool ThrowExceptionOnInvalidLookUpEditValueType { get; set; }
        public event ProcessNewValueEventHandler ProcessNewValue;
        internal bool RaiseProcessNewValue(object s, ProcessNewValueEventArgs e) { if (ProcessNewValue == null) return false; ProcessNewValue(s, e); return e.Handled; }
        protected virtual void OnDataSourceChanged() { OnPropertiesChanged(); }

        /// <summary>The rows of the data source as a list (a DataTable gives its DataRowViews).</summary>
        public IList GetRows()
        {
            object ds = dataSource;
            if (ds is DataSet && ((DataSet)ds).Tables.Count > 0) ds = ((DataSet)ds).Tables[0];
            if (ds is IListSource) return ((IListSource)ds).GetList();
            if (ds is IList) return (IList)ds;
            if (ds is IEnumerable) { var l = new ArrayList(); foreach (var o in (IEnumerable)ds) l.Add(o); return l; }
            return new ArrayList();
        }
        public int RowCount { get { return GetRows().Count; } }
        public static object GetFieldValue(object row, string field)
        {
            if (row == null) return null;
            if (string.IsNullOrEmpty(field)) return row;
            if (row is DataRowView) { var v = (DataRowView)row; return v.Row.Table.Columns.Contains(field) ? v[field] : null; }
            if (row is DataRow) { var r = (DataRow)row; return r.Table.Columns.Contains(field) ? r[field] : null; }
            if (row is IDictionary) return ((IDictionary)row)[field];
            var p = TypeDescriptor.GetProperties(row).Find(field, true);
            return p == null ? null : p.GetValue(row);
        }
        internal static bool ValuesEqual(object a, object b)
        {
            if (a == null || a is DBNull) return b == null || b is DBNull;
            if (b == null || b is DBNull) return false;
            if (a.Equals(b)) return true;
            if (a is IConvertible && b is IConvertible && !(a is string) && !(b is string))
            { try { return Convert.ToDecimal(a) == Convert.ToDecimal(b); } catch { } }
            return string.Equals(a.ToString(), b.ToString());
        }
        public string KeyMember { get { return string.IsNullOrEmpty(ValueMember) ? DisplayMember : ValueMember; } }
        public string ShownMember { get { return string.IsNullOrEmpty(DisplayMember) ? ValueMember : DisplayMember; } }
        public int GetIndexByKeyValue(object keyValue) { var rows = GetRows(); for (int i = 0; i < rows.Count; i++) if (ValuesEqual(GetFieldValue(rows[i], KeyMember), keyValue)) return i; return -1; }
        public object GetDataSourceRowByKeyValue(object keyValue) { int i = GetIndexByKeyValue(keyValue); return i < 0 ? null : GetRows()[i]; }
        public object GetDataSourceRowByDisplayValue(object displayValue) { var rows = GetRows(); foreach (var r in rows) if (ValuesEqual(GetFieldValue(r, ShownMember), displayValue)) return r; return null; }
        /// <summary>
        /// The caseSensitive flag is ignored in this stub, so matching follows ValuesEqual whatever
        /// the flag says; DevExpress uses the flag to choose how display text is compared.
        /// </summary>
        public object GetDataSourceRowByDisplayValue(object displayValue, bool caseSensitive) { return GetDataSourceRowByDisplayValue(displayValue); }
        public object GetDataSourceRowByIndex(int index) { var rows = GetRows(); return index >= 0 && index < rows.Count ? rows[index] : null; }
        public object GetDisplayValueByKeyValue(object keyValue) { var r = GetDataSourceRowByKeyValue(keyValue); return r == null ? null : GetFieldValue(r, ShownMember); }
        public object GetKeyValueByDisplayValue(object displayValue) { var r = GetDataSourceRowByDisplayValue(displayValue); return r == null ? null : GetFieldValue(r, KeyMember); }
        public object GetKeyValueByDisplayText(string displayText) { return GetKeyValueByDisplayValue(displayText); }
        public object GetDataSourceValue(string fieldName, int rowIndex) { return GetFieldValue(GetDataSourceRowByIndex(rowIndex), fieldName); }
        public object GetDataSourceValue(object column, int rowIndex) { return GetDataSourceValue(column is LookUpColumnInfo ? ((LookUpColumnInfo)column).FieldName : Convert.ToString(column), rowIndex); }
        public int GetDataSourceRowIndex(string fieldName, object value) { var rows = GetRows(); for (int i = 0; i < rows.Count; i++) if (ValuesEqual(GetFieldValue(rows[i], fieldName), value)) return i; return -1; }
        protected override string GetDisplayTextCore(FormatInfo format, object editValue)
        {
            if (editValue == null || editValue is DBNull) return NullText ?? "";
            var r = GetDataSourceRowByKeyValue(editValue);
            if (r == null) return dataSource == null ? Convert.ToString(editValue) : (NullText ?? "");
            var v = GetFieldValue(r, ShownMember);
            return format != null && !string.IsNullOrEmpty(format.FormatString) ? format.GetDisplayText(v) : Convert.ToString(v);
        }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item); var l = item as RepositoryItemLookUpEditBase; if (l == null) return;
            dataSource = l.dataSource; displayMember = l.displayMember; valueMember = l.valueMember;
        }
    }

    public class RepositoryItemLookUpEdit : RepositoryItemLookUpEditBase
    {
        public RepositoryItemLookUpEdit() { Columns = new LookUpColumnInfoCollection(); }
        public LookUpColumnInfoCollection Columns { get; private set; }
        public int AutoSearchColumnIndexValue { get; set; }
        public bool SortColumnIndexSet { get; set; }
        public int SortColumnIndex { get; set; }
        public AppearanceObject AppearanceDropDownHeader { get; } = new AppearanceObject();
        public void PopulateColumns()
        {
            Columns.Clear();
            var rows = GetRows();
            if (dataSourceColumns() is DataColumnCollection dcs) foreach (DataColumn c in dcs) Columns.Add(new LookUpColumnInfo(c.ColumnName, c.Caption));
            else if (rows.Count > 0) foreach (PropertyDescriptor p in TypeDescriptor.GetProperties(rows[0])) Columns.Add(new LookUpColumnInfo(p.Name));
        }
        object dataSourceColumns() { var ds = DataSource; if (ds is DataView) return ((DataView)ds).Table.Columns; if (ds is DataTable) return ((DataTable)ds).Columns; return null; }
        /// <summary>
        /// Empty in this stub; in DevExpress this call makes the look-up bind its data source and
        /// set up its columns at once, without waiting until it is first shown.
        /// </summary>
        public void ForceInitialize() { }
        protected override BaseEdit CreateEditorCore() { return new LookUpEdit(); }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item); var l = item as RepositoryItemLookUpEdit; if (l == null) return;
            Columns.Clear(); foreach (var c in l.Columns) Columns.Add(c);
        }
    }

    /// <summary>
    /// Makes a plain LookUpEdit with the base settings in this stub; DevExpress makes a
    /// SearchLookUpEdit, whose drop-down shows a grid view with a search box.
    /// </summary>
    public class RepositoryItemSearchLookUpEdit : RepositoryItemLookUpEditBase { protected override BaseEdit CreateEditorCore() { return new LookUpEdit(); } }

    public class RepositoryItemCheckedComboBoxEdit : RepositoryItemPopupBase
    {
        object dataSource; string displayMember = "", valueMember = "";
        public RepositoryItemCheckedComboBoxEdit() { Items = new CheckedListBoxItemCollection(); Items.CollectionChanged += (s, e) => OnPropertiesChanged(); SeparatorChar = ','; SelectAllItemVisible = true; SelectAllItemCaption = "(Select All)"; }
        public CheckedListBoxItemCollection Items { get; private set; }
        public object DataSource { get { return dataSource; } set { dataSource = value; LoadDataSource(); } }
        public string DisplayMember { get { return displayMember; } set { displayMember = value ?? ""; LoadDataSource(); } }
        public string ValueMember { get { return valueMember; } set { valueMember = value ?? ""; LoadDataSource(); } }
        public char SeparatorChar { get; set; }
        public bool SelectAllItemVisible { get; set; }
        public string SelectAllItemCaption { get; set; }
        public int DropDownRows { get; set; } = 7;
        public bool ShowButtons { get; set; } = true;
        public bool ShowAllItemCaption { get; set; }
        public bool AllowMultiSelect { get; set; }
        public bool IncrementalSearch { get; set; }
        public EditValueTypeCollection EditValueType { get; set; }
        public bool ForceUpdateEditValue { get; set; }
        public event ItemCheckEventHandler ItemCheck;
        public event ItemCheckingEventHandler ItemChecking;
        internal void RaiseItemCheck(object s, ItemCheckEventArgs e) { ItemCheck?.Invoke(s, e); }
        internal void RaiseItemChecking(object s, ItemCheckingEventArgs e) { ItemChecking?.Invoke(s, e); }
        void LoadDataSource()
        {
            if (dataSource == null) { OnPropertiesChanged(); return; }
            var helper = new RepositoryItemLookUpEditBase(); helper.DataSource = dataSource; helper.DisplayMember = displayMember; helper.ValueMember = valueMember;
            Items.BeginUpdate(); Items.Clear();
            foreach (var r in helper.GetRows())
                Items.Add(new CheckedListBoxItem(RepositoryItemLookUpEditBase.GetFieldValue(r, helper.KeyMember), Convert.ToString(RepositoryItemLookUpEditBase.GetFieldValue(r, helper.ShownMember))));
            Items.EndUpdate();
        }
        public string GetCheckedItemsText()
        {
            var parts = new List<string>();
            foreach (CheckedListBoxItem i in Items) if (i.CheckState == CheckState.Checked) parts.Add(i.ToString());
            return string.Join(SeparatorChar + " ", parts);
        }
        public object GetCheckedItems()
        {
            var parts = new List<string>();
            foreach (CheckedListBoxItem i in Items) if (i.CheckState == CheckState.Checked) parts.Add(Convert.ToString(i.Value));
            return string.Join(SeparatorChar + " ", parts);
        }
        /// <summary>Checks the items named in a separated value list.</summary>
        internal void CheckByValue(object editValue)
        {
            var set = new HashSet<string>();
            if (editValue is IEnumerable && !(editValue is string)) { foreach (var o in (IEnumerable)editValue) set.Add(Convert.ToString(o).Trim()); }
            else if (editValue != null && !(editValue is DBNull)) foreach (var s in Convert.ToString(editValue).Split(SeparatorChar)) { var t = s.Trim(); if (t.Length > 0) set.Add(t); }
            foreach (CheckedListBoxItem i in Items) i.CheckState = set.Contains(Convert.ToString(i.Value).Trim()) ? CheckState.Checked : CheckState.Unchecked;
        }
        protected override string GetDisplayTextCore(FormatInfo format, object editValue)
        {
            if (editValue == null || editValue is DBNull || Convert.ToString(editValue) == "") return NullText ?? "";
            var names = new List<string>();
            var set = new HashSet<string>(); foreach (var s in Convert.ToString(editValue).Split(SeparatorChar)) set.Add(s.Trim());
            foreach (CheckedListBoxItem i in Items) if (set.Contains(Convert.ToString(i.Value).Trim())) names.Add(i.ToString());
            return names.Count > 0 ? string.Join(SeparatorChar + " ", names) : Convert.ToString(editValue);
        }
        protected override BaseEdit CreateEditorCore() { return new CheckedComboBoxEdit(); }
    }
    public enum EditValueTypeCollection { CSV, List }

    /// <summary>Time-part settings of a date editor (CalendarTimeProperties / VistaTimeProperties).</summary>
    public class RepositoryItemTimeEdit : RepositoryItemButtonEdit
    {
        public RepositoryItemTimeEdit() { Buttons.Clear(); Buttons.Add(new EditorButton(ButtonPredefines.SpinUp)); Buttons.Add(new EditorButton(ButtonPredefines.SpinDown)); Mask.EditMask = "T"; }
        public bool TimeEditStyle { get; set; }
        public TimeFormat TimeFormat { get; set; }
        public HourFormat HourFormat { get; set; }
        public DateTime MinValue { get; set; }
        public DateTime MaxValue { get; set; }
        protected override BaseEdit CreateEditorCore() { return new TimeEdit(); }
        protected override string GetDisplayTextCore(FormatInfo format, object editValue)
        {
            if (editValue is DateTime && (format == null || string.IsNullOrEmpty(format.FormatString))) return ((DateTime)editValue).ToString(string.IsNullOrEmpty(Mask.EditMask) ? "T" : Mask.EditMask);
            return base.GetDisplayTextCore(format, editValue);
        }
    }
    public enum TimeFormat { Hour, HourMin, HourMinSec }
    public enum HourFormat { Default, Hour12, Hour24 }

    public class RepositoryItemDateEdit : RepositoryItemPopupBase
    {
        public RepositoryItemDateEdit() { CalendarTimeProperties = new RepositoryItemTimeEdit(); VistaTimeProperties = new RepositoryItemTimeEdit(); MinValue = DateTime.MinValue; MaxValue = DateTime.MinValue; }
        public DateTime MinValue { get; set; }
        public DateTime MaxValue { get; set; }
        public RepositoryItemTimeEdit CalendarTimeProperties { get; private set; }
        public RepositoryItemTimeEdit VistaTimeProperties { get; private set; }
        public DefaultBoolean CalendarTimeEditing { get; set; }
        public DefaultBoolean VistaEditTime { get; set; }
        public DefaultBoolean ShowToday { get; set; }
        public bool ShowClear { get; set; } = true;
        public bool ShowOk { get; set; }
        public bool ShowWeekNumbers { get; set; }
        public DayOfWeek FirstDayOfWeek { get; set; }
        public VistaDisplayMode VistaDisplayMode { get; set; }
        public CalendarView CalendarView { get; set; }
        public DateOnError DateOnError { get; set; }
        public DateTime NullDate { get; set; }
        public object NullDateValue { get; set; }
        public event EventHandler DateTimeChanged;
        internal void RaiseDateTimeChanged(object s) { DateTimeChanged?.Invoke(s, EventArgs.Empty); }
        internal string EffectiveFormat
        {
            get
            {
                if (!string.IsNullOrEmpty(DisplayFormat.FormatString)) return DisplayFormat.FormatString;
                if (!string.IsNullOrEmpty(Mask.EditMask)) return Mask.EditMask;
                return "d";
            }
        }
        protected override string GetDisplayTextCore(FormatInfo format, object editValue)
        {
            if (editValue is DateTime) { try { return ((DateTime)editValue).ToString(format != null && !string.IsNullOrEmpty(format.FormatString) ? format.FormatString : EffectiveFormat); } catch (FormatException) { return ((DateTime)editValue).ToString("d"); } }
            return base.GetDisplayTextCore(format, editValue);
        }
        protected override BaseEdit CreateEditorCore() { return new DateEdit(); }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item); var d = item as RepositoryItemDateEdit; if (d == null) return;
            MinValue = d.MinValue; MaxValue = d.MaxValue; DateTimeChanged += (s, e) => d.DateTimeChanged?.Invoke(s, e);
        }
    }
    public enum VistaDisplayMode { Default, Classic, Vista }
    public enum CalendarView { Default, Classic, Vista, TouchUI, Fluent }
    public enum DateOnError { Today, NullDate, LastValidDate }

    public class RepositoryItemMemoExEdit : RepositoryItemPopupBase
    {
        public RepositoryItemMemoExEdit() { Buttons.Clear(); Buttons.Add(new EditorButton(ButtonPredefines.Combo)); }
        public ScrollBars ScrollBars { get; set; } = ScrollBars.Vertical;
        public bool WordWrap { get; set; } = true;
        public bool ShowIcon { get; set; } = true;
        protected override BaseEdit CreateEditorCore() { return new MemoExEdit(); }
    }

    public class RepositoryItemCheckEdit : RepositoryItem
    {
        string caption = "";
        public RepositoryItemCheckEdit() { ValueChecked = true; ValueUnchecked = false; }
        public string Caption { get { return caption; } set { caption = value ?? ""; OnPropertiesChanged(); } }
        public object ValueChecked { get; set; }
        public object ValueUnchecked { get; set; }
        public object ValueGrayed { get; set; }
        public bool AllowGrayed { get; set; }
        public HorzAlignment GlyphAlignment { get; set; }
        public HorzAlignment GlyphVAlignment { get; set; }
        public CheckStyles CheckStyle { get; set; }
        public StyleIndeterminate NullStyle { get; set; }
        public int RadioGroupIndex { get; set; } = -1;
        public bool FullFocusRect { get; set; }
        public CheckBoxOptions CheckBoxOptions { get; } = new CheckBoxOptions();
        public object ImageOptions { get; set; }
        public event EventHandler CheckedChanged;
        public event EventHandler CheckStateChanged;
        public event ChangingEventHandler QueryCheckStateByValue;
        internal void RaiseCheckedChanged(object s) { CheckedChanged?.Invoke(s, EventArgs.Empty); }
        internal void RaiseCheckStateChanged(object s) { CheckStateChanged?.Invoke(s, EventArgs.Empty); }
        public CheckState GetStateByValue(object value)
        {
            if (RepositoryItemLookUpEditBase.ValuesEqual(value, ValueChecked)) return CheckState.Checked;
            if (RepositoryItemLookUpEditBase.ValuesEqual(value, ValueUnchecked)) return CheckState.Unchecked;
            if (value is bool) return (bool)value ? CheckState.Checked : CheckState.Unchecked;
            if (value is string) { bool b; if (bool.TryParse((string)value, out b)) return b ? CheckState.Checked : CheckState.Unchecked; }
            if (value is IConvertible && !(value is string) && !(value is DBNull)) { try { return Convert.ToDecimal(value) != 0 ? CheckState.Checked : CheckState.Unchecked; } catch { } }
            return AllowGrayed ? CheckState.Indeterminate : CheckState.Unchecked;
        }
        public object GetValueByState(CheckState state) { return state == CheckState.Checked ? ValueChecked : state == CheckState.Unchecked ? ValueUnchecked : ValueGrayed; }
        protected override BaseEdit CreateEditorCore() { return new CheckEdit(); }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item); var c = item as RepositoryItemCheckEdit; if (c == null) return;
            caption = c.caption; ValueChecked = c.ValueChecked; ValueUnchecked = c.ValueUnchecked; ValueGrayed = c.ValueGrayed; AllowGrayed = c.AllowGrayed;
            CheckedChanged += (s, e) => c.CheckedChanged?.Invoke(s, e);
        }
    }
    public class CheckBoxOptions { public CheckBoxStyle Style { get; set; } public Color SvgColorChecked { get; set; } public Color SvgColorUnchecked { get; set; } }
    public enum CheckBoxStyle { Default, CheckBox, Radio, SvgCheckBox1, SvgToggle1, Custom }

    /// <summary>
    /// Has no CreateEditorCore of its own, so CreateEditor makes a CheckEdit here; DevExpress makes
    /// a ToggleSwitch control.
    /// </summary>
    public class RepositoryItemToggleSwitch : RepositoryItemCheckEdit
    {
        public string OnText { get; set; } = "On";
        public string OffText { get; set; } = "Off";
        public bool ShowText { get; set; } = true;
    }

    public class RepositoryItemRadioGroup : RepositoryItem
    {
        public RepositoryItemRadioGroup() { Items = new RadioGroupItemCollection(); Items.CollectionChanged += (s, e) => OnPropertiesChanged(); }
        public RadioGroupItemCollection Items { get; private set; }
        public int Columns { get; set; }
        public RadioItemVertAlignment ItemVertAlignment { get; set; }
        public RadioItemHorzAlignment ItemHorzAlignment { get; set; }
        public RadioGroupItemsLayout ItemsLayout { get; set; }
        public bool EnableFocusRect { get; set; }
        public int ColumnIndent { get; set; }
        public GlyphAlignment GlyphAlignment { get; set; }
        public event EventHandler SelectedIndexChanged;
        internal void RaiseSelectedIndexChanged(object s) { SelectedIndexChanged?.Invoke(s, EventArgs.Empty); }
        protected override BaseEdit CreateEditorCore() { return new RadioGroup(); }
        protected override string GetDisplayTextCore(FormatInfo format, object editValue)
        {
            int i = Items.GetItemIndexByValue(editValue); return i >= 0 ? Items[i].Description : base.GetDisplayTextCore(format, editValue);
        }
    }
    public enum GlyphAlignment { Default, Near, Center, Far }

    public class PictureEditImageOptions { public Image Image { get; set; } public DevExpress.Utils.Svg.SvgImage SvgImage { get; set; } }

    public class RepositoryItemPictureEdit : RepositoryItem
    {
        public PictureSizeMode SizeMode { get; set; }
        public bool ShowMenu { get; set; } = true;
        public CameraMenuItemVisibility ShowCameraMenuItem { get; set; }
        public bool ShowZoomSubMenu { get; set; }
        public DefaultBoolean ShowEditMenuItem { get; set; }
        public ContentAlignment PictureAlignment { get; set; } = ContentAlignment.MiddleCenter;
        public PictureEditImageOptions ErrorImageOptions { get; } = new PictureEditImageOptions();
        public PictureEditImageOptions InitialImageOptions { get; } = new PictureEditImageOptions();
        public Image ErrorImage { get { return ErrorImageOptions.Image; } set { ErrorImageOptions.Image = value; } }
        public Image InitialImage { get { return InitialImageOptions.Image; } set { InitialImageOptions.Image = value; } }
        public PictureStoreMode PictureStoreMode { get; set; }
        public InterpolationModeKind PictureInterpolationMode { get; set; }
        public bool ReadOnlyAllowed { get; set; }
        public bool ShowScrollBars { get; set; }
        public int ZoomPercent { get; set; } = 100;
        public bool AllowScrollViaMouseDrag { get; set; }
        public bool AllowZoomOnMouseWheel { get; set; }
        public bool AllowAnimationOnValueChanged { get; set; }
        public bool AllowZoom { get; set; }
        public bool CustomHeight { get; set; }
        public bool AllowDisposeImage { get; set; }
        public event EventHandler ImageChanged;
        internal void RaiseImageChanged(object s) { ImageChanged?.Invoke(s, EventArgs.Empty); }
        protected override BaseEdit CreateEditorCore() { return new PictureEdit(); }
        protected override string GetDisplayTextCore(FormatInfo format, object editValue) { return ""; }
    }
    public enum InterpolationModeKind { Default }

    public class RepositoryItemProgressBar : RepositoryItem
    {
        public RepositoryItemProgressBar() { Maximum = 100; Step = 10; }
        public int Minimum { get; set; }
        public int Maximum { get; set; }
        public int Step { get; set; }
        public Color StartColor { get; set; }
        public Color EndColor { get; set; }
        public ProgressViewStyle ProgressViewStyle { get; set; }
        public ProgressKind ProgressKind { get; set; }
        public bool PercentView { get; set; } = true;
        public bool ShowTitle { get; set; }
        public bool FlowAnimationEnabled { get; set; }
        public bool ExportToExcelAsNumeric { get; set; }
        protected override BaseEdit CreateEditorCore() { return new ProgressBarControl(); }
        protected override string GetDisplayTextCore(FormatInfo format, object editValue)
        {
            if (editValue == null || editValue is DBNull) return "";
            if (!PercentView) return base.GetDisplayTextCore(format, editValue);
            try { decimal v = Convert.ToDecimal(editValue); decimal range = Maximum - Minimum; return range == 0 ? "0%" : Math.Round((v - Minimum) * 100m / range) + "%"; }
            catch (FormatException) { return Convert.ToString(editValue); }
        }
    }

    /// <summary>
    /// Inherits CreateEditorCore, so CreateEditor makes a ProgressBarControl here; DevExpress makes
    /// a MarqueeProgressBarControl, which shows a running marquee and not a value.
    /// </summary>
    public class RepositoryItemMarqueeProgressBar : RepositoryItemProgressBar { }

    /// <summary>Rich text held as RTF or plain text; shows its plain text.</summary>
    public class RepositoryItemRichTextEdit : RepositoryItemTextEdit
    {
        public object DocumentFormat { get; set; }
        public object EncodingWebName { get; set; }
        public int MaxHeight { get; set; }
        public bool CustomHeight { get; set; }
        public bool OptionsExport { get; set; }
        public bool ShowCaretInReadOnly { get; set; }
        public int RichTextPadding { get; set; }
        protected override string GetDisplayTextCore(FormatInfo format, object editValue)
        {
            var s = editValue as string;
            if (s != null && s.TrimStart().StartsWith("{\\rtf")) { using (var rtb = new RichTextBox()) { try { rtb.Rtf = s; return rtb.Text; } catch (ArgumentException) { } } }
            return base.GetDisplayTextCore(format, editValue);
        }
        /// <summary>
        /// Makes a MemoEdit in this stub; DevExpress makes a RichTextEdit, which shows and edits
        /// the formatted text and not only its plain text.
        /// </summary>
        protected override BaseEdit CreateEditorCore() { return new MemoEdit(); }
    }

    /// <summary>
    /// Inherits CreateEditorCore, so CreateEditor makes a PopupBaseEdit with no color picker here;
    /// DevExpress makes a ColorEdit.
    /// </summary>
    public class RepositoryItemColorEdit : RepositoryItemPopupBase { public bool StoreColorAsInteger { get; set; } }
    /// <summary>
    /// Has no CreateEditorCore of its own, so CreateEditor makes a ComboBoxEdit here; DevExpress
    /// makes a FontEdit.
    /// </summary>
    public class RepositoryItemFontEdit : RepositoryItemComboBox
    {
        public RepositoryItemFontEdit() { foreach (var f in FontFamily.Families) Items.Add(f.Name); }
        public bool ShowOnlyRegularStyles { get; set; }
        public int RecentlyUsedItemCount { get; set; }
    }
    /// <summary>
    /// Has no CreateEditorCore of its own, so CreateEditor makes the base TextEdit here; DevExpress
    /// makes a ZoomTrackBarControl.
    /// </summary>
    public class RepositoryItemZoomTrackBar : RepositoryItem
    {
        public int Minimum { get; set; }
        public int Maximum { get; set; } = 100;
        public int SmallChange { get; set; } = 1;
        public int LargeChange { get; set; } = 5;
        public bool ScrollThumbStyle { get; set; }
    }
    /// <summary>
    /// Also makes a TextEdit through CreateEditor in this stub; DevExpress makes a TrackBarControl.
    /// </summary>
    public class RepositoryItemTrackBar : RepositoryItemZoomTrackBar { }
    /// <summary>
    /// Inherits CreateEditorCore, so CreateEditor makes a PopupBaseEdit here; DevExpress makes an
    /// ImageEdit, whose drop-down shows the image.
    /// </summary>
    public class RepositoryItemImageEdit : RepositoryItemPopupBase { public PictureSizeMode SizeMode { get; set; } }
    /// <summary>
    /// Makes a PopupBaseEdit in this stub, which never shows PopupControl; DevExpress makes a
    /// PopupContainerEdit, which shows that control in its drop-down.
    /// </summary>
    public class RepositoryItemPopupContainerEdit : RepositoryItemPopupBase { public PopupContainerControl PopupControl { get; set; } }
    /// <summary>
    /// Inherits CreateEditorCore, so CreateEditor makes a PopupBaseEdit here; DevExpress makes a
    /// BreadCrumbEdit.
    /// </summary>
    public class RepositoryItemBreadCrumbEdit : RepositoryItemPopupBase { }
    public class RepositoryItemBaseSpinEdit : RepositoryItemButtonEdit { }
    /// <summary>
    /// Inherits CreateEditorCore, so CreateEditor makes a PopupBaseEdit with no calculator here,
    /// and Precision is never read; DevExpress makes a CalcEdit.
    /// </summary>
    public class RepositoryItemCalcEdit : RepositoryItemPopupBase { public int Precision { get; set; } }
    public class RepositoryItemImageListBox : RepositoryItem { }
    public class RepositoryItemSpinEditTime : RepositoryItemTimeEdit { }
}
