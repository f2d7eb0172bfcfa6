// Stand-in for UltimateMenus.KunalMenuItem, an owner-drawn menu item: a plain MenuItem that keeps
// the drawing properties the designers set and is drawn by the system, text and check mark.
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace UltimateMenus
{
    public class KunalMenuItem : MenuItem
    {
        public enum CheckedMenuStyles { RectangleFocusForeColor = 1 }
        public enum HighLightColorDrawStyle { UseSystemColors, PredefinedColors }
        public enum MenuBarFillStyles { Solid, FillWithSolidColor }
        public enum PreDefinedHighLightColors { CustomColors, Office2003 }
        public enum PreDefinedGrHighLightColors { AmberGreen, Olive }
        public enum PreDefinedSideBarGradientColors { Cut, Office2003_Yellow }
        public enum SideBarDrawStyle { CustomColors, OfficeSideBar }

        // Kept, but the item is drawn by the system so that it never shows blank.
        public new bool OwnerDraw { get; set; }

        public int CheckedImageIndex { get; set; }
        public Color CheckedMenuItemBackColor { get; set; }
        public Color CheckedMenuItemBorderColor { get; set; }
        public Color CheckedMenuItemDisabledBackColor { get; set; }
        public Color CheckedMenuItemIconShadowColor { get; set; }
        public CheckedMenuStyles CheckedMenuItemStyle { get; set; }
        public Color CheckedMenuItemTickMarkColor { get; set; }
        public bool FillMenuBarItem { get; set; }
        public Color HiliteGradientColor1 { get; set; }
        public Color HiliteGradientColor2 { get; set; }
        public LinearGradientMode HiLiteGradientStyle { get; set; }
        public Color HighLightForeColor { get; set; }
        public HighLightColorDrawStyle HighLightScheme { get; set; }
        public Color IconShadowColor { get; set; }
        public int ImageIndex { get; set; }
        public bool MakeCheckedMenuItemIconTransparent { get; set; }
        public bool MakeTransparentIcon { get; set; }
        public Color MenuBarItemBorderColor { get; set; }
        public Color MenuBarItemFillColor { get; set; }
        public MenuBarFillStyles MenuBarItemFillingStyle { get; set; }
        public Color MenuBarItemGradientColor1 { get; set; }
        public Color MenuBarItemGradientColor2 { get; set; }
        public LinearGradientMode MenuBarItemGradientStyle { get; set; }
        public PreDefinedHighLightColors PreDefinedHiLiteColors { get; set; }
        public PreDefinedGrHighLightColors PreDefinedHiLiteGradientColors { get; set; }
        public PreDefinedSideBarGradientColors PreDefinedSideBarGradientColour { get; set; }
        public bool ShowBorderAroundMenuBar { get; set; }
        public bool ShowHiliteOverSideBar { get; set; }
        public bool ShowShadowUnderMenuBar { get; set; }
        public LinearGradientMode SideBarGradientStyle { get; set; }
        public SideBarDrawStyle SideBarStyle { get; set; }
    }
}
