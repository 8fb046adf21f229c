/*
 * Both methods restyle a DevExpress GridView in place. Each walks every column and matches its
 * trimmed, upper-cased field name against a fixed list. Matched columns get a caption, width,
 * editor, text colour and read-only mode, and every other column is hidden. After the loop, each
 * method sets positions by exact field name and pins some columns to an edge. The first method
 * places up to twelve further fields, pinning six on the left. The second pins two count columns
 * on the right and adds footer summaries.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using DevExpress.XtraEditors.Repository;

namespace CALRIRIA.GRIGLIA.LayOut

{
    public static partial class Init
    {
        /// <summary>
        /// Works in two passes: the switch styles six named fields and hides everything else, then
        /// the guarded block after the loop places up to twelve other fields by exact name.
        /// </summary>
        static void LayOutSubAgenti(ref DevExpress.XtraGrid.Views.Grid.GridView GrViewVisualizza)
        {

            // Every slot is 1 in this method, so each Layout.Take(n).Sum() below gives n. For
            // example, Take(6).Sum() is 1 + 1 + 1 + 1 + 1 + 1 = 6.
            List<int> Layout = Enumerable.Repeat(1, 12).ToList();

            // Visits every column once, so each column either takes one of the settings below or
            // is hidden by the default branch.
            for (int i = 0; i <= GrViewVisualizza.Columns.Count - 1; i++)
            {
                // Trimming and upper-casing make the match ignore case and surrounding spaces: a
                // field named " CodiceAnagrafica" reaches the first case.
                switch ((GrViewVisualizza.Columns[i].FieldName.ToString().Trim()).ToUpper().Trim())
                {
                    case "CODICEANAGRAFICA":
                        // VisibleIndex sets the left-to-right position; these six cases use
                        // positions 0 to 5.
                        GrViewVisualizza.Columns[i].VisibleIndex = 0;
                        GrViewVisualizza.Columns[i].Caption = "Codice";
                        GrViewVisualizza.Columns[i].Width = 100;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.FontStyleDelta = System.Drawing.FontStyle.Bold;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        // AllowEdit false makes the column read-only in the grid; every matched
                        // case in both methods sets it.
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;


                        break;
                    case "DENOMINAZIONE":
                        GrViewVisualizza.Columns[i].VisibleIndex = 1;
                        GrViewVisualizza.Columns[i].Caption = "Denominazione";
                        GrViewVisualizza.Columns[i].Width = 180;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.FontStyleDelta = System.Drawing.FontStyle.Bold;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;


                        break;
                    case "PIVA":
                        GrViewVisualizza.Columns[i].VisibleIndex = 2;
                        GrViewVisualizza.Columns[i].Caption = "P. iva";
                        GrViewVisualizza.Columns[i].Width = 100;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;

                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;


                        break;
                    case "CODICEFISCALE":
                        GrViewVisualizza.Columns[i].VisibleIndex = 3;
                        GrViewVisualizza.Columns[i].Caption = "Cod. Fis.";
                        GrViewVisualizza.Columns[i].Width = 100;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;

                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;


                        break;
                    case "EMAIL":
                        GrViewVisualizza.Columns[i].VisibleIndex = 4;
                        GrViewVisualizza.Columns[i].Caption = "Email";
                        GrViewVisualizza.Columns[i].Width = 150;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;

                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;


                        break;
                    case "TELEFONO":
                        GrViewVisualizza.Columns[i].VisibleIndex = 5;
                        GrViewVisualizza.Columns[i].Caption = "Telefono";
                        GrViewVisualizza.Columns[i].Width = 110;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;

                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;


                        break;




                    // Any field not listed is hidden here, including the names positioned after
                    // the loop.
                    default:
                        GrViewVisualizza.Columns[i].Visible = false;
                        break;
                }
                ;
            }
            // None of these names matches a case in the switch, so the loop hid them; giving a
            // DevExpress column a non-negative VisibleIndex shows it again and places it. Every
            // lookup is checked for null, so a field the data lacks is skipped. Take(0) is empty
            // and sums to 0, the first position.
            if (GrViewVisualizza.Columns["CodiceArticolo"] != null) GrViewVisualizza.Columns["CodiceArticolo"].VisibleIndex = Layout.Take(0).Sum();
            // Fixed Left keeps the column in view while the rest scroll sideways; only the six
            // names at positions 0 to 5 are pinned.
            if (GrViewVisualizza.Columns["CodiceArticolo"] != null) GrViewVisualizza.Columns["CodiceArticolo"].Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left;
            if (GrViewVisualizza.Columns["DescrizioneArticolo"] != null) GrViewVisualizza.Columns["DescrizioneArticolo"].VisibleIndex = Layout.Take(1).Sum();
            if (GrViewVisualizza.Columns["DescrizioneArticolo"] != null) GrViewVisualizza.Columns["DescrizioneArticolo"].Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left;
            if (GrViewVisualizza.Columns["ConsorzioDA"] != null) GrViewVisualizza.Columns["ConsorzioDA"].VisibleIndex = Layout.Take(2).Sum();
            if (GrViewVisualizza.Columns["ConsorzioDA"] != null) GrViewVisualizza.Columns["ConsorzioDA"].Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left;
            if (GrViewVisualizza.Columns["QtaDA"] != null) GrViewVisualizza.Columns["QtaDA"].VisibleIndex = Layout.Take(3).Sum();
            if (GrViewVisualizza.Columns["QtaDA"] != null) GrViewVisualizza.Columns["QtaDA"].Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left;
            if (GrViewVisualizza.Columns["ConsorzioA"] != null) GrViewVisualizza.Columns["ConsorzioA"].VisibleIndex = Layout.Take(4).Sum();
            if (GrViewVisualizza.Columns["ConsorzioA"] != null) GrViewVisualizza.Columns["ConsorzioA"].Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left;
            if (GrViewVisualizza.Columns["QtaA"] != null) GrViewVisualizza.Columns["QtaA"].VisibleIndex = Layout.Take(5).Sum();
            if (GrViewVisualizza.Columns["QtaA"] != null) GrViewVisualizza.Columns["QtaA"].Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left;
            // From here the columns are not pinned; their positions run from 6 to 11.
            if (GrViewVisualizza.Columns["Qtaimputata"] != null) GrViewVisualizza.Columns["Qtaimputata"].VisibleIndex = Layout.Take(6).Sum();
            if (GrViewVisualizza.Columns["imponibileUnitVend"] != null) GrViewVisualizza.Columns["imponibileUnitVend"].VisibleIndex = Layout.Take(7).Sum();
            if (GrViewVisualizza.Columns["ImponibileTotVend"] != null) GrViewVisualizza.Columns["ImponibileTotVend"].VisibleIndex = Layout.Take(8).Sum();
            if (GrViewVisualizza.Columns["imponibileUnitAcq"] != null) GrViewVisualizza.Columns["imponibileUnitAcq"].VisibleIndex = Layout.Take(9).Sum();
            if (GrViewVisualizza.Columns["ImponibileTotAcq"] != null) GrViewVisualizza.Columns["ImponibileTotAcq"].VisibleIndex = Layout.Take(10).Sum();
            if (GrViewVisualizza.Columns["ImponibileTotGuad"] != null) GrViewVisualizza.Columns["ImponibileTotGuad"].VisibleIndex = Layout.Take(11).Sum();





        }

        /// <summary>
        /// Styles seven known fields, records which of them the data has, then sets positions, pins
        /// columns and adds a footer with a custom summary and a row count.
        /// </summary>
        static void LayOutSubAgenti_Zonario(ref DevExpress.XtraGrid.Views.Grid.GridView GrViewVisualizza)
        {

            // Starts at all zeros; each matched case sets its own slot to 1, so a prefix sum later
            // counts how many of the first n known fields exist.
            List<int> Layout = Enumerable.Repeat(0, 12).ToList();

            for (int i = 0; i <= GrViewVisualizza.Columns.Count - 1; i++)
            {
                switch ((GrViewVisualizza.Columns[i].FieldName.ToString().Trim()).ToUpper().Trim())
                {

                    case "CODSEDE":

                        // The cases fill slots 0 to 6 in this order; slots 7 to 11 stay 0.
                        Layout[0] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Presidenza";
                        GrViewVisualizza.Columns[i].Width = 150;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.FontStyleDelta = System.Drawing.FontStyle.Bold;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;



                        break;


                    case "CODICE":

                        Layout[1] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Plesso";
                        GrViewVisualizza.Columns[i].Width = 95;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;

                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;



                        break;
                    case "NOMESCUOLA":
                        Layout[2] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Nome";
                        GrViewVisualizza.Columns[i].Width = 100;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;

                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;



                        break;
                    case "COMUNE":
                        Layout[3] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Comune";
                        GrViewVisualizza.Columns[i].Width = 100;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;



                        break;

                    case "PROVINCIA":
                        Layout[4] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Pr.";
                        GrViewVisualizza.Columns[i].Width = 37;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;

                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;


                        break;




                    case "TOT":
                        Layout[5] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Tot.";
                        GrViewVisualizza.Columns[i].Width = 70;
                        // Tot and Sel use the integer editor and blue text, unlike the text
                        // columns above.
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputInteger;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Blue;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;



                        break;

                    case "SEL":
                        Layout[6] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Da Sel.";
                        GrViewVisualizza.Columns[i].Width = 70;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputInteger;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Blue;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;



                        break;

                    default:
                        // Hides every field outside the seven cases.
                        GrViewVisualizza.Columns[i].Visible = false;
                        break;
                }
                ;
            }
            // Unlike the first method, these lookups have no null check, so the view must hold
            // CODSEDE, codice, NomeScuola and Provincia. Positions here start at 1.
            GrViewVisualizza.Columns["CODSEDE"].VisibleIndex = 1;
            GrViewVisualizza.Columns["CODSEDE"].Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left;
            GrViewVisualizza.Columns["codice"].VisibleIndex = 2;
            GrViewVisualizza.Columns["codice"].Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left;
            GrViewVisualizza.Columns["NomeScuola"].VisibleIndex = 3;

            try
            {
                // If the lookup by this mixed-case name throws, the catch retries with the
                // upper-case name.
                GrViewVisualizza.Columns["Comune"].VisibleIndex = 4;
            }
            catch { GrViewVisualizza.Columns["COMUNE"].VisibleIndex = 4; }


            GrViewVisualizza.Columns["Provincia"].VisibleIndex = 5;

            // An exception from any line in this block skips the rest and is swallowed: if Tot is
            // absent, Sel is neither positioned nor pinned.
            try
            {
                // Take(5).Sum() counts how many of CODSEDE, CODICE, NOMESCUOLA, COMUNE and
                // PROVINCIA were found. With all five present, Tot goes to 5; without PROVINCIA,
                // it goes to 4. Sel's Take(6) also counts Tot's slot, so with all six present Sel
                // gets 6.
                GrViewVisualizza.Columns["Tot"].VisibleIndex = Layout.Take(5).Sum();
                // Pinned right, the two count columns stay at the right edge while the location
                // columns stay pinned left.
                GrViewVisualizza.Columns["Tot"].Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Right;
                GrViewVisualizza.Columns["Sel"].VisibleIndex = Layout.Take(6).Sum();
                GrViewVisualizza.Columns["Sel"].Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Right;
            }
            catch { };


            DevExpress.XtraGrid.GridColumnSummaryItem item = new DevExpress.XtraGrid.GridColumnSummaryItem();
            // A Custom summary computes no value itself; the view raises its
            // CustomSummaryCalculate event to obtain it.
            item.SummaryType = DevExpress.Data.SummaryItemType.Custom;
            item.FieldName = "CODSEDE";
            item.DisplayFormat = "{0:#,#.##}";



            DevExpress.XtraGrid.GridColumnSummaryItem item2 = new DevExpress.XtraGrid.GridColumnSummaryItem();
            // Count totals the data rows and shows the result under the codice column.
            item2.SummaryType = DevExpress.Data.SummaryItemType.Count;
            item2.FieldName = "codice";
            // The format groups thousands; under .NET custom-format rules a value of 0 prints as
            // an empty string, so an empty grid shows a blank count.
            item2.DisplayFormat = "{0:#,#.##}";

            // Clearing first makes a repeated call replace the footer item instead of stacking
            // another one.
            GrViewVisualizza.Columns["codice"].Summary.Clear();
            GrViewVisualizza.Columns["codice"].Summary.Add(item2);


            GrViewVisualizza.Columns["CODSEDE"].Summary.Clear();
            GrViewVisualizza.Columns["CODSEDE"].Summary.Add(item);
            // Column summaries are drawn in the view footer, so it has to be shown for the two
            // items above to appear.
            GrViewVisualizza.OptionsView.ShowFooter = true;
            // Lets each row grow in height to fit multi-line cell content.
            GrViewVisualizza.OptionsView.RowAutoHeight = true;


        }
    }
}
