// Stand-in for Sunisoft.IrisSkin (SkinEngine, SkinCollectionItem). The real engine draws the
// forms of a program in the look of a skin file; this one keeps Active and the applied skin and,
// while active, gives the owning form a back colour of its own for each skin.
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Windows.Forms;

namespace Sunisoft.IrisSkin
{
    public class SkinCollectionItem
    {
        public string SkinPassword { get; set; }
        public MemoryStream SkinSteam { get; set; }
    }

    public class SkinEngine : Component
    {
        readonly Form form;
        Color plainColor;
        bool active = true;
        string skin; // the applied skin: its file, or its place among the additional skins

        public SkinEngine() { }

        public SkinEngine(Component owner)
        {
            form = owner as Form;
            if (form != null) plainColor = form.BackColor;
        }

        public List<SkinCollectionItem> AddtionalBuiltInSkins { get; } = new List<SkinCollectionItem>();
        public string SerialNumber { get; set; }
        public string SkinFile { get; set; }
        public Stream SkinStreamMain { get; set; }

        public bool Active
        {
            get { return active; }
            set { active = value; Paint(); }
        }

        public void ApplyMainBuiltInSkin()
        {
            skin = SkinFile ?? "";
            Paint();
        }

        public void ApplyAdditionalBuiltInSkins(int index)
        {
            skin = "AdditionalBuiltInSkin" + index;
            Paint();
        }

        void Paint()
        {
            if (form == null) return;
            form.BackColor = active && skin != null ? SkinColor(skin) : plainColor;
        }

        /// <summary>A light colour taken from a hash (FNV-1a) of the skin.</summary>
        static Color SkinColor(string name)
        {
            uint h = 2166136261;
            foreach (char c in name) h = (h ^ c) * 16777619;
            return Color.FromArgb(176 + (int)(h & 63), 176 + (int)(h >> 8 & 63), 176 + (int)(h >> 16 & 63));
        }
    }
}
