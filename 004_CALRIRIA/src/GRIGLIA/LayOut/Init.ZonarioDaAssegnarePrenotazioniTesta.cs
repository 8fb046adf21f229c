/*
 * Lays out two DevExpress grid views in place: one lists schools with their head office, school
 * code, name, town, province, class and pupil counts, a total and a selection count, and the other
 * lists booking headers by client, booking date and state. Each method goes through every column
 * and matches its field name after trimming and upper-casing it. A matched column gets a caption,
 * a width, a repository editor and colours, and is made read-only; any other column is hidden.
 * Each method sets known flags in a 0/1 list as it finds the columns, then gives each column a
 * visible index equal to the number of flagged columns before it, so an absent column leaves no
 * gap.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Grid;

namespace CALRIRIA.GRIGLIA.LayOut
{
    public static partial class Init
    {
        /// <summary>
        /// Applies the school-list layout, column positions and footer totals to the given view; it
        /// changes only the view's own column and option objects.
        /// </summary>
        static void LayOutSubAgenti_Zonario_DaAssegnare(ref GridView GrViewVisualizza)
        {
            // Slots in the flag list, in the intended left-to-right order of the visible columns;
            // the position of each column is derived from these numbers after the loop.
            const int SubAgenti_VbGrid__ColonnaCodSede = 0;
            const int SubAgenti_VbGrid__ColonnaCodice = 1;
            const int SubAgenti_VbGrid__ColonnaNomeScuola = 2;
            const int SubAgenti_VbGrid__ColonnaComune = 3;
            const int SubAgenti_VbGrid__ColonnaProvincia = 4;
            const int SubAgenti_VbGrid__ColonnaNClassi1 = 5;
            const int SubAgenti_VbGrid__ColonnaNalunni = 6;
            const int SubAgenti_VbGrid__ColonnaTot = 7;
            const int SubAgenti_VbGrid__ColonnaSel = 8;
            // Starts as twelve zeros, and only the first nine slots are used here; a slot becomes
            // 1 only when its column is found, and a column that appears twice just sets it to 1
            // again.
            List<Int32> xColumnOrderIndex = Enumerable.ToList<Int32>(Enumerable.Repeat<Int32>(0, 12));

            for (int x = 0; x < GrViewVisualizza.Columns.Count; x++)
            {
                // Trimming and upper-casing make the match ignore case and stray spaces, so a
                // field named "codice" or " Codice " still hits the "CODICE" case.
                switch (GrViewVisualizza.Columns[x].FieldName.ToString().Trim().ToUpper())
                {
                    case "CODSEDE":
                        xColumnOrderIndex[SubAgenti_VbGrid__ColonnaCodSede] = 1;
                        // This index is provisional: the block after the loop sets it again from
                        // the flag list.
                        GrViewVisualizza.Columns[x].VisibleIndex = 0;
                        GrViewVisualizza.Columns[x].Caption = "Presidenza";
                        GrViewVisualizza.Columns[x].Width = 205;
                        // The word-wrap editor, together with the automatic row height set at the
                        // end, lets a long head-office name spread over several lines instead of
                        // being cut off.
                        GrViewVisualizza.Columns[x].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[x].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                        GrViewVisualizza.Columns[x].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[x].OptionsColumn.AllowEdit = false;
                        break;
                    case "CODICE":
                        xColumnOrderIndex[SubAgenti_VbGrid__ColonnaCodice] = 1;
                        GrViewVisualizza.Columns[x].VisibleIndex = 1;
                        GrViewVisualizza.Columns[x].Caption = "Plesso";
                        GrViewVisualizza.Columns[x].Width = 78;
                        GrViewVisualizza.Columns[x].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[x].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[x].OptionsColumn.AllowEdit = false;
                        break;
                    case "NOMESCUOLA":
                        xColumnOrderIndex[SubAgenti_VbGrid__ColonnaNomeScuola] = 1;
                        GrViewVisualizza.Columns[x].VisibleIndex = 2;
                        GrViewVisualizza.Columns[x].Caption = "Nome Plesso";
                        GrViewVisualizza.Columns[x].Width = 179;
                        GrViewVisualizza.Columns[x].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[x].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[x].OptionsColumn.AllowEdit = false;
                        break;
                    case "COMUNE":
                        xColumnOrderIndex[SubAgenti_VbGrid__ColonnaComune] = 1;
                        GrViewVisualizza.Columns[x].VisibleIndex = 3;
                        GrViewVisualizza.Columns[x].Caption = "Comune";
                        GrViewVisualizza.Columns[x].Width = 95;
                        GrViewVisualizza.Columns[x].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[x].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[x].OptionsColumn.AllowEdit = false;
                        break;
                    case "PROVINCIA":
                        xColumnOrderIndex[SubAgenti_VbGrid__ColonnaProvincia] = 1;
                        GrViewVisualizza.Columns[x].VisibleIndex = 4;
                        GrViewVisualizza.Columns[x].Caption = "Pr.";
                        GrViewVisualizza.Columns[x].Width = 37;
                        GrViewVisualizza.Columns[x].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[x].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[x].OptionsColumn.AllowEdit = false;
                        break;
                    case "NCLASSI1":
                        xColumnOrderIndex[SubAgenti_VbGrid__ColonnaNClassi1] = 1;
                        GrViewVisualizza.Columns[x].VisibleIndex = 5;
                        GrViewVisualizza.Columns[x].Caption = "Classi";
                        GrViewVisualizza.Columns[x].Width = 56;
                        // Counts use the integer editor and a darker blue to tell them apart from
                        // the text columns.
                        GrViewVisualizza.Columns[x].ColumnEdit = GetCellinputInteger;
                        GrViewVisualizza.Columns[x].AppearanceCell.ForeColor = Color.DarkBlue;
                        GrViewVisualizza.Columns[x].OptionsColumn.AllowEdit = false;
                        break;
                    case "NALUNNI":
                        xColumnOrderIndex[SubAgenti_VbGrid__ColonnaNalunni] = 1;
                        GrViewVisualizza.Columns[x].VisibleIndex = 6;
                        GrViewVisualizza.Columns[x].Caption = "Alunni";
                        GrViewVisualizza.Columns[x].Width = 60;
                        GrViewVisualizza.Columns[x].ColumnEdit = GetCellinputInteger;
                        GrViewVisualizza.Columns[x].AppearanceCell.ForeColor = Color.DarkBlue;
                        GrViewVisualizza.Columns[x].OptionsColumn.AllowEdit = false;
                        break;
                    case "TOT":
                        xColumnOrderIndex[SubAgenti_VbGrid__ColonnaTot] = 1;
                        // Overwritten after the loop; with all nine columns present the total ends
                        // up at index 7, not 8.
                        GrViewVisualizza.Columns[x].VisibleIndex = 8;
                        GrViewVisualizza.Columns[x].Caption = "Tot.";
                        GrViewVisualizza.Columns[x].Width = 70;
                        GrViewVisualizza.Columns[x].ColumnEdit = GetCellinputInteger;
                        GrViewVisualizza.Columns[x].AppearanceCell.ForeColor = Color.Blue;
                        GrViewVisualizza.Columns[x].OptionsColumn.AllowEdit = false;
                        break;
                    case "SEL":
                        xColumnOrderIndex[SubAgenti_VbGrid__ColonnaSel] = 1;
                        GrViewVisualizza.Columns[x].VisibleIndex = 9;
                        GrViewVisualizza.Columns[x].Caption = "Da Sel.";
                        GrViewVisualizza.Columns[x].Width = 70;
                        GrViewVisualizza.Columns[x].ColumnEdit = GetCellinputInteger;
                        GrViewVisualizza.Columns[x].AppearanceCell.ForeColor = Color.Blue;
                        GrViewVisualizza.Columns[x].OptionsColumn.AllowEdit = false;
                        break;
                    // Any column not named above, such as a key or helper field, stays in the data
                    // source but is hidden.
                    default:
                        GrViewVisualizza.Columns[x].Visible = false;
                        break;
                }
            }
            // Take(n) sums the flags of the columns ranked before slot n. With all columns
            // present, Comune (slot 3) gets 1+1+1 = 3; if Provincia was missing, NClassi1 (slot 5)
            // gets 1+1+1+1+0 = 4 instead of 5.
            GrViewVisualizza.Columns["CODSEDE"].VisibleIndex = Enumerable.Sum(xColumnOrderIndex.Take(SubAgenti_VbGrid__ColonnaCodSede));
            // Pinning the head office and school code to the left keeps each row identifiable
            // while the user scrolls sideways.
            GrViewVisualizza.Columns["CODSEDE"].Fixed = FixedStyle.Left;
            GrViewVisualizza.Columns["codice"].VisibleIndex = Enumerable.Sum(xColumnOrderIndex.Take(SubAgenti_VbGrid__ColonnaCodice));
            GrViewVisualizza.Columns["codice"].Fixed = FixedStyle.Left;
            GrViewVisualizza.Columns["NomeScuola"].VisibleIndex = Enumerable.Sum(xColumnOrderIndex.Take(SubAgenti_VbGrid__ColonnaNomeScuola));
            GrViewVisualizza.Columns["Comune"].VisibleIndex = Enumerable.Sum(xColumnOrderIndex.Take(SubAgenti_VbGrid__ColonnaComune));
            GrViewVisualizza.Columns["Provincia"].VisibleIndex = Enumerable.Sum(xColumnOrderIndex.Take(SubAgenti_VbGrid__ColonnaProvincia));
            GrViewVisualizza.Columns["NClassi1"].VisibleIndex = Enumerable.Sum(xColumnOrderIndex.Take(SubAgenti_VbGrid__ColonnaNClassi1));
            GrViewVisualizza.Columns["Nalunni"].VisibleIndex = Enumerable.Sum(xColumnOrderIndex.Take(SubAgenti_VbGrid__ColonnaNalunni));
            // Any exception raised while placing and pinning the total and selection columns is
            // swallowed, so the footer setup below still runs.
            try
            {
                GrViewVisualizza.Columns["Tot"].VisibleIndex = Enumerable.Sum(xColumnOrderIndex.Take(SubAgenti_VbGrid__ColonnaTot));
                // Pinned to the right so the total and selection counts stay in view next to the
                // pinned identifiers on the left.
                GrViewVisualizza.Columns["Tot"].Fixed = FixedStyle.Right;
                GrViewVisualizza.Columns["Sel"].VisibleIndex = Enumerable.Sum(xColumnOrderIndex.Take(SubAgenti_VbGrid__ColonnaSel));
                GrViewVisualizza.Columns["Sel"].Fixed = FixedStyle.Right;

            }
            catch
            {

            }
            // With a Custom summary the grid does not compute the value itself, so the number for
            // {0} must be supplied through the view's custom summary calculation. The long spaced
            // text serves as the footer label under the first, widest column.
            DevExpress.XtraGrid.GridColumnSummaryItem item1 = new DevExpress.XtraGrid.GridColumnSummaryItem();
            item1.SummaryType = DevExpress.Data.SummaryItemType.Custom;
            item1.FieldName = "CODSEDE";
            // The "#,#.##" pattern groups thousands and drops trailing zeros: 12345 shows as
            // "12,345" under an English culture, and zero shows as an empty string.
            item1.DisplayFormat = "T O T A L I :                              {0:#,#.##}";

            DevExpress.XtraGrid.GridColumnSummaryItem item2 = new DevExpress.XtraGrid.GridColumnSummaryItem();
            // Counting on the school code gives the number of rows listed.
            item2.SummaryType = DevExpress.Data.SummaryItemType.Count;
            item2.FieldName = "codice";
            item2.DisplayFormat = "{0:#,#.##}";

            DevExpress.XtraGrid.GridColumnSummaryItem item3 = new DevExpress.XtraGrid.GridColumnSummaryItem();
            // Sums the pupil column; the class column gets the same kind of total just below.
            item3.SummaryType = DevExpress.Data.SummaryItemType.Sum;
            item3.FieldName = "Nalunni";
            item3.DisplayFormat = "{0:#,#.##}";

            DevExpress.XtraGrid.GridColumnSummaryItem item4 = new DevExpress.XtraGrid.GridColumnSummaryItem();
            item4.SummaryType = DevExpress.Data.SummaryItemType.Sum;
            item4.FieldName = "NClassi1";
            item4.DisplayFormat = "{0:#,#.##}";

            // Each summary list is cleared before its item is added, so applying this layout again
            // to the same view does not stack duplicate footer totals.
            GrViewVisualizza.Columns["Nalunni"].Summary.Clear();
            GrViewVisualizza.Columns["Nalunni"].Summary.Add(item3);
            GrViewVisualizza.Columns["NClassi1"].Summary.Clear();
            GrViewVisualizza.Columns["NClassi1"].Summary.Add(item4);
            GrViewVisualizza.Columns["codice"].Summary.Clear();
            GrViewVisualizza.Columns["codice"].Summary.Add(item2);
            GrViewVisualizza.Columns["CODSEDE"].Summary.Clear();
            GrViewVisualizza.Columns["CODSEDE"].Summary.Add(item1);

            // Without the footer the summary items above are kept but never drawn.
            GrViewVisualizza.OptionsView.ShowFooter = true;

            GrViewVisualizza.OptionsView.RowAutoHeight = true; // attiva multirigo dati
        }
        /// <summary>
        /// Applies the booking-header layout: three visible read-only columns, with no pinned
        /// columns and no footer. Unlike the school layout, the loop sets no provisional visible
        /// index; order comes only from the flag sums.
        /// </summary>
        static void LayOutPrenotazioniTesta(ref GridView GrViewVisualizza)
        {
            const int Prenota_VbGrid__ColonnaCliente = 0;
            const int Prenota_VbGrid__ColonnaDataIns = 1;
            const int Prenota_VbGrid__ColonnaStato = 2;

            // Twelve zero flags, of which only slots 0 to 2 are used here.
            List<Int32> xColumnOrderIndex = Enumerable.ToList<Int32>(Enumerable.Repeat<Int32>(0, 12));
            for (int x = 0; x < GrViewVisualizza.Columns.Count; x++)
            {
                switch (GrViewVisualizza.Columns[x].FieldName.ToString().Trim().ToUpper())
                {
                    case "CLIENTE":
                        xColumnOrderIndex[Prenota_VbGrid__ColonnaCliente] = 1;
                        GrViewVisualizza.Columns[x].Caption = "Cliente";
                        GrViewVisualizza.Columns[x].Width = 180;
                        GrViewVisualizza.Columns[x].ColumnEdit = GetCellinputWordWrap;
                        // The client column is bold and navy so it reads as the row's key, like
                        // the head-office column in the school layout.
                        GrViewVisualizza.Columns[x].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                        GrViewVisualizza.Columns[x].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[x].OptionsColumn.AllowEdit = false;
                        break;
                    case "DATAINS":
                        xColumnOrderIndex[Prenota_VbGrid__ColonnaDataIns] = 1;
                        GrViewVisualizza.Columns[x].Caption = "Data Pren.";
                        GrViewVisualizza.Columns[x].Width = 90;
                        // The short-date editor shows the booking date without its time part.
                        GrViewVisualizza.Columns[x].ColumnEdit = GetCellinputDateShort;
                        GrViewVisualizza.Columns[x].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                        GrViewVisualizza.Columns[x].AppearanceCell.ForeColor = Color.Blue;
                        GrViewVisualizza.Columns[x].OptionsColumn.AllowEdit = false;
                        break;
                    case "STATO":
                        xColumnOrderIndex[Prenota_VbGrid__ColonnaStato] = 1;
                        GrViewVisualizza.Columns[x].Caption = "Stato";
                        GrViewVisualizza.Columns[x].Width = 100;
                        GrViewVisualizza.Columns[x].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[x].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[x].OptionsColumn.AllowEdit = false;
                        break;
                    default:
                        GrViewVisualizza.Columns[x].Visible = false;
                        break;
                }
            }
            // With all three columns present, Cliente gets 0, Datains 1 and stato 2; if the client
            // column was missing, Datains becomes 0 and stato 1.
            GrViewVisualizza.Columns["Cliente"].VisibleIndex = Enumerable.Sum(xColumnOrderIndex.Take(Prenota_VbGrid__ColonnaCliente));
            GrViewVisualizza.Columns["Datains"].VisibleIndex = Enumerable.Sum(xColumnOrderIndex.Take(Prenota_VbGrid__ColonnaDataIns));
            GrViewVisualizza.Columns["stato"].VisibleIndex = Enumerable.Sum(xColumnOrderIndex.Take(Prenota_VbGrid__ColonnaStato));

        }

    }
}
