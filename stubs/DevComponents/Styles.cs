// Stand-in for DevComponents DotNetBar: style values and enumerations. They only carry what the
// designer files set; the stand-in's controls draw with plain WinForms looks.
using System.Drawing;

namespace DevComponents.DotNetBar
{
    /// <summary>
    /// ElementStyle's properties are plain auto-properties: setting one raises no event, and
    /// nothing here reads them back to draw.
    /// </summary>
    public enum eCornerType { Inherit, Square, Rounded, Diagonal }
    public enum eDotNetBarStyle { OfficeXP, Office2000, VS2005, Office2003, Office2007, Windows7, Office2010, Metro, StyleManagerControlled, Default }
    public enum eButtonColor { Flat, Orange, OrangeWithBackground, Blue, BlueWithBackground, BlueOrb, Magenta, Office2007WithBackground }
    public enum eStyleBorderType { None, Solid, Dash, Dot, DashDot, DashDotDot, Double, Etched }
    public enum eColorSchemePart { None, PanelText, PanelBackground, PanelBackground2, PanelBorder, BorderColor, BarBackground, BarBackground2, BarDockedBorder, ItemPressedBackground, ItemPressedBackground2, ItemText, BarCaptionText }
    public enum eStyleTextAlignment { Near, Center, Far }
    public enum eBorderSide { None = 0, Left = 1, Right = 2, Top = 4, Bottom = 8, All = 15 }
    public enum eBorderType { None, SingleLine, DoubleLine, Etched, Raised, Sunken, Bump }
    public enum eShortcut { None, F2, F4, Del, AltDown }
    public enum eProgressItemType { Standard, Marquee }
    public enum eImagePosition { Left, Right, Top, Bottom }
    public enum eItemAlignment { Near, Center, Far }
    public enum eButtonStyle { Default, TextOnlyAlways, ImageAndText }
    public enum eBarType { Toolbar, StatusBar, MenuBar, DockWindow }
    public enum eOrientation { Horizontal, Vertical }
    public enum eDockSide { None, Left, Right, Top, Bottom, Document }
    public enum eAlertAnimation { None, BottomToTop, TopToBottom, LeftToRight, RightToLeft }
    public enum eCheckBoxStyle { CheckBox, RadioButton }
    public enum eButtonTextAlignment { Left, Center, Right }
    public enum eTabStripStyle { Flat, Office2003, OneNote, VS2005, Office2007Document, Office2007Dock, Dark3D, SimulatedTheme }
    public enum eTabLayoutType { FitContainer, FixedWithNavigationBox, MultiLine }
    public enum eSuperTabLayoutType { SingleLine, SingleLineFit, MultiLine }
    public enum eTabCloseButtonPosition { Left, Right }
    public enum eCircularProgressType { Line, Dot, Donut, Spoke, Pie }
    public enum eHotTrackingStyle { Default, None, Image, Color }
    public enum eWatermarkBehavior { HideOnFocus, HideNonEmpty }
    public enum eHorizontalItemsAlignment { Left, Center, Right }
    public enum eButtonImageListSelection { NotSet, Default, Large, Medium }

    /// <summary>Box look of an element (borders, back colours, text alignment): kept as plain values.</summary>
    public class ElementStyle
    {
        public string Class { get; set; } = "";
        public eCornerType CornerType { get; set; }
        public int CornerDiameter { get; set; }
        public Color BackColor { get; set; }
        public Color BackColor2 { get; set; }
        public int BackColorGradientAngle { get; set; }
        public eColorSchemePart BackColorSchemePart { get; set; }
        public eColorSchemePart BackColor2SchemePart { get; set; }
        public Color BorderColor { get; set; }
        public eColorSchemePart BorderColorSchemePart { get; set; }
        public eStyleBorderType BorderTop { get; set; }
        public eStyleBorderType BorderBottom { get; set; }
        public eStyleBorderType BorderLeft { get; set; }
        public eStyleBorderType BorderRight { get; set; }
        public int BorderTopWidth { get; set; }
        public int BorderBottomWidth { get; set; }
        public int BorderLeftWidth { get; set; }
        public int BorderRightWidth { get; set; }
        public eColorSchemePart BorderTopColorSchemePart { get; set; }
        public Color TextColor { get; set; }
        public eColorSchemePart TextColorSchemePart { get; set; }
        public eStyleTextAlignment TextAlignment { get; set; }
        public eStyleTextAlignment TextLineAlignment { get; set; }
        public int PaddingTop { get; set; }
        public int PaddingBottom { get; set; }
        public int PaddingLeft { get; set; }
        public int PaddingRight { get; set; }
        public string Name { get; set; }
        public string Description { get; set; }
    }
}
