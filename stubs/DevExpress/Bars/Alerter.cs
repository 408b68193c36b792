// Stands in for DevExpress.XtraBars.Alerter: AlertControl shows each alert as a small window above the
// task bar's corner that closes itself after AutoFormDelay; AlertButton holds the designer's buttons.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace DevExpress.XtraBars.Alerter
{
    public enum AlertFormDisplaySpeed { Slow, Moderate, Fast }
    public enum AlertFormLocation { TopLeft, TopRight, BottomLeft, BottomRight }

    public class AlertButtonImageOptions
    {
        public int ImageIndex { get; set; } = -1;
        public Image Image { get; set; }
    }
    public class AlertButton
    {
        public AlertButton() { }
        public AlertButton(Image image) { ImageOptions.Image = image; }
        public string Name { get; set; }
        public string Hint { get; set; }
        public bool Visible { get; set; } = true;
        public AlertButtonImageOptions ImageOptions { get; } = new AlertButtonImageOptions();
    }
    public class AlertButtonCollection : List<AlertButton> { }

    public class AlertButtonClickEventArgs : EventArgs
    {
        public AlertButtonClickEventArgs(AlertButton button, string caption, string text) { Button = button; ButtonName = button.Name; Caption = caption; Text = text; }
        public AlertButton Button { get; private set; }
        public string ButtonName { get; private set; }
        public string Caption { get; private set; }
        public string Text { get; private set; }
    }
    public delegate void AlertButtonClickEventHandler(object sender, AlertButtonClickEventArgs e);

    /// <summary>Shows alert windows: a caption, a text and the buttons, stacked up from the screen's corner.</summary>
    public class AlertControl : Component
    {
        readonly List<Form> open = new List<Form>();
        public AlertControl() { }
        public AlertControl(IContainer container) { if (container != null) container.Add(this); }
        public int AutoFormDelay { get; set; } = 7000;
        /// <summary>
        /// This stub stores AutoHeight, FormDisplaySpeed, Images, ShowPinButton and ShowCloseButton
        /// but never reads them. In DevExpress these fit the alert's height to its text, set the
        /// speed of the show animation, supply the buttons' images and show the pin and close
        /// buttons.
        /// </summary>
        public bool AutoHeight { get; set; }
        public AlertButtonCollection Buttons { get; } = new AlertButtonCollection();
        public AlertFormDisplaySpeed FormDisplaySpeed { get; set; }
        public AlertFormLocation FormLocation { get; set; } = AlertFormLocation.BottomRight;
        public int FormMaxCount { get; set; }
        public object Images { get; set; }
        public bool ShowPinButton { get; set; }
        public bool ShowCloseButton { get; set; } = true;
        public event AlertButtonClickEventHandler ButtonClick;

        public void Show(Form owner, string caption, string text) { Show(owner, caption, text, null); }
        public void Show(Form owner, string caption, string text, Image image)
        {
            if (FormMaxCount > 0 && open.Count >= FormMaxCount) open[0].Close();
            var f = new Form { FormBorderStyle = FormBorderStyle.FixedToolWindow, ShowInTaskbar = false, TopMost = true, Text = caption, Size = new Size(320, 130), StartPosition = FormStartPosition.Manual };
            var label = new Label { Text = text, Dock = DockStyle.Fill, Padding = new Padding(6) };
            var bar = new FlowLayoutPanel { Dock = DockStyle.Bottom, Height = 28 };
            foreach (var b in Buttons.Where(x => x.Visible))
            {
                var btn = new Button { Text = b.Hint ?? b.Name, AutoSize = true };
                var ab = b;
                btn.Click += (s, e) => { if (ButtonClick != null) ButtonClick(this, new AlertButtonClickEventArgs(ab, caption, text)); };
                bar.Controls.Add(btn);
            }
            if (image != null) f.Controls.Add(new PictureBox { Image = image, Dock = DockStyle.Left, Width = image.Width + 8, SizeMode = PictureBoxSizeMode.CenterImage });
            f.Controls.Add(label);
            f.Controls.Add(bar);
            var area = Screen.FromControl(owner ?? (Control)f).WorkingArea;
            int stack = open.Count * (f.Height + 4);
            bool right = FormLocation == AlertFormLocation.BottomRight || FormLocation == AlertFormLocation.TopRight;
            bool bottom = FormLocation == AlertFormLocation.BottomRight || FormLocation == AlertFormLocation.BottomLeft;
            f.Location = new Point(right ? area.Right - f.Width - 4 : area.Left + 4, bottom ? area.Bottom - f.Height - 4 - stack : area.Top + 4 + stack);
            open.Add(f);
            f.FormClosed += (s, e) => open.Remove(f);
            if (AutoFormDelay > 0)
            {
                var t = new Timer { Interval = AutoFormDelay };
                t.Tick += (s, e) => { t.Stop(); t.Dispose(); if (!f.IsDisposed) f.Close(); };
                t.Start();
            }
            if (owner != null) f.Show(owner); else f.Show();
        }
        protected override void Dispose(bool disposing)
        {
            if (disposing) foreach (var f in open.ToList()) f.Close();
            base.Dispose(disposing);
        }
    }
}
