/*
 * Lays out a DevExpress GridView that lists schools, matching each column by its trimmed,
 * upper-cased field name. The five known columns (school name, site code, school code,
 * municipality, province) get captions, fixed widths, a word-wrap cell editor, font style and
 * colour. Every other column is hidden, and no column can be edited. The known columns are then
 * placed in a fixed order that closes up any gaps left by absent fields. A footer count of rows
 * appears under the school-name column. The file also declares a marker corner enum and static
 * view and control slots shared across the partial class.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraGrid.Views.Tile;


namespace CALRIRIA.GRIGLIA.LayOut
{
    public static partial class Init
    {       
        /// <summary>
        /// Four corners; Default is an alias of LeftTop, so both share the same underlying value.
        /// </summary>
        public enum MarkerCornerAlignment
        {
            LeftTop,
            RightTop,
            LeftBottom,
            RightBottom,
            Default = LeftTop,
        }
        /// <summary>
        /// Static fields, so each slot holds at most one view or control for the whole process, not
        /// one per caller.
        /// </summary>
        private static GridView RefGridView = null;
        private static TileView RefTileView = null;
        private static GridControl RefGridControl = null;

        private static void LayOutStampeMAMM(GridView GrViewVisualizza)
        {
            // One flag per recognised column, set to 1 when that column is found; later each
            // column's visible index is the sum of the flags before it.
            List<int> iSelCol = Enumerable.Repeat(0, 12).ToList();
            for (int i = 0; i < GrViewVisualizza.Columns.Count; i++)
            {
                // Matching ignores case and surrounding spaces, so a field named "NomeScuola" or "
                // nomescuola " lands in the "NOMESCUOLA" case.
                switch (GrViewVisualizza.Columns[i].FieldName.ToString().Trim().ToUpper())
                {
                    case "NOMESCUOLA":
                        iSelCol[0] = 1;                        
                        GrViewVisualizza.Columns[i].Caption = "Nome Scuola";
                        GrViewVisualizza.Columns[i].Width = 190;
                        // Uses the word-wrap repository editor, so long school names wrap inside
                        // the 190-pixel column instead of being cut off.
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.FontStyleDelta = FontStyle.Regular;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;

                        break;
                    case "CODSEDE":
                        iSelCol[1] = 1;                        
                        GrViewVisualizza.Columns[i].Caption = "Cod. Sede";
                        GrViewVisualizza.Columns[i].Width = 150;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;

                        break;
                    case "CODSCUOLA":
                        iSelCol[2] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Cod. Scuola";
                        GrViewVisualizza.Columns[i].Width = 170;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;
                    case "COMUNE":
                        iSelCol[3] = 1;                        
                        GrViewVisualizza.Columns[i].Caption = "Comune";
                        GrViewVisualizza.Columns[i].Width = 110;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;                        
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Black;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;
                    case "PROVSCUOLA":
                        iSelCol[4] = 1;                       
                        GrViewVisualizza.Columns[i].Caption = "Prov";
                        GrViewVisualizza.Columns[i].Width = 60;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;                        
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Black;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;
                    // Any field not listed is hidden, so only the five known columns can appear in
                    // the grid.
                    default:
                        GrViewVisualizza.Columns[i].Visible = false;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;                        
                        break;
                }
            }
            // Visible index is the count of known columns found before this one. For example, if
            // CodSede is absent the flags start 1,0,1,1,1: CodScuola gets 1+0=1, Comune 1+0+1=2
            // and provScuola 3, which leaves no gap.
            if (GrViewVisualizza.Columns["NomeScuola"] != null) GrViewVisualizza.Columns["NomeScuola"].VisibleIndex = Enumerable.Take(iSelCol, 0).Sum(); 
            if (GrViewVisualizza.Columns["CodSede"] != null) GrViewVisualizza.Columns["CodSede"].VisibleIndex = Enumerable.Take(iSelCol, 1).Sum();
            if (GrViewVisualizza.Columns["CodScuola"] != null) GrViewVisualizza.Columns["CodScuola"].VisibleIndex = Enumerable.Take(iSelCol, 2).Sum();
            if (GrViewVisualizza.Columns["Comune"] != null) GrViewVisualizza.Columns["Comune"].VisibleIndex = Enumerable.Take(iSelCol, 3).Sum();
            if (GrViewVisualizza.Columns["provScuola"] != null) GrViewVisualizza.Columns["provScuola"].VisibleIndex = Enumerable.Take(iSelCol, 4).Sum();
            
            // Counts rows, not values. The result is shown as "Tot : " followed by the number with
            // thousands separators.
            GridColumnSummaryItem syi = new GridColumnSummaryItem();
            syi.SummaryType = DevExpress.Data.SummaryItemType.Count;
            syi.FieldName = "NomeScuola";
            syi.DisplayFormat = "Tot : {0:#,#.##}";
            // Clearing first means running the layout again on the same view leaves one count
            // summary instead of adding another.
            if (GrViewVisualizza.Columns["NomeScuola"] != null) GrViewVisualizza.Columns["NomeScuola"].Summary.Clear();
            if (GrViewVisualizza.Columns["NomeScuola"] != null) GrViewVisualizza.Columns["NomeScuola"].Summary.Add(syi);
            // The footer is turned on even when the school-name column is missing, in which case
            // it shows no total.
            GrViewVisualizza.OptionsView.ShowFooter = true;
        }

        /// <summary>
        /// The body is empty, so calling it leaves the TileView unchanged.
        /// </summary>
        private static void LayOutTileViewOrdiniRigaConsorzi(ref TileView iTileView, String iCodiceModulo)
        {
        }
         
    }
}
