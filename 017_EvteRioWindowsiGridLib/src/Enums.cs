using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;
namespace EvteRio.Windows.iGridLib
{
    /// <summary>
    /// Specifies how the iGrid control calculates an autowidth value of a data column(s).
    /// </summary>
    public enum iGAutoWidthColMode
    {
        /// <summary>
        /// Autowidth is calculated based on the widths of the corresponding column headers. 
        /// </summary>
        Header = 1,
        /// <summary>
        /// Autowidth is calculated based on the widths of the corresponding columns' cells in the data rows. 
        /// </summary>
        Cells = 1 << 1,
        /// <summary>
        /// Autowidth is calculated based on the widths of the corresponding column headers and column's cells in the data rows.
        /// </summary>
        HeaderAndCells = Cells | Header
    }

    /// <summary>
    /// Specifies how the iGrid control calculates an autoheight value of a data row(s).
    /// </summary>
    public enum iGAutoHeightRowMode
    {
        /// <summary>
        /// Autoheight is calculated based on the height of the corresponding row header. 
        /// </summary>
        RowHdr = 1,
        /// <summary>
        /// Autoheight is calculated based on the height of the corresponding cells. 
        /// </summary>
        Cells = 1 << 1,
        /// <summary>
        /// Autoheight is calculated based on the height of the corresponding row header and cells.
        /// </summary>
        RowHdrAndCells = RowHdr | Cells
    }

    /// <summary>
    /// iGrid cell customization parameters. 
    /// </summary>
    [Flags]
    internal enum iGCellDrawFlags
    {
        /// <summary>
        /// None.
        /// </summary>
        None = 0,
        /// <summary>
        /// The "Not set." value is used for comparison.
        /// </summary>
        NotSet = 1,
        /// <summary>
        /// Text is generally allowed to display.
        /// </summary>
        DisplayText = 1 << 1,
        /// <summary>
        /// Image is generally allowed to display. 
        /// </summary>
        DisplayImage = 1 << 2
    }

    /// <summary>
    /// Values are powers of two, so Text and Check can be combined into one mask even though the
    /// enum has no Flags attribute; NotSet is zero and drops out of any such mask.
    /// </summary>
    internal enum iGCellDrawType
    {
        /// <summary>
        /// The "Not Set" value used for comparison.
        /// </summary>
        NotSet = 0,
        /// <summary>
        /// A text string is drawn on a cell. 
        /// </summary>
        Text = 1,
        /// <summary>
        /// A check bouble is drawn on a cell.
        /// </summary>
        Check = 1 << 1
    }

    /// <summary>
    /// Specifies the cell type.
    /// </summary>
    public enum iGCellType
    {
        /// <summary>
        /// a cell doesn't have a type specified at the moment.
        /// </summary>
        NotSet = 0,
        /// <summary>
        /// A text string is displayed in a cell. 
        /// </summary>
        Text,
        /// <summary>
        /// A check bouble is displayed in a cell.
        /// </summary>
        Check,
        // Values the program's forms use.
        CheckBox = Check
    }

    /// <summary>
    /// Specifies how cell parts can be clipped when the cell autoHeight is restricted by the MaxHeight parameter.
    /// </summary>
    [Flags]
    public enum iGClippedCellParts
    {
        /// <summary>
        /// None of the cell parts can be clipped.
        /// </summary>
        None = 0,
        /// <summary>
        /// The cell image may be clipped.
        /// </summary>
        Image = 1,
        /// <summary>
        /// The cell text may be clipped.
        /// </summary>
        Text = 1 << 1,
        /// <summary>
        /// The cell check box may be clipped.
        /// </summary>
        CheckBox = 1 << 2,
        /// <summary>
        /// All of the above.
        /// </summary>
        All = 0xFFFF
    }

    /// <summary>
    /// Indicates column disposition.
    /// </summary>
    internal enum iGColDisposition
    {
        /// <summary>
        /// Plain sequential values, not bit flags, so a column has exactly one disposition at a
        /// time.
        /// </summary>
        Normal = 0,
        AboveRowText = 1,
        RowText = 2,
        Auxiliary = 3
    }

    /// <summary>
    /// Specifies the kind of the column header.
    /// </summary>
    public enum iGColHdrKind
    {
        /// <summary>
        /// A normal column.
        /// </summary>
        Normal = 0,
        /// <summary>
        /// A row text column.
        /// </summary>
        RowText,
        /// <summary>
        /// An extra column.
        /// </summary>
        Extra,
        /// <summary>
        /// The row headers column.
        /// </summary>
        RowHdr
    }

    /// <summary>
    /// Specifies which part of the header cell an event or operation relates to.
    /// </summary>
    public enum iGHeaderPart
    {
        /// <summary>
        /// Generally, entire header cell.
        /// </summary>
        Item,
        /// <summary>
        /// The left part of the cell where a text is usually drawn.
        /// </summary>
        ItemLeft,
        /// <summary>
        /// The right part of the cell where a sorting indicator is usually drawn.
        /// </summary>
        ItemRight,
        /// <summary>
        /// The ascending sorting indicator.
        /// </summary>
        SortArrowUp,
        /// <summary>
        /// The descending sorting indicator.
        /// </summary>
        SortArrowDown
    };

    /// <summary>
    /// Indicates which items of selected cells are highlighted.
    /// </summary>
    public enum iGHighlightSelCellItems
    {
        /// <summary>
        /// Images and Controls are separate bits, so ImagesAndControls equals 3 and a test such as
        /// (value &amp; Images) != 0 holds for both Images and ImagesAndControls.
        /// </summary>
        None = 0, 
        Images = 1,
        Controls = 1 << 1,
        ImagesAndControls = Images | Controls
    }

    /// <summary>
    /// Represents an iGrid element that could have a specialized control attached to it (a combo button or an edit button).
    /// </summary>
    public enum iGElemControl
    {
        /// <summary>
        /// None.
        /// </summary>
        None,
        /// <summary>
        /// A cell or a column header can donate its combo button to play the role of the drop-down button.
        /// </summary>
        ComboButton,
        /// <summary>
        /// A cell or a column header can have an edit button attached. 
        /// </summary>
        EllipsisButton,
        /// <summary>
        /// A cell's check box.
        /// </summary>
        CheckBox,
        /// <summary>
        /// A row's tree button.
        /// </summary>
        TreeButton
    }

    
    /// <summary>
    /// Specifies the area of the grid the mouse relates to.
    /// </summary>
    internal enum iGMouseArea
    {
        /// <summary>
        /// Fixed numbers from 0 to 6 with None as zero, so a default-initialized field reads as no
        /// area.
        /// </summary>
        None = 0, 
        Cells = 1,
        Header = 2,
        RowHdr = 3,
        RowResize = 4,
        PressedSelection = 5,
        Footer = 6
    };
    
    /// <summary>
    /// Selects how mouse input is processed: as a push button or as a dragged thumb.
    /// </summary>
    internal enum iGMouseProcessingStyle
    {
        PushButton,
        Thumb
    }

    /// <summary>
    /// Determines how a non-data row header part is highlighted on the current cell change.
    /// </summary>
    public enum iGRowHdrGlyph
    {
        /// <summary>
        /// Highlighting is performed as usual for a data row: by reversing its colors.
        /// </summary>
        CurRow,
        /// <summary>
        /// A row is in the edit mode.
        /// </summary>
        Editing,
        /// <summary>
        /// A row that contains edited cells.
        /// </summary>
        UncommittedChanges,
        /// <summary>
        /// A new row with blank cells.
        /// </summary>
        NewRow,
        /// <summary>
        /// A row with cells that have errors set.
        /// </summary>
        Error,
        /// <summary>
        /// An error row with the current cell.
        /// </summary>
        CurRowError,
        /// <summary>
        /// A row hearder doesn't get highlighted, at all.
        /// </summary>
        None
    }

    /// <summary>
    /// Describes how rows can be resized.
    /// </summary>
    public enum iGRowResizeMode
    {
        /// <summary>
        /// No resizing is allowed.
        /// </summary>
        NotAllowed,
        /// <summary>
        /// The row header can serve as the row divider.
        /// </summary>
        RowHdr,
        /// <summary>
        /// The row header and headers and cells of frozen columns can serve as the row divider.
        /// </summary>
        RowHdrAndFrozenCols,
        /// <summary>
        /// The row header and headers and cells all columns can serve as the row divider.
        /// </summary>
        RowHdrAndAllCols
    }

    /// <summary>
    ///  An option that determines how selection works in the CellMode. 
    /// </summary>
    public enum iGRowSelectionInCellModeTypes {
        /// <summary>
        /// Selection rule for rows while the grid works in cell mode: no rows, one row or several
        /// rows.
        /// </summary>
        None, 
        SingleRow,
        MultipleRows,
        // Values the program's forms use.
        All,
        AllCells,
        AllCellsInRowSelected,
        BothCheckBoxColumnsAndCheckBoxCells,
        CurCell,
        CurCellAndClick,
        Default,
        Enabled,
        EntireCell,
        EntireRow,
        FocusCellOnly,
        FullSelectionCandidateCell,
        HideUnfocused,
        SelectSingleCurCell
    }
  
    /// <summary>
    /// Specifies the kind of the row.
    /// </summary>
    public enum iGRowType
    {
        /// <summary>
        /// An ordinary data row (also may serve as a child in a grouping hierarchy).
        /// </summary>
        Normal,
        /// <summary>
        /// A manual group row (a root or an intermediary node of a manual grouping hierarchy).
        /// </summary>
        ManualGroupRow,
        /// <summary>
        /// An autogroup row (a root or an intermediary node of an auto grouping hierarchy).
        /// </summary>
        AutoGroupRow
    }

    /// <summary>
    /// Defines where horizontal scroll bar extra buttons are intended to be displayed on a horizontal scroll bar area.
    /// </summary>
    public enum iGScrollBarCustomButtonAlign
    {
        /// <summary>
        /// Side of the horizontal scroll bar area where custom buttons are placed.
        /// </summary>
        Near,
        Far,
        // Values the program's forms use.
        AboveScrollBar,
        AboveScrollBox,
        BeforeThumb,
        BelowScrollBar,
        BottomOrLeft,
        FirstButton,
        LeftTop,
        NearInside,
        NearOutside,
        Top,
        TopLeft
    }

    /// <summary>
    /// iGrid's scroll bar parts.
    /// </summary>
    public enum iGScrollBarPart
    {
        /// <summary>
        /// Explicit values from 0 to 9 with buttons first, then thumbs, then track parts; changing
        /// them shifts every stored or compared number.
        /// </summary>
        ButtonUp = 0,
        ButtonDown = 1,
        ButtonLeft = 2,
        ButtonRight = 3,
        ThumbHorz = 4,
        ThumbVert = 5,
        UpperTrackHorz = 6,
        LowerTrackHorz = 7,
        UpperTrackVert = 8,
        LowerTrackVert = 9
    }

    /// <summary>
    /// Defines how scroll bars behaves when they are about to display their thumbs.
    /// </summary>
    public enum iGScrollBarVisibility
    {
        /// <summary>
        /// Displays scroll bars only when necessary.
        /// </summary>
        OnDemand,
        /// <summary>
        /// Always displays scroll bars.
        /// </summary>
        Always,
        /// <summary>
        /// The scroll bars are turned off.
        /// </summary>
        Hide,
        // Values the program's forms use.
        Never = Hide,
        Hidden = Hide,
        Auto = OnDemand,
        Automatic = OnDemand,
        Show = Always
    }

    /// <summary>
    /// Specifies the search-as-type mode.
    /// </summary>
    public enum iGSearchAsTypeMode
    {
        /// <summary>
        /// No filtering set.
        /// </summary>
        None,
        /// <summary>
        /// Seek filter.
        /// </summary>
        Seek,
        /// <summary>
        /// Filter filter.
        /// </summary>
        Filter,
        // Values the program's forms use.
        SearchOnly = Seek,
        RepetitiveCharCycle
    }

    /// <summary>
    /// Specifies the selection mode.
    /// </summary>
    public enum iGSelectionMode
    {
        /// <summary>
        /// Ordered from no selection to extended multi-selection; the default value is None.
        /// </summary>
        None,
        One,
        MultiSimple,
        MultiExtended,
        // Values the program's forms use.
        MultiFree,
        MultiRange,
        MultiRangeCell,
        MultipleRectangular
    }

    /// <summary>
    /// Indicates the alignment of the sizing box.
    /// </summary>
    public enum iGSizeBoxAlign
    {
        /// <summary>
        /// Side on which the sizing box is drawn.
        /// </summary>
        Left,
        Right
    }

    /// <summary>
    /// Indicates the sort order of the items.
    /// </summary>
    public enum iGSortOrder
    {
        /// <summary>
        /// None is zero, so a default-initialized sort order means unsorted.
        /// </summary>
        None,
        Ascending,
        Descending
    }

    /// <summary>
    /// Options of the sorting type of the items to sort.
    /// </summary>
    public enum iGSortType
    {
        /// <summary>
        /// It is set within a column header in order not to specify sort options directly, but to copy one from iGrid's special properties. 
        /// </summary>
        None = 0,
        /// <summary>
        /// Indicates a sorting by item value property.
        /// </summary>
        ByValue = 1,
        /// <summary>
        /// Indicates a sorting by item auxValue property.
        /// </summary>
        ByAuxValue = 1 << 1,
        /// <summary>
        /// Indicates a sorting by the item's text property.
        /// </summary>
        ByText = 1 << 2,
        /// <summary>
        /// Indicates a case-insensitive sorting by the item's text property.
        /// </summary>
        ByTextNoCase = 1 << 3,
        /// <summary>
        /// Indicates a sorting by item imageIndex property.
        /// </summary>
        ByImageIndex = 1 << 4,

        /// <summary>
        /// Indicates a sorting by item foreColor property.
        /// </summary>
        ByForeColor = 1 << 5,
        /// <summary>
        /// Indicates a sorting by item backColor property.
        /// </summary>
        ByBackColor = 1 << 6,
        /// <summary>
        /// Indicates a sorting by item font property.
        /// </summary>
        ByFont = 1 << 7,
        /// <summary>
        /// Indicates a sorting by item selected property. For iGrid rows only.
        /// </summary>
        BySelected = 1 << 8,

        /// <summary>
        /// Initiates a custom sorting.
        /// </summary>
        Custom = 1 << 9,
        // Values the program's forms use.
        Default = 1 << 10
    };

    /// <summary>
    /// Paint style used by the internal controls.
    /// </summary>
    internal enum iGInternalControlPaintStyle
    {
        Style3D,
        StyleXP,
        Flat
    }

    /// <summary>
    /// Specifies how the iGrid window interacts with its surrounding environment.
    /// </summary>
    public enum iGBorderStyle
    {
        /// <summary>
        /// Standard is the default value of this enum.
        /// </summary>
        Standard,
        System,
        Flat,
        None,
        // Values the program's forms use.
        NoBorder = None,
        Etched,
        Etched3D,
        FixedSingle,
        Flat3D,
        Office2007,
        Solid3D,
        Sunken,
        ThreeD,
        UltraFlat
    }

    /// <summary>
    /// Specifies iGrid's behavior when a user tries to select items with pressed mouse buttons.
    /// </summary>
    public enum iGPressedMouseMoveMode
    {
        /// <summary>
        /// Normal is the default; Selection makes a drag with the mouse button held down select
        /// items.
        /// </summary>
        Normal,
        Selection
    }

    /// <summary>
    /// Indicates what should be drawn first: an image or text
    /// </summary>
    public enum iGTextPosToImage
    {
        /// <summary>
        /// NotSet is the last member, not zero, so a default-initialized field reads as
        /// Horizontally rather than as unset.
        /// </summary>
        Horizontally,
        Vertically,
        Over,
        NotSet
    };

    /// <summary>
    /// A state of the grid's tree structure branch assigned to a row.
    /// </summary>
    public enum iGTreeBranchState
    {
        /// <summary>
        /// None and NotSpecified take 0 and 1 implicitly, then Up to Full are numbered 2 to 5
        /// explicitly.
        /// </summary>
        None, 
        NotSpecified,
        Up = 2, 
        Down = 3, 
        Right = 4,
        Full = 5,
        // Values the program's forms use.
        Vertical = 6 
    }

    /// <summary>
    /// A state of the grid's tree structure button assigned to a row.
    /// </summary>
    public enum iGTreeButtonState
    {
        /// <summary>
        /// Values are chosen so that Visible (3) contains the Hidden bit (1) and Absent is 0; a bit
        /// test for 1 therefore matches both Visible and Hidden.
        /// </summary>
        Visible = 3, 
        Hidden = 1, 
        Absent = 0
    }
    
    /// <summary>
    /// The members are numbered 0 up to count in sequence, so count equals the number of theme
    /// classes including none and can size a per-class array.
    /// </summary>
    internal enum iGXPThemeClasses {
        none=0,
        window,
        button,
        rebar,
        toolbar,
        status,
        listview,
        header,
        progress,
        tab,
        trackbar,
        tooltip,
        treeview,
        spin,
        scrollbar,
        edit,
        combobox,
        taskbar,
        taskband,
        startpanel,
        explorerbar,
        splitter,
        menu,
        count
    }
    
    /// <summary>
    /// Each color has its own bit, so several explicitly specified colors can be recorded in one
    /// value.
    /// </summary>
    [Flags]
    internal enum iGSpecifiedColors
    {
        None = 0,
        HeaderBackColor = 1,
        HeaderSolidSortIconColor = 1 << 1,
        ScrollBackColor = 1 << 2,
        ScrollForeColor = 1 << 3,
        CellsBackColor = 1 << 4,
        CellsForeColor = 1 << 5
    }

    /// <summary>
    /// Direction in which an arrow glyph points.
    /// </summary>
    internal enum iGArrowDirection
    {
        Up,
        Down,
        Left,
        Right
    }

    /// <summary>
    /// Left/Right and Up/Down are separate bits, so one value can hold a diagonal move such as Left
    /// | Up = 5.
    /// </summary>
    [Flags]
    internal enum iGAutoScrollMoveDirection
    {
        None = 0,
        Left = 1,
        Right = 1 << 1,
        Up = 1 << 2,
        Down = 1 << 3
    }

    /// <summary>
    /// Horizontal | Vertical equals 3 and stands for scrolling in both directions.
    /// </summary>
    [Flags]
    internal enum iGAutoScrollDirections
    {
        None = 0,
        Horizontal = 1,
        Vertical = 1 << 1
    }

    /// <summary>
    /// Specifies the paint appearance of controls. 
    /// </summary>
    public enum iGControlPaintAppearance
    {
        /// <summary>
        /// Appearance used when controls are painted.
        /// </summary>
        Style3D,
        StyleFlat,
        // Values the program's forms use.
        Flat,
        FlatStyleLight,
        Normal,
        Office,
        Office2003,
        Office2007,
        Office2010,
        Standard3D,
        StyleManager
    }

    /// <summary>
    /// Coloring profiles of iGrid controls.
    /// </summary>
    public enum iGControlState
    {
        /// <summary>
        /// HotPressed is Hot | Pressed = 3, and Disabled is 4, a separate bit outside that pair.
        /// </summary>
        Normal = 0,
        Hot = 1,
        Pressed = 2,
        HotPressed = Pressed | Hot,
        Disabled = 4
    }

    /// <summary>
    /// Represents the edit control visibility.
    /// </summary>
    internal enum iGEditType
    {
        /// <summary>
        /// A standard iGTextBox edit control.
        /// </summary>
        TextEdit = 0,
        /// <summary>
        /// A check column with one to three (auto) states.
        /// </summary>
        CheckEdit = 1,
        /// <summary>
        /// A drop-down list with setable contents.
        /// </summary>
        DropDownEdit = 2
    }

    /// <summary>
    /// Specifies the result of an editcontrols' method.
    /// </summary>
    public enum iGEditResult
    {
        /// <summary>
        /// The iGEdit control should cancel an editing operation.
        /// </summary>
        Cancel,
        /// <summary>
        /// The iGEdit control should commit the editing operation.
        /// </summary>
        Commit,
        /// <summary>
        /// An editing operation should continue processing.
        /// </summary>
        Proceed,
    };

    /// <summary>
    /// Options that determine how the iGrid control matches the text.
    /// </summary>
    public enum iGMatchRule
    {
        /// <summary>
        /// Default behavior.
        /// </summary>
        StartsWith,
        /// <summary>
        /// Checks if the string contains the matching string.
        /// </summary>
        Contains,
        /// <summary>
        /// Uses custom method to check the match when search key is typed.
        /// </summary>
        Custom
    };

    /// <summary>
    /// Indicates how an iGrid and its corresponding (horizontal or vertical) scroll bar are synchronized.
    /// </summary>
    internal enum iGOrientation
    {
        /// <summary>
        /// Vertical is zero and so is the default orientation.
        /// </summary>
        Vertical,
        Horizontal
    }

    /// <summary>
    /// Cell kind in a footer
    /// </summary>
    public enum iGFooterCellKind
    {
        /// <summary>
        /// Normal is zero, so a default-initialized footer cell kind is Normal.
        /// </summary>
        Normal = 0,
        Extra,
        RowHdr
    }

    /// <summary>
    /// Specifies the line visibility mode of the grid and column area divider.
    /// </summary>
    public enum iGGridLinesMode
    {
        /// <summary>
        /// Both comes after Horizontal and Vertical as its own value 3; it is numerically
        /// Horizontal | Vertical, but the enum has no Flags attribute.
        /// </summary>
        None = 0,
        Horizontal,
        Vertical,
        Both
    }

    /// <summary>
    /// Indicates an empty string value.
    /// </summary>
    public enum iGEmptyStringAs
    {
        /// <summary>
        /// Inherit the value from a parent object.
        /// </summary>
        NotSet,
        /// <summary>
        /// Empty string is returned as null reference.
        /// </summary>
        Null,
        /// <summary>
        /// Empty string is returned as the DBNull.Value object.
        /// </summary>
        DBNull,
        /// <summary>
        /// Empty string is returned as the String.Empty object.
        /// </summary>
        EmptyString,
        /// <summary>
        /// Empty string is returned as (object)0 object.
        /// </summary>
        Zero,
        // Values the program's forms use.
        NullString
    }

    /// <summary>
    /// Value grid section types.
    /// </summary>
    internal enum iGGridSection
    {
        /// <summary>
        /// User interface header section.
        /// </summary>
        Header,

        /// <summary>
        /// User interface cells section.
        /// </summary>
        Cells,

        /// <summary>
        /// User interface footer section.
        /// </summary>
        Footer
    }

    /// <summary>
    /// Aggregate functions
    /// </summary>
    public enum iGAggregateFunction
    {
        /// <summary>
        /// No aggregate function
        /// </summary>
        None,
        /// <summary>
        /// Finds the number of items in a group of cells.
        /// </summary>
        Count,
        /// <summary>
        /// Calculates the total of a collection of numeric values.
        /// </summary>
        Sum,
        /// <summary>
        /// Calculates an average of a collection of numeric values.
        /// </summary>
        Average,
        /// <summary>
        /// Identifies the minimum value.
        /// </summary>
        Minimum,
        /// <summary>
        /// Identifies the maximum value.
        /// </summary>
        Maximum
    }

    /// <summary>
    /// Three-state value; True is zero, so a default-initialized iGBool means True, not NotSet.
    /// </summary>
    public enum iGBool
    {
        True,
        False,
        NotSet
    }

    /// <summary>
    /// Specifies which parts of a layout are processed.
    /// </summary>
    [Flags]
    public enum iGLayoutFlags
    {
        /// <summary>
        /// Indicates whether or not it is possible to load the grouping data.
        /// </summary>
        Grouping = 1,
        /// <summary>
        /// Indicates whether or not it is necessary to load the sorting parameters.
        /// </summary>
        Sorting = 1 << 1,

        /// <summary>
        /// Indicates whether or not it is necessary to load the key parameters.
        /// </summary>
        UseColKeys = 1 << 2,
        /// <summary>
        /// Indicates whether or not columns should be hidden/visible.
        /// </summary>
        ColVisibility = 1 << 4,
        /// <summary>
        /// Bit 3 is skipped: ColVisibility is 1 &lt;&lt; 4, so the flag values are 1, 2, 4, 16, 32
        /// and 64.
        /// </summary>
        ColWidth = 1 << 5,
        ColOrder = 1 << 6,
        // Flags the program's forms set. The layout text holds only the six above; these add
        // nothing to it (0).
        AllowIntelliMouse = 0,
        AllowPaste = 0,
        AutoGroupExpanding = 0,
        AutoGroupReordering = 0,
        AutoGroupRows = 0,
        AutoWidthColsNoCalc = 0,
        ButtonText = 0,
        CantDragColumn = 0,
        CantSortColumn = 0,
        CantSwapColumn = 0,
        Cells = 0,
        Checkbox = 0,
        ColMove = 0,
        ColMoving = 0,
        ColResizing = 0,
        ColStretching = 0,
        ColumnsOn = 0,
        CustomHScrollBar = 0,
        CustomScrollBars = 0,
        Default = 0,
        DefaultEditControl = 0,
        DefaultRow = 0,
        DisplayCut = 0,
        DrawFilloutRows = 0,
        DropDown = 0,
        FreezeBottomRows = 0,
        FreezeLeftCols = 0,
        FreezeRightCols = 0,
        FreezeTopRows = 0,
        Group = 0,
        GroupBox = 0,
        GroupTextSerializeText = 0,
        GroupTextSpaces = 0,
        HScroll = 0,
        Header = 0,
        HeaderDragDrop = 0,
        Hiding = 0,
        HorizontalScrollBar = 0,
        ImageText = 0,
        InclFooterToolBar = 0,
        Moving = 0,
        MultiRowHeader = 0,
        OuterBorder = 0,
        RowHeader = 0,
        RowResizing = 0,
        RowTree = 0,
        Rows = 0,
        RowsOn = 0,
        ScrollBars = 0,
        ShowTooltips = 0,
        Sizing = 0,
        Sort = 0,
        SortArrows = 0,
        SortNumber = 0,
        ToolBar = 0,
        UseColOrder = 0,
        VScroll = 0,
        VerticalScrollBar = 0,
        Property = 0
    }

    /// <summary>
    /// Specifies why merged cells are required to be unmerged.
    /// </summary>
    public enum iGUnmergeCellsRequiredReason
    {
        /// <summary>
        /// Cells are about to be sorted. Once the sorting routine is completed, cells can be merged back.
        /// </summary>
        Sorting,
        /// <summary>
        /// Rows with cells are about to be grouped. Once the grouping is removed, certain cells can be merged back.
        /// (Ignored for auto group rows.)
        /// </summary>
        Grouping
    }

    /// <summary>
    /// Members 0 to 5 match the numbering of System.Drawing.StringTrimming; NotSet, with value 6,
    /// has no counterpart there and must be handled before any cast.
    /// </summary>
    public enum iGStringTrimming
    {
        None = 0,
        Character = 1,
        Word = 2,
        EllipsisCharacter = 3,
        EllipsisWord = 4,
        EllipsisPath = 5,
        NotSet = 6
    }
}
