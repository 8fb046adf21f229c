/*
 * Shapes three DevExpress grid views into fixed, read-only layouts: one for year, subject, ISBN,
 * author, title, publisher, price and three flag-like fields; one for card number, surname, name,
 * phone, mobile and email; and one for publisher, address, postcode, town and phone. Each method
 * first walks the view's columns once. It matches every field name after trimming and
 * upper-casing, sets the caption, width, navy cell colour, a repository editor held elsewhere in
 * Init and AllowEdit = false, and hides every column it does not recognise. While doing so it
 * fills a list of 0/1 flags recording which known fields exist. A second step then gives each
 * known field a VisibleIndex equal to the sum of the flags before its slot, and pins the leading
 * column or two to the left.
 */
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Grid;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;

namespace CALRIRIA.GRIGLIA.LayOut
{
    public static partial class Init
    {
        /// <summary>
        /// Lays out the adopted-textbooks grid: each known field gets an Italian caption, a width,
        /// navy text and a read-only editor, and every other field is hidden.
        /// </summary>
        private static void LayOutAdozioniLibri(GridView GrViewVisualizza)
        {
            // Slot k is set to 1 when the k-th recognised field turns up. Prefix sums of these
            // flags later become column positions, so an absent field pulls the following fields
            // one place left instead of leaving an empty position.
            List<int> _list = Enumerable.Repeat(0, 12).ToList();

            // A single pass over the whole collection both styles the known fields and hides the
            // rest. No column keeps the visibility it had before the call unless its name is
            // listed below.
            for (int i = 0; i < GrViewVisualizza.Columns.Count; i++)
            {
                // Trimming and upper-casing let names such as "AnnoAdo" or " isbn " reach the same
                // case label. An empty or unmatched name falls through to default and is hidden.
                switch (GrViewVisualizza.Columns[i].FieldName.ToString().Trim().ToUpper())
                {
                    case "ANNOADO":
                        _list[0] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Anno";
                        GrViewVisualizza.Columns[i].Width = 70;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        // Only the year is drawn bold in this view. It marks the first of the two
                        // columns pinned to the left below.
                        GrViewVisualizza.Columns[i].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    case "MATERIA":
                        _list[1] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Disciplina";
                        GrViewVisualizza.Columns[i].Width = 130;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    case "ISBN":
                        _list[2] = 1;
                        GrViewVisualizza.Columns[i].Caption = "ISBN";
                        GrViewVisualizza.Columns[i].Width = 100;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    case "AUTORE":
                        _list[3] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Autore";
                        GrViewVisualizza.Columns[i].Width = 100;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    case "TITOLO":
                        _list[4] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Titolo";
                        GrViewVisualizza.Columns[i].Width = 210;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    case "EDITORE":
                        _list[5] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Editore";
                        GrViewVisualizza.Columns[i].Width = 110;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    case "EURO":
                        _list[6] = 1;
                        GrViewVisualizza.Columns[i].Caption = "€URO";
                        GrViewVisualizza.Columns[i].Width = 65;
                        // The price column is the only one here that uses GetCellinputDouble
                        // rather than the word-wrap editor shared by every other field.
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputDouble;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    // The captions are short so they fit the 55-pixel width used by the three
                    // narrow columns that follow.
                    case "CONSIGLIATO":
                        _list[7] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Cons.";
                        GrViewVisualizza.Columns[i].Width = 55;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    case "ACQUISTARE":
                        _list[7] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Acq.";
                        GrViewVisualizza.Columns[i].Width = 55;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    case "NUOVA":
                        _list[8] = 1;
                        GrViewVisualizza.Columns[i].Caption = "N.Ad.";
                        GrViewVisualizza.Columns[i].Width = 55;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    // Any field not listed, for example a key column present in the data source,
                    // is made invisible rather than removed, so its values stay in the view's
                    // columns.
                    default:
                        GrViewVisualizza.Columns[i].Visible = false;
                        break;
                }
            }

            // Placement runs only after the loop because each index depends on the flags of all
            // earlier fields, whatever order the columns have in the collection. Take(0) is empty,
            // so the year always gets index 0.
            if (GrViewVisualizza.Columns["ANNOADO"] != null) GrViewVisualizza.Columns["ANNOADO"].VisibleIndex = _list.Take<int>(0).Sum();
            // A left-fixed column stays in view while the other columns scroll horizontally.
            if (GrViewVisualizza.Columns["ANNOADO"] != null) GrViewVisualizza.Columns["ANNOADO"].Fixed = FixedStyle.Left;

            // MATERIA is pinned next to the year, and its index is 1 when the year column exists
            // and 0 when it does not.
            if (GrViewVisualizza.Columns["MATERIA"] != null) GrViewVisualizza.Columns["MATERIA"].VisibleIndex = _list.Take<int>(1).Sum();
            if (GrViewVisualizza.Columns["MATERIA"] != null) GrViewVisualizza.Columns["MATERIA"].Fixed = FixedStyle.Left;

            // Example: if ANNOADO is present and MATERIA absent, the flags begin 1, 0, so
            // Take(2).Sum() is 1 and ISBN sits straight after the year instead of at 2.
            if (GrViewVisualizza.Columns["ISBN"] != null) GrViewVisualizza.Columns["ISBN"].VisibleIndex = _list.Take<int>(2).Sum();
            if (GrViewVisualizza.Columns["AUTORE"] != null) GrViewVisualizza.Columns["AUTORE"].VisibleIndex = _list.Take<int>(3).Sum();
            if (GrViewVisualizza.Columns["TITOLO"] != null) GrViewVisualizza.Columns["TITOLO"].VisibleIndex = _list.Take<int>(4).Sum();
            if (GrViewVisualizza.Columns["EDITORE"] != null) GrViewVisualizza.Columns["EDITORE"].VisibleIndex = _list.Take<int>(5).Sum();

            // With year, subject, ISBN, author, title and publisher all present, the first six
            // flags sum to 6 and the price becomes the seventh visible column.
            if (GrViewVisualizza.Columns["EURO"] != null) GrViewVisualizza.Columns["EURO"].VisibleIndex = _list.Take<int>(6).Sum();

            // CONSIGLIATO counts slots 0 to 6, so it follows whichever of the seven fields from
            // year through price exist.
            if (GrViewVisualizza.Columns["CONSIGLIATO"] != null) GrViewVisualizza.Columns["CONSIGLIATO"].VisibleIndex = _list.Take<int>(7).Sum();
            if (GrViewVisualizza.Columns["ACQUISTARE"] != null) GrViewVisualizza.Columns["ACQUISTARE"].VisibleIndex = _list.Take<int>(8).Sum();
            if (GrViewVisualizza.Columns["NUOVA"] != null) GrViewVisualizza.Columns["NUOVA"].VisibleIndex = _list.Take<int>(9).Sum();
        }

        /// <summary>
        /// Lays out a grid of card number, surname, name, phone, mobile and email. It uses the same
        /// flag and prefix-sum scheme as the textbook grid: recognised fields are styled and
        /// read-only, everything else is hidden, and the card number is pinned left at the front.
        /// </summary>
        private static void LayOutArchivioSoci(ref GridView GrViewVisualizza)
        {
            // An empty view returns at once, so neither the styling loop nor the column lookups
            // below run.
            if (GrViewVisualizza.Columns.Count == 0) return;

            List<int> _list = Enumerable.Repeat(0, 12).ToList();

            // Every column is visited, and unknown ones are hidden, before any position is
            // assigned.
            for (int i = 0; i < GrViewVisualizza.Columns.Count; i++)
            {
                switch (GrViewVisualizza.Columns[i].FieldName.ToString().Trim().ToUpper())
                {
                    case "NUMTESSERA":
                        _list[0] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Num. Tessera";
                        GrViewVisualizza.Columns[i].Width = 100;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        // Card number, surname and name are the three bold columns, setting the
                        // identifying part of each row apart from the contact details.
                        GrViewVisualizza.Columns[i].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    case "COGNOME":
                        _list[1] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Cognome";
                        GrViewVisualizza.Columns[i].Width = 130;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    case "NOME":
                        _list[2] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Nome";
                        GrViewVisualizza.Columns[i].Width = 100;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    case "TELEFONO":
                        _list[3] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Telefono";
                        GrViewVisualizza.Columns[i].Width = 100;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    case "CELLULARE":
                        _list[4] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Cellulare";
                        GrViewVisualizza.Columns[i].Width = 100;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    // Email gets the widest column in this view, 180 pixels, against 100 for the
                    // phone numbers.
                    case "EMAIL":
                        _list[5] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Email";
                        GrViewVisualizza.Columns[i].Width = 180;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    default:
                        GrViewVisualizza.Columns[i].Visible = false;
                        break;
                }
            }

            // The card number is fixed to the left, and with Take(0).Sum() = 0 it also always
            // takes the first position.
            if (GrViewVisualizza.Columns["NumTessera"] != null) GrViewVisualizza.Columns["NumTessera"].Fixed = FixedStyle.Left;
            if (GrViewVisualizza.Columns["NumTessera"] != null) GrViewVisualizza.Columns["NumTessera"].VisibleIndex = _list.Take<int>(0).Sum();

            // Surname's index is 1 when the card number field exists and 0 otherwise.
            if (GrViewVisualizza.Columns["Cognome"] != null) GrViewVisualizza.Columns["Cognome"].VisibleIndex = _list.Take<int>(1).Sum();
            // Example: with card number and surname both present, Nome gets 1 + 1 = 2; without the
            // surname it would get 1.
            if (GrViewVisualizza.Columns["Nome"] != null) GrViewVisualizza.Columns["Nome"].VisibleIndex = _list.Take<int>(2).Sum();

            // Telefono sums slots 0 to 2, so its position ranges from 0 to 3 depending on how many
            // of card number, surname and name are present.
            if (GrViewVisualizza.Columns["Telefono"] != null) GrViewVisualizza.Columns["Telefono"].VisibleIndex = _list.Take<int>(3).Sum();

            if (GrViewVisualizza.Columns["Cellulare"] != null) GrViewVisualizza.Columns["Cellulare"].VisibleIndex = _list.Take<int>(4).Sum();
            // Email's slot is 5, so it lands after however many of the five earlier fields exist,
            // at position 5 at most.
            if (GrViewVisualizza.Columns["Email"] != null) GrViewVisualizza.Columns["Email"].VisibleIndex = _list.Take<int>(5).Sum();
        }

        /// <summary>
        /// Lays out a grid of publisher, address, postcode, town and phone with the same two-step
        /// scheme. The loop styles recognised fields and hides the rest, then prefix sums of the
        /// presence flags set each field's position, with the publisher pinned first.
        /// </summary>
        private static void LayOutArchivioEditori(ref GridView GrViewVisualizza)
        {
            // With no columns there is nothing to style or place, so the method returns before
            // building the flag list.
            if (GrViewVisualizza.Columns.Count == 0) return;

            List<int> _list = Enumerable.Repeat(0, 12).ToList();

            for (int i = 0; i < GrViewVisualizza.Columns.Count; i++)
            {
                switch (GrViewVisualizza.Columns[i].FieldName.ToString().Trim().ToUpper())
                {
                    case "EDITORE":
                        _list[0] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Editore";
                        GrViewVisualizza.Columns[i].Width = 180;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        // The publisher name is the only bold column, marking it as the key of
                        // each row.
                        GrViewVisualizza.Columns[i].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    // INDI and TEL are matched by their short field names and shown under the full
                    // captions Indirizzo and Telefono.
                    case "INDI":
                        _list[1] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Indirizzo";
                        GrViewVisualizza.Columns[i].Width = 180;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    case "CAP":
                        _list[2] = 1;
                        GrViewVisualizza.Columns[i].Caption = "C.a.p";
                        GrViewVisualizza.Columns[i].Width = 80;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    case "COMUNE":
                        _list[3] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Comune";
                        GrViewVisualizza.Columns[i].Width = 100;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    case "TEL":
                        _list[4] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Telefono";
                        GrViewVisualizza.Columns[i].Width = 100;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    default:
                        GrViewVisualizza.Columns[i].Visible = false;
                        break;
                }
            }

            // Pinning the publisher keeps it visible while address and contact columns scroll.
            if (GrViewVisualizza.Columns["EDITORE"] != null) GrViewVisualizza.Columns["EDITORE"].Fixed = FixedStyle.Left;
            // Take(0).Sum() is always 0, so the publisher comes first.
            if (GrViewVisualizza.Columns["EDITORE"] != null) GrViewVisualizza.Columns["EDITORE"].VisibleIndex = _list.Take<int>(0).Sum();

            if (GrViewVisualizza.Columns["INDI"] != null) GrViewVisualizza.Columns["INDI"].VisibleIndex = _list.Take<int>(1).Sum();
            // Example: with EDITORE and INDI present, CAP gets Take(2).Sum() = 2; drop INDI and
            // CAP moves up to 1.
            if (GrViewVisualizza.Columns["CAP"] != null) GrViewVisualizza.Columns["CAP"].VisibleIndex = _list.Take<int>(2).Sum();
            if (GrViewVisualizza.Columns["COMUNE"] != null) GrViewVisualizza.Columns["COMUNE"].VisibleIndex = _list.Take<int>(3).Sum();

            // TEL counts slots 0 to 3, so it always sits after whichever of publisher, address,
            // postcode and town exist.
            if (GrViewVisualizza.Columns["TEL"] != null) GrViewVisualizza.Columns["TEL"].VisibleIndex = _list.Take<int>(4).Sum();
        }
    }
}
