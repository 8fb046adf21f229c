/*
 * Sets up DevExpress grid views for three lists: agencies, teachers and teacher notes. Each method
 * matches every column's field name against a fixed set of cases. A matched column gets a caption,
 * a width, the shared word-wrap editor, navy text and read-only cells, and every other column is
 * hidden. Along the way the method records which expected columns it found in a flag list. It then
 * pins its key columns to the left and sets display positions from running sums of those flags, so
 * the shown columns stay contiguous and in a fixed order even when some fields are absent.
 */
using DevExpress.XtraGrid.Views.Grid;
using System.Linq;

namespace CALRIRIA.GRIGLIA.LayOut
{
    public static partial class Init
    {

        #region FASE_LAYOUT_FINITO

        /// <summary>
        /// Lays out the agency view, showing RagSoc, Indirizzo, Email and Telefono in that order
        /// with RagSoc pinned left. The view object is changed in place, and the ref parameter is
        /// never reassigned.
        /// </summary>
        static void LayOutAgenzieAlnerel(ref GridView GrViewVisualizza)
        {

            // With no columns there is nothing to match, so the method returns and leaves the view
            // untouched.
            if (GrViewVisualizza.Columns.Count == 0) return;
            // Holds one flag per expected column, in display order, and a slot becomes 1 when that
            // column is found. Only slots 0 to 3 are used here; the rest stay 0 and add nothing to
            // the sums below.
            var ListIsViewCol = Enumerable.Repeat(0, 12).ToList();

            // Columns are visited in their current collection order. The order on screen is
            // decided later by the VisibleIndex step, not by this loop.
            for (int i = 0; i < GrViewVisualizza.Columns.Count; i++)
            {
               
                // Trimming and upper-casing makes the match ignore case and surrounding spaces in
                // the field name, so "RagSoc" and " ragsoc" both hit the first case.
                switch (GrViewVisualizza.Columns[i].FieldName.ToString().Trim().ToUpper())
                {
                    case "RAGSOC":
                        ListIsViewCol[0] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Ragione Sociale";
                        GrViewVisualizza.Columns[i].Width = 200;
                        // Uses the GetCellinputWordWrap editor that every column in this file
                        // shares. FontStyleDelta adds bold on top of the view's base font rather
                        // than replacing it.
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.FontStyleDelta = System.Drawing.FontStyle.Bold;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        // Cells can be focused but not edited, and this holds for every column
                        // configured in this file.
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        
                        break;

                    case "INDIRIZZO":
                        ListIsViewCol[1] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Indirizzo";
                        GrViewVisualizza.Columns[i].Width = 180;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                      
                        break;

                    case "EMAIL":
                        ListIsViewCol[2] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Email";
                        GrViewVisualizza.Columns[i].Width = 200;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    case "TELEFONO":
                        ListIsViewCol[3] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Telefono";
                        GrViewVisualizza.Columns[i].Width = 100;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    // Any field not listed above is hidden, so a new field in the data source
                    // stays invisible until a case is written for it.
                    default:
                        GrViewVisualizza.Columns[i].Visible = false;
                        break;
                }
            }

            // ** LOCK COLONNA
            if (GrViewVisualizza.Columns["RagSoc"] != null) GrViewVisualizza.Columns["RagSoc"].Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left;

            // ** GESTISCE SHIFT COL
            if (GrViewVisualizza.Columns["RagSoc"] != null) GrViewVisualizza.Columns["RagSoc"].VisibleIndex = ListIsViewCol.Take(0).Sum();
            // Each position equals the number of expected columns found in earlier slots. With all
            // four present the order is 0, 1, 2, 3. If Indirizzo is missing the flags are 1, 0, 1,
            // 1, so Email gets Take(2).Sum() = 1 and Telefono gets 2, leaving no gap. Every lookup
            // is null-checked because a column absent from the view has no entry.
            if (GrViewVisualizza.Columns["Indirizzo"] != null) GrViewVisualizza.Columns["Indirizzo"].VisibleIndex    = ListIsViewCol.Take(1).Sum();
            if (GrViewVisualizza.Columns["Email"] != null) GrViewVisualizza.Columns["Email"].VisibleIndex   = ListIsViewCol.Take(2).Sum();
            if (GrViewVisualizza.Columns["Telefono"] != null) GrViewVisualizza.Columns["Telefono"].VisibleIndex = ListIsViewCol.Take(3).Sum();

        }

        /// <summary>
        /// Lays out the teacher view with nine known fields. Both CodFis and Denominazione are
        /// pinned left, and Denominazione is given the first display position.
        /// </summary>
        static void LayOutDocenti(ref GridView GrViewVisualizza)
        {

            if (GrViewVisualizza.Columns.Count == 0) return;
            // Slots 0 to 8 follow the order of the cases below, and slots 9 to 11 are never set.
            var ListIsViewCol = Enumerable.Repeat(0, 12).ToList();

            for (int i = 0; i < GrViewVisualizza.Columns.Count; i++)
            {

                switch (GrViewVisualizza.Columns[i].FieldName.ToString().Trim().ToUpper())
                {
                    case "CODFIS":
                        ListIsViewCol[0] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Cod. Fis.";
                        GrViewVisualizza.Columns[i].Width = 100;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.FontStyleDelta = System.Drawing.FontStyle.Bold;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    // This field name also appears in LayOutDocentiNote, but here it gets the
                    // caption "Docente". Each method sets its own caption independently.
                    case "DENOMINAZIONE":
                        ListIsViewCol[1] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Docente";
                        GrViewVisualizza.Columns[i].Width = 180;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.FontStyleDelta = System.Drawing.FontStyle.Bold;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    case "MATERIA":
                        ListIsViewCol[2] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Cattedra";
                        GrViewVisualizza.Columns[i].Width = 200;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    case "PRESIDENZA":
                        ListIsViewCol[3] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Istituto";
                        GrViewVisualizza.Columns[i].Width = 100;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    case "COMUNE":
                        ListIsViewCol[4] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Comune";
                        GrViewVisualizza.Columns[i].Width = 100;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    case "PROV":
                        ListIsViewCol[5] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Prov.";
                        GrViewVisualizza.Columns[i].Width = 55;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    case "GIORNOLIBERO":
                        ListIsViewCol[6] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Giorno Libero";
                        GrViewVisualizza.Columns[i].Width = 100;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    case "ISNOTE":
                        ListIsViewCol[7] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Note";
                        GrViewVisualizza.Columns[i].Width = 90;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    case "UTENTE":
                        ListIsViewCol[8] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Utente";
                        GrViewVisualizza.Columns[i].Width = 90;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    // Unmatched fields are only hidden. They stay in the view and its data, so
                    // they can still be read from code.
                    default:
                        GrViewVisualizza.Columns[i].Visible = false;
                        break;
                }
            }

            // ** LOCK COLONNA
            if (GrViewVisualizza.Columns["CodFis"] != null) GrViewVisualizza.Columns["CodFis"].Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left;
            // Both key columns are pinned, so they stay at the left edge while the remaining
            // columns scroll horizontally.
            if (GrViewVisualizza.Columns["Denominazione"] != null) GrViewVisualizza.Columns["Denominazione"].Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left;

            // ** GESTISCE SHIFT COL
            if (GrViewVisualizza.Columns["Denominazione"] != null) GrViewVisualizza.Columns["Denominazione"].VisibleIndex = ListIsViewCol.Take(0).Sum();
            if (GrViewVisualizza.Columns["CodFis"] != null) GrViewVisualizza.Columns["CodFis"].VisibleIndex        = ListIsViewCol.Take(1).Sum();
            // The remaining columns take their positions from the same running sum over the flag
            // slots, so one missing column pulls every later column one place left. For example,
            // with Materia absent the flags start 1, 1, 0, so Presidenza gets Take(3).Sum() = 2
            // instead of 3.
            if (GrViewVisualizza.Columns["Materia"] != null) GrViewVisualizza.Columns["Materia"].VisibleIndex       = ListIsViewCol.Take(2).Sum();
            if (GrViewVisualizza.Columns["Presidenza"] != null) GrViewVisualizza.Columns["Presidenza"].VisibleIndex    = ListIsViewCol.Take(3).Sum();
            if (GrViewVisualizza.Columns["Comune"] != null) GrViewVisualizza.Columns["Comune"].VisibleIndex        = ListIsViewCol.Take(4).Sum();
            if (GrViewVisualizza.Columns["Prov"] != null) GrViewVisualizza.Columns["Prov"].VisibleIndex          = ListIsViewCol.Take(5).Sum();
            if (GrViewVisualizza.Columns["GiornoLibero"] != null) GrViewVisualizza.Columns["GiornoLibero"].VisibleIndex  = ListIsViewCol.Take(6).Sum();
            if (GrViewVisualizza.Columns["ISNote"] != null) GrViewVisualizza.Columns["ISNote"].VisibleIndex        = ListIsViewCol.Take(7).Sum();
            // Utente is last, and its position equals the count of the eight earlier expected
            // columns that were found.
            if (GrViewVisualizza.Columns["Utente"] != null) GrViewVisualizza.Columns["Utente"].VisibleIndex        = ListIsViewCol.Take(8).Sum();

        }

        /// <summary>
        /// Lays out the teacher-notes view with Codice, Denominazione, Tel and Mail, and pins
        /// Codice left. The empty check, the flag list and the position logic work as in the other
        /// two methods.
        /// </summary>
        static void LayOutDocentiNote(ref GridView GrViewVisualizza)
        {

            if (GrViewVisualizza.Columns.Count == 0) return;
            var ListIsViewCol = Enumerable.Repeat(0, 12).ToList();

            for (int i = 0; i < GrViewVisualizza.Columns.Count; i++)
            {

                // The field names here differ from the agency layout (TEL and MAIL rather than
                // TELEFONO and EMAIL). Each method's cases must match its own data source's field
                // names, or those columns end up hidden.
                switch (GrViewVisualizza.Columns[i].FieldName.ToString().Trim().ToUpper())
                {
                    case "CODICE":
                        ListIsViewCol[0] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Codice";
                        GrViewVisualizza.Columns[i].Width = 100;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.FontStyleDelta = System.Drawing.FontStyle.Bold;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    case "DENOMINAZIONE":
                        ListIsViewCol[1] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Denominazione";
                        GrViewVisualizza.Columns[i].Width = 180;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.FontStyleDelta = System.Drawing.FontStyle.Bold;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    case "TEL":
                        ListIsViewCol[2] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Telefono";
                        // This is a narrower width than the agency layout's Telefono column;
                        // widths are set per method.
                        GrViewVisualizza.Columns[i].Width =  95;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    case "MAIL":
                        ListIsViewCol[3] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Email";
                        GrViewVisualizza.Columns[i].Width = 100;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    // Fields outside the four cases are hidden, just as in the other layouts.
                    default:
                        GrViewVisualizza.Columns[i].Visible = false;
                        break;
                }
            }

            // ** LOCK COLONNA
            if (GrViewVisualizza.Columns["Codice"] != null) GrViewVisualizza.Columns["Codice"].Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left;

            // ** GESTISCE SHIFT COL
            if (GrViewVisualizza.Columns["Codice"] != null) GrViewVisualizza.Columns["Codice"].VisibleIndex        = ListIsViewCol.Take(0).Sum();
            // Denominazione gets Take(1).Sum(), which is 1 when Codice is present and 0 when it is
            // not, so it moves to the front if Codice is missing.
            if (GrViewVisualizza.Columns["Denominazione"] != null) GrViewVisualizza.Columns["Denominazione"].VisibleIndex = ListIsViewCol.Take(1).Sum();
            if (GrViewVisualizza.Columns["Tel"] != null) GrViewVisualizza.Columns["Tel"].VisibleIndex           = ListIsViewCol.Take(2).Sum();
            // Mail is placed last. For example, with only Denominazione and Mail present the flags
            // are 0, 1, 0, 1, and Mail gets Take(3).Sum() = 1.
            if (GrViewVisualizza.Columns["Mail"] != null) GrViewVisualizza.Columns["Mail"].VisibleIndex          = ListIsViewCol.Take(3).Sum();

        }

        #endregion



    }
}
