// Stand-in for the appearance, look-and-feel and editor types of DevExpress (DevExpress.Utils,
// DevExpress.LookAndFeel, DevExpress.XtraEditors) that the bars use. Colours are kept and shown
// by the bars; the rest is kept only.
using System;
using System.ComponentModel;
using System.Drawing;

namespace DevExpress.Utils
{
    public class AppearanceOptions
    {
        public bool UseBackColor { get; set; }
        public bool UseBorderColor { get; set; }
    }

    public class AppearanceObject
    {
        Color backColor;
        internal event EventHandler Changed;

        public AppearanceOptions Options { get; } = new AppearanceOptions();
        public Color BackColor2 { get; set; }
        public Color BorderColor { get; set; }

        /// <summary>Setting a colour also turns on its use, as the designer expects.</summary>
        public Color BackColor
        {
            get { return backColor; }
            set { backColor = value; Options.UseBackColor = true; Changed?.Invoke(this, EventArgs.Empty); }
        }
    }
}

namespace DevExpress.LookAndFeel
{
    public enum LookAndFeelStyle { Flat, UltraFlat, Style3D, Office2003, Skin }

    public class UserLookAndFeel
    {
        public LookAndFeelStyle Style { get; set; } = LookAndFeelStyle.Flat;
        public bool UseDefaultLookAndFeel { get; set; } = true;
        public bool UseWindowsXPTheme { get; set; }
    }
}

namespace DevExpress.XtraEditors.Controls
{
    public enum BorderStyles { Default, Simple, Flat, HotFlat, UltraFlat, Style3D, Office2003, NoBorder }
}

namespace DevExpress.XtraEditors.Repository
{
    public class RepositoryItem : Component, ISupportInitialize
    {
        public string Name { get; set; }
        public bool AutoHeight { get; set; } = true;
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class RepositoryItemTextEdit : RepositoryItem
    {
    }
}
