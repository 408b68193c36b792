// Stands in for DevExpress.XtraEditors.XtraForm / XtraUserControl / XtraMessageBox / WindowsFormsSettings,
// DevExpress.XtraEditors.DXErrorProvider, DevExpress.XtraSplashScreen.SplashScreenManager, DevExpress.XtraWaitForm.WaitForm
// and the DevExpress.Utils.Menu items: plain Windows Forms forms, message boxes, error providers and menus.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraEditors
{
    /// <summary>
    /// Imitates DevExpress forms, message boxes, an error provider, splash and wait screens and
    /// popup menus on top of plain Windows Forms. XtraForm installs one message filter for the
    /// whole process, and that filter sends each mouse-wheel message to the control under the
    /// cursor. XtraMessageBox reduces every Show overload to one XtraMessageBoxForm, which it shows
    /// modally. DXErrorProvider keeps each control's error text and kind in a dictionary and passes
    /// the text on to one ErrorProvider. SplashScreenManager builds its wait form from a type and
    /// shows it on the calling thread. The menu items become ToolStrip items only when a
    /// DXPopupMenu is shown.
    /// </summary>
    public class FormIconOptions
    {
        readonly Form owner;
        internal FormIconOptions(Form owner) { this.owner = owner; }
        public Icon Icon { get { return owner.Icon; } set { if (value != null) owner.Icon = value; } }
        public bool ShowIcon { get { return owner.ShowIcon; } set { owner.ShowIcon = value; } }
        public Image Image { get; set; }
        public Image LargeImage { get; set; }
        public DevExpress.Utils.Svg.SvgImage SvgImage { get; set; }
        public Size SvgImageSize { get; set; }
    }
    public enum FormBorderEffect { Default, None, Shadow, Glow }
    public enum FormShowMode { AfterInitialization, Immediately }

    /// <summary>A Windows Forms Form with the product's look-and-feel, icon and appearance settings.</summary>
    public class XtraForm : Form
    {
        static XtraForm() { Application.AddMessageFilter(new SmartMouseWheel()); }
        public XtraForm()
        {
            IconOptions = new FormIconOptions(this);
            LookAndFeel = new DevExpress.LookAndFeel.UserLookAndFeel(this);
            Appearance = new AppearanceObject();
            Appearance.Changed += (s, e) =>
            {
                if (Appearance.Options.UseBackColor && !Appearance.BackColor.IsEmpty) BackColor = Appearance.BackColor;
                if (Appearance.Options.UseForeColor && !Appearance.ForeColor.IsEmpty) ForeColor = Appearance.ForeColor;
                if (Appearance.Options.UseFont) Font = Appearance.Font;
            };
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public FormIconOptions IconOptions { get; private set; }
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; private set; }
        public AppearanceObject Appearance { get; private set; }
        public FormBorderEffect FormBorderEffect { get; set; }
        public bool AllowFormGlass { get; set; }
        public DefaultBoolean AllowMdiBar { get; set; }
        public DefaultBoolean ShowMdiChildCaptionInParentTitle { get; set; }
        public string MdiChildCaptionFormatString { get; set; }
        public Color ActiveGlowColor { get; set; }
        public Color InactiveGlowColor { get; set; }
        public string HtmlText { get; set; }
        public bool CloseBox { get; set; } = true;
        public FormShowMode ShowMode { get; set; }
        public bool IsMdiChildMaximized { get { return IsMdiChild && WindowState == FormWindowState.Maximized; } }
        /// <summary>The form's minimum size scales with it, its border and caption as they are (see XtraLayoutPanelBase).</summary>
        protected override void ScaleControl(SizeF factor, BoundsSpecified specified) { MinimumSize = DevExpress.Utils.Layout.XtraLayoutPanelBase.ScaledMinimum(this, factor); base.ScaleControl(factor, specified); }

        /// <summary>The mouse wheel turned over a control of an XtraForm goes to that control, not to the focused one, as
        /// DevExpress's WindowsFormsSettings.SmartMouseWheelProcessing (true by default) has it; Mono gives it to the focused
        /// control. While the focused editor's drop-down is open, the wheel stays with it.</summary>
        class SmartMouseWheel : IMessageFilter
        {
            static readonly System.Reflection.MethodInfo wndProc = typeof(Control).GetMethod("WndProc", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance);
            public bool PreFilterMessage(ref Message m)
            {
                Control focused = m.Msg == 0x020A ? Control.FromHandle(m.HWnd) : null, under = focused == null ? null : focused.FindForm() as XtraForm;
                if (under == null || !under.RectangleToScreen(under.ClientRectangle).Contains(Cursor.Position)) return false;
                for (var c = focused; c != null; c = c.Parent) if (c is PopupBaseEdit && ((PopupBaseEdit)c).IsPopupOpen) return false;
                for (Control child; (child = under.GetChildAtPoint(under.PointToClient(Cursor.Position), GetChildAtPointSkip.Invisible)) != null; ) under = child;
                if (under == focused) return false;
                wndProc.Invoke(under, new object[] { Message.Create(under.Handle, m.Msg, m.WParam, m.LParam) });
                return true;
            }
        }
    }

    /// <summary>A Windows Forms UserControl with the product's look-and-feel and appearance settings.</summary>
    public class XtraUserControl : UserControl
    {
        public XtraUserControl() { LookAndFeel = new DevExpress.LookAndFeel.UserLookAndFeel(this); Appearance = new AppearanceObject(); }
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; private set; }
        public AppearanceObject Appearance { get; private set; }
    }

    public static class WindowsFormsSettings
    {
        public static DefaultBoolean AllowRoundedWindowCorners { get; set; }
        public static DefaultBoolean AllowDpiScale { get; set; }
        public static DefaultBoolean AllowAutoScale { get; set; }
        public static DefaultBoolean AllowHoverAnimation { get; set; }
        public static bool AnimationMode { get; set; }
        public static Font DefaultFont { get; set; }
        public static Font DefaultMenuFont { get; set; }
        public static DefaultBoolean ForceDirectXPaint { get; set; }
        public static DefaultBoolean ShowTouchScrollBarOnMouseMove { get; set; }
        public static ScrollUIMode ScrollUIMode { get; set; }
        /// <summary>
        /// These bodies are empty in this stub, so nothing is switched on. In DevExpress,
        /// EnableFormSkins and EnableMdiFormSkins paint form borders and title bars with the
        /// current skin, and SetDPIAware and SetPerMonitorDpiAware make the process DPI-aware.
        /// </summary>
        public static void EnableFormSkins() { }
        public static void EnableMdiFormSkins() { }
        public static void SetDPIAware() { }
        public static void ForceDirectXPaintValue() { }
        public static void LoadApplicationSettings() { }
        public static void SetPerMonitorDpiAware() { }
    }
    public enum ScrollUIMode { Default, Desktop, Touch, Fluent }

    /// <summary>Shows a message box of its own (XtraMessageBoxForm) and returns the button pressed.</summary>
    public static class XtraMessageBox
    {
        public static bool AllowHtmlText { get; set; }
        public static DefaultBoolean SmartTextWrap { get; set; }
        /// <summary>
        /// With HTML allowed, this stub strips the tags and shows plain text. DevExpress instead
        /// renders supported HTML tags, such as bold or colour, in the message box.
        /// </summary>
        static string Plain(string text, bool html) { return html ? LabelControl.StripHtml(text) : text; }
        static DialogResult Box(IWin32Window owner, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton)
        {
            // Without an owner (no window active yet, as just after another box closed) the box is centred on the screen,
            // where .NET puts a dialog that has no parent; Mono would leave it at the top left.
            using (var form = new XtraMessageBoxForm(text, caption, buttons, icon, defaultButton)) { if ((owner = owner ?? Form.ActiveForm) == null) form.StartPosition = FormStartPosition.CenterScreen; return form.ShowDialog(owner); }
        }
        public static DialogResult Show(string text) { return Box(null, Plain(text, AllowHtmlText), "", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1); }
        public static DialogResult Show(string text, string caption) { return Box(null, Plain(text, AllowHtmlText), caption, MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1); }
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons) { return Box(null, Plain(text, AllowHtmlText), caption, buttons, MessageBoxIcon.None, MessageBoxDefaultButton.Button1); }
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) { return Box(null, Plain(text, AllowHtmlText), caption, buttons, icon, MessageBoxDefaultButton.Button1); }
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton) { return Box(null, Plain(text, AllowHtmlText), caption, buttons, icon, defaultButton); }
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, DefaultBoolean allowHtmlText) { return Box(null, Plain(text, allowHtmlText == DefaultBoolean.True), caption, buttons, icon, MessageBoxDefaultButton.Button1); }
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton, DefaultBoolean allowHtmlText) { return Box(null, Plain(text, allowHtmlText == DefaultBoolean.True), caption, buttons, icon, defaultButton); }
        public static DialogResult Show(IWin32Window owner, string text) { return Box(owner, Plain(text, AllowHtmlText), "", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1); }
        public static DialogResult Show(IWin32Window owner, string text, string caption) { return Box(owner, Plain(text, AllowHtmlText), caption, MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1); }
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons) { return Box(owner, Plain(text, AllowHtmlText), caption, buttons, MessageBoxIcon.None, MessageBoxDefaultButton.Button1); }
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) { return Box(owner, Plain(text, AllowHtmlText), caption, buttons, icon, MessageBoxDefaultButton.Button1); }
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton) { return Box(owner, Plain(text, AllowHtmlText), caption, buttons, icon, defaultButton); }
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, DefaultBoolean allowHtmlText) { return Box(owner, Plain(text, allowHtmlText == DefaultBoolean.True), caption, buttons, icon, MessageBoxDefaultButton.Button1); }
        /// <summary>
        /// The look-and-feel argument is ignored in this stub. DevExpress paints the message box
        /// with the skin that this argument carries.
        /// </summary>
        public static DialogResult Show(DevExpress.LookAndFeel.UserLookAndFeel lookAndFeel, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) { return Show(text, caption, buttons, icon); }
        public static DialogResult Show(DevExpress.LookAndFeel.UserLookAndFeel lookAndFeel, IWin32Window owner, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) { return Show(owner, text, caption, buttons, icon); }
        public static DialogResult Show(XtraMessageBoxArgs args)
        {
            var buttons = args.Buttons != null && args.Buttons.Length > 0 ? ButtonsFor(args.Buttons) : MessageBoxButtons.OK;
            // This stub maps the Buttons array to the closest MessageBoxButtons set, whereas
            // DevExpress shows exactly the buttons listed. For example, { Yes, Cancel } contains
            // Yes and Cancel, so it maps to YesNoCancel and an extra No button appears.
            // DefaultButtonIndex is clamped to 0..2 and multiplied by 256, which gives the enum
            // values of Button1, Button2 and Button3; an index of 5 gives 512, so Button3.
            // AutoCloseOptionsDelay is ignored, so the box never closes by itself.
            return Box(args.Owner, Plain(args.Text, args.AllowHtmlText == DefaultBoolean.True), args.Caption, buttons, args.Icon, (MessageBoxDefaultButton)(Math.Max(0, Math.Min(2, args.DefaultButtonIndex)) * 256));
        }
        static MessageBoxButtons ButtonsFor(DialogResult[] b)
        {
            var l = new List<DialogResult>(b);
            if (l.Contains(DialogResult.Abort)) return MessageBoxButtons.AbortRetryIgnore;
            if (l.Contains(DialogResult.Yes)) return l.Contains(DialogResult.Cancel) ? MessageBoxButtons.YesNoCancel : MessageBoxButtons.YesNo;
            if (l.Contains(DialogResult.Retry)) return MessageBoxButtons.RetryCancel;
            return l.Contains(DialogResult.Cancel) ? MessageBoxButtons.OKCancel : MessageBoxButtons.OK;
        }
    }
    public class XtraMessageBoxArgs
    {
        public XtraMessageBoxArgs() { }
        public XtraMessageBoxArgs(IWin32Window owner, string text, string caption) { Owner = owner; Text = text; Caption = caption; }
        public IWin32Window Owner { get; set; }
        public string Text { get; set; }
        public string Caption { get; set; }
        public DialogResult[] Buttons { get; set; }
        public MessageBoxIcon Icon { get; set; }
        public int DefaultButtonIndex { get; set; }
        public DefaultBoolean AllowHtmlText { get; set; }
        public int AutoCloseOptionsDelay { get; set; }
    }

    /// <summary>The message box: its text beside the icon asked for, and its buttons, the default one focused. Each
    /// button's caption marks its first letter, which presses it; Enter presses the default button, Escape Cancel (or
    /// the only button).</summary>
    public class XtraMessageBoxForm : Form
    {
        public XtraMessageBoxForm(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton)
        {
            Text = caption ?? ""; FormBorderStyle = FormBorderStyle.FixedDialog; MinimizeBox = MaximizeBox = false; ShowInTaskbar = false;
            StartPosition = FormStartPosition.CenterParent;
            Icon shown = IconFor(icon);
            int left = 12;
            if (shown != null) { Controls.Add(new PictureBox { Image = shown.ToBitmap(), Size = new Size(32, 32), Location = new Point(12, 14) }); left = 56; }
            var label = new Label { Text = text ?? "", UseMnemonic = false, UseCompatibleTextRendering = true, AutoSize = true, MaximumSize = new Size(560, 0), Location = new Point(left, 18) };
            Controls.Add(label);
            var results = ResultsFor(buttons);
            var size = label.GetPreferredSize(new Size(560, 0));
            int buttonsWidth = results.Length * 86, top = Math.Max(size.Height + 18, shown != null ? 46 : 0) + 16;
            ClientSize = new Size(Math.Max(left + size.Width + 16, buttonsWidth + 24), top + 40);
            for (int i = 0; i < results.Length; i++)
            {
                var b = new Button { Text = "&" + results[i], DialogResult = results[i], Size = new Size(80, 26), Location = new Point((ClientSize.Width - buttonsWidth) / 2 + i * 86 + 3, top) };
                Controls.Add(b);
                if (i == Math.Min(results.Length - 1, (int)defaultButton / 256)) { AcceptButton = b; b.TabIndex = 0; ActiveControl = b; }
                if (results[i] == DialogResult.Cancel || results.Length == 1) CancelButton = b;
            }
        }
        static DialogResult[] ResultsFor(MessageBoxButtons buttons)
        {
            switch (buttons)
            {
                case MessageBoxButtons.OKCancel: return new[] { DialogResult.OK, DialogResult.Cancel };
                case MessageBoxButtons.AbortRetryIgnore: return new[] { DialogResult.Abort, DialogResult.Retry, DialogResult.Ignore };
                case MessageBoxButtons.YesNoCancel: return new[] { DialogResult.Yes, DialogResult.No, DialogResult.Cancel };
                case MessageBoxButtons.YesNo: return new[] { DialogResult.Yes, DialogResult.No };
                case MessageBoxButtons.RetryCancel: return new[] { DialogResult.Retry, DialogResult.Cancel };
                default: return new[] { DialogResult.OK };
            }
        }
        static Icon IconFor(MessageBoxIcon icon)
        {
            switch (icon)
            {
                case MessageBoxIcon.Error: return SystemIcons.Error;
                case MessageBoxIcon.Question: return SystemIcons.Question;
                case MessageBoxIcon.Warning: return SystemIcons.Warning;
                case MessageBoxIcon.Information: return SystemIcons.Information;
                default: return null;
            }
        }
    }
}

namespace DevExpress.XtraEditors.DXErrorProvider
{
    public enum ErrorType { None, Default, Information, Warning, Critical, User1, User2, User3, User4, User5, User6, User7, User8, User9 }

    /// <summary>Shows a control's error next to it (a Windows Forms ErrorProvider) and keeps the text and kind of each error.</summary>
    public class DXErrorProvider : Component, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        /// <summary>
        /// Every error uses this one provider's standard icon, whatever its ErrorType. DevExpress
        /// picks a different icon for Information, Warning, Critical and the other kinds.
        /// </summary>
        readonly ErrorProvider provider = new ErrorProvider { BlinkStyle = ErrorBlinkStyle.NeverBlink };
        readonly Dictionary<Control, KeyValuePair<string, ErrorType>> errors = new Dictionary<Control, KeyValuePair<string, ErrorType>>();
        public DXErrorProvider() { }
        public DXErrorProvider(IContainer container) { if (container != null) container.Add(this); }
        public DXErrorProvider(ContainerControl parent) { ContainerControl = parent; }
        public ContainerControl ContainerControl { get { return provider.ContainerControl; } set { provider.ContainerControl = value; } }
        public bool HasErrors { get { foreach (var e in errors.Values) if (!string.IsNullOrEmpty(e.Key)) return true; return false; } }
        public event EventHandler ErrorsChanged;
        public void SetError(Control control, string errorText) { SetError(control, errorText, ErrorType.Default); }
        public void SetError(Control control, string errorText, ErrorType errorType)
        {
            if (control == null) return;
            errorText = errorText ?? "";
            if (errorText.Length == 0) errors.Remove(control); else errors[control] = new KeyValuePair<string, ErrorType>(errorText, errorType);
            provider.SetError(control, errorText);
            ErrorsChanged?.Invoke(this, EventArgs.Empty);
        }
        public string GetError(Control control) { KeyValuePair<string, ErrorType> e; return control != null && errors.TryGetValue(control, out e) ? e.Key : ""; }
        public ErrorType GetErrorType(Control control) { KeyValuePair<string, ErrorType> e; return control != null && errors.TryGetValue(control, out e) ? e.Value : ErrorType.None; }
        public void SetIconAlignment(Control control, ErrorIconAlignment alignment) { provider.SetIconAlignment(control, alignment); }
        public void SetIconPadding(Control control, int padding) { provider.SetIconPadding(control, padding); }
        public ErrorIconAlignment GetIconAlignment(Control control) { return provider.GetIconAlignment(control); }
        public void ClearErrors() { foreach (var c in new List<Control>(errors.Keys)) provider.SetError(c, ""); errors.Clear(); ErrorsChanged?.Invoke(this, EventArgs.Empty); }
        public void Clear() { ClearErrors(); }
        public Control[] GetControlsWithError() { return new List<Control>(errors.Keys).ToArray(); }
        public Control[] GetControlsWithError(ErrorType type) { var l = new List<Control>(); foreach (var kv in errors) if (kv.Value.Value == type) l.Add(kv.Key); return l.ToArray(); }
        /// <summary>
        /// UpdateBinding and RefreshControls do nothing, and DataSource and DataMember are only
        /// stored. Errors therefore come only from SetError calls. DevExpress also reads errors
        /// from the bound data source's error-info interface.
        /// </summary>
        public void UpdateBinding() { }
        public void RefreshControls() { }
        public object DataSource { get; set; }
        public string DataMember { get; set; }
        protected override void Dispose(bool disposing) { if (disposing) provider.Dispose(); base.Dispose(disposing); }
    }
}

namespace DevExpress.XtraWaitForm
{
    public enum ShowFormOnTopMode { Default, ObsoleteAboveAll, AboveParent, AboveAll }

    /// <summary>A small borderless form with a caption and a description, shown while work runs.</summary>
    public class WaitForm : DevExpress.XtraEditors.XtraForm
    {
        readonly Label caption = new Label { AutoSize = false, Dock = DockStyle.Top, Height = 24, Font = new Font(Control.DefaultFont, FontStyle.Bold), TextAlign = ContentAlignment.MiddleLeft, Text = "Please Wait" };
        readonly Label description = new Label { AutoSize = false, Dock = DockStyle.Fill, TextAlign = ContentAlignment.TopLeft, Text = "Loading ..." };
        public WaitForm()
        {
            FormBorderStyle = FormBorderStyle.FixedSingle; ControlBox = false; ShowInTaskbar = false; StartPosition = FormStartPosition.CenterParent;
            Size = new Size(260, 80); Padding = new Padding(10, 6, 10, 6);
            Controls.Add(description); Controls.Add(caption);
        }
        public ShowFormOnTopMode ShowOnTopMode { get; set; }
        public virtual void SetCaption(string text) { caption.Text = text; caption.Refresh(); }
        public virtual void SetDescription(string text) { description.Text = text; description.Refresh(); }
        public virtual void ProcessCommand(Enum cmd, object arg) { }
    }

    /// <summary>
    /// This stub paints nothing, so Caption, Description and the appearance settings never appear
    /// on screen. The DevExpress ProgressPanel draws an animated wait indicator beside its caption
    /// and description.
    /// </summary>
    public class ProgressPanel : Control
    {
        public string Caption { get; set; }
        public string Description { get; set; }
        public bool ShowCaption { get; set; } = true;
        public bool ShowDescription { get; set; } = true;
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceCaption { get; } = new AppearanceObject();
        public AppearanceObject AppearanceDescription { get; } = new AppearanceObject();
        public int AnimationToTextDistance { get; set; }
        public int ImageHorzOffset { get; set; }
        public ContentAlignment ContentAlignment { get; set; }
        public BorderStyle BorderStyle2 { get; set; }
    }
}

namespace DevExpress.XtraSplashScreen
{
    using DevExpress.XtraWaitForm;

    public enum SplashFormStartPosition { Default, Manual, CenterScreen }
    public enum ParentFormState { Locked, Unlocked }

    /// <summary>Shows one wait (or splash) form at a time above its parent and closes it.</summary>
    public class SplashScreenManager : Component
    {
        static SplashScreenManager defaultManager;
        Form form;
        List<Form> formsBefore;
        public SplashScreenManager() { }
        public SplashScreenManager(IContainer container) { if (container != null) container.Add(this); }
        /// <summary>
        /// useFadeIn and useFadeOut are ignored here and in every ShowForm overload, so the form
        /// appears and disappears at once. DevExpress can fade the form in and out.
        /// </summary>
        public SplashScreenManager(Form parentForm, Type formType, bool useFadeIn, bool useFadeOut) { ParentForm = parentForm; ActiveSplashFormTypeInfo = formType; }
        public static SplashScreenManager Default { get { return defaultManager; } }
        public Form ParentForm { get; set; }
        public Type ActiveSplashFormTypeInfo { get; set; }
        public bool IsSplashFormVisible { get { return form != null && !form.IsDisposed && form.Visible; } }
        public SplashFormStartPosition SplashFormStartPosition { get; set; }
        public Point SplashFormLocation { get; set; }
        public bool ClosingDelay { get; set; }

        public static void ShowForm(Type type) { ShowForm(null, type, true, true, false); }
        public static void ShowForm(Form parentForm, Type type) { ShowForm(parentForm, type, true, true, false); }
        public static void ShowForm(Form parentForm, Type type, bool useFadeIn, bool useFadeOut) { ShowForm(parentForm, type, useFadeIn, useFadeOut, false); }
        public static void ShowForm(Form parentForm, Type type, bool useFadeIn, bool useFadeOut, bool throwExceptionIfAlreadyOpened)
        {
            if (defaultManager != null && defaultManager.IsSplashFormVisible)
            {
                if (throwExceptionIfAlreadyOpened) throw new InvalidOperationException("Splash Form has already been shown. Only one Splash Form can be opened at a time.");
                return;
            }
            defaultManager = new SplashScreenManager { ParentForm = parentForm, ActiveSplashFormTypeInfo = type };
            defaultManager.Open();
        }
        public static void ShowForm(Form parentForm, Type type, bool useFadeIn, bool useFadeOut, bool throwExceptionIfAlreadyOpened, ParentFormState parentFormState) { ShowForm(parentForm, type, useFadeIn, useFadeOut, throwExceptionIfAlreadyOpened); }
        /// <summary>
        /// startPos and location are ignored in this stub. The form is centred over a visible
        /// parent, or on the screen when there is none.
        /// </summary>
        public static void ShowForm(Form parentForm, Type type, bool useFadeIn, bool useFadeOut, SplashFormStartPosition startPos, Point location) { ShowForm(parentForm, type, useFadeIn, useFadeOut, false); }
        public static void CloseForm() { CloseForm(false); }
        public static void CloseForm(bool throwExceptionIfAlreadyClosed)
        {
            if (defaultManager == null || !defaultManager.IsSplashFormVisible)
            {
                if (throwExceptionIfAlreadyClosed) throw new InvalidOperationException("Splash Form has already been closed.");
                defaultManager = null; return;
            }
            defaultManager.Close(); defaultManager = null;
        }
        /// <summary>
        /// closingDelay and parentForm are ignored, and the form closes at once.
        /// waitForSplashFormClose is ignored as well.
        /// </summary>
        public static void CloseForm(bool throwExceptionIfAlreadyClosed, int closingDelay, Form parentForm) { CloseForm(throwExceptionIfAlreadyClosed); }
        public static void CloseForm(bool throwExceptionIfAlreadyClosed, int closingDelay, Form parentForm, bool waitForSplashFormClose) { CloseForm(throwExceptionIfAlreadyClosed); }

        public void ShowWaitForm() { if (!IsSplashFormVisible) { Open(); if (defaultManager == null || !defaultManager.IsSplashFormVisible) defaultManager = this; } }
        public void CloseWaitForm() { Close(); if (defaultManager == this) defaultManager = null; }
        public void SetWaitFormCaption(string caption) { var w = form as WaitForm; if (w != null) w.SetCaption(caption); }
        public void SetWaitFormDescription(string description) { var w = form as WaitForm; if (w != null) w.SetDescription(description); }
        public void SendCommand(Enum cmd, object arg) { var w = form as WaitForm; if (w != null) w.ProcessCommand(cmd, arg); }

        /// <summary>
        /// The form is created and shown on the caller's thread, and the Refresh at the end paints
        /// it once. While the caller then blocks that thread, the form is not repainted. DevExpress
        /// runs splash and wait forms on a separate thread, so they stay live and animated while
        /// the UI thread is busy.
        /// </summary>
        void Open()
        {
            formsBefore = new List<Form>();
            foreach (Form open in Application.OpenForms) formsBefore.Add(open);
            var t = ActiveSplashFormTypeInfo ?? typeof(WaitForm);
            form = Activator.CreateInstance(t) as Form ?? new WaitForm();
            form.ShowInTaskbar = false;
            var parent = ParentForm != null && !ParentForm.IsDisposed && ParentForm.Visible ? ParentForm : null;
            if (parent != null)
            {
                form.StartPosition = FormStartPosition.Manual;
                var r = parent.Bounds;
                form.Location = new Point(r.Left + (r.Width - form.Width) / 2, r.Top + (r.Height - form.Height) / 2);
                form.Show(parent);
            }
            else { form.StartPosition = FormStartPosition.CenterScreen; form.Show(); }
            form.Refresh();
        }
        void Close()
        {
            if (form == null) return;
            var f = form; form = null;
            if (!f.IsDisposed) { f.Close(); f.Dispose(); }
            // The parent gets back the activation that the wait form took; a form shown while the wait form was up (a
            // report's preview) has taken the activation since, and keeps it and its place in front.
            if (ParentForm != null && !ParentForm.IsDisposed && ParentForm.Visible && !ShownSince()) ParentForm.Activate();
        }
        bool ShownSince()
        {
            foreach (Form open in Application.OpenForms) if (open.Visible && !formsBefore.Contains(open)) return true;
            return false;
        }
    }

    /// <summary>A splash form shown at start-up.</summary>
    public class SplashScreen : DevExpress.XtraEditors.XtraForm
    {
        public SplashScreen() { FormBorderStyle = FormBorderStyle.None; StartPosition = FormStartPosition.CenterScreen; ShowInTaskbar = false; }
        public virtual void ProcessCommand(Enum cmd, object arg) { }
    }
}

namespace DevExpress.Utils.Menu
{
    public class DXMenuItemEventArgs : EventArgs
    {
        public DXMenuItemEventArgs(DXMenuItem item) { Item = item; }
        public DXMenuItem Item { get; private set; }
    }
    public delegate void DXMenuItemEventHandler(object sender, DXMenuItemEventArgs e);
    public enum DXMenuItemPriority { Low, Normal, High }

    /// <summary>A menu command: caption, image and Click.</summary>
    public class DXMenuItem
    {
        public DXMenuItem() : this("") { }
        public DXMenuItem(string caption) { Caption = caption; Enabled = true; Visible = true; }
        public DXMenuItem(string caption, EventHandler click) : this(caption) { if (click != null) Click += click; }
        public DXMenuItem(string caption, EventHandler click, Image image) : this(caption, click) { Image = image; }
        public DXMenuItem(string caption, EventHandler click, Image image, Image largeImage) : this(caption, click, image) { }
        public string Caption { get; set; }
        public bool Enabled { get; set; }
        public bool Visible { get; set; }
        public bool BeginGroup { get; set; }
        public object Tag { get; set; }
        public Image Image { get; set; }
        public Keys Shortcut { get; set; }
        public DXMenuItemPriority MenuItemPriority { get; set; }
        public DevExpress.Utils.Svg.SvgImage SvgImage { get; set; }
        public SuperToolTip SuperTip { get; set; }
        public DXMenuItemImageOptions ImageOptions { get; } = new DXMenuItemImageOptions();
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public DXSubMenuItem Collection { get; internal set; }
        public event EventHandler Click;
        public void GenerateClickEvent() { OnClick(); }
        protected internal virtual void OnClick() { Click?.Invoke(this, EventArgs.Empty); }
        internal virtual ToolStripItem ToToolStrip(DXPopupMenu root)
        {
            var item = new ToolStripMenuItem(Caption, Image ?? ImageOptions.Image) { Enabled = Enabled, Visible = Visible, Tag = this };
            item.Click += (s, e) => { OnClick(); if (root != null) root.RaiseItemClick(this); };
            return item;
        }
    }
    public class DXMenuItemImageOptions { public Image Image { get; set; } public DevExpress.Utils.Svg.SvgImage SvgImage { get; set; } public Size SvgImageSize { get; set; } }

    public class DXMenuCheckItem : DXMenuItem
    {
        public DXMenuCheckItem() { }
        public DXMenuCheckItem(string caption) : base(caption) { }
        public DXMenuCheckItem(string caption, bool check) : base(caption) { Checked = check; }
        public DXMenuCheckItem(string caption, bool check, Image image, EventHandler checkedChanged) : base(caption, null, image) { Checked = check; if (checkedChanged != null) CheckedChanged += checkedChanged; }
        bool isChecked;
        public bool Checked { get { return isChecked; } set { if (isChecked == value) return; isChecked = value; CheckedChanged?.Invoke(this, EventArgs.Empty); } }
        public event EventHandler CheckedChanged;
        protected internal override void OnClick() { Checked = !Checked; base.OnClick(); }
        internal override ToolStripItem ToToolStrip(DXPopupMenu root) { var t = (ToolStripMenuItem)base.ToToolStrip(root); t.Checked = Checked; return t; }
    }

    public class DXMenuItemCollection : Collection<DXMenuItem>
    {
        readonly DXSubMenuItem owner;
        public DXMenuItemCollection(DXSubMenuItem owner) { this.owner = owner; }
        protected override void InsertItem(int index, DXMenuItem item) { item.Collection = owner; base.InsertItem(index, item); }
        public void AddRange(DXMenuItem[] items) { foreach (var i in items) Add(i); }
        public DXMenuItem this[string caption] { get { foreach (var i in this) if (i.Caption == caption) return i; return null; } }
    }

    public class DXSubMenuItem : DXMenuItem
    {
        public DXSubMenuItem() : this("") { }
        public DXSubMenuItem(string caption) : base(caption) { Items = new DXMenuItemCollection(this); }
        public DXSubMenuItem(string caption, EventHandler beforePopup) : this(caption) { if (beforePopup != null) BeforePopup += beforePopup; }
        public DXMenuItemCollection Items { get; private set; }
        public event EventHandler BeforePopup;
        public event EventHandler CloseUp;
        internal void RaiseBeforePopup() { BeforePopup?.Invoke(this, EventArgs.Empty); }
        internal void RaiseCloseUp() { CloseUp?.Invoke(this, EventArgs.Empty); }
        internal override ToolStripItem ToToolStrip(DXPopupMenu root)
        {
            var item = new ToolStripMenuItem(Caption, Image ?? ImageOptions.Image) { Enabled = Enabled, Visible = Visible, Tag = this };
            item.DropDownOpening += (s, e) => RaiseBeforePopup();
            Fill(item.DropDownItems, root);
            return item;
        }
        internal void Fill(ToolStripItemCollection target, DXPopupMenu root)
        {
            foreach (var i in Items) { if (i.BeginGroup && target.Count > 0) target.Add(new ToolStripSeparator()); target.Add(i.ToToolStrip(root)); }
        }
    }

    /// <summary>A context menu shown through a ContextMenuStrip.</summary>
    public class DXPopupMenu : DXSubMenuItem
    {
        public DXPopupMenu() { }
        public DXPopupMenu(EventHandler beforePopup) : base("", beforePopup) { }
        public MenuViewType MenuViewType { get; set; }
        public event DXMenuItemEventHandler ItemClick;
        protected internal virtual void RaiseItemClick(DXMenuItem item) { ItemClick?.Invoke(this, new DXMenuItemEventArgs(item)); }
        public void ShowPopup(Control control, Point position)
        {
            RaiseBeforePopup();
            var strip = new ContextMenuStrip();
            Fill(strip.Items, this);
            strip.Closed += (s, e) => { RaiseCloseUp(); };
            strip.Show(control, position);
        }
    }
    public enum MenuViewType { Menu, RibbonMiniToolbar, Toolbar }

    public interface IDXMenuManager { void ShowPopupMenu(DXPopupMenu menu, Control control, Point pos); }
    public static class MenuManagerHelper
    {
        public static IDXMenuManager GetMenuManager(object lookAndFeel) { return null; }
        public static void ShowMenu(DXPopupMenu menu, object lookAndFeel, IDXMenuManager manager, Control control, Point pos) { menu.ShowPopup(control, pos); }
    }
}
