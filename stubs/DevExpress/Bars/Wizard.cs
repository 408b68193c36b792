// Stands in for DevExpress.XtraWizard: a wizard control showing one page at a time with its title and
// description, and Back, Next, Finish, Cancel and Help buttons that validate, commit, roll back and move pages.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace DevExpress.XtraWizard
{
    public enum Direction { Forward, Backward }

    public class WizardButtonClickEventArgs : CancelEventArgs
    {
        public WizardButtonClickEventArgs(BaseWizardPage page) { Page = page; }
        public BaseWizardPage Page { get; private set; }
        public bool Handled { get { return Cancel; } set { Cancel = value; } }
    }
    public delegate void WizardButtonClickEventHandler(object sender, WizardButtonClickEventArgs e);

    public class WizardPageValidatingEventArgs : EventArgs
    {
        public WizardPageValidatingEventArgs(Direction direction) { Direction = direction; }
        public Direction Direction { get; private set; }
        public bool Valid { get; set; } = true;
        public string ErrorText { get; set; }
        public ToolTipIcon ErrorIconType { get; set; } = ToolTipIcon.Error;
    }
    public delegate void WizardPageValidatingEventHandler(object sender, WizardPageValidatingEventArgs e);

    public class WizardPageChangedEventArgs : EventArgs
    {
        public WizardPageChangedEventArgs(BaseWizardPage prevPage, BaseWizardPage page, Direction direction) { PrevPage = prevPage; Page = page; Direction = direction; }
        public BaseWizardPage PrevPage { get; private set; }
        public BaseWizardPage Page { get; private set; }
        public Direction Direction { get; private set; }
    }
    public delegate void WizardPageChangedEventHandler(object sender, WizardPageChangedEventArgs e);

    /// <summary>A page of the wizard: the controls it holds show under its title.</summary>
    public class BaseWizardPage : Panel
    {
        public BaseWizardPage() { Visible = false; }
        public bool AllowNext { get; set; } = true;
        public bool AllowBack { get; set; } = true;
        /// <summary>
        /// AllowCancel and AllowFinish are stored but never read in this stub. In DevExpress they
        /// enable or disable the Cancel and Finish buttons.
        /// </summary>
        public bool AllowCancel { get; set; } = true;
        public bool AllowFinish { get; set; } = true;
        internal virtual bool IsExterior { get { return false; } }
        internal virtual string Subtitle { get { return null; } }
        public event WizardPageValidatingEventHandler PageValidating;
        public event EventHandler PageCommit;
        public event EventHandler PageRollback;
        public event EventHandler PageInit;
        internal bool RaiseValidating(Direction d, out string error)
        {
            var e = new WizardPageValidatingEventArgs(d);
            if (PageValidating != null) PageValidating(this, e);
            error = e.ErrorText; return e.Valid;
        }
        internal void RaiseCommit() { if (PageCommit != null) PageCommit(this, EventArgs.Empty); }
        internal void RaiseRollback() { if (PageRollback != null) PageRollback(this, EventArgs.Empty); }
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (IsExterior) TextRenderer.DrawText(e.Graphics, Subtitle ?? "", Font, ClientRectangle, ForeColor, TextFormatFlags.WordBreak);
        }
        internal void RaiseInit() { if (PageInit != null) PageInit(this, EventArgs.Empty); }
    }
    public class WizardPage : BaseWizardPage
    {
        public string DescriptionText { get; set; }
        internal override string Subtitle { get { return DescriptionText; } }
    }
    public class WelcomeWizardPage : BaseWizardPage
    {
        public string IntroductionText { get; set; }
        public string ProceedText { get; set; }
        internal override bool IsExterior { get { return true; } }
        internal override string Subtitle { get { return IntroductionText + (string.IsNullOrEmpty(ProceedText) ? "" : "\n\n" + ProceedText); } }
    }
    public class CompletionWizardPage : BaseWizardPage
    {
        public string FinishText { get; set; }
        public string ProceedText { get; set; }
        internal override bool IsExterior { get { return true; } }
        internal override string Subtitle { get { return FinishText + (string.IsNullOrEmpty(ProceedText) ? "" : "\n\n" + ProceedText); } }
    }

    public class WizardPageCollection : List<BaseWizardPage>
    {
        readonly WizardControl owner;
        internal WizardPageCollection(WizardControl owner) { this.owner = owner; }
        public new void Add(BaseWizardPage page) { if (!Contains(page)) base.Add(page); if (page.Parent != owner) owner.Controls.Add(page); owner.PagesChanged(); }
        public void AddRange(BaseWizardPage[] pages) { foreach (var p in pages) Add(p); }
    }

    public class WizardAppearanceCollection
    {
        /// <summary>
        /// Painting here uses only the fonts of ExteriorPageTitle, PageTitle and Page. Colours and
        /// the ExteriorPage and AeroWizardTitle appearances change nothing shown, while DevExpress
        /// applies them to the wizard.
        /// </summary>
        public DevExpress.Utils.AppearanceObject ExteriorPage { get; } = new DevExpress.Utils.AppearanceObject();
        public DevExpress.Utils.AppearanceObject ExteriorPageTitle { get; } = new DevExpress.Utils.AppearanceObject { Font = new Font(Control.DefaultFont.FontFamily, 14f, FontStyle.Bold) };
        public DevExpress.Utils.AppearanceObject Page { get; } = new DevExpress.Utils.AppearanceObject();
        public DevExpress.Utils.AppearanceObject PageTitle { get; } = new DevExpress.Utils.AppearanceObject { Font = new Font(Control.DefaultFont.FontFamily, 10f, FontStyle.Bold) };
        public DevExpress.Utils.AppearanceObject AeroWizardTitle { get; } = new DevExpress.Utils.AppearanceObject();
    }

    /// <summary>Shows the selected page; Next validates and commits it and moves on, Back rolls it back and
    /// returns, Finish and Cancel raise FinishClick and CancelClick.</summary>
    public class WizardControl : ContainerControl, ISupportInitialize
    {
        readonly FlowLayoutPanel buttons = new FlowLayoutPanel { Dock = DockStyle.Bottom, FlowDirection = FlowDirection.RightToLeft, Height = 40, Padding = new Padding(6) };
        readonly Button btnBack = new Button { Text = "< Back", AutoSize = true }, btnNext = new Button { Text = "Next >", AutoSize = true },
            btnCancel = new Button { Text = "Cancel", AutoSize = true }, btnHelp = new Button { Text = "Help", AutoSize = true };
        BaseWizardPage selected;
        public WizardControl()
        {
            Pages = new WizardPageCollection(this);
            buttons.Controls.AddRange(new Control[] { btnHelp, btnCancel, btnNext, btnBack });
            Controls.Add(buttons);
            btnBack.Click += (s, e) => GoBack();
            btnNext.Click += (s, e) => { if (IsLast(selected)) Finish(); else GoNext(); };
            btnCancel.Click += (s, e) => { var a = new CancelEventArgs(); if (CancelClick != null) CancelClick(this, a); };
            btnHelp.Click += (s, e) => { if (HelpClick != null) HelpClick(this, new WizardButtonClickEventArgs(selected)); };
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true);
        }
        public WizardPageCollection Pages { get; private set; }
        public WizardAppearanceCollection Appearance { get; } = new WizardAppearanceCollection();
        public bool HelpVisible { get { return btnHelp.Visible; } set { btnHelp.Visible = value; } }
        public Image Image { get; set; }
        public ImageLayout ImageLayout { get; set; }
        public int ImageWidth { get; set; } = 164;
        public Image TitleImage { get; set; }
        public string NextText { get { return btnNext.Text; } set { btnNext.Text = value; } }
        public string PreviousText { get { return btnBack.Text; } set { btnBack.Text = value; } }
        public string FinishText { get; set; } = "Finish";
        public string CancelText { get { return btnCancel.Text; } set { btnCancel.Text = value; } }
        public event CancelEventHandler CancelClick;
        public event CancelEventHandler FinishClick;
        public event WizardButtonClickEventHandler HelpClick;
        public event WizardButtonClickEventHandler NextClick;
        public event WizardButtonClickEventHandler PrevClick;
        public event WizardPageChangedEventHandler SelectedPageChanged;
        public BaseWizardPage SelectedPage { get { return selected; } set { Select(value, Direction.Forward); } }
        public int SelectedPageIndex { get { return Pages.IndexOf(selected); } set { SelectedPage = Pages[value]; } }

        bool IsLast(BaseWizardPage p) { return p == null || Pages.IndexOf(p) >= Pages.Count - 1; }
        internal void PagesChanged() { if (selected == null && Pages.Count > 0) Select(Pages[0], Direction.Forward); else UpdateLayout(); }
        public bool GoNext()
        {
            if (selected == null || IsLast(selected)) return false;
            var a = new WizardButtonClickEventArgs(selected);
            if (NextClick != null) NextClick(this, a);
            // AllowNext false only makes Next do nothing in this stub. The button stays enabled,
            // where DevExpress disables it while the page has AllowNext false.
            if (a.Handled || !selected.AllowNext) return false;
            string error;
            if (!selected.RaiseValidating(Direction.Forward, out error))
            {
                if (!string.IsNullOrEmpty(error)) MessageBox.Show(FindForm(), error, Text);
                return false;
            }
            selected.RaiseCommit();
            Select(Pages[Pages.IndexOf(selected) + 1], Direction.Forward);
            return true;
        }
        public bool GoBack()
        {
            int i = Pages.IndexOf(selected);
            if (i <= 0 || !selected.AllowBack) return false;
            var a = new WizardButtonClickEventArgs(selected);
            if (PrevClick != null) PrevClick(this, a);
            if (a.Handled) return false;
            selected.RaiseRollback();
            Select(Pages[i - 1], Direction.Backward);
            return true;
        }
        void Finish()
        {
            var a = new CancelEventArgs();
            if (FinishClick != null) FinishClick(this, a);
        }
        void Select(BaseWizardPage page, Direction d)
        {
            if (page == null || page == selected) return;
            var prev = selected;
            selected = page;
            foreach (var p in Pages) p.Visible = p == page;
            page.RaiseInit();
            UpdateLayout();
            if (SelectedPageChanged != null) SelectedPageChanged(this, new WizardPageChangedEventArgs(prev, page, d));
        }
        void UpdateLayout()
        {
            int i = Pages.IndexOf(selected);
            btnBack.Enabled = i > 0 && (selected == null || selected.AllowBack);
            btnNext.Text = IsLast(selected) ? FinishText : "Next >";
            PerformLayout(); Invalidate();
        }
        int HeaderHeight { get { return 64; } }
        protected override void OnLayout(LayoutEventArgs e)
        {
            base.OnLayout(e);
            if (selected == null) return;
            var area = new Rectangle(0, 0, ClientSize.Width, ClientSize.Height - buttons.Height);
            if (selected.IsExterior)
            {
                int left = ImageWidth + 12, top = 80;
                selected.Bounds = new Rectangle(left, top, Math.Max(0, area.Width - left - 12), Math.Max(0, area.Height - top - 8));
            }
            else selected.Bounds = new Rectangle(12, HeaderHeight + 4, Math.Max(0, area.Width - 24), Math.Max(0, area.Height - HeaderHeight - 12));
        }
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (selected == null) return;
            var g = e.Graphics;
            if (selected.IsExterior)
            {
                var imgRect = new Rectangle(0, 0, ImageWidth, ClientSize.Height - buttons.Height);
                if (Image != null) g.DrawImage(Image, imgRect);
                TextRenderer.DrawText(g, selected.Text, Appearance.ExteriorPageTitle.Font, new Rectangle(ImageWidth + 12, 12, ClientSize.Width - ImageWidth - 24, 60), ForeColor, TextFormatFlags.WordBreak);
            }
            else
            {
                if (TitleImage != null) g.DrawImage(TitleImage, ClientSize.Width - TitleImage.Width - 12, (HeaderHeight - TitleImage.Height) / 2);
                TextRenderer.DrawText(g, selected.Text, Appearance.PageTitle.Font, new Point(12, 8), ForeColor);
                TextRenderer.DrawText(g, selected.Subtitle ?? "", Appearance.Page.Font, new Rectangle(24, 30, ClientSize.Width - 90, HeaderHeight - 30), ForeColor, TextFormatFlags.WordBreak);
                g.DrawLine(SystemPens.ControlDark, 0, HeaderHeight, ClientSize.Width, HeaderHeight);
            }
        }
        public void BeginInit() { }
        public void EndInit() { PagesChanged(); }
    }
}
