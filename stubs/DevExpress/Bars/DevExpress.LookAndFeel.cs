// Stand-in for DevExpress.LookAndFeel: the application's chosen skin and palette are kept and announced
// (StyleChanged) so the program can save them; nothing is repainted.
using System;

namespace DevExpress.LookAndFeel
{
    public class UserLookAndFeel
    {
        string skinName = "DevExpress Style";
        string paletteName = "";

        public static UserLookAndFeel Default { get; } = new UserLookAndFeel();
        public string SkinName { get { return skinName; } set { SetSkinStyle(value, paletteName); } }
        public string ActiveSkinName { get { return skinName; } }
        public string ActiveSvgPaletteName { get { return paletteName; } }
        public bool UseDefaultLookAndFeel { get; set; } = true;
        public event EventHandler StyleChanged;

        public void SetSkinStyle(string skin) { SetSkinStyle(skin, ""); }
        public void SetSkinStyle(string skin, string palette)
        {
            if (skin == skinName && (palette ?? "") == paletteName) return;
            skinName = skin ?? "";
            paletteName = palette ?? "";
            StyleChanged?.Invoke(this, EventArgs.Empty);
        }
    }
}
