/*
 * Configures DevExpress grid and tile views for a screen chosen by a Gestione value. Disegna sets
 * the thread culture to Italian, records the grid in static fields and builds two boolean image
 * combos. Inside BeginUpdate/EndUpdate it applies the column layout for the chosen screen, and
 * only SubAgenti has one. A saved XML layout, if its file exists, then overrides that layout.
 * Column editors come from lazily created static repository items, shared by every column and
 * every call. SetColonneVisibili and the PaintMarkerCorner overloads are standalone helpers: one
 * shows or hides columns by field name, the other draws a filled triangular corner marker into a
 * GraphicsCache.
 */
using DevExpress.Utils;
using DevExpress.Utils.Drawing;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Mask;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraGrid.Views.Tile;
using CALRIRIA.UTILITY;
using System;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Threading;
using CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera;

namespace CALRIRIA.GRIGLIA.CHECK.LayOut
{
    public static class Init
    {
        /// <summary>
        /// Default has the same value as LeftTop, so passing Default to PaintMarkerCorner paints
        /// the top-left triangle.
        /// </summary>
        public enum MarkerCornerAlignment
        {
            LeftTop = 0,
            RightTop = 1,
            LeftBottom = 2,
            RightBottom = 3,
            Default = 0
        }

        /// <summary>
        /// Screen chosen by the last Disegna call; it is static, so a later call for another grid
        /// replaces it.
        /// </summary>
        private static Gestione _Interfaccia;

        /// <summary>
        /// Every Disegna or DisegnaTileView call overwrites these references, so they describe only
        /// the most recently set-up grid.
        /// </summary>
        private static GridView RefGridView = null;
        private static TileView RefTileView = null;
        private static GridControl RefGridControl = null;

        /// <summary>
        /// Each editor below is created once, on first access, and the same instance is then
        /// assigned to every column that uses it in every grid, so changing its properties affects
        /// all of them.
        /// </summary>
        private static RepositoryItemMemoEdit _CellWordWrap;
        private static RepositoryItemMemoEdit GetCellinputWordWrap
        {
            get
            {
                if (_CellWordWrap is null) _CellWordWrap = new RepositoryItemMemoEdit();
                return _CellWordWrap;
            }
        }

        private static RepositoryItemCheckEdit _CellCheckBox;
        private static RepositoryItemCheckEdit GetCellinputcheckbox
        {
            get
            {
                if (_CellCheckBox is null) _CellCheckBox = new RepositoryItemCheckEdit();
                return _CellCheckBox;
            }
        }

        private static RepositoryItemRadioGroup _CellRadioBox;
        private static RepositoryItemRadioGroup GetCellinputRadioBox
        {
            get
            {
                if (_CellRadioBox is null) _CellRadioBox = new RepositoryItemRadioGroup();
                return _CellRadioBox;
            }
        }

        private static RepositoryItemTextEdit _CellInputInteger;
        private static RepositoryItemTextEdit GetCellinputInteger
        {
            get
            {
                if (_CellInputInteger is null)
                {
                    _CellInputInteger = new RepositoryItemTextEdit();
                    _CellInputInteger.Mask.MaskType = MaskType.Numeric;
                    // The "d" numeric mask accepts whole numbers only, with no decimal part.
                    _CellInputInteger.Mask.EditMask = "d";
                }
                return _CellInputInteger;
            }
        }

        private static RepositoryItemTextEdit _CellInputdDouble;
        private static RepositoryItemTextEdit GetCellinputDouble
        {
            get
            {
                try
                {
                    if (_CellInputdDouble is null)
                    {
                        _CellInputdDouble = new RepositoryItemTextEdit();
                        _CellInputdDouble.Mask.MaskType = MaskType.Numeric;
                        _CellInputInteger.Mask.EditMask = "d";
                    }
                }
                catch (Exception)
                {
                }
                return _CellInputdDouble;
            }
        }

        private static RepositoryItemDateEdit _CellInputData;
        private static RepositoryItemDateEdit GetCellinputDate
        {
            get
            {
                if (_CellInputData is null)
                {
                    _CellInputData = new RepositoryItemDateEdit();
                    _CellInputData.Mask.MaskType = MaskType.DateTime;
                    // Day-first date plus hours and minutes; seconds are not entered.
                    _CellInputData.Mask.EditMask = "dd/MM/yyyy HH:mm";
                }
                return _CellInputData;
            }
        }

        private static RepositoryItemDateEdit _CellInputDataShort;
        private static RepositoryItemDateEdit GetCellinputDateShort
        {
            get
            {
                if (_CellInputDataShort is null)
                {
                    _CellInputDataShort = new RepositoryItemDateEdit();
                    _CellInputDataShort.Mask.MaskType = MaskType.DateTime;
                    _CellInputDataShort.Mask.EditMask = "dd/MM/yyyy";
                    // The display format matches the mask, so the cell shows the date without a
                    // time even when it is not being edited.
                    _CellInputDataShort.DisplayFormat.FormatString = "dd/MM/yyyy";
                }
                return _CellInputDataShort;
            }
        }

        /// <summary>
        /// Image combo editors that show a bool cell as an image from SvgImagesStati; the Negato
        /// variant pairs the two values with swapped image indexes.
        /// </summary>
        private static RepositoryItemImageComboBox _imageComboBool;
        private static RepositoryItemImageComboBox _imageComboBoolNegato;

        public static void Disegna(ref GridView iViewGriglia, ref GridControl iGriglia, Gestione iInterfaccia, String iCodiceConsorzio, String iCodiceModulo, object[] iFiltriEsterni, DevExpress.Utils.SvgImageCollection SvgImagesStati)
        {
            // Sets the Italian culture for the current thread and as the default for threads
            // created later, so number and date parsing and display in the grid follow Italian
            // conventions.
            CultureInfo ci = CultureInfo.CreateSpecificCulture("it-It");
            Thread.CurrentThread.CurrentUICulture = ci;
            Thread.CurrentThread.CurrentCulture = ci;
            CultureInfo.DefaultThreadCurrentCulture = ci;
            CultureInfo.DefaultThreadCurrentUICulture = ci;

            RefGridControl = iGriglia;
            RefGridView = iViewGriglia;

            // Master-detail display is turned off, so the view shows only its own rows and no
            // expandable detail.
            iViewGriglia.OptionsDetail.EnableMasterViewMode = false;

            _imageComboBool = iGriglia.RepositoryItems.Add("ImageComboBoxEdit") as RepositoryItemImageComboBox;
            _imageComboBoolNegato = iGriglia.RepositoryItems.Add("ImageComboBoxEdit") as RepositoryItemImageComboBox;
            iViewGriglia.Appearance.Row.BackColor = Color.White;
            iViewGriglia.Appearance.Row.BackColor2 = Color.White;
            // The Empty appearance styles the area of the view that has no rows; its text is drawn
            // red and centred both ways.
            iViewGriglia.Appearance.Empty.ForeColor = Color.Red;
            iViewGriglia.Appearance.Empty.TextOptions.HAlignment = HorzAlignment.Center;
            iViewGriglia.Appearance.Empty.TextOptions.VAlignment = VertAlignment.Center;
            iViewGriglia.RowHeight = 40;
            iViewGriglia.IndicatorWidth = 20;

            _imageComboBool = iGriglia.RepositoryItems.Add("ImageComboBoxEdit") as RepositoryItemImageComboBox;
            _imageComboBoolNegato = iGriglia.RepositoryItems.Add("ImageComboBoxEdit") as RepositoryItemImageComboBox;
            _imageComboBool.SmallImages = SvgImagesStati;
            _imageComboBoolNegato.SmallImages = SvgImagesStati;
            // Item values are bools. In the Negato combo true shows image 12 and false shows image
            // 6; _imageComboBool uses the opposite pairing, so the same value is drawn with
            // opposite images.
            _imageComboBoolNegato.Items.Add(new ImageComboBoxItem(true, 12));
            _imageComboBoolNegato.Items.Add(new ImageComboBoxItem(false, 6));
            _imageComboBool.Items.Add(new ImageComboBoxItem(false, 12));
            _imageComboBool.Items.Add(new ImageComboBoxItem(true, 6));
            _imageComboBool.GlyphAlignment = HorzAlignment.Center;
            _imageComboBoolNegato.GlyphAlignment = HorzAlignment.Center;

            _Interfaccia = iInterfaccia;
            // BeginUpdate suspends repaints until EndUpdate, so the many column changes made by
            // the layout method appear in a single refresh.
            iGriglia.BeginUpdate();
            iViewGriglia.OptionsBehavior.Editable = true;
            // Only SubAgenti has a code layout; every other value leaves the columns unchanged.
            switch (_Interfaccia)
            {
                case Gestione.SubAgenti:
                    {
                        LayOutSubAgenti(ref iViewGriglia);
                        break;
                    }

                default:
                    {
                        break;
                    }
            }

            iGriglia.EndUpdate();

            // This runs after EndUpdate and the code layout, so a saved XML layout for this screen
            // overrides the column order, widths and visibility set above when its file exists.
            // With no file, the code layout stands.
            String NomeFile = Utility.GetNomeFileLayoutGriglia(_Interfaccia.ToString());
            if (File.Exists(NomeFile)) iViewGriglia.RestoreLayoutFromXml(NomeFile);
        }

        /// <summary>
        /// Sets the tile view up as a kanban board with one group whose GroupValue is "DETTAGLIO"
        /// and a visible footer button. The switch has no per-screen cases, so every Gestione value
        /// gets the same setup.
        /// </summary>
        public static void DisegnaTileView(ref TileView iTileView, ref GridControl iGriglia, Gestione iInterfaccia, String iCodiceModulo, object[] iFiltriEsterni)
        {
            RefGridControl = iGriglia;
            RefTileView = iTileView;

            iTileView.OptionsKanban.ShowGroupBackground = DevExpress.Utils.DefaultBoolean.True;
            iTileView.OptionsKanban.Groups.Add(new KanbanGroup() { GroupValue = "DETTAGLIO" });
            iTileView.OptionsKanban.GroupFooterButton.Visible = DevExpress.Utils.DefaultBoolean.True;
            iTileView.OptionsKanban.GroupFooterButton.Text = "Add a new card";

            switch (iInterfaccia)
            {
                default:
                    {
                        break;
                    }
            }
        }

        /// <summary>
        /// Shows or hides columns by field name, ignoring case and surrounding spaces on both
        /// sides. Only the first matching column for each name is changed, and names with no match
        /// are skipped. For example, " codiceanagrafica" matches the field "CodiceAnagrafica".
        /// </summary>
        public static void SetColonneVisibili(ref GridView GrViewVisualizza, bool Visibile, params string[] ListNomiColonne)
        {
            for (int i = 0; i <= ListNomiColonne.Length - 1; i++)
            {
                string Colonna = ListNomiColonne[i].ToUpper();
                for (int j = 0; j <= GrViewVisualizza.Columns.Count - 1; j++)
                {
                    if ((GrViewVisualizza.Columns[j].FieldName.ToString().Trim().ToUpper()) == Colonna.Trim())
                    {
                        GrViewVisualizza.Columns[j].Visible = Visibile;
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Uses size 0, which the full overload turns into the full usable width, and a 1-pixel
        /// border.
        /// </summary>
        public static void PaintMarkerCorner(Rectangle markerRect, Color cornerBorderColor, Color cornerBackColor, MarkerCornerAlignment alignment, GraphicsCache cache)
        {
            PaintMarkerCorner(markerRect, cornerBorderColor, cornerBackColor, alignment, 0, 1, cache);
        }
        /// <summary>
        /// Same as the overload above, but with a caller-chosen triangle size and a 1-pixel border.
        /// </summary>
        public static void PaintMarkerCorner(Rectangle markerRect, Color cornerBorderColor, Color cornerBackColor, MarkerCornerAlignment alignment, int size, GraphicsCache cache)
        {
            PaintMarkerCorner(markerRect, cornerBorderColor, cornerBackColor, alignment, size, 1, cache);
        }
        public static void PaintMarkerCorner(Rectangle markerRect, Color cornerBorderColor, Color cornerBackColor, MarkerCornerAlignment alignment, int size, int borderWidth, GraphicsCache cache)
        {
            Point[] points = null;
            // Width and height are reduced by borderWidth; for example, a 10x10 marker with
            // borderWidth 1 gives 9x9 bounds.
            Rectangle bounds = new Rectangle(markerRect.Left, markerRect.Top,
                markerRect.Width - borderWidth, markerRect.Height - borderWidth);
            // A size that is zero, negative or larger than the bounds width becomes the full
            // width; with 9-wide bounds, a size of 0 or 20 both become 9.
            if (size <= 0 || size > bounds.Width)
                size = bounds.Width;
            if (alignment == MarkerCornerAlignment.LeftTop)
            {
                // Each case builds a right-angled triangle whose right angle sits at the chosen
                // corner and whose legs are size long; for example, LeftTop at (0,0) with size 9
                // uses (0,0), (9,0) and (0,9).
                points = new Point[] {
                    new Point(bounds.Left, bounds.Top), new Point(bounds.Left + size, bounds.Top),
                    new Point(bounds.Left, bounds.Top + size) };
            }
            else if (alignment == MarkerCornerAlignment.RightTop)
            {
                points = new Point[] {
                    new Point(bounds.Right - size, bounds.Top), new Point(bounds.Right, bounds.Top),
                    new Point(bounds.Right, bounds.Top + size) };
            }
            else if (alignment == MarkerCornerAlignment.LeftBottom)
            {
                points = new Point[] {
                    new Point(bounds.Left, bounds.Bottom - size), new Point(bounds.Left, bounds.Bottom),
                    new Point(bounds.Left + size, bounds.Bottom) };
            }
            else if (alignment == MarkerCornerAlignment.RightBottom)
            {
                points = new Point[] {
                    new Point(bounds.Right, bounds.Bottom - size), new Point(bounds.Right, bounds.Bottom),
                    new Point(bounds.Right - size, bounds.Bottom) };
            }
            // points stays null only for an enum value outside the four corners, and then nothing
            // is drawn.
            if (points != null)
            {
                // The fill is drawn before the outline, so the border is not covered by the fill.
                cache.Paint.FillPolygon(cache.Graphics, cache.GetSolidBrush(cornerBackColor), points);
                cache.Paint.DrawPolygon(cache.Graphics, cache.GetPen(cornerBorderColor, borderWidth), points);
            }
        }

        /// <summary>
        /// Places, captions and styles the six contact columns of the SubAgenti screen as read-only
        /// navy text with word-wrapping editors, and hides every column whose field name is not one
        /// of them.
        /// </summary>
        private static void LayOutSubAgenti(ref GridView GrViewVisualizza)
        {
            // Twelve ones, so Layout.Take(n).Sum() below equals n; for example, Take(3) sums three
            // ones to 3, giving consecutive visible indexes 0 to 11.
            var Layout = Enumerable.Repeat(1, 12).ToList();

            for (int i = 0; i <= GrViewVisualizza.Columns.Count - 1; i++)
            {
                // Field names are compared after trimming and upper-casing, so the match ignores
                // case and stray spaces.
                switch (GrViewVisualizza.Columns[i].FieldName.ToString().Trim().ToUpper())
                {
                    case "CODICEANAGRAFICA":
                        GrViewVisualizza.Columns[i].VisibleIndex = 0;
                        GrViewVisualizza.Columns[i].Caption = "Codice";
                        GrViewVisualizza.Columns[i].Width = 100;
                        // The memo editor lets long values wrap within the row height set in
                        // Disegna.
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        // FontStyleDelta adds bold to the cell font, and only the first two
                        // columns get it.
                        GrViewVisualizza.Columns[i].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                        // AllowEdit false keeps these cells read-only even though Disegna makes
                        // the view editable.
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;
                    case "DENOMINAZIONE":
                        GrViewVisualizza.Columns[i].VisibleIndex = 1;
                        GrViewVisualizza.Columns[i].Caption = "Denominazione";
                        GrViewVisualizza.Columns[i].Width = 180;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.FontStyleDelta = FontStyle.Bold;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;
                    case "PIVA":
                        GrViewVisualizza.Columns[i].VisibleIndex = 2;
                        GrViewVisualizza.Columns[i].Caption = "P. iva";
                        GrViewVisualizza.Columns[i].Width = 100;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;
                    case "CODICEFISCALE":
                        GrViewVisualizza.Columns[i].VisibleIndex = 3;
                        GrViewVisualizza.Columns[i].Caption = "Cod. Fis.";
                        GrViewVisualizza.Columns[i].Width = 100;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;
                    case "EMAIL":
                        GrViewVisualizza.Columns[i].VisibleIndex = 4;
                        GrViewVisualizza.Columns[i].Caption = "Email";
                        GrViewVisualizza.Columns[i].Width = 150;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;
                    case "TELEFONO":
                        GrViewVisualizza.Columns[i].VisibleIndex = 5;
                        GrViewVisualizza.Columns[i].Caption = "Telefono";
                        GrViewVisualizza.Columns[i].Width = 110;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;
                    // Any other column is hidden here, including the named columns handled after
                    // the loop, until those receive a VisibleIndex below.
                    default:
                        GrViewVisualizza.Columns[i].Visible = false;
                        break;
                }
            }

            // Each block runs only when the view has a column with that field name. These blocks
            // run after the loop, so their indexes 0 to 11 can reorder the six columns placed
            // above.
            if (GrViewVisualizza.Columns["CodiceArticolo"] != null)
            {
                GrViewVisualizza.Columns["CodiceArticolo"].VisibleIndex = Layout.Take(0).Sum();
                // FixedStyle.Left pins this and the next five columns to the left edge, so they
                // stay in view while scrolling horizontally.
                GrViewVisualizza.Columns["CodiceArticolo"].Fixed = FixedStyle.Left;
            }

            if (GrViewVisualizza.Columns["DescrizioneArticolo"] != null)
            {
                GrViewVisualizza.Columns["DescrizioneArticolo"].VisibleIndex = Layout.Take(1).Sum();
                GrViewVisualizza.Columns["DescrizioneArticolo"].Fixed = FixedStyle.Left;
            }

            if (GrViewVisualizza.Columns["ConsorzioDA"] != null)
            {
                GrViewVisualizza.Columns["ConsorzioDA"].VisibleIndex = Layout.Take(2).Sum();
                GrViewVisualizza.Columns["ConsorzioDA"].Fixed = FixedStyle.Left;
            }

            if (GrViewVisualizza.Columns["QtaDA"] != null)
            {
                GrViewVisualizza.Columns["QtaDA"].VisibleIndex = Layout.Take(3).Sum();
                GrViewVisualizza.Columns["QtaDA"].Fixed = FixedStyle.Left;
            }

            if (GrViewVisualizza.Columns["ConsorzioA"] != null)
            {
                GrViewVisualizza.Columns["ConsorzioA"].VisibleIndex = Layout.Take(4).Sum();
                GrViewVisualizza.Columns["ConsorzioA"].Fixed = FixedStyle.Left;
            }

            if (GrViewVisualizza.Columns["QtaA"] != null)
            {
                GrViewVisualizza.Columns["QtaA"].VisibleIndex = Layout.Take(5).Sum();
                GrViewVisualizza.Columns["QtaA"].Fixed = FixedStyle.Left;
            }

            // From here on, columns get positions but are not pinned, so they scroll normally.
            if (GrViewVisualizza.Columns["Qtaimputata"] != null)
                GrViewVisualizza.Columns["Qtaimputata"].VisibleIndex = Layout.Take(6).Sum();
            if (GrViewVisualizza.Columns["imponibileUnitVend"] != null)
                GrViewVisualizza.Columns["imponibileUnitVend"].VisibleIndex = Layout.Take(7).Sum();
            if (GrViewVisualizza.Columns["ImponibileTotVend"] != null)
                GrViewVisualizza.Columns["ImponibileTotVend"].VisibleIndex = Layout.Take(8).Sum();
            if (GrViewVisualizza.Columns["imponibileUnitAcq"] != null)
                GrViewVisualizza.Columns["imponibileUnitAcq"].VisibleIndex = Layout.Take(9).Sum();
            if (GrViewVisualizza.Columns["ImponibileTotAcq"] != null)
                GrViewVisualizza.Columns["ImponibileTotAcq"].VisibleIndex = Layout.Take(10).Sum();
            if (GrViewVisualizza.Columns["ImponibileTotGuad"] != null)
                GrViewVisualizza.Columns["ImponibileTotGuad"].VisibleIndex = Layout.Take(11).Sum();
        }
    }
}
