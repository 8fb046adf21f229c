using System.Windows.Forms;

namespace EvteRio.Windows.iGridLib
{
#region Delegates for the tree buttons

/// <summary>
/// Represents the method that will handle the iGAdjustTreeButtonLocation event.
/// </summary>
public delegate void iGAdjustTreeButtonLocationEventHandler(object sender, iGAdjustTreeButtonLocationEventArgs e);

#endregion
#region Delegates for the auto grouping

/// <summary>
/// Signals that an autogroup row was automatically created within an iGrid control.
/// </summary>
public delegate void iGAfterAutoGroupRowCreatedEventHandler(object sender, iGAfterAutoGroupRowCreatedEventArgs e);

#endregion
#region Delegates for editing

/// <summary>
/// Represents the method that will handle the iGAfterCommitEdit event.
/// </summary>
public delegate void iGAfterCommitEditEventHandler(object sender, iGAfterCommitEditEventArgs e);

#endregion
#region Delegates for the row events

/// <summary>
/// Represents the method that will handle the iGAfterRowStateChanged event.
/// </summary>
public delegate void iGAfterRowStateChangedEventHandler(object sender, iGAfterRowStateChangedEventArgs e);

#endregion
#region Delegates for the auto-complete feature

/// <summary>
/// Represents the method that will handle the iGAutoCompleteControlValueSelected event.
/// </summary>
public delegate void iGAutoCompleteControlValueSelectedEventHandler(object sender, iGAutoCompleteControlValueSelectedEventArgs e);

#endregion
#region Delegates for editing

/// <summary>
/// Represents the method that will handle the iGBeforeCommitEdit event.
/// </summary>
public delegate void iGBeforeCommitEditEventHandler(object sender, iGBeforeCommitEditEventArgs e);

#endregion
#region Delegates for the row events

/// <summary>
/// Represents the method that will handle the iGBeforeRowStateChanged event.
/// </summary>
public delegate void iGBeforeRowStateChangedEventHandler(object sender, iGBeforeRowStateChangedEventArgs e);

#endregion
#region Delegates for editing

/// <summary>
/// Represents the method that will handle the iGCancelEdit event.
/// </summary>
public delegate void iGCancelEditEventHandler(object sender, iGCancelEditEventArgs e);

#endregion
#region Delegates for the cell mouse events

/// <summary>
/// Occurs when a cell of an iGrid control is clicked.
/// Use the e.Button argument to know what mouse button was pressed.
/// </summary>
public delegate void iGCellClickEventHandler(object sender, iGCellClickEventArgs e);

/// <summary>
/// Occurs when a cell of an iGrid control is double clicked.
/// Use the e.Button argument to know what mouse button was pressed.
/// </summary>
public delegate void iGCellDoubleClickEventHandler(object sender, iGCellDoubleClickEventArgs e);

#endregion
#region Delegates for dynamic content

/// <summary>
/// Represents the method that will handle the iGCellDynamicContents event.
/// </summary>
public delegate void iGCellDynamicContentsEventHandler(object sender, iGCellDynamicContentsEventArgs e);

#endregion
#region Delegates for the dynamic formatting events

/// <summary>
/// Represents the method that will handle the iGCellDynamicFormatting event.
/// </summary>
public delegate void iGCellDynamicFormattingEventHandler(object sender, iGCellDynamicFormattingEventArgs e);

#endregion
#region Delegates for the string formatting events

/// <summary>
/// Represents the method that will handle the iGCellDynamicStringFormat event.
/// </summary>
public delegate void iGCellDynamicStringFormatEventHandler(object sender, iGCellDynamicStringFormatEventArgs e);

#endregion
#region Delegates for the cell mouse events

/// <summary>
/// Represents the method that will handle the iGCellMouseDown event.
/// </summary>
public delegate void iGCellMouseDownEventHandler(object sender, iGCellMouseDownEventArgs e);

/// <summary>
/// Represents the method that will handle the iGCellMouseEnter and iGCellMouseLeave events.
/// </summary>
public delegate void iGCellMouseEnterLeaveEventHandler(object sender, iGCellMouseEnterLeaveEventArgs e);

/// <summary>
/// Represents the method that will handle the iGCellMouseMove event.
/// </summary>
public delegate void iGCellMouseMoveEventHandler(object sender, iGCellMouseMoveEventArgs e);

/// <summary>
/// Represents the method that will handle the iGCellMouseUp event.
/// </summary>
public delegate void iGCellMouseUpEventHandler(object sender, iGCellMouseUpEventArgs e);

#endregion
#region Delegates for the column divider mouse events

/// <summary>
/// Occurs when the divider of a column header of an iGrid control is double clicked.
/// </summary>
public delegate void iGColDividerDoubleClickEventHandler(object sender, iGColDividerDoubleClickEventArgs e);

#endregion
#region Delegates for the column header mouse events

/// <summary>
/// Occurs when a column header of an iGrid control is clicked.
/// Use the e.Button argument to know what mouse button was pressed.
/// </summary>
/// <param name="sender">The object where the event handler is attached.</param>
/// <param name="e">A iGColHdrClickEventArgs that contains the event data.</param>
public delegate void iGColHdrClickEventHandler(object sender, iGColHdrClickEventArgs e);

/// <summary>
/// Represents the method that will handle the iGColHdrComboAfterCommit event.
/// </summary>
public delegate void iGColHdrComboAfterCommitEventHandler(object sender, iGColHdrComboAfterCommitEventArgs e);

/// <summary>
/// Represents the method that will handle the iGColHdrComboBeforeCommit event.
/// </summary>
public delegate void iGColHdrComboBeforeCommitEventHandler(object sender, iGColHdrComboBeforeCommitEventArgs e);

/// <summary>
/// Represents the method that will handle the iGColHdrComboCancel event.
/// </summary>
public delegate void iGColHdrComboCancelEventHandler(object sender, iGColHdrComboCancelEventArgs e);

/// <summary>
/// Occurs when a column header of an iGrid control is double clicked.
/// Use the e.Button argument to know what mouse button was pressed.
/// </summary>
public delegate void iGColHdrDoubleClickEventHandler(object sender, iGColHdrDoubleClickEventArgs e);

/// <summary>
/// Occurs when the drag operation of a column header finishes. Works only if AllowColHdrDragging is true.
/// </summary>
public delegate void iGColHdrEndDragEventHandler(object sender, iGColHdrEndDragEventArgs e);

/// <summary>
/// Represents the method that will handle the iGColHdrMouseDown event.
/// </summary>
public delegate void iGColHdrMouseDownEventHandler(object sender, iGColHdrMouseDownEventArgs e);

/// <summary>
/// Represents the method that will handle the iGColHdrMouseEnter and iGColHdrMouseLeave events.
/// </summary>
public delegate void iGColHdrMouseEnterLeaveEventHandler(object sender, iGColHdrMouseEnterLeaveEventArgs e);

/// <summary>
/// Represents the method that will handle the iGColHdrMouseMove event.
/// </summary>
public delegate void iGColHdrMouseMoveEventHandler(object sender, iGColHdrMouseMoveEventArgs e);

/// <summary>
/// Represents the method that will handle the iGColHdrMouseUp event.
/// </summary>
public delegate void iGColHdrMouseUpEventHandler(object sender, iGColHdrMouseUpEventArgs e);

/// <summary>
/// Occurs when dragging of a column header items starts
/// and AllowColHdrDragging property is set on iGrid control. 
/// </summary>
public delegate void iGColHdrStartDragEventHandler(object sender, iGColHdrStartDragEventArgs e);

#endregion
#region Delegates for the column width events

/// <summary>
/// Represents the method that will handle the iGColOrderChanged event.
/// </summary>
public delegate void iGColOrderChangedEventHandler(object sender, iGColOrderChangedEventArgs e);

/// <summary>
/// Represents the method that will handle the iGColSetChange event.
/// </summary>
public delegate void iGColSetChangeEventHandler(object sender, iGColSetChangeEventArgs e);

/// <summary>
/// Represents the method that will handle the iGColWidthChanged event.
/// </summary>
public delegate void iGColWidthEventHandler(object sender, iGColWidthEventArgs e);

#endregion
#region Delegates for the current cell

/// <summary>
/// Represents the method that will handle the iGCurCellChangeRequest event.
/// </summary>
public delegate void iGCurCellChangeRequestEventHandler(object sender, iGCurCellChangeRequestEventArgs e);

#endregion
#region Delegates for the current row

/// <summary>
/// Represents the method that will handle the iGCurRowChangeRequest event.
/// </summary>
public delegate void iGCurRowChangeRequestEventHandler(object sender, iGCurRowChangeRequestEventArgs e);

#endregion
#region Delegates for the Draw events

/// <summary>
/// Represents the method that will handle the iGCustomDrawCell event.
/// </summary>
public delegate void iGCustomDrawCellEventHandler(object sender, iGCustomDrawCellEventArgs e);

/// <summary>
/// Represents the method that will handle the iGCustomDrawCellGetHeight event.
/// </summary>
public delegate void iGCustomDrawCellGetHeightEventHandler(object sender, iGCustomDrawCellGetHeightEventArgs e);

/// <summary>
/// Represents the method that will handle the iGCustomDrawCellGetWidth event.
/// </summary>
public delegate void iGCustomDrawCellGetWidthEventHandler(object sender, iGCustomDrawCellGetWidthEventArgs e);

/// <summary>
/// Represents the method that will handle the iGCustomDrawColHdr event.
/// </summary>
public delegate void iGCustomDrawColHdrEventHandler(object sender, iGCustomDrawColHdrEventArgs e);

/// <summary>
/// Represents the method that will handle the iGCustomDrawColHdrGetHeight event.
/// </summary>
public delegate void iGCustomDrawColHdrGetHeightEventHandler(object sender, iGCustomDrawColHdrGetHeightEventArgs e);

/// <summary>
/// Represents the method that will handle the iGCustomDrawColHdrGetWidth event.
/// </summary>
public delegate void iGCustomDrawColHdrGetWidthEventHandler(object sender, iGCustomDrawColHdrGetWidthEventArgs e);

/// <summary>
/// Represents the method that will handle the iGCustomDrawComboButton event.
/// </summary>
public delegate void iGCustomDrawComboButtonEventHandler(object sender, iGCustomDrawComboButtonEventArgs e);

/// <summary>
/// Represents the method that will handle the iGCustomDrawControl event.
/// </summary>
public delegate void iGCustomDrawControlEventHandler(object sender, iGCustomDrawControlEventArgs e);

/// <summary>
/// Represents the method that will handle the iGCustomDrawEllipsisButton event.
/// </summary>
public delegate void iGCustomDrawEllipsisButtonEventHandler(object sender, iGCustomDrawEllipsisButtonEventArgs e);

/// <summary>
/// Represents the method that will handle the iGCustomDrawFooterCell event.
/// </summary>
public delegate void iGCustomDrawFooterCellEventHandler(object sender, iGCustomDrawFooterCellEventArgs e);

/// <summary>
/// Represents the method that will handle the iGCustomDrawFooterCellGetHeight event.
/// </summary>
public delegate void iGCustomDrawFooterCellGetHeightEventHandler(object sender, iGCustomDrawFooterCellGetHeightEventArgs e);

/// <summary>
/// Represents the method that will handle the iGCustomDrawFooterCellGetWidth event.
/// </summary>
public delegate void iGCustomDrawFooterCellGetWidthEventHandler(object sender, iGCustomDrawFooterCellGetWidthEventArgs e);

/// <summary>
/// Represents the method that will handle the iGCustomDrawFooterRowHdr event.
/// </summary>
public delegate void iGCustomDrawFooterRowHdrEventHandler(object sender, iGCustomDrawFooterRowHdrEventArgs e);

/// <summary>
/// Represents the method that will handle the iGCustomDrawLevelIndentPart event.
/// </summary>
public delegate void iGCustomDrawLevelIndentPartEventHandler(object sender, iGCustomDrawLevelIndentPartEventArgs e);

/// <summary>
/// Represents the method that will handle the iGCustomDrawRowHdrBackground event.
/// </summary>
public delegate void iGCustomDrawRowHdrBackgroundEventHandler(object sender, iGCustomDrawRowHdrBackgroundEventArgs e);

/// <summary>
/// Represents the method that will handle the iGCustomDrawRowHdrForeground event.
/// </summary>
public delegate void iGCustomDrawRowHdrForegroundEventHandler(object sender, iGCustomDrawRowHdrForegroundEventArgs e);

/// <summary>
/// Represents the method that will handle the iGCustomDrawRowHdrGetHeight event.
/// </summary>
public delegate void iGCustomDrawRowHdrGetHeightEventHandler(object sender, iGCustomDrawRowHdrGetHeightEventArgs e);

/// <summary>
/// Represents the method that will handle the iGCustomDrawRowHdrGetWidth event.
/// </summary>
public delegate void iGCustomDrawRowHdrGetWidthEventHandler(object sender, iGCustomDrawRowHdrGetWidthEventArgs e);

#endregion
#region Delegates for CustomGroupValue and CustomSort events

/// <summary>
/// Represents the method that will handle the iGCustomGroupValue event.
/// </summary>
public delegate void iGCustomGroupValueEventHandler(object sender, iGCustomGroupValueEventArgs e);

/// <summary>
/// Represents the method that will handle the iGCustomSort event.
/// </summary>
public delegate void iGCustomSortEventHandler(object sender, iGCustomSortEventArgs e);

#endregion
#region Delegates for editing

/// <summary>
/// Represents the method that will handle events of the iGDropDownListBox control for custom comparing of the items.
/// </summary>
public delegate void iGDropDownListCustomCompareEventHandler(object sender, iGDropDownListCustomCompareEventArgs e);

#endregion
#region Delegates for the ellipsis button

/// <summary>
/// Represents the method that will handle the iGEllipsisButtonClick event.
/// </summary>
public delegate void iGEllipsisButtonClickEventHandler(object sender, iGEllipsisButtonClickEventArgs e);

#endregion
#region Delegates for the internal tool tip window

/// <summary>
/// Represents the method that will handle the internal tool tip window's iGToolTipWindowPaint event.
/// </summary>
internal delegate void iGToolTipWindowPaintEventHandler(object sender, iGToolTipWindowPaintEventArgs e);

#endregion
#region Delegates for the iGFillWithDataRowAddedEventHandler events

/// <summary>
/// Represents the method that will handle the iGFillWithDataRowAdded event.
/// </summary>
public delegate void iGFillWithDataRowAddedEventHandler(object sender, iGFillWithDataRowAddedEventArgs e);

#endregion
#region Delegates for the footer cell events

/// <summary>
/// Occurs when a footer cell of an iGrid control is clicked.
/// Use the e.Button argument to know what mouse button was pressed.
/// </summary>
public delegate void iGFooterCellClickEventHandler(object sender, iGFooterCellClickEventArgs e);

/// <summary>
/// Occurs when a footer cell of an iGrid control is double clicked.
/// Use the e.Button argument to know what mouse button was pressed.
/// </summary>
public delegate void iGFooterCellDoubleClickEventHandler(object sender, iGFooterCellDoubleClickEventArgs e);

/// <summary>
/// Represents the method that will handle the iGFooterCellMouseDown event.
/// </summary>
public delegate void iGFooterCellMouseDownEventHandler(object sender, iGFooterCellMouseDownEventArgs e);

/// <summary>
/// Represents the method that will handle the iGFooterCellMouseEnter and iGFooterCellMouseLeave events.
/// </summary>
public delegate void iGFooterCellMouseEnterLeaveEventHandler(object sender, iGFooterCellMouseEnterLeaveEventArgs e);

/// <summary>
/// Represents the method that will handle the iGFooterCellMouseMove event.
/// </summary>
public delegate void iGFooterCellMouseMoveEventHandler(object sender, iGFooterCellMouseMoveEventArgs e);

/// <summary>
/// Represents the method that will handle the iGFooterCellMouseUp event.
/// </summary>
public delegate void iGFooterCellMouseUpEventHandler(object sender, iGFooterCellMouseUpEventArgs e);

#endregion
#region Delegates for IncludeRowInTotalsCalculation event

/// <summary>
/// Represents the method that will handle the iGIncludeRowInTotalsCalculation event.
/// </summary>
public delegate void iGIncludeRowInTotalsCalculationEventHandler(object sender, iGIncludeRowInTotalsCalculationEventArgs e);

#endregion
#region Delegates for the drop-down controls

/// <summary>
/// Represents the method that will handle the iGRequestAutoCompleteControl event.
/// </summary>
public delegate void iGRequestAutoCompleteControlEventHandler(object sender, iGRequestAutoCompleteControlEventArgs e);

/// <summary>
/// Represents the method that will handle the iGRequestDropDownControl event.
/// </summary>
public delegate void iGRequestDropDownControlEventHandler(object sender, iGRequestDropDownControlEventArgs e);
            
#endregion
#region Delegates for the editing events

/// <summary>
/// Represents the method that will handle the iGRequestEdit event.
/// </summary>
public delegate void iGRequestEditEventHandler(object sender, iGRequestEditEventArgs e);

#endregion
#region Delegates for the tool tips request

/// <summary>
/// Represents the method that will handle the iGRequestCellToolTipText event.
/// </summary>
public delegate void iGRequestCellToolTipTextEventHandler(object sender, iGRequestCellToolTipTextEventArgs e);

/// <summary>
/// Represents the method that will handle the iGRequestColHdrToolTipText event.
/// </summary>
public delegate void iGRequestColHdrToolTipTextEventHandler(object sender, iGRequestColHdrToolTipTextEventArgs e);

/// <summary>
/// Represents the method that will handle the iGRequestElemControlToolTipText event.
/// </summary>
public delegate void iGRequestElemControlToolTipTextEventHandler(object sender, iGRequestElemControlToolTipTextEventArgs e);

/// <summary>
/// Represents the method that will handle the iGRequestFooterCellToolTipText event.
/// </summary>
public delegate void iGRequestFooterCellToolTipTextEventHandler(object sender, iGRequestFooterCellToolTipTextEventArgs e);

#endregion
#region Delegates for the row resizing events

/// <summary>
/// Represents the method that will handle the iGRequestRowResize event.
/// </summary>
public delegate void iGRequestRowResizeEventHandler(object sender, iGRequestRowResizeEventArgs e);

#endregion
#region Delegates for the search as type filter 

/// <summary>
/// Represents the method that will handle events when the search as type filter is requested.
/// </summary>
public delegate void iGRequestSearchAsTypeMatchRuleEventHandler(object sender, iGRequestSearchAsTypeMatchRuleEventArgs e);

#endregion
#region Delegates for the row divider mouse events

/// <summary>
/// Occurs when the divider of a row header of an iGrid control is double clicked.
/// </summary>
public delegate void iGRowDividerDoubleClickEventHandler(object sender, iGRowDividerDoubleClickEventArgs e);

#endregion
#region Delegates for the row events

/// <summary>
/// Represents the method that will handle the iGRowHeight event.
/// </summary>
public delegate void iGRowHeightEventHandler(object sender, iGRowHeightEventArgs e);

#endregion
#region Delegates for the row header events

/// <summary>
/// Occurs when a row header of an iGrid control is clicked.
/// Use the e.Button argument to know what mouse button was pressed.
/// </summary>
public delegate void iGRowHdrClickEventHandler(object sender, iGRowHdrClickEventArgs e);

/// <summary>
/// Occurs when a row header of an iGrid control is double clicked.
/// Use the e.Button argument to know what mouse button was pressed.
/// </summary>
public delegate void iGRowHdrDoubleClickEventHandler(object sender, iGRowHdrDoubleClickEventArgs e);

/// <summary>
/// Represents the method that will handle the iGRowHdrDynamicColor event.
/// </summary>
public delegate void iGRowHdrDynamicColorEventHandler(object sender, iGRowHdrDynamicColorEventArgs e);

/// <summary>
/// Represents the method that will handle the iGRowHdrMouseDown event.
/// </summary>
public delegate void iGRowHdrMouseDownEventHandler(object sender, iGRowHdrMouseDownEventArgs e);

/// <summary>
/// Represents the method that will handle the iGRowHdrMouseEnter and iGRowHdrMouseLeave events.
/// </summary>
public delegate void iGRowHdrMouseEnterLeaveEventHandler(object sender, iGRowHdrMouseEnterLeaveEventArgs e);

/// <summary>
/// Represents the method that will handle the iGRowHdrMouseMove event.
/// </summary>
public delegate void iGRowHdrMouseMoveEventHandler(object sender, iGRowHdrMouseMoveEventArgs e);

/// <summary>
/// Represents the method that will handle the iGRowHdrMouseUp event.
/// </summary>
public delegate void iGRowHdrMouseUpEventHandler(object sender, iGRowHdrMouseUpEventArgs e);

#endregion
#region Delegates for the row set events

/// <summary>
/// Represents the method that will handle the iGRowSetChange event.
/// </summary>
public delegate void iGRowSetChangeEventHandler(object sender, iGRowSetChangeEventArgs e);

#endregion
#region Delegates for the row visibility events

/// <summary>
/// Represents the method that will handle the iGRowVisibleChanged event.
/// </summary>
public delegate void iGRowVisibleChangedEventHandler(object sender, iGRowVisibleChangedEventArgs e);

/// <summary>
/// Represents the method that determines whether the row with the specified index is visible.
/// </summary>
public delegate bool iGIsRowVisibleDelegate(int rowIndex);

#endregion
#region Delegates for the scroll bar custom buttons

/// <summary>
/// Occurs when a custom button of the iGrid's scroll bar is clicked.
/// </summary>
public delegate void iGScrollBarCustomButtonClickEventHandler(object sender, iGScrollBarCustomButtonClickEventArgs e);

/// <summary>
/// Occurs when a custom button of the iGrid's scroll bar is drawn.
/// </summary>
public delegate void iGScrollBarCustomButtonDrawEventHandler(object sender, iGScrollBarCustomButtonDrawEventArgs e);

/// <summary>
/// Occurs when the mouse is moved over a custom button of the iGrid's scroll bar.
/// </summary>
public delegate void iGScrollBarCustomButtonMouseMoveEventHandler(object sender, iGScrollBarCustomButtonMouseMoveEventArgs e);

/// <summary>
/// Occurs when the mouse enters or leaves a custom button of the iGrid's scroll bar.
/// </summary>
public delegate void iGScrollBarCustomButtonMouseEnterLeaveEventHandler(object sender, iGScrollBarCustomButtonMouseEnterLeaveEventArgs e);

/// <summary>
/// Occurs when the mouse button is pressed or released over a custom button of the iGrid's scroll bar.
/// </summary>
public delegate void iGScrollBarCustomButtonMouseDownUpEventHandler(object sender, iGScrollBarCustomButtonMouseDownUpEventArgs e);

#endregion
#region Delegates for the scroll bar value

/// <summary>
/// Represents the method that will handle the iGScrollBarValueChanging event.
/// </summary>
public delegate void iGScrollBarValueChangingEventHandler(object sender, iGScrollBarValueChangingEventArgs e);

#endregion
#region Delegates for the iGrid scroll

/// <summary>
/// Represents the method that will handle the Scroll event.
/// </summary>
public delegate void iGScrollEventHandler(object sender, iGScrollEventArgs e);

#endregion
#region Delegates for the search as type filter 

/// <summary>
/// Represents the method that will handle events of the search as type filter when the filter is set to custom.
/// </summary>
public delegate void iGSearchAsTypeCustomCompareEventHandler(object sender, iGSearchAsTypeCustomCompareEventArgs e);

#endregion
#region Delegates for the selection events

/// <summary>
/// Represents the method that will handle the iGSelectedItemChanged event.
/// </summary>
public delegate void iGSelectedItemChangedEventHandler(object sender, iGSelectedItemChangedEventArgs e);

/// <summary>
/// Represents the method that will handle the iGSelectionChanging event.
/// </summary>
public delegate void iGSelectionChangingEventHandler(object sender, iGSelectionChangingEventArgs e);

/// <summary>
/// Represents the method that will handle the iGSelectionStartEndChange event.
/// </summary>
public delegate void iGSelectionStartEndChangeEventHandler(object sender, iGSelectionStartEndChangeEventArgs e);

#endregion
#region Delegates for the drag drop cell events

/// <summary>
/// Represents the method that will handle the iGStartDragCell event.
/// </summary>
public delegate void iGStartDragCellEventHandler(object sender, iGStartDragCellEventArgs e);

#endregion
#region Delegates for the TextBox add-in control events

/// <summary>
/// Represents the method that will handle events of the iGTextBox control that is raised when key filtering is required.
/// </summary>
public delegate void iGTextBoxFilterCharEventHandler(object sender, iGTextBoxFilterCharEventArgs e);

/// <summary>
/// Represents the method that will handle keydown events of the iGTextBox control.
/// </summary>
public delegate void iGTextBoxKeyDownEventHandler(object sender, iGTextBoxKeyDownEventArgs e);

/// <summary>
/// Represents the method that will handle keypress events of the iGTextBox control.
/// </summary>
public delegate void iGTextBoxKeyPressEventHandler(object sender, iGTextBoxKeyPressEventArgs e);

/// <summary>
/// Represents the method that will handle keyup events of the iGTextBox control.
/// </summary>
public delegate void iGTextBoxKeyUpEventHandler(object sender, iGTextBoxKeyUpEventArgs e);

/// <summary>
/// Represents the method that will handle events of the iGTextBox control that triggers when the text is changed.
/// </summary>
public delegate void iGTextBoxTextChangedEventHandler(object sender, iGTextBoxTextChangedEventArgs e);

#endregion
#region Delegates for the unmerge cells

/// <summary>
/// Represents the method that will handle the iGUnmergeCellsRequired event.
/// </summary>
public delegate void iGUnmergeCellsRequiredEventHandler(object sender, iGUnmergeCellsRequiredEventArgs e);

#endregion

}
