/*
 * Configures DevExpress TreeList controls for specific screens, and offers helpers to show or hide
 * columns and to paint triangular corner markers. Disegna forces Italian culture and applies row
 * appearance. Inside a BeginUpdate/EndUpdate block it picks a per-screen layout method by
 * interface value, then restores any saved per-user XML layout over it. Each layout method walks
 * the columns by upper-cased field name, styles the known ones, hides the rest, and derives
 * visible order from a list of presence flags. Cell editors are static, built lazily and shared,
 * and the last tree list and interface passed to Disegna are kept in static fields.
 */
using System;
using System.Collections.Generic;
using System.Linq;

using System.Windows.Forms;
using DevExpress.Data;
using System.Drawing;
using System.IO;

using System.Globalization;
using System.Threading;

namespace CALRIRIA.TREE.LayOut
{
    public static class Init
    {
        /// <summary>
        /// Set by each Disegna call to the tree list it received; being static, a later call on
        /// another control replaces it.
        /// </summary>
        private static DevExpress.XtraTreeList.TreeList RefGridControl = null;
        /// <summary>
        /// Interface of the last Disegna call; its name also forms part of the saved layout file
        /// name.
        /// </summary>
        private static CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione _Interfaccia;


        /// <summary>
        /// Editor repositories cached for the process lifetime and handed out by the getters below;
        /// one instance is shared by every column given it, so changing its properties affects them
        /// all.
        /// </summary>
        private static DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit _CellWordWrap = null;
        private static DevExpress.XtraEditors.Repository.RepositoryItemTextEdit _CellInputInteger = null;
        private static DevExpress.XtraEditors.Repository.RepositoryItemTextEdit _CellInputdDouble = null;

        private static DevExpress.XtraEditors.Repository.RepositoryItemDateEdit _CellInputData = null;
        private static DevExpress.XtraEditors.Repository.RepositoryItemDateEdit _CellInputDataShort = null;

        /// <summary>
        /// Creates the memo editor on first access and returns the same instance afterwards, so
        /// long text in the styled columns wraps inside the cell.
        /// </summary>
        private static DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit GetCellinputWordWrap
        {
            get
            {
                if (_CellWordWrap == null)
                {
                    _CellWordWrap = new DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit();
                }
                return _CellWordWrap;
            }
        }

        private static DevExpress.XtraEditors.Repository.RepositoryItemTextEdit GetCellinputInteger
        {
            get
            {
                if (_CellInputInteger == null)
                {
                    _CellInputInteger = new DevExpress.XtraEditors.Repository.RepositoryItemTextEdit();
                    // A numeric mask with the standard "d" format lets the cell accept whole
                    // numbers only.
                    _CellInputInteger.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric;
                    _CellInputInteger.Mask.EditMask = "d";
                }
                return _CellInputInteger;
            }
        }

        private static DevExpress.XtraEditors.Repository.RepositoryItemTextEdit GetCellinputDouble
        {
            get
            {
                try
                {
                    if (_CellInputdDouble == null)
                    {
                        _CellInputdDouble = new DevExpress.XtraEditors.Repository.RepositoryItemTextEdit();
                        _CellInputdDouble.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric;
                        _CellInputInteger.Mask.EditMask = "d";
                    }
                }
                catch (Exception)
                {
                }
                return _CellInputdDouble;
            }
        }

        private static DevExpress.XtraEditors.Repository.RepositoryItemDateEdit GetCellinputDate
        {
            get
            {
                if (_CellInputData == null)
                {
                    _CellInputData = new DevExpress.XtraEditors.Repository.RepositoryItemDateEdit();
                    // DateTime mask with day first, then month and four-digit year, then 24-hour
                    // hours and minutes.
                    _CellInputData.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTime;
                    _CellInputData.Mask.EditMask = "dd/MM/yyyy HH:mm";

                }
                return _CellInputData;
            }
        }

        private static DevExpress.XtraEditors.Repository.RepositoryItemDateEdit GetCellinputDateShort
        {
            get
            {
                if (_CellInputDataShort == null)
                {
                    _CellInputDataShort = new DevExpress.XtraEditors.Repository.RepositoryItemDateEdit();
                    _CellInputDataShort.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTime;
                    // Same day-first mask without the time part, for cells that show only the
                    // date.
                    _CellInputDataShort.Mask.EditMask = "dd/MM/yyyy";

                }
                return _CellInputDataShort;
            }
        }








        /// <summary>
        /// Configures the given tree list for interface iInterfaccia, then overlays the layout the
        /// current user saved for that interface, if any; the columns must already exist, since the
        /// layout step only restyles the existing Columns collection.
        /// </summary>
        public static void Disegna(ref DevExpress.XtraTreeList.TreeList iTreeList,
                                   CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione iInterfaccia,
                                   string iCodiceConsorzio, string iCodiceModulo,
                                   object[] iFiltriEsterni, DevExpress.Utils.SvgImageCollection SvgImagesStati)
        {
           
            // Forces Italian culture on this thread and as the default for new threads, so
            // day-first dates and comma decimals parse and display consistently; the change
            // outlives this call.
            CultureInfo itIT = CultureInfo.CreateSpecificCulture("it-It");
            Thread.CurrentThread.CurrentUICulture = itIT;
            Thread.CurrentThread.CurrentCulture = itIT;
            CultureInfo.DefaultThreadCurrentCulture = itIT;
            CultureInfo.DefaultThreadCurrentUICulture = itIT;

            RefGridControl = iTreeList;



            //Legesta interfaccia TreeList
            iTreeList.Appearance.Row.BackColor = Color.White;
            iTreeList.Appearance.Row.BackColor2 = Color.White;

            // Empty-area text is drawn red and centred both ways.
            iTreeList.Appearance.Empty.ForeColor = Color.Red;
            iTreeList.Appearance.Empty.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            iTreeList.Appearance.Empty.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center;

            // Rows 40 pixels high give the word-wrapping memo cells room for more than one line of
            // text.
            iTreeList.RowHeight = 40;
            iTreeList.IndicatorWidth = 20;


            // False here, so the whole tree list is made read-only and the layout method receives
            // no edit rights.
            bool PossoModificare = false;

            _Interfaccia = iInterfaccia;

            // BeginUpdate defers repainting until the matching EndUpdate below, so the many column
            // changes are drawn once.
            iTreeList.BeginUpdate();

            switch (_Interfaccia)
            {
                // Only this interface gets a column layout; any other value falls to default, and
                // its columns keep their bound state with only the appearance above and the saved
                // layout below.
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.VisualizzaAdozioniClosed:
                    iTreeList.OptionsBehavior.Editable = PossoModificare;
                    LayOutAdozioniVisulizza(ref iTreeList, iCodiceConsorzio, iCodiceModulo, PossoModificare);
                    iTreeList.ExpandAll();

                    break;
                default:
                    break;
            }
            iTreeList.EndUpdate();

            // Each user keeps a separate saved arrangement per screen. When the file exists it is
            // restored after EndUpdate, so it overrides the widths, order and visibility set in
            // code.
            string fileLayoutGriglia = CALRIRIA.GRIGLIA.Utility.GetNomeFileLayoutGriglia(_Interfaccia.ToString());
            if (File.Exists(fileLayoutGriglia)) iTreeList.RestoreLayoutFromXml(fileLayoutGriglia);

           
        }

        



        /// <summary>
        /// Shows or hides columns whose field name matches a given name, ignoring case and
        /// surrounding spaces; e.g. " codsede" matches field CodSede. Names with no matching column
        /// are skipped, and because of the break only the first matching column changes for each
        /// name.
        /// </summary>
        public static void SetColonneVisibili(ref DevExpress.XtraTreeList.TreeList iTreeList, Boolean Visibile, params string[] ListNomiColonne)
        {
            for (int i = 0; i < ListNomiColonne.Length; i++)
            {
                string NomeColonnaDaCercare = ListNomiColonne[i];
                NomeColonnaDaCercare = NomeColonnaDaCercare.ToUpper();
                for (int j = 0; j < iTreeList.Columns.Count; j++)
                {
                    if (iTreeList.Columns[j].FieldName.ToString().Trim().ToUpper() == NomeColonnaDaCercare.Trim())
                    {
                        iTreeList.Columns[j].Visible = Visibile;
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Which corner of the marker rectangle the triangle fills; Default is an alias sharing
        /// LeftTop's value.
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
        /// Passes size 0, which the main overload widens to the full rectangle width, and a 1-pixel
        /// border.
        /// </summary>
        public static void PaintMarkerCorner(Rectangle markerRect, Color cornerBorderColor, Color cornerBackColor, MarkerCornerAlignment alignment, DevExpress.Utils.Drawing.GraphicsCache cache)
        {
            PaintMarkerCorner(markerRect, cornerBorderColor, cornerBackColor, alignment, 0, 1, cache);
        }
        public static void PaintMarkerCorner(Rectangle markerRect, Color cornerBorderColor, Color cornerBackColor, MarkerCornerAlignment alignment, int size, DevExpress.Utils.Drawing.GraphicsCache cache)
        {
            PaintMarkerCorner(markerRect, cornerBorderColor, cornerBackColor, alignment, size, 1, cache);
        }
        /// <summary>
        /// Fills and outlines a right triangle whose two legs, each size pixels long, lie along the
        /// chosen corner's edges. A value outside the four corners leaves cornerMarker null, so
        /// nothing is painted.
        /// </summary>
        public static void PaintMarkerCorner(Rectangle markerRect, Color cornerBorderColor, Color cornerBackColor, MarkerCornerAlignment alignment, int size, int borderWidth, DevExpress.Utils.Drawing.GraphicsCache cache)
        {
            Point[] cornerMarker = null;
            // Width and height shrink by the pen width so the outline on the right and bottom
            // edges stays within markerRect; e.g. a 10x10 rect with border 1 becomes 9x9.
            Rectangle rect = new Rectangle(markerRect.Left, markerRect.Top, markerRect.Width - borderWidth, markerRect.Height - borderWidth);
            // Size is checked against width only: zero, negative or too large becomes the full
            // width, e.g. size 0 on the 9x9 rect gives legs of 9, covering half the cell.
            if (size <= 0 || size > rect.Width)
                size = rect.Width;
            if (alignment == MarkerCornerAlignment.LeftTop)
            {
                // Points run from the corner vertex along the top edge, then to the end of the leg
                // down the left edge.
                cornerMarker = new Point[] {     new Point(rect.Left, rect.Top), new Point(rect.Left + size, rect.Top),
                                        new Point(rect.Left, rect.Top + size) };
            }
            else if (alignment == MarkerCornerAlignment.RightTop)
            {
                cornerMarker = new Point[] {     new Point(rect.Right - size, rect.Top), new Point(rect.Right, rect.Top),
                                        new Point(rect.Right, rect.Top + size) };
            }
            else if (alignment == MarkerCornerAlignment.LeftBottom)
            {
                cornerMarker = new Point[] {     new Point(rect.Left, rect.Bottom - size), new Point(rect.Left, rect.Bottom),
                                        new Point(rect.Left + size, rect.Bottom) };
            }
            else if (alignment == MarkerCornerAlignment.RightBottom)
            {
                cornerMarker = new Point[] {     new Point(rect.Right, rect.Bottom - size), new Point(rect.Right, rect.Bottom),
                                        new Point(rect.Right - size, rect.Bottom) };
            }
            if (cornerMarker != null)
            {
                // Filling before outlining draws the border on top of the fill; the brush and pen
                // come from the GraphicsCache.
                cache.Paint.FillPolygon(cache.Graphics, cache.GetSolidBrush(cornerBackColor), cornerMarker);
                cache.Paint.DrawPolygon(cache.Graphics, cache.GetPen(cornerBorderColor, borderWidth), cornerMarker);
            }
        }


        





        /// <summary>
        /// Lays out the adoption view: styles four known fields, hides every other column, then
        /// sets visible order from which fields were found.
        /// </summary>
        private static void LayOutAdozioniVisulizza(ref DevExpress.XtraTreeList.TreeList iTreeList,
                                                    string iCodiceConsorzio, string iCodiceModulo,
                                                    bool PossoModificare)
        {
            //Sede(Sede),CodSede,NomeScuola,ComuneScuola
            List<int> iDispositionColumns = Enumerable.Repeat(0, 5).ToList<int>();

            for (int i = 0; i < iTreeList.Columns.Count; i++)
            {
                // Matching uses the trimmed, upper-cased field name, so bound names that differ
                // only in case still match.
                switch (iTreeList.Columns[i].FieldName.ToString().Trim().ToUpper())
                {
                    case "SEDE":
                        iDispositionColumns[0] = 1;
                        // Fixed left keeps the location columns in view while the others scroll
                        // horizontally.
                        iTreeList.Columns[i].Fixed = DevExpress.XtraTreeList.Columns.FixedStyle.Left;
                        iTreeList.Columns[i].Caption = "Sede";
                        iTreeList.Columns[i].Width = 85;
                        iTreeList.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        iTreeList.Columns[i].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                        iTreeList.Columns[i].AppearanceCell.ForeColor = Color.Blue;
                        iTreeList.Columns[i].OptionsColumn.AllowEdit = false;
                        break;



                    case "CODSEDE":
                        iDispositionColumns[1] = 1;
                        iTreeList.Columns[i].Fixed = DevExpress.XtraTreeList.Columns.FixedStyle.Left;
                        iTreeList.Columns[i].Caption = "Codice ist.(SEDE)";
                        // BestFit sizes this column to its current content instead of a fixed
                        // width.
                        iTreeList.Columns[i].BestFit();
                        iTreeList.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        iTreeList.Columns[i].AppearanceCell.ForeColor = Color.Blue;
                        iTreeList.Columns[i].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                        iTreeList.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    case "NOMESCUOLA":
                        iDispositionColumns[2] = 1;
                        iTreeList.Columns[i].Caption = "Istituto";
                        iTreeList.Columns[i].Width = 150;
                        iTreeList.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        iTreeList.Columns[i].AppearanceCell.ForeColor = Color.Black;
                        iTreeList.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    case "COMUNESCUOLA":
                        iDispositionColumns[3] = 1;
                        iTreeList.Columns[i].Caption = "Comune";
                        iTreeList.Columns[i].Width = 95;
                        iTreeList.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        iTreeList.Columns[i].AppearanceCell.ForeColor = Color.Black;
                        // The only column here whose editability follows PossoModificare; the
                        // others are always read-only.
                        iTreeList.Columns[i].OptionsColumn.AllowEdit = PossoModificare;
                        break;


                    default:
                        // Any field not listed is hidden, so only these four can appear.
                        iTreeList.Columns[i].Visible = false;
                        break;
                }

            }

            // With all four present the flags are [1,1,1,1,0]: Sede gets 0, NomeScuola 1+1=2,
            // ComuneScuola 3. Without CodSede they are [1,0,1,1,0] and NomeScuola gets 1. CodSede
            // gets no explicit index here. Each lookup is null-checked, so an absent field is
            // skipped.
            if (iTreeList.Columns["Sede"] != null) iTreeList.Columns["Sede"].VisibleIndex = iDispositionColumns.Take(0).Sum();
            if (iTreeList.Columns["NomeScuola"] != null) iTreeList.Columns["NomeScuola"].VisibleIndex = iDispositionColumns.Take(2).Sum();
            if (iTreeList.Columns["ComuneScuola"] != null) iTreeList.Columns["ComuneScuola"].VisibleIndex = iDispositionColumns.Take(3).Sum();

        }



        /// <summary>
        /// Lays out a recursive article-category view by the same pattern: five known fields
        /// styled, the rest hidden, order from presence flags.
        /// </summary>
        private static void LayOutCategorieArticoliRicorsive(ref DevExpress.XtraTreeList.TreeList iTreeList,
                                                    string iCodiceConsorzio, string iCodiceModulo,
                                                    bool PossoModificare)
        {
            //Codice,Descrizione,CodContoVendita,CodContAcquisti

            List<int> iDispositionColumns = Enumerable.Repeat(0, 5).ToList<int>();

            for (int i = 0; i < iTreeList.Columns.Count; i++)
            {
                switch (iTreeList.Columns[i].FieldName.ToString().Trim().ToUpper())
                {

                    case "CODICE":
                        iDispositionColumns[0] = 1;
                        iTreeList.Columns[i].Fixed = DevExpress.XtraTreeList.Columns.FixedStyle.Left;
                        iTreeList.Columns[i].Caption = "Codice";
                        iTreeList.Columns[i].Width = 95;
                        iTreeList.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        iTreeList.Columns[i].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                        iTreeList.Columns[i].AppearanceCell.ForeColor = Color.Blue;
                        iTreeList.Columns[i].OptionsColumn.AllowEdit = false;
                        break;



                    case "DESCRIZIONE":
                        iDispositionColumns[1] = 1;
                        iTreeList.Columns[i].Fixed = DevExpress.XtraTreeList.Columns.FixedStyle.Left;
                        iTreeList.Columns[i].Caption = "Descrizione";
                        iTreeList.Columns[i].BestFit();
                        iTreeList.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        iTreeList.Columns[i].AppearanceCell.ForeColor = Color.Blue;
                        iTreeList.Columns[i].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                        iTreeList.Columns[i].OptionsColumn.AllowEdit = false;
                        break;



                    // The three columns from here on follow PossoModificare for editing, while
                    // Codice and Descrizione stay read-only.
                    case "CODCONTOVENDITA":
                        iDispositionColumns[2] = 1;
                        iTreeList.Columns[i].Caption = "Cod. Conto Vendita";
                        iTreeList.Columns[i].Width = 95;
                        iTreeList.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        iTreeList.Columns[i].AppearanceCell.ForeColor = Color.Black;
                        iTreeList.Columns[i].OptionsColumn.AllowEdit = PossoModificare;
                        break;

                    case "CODCONTACQUISTI":
                        iDispositionColumns[3] = 1;
                        iTreeList.Columns[i].Caption = "Cod. Conto Acquisti";
                        iTreeList.Columns[i].Width = 95;
                        iTreeList.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        iTreeList.Columns[i].AppearanceCell.ForeColor = Color.Black;
                        iTreeList.Columns[i].OptionsColumn.AllowEdit = PossoModificare;
                        break;

                    case "PATHCATEGORIE":
                        iDispositionColumns[4] = 1;
                        iTreeList.Columns[i].Caption = "Descrizione Completa";
                        iTreeList.Columns[i].Width = 100;
                        iTreeList.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        iTreeList.Columns[i].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                        iTreeList.Columns[i].AppearanceCell.ForeColor = Color.Black;
                        iTreeList.Columns[i].OptionsColumn.AllowEdit = PossoModificare;
                        break;


                    default:
                        iTreeList.Columns[i].Visible = false;
                        break;
                }

            }

            // These indexer lookups have no null check, so all five fields must be bound columns
            // or the assignment throws. With every field present the flags are [1,1,1,1,1] and the
            // indices come out 0 to 4 in order.
            iTreeList.Columns["Codice"].VisibleIndex = iDispositionColumns.Take(0).Sum();
            iTreeList.Columns["Descrizione"].VisibleIndex = iDispositionColumns.Take(1).Sum();
            iTreeList.Columns["CodContoVendita"].VisibleIndex = iDispositionColumns.Take(2).Sum();
            iTreeList.Columns["CodContAcquisti"].VisibleIndex = iDispositionColumns.Take(3).Sum();
            iTreeList.Columns["PathCategorie"].VisibleIndex = iDispositionColumns.Take(4).Sum();

        }


    }
}
