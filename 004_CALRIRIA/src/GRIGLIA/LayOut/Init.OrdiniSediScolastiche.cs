/*
 * Sets up three DevExpress grid views: order totals per promoter or distributor, order lines with
 * footer totals, and school-site search results. Each method walks the view's columns once and
 * matches each trimmed, upper-cased field name. A known field gets its caption, width, cell editor
 * and colours and is made read-only, while any other field is hidden. A list of 0/1 flags records
 * which known fields were found. After the loop, each known column's VisibleIndex is the sum of
 * the flags before its slot, so the loop must run first or every index comes out 0.
 */
using System;
using System.Linq;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.Utils;

namespace CALRIRIA.GRIGLIA.LayOut
{
   public static partial class Init
   {
      /// <summary>
      /// Lays out the per-promoter or per-distributor order totals grid. Every shown column is
      /// read-only, and the visible order is RagSoc, Euro, QtaOrd, QtaRic, QtaDaRic.
      /// </summary>
      private static void LayOutOrdini_Distrib(ref GridView GrViewVisualizza)
      {
         // Holds one flag per recognised field, set to 1 when the field is found. Only the first
         // few slots are read, when the visible order is computed below.
         var ListIsViewCol = Enumerable.ToList(Enumerable.Repeat(0, 12));

         // The totals layout has no early return for an empty view. With no columns the loop body
         // never runs and every flag stays 0.
         for (var i = 0; i < GrViewVisualizza.Columns.Count; i++)
         {
            // Field names are trimmed and upper-cased before matching, so "RagSoc", "ragsoc " and
            // "RAGSOC" all get the same layout.
            switch (GrViewVisualizza.Columns[i].FieldName.ToString().Trim().ToUpper())
            {
               // RagSoc fills slot 0. Every later index counts it, so its presence shifts all
               // other shown columns one place right.
               case "RAGSOC":
                  ListIsViewCol[0] = 1;
                  GrViewVisualizza.Columns[i].Caption = "Promotore/Distrib.";
                  GrViewVisualizza.Columns[i].Width = 190;
                  GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                  GrViewVisualizza.Columns[i].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                  GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                  GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                  break;

               // Euro uses the shared decimal editor, and Blue sets the money column apart from
               // the navy text columns.
               case "EURO":
                  ListIsViewCol[1] = 1;
                  GrViewVisualizza.Columns[i].Caption = "Euro";
                  GrViewVisualizza.Columns[i].Width = 90;
                  GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputDouble;
                  GrViewVisualizza.Columns[i].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                  GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Blue;
                  GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                  break;

               // The three quantity columns use the integer editor. Their text colours, navy for
               // ordered, black for received and red for still due, tell them apart at a glance.
               case "QTAORD":
                  ListIsViewCol[2] = 1;
                  GrViewVisualizza.Columns[i].Caption = "Q.ta Ordinate";
                  GrViewVisualizza.Columns[i].Width = 90;
                  GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputInteger;
                  GrViewVisualizza.Columns[i].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                  GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                  GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                  break;

               case "QTARIC":
                  ListIsViewCol[3] = 1;
                  GrViewVisualizza.Columns[i].Caption = "Q.ta Ricevute";
                  GrViewVisualizza.Columns[i].Width = 90;
                  GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputInteger;
                  GrViewVisualizza.Columns[i].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                  GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Black;
                  GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                  break;

               // QtaDaRic fills the last slot. No index sums past slot 3, so its flag is set but
               // read by nothing below.
               case "QTADARIC":
                  ListIsViewCol[4] = 1;
                  GrViewVisualizza.Columns[i].Caption = "Q.ta Da Ricevere";
                  GrViewVisualizza.Columns[i].Width = 100;
                  GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputInteger;
                  GrViewVisualizza.Columns[i].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                  GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Red;
                  GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                  break;

               // Any field not named above is hidden, so the grid shows only the listed columns.
               default:
                  // A hidden column's flag stays 0, so it takes no position away from the known
                  // columns that follow.
                  GrViewVisualizza.Columns[i].Visible = false;
                  break;
            }
         }
         // Take(0) yields an empty sequence whose sum is 0, so RagSoc is always placed first when
         // present.
         if (GrViewVisualizza.Columns["RagSoc"] != null) GrViewVisualizza.Columns["RagSoc"].VisibleIndex = Enumerable.Sum(Enumerable.Take(ListIsViewCol, 0));
         // Euro goes right after RagSoc: index 1 if RagSoc was found, 0 if not.
         if (GrViewVisualizza.Columns["Euro"] != null) GrViewVisualizza.Columns["Euro"].VisibleIndex = Enumerable.Sum(Enumerable.Take(ListIsViewCol, 1));
         // Example: with RagSoc and Euro both found, QtaOrd gets 1+1 = 2. With Euro absent it gets
         // 1 and sits right after RagSoc.
         if (GrViewVisualizza.Columns["QtaOrd"] != null) GrViewVisualizza.Columns["QtaOrd"].VisibleIndex = Enumerable.Sum(Enumerable.Take(ListIsViewCol, 2));
         // QtaRic sums slots 0 to 2, so it follows whichever of RagSoc, Euro and QtaOrd were
         // found.
         if (GrViewVisualizza.Columns["QtaRic"] != null) GrViewVisualizza.Columns["QtaRic"].VisibleIndex = Enumerable.Sum(Enumerable.Take(ListIsViewCol, 3));
         // QtaDaRic ranges from 0 to 4. With all five fields found it gets 4, the last place.
         if (GrViewVisualizza.Columns["QtaDaRic"] != null) GrViewVisualizza.Columns["QtaDaRic"].VisibleIndex = Enumerable.Sum(Enumerable.Take(ListIsViewCol, 4));
      }

      /// <summary>
      /// Lays out the order-lines grid in the order ISBN, author, title, publisher, amount,
      /// quantity. It also adds footer summaries for row count, total amount and total quantity.
      /// </summary>
      private static void LayOutOrdini_Distrib_Righe(ref GridView GrViewVisualizza)
      {
         // Same flag scheme as the totals grid. Slots 0 to 5 follow the order ISBN, author, title,
         // publisher, amount, quantity.
         var ListIsViewCol = Enumerable.ToList(Enumerable.Repeat(0, 12));

         // There is no early return here either. An empty view skips the loop, and every later
         // step checks for the column before using it.
         for (var i = 0; i < GrViewVisualizza.Columns.Count; i++)
         {
            // A field that matches none of the six names falls through to the default case and is
            // hidden.
            switch (GrViewVisualizza.Columns[i].FieldName.ToString().Trim().ToUpper())
            {
               // CodISBN also carries the row-count summary added at the end. If it is absent, no
               // row count is shown.
               case "CODISBN":
                  ListIsViewCol[0] = 1;
                  GrViewVisualizza.Columns[i].Caption = "Cod. Isbn";
                  GrViewVisualizza.Columns[i].Width = 140;
                  GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                  GrViewVisualizza.Columns[i].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                  GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                  GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                  break;

               case "AUTORE":
                  ListIsViewCol[1] = 1;
                  GrViewVisualizza.Columns[i].Caption = "Autore";
                  GrViewVisualizza.Columns[i].Width = 130;
                  GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                  GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                  GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                  break;

               case "TITOLO":
                  ListIsViewCol[2] = 1;
                  GrViewVisualizza.Columns[i].Caption = "Titolo";
                  GrViewVisualizza.Columns[i].Width = 130;
                  GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                  GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                  GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                  break;

               case "EDITORE":
                  ListIsViewCol[3] = 1;
                  GrViewVisualizza.Columns[i].Caption = "Editore";
                  GrViewVisualizza.Columns[i].Width = 130;
                  GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                  GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                  GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                  break;

               // Euro fills slot 4, so Qta's index counts it, and the sum summary below attaches
               // to this column.
               case "EURO":
                  ListIsViewCol[4] = 1;
                  GrViewVisualizza.Columns[i].Caption = "Euro";
                  GrViewVisualizza.Columns[i].Width = 90;
                  GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputDouble;
                  GrViewVisualizza.Columns[i].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                  GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Blue;
                  GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                  break;

               // Qta fills slot 5, but the last index step sums only slots 0 to 4, so this flag is
               // never read.
               case "QTA":
                  ListIsViewCol[5] = 1;
                  GrViewVisualizza.Columns[i].Caption = "Q.ta";
                  GrViewVisualizza.Columns[i].Width = 90;
                  // Quantity uses the decimal editor here, unlike the integer editor in the totals
                  // grid.
                  GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputDouble;
                  GrViewVisualizza.Columns[i].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                  GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Blue;
                  GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                  break;

               default:
                  GrViewVisualizza.Columns[i].Visible = false;
                  break;
            }
         }
         // Same running-count scheme as the totals grid. A missing field among the first five
         // moves the later columns one place left.
         if (GrViewVisualizza.Columns["CodISBN"] != null) GrViewVisualizza.Columns["CodISBN"].VisibleIndex = Enumerable.Sum(Enumerable.Take(ListIsViewCol, 0));
         // AUTORE is 1 when CodISBN was found, and 0 otherwise.
         if (GrViewVisualizza.Columns["AUTORE"] != null) GrViewVisualizza.Columns["AUTORE"].VisibleIndex = Enumerable.Sum(Enumerable.Take(ListIsViewCol, 1));
         // Example: with CodISBN and AUTORE both present, Titolo gets 2. Without AUTORE it gets 1.
         if (GrViewVisualizza.Columns["Titolo"] != null) GrViewVisualizza.Columns["Titolo"].VisibleIndex = Enumerable.Sum(Enumerable.Take(ListIsViewCol, 2));
         // EDITORE counts the three fields before it, from 0 to 3.
         if (GrViewVisualizza.Columns["EDITORE"] != null) GrViewVisualizza.Columns["EDITORE"].VisibleIndex = Enumerable.Sum(Enumerable.Take(ListIsViewCol, 3));
         // EURO follows whichever of the first four fields were found.
         if (GrViewVisualizza.Columns["EURO"] != null) GrViewVisualizza.Columns["EURO"].VisibleIndex = Enumerable.Sum(Enumerable.Take(ListIsViewCol, 4));
         // Example: with all six fields present, Qta gets 5. With CodISBN and Titolo missing, it
         // gets 1+0+1+1 = 3.
         if (GrViewVisualizza.Columns["Qta"] != null) GrViewVisualizza.Columns["Qta"].VisibleIndex = Enumerable.Sum(Enumerable.Take(ListIsViewCol, 5));

         // Row count goes under the ISBN column, and sums go under Euro and Qta. The pattern
         // "#,#.##" puts in group separators and at most two decimals, so 1234.5 shows as
         // "1,234.5" with the current culture's separators. A total of zero shows only the label
         // text, because "#" prints no digit for zero.
         GridColumnSummaryItem SummaryItemCodISBN = new GridColumnSummaryItem();
         // Count tallies rows rather than summing values, so the ISBN text itself does not matter.
         // 1500 rows shows as "N. Righe : 1,500" under an English culture.
         SummaryItemCodISBN.SummaryType = DevExpress.Data.SummaryItemType.Count;
         SummaryItemCodISBN.FieldName = "CodISBN";
         SummaryItemCodISBN.DisplayFormat = "N. Righe : {0:#,#.##}";
         GridColumnSummaryItem SummaryItemPrezzoConSconto = new GridColumnSummaryItem();
         // Sum adds the EURO values of the rows. Example: 12.5 and 7.25 give "Tot € : 19.75".
         SummaryItemPrezzoConSconto.SummaryType = DevExpress.Data.SummaryItemType.Sum;
         SummaryItemPrezzoConSconto.FieldName = "EURO";
         SummaryItemPrezzoConSconto.DisplayFormat = "Tot € : {0:#,#.##}";
         GridColumnSummaryItem SummaryItemQta = new GridColumnSummaryItem();
         // Qta is summed the same way. Example: quantities 3 and 2 give "Tot : 5".
         SummaryItemQta.SummaryType = DevExpress.Data.SummaryItemType.Sum;
         SummaryItemQta.FieldName = "Qta";
         SummaryItemQta.DisplayFormat = "Tot : {0:#,#.##}";

         // Existing summaries are cleared first, so calling this layout again on the same view
         // does not stack duplicate footer items.
         if (GrViewVisualizza.Columns["CodISBN"] != null) GrViewVisualizza.Columns["CodISBN"].Summary.Clear();
         // The summary item is built whether or not the column exists. It is only attached when
         // the lookup finds the column, so a missing column just leaves that total out.
         if (GrViewVisualizza.Columns["CodISBN"] != null) GrViewVisualizza.Columns["CodISBN"].Summary.Add(SummaryItemCodISBN);
         if (GrViewVisualizza.Columns["EURO"] != null) GrViewVisualizza.Columns["EURO"].Summary.Clear();
         // The Euro total is cleared and added under the same null check, so the footer holds
         // exactly one sum item for this column.
         if (GrViewVisualizza.Columns["EURO"] != null) GrViewVisualizza.Columns["EURO"].Summary.Add(SummaryItemPrezzoConSconto);
         if (GrViewVisualizza.Columns["Qta"] != null) GrViewVisualizza.Columns["Qta"].Summary.Clear();
         // Qta follows the same clear-then-add order. Without the Clear, each call would append
         // another footer total.
         if (GrViewVisualizza.Columns["Qta"] != null) GrViewVisualizza.Columns["Qta"].Summary.Add(SummaryItemQta);
      }

      /// <summary>
      /// Lays out the school-site search results. A view with no columns is left untouched, so the
      /// lookups by name below are skipped.
      /// </summary>
      private static void LayOutSediScolasticheRicerca(ref GridView GrViewVisualizza)
      {
         if (GrViewVisualizza.Columns.Count == 0) return;
         // Only slots 0 to 4 are filled here, in the order code, name, CAP, town, province.
         var ListIsViewCol = Enumerable.ToList(Enumerable.Repeat(0, 12));

         // Unlike the two order layouts, this loop runs only after the guard above has confirmed
         // the view has columns.
         for (var i = 0; i < GrViewVisualizza.Columns.Count; i++)
         {
            switch (GrViewVisualizza.Columns[i].FieldName.ToString().Trim().ToUpper())
            {
               // CodSede fills slot 0 and is one of the two pinned columns, so its presence moves
               // every other shown column right.
               case "CODSEDE":
                  ListIsViewCol[0] = 1;
                  GrViewVisualizza.Columns[i].Caption = "Cod. Sede.";
                  GrViewVisualizza.Columns[i].Width = 100;
                  GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                  GrViewVisualizza.Columns[i].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                  GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                  GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                  break;

               // NomeSede is the second pinned column and is drawn bold, like the code.
               case "NOMESEDE":
                  ListIsViewCol[1] = 1;
                  GrViewVisualizza.Columns[i].Caption = "Scuola";
                  GrViewVisualizza.Columns[i].Width = 180;
                  GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                  GrViewVisualizza.Columns[i].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                  GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                  GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                  break;

               // The CAP column is given a narrow width of 70.
               case "CAP":
                  ListIsViewCol[2] = 1;
                  GrViewVisualizza.Columns[i].Caption = "CAP";
                  GrViewVisualizza.Columns[i].Width = 70;
                  GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                  GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                  GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                  break;

               case "COMUNE":
                  ListIsViewCol[3] = 1;
                  GrViewVisualizza.Columns[i].Caption = "Comune";
                  GrViewVisualizza.Columns[i].Width = 100;
                  GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                  GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                  GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                  break;

               // Provincia fills the last slot. No index below sums past slot 3, so this flag is
               // not read.
               case "PROVINCIA":
                  ListIsViewCol[4] = 1;
                  GrViewVisualizza.Columns[i].Caption = "Prov.";
                  GrViewVisualizza.Columns[i].Width = 55;
                  GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                  GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                  GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                  break;

               default:
                  GrViewVisualizza.Columns[i].Visible = false;
                  break;
            }
         }
         // Code and school name stay pinned on the left while the other columns scroll
         // horizontally.
         if (GrViewVisualizza.Columns["CodSede"] != null) GrViewVisualizza.Columns["CodSede"].Fixed = FixedStyle.Left;
         // Both pinned columns use the same left fixed style, so both stay in view during
         // horizontal scrolling.
         if (GrViewVisualizza.Columns["NomeSede"] != null) GrViewVisualizza.Columns["NomeSede"].Fixed = FixedStyle.Left;

         // The running-count scheme gives the order code, name, CAP, town, province, with gaps
         // closed when a field is absent.
         if (GrViewVisualizza.Columns["CodSede"] != null) GrViewVisualizza.Columns["CodSede"].VisibleIndex = Enumerable.Sum(Enumerable.Take(ListIsViewCol, 0));
         // NomeSede gets 1 after the code column, or 0 when CodSede is missing.
         if (GrViewVisualizza.Columns["NomeSede"] != null) GrViewVisualizza.Columns["NomeSede"].VisibleIndex = Enumerable.Sum(Enumerable.Take(ListIsViewCol, 1));
         // Example: with code and name both found, Cap gets 2. With only the name found, it gets
         // 1.
         if (GrViewVisualizza.Columns["Cap"] != null) GrViewVisualizza.Columns["Cap"].VisibleIndex = Enumerable.Sum(Enumerable.Take(ListIsViewCol, 2));
         // Comune sums slots 0 to 2, placing it after whichever of code, name and CAP exist.
         if (GrViewVisualizza.Columns["Comune"] != null) GrViewVisualizza.Columns["Comune"].VisibleIndex = Enumerable.Sum(Enumerable.Take(ListIsViewCol, 3));
         // Provincia ranges from 0 to 4. With all five fields present it comes last, at 4.
         if (GrViewVisualizza.Columns["Provincia"] != null) GrViewVisualizza.Columns["Provincia"].VisibleIndex = Enumerable.Sum(Enumerable.Take(ListIsViewCol, 4));
      }
   }
};
