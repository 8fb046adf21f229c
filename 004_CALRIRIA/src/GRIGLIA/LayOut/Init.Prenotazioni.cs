/*
 * Styles the columns of a DevExpress GridView that lists book rows with ISBN, title, price and a
 * series of dates, in two variants: a row-detail layout and a layout with an editable quantity.
 * Each method walks every column of the view passed in, restyles the columns whose field name it
 * recognises and hides all the others. As it goes, it sets a flag in a list for each known column
 * it finds. Afterwards it sets each known column's VisibleIndex to the number of flags set before
 * that column's slot, so the kept columns follow a fixed left-to-right order. Both methods end by
 * replacing the footer summaries under CodISBN (row count) and Prezzo (total).
 */
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;
using System.Drawing;
using System.Collections.Generic;

using System.Linq;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraGrid;
using DevExpress.Data;

namespace CALRIRIA.GRIGLIA.LayOut
{
    public static partial class Init
    {
        /// <summary>
        /// Layout delle Prenotazioni Righe
        /// </summary>
        private static void LayOutPrenotazioniRighe(ref GridView GrViewVisualizza)
        {
            // Presence flags, one slot per known column in display order. Slots 0 to 9 are used
            // here and the list holds 12. A slot becomes 1 only when the loop below meets its
            // column, so summing a prefix of the list gives how many known columns sit before a
            // position.
            List<int> SaltoCol = Enumerable.ToList<int>(Enumerable.Repeat(0, 12)); ;

            // Field names are trimmed and upper-cased before matching, so "CodISBN" and " codisbn
            // " reach the same case. Every matched column is made read-only. Any unmatched column
            // falls to default and is hidden, so a new data-source field stays invisible until a
            // case is added here.
            for (int Cols = 0; Cols < GrViewVisualizza.Columns.Count; Cols++)
                switch (GrViewVisualizza.Columns[Cols].FieldName.ToString().Trim().ToUpper())
                {
                    // Slot 0 holds the row number: a narrow column drawn bold navy with the
                    // integer cell editor.
                    case "IDRIGA":
                        SaltoCol[0] = 1;
                        GrViewVisualizza.Columns[Cols].Caption = "N.";
                        GrViewVisualizza.Columns[Cols].Width = 40;
                        GrViewVisualizza.Columns[Cols].ColumnEdit = GetCellinputInteger;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[Cols].OptionsColumn.AllowEdit = false;
                        break;
                    // Slot 1 holds the ISBN, drawn bold blue with the word-wrap editor so long
                    // codes wrap rather than being clipped at 100 pixels.
                    case "CODISBN":
                        SaltoCol[1] = 1;
                        GrViewVisualizza.Columns[Cols].Caption = "Isbn";
                        GrViewVisualizza.Columns[Cols].Width = 100;
                        GrViewVisualizza.Columns[Cols].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.ForeColor = Color.Blue;
                        GrViewVisualizza.Columns[Cols].OptionsColumn.AllowEdit = false;
                        break;
                    // TITOLO takes slot 2 and AUTORE takes slot 3. The ordering block below reads
                    // them in the opposite order; the worked example there shows the resulting
                    // positions.
                    case "TITOLO":
                        SaltoCol[2] = 1;
                        GrViewVisualizza.Columns[Cols].Caption = "Titolo";
                        GrViewVisualizza.Columns[Cols].Width = 180;
                        GrViewVisualizza.Columns[Cols].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[Cols].OptionsColumn.AllowEdit = false;
                        break;
                    case "AUTORE":
                        SaltoCol[3] = 1;
                        GrViewVisualizza.Columns[Cols].Caption = "Autore";
                        GrViewVisualizza.Columns[Cols].Width = 130;
                        GrViewVisualizza.Columns[Cols].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[Cols].OptionsColumn.AllowEdit = false;
                        break;
                    case "DISCIPLINA":
                        SaltoCol[4] = 1;
                        GrViewVisualizza.Columns[Cols].Caption = "Disciplina";
                        GrViewVisualizza.Columns[Cols].Width = 110;
                        GrViewVisualizza.Columns[Cols].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[Cols].OptionsColumn.AllowEdit = false;
                        break;
                    // Prezzo uses the double editor. Its values feed the footer sum built at the
                    // end of this method.
                    case "PREZZO":
                        SaltoCol[5] = 1;
                        GrViewVisualizza.Columns[Cols].Caption = "€URO";
                        GrViewVisualizza.Columns[Cols].Width = 67;
                        GrViewVisualizza.Columns[Cols].ColumnEdit = GetCellinputDouble;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[Cols].OptionsColumn.AllowEdit = false;
                        break;
                    // The four date columns share the short-date editor. Booking and order dates
                    // are bold blue, received is bold dark blue, and delivery is plain navy.
                    case "DATAPRENOTAZIONE":
                        SaltoCol[6] = 1;
                        GrViewVisualizza.Columns[Cols].Caption = "Data Prenotazione";
                        GrViewVisualizza.Columns[Cols].Width = 99;
                        GrViewVisualizza.Columns[Cols].ColumnEdit = GetCellinputDateShort;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.ForeColor = Color.Blue;
                        GrViewVisualizza.Columns[Cols].OptionsColumn.AllowEdit = false;
                        break;
                    case "DATAORDINE":
                        SaltoCol[7] = 1;
                        GrViewVisualizza.Columns[Cols].Caption = "Data Ordine";
                        GrViewVisualizza.Columns[Cols].Width = 95;
                        GrViewVisualizza.Columns[Cols].ColumnEdit = GetCellinputDateShort;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.ForeColor = Color.Blue;
                        GrViewVisualizza.Columns[Cols].OptionsColumn.AllowEdit = false;
                        break;
                    case "DATARICEVUTO":
                        SaltoCol[8] = 1;
                        GrViewVisualizza.Columns[Cols].Caption = "Data Ricevuto";
                        GrViewVisualizza.Columns[Cols].Width = 95;
                        GrViewVisualizza.Columns[Cols].ColumnEdit = GetCellinputDateShort;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.ForeColor = Color.DarkBlue;
                        GrViewVisualizza.Columns[Cols].OptionsColumn.AllowEdit = false;
                        break;
                    case "DATACONSEGNA":
                        SaltoCol[9] = 1;
                        GrViewVisualizza.Columns[Cols].Caption = "Data Consegna";
                        GrViewVisualizza.Columns[Cols].Width = 95;
                        GrViewVisualizza.Columns[Cols].ColumnEdit = GetCellinputDateShort;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[Cols].OptionsColumn.AllowEdit = false;
                        break;
                    // Hiding rather than removing keeps the field in the view's column collection,
                    // so it remains available as data while not being drawn.
                    default:
                        GrViewVisualizza.Columns[Cols].Visible = false;
                        break;
                }

            // Take(SaltoCol, k) sums the first k flags, which is the count of known columns found
            // before slot k. Take with 0 yields an empty sequence that sums to 0, so IdRiga always
            // gets index 0. Any slot left at 0 lowers every later index by one, which keeps the
            // visible indexes contiguous.
            GrViewVisualizza.Columns["IdRiga"].VisibleIndex = Enumerable.Sum(Enumerable.Take(SaltoCol, 0));
            GrViewVisualizza.Columns["CodISBN"].VisibleIndex = Enumerable.Sum(Enumerable.Take(SaltoCol, 1));
            // AUTORE is indexed from the first two slots, and Titolo from the first three, which
            // include TITOLO's own slot 2. With all ten columns present the trace is IdRiga 0,
            // CodISBN 1, AUTORE 2, Titolo 3, Disciplina 4, Prezzo 5, and so on up to DataConsegna
            // 9, so the author shows left of the title.
            GrViewVisualizza.Columns["AUTORE"].VisibleIndex = Enumerable.Sum(Enumerable.Take(SaltoCol, 2));
            GrViewVisualizza.Columns["Titolo"].VisibleIndex = Enumerable.Sum(Enumerable.Take(SaltoCol, 3));
            GrViewVisualizza.Columns["Disciplina"].VisibleIndex = Enumerable.Sum(Enumerable.Take(SaltoCol, 4));
            GrViewVisualizza.Columns["Prezzo"].VisibleIndex = Enumerable.Sum(Enumerable.Take(SaltoCol, 5));
            GrViewVisualizza.Columns["DataPrenotazione"].VisibleIndex = Enumerable.Sum(Enumerable.Take(SaltoCol, 6));
            GrViewVisualizza.Columns["DataOrdine"].VisibleIndex = Enumerable.Sum(Enumerable.Take(SaltoCol, 7));
            GrViewVisualizza.Columns["DataRicevuto"].VisibleIndex = Enumerable.Sum(Enumerable.Take(SaltoCol, 8));
            GrViewVisualizza.Columns["DataConsegna"].VisibleIndex = Enumerable.Sum(Enumerable.Take(SaltoCol, 9));

            // Counts rows under the ISBN column. The custom format "#,#.##" inserts group
            // separators and shows at most two decimals, dropping trailing zeros. The separators
            // follow the current culture: 1234 rows reads "N. Righe : 1,234" under the invariant
            // culture and "N. Righe : 1.234" under Italian.
            GridColumnSummaryItem item1 = new GridColumnSummaryItem();
            item1.SummaryType = SummaryItemType.Count;
            item1.FieldName = "CodISBN";
            item1.DisplayFormat = "N. Righe : {0:#,#.##}";

            // Totals Prezzo over the rows. For example, prices 10.5 and 2.25 give 12.75, shown as
            // "Tot € : 12.75" with invariant separators.
            GridColumnSummaryItem item2 = new GridColumnSummaryItem();
            item2.SummaryType = SummaryItemType.Sum;
            item2.FieldName = "Prezzo";
            item2.DisplayFormat = "Tot € : {0:#,#.##}";

            // Clearing before adding leaves exactly one summary item per column when this layout
            // is applied again to the same view. Without the Clear, each call would append another
            // footer item.
            GrViewVisualizza.Columns["CodISBN"].Summary.Clear();
            GrViewVisualizza.Columns["CodISBN"].Summary.Add(item1);
            GrViewVisualizza.Columns["Prezzo"].Summary.Clear();
            GrViewVisualizza.Columns["Prezzo"].Summary.Add(item2);
        }
        /// <summary>
        /// Layout delle Prenotazioni
        /// </summary>
        private static void LayOutPrenotazioni(ref GridView GrViewVisualizza)
        {
            // Same presence-flag scheme as the row layout. This variant uses slots 0 to 8, and the
            // quantity column takes slot 3.
            List<int> SaltoCol = Enumerable.ToList(Enumerable.Repeat(0, 12)); ;

            for (int Cols = 0; Cols < GrViewVisualizza.Columns.Count; Cols++)
                switch (GrViewVisualizza.Columns[Cols].FieldName.ToString().Trim().ToUpper())
                {
                    // Wider "N.Riga" caption than in the row layout. This column is also pinned to
                    // the left edge further down.
                    case "IDRIGA":
                        SaltoCol[0] = 1;
                        GrViewVisualizza.Columns[Cols].Caption = "N.Riga";
                        GrViewVisualizza.Columns[Cols].Width = 70;
                        GrViewVisualizza.Columns[Cols].ColumnEdit = GetCellinputInteger;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[Cols].OptionsColumn.AllowEdit = false;
                        break;
                    case "CODISBN":
                        SaltoCol[1] = 1;
                        GrViewVisualizza.Columns[Cols].Caption = "ISBN";
                        GrViewVisualizza.Columns[Cols].Width = 130;
                        GrViewVisualizza.Columns[Cols].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[Cols].OptionsColumn.AllowEdit = false;
                        break;
                    case "TITOLO":
                        SaltoCol[2] = 1;
                        GrViewVisualizza.Columns[Cols].Caption = "Titolo";
                        GrViewVisualizza.Columns[Cols].Width = 150;
                        GrViewVisualizza.Columns[Cols].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[Cols].OptionsColumn.AllowEdit = false;
                        break;
                    // Qta is the only column in either method left editable. Its cell font is bold
                    // and one point larger through FontSizeDelta, which makes the editable value
                    // stand out.
                    case "QTA":
                        SaltoCol[3] = 1;
                        GrViewVisualizza.Columns[Cols].Caption = "Q.ta";
                        GrViewVisualizza.Columns[Cols].Width = 55;
                        GrViewVisualizza.Columns[Cols].ColumnEdit = GetCellinputInteger;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.FontSizeDelta = 1;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[Cols].OptionsColumn.AllowEdit = true;
                        break;
                    // Prezzo is slot 4 in this layout. The slot numbers differ from the row
                    // layout, so each method's flag slots must match only its own ordering block.
                    case "PREZZO":
                        SaltoCol[4] = 1;
                        GrViewVisualizza.Columns[Cols].Caption = "€URO";
                        GrViewVisualizza.Columns[Cols].Width = 67;
                        GrViewVisualizza.Columns[Cols].ColumnEdit = GetCellinputDouble;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[Cols].OptionsColumn.AllowEdit = false;
                        break;
                    case "DATAPRENOTAZIONE":
                        SaltoCol[5] = 1;
                        GrViewVisualizza.Columns[Cols].Caption = "Prenotazione";
                        GrViewVisualizza.Columns[Cols].Width = 90;
                        GrViewVisualizza.Columns[Cols].ColumnEdit = GetCellinputDateShort;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.ForeColor = Color.Blue;
                        GrViewVisualizza.Columns[Cols].OptionsColumn.AllowEdit = false;
                        break;
                    case "DATAORDINE":
                        SaltoCol[6] = 1;
                        GrViewVisualizza.Columns[Cols].Caption = "Ordine";
                        GrViewVisualizza.Columns[Cols].Width = 90;
                        GrViewVisualizza.Columns[Cols].ColumnEdit = GetCellinputDateShort;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.ForeColor = Color.Blue;
                        GrViewVisualizza.Columns[Cols].OptionsColumn.AllowEdit = false;
                        break;
                    case "DATARICEVUTO":
                        SaltoCol[7] = 1;
                        GrViewVisualizza.Columns[Cols].Caption = "Ricevuto";
                        GrViewVisualizza.Columns[Cols].Width = 90;
                        GrViewVisualizza.Columns[Cols].ColumnEdit = GetCellinputDateShort;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.ForeColor = Color.DarkBlue;
                        GrViewVisualizza.Columns[Cols].OptionsColumn.AllowEdit = false;
                        break;
                    // DataConsegna here uses the word-wrap editor instead of the short-date editor
                    // that the other date columns use.
                    case "DATACONSEGNA":
                        SaltoCol[8] = 1;
                        GrViewVisualizza.Columns[Cols].Caption = "Consegna";
                        GrViewVisualizza.Columns[Cols].Width = 90;
                        GrViewVisualizza.Columns[Cols].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[Cols].OptionsColumn.AllowEdit = false;
                        break;
                    // NUOVA marks slot 8, the same slot as DATACONSEGNA. No index below reads slot
                    // 8, and this column is neither hidden nor given a VisibleIndex in this
                    // method.
                    case "NUOVA":
                        SaltoCol[8] = 1;
                        GrViewVisualizza.Columns[Cols].Caption = "N.Ad.";
                        GrViewVisualizza.Columns[Cols].Width = 55;
                        GrViewVisualizza.Columns[Cols].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[Cols].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[Cols].OptionsColumn.AllowEdit = false;
                        break;
                    default:
                        GrViewVisualizza.Columns[Cols].Visible = false;
                        break;
                }

            // Same prefix sums. With all columns present the trace gives IdRiga 0, CodISBN 1,
            // Titolo 2, Qta 3, Prezzo 4, DataPrenotazione 5, DataOrdine 6, DataRicevuto 7 and
            // DataConsegna 8.
            GrViewVisualizza.Columns["IdRiga"].VisibleIndex = Enumerable.Sum(Enumerable.Take(SaltoCol, 0));
            // FixedStyle.Left pins the column to the left edge, so the row number and ISBN stay in
            // view while the remaining columns scroll horizontally.
            GrViewVisualizza.Columns["IdRiga"].Fixed = FixedStyle.Left;
            GrViewVisualizza.Columns["CodISBN"].VisibleIndex = Enumerable.Sum(Enumerable.Take(SaltoCol, 1));
            GrViewVisualizza.Columns["CodISBN"].Fixed = FixedStyle.Left;
            GrViewVisualizza.Columns["Titolo"].VisibleIndex = Enumerable.Sum(Enumerable.Take(SaltoCol, 2));
            GrViewVisualizza.Columns["Qta"].VisibleIndex = Enumerable.Sum(Enumerable.Take(SaltoCol, 3));
            GrViewVisualizza.Columns["Prezzo"].VisibleIndex = Enumerable.Sum(Enumerable.Take(SaltoCol, 4));
            GrViewVisualizza.Columns["DataPrenotazione"].VisibleIndex = Enumerable.Sum(Enumerable.Take(SaltoCol, 5));
            GrViewVisualizza.Columns["DataOrdine"].VisibleIndex = Enumerable.Sum(Enumerable.Take(SaltoCol, 6));
            GrViewVisualizza.Columns["DataRicevuto"].VisibleIndex = Enumerable.Sum(Enumerable.Take(SaltoCol, 7));
            GrViewVisualizza.Columns["DataConsegna"].VisibleIndex = Enumerable.Sum(Enumerable.Take(SaltoCol, 8));

            // Footer summaries are the same as in the row layout: a row count under CodISBN and a
            // Prezzo total, with the same culture-dependent "#,#.##" formatting.
            GridColumnSummaryItem item1 = new GridColumnSummaryItem();
            item1.SummaryType = SummaryItemType.Count;
            item1.FieldName = "CodISBN";
            item1.DisplayFormat = "N. Righe : {0:#,#.##}";

            GridColumnSummaryItem item2 = new GridColumnSummaryItem();
            item2.SummaryType = SummaryItemType.Sum;
            item2.FieldName = "Prezzo";
            item2.DisplayFormat = "Tot € : {0:#,#.##}";

            // Cleared before adding for the same reason as above: reapplying the layout must not
            // stack duplicate footer items.
            GrViewVisualizza.Columns["CodISBN"].Summary.Clear();
            GrViewVisualizza.Columns["CodISBN"].Summary.Add(item1);
            GrViewVisualizza.Columns["Prezzo"].Summary.Clear();
            GrViewVisualizza.Columns["Prezzo"].Summary.Add(item2);
        }

    }
}
