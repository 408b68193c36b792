// Stands in for DevExpress.LookAndFeel and DevExpress.Skins: look-and-feel settings that the designers set and keep.
using System;
using System.ComponentModel;

namespace DevExpress.LookAndFeel
{
    public enum LookAndFeelStyle { Flat, UltraFlat, Style3D, Office2003, WindowsXP, Skin }

    [TypeConverter(typeof(ExpandableObjectConverter))]
    public class UserLookAndFeel
    {
        static UserLookAndFeel defaultLookAndFeel;
        string skinName = "DevExpress Style";
        LookAndFeelStyle style = LookAndFeelStyle.Skin;
        public UserLookAndFeel(object owner) { Owner = owner; UseDefaultLookAndFeel = true; }
        public static UserLookAndFeel Default { get { return defaultLookAndFeel ?? (defaultLookAndFeel = new UserLookAndFeel(null)); } }
        public object Owner { get; private set; }
        public string SkinName { get { return skinName; } set { skinName = value; OnStyleChanged(); } }
        public string ActiveSkinName { get { return UseDefaultLookAndFeel && this != Default ? Default.SkinName : SkinName; } }
        public LookAndFeelStyle Style { get { return style; } set { style = value; OnStyleChanged(); } }
        public LookAndFeelStyle ActiveStyle { get { return UseDefaultLookAndFeel && this != Default ? Default.Style : Style; } }
        public bool UseDefaultLookAndFeel { get; set; }
        public bool UseWindowsXPTheme { get; set; }
        public UserLookAndFeel ParentLookAndFeel { get; set; }
        public event EventHandler StyleChanged;
        public void SetSkinStyle(string skinName) { Style = LookAndFeelStyle.Skin; SkinName = skinName; UseDefaultLookAndFeel = false; }
        /// <summary>
        /// The palette name is ignored in this stub, which applies only the skin name; DevExpress
        /// also applies the named palette to the skin.
        /// </summary>
        public void SetSkinStyle(string skinName, string paletteName) { SetSkinStyle(skinName); }
        public void SetDefaultStyle() { UseDefaultLookAndFeel = true; }
        public void SetFlatStyle() { Style = LookAndFeelStyle.Flat; UseDefaultLookAndFeel = false; }
        public void SetUltraFlatStyle() { Style = LookAndFeelStyle.UltraFlat; UseDefaultLookAndFeel = false; }
        public void SetStyle3D() { Style = LookAndFeelStyle.Style3D; UseDefaultLookAndFeel = false; }
        public void Assign(UserLookAndFeel l) { skinName = l.skinName; style = l.style; UseDefaultLookAndFeel = l.UseDefaultLookAndFeel; OnStyleChanged(); }
        public void Reset() { skinName = "DevExpress Style"; style = LookAndFeelStyle.Skin; UseDefaultLookAndFeel = true; }
        protected void OnStyleChanged() { StyleChanged?.Invoke(this, EventArgs.Empty); }
        public override string ToString() { return SkinName; }
    }

    /// <summary>The component that holds the program-wide look and feel (UserLookAndFeel.Default).</summary>
    public class DefaultLookAndFeel : Component
    {
        public DefaultLookAndFeel() { }
        public DefaultLookAndFeel(IContainer container) { if (container != null) container.Add(this); }
        public UserLookAndFeel LookAndFeel { get { return UserLookAndFeel.Default; } }
        public bool EnableBonusSkins { get; set; }
    }
}

namespace DevExpress.Skins
{
    public static class SkinManager
    {
        /// <summary>
        /// Does nothing in this stub, unlike DevExpress, where this call turns on skinning of the
        /// title bars and borders of the program's XtraForms.
        /// </summary>
        public static void EnableFormSkins() { }
        public static void EnableMdiFormSkins() { }
        public static void EnableFormSkinsIfNotVista() { }
        public static bool AllowFormSkins { get { return true; } }
    }
}
