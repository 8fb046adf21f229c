/*
 * Defines fixed text labels as compile-time string constants in one internal class, covering grid
 * areas, cells, column and row headers, footers, editing, sorting, drag-drop, tooltips and
 * search-as-type. The class has no behavior or state; callers read the constants directly.
 */
using System;

namespace EvteRio.Windows.iGridLib
{
    /// <summary>
    /// Because the members are const, their text is copied into each place that uses them at
    /// compile time, so changing a label requires rebuilding the code that references it.
    /// </summary>
    internal class iGPropGridCategories
    {
        public const string cSelection = "Selection";
        public const string cGridAreas = "iGrid Areas";
        public const string cAppearance = "Appearance";
        public const string cBehavior = "Behavior";
        public const string cAppearanceAndBehavior = "Appearance and Behavior";
        public const string cData = "Data";
        public const string cDefaultSettings = "Default Settings";
        public const string cScrollBar = "Scroll Bars";
        /// <summary>
        /// Cell, column header, row header and footer constants follow a shared Action, Appearance
        /// and Mouse naming pattern, which keeps related labels grouped.
        /// </summary>
        public const string cCellAction = "Cell Action";
        public const string cCellAppearance = "Cell Appearance";
        public const string cCellMerging = "Cell Merging";
        public const string cCellMouse = "Cell Mouse";
        public const string cCols = "Columns";
        public const string cColHdrCombo = "Column Header Combo";
        public const string cColHdrAction = "Column Header Action";
        public const string cColHdrAppearance = "Column Header Appearance";
        public const string cColHdrMouse = "Column Header Mouse";

        public const string cEdit = "Editing";
        public const string cFooterCellAction = "Footer Cell Action";
        public const string cFooterCellAppearance = "Footer Cell Appearance";
        public const string cFooterMouse = "Footer Mouse";
        public const string cFooterRowHdrAppearance = "Footer Row Header Appearance";
        public const string cSortingAndGrouping = "Sorting and Grouping";
        public const string cLayout = "Layout";
        public const string cDragDrop = "Drag Drop";
        public const string cMisc = "Misc";
        public const string cRows = "Rows";
        public const string cRowHdrAction = "Row Header Action";
        public const string cRowHdrAppearance = "Row Header Appearance";
        public const string cRowHdrMouse = "Row Header Mouse";
        public const string cToolTips = "ToolTips";
        public const string cSearchAsType = "Search-as-Type";
    }


}
