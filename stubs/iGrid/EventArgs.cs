// Stand-in for the grid core of EvteRio.Windows.iGridLib (its engine is not in the repository):
// the event data classes behind 017's delegates. Members only where a handler in 015, 018 or 006
// reads them (or the stand-in's own raising code needs them); the rest carry no data here.
using System;
using System.Drawing;
using System.Windows.Forms;

namespace EvteRio.Windows.iGridLib
{
    /// <summary>Event data that names one cell (or column header cell) by row and column index.</summary>
    public class iGCellEventArgsBase : EventArgs
    {
        public iGCellEventArgsBase(int rowIndex, int colIndex) { RowIndex = rowIndex; ColIndex = colIndex; }
        public int RowIndex { get; }
        public int ColIndex { get; }
    }

    public class iGAfterCommitEditEventArgs : iGCellEventArgsBase
    {
        public iGAfterCommitEditEventArgs(int rowIndex, int colIndex) : base(rowIndex, colIndex) { }
    }

    public class iGBeforeCommitEditEventArgs : iGCellEventArgsBase
    {
        public iGBeforeCommitEditEventArgs(int rowIndex, int colIndex, object newValue) : base(rowIndex, colIndex) { NewValue = newValue; }
        public object NewValue { get; set; }
        /// <summary>Cancel keeps the old value; Commit (the default) stores NewValue.</summary>
        public iGEditResult Result { get; set; } = iGEditResult.Commit;
    }

    public class iGCellClickEventArgs : iGCellEventArgsBase
    {
        public iGCellClickEventArgs(int rowIndex, int colIndex, MouseButtons button) : base(rowIndex, colIndex) { Button = button; }
        public MouseButtons Button { get; }
    }

    public class iGCellMouseUpEventArgs : iGCellEventArgsBase
    {
        public iGCellMouseUpEventArgs(int rowIndex, int colIndex, Point mousePos, MouseButtons button) : base(rowIndex, colIndex) { MousePos = mousePos; Button = button; }
        public Point MousePos { get; }
        public MouseButtons Button { get; }
    }

    public class iGColHdrClickEventArgs : iGCellEventArgsBase
    {
        public iGColHdrClickEventArgs(int rowIndex, int colIndex, MouseButtons button) : base(rowIndex, colIndex) { Button = button; }
        public MouseButtons Button { get; }
        /// <summary>Set to false to stop the click from sorting the column.</summary>
        public bool DoDefault { get; set; } = true;
    }

    public class iGColSetChangeEventArgs : EventArgs
    {
        public iGColSetChangeEventArgs(int colIndex, int colCount) { ColIndex = colIndex; ColCount = colCount; }
        public int ColIndex { get; }
        public int ColCount { get; }
    }

    public class iGCustomDrawControlEventArgs : EventArgs
    {
        public iGCustomDrawControlEventArgs(Graphics graphics, Rectangle bounds) { Graphics = graphics; Bounds = bounds; }
        public Graphics Graphics { get; }
        public Rectangle Bounds { get; }
    }

    public class iGCustomDrawCellEventArgs : iGCellEventArgsBase
    {
        public iGCustomDrawCellEventArgs(Graphics graphics, Rectangle bounds, int rowIndex, int colIndex) : base(rowIndex, colIndex) { Graphics = graphics; Bounds = bounds; }
        public Graphics Graphics { get; }
        public Rectangle Bounds { get; }
    }

    public class iGCustomDrawComboButtonEventArgs : iGCustomDrawCellEventArgs
    {
        public iGCustomDrawComboButtonEventArgs(Graphics graphics, Rectangle bounds, int rowIndex, int colIndex, iGControlState state) : base(graphics, bounds, rowIndex, colIndex) { State = state; }
        public iGControlState State { get; }
        /// <summary>Set to false when the handler has drawn the button itself.</summary>
        public bool DoDefault { get; set; } = true;
    }

    public class iGRequestCellToolTipTextEventArgs : iGCellEventArgsBase
    {
        public iGRequestCellToolTipTextEventArgs(int rowIndex, int colIndex) : base(rowIndex, colIndex) { }
        public string Text { get; set; }
    }

    public class iGRequestElemControlToolTipTextEventArgs : iGRequestCellToolTipTextEventArgs
    {
        public iGRequestElemControlToolTipTextEventArgs(int rowIndex, int colIndex) : base(rowIndex, colIndex) { }
    }

    public class iGRequestEditEventArgs : iGCellEventArgsBase
    {
        public iGRequestEditEventArgs(int rowIndex, int colIndex, char keyChar, string text) : base(rowIndex, colIndex) { KeyChar = keyChar; Text = text; }
        /// <summary>The key that started the edit, or '\0' when it was started otherwise.</summary>
        public char KeyChar { get; }
        /// <summary>The text the editor opens with.</summary>
        public string Text { get; set; }
        /// <summary>Set to false to keep the editor closed.</summary>
        public bool DoDefault { get; set; } = true;
    }

    public class iGStartDragCellEventArgs : iGCellEventArgsBase
    {
        public iGStartDragCellEventArgs(int rowIndex, int colIndex) : base(rowIndex, colIndex) { }
    }

    public class iGAfterAutoGroupRowCreatedEventArgs : EventArgs
    {
        public iGAfterAutoGroupRowCreatedEventArgs(int autoGroupRowIndex, int groupedRowIndex, int groupedColIndex)
        { AutoGroupRowIndex = autoGroupRowIndex; GroupedRowIndex = groupedRowIndex; GroupedColIndex = groupedColIndex; }
        public int AutoGroupRowIndex { get; }
        /// <summary>The first normal row of the group.</summary>
        public int GroupedRowIndex { get; }
        /// <summary>The column the group is made on.</summary>
        public int GroupedColIndex { get; }
    }

    public class iGCurRowChangeRequestEventArgs : EventArgs
    {
        public iGCurRowChangeRequestEventArgs(int rowIndex) { RowIndex = rowIndex; }
        public int RowIndex { get; }
        public bool DoDefault { get; set; } = true;
    }

    internal class iGToolTipWindowPaintEventArgs : EventArgs { }

    /// <summary>
    /// These classes have no members in this stub, so a handler gets no data from them, unlike the
    /// library's classes of the same names, which carry their events' data, such as the row and
    /// column of the cell involved.
    /// </summary>
    public class iGAdjustTreeButtonLocationEventArgs : EventArgs { }
    public class iGAfterRowStateChangedEventArgs : EventArgs { }
    public class iGAutoCompleteControlValueSelectedEventArgs : EventArgs { }
    public class iGBeforeRowStateChangedEventArgs : EventArgs { }
    public class iGCancelEditEventArgs : EventArgs { }
    public class iGCellDoubleClickEventArgs : EventArgs { }
    public class iGCellDynamicContentsEventArgs : EventArgs { }
    public class iGCellDynamicFormattingEventArgs : EventArgs { }
    public class iGCellDynamicStringFormatEventArgs : EventArgs { }
    public class iGCellMouseDownEventArgs : EventArgs { }
    public class iGCellMouseEnterLeaveEventArgs : EventArgs { }
    public class iGCellMouseMoveEventArgs : EventArgs { }
    public class iGColDividerDoubleClickEventArgs : EventArgs { }
    public class iGColHdrComboAfterCommitEventArgs : EventArgs { }
    public class iGColHdrComboBeforeCommitEventArgs : EventArgs { }
    public class iGColHdrComboCancelEventArgs : EventArgs { }
    public class iGColHdrDoubleClickEventArgs : EventArgs { }
    public class iGColHdrEndDragEventArgs : EventArgs { }
    public class iGColHdrMouseDownEventArgs : EventArgs { }
    public class iGColHdrMouseEnterLeaveEventArgs : EventArgs { }
    public class iGColHdrMouseMoveEventArgs : EventArgs { }
    public class iGColHdrMouseUpEventArgs : EventArgs { }
    public class iGColHdrStartDragEventArgs : EventArgs { }
    public class iGColOrderChangedEventArgs : EventArgs { }
    public class iGColWidthEventArgs : EventArgs { }
    public class iGCurCellChangeRequestEventArgs : EventArgs { }
    public class iGCustomDrawCellGetHeightEventArgs : EventArgs { }
    public class iGCustomDrawCellGetWidthEventArgs : EventArgs { }
    public class iGCustomDrawColHdrEventArgs : EventArgs { }
    public class iGCustomDrawColHdrGetHeightEventArgs : EventArgs { }
    public class iGCustomDrawColHdrGetWidthEventArgs : EventArgs { }
    public class iGCustomDrawEllipsisButtonEventArgs : EventArgs { }
    public class iGCustomDrawFooterCellEventArgs : EventArgs { }
    public class iGCustomDrawFooterCellGetHeightEventArgs : EventArgs { }
    public class iGCustomDrawFooterCellGetWidthEventArgs : EventArgs { }
    public class iGCustomDrawFooterRowHdrEventArgs : EventArgs { }
    public class iGCustomDrawLevelIndentPartEventArgs : EventArgs { }
    public class iGCustomDrawRowHdrBackgroundEventArgs : EventArgs { }
    public class iGCustomDrawRowHdrForegroundEventArgs : EventArgs { }
    public class iGCustomDrawRowHdrGetHeightEventArgs : EventArgs { }
    public class iGCustomDrawRowHdrGetWidthEventArgs : EventArgs { }
    public class iGCustomGroupValueEventArgs : EventArgs { }
    public class iGCustomSortEventArgs : EventArgs { }
    public class iGDropDownListCustomCompareEventArgs : EventArgs { }
    public class iGEllipsisButtonClickEventArgs : EventArgs { }
    public class iGFillWithDataRowAddedEventArgs : EventArgs { }
    public class iGFooterCellClickEventArgs : EventArgs { }
    public class iGFooterCellDoubleClickEventArgs : EventArgs { }
    public class iGFooterCellMouseDownEventArgs : EventArgs { }
    public class iGFooterCellMouseEnterLeaveEventArgs : EventArgs { }
    public class iGFooterCellMouseMoveEventArgs : EventArgs { }
    public class iGFooterCellMouseUpEventArgs : EventArgs { }
    public class iGIncludeRowInTotalsCalculationEventArgs : EventArgs { }
    public class iGRequestAutoCompleteControlEventArgs : EventArgs { }
    public class iGRequestColHdrToolTipTextEventArgs : EventArgs { }
    public class iGRequestDropDownControlEventArgs : EventArgs { }
    public class iGRequestFooterCellToolTipTextEventArgs : EventArgs { }
    public class iGRequestRowResizeEventArgs : EventArgs { }
    public class iGRequestSearchAsTypeMatchRuleEventArgs : EventArgs { }
    public class iGRowDividerDoubleClickEventArgs : EventArgs { }
    public class iGRowHdrClickEventArgs : EventArgs { }
    public class iGRowHdrDoubleClickEventArgs : EventArgs { }
    public class iGRowHdrDynamicColorEventArgs : EventArgs { }
    public class iGRowHdrMouseDownEventArgs : EventArgs { }
    public class iGRowHdrMouseEnterLeaveEventArgs : EventArgs { }
    public class iGRowHdrMouseMoveEventArgs : EventArgs { }
    public class iGRowHdrMouseUpEventArgs : EventArgs { }
    public class iGRowHeightEventArgs : EventArgs { }
    public class iGRowSetChangeEventArgs : EventArgs { }
    public class iGRowVisibleChangedEventArgs : EventArgs { }
    public class iGScrollBarCustomButtonClickEventArgs : EventArgs { }
    public class iGScrollBarCustomButtonDrawEventArgs : EventArgs { }
    public class iGScrollBarCustomButtonMouseDownUpEventArgs : EventArgs { }
    public class iGScrollBarCustomButtonMouseEnterLeaveEventArgs : EventArgs { }
    public class iGScrollBarCustomButtonMouseMoveEventArgs : EventArgs { }
    public class iGScrollBarValueChangingEventArgs : EventArgs { }
    public class iGScrollEventArgs : EventArgs { }
    public class iGSearchAsTypeCustomCompareEventArgs : EventArgs { }
    public class iGSelectedItemChangedEventArgs : EventArgs { }
    public class iGSelectionChangingEventArgs : EventArgs { }
    public class iGSelectionStartEndChangeEventArgs : EventArgs { }
    public class iGTextBoxFilterCharEventArgs : EventArgs { }
    public class iGTextBoxKeyDownEventArgs : EventArgs { }
    public class iGTextBoxKeyPressEventArgs : EventArgs { }
    public class iGTextBoxKeyUpEventArgs : EventArgs { }
    public class iGTextBoxTextChangedEventArgs : EventArgs { }
    public class iGUnmergeCellsRequiredEventArgs : EventArgs { }
}
