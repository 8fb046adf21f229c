// Stand-in for DevComponents DotNetBar (commercial, not served): the enumerations the callers name.
using System;

namespace DevComponents.DotNetBar
{
    public enum eDotNetBarStyle { OfficeXP = 0, Office2003, VS2005, Office2007, StyleManagerControlled, Office2010, Windows7, VS2010, Metro, OfficeMobile2014 }
    public enum eStyle { Office2007Blue = 0, Metro }
    public enum eColorSchemePart
    {
        None = 0, BarBackground, BarBackground2, BarDockedBackground, BarDockedBorder, ItemCheckedBackground,
        ItemPressedBackground, ItemPressedBackground2, ItemPressedBorder, ItemPressedText, ItemText, MenuBackground,
        PanelBackground, PanelBackground2, PanelBorder, PanelText, PanelToolBarText
    }
    /// <summary>
    /// Only some shortcuts are listed here; DotNetBar's eShortcut has many more, such as further
    /// Ctrl and Shift combinations.
    /// </summary>
    public enum eShortcut { None = 0, F1, F2, F3, F4, F5, F6, F7, F8, F9, F10, CtrlD, CtrlE, CtrlS, AltDown, AltDownArrow }
    public enum eTooltipColor { Default = 0, Blue, Yellow, Green, Red, Gray, Lemon, Office2003, Office2007, System }
    public enum eButtonColor { Flat = 0, BlueOrb, BlueWithBackground, Magenta, Office2007WithBackground, Orange, OrangeWithBackground }
    public enum eHotTrackingStyle { Default = 0, None, Glow, HotImage, Image, Underline }
    public enum eStyleBorderType { None = 0, Solid, Dash, Double, Groove }
    public enum eBarImageSize { Default = 0, Small, Medium, Large }
    [Flags] public enum eBorderSide { None = 0, Left = 1, Right = 2, Top = 4, Bottom = 8, All = 15 }
    public enum eBorderType { None = 0, SingleLine, Etched, RaisedInner }
    public enum eButtonTextAlignment { Left = 0, Center, Right }
    public enum eCollapseDirection { TopToBottom = 0, LeftToRight, RightToLeft, BottomToTop }
    public enum eTabStripStyle { Flat = 0, VS2005, SimulatedTheme, Office2010BackstageBlack }
    public enum eButtonStyle { Default = 0, ImageAndText, TextOnlyAlways }
    public enum eCheckBoxStyle { CheckBox = 0, RadioButton }
    public enum eCheckBoxPosition { Left = 0, Right }
    public enum eCornerType { Inherit = 0, Square, Rounded }
    public enum eImagePosition { Left = 0, Right, Top, Bottom }
    public enum ePopupAnimation { ManagerControlled = 0, None, Fade }
    public enum eSplitterStyle { Office2007 = 0, Mozilla }
    public enum eStyleTextAlignment { Near = 0, Center, Far }
    public enum eSuperTabStyle { Office2007 = 0, OneNote2007, VisualStudio2008Document }
    public enum eTabLayoutType { FitContainer = 0, FixedWithNavigationBox }
    public enum eAlertAnimation { None = 0, BottomToTop }
    public enum eBackgroundImagePosition { Stretch = 0, Tile }
    public enum eStyleBackgroundImage { Stretch = 0, Tile }
    public enum eBallonStyle { Balloon = 0, Office2007Alert }
    public enum eBarType { Toolbar = 0, MenuBar, StatusBar, DockWindow }
    public enum eCircularProgressType { Line = 0, Dot }
    public enum eDockSide { None = 0, Left, Right, Top, Bottom, Document }
    public enum eGrabHandleStyle { None = 0, ResizeHandle }
    public enum eLayoutType { Horizontal = 0, Vertical, DockContainer }
    public enum eMenuVisibility { VisibleIfRecentlyUsed = 0, VisibleAlways }
    public enum eOrientation { Horizontal = 0, Vertical }
    public enum eProgressItemType { Standard = 0, Marquee }
    public enum eTitleButtonAlignment { Right = 0, Left }
    public enum eEventSource { Code = 0, Mouse, Keyboard }
}

namespace DevComponents.DotNetBar.Layout
{
    public enum eLayoutSizeType { Absolute = 0, Percent }
}

namespace DevComponents.Instrumentation
{
    public enum eKnobStyle { Style1 = 0, Style2, Style3, Style4 }
}
