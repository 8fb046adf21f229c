// Stand-in for the grid core of EvteRio.Windows.iGridLib (its engine is not in the repository):
// the enumerations that 017's own Enums.cs lacks, with the values its callers (015, 018, 006) use.
using System;

namespace EvteRio.Windows.iGridLib
{
    /// <summary>Where a cell's text or image sits; NotSet takes the value from the next style.</summary>
    public enum iGContentAlignment
    {
        NotSet = 0,
        TopLeft, TopCenter, TopRight,
        MiddleLeft, MiddleCenter, MiddleRight,
        BottomLeft, BottomCenter, BottomRight
    }

    [Flags]
    public enum iGCellTypeFlags
    {
        None = 0,
        Default = None,
        ThreeState = 1,
        NotSet = 1 << 15
    }

    [Flags]
    public enum iGCellFlags
    {
        None = 0,
        DisplayText = 1,
        DisplayImage = 1 << 1,
        NotSet = 1 << 15
    }

    [Flags]
    public enum iGColHdrFlags
    {
        None = 0,
        DisplayText = 1,
        DisplayImage = 1 << 1,
        Default = DisplayText | DisplayImage,
        NotSet = 1 << 15
    }

    /// <summary>Text drawing flags of a cell; mapped onto TextFormatFlags when a cell is painted.</summary>
    [Flags]
    public enum iGStringFormatFlags
    {
        None = 0,
        Left = 1,
        VCenter = 1 << 1,
        LeftVCenter = Left | VCenter,
        NoPrefix = 1 << 2,
        WordWrap = 1 << 3,
        NoWrap = 1 << 4,
        NotSet = 1 << 15
    }

    [Flags]
    public enum iGCustomDrawFlags
    {
        None = 0,
        Background = 1,
        Foreground = 1 << 1,
        NotSet = 1 << 15
    }

    [Flags]
    public enum iGHdrHotTrackFlags
    {
        None = 0,
        Text = 1,
        Background = 1 << 1
    }

    [Flags]
    public enum iGAutoHeightEvents
    {
        None = 0,
        OnAddCol = 1,
        OnContentsChange = 1 << 1,
        OnThemeChange = 1 << 2,
        OnRemoveRow = 1 << 3
    }
}
