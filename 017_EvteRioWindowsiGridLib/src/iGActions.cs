namespace EvteRio.Windows.iGridLib {
    /// <summary>
    /// Represents an action that can be invoked from the interface (user input) or programmatically. 
    /// </summary>
    public enum iGActions {
        //
        // Cell focusing actions:
        //

        /// <summary>
        /// Goes to the next data row.
        /// </summary>
        GoNextRow,
        /// <summary>
        /// Goes to the next column in the data row area.
        /// </summary>
        GoNextCol,
        /// <summary>
        /// Goes to the next page.
        /// </summary>
        GoNextPage,
        /// <summary>
        /// Goes to the previous data row.
        /// </summary>
        GoPrevRow,
        /// <summary>
        /// Goes to the previous column in the data row area.
        /// </summary>
        GoPrevCol,
        /// <summary>
        /// Goes to the previous page.
        /// </summary>
        GoPrevPage,
        /// <summary>
        /// Goes to the first data row.
        /// </summary>
        GoFirstRow,
        /// <summary>
        /// Goes to the first column in the data row area.
        /// </summary>
        GoFirstCol,
        /// <summary>
        /// Goes to the last data row.
        /// </summary>
        GoLastRow,
        /// <summary>
        /// Goes to the last column in the data row area.
        /// </summary>
        GoLastCol,
        /// <summary>
        /// Goes to the first (top-left) cell in the data area.
        /// </summary>
        GoFirstCell,
        /// <summary>
        /// Goes to the last (bottom-right) cell in the data area.
        /// </summary>
        GoLastCell,
        //
        // Selection actions:
        //

        /// <summary>
        /// Selects all cells in the data area.
        /// </summary>
        SelectAllCells,
        /// <summary>
        /// Deselects all cells in the data area.
        /// </summary>
        DeselectAllCells,
        /// <summary>
        /// Selects all data rows and corresponding row headers within the grid's selection mode.
        /// </summary>
        SelectAllRows,
        /// <summary>
        /// Deselects all data rows and corresponding row headers within the grid's selection mode.
        /// </summary>
        DeselectAllRows,
        //
        // Grouping actions:
        //

        /// <summary>
        /// Expands all autogroup rows.
        /// </summary>
        ExpandAll,
        /// <summary>
        /// Collapses all autogroup rows.
        /// </summary>
        CollapseAll,
        /// <summary>
        /// No action.
        /// </summary>
        None,
        // Values the program's forms use; they come after None so that the numbers above stay.
        ActionMoveFirst,
        ActionMoveLast,
        Bottom,
        ClearSelection,
        CollapseAllRows,
        Deselect,
        End,
        ExpandAllRows,
        ExpandSelected,
        FirstCell,
        FirstRow,
        FocusCurrentCell,
        GoFarFirstRow,
        GoFarLastRow,
        GoFirstCellInCurrentRow,
        GotoFirstCell,
        GotoLastCell,
        GroupCollapseAll,
        GroupExpandAll,
        Home,
        InvalidateAllCells,
        LastCell,
        LastRow,
        MoveCurCellToEnd,
        MoveCurCellToHome,
        NavigateBottom,
        PageDown,
        PageUp,
        ReSort,
        ScrollDownOneCell,
        ScrollOneDown,
        ScrollOneUp,
        ScrollRowIntoView,
        ScrollToBegin,
        ScrollToColumn,
        ScrollToEnd,
        ScrollToFirstRow,
        ScrollToHome,
        ScrollToLastRow,
        ScrollToNextRow,
        ScrollToPrevRow,
        ScrollUpOneCell,
        SelectFirstCell,
        SelectLastCell,
        SelectRange,
        ToggleCellSelection,
        Top
    }
}
