/*
 * Sets up DevExpress grid views for a range of screens, chosen by a Gestione value. Disegna sets
 * the Italian culture on the current thread and as the default for new threads. It stores the grid
 * and view in shared static references and builds image combo editors for true/false cells. It
 * then runs one layout routine inside BeginUpdate/EndUpdate, and afterwards restores a saved XML
 * layout if the file for that screen exists. Layout routines rename, size, style, order and hide
 * columns, using editors that the getters create lazily and cache in static fields. The remaining
 * helpers set column visibility by field name and paint a triangular corner marker.
 */
using System;
using System.Drawing;
using System.Linq;
using DevExpress.XtraEditors;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Views.Grid;
using CALRIRIA.DATABASE;
using CALRIRIA.COSTANTI.Interfacce;
using CALRIRIA.GRIGLIA;
using DevExpress.XtraEditors.DXErrorProvider;
using System.Windows.Forms;
using DevExpress.XtraEditors.Repository;
using CALRIRIA.STRUTTURE;
using CALRIRIA.CARICAMENTODATI;
using DevExpress.XtraGrid.Views.Tile;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Layout;
using System.Data.Common;
using D = DevExpress.XtraPrinting;
using CALRIRIA.CARICAMENTODATI.CLASSI;
using DevExpress.XtraEditors.Controls;
using DevExpress.Utils;

namespace CALRIRIA.GRIGLIA.LayOut
{
    public static partial class Init
    {
        /// <summary>
        /// Holds the screen kind from the most recent Disegna call. The switch reads it to pick a
        /// layout routine, and its enum name builds the saved-layout file name.
        /// </summary>
        private static COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione _Interfaccia;

        #region Dichiarazione Controlli
        /// <summary>
        /// These editors are static and created on first use, so every column in every grid that is
        /// given one shares the same instance. A change to an editor's settings affects all of
        /// those columns. Unlike the image combos, this file does not add them to a grid's
        /// RepositoryItems.
        /// </summary>
        static RepositoryItemMemoEdit _CellWordWrap;
        static RepositoryItemTextEdit _CellInputInteger;
        static RepositoryItemTextEdit _CellInputdDouble;
        static RepositoryItemComboBox _CellInputExtra1;
        static RepositoryItemComboBox _CellInputExtra2;
        static RepositoryItemComboBox _CellInputExtra3;
        static RepositoryItemComboBox _CellInputExtra4;
        static RepositoryItemComboBox _CellInputExtra5;
        static RepositoryItemComboBox _CellInputExtra6;
        static RepositoryItemComboBox _CellInputExtra7;
        static RepositoryItemComboBox _CellInputExtra8;
        static RepositoryItemComboBox _CellInputExtra9;
        static RepositoryItemComboBox _CellInputExtra10;
        static RepositoryItemDateEdit _CellInputData;
        static RepositoryItemDateEdit _CellInputDataShort;

        /// <summary>
        /// These three are recreated on each Disegna call and belong to the RepositoryItems of the
        /// grid passed to that call.
        /// </summary>
        static RepositoryItemImageComboBox _imageComboBool;
        static RepositoryItemImageComboBox _imageComboInserzione;
        static RepositoryItemImageComboBox _imageComboBoolNegato;
        #endregion

        #region Controlli Editing
        /// <summary>
        /// Creates a plain memo editor on first read and caches it; layout routines assign it to
        /// text columns so long values wrap across lines.
        /// </summary>
        private static RepositoryItemMemoEdit GetCellinputWordWrap
        {
            get
            {
                if (_CellWordWrap == null)
                {
                    _CellWordWrap = new RepositoryItemMemoEdit();
                }
                return _CellWordWrap;
            }
        }
        /// <summary>
        /// Creates the editor once with a numeric mask; the "d" mask accepts whole numbers only.
        /// </summary>
        private static RepositoryItemTextEdit GetCellinputInteger
        {
            get
            {
                if (_CellInputInteger == null)
                {
                    _CellInputInteger = new RepositoryItemTextEdit();
                    _CellInputInteger.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric;
                    _CellInputInteger.Mask.EditMask = "d";
                }
                return _CellInputInteger;
            }
        }
        /// <summary>
        /// Creates a numeric-masked text editor on first read. Any exception during creation is
        /// caught and ignored, and the getter then returns the field as it stands.
        /// </summary>
        private static RepositoryItemTextEdit GetCellinputDouble
        {
            get
            {
                try
                {

                    if (_CellInputdDouble == null)
                    {
                        _CellInputdDouble = new RepositoryItemTextEdit();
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
        /// <summary>
        /// Each of the ten Extra getters creates an empty combo box on first read and returns the
        /// same instance afterwards; none of them adds items, so a caller must fill Items before
        /// the list shows choices.
        /// </summary>
        private static RepositoryItemComboBox GetCellInputExtra1
        {
            get
            {
                if (_CellInputExtra1 == null)
                {
                    _CellInputExtra1 = new RepositoryItemComboBox();
                }
                return _CellInputExtra1;
            }
        }
        private static RepositoryItemComboBox GetCellInputExtra2
        {
            get
            {
                if (_CellInputExtra2 == null)
                {
                    _CellInputExtra2 = new RepositoryItemComboBox();
                }
                return _CellInputExtra2;
            }
        }
        private static RepositoryItemComboBox GetCellInputExtra3
        {
            get
            {
                if (_CellInputExtra3 == null)
                {
                    _CellInputExtra3 = new RepositoryItemComboBox();
                }
                return _CellInputExtra3;
            }
        }
        private static RepositoryItemComboBox GetCellInputExtra4
        {
            get
            {
                if (_CellInputExtra4 == null)
                {
                    _CellInputExtra4 = new RepositoryItemComboBox();
                }
                return _CellInputExtra4;
            }
        }
        private static RepositoryItemComboBox GetCellInputExtra5
        {
            get
            {
                if (_CellInputExtra5 == null)
                {
                    _CellInputExtra5 = new RepositoryItemComboBox();
                }
                return _CellInputExtra5;
            }
        }
        private static RepositoryItemComboBox GetCellInputExtra6
        {
            get
            {
                if (_CellInputExtra6 == null)
                {
                    _CellInputExtra6 = new RepositoryItemComboBox();
                }
                return _CellInputExtra6;
            }
        }
        private static RepositoryItemComboBox GetCellInputExtra7
        {
            get
            {
                if (_CellInputExtra7 == null)
                {
                    _CellInputExtra7 = new RepositoryItemComboBox();
                }
                return _CellInputExtra7;
            }
        }
        private static RepositoryItemComboBox GetCellInputExtra8
        {
            get
            {
                if (_CellInputExtra8 == null)
                {
                    _CellInputExtra8 = new RepositoryItemComboBox();
                }
                return _CellInputExtra8;
            }
        }
        private static RepositoryItemComboBox GetCellInputExtra9
        {
            get
            {
                if (_CellInputExtra9 == null)
                {
                    _CellInputExtra9 = new RepositoryItemComboBox();
                }
                return _CellInputExtra9;
            }
        }
        private static RepositoryItemComboBox GetCellInputExtra10
        {
            get
            {
                if (_CellInputExtra10 == null)
                {
                    _CellInputExtra10 = new RepositoryItemComboBox();
                }
                return _CellInputExtra10;
            }
        }
        /// <summary>
        /// Date editor whose mask takes day/month/four-digit year followed by 24-hour hours and
        /// minutes.
        /// </summary>
        private static RepositoryItemDateEdit GetCellinputDate
        {
            get
            {
                if (_CellInputData == null)
                {
                    _CellInputData = new DevExpress.XtraEditors.Repository.RepositoryItemDateEdit();
                    _CellInputData.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTime;
                    _CellInputData.Mask.EditMask = "dd/MM/yyyy HH:mm";
                }
                return _CellInputData;
            }
        }
        /// <summary>
        /// Date-only editor; the display format matches the edit mask, so a cell shows the same
        /// day/month/year pattern with no time, whether or not it is being edited.
        /// </summary>
        private static RepositoryItemDateEdit GetCellinputDateShort
        {
            get
            {

                if (_CellInputDataShort == null)
                {
                    _CellInputDataShort = new DevExpress.XtraEditors.Repository.RepositoryItemDateEdit();
                    _CellInputDataShort.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTime;
                    _CellInputDataShort.Mask.EditMask = "dd/MM/yyyy";
                    _CellInputDataShort.DisplayFormat.FormatString = "dd/MM/yyyy";
                }
                return _CellInputDataShort;
            }
        }
        #endregion

        /// <summary>
        /// Entry point for a standard grid. The order matters: culture is set first, then editors,
        /// view appearance, the per-screen columns inside an update block, and last the saved
        /// layout, so a saved XML file overrides what the code set.
        /// </summary>
        public static void Disegna(ref GridView iViewGriglia, ref GridControl iGriglia, COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione iInterfaccia, string iCodiceConsorzio, string iCodiceModulo, object[] iFiltriEsterni, DevExpress.Utils.SvgImageCollection SvgImagesStati)
        {
            // Setting the default cultures as well means threads started later also format with
            // it-IT. Column formats such as "c2" therefore show comma decimals and the euro
            // symbol, for example 12.5 as "12,50 €".
            System.Globalization.CultureInfo lCultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("it-It");
            System.Threading.Thread.CurrentThread.CurrentUICulture = lCultureInfo;
            System.Threading.Thread.CurrentThread.CurrentCulture = lCultureInfo;
            System.Globalization.CultureInfo.DefaultThreadCurrentCulture = lCultureInfo;
            System.Globalization.CultureInfo.DefaultThreadCurrentUICulture = lCultureInfo;

            RefGridControl = iGriglia;
            RefGridView = iViewGriglia;
            // Turns off master-detail expansion, so rows show no child views even if the data
            // source has relations.
            iViewGriglia.OptionsDetail.EnableMasterViewMode = false;

            // Adding through the grid's RepositoryItems registers each editor with this grid
            // control; the cast gives the typed item back.
            _imageComboBool = iGriglia.RepositoryItems.Add("ImageComboBoxEdit") as RepositoryItemImageComboBox;
            _imageComboBoolNegato = iGriglia.RepositoryItems.Add("ImageComboBoxEdit") as RepositoryItemImageComboBox;
            _imageComboInserzione = iGriglia.RepositoryItems.Add("ImageComboBoxEdit") as RepositoryItemImageComboBox;

            // BackColor2 equals BackColor, so rows paint as plain white with no gradient.
            iViewGriglia.Appearance.Row.BackColor = Color.White;
            iViewGriglia.Appearance.Row.BackColor2 = Color.White;

            // Styles the view's empty area: text painted there is red and centred both ways.
            iViewGriglia.Appearance.Empty.ForeColor = Color.Red;
            iViewGriglia.Appearance.Empty.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            iViewGriglia.Appearance.Empty.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center;
            // Fixed row height of 20 pixels and a narrow 10-pixel row indicator column.
            iViewGriglia.RowHeight = 20;
            iViewGriglia.IndicatorWidth = 10;

            _imageComboBool = iGriglia.RepositoryItems.Add("ImageComboBoxEdit") as RepositoryItemImageComboBox;
            _imageComboBoolNegato = iGriglia.RepositoryItems.Add("ImageComboBoxEdit") as RepositoryItemImageComboBox;

            // Item image indexes below point into this SVG collection, so the same index shows the
            // same icon in all three editors.
            _imageComboBool.SmallImages = SvgImagesStati;
            _imageComboBoolNegato.SmallImages = SvgImagesStati;
            _imageComboInserzione.SmallImages = SvgImagesStati;


            // The negated editor pairs true with image 12 and false with image 6. The plain and
            // insertion editors use the opposite pairing, so one icon pair can show a flag or its
            // inverse.
            _imageComboBoolNegato.Items.Add(new DevExpress.XtraEditors.Controls.ImageComboBoxItem(true, 12));
            _imageComboBoolNegato.Items.Add(new DevExpress.XtraEditors.Controls.ImageComboBoxItem(false, 6));
            _imageComboBool.Items.Add(new DevExpress.XtraEditors.Controls.ImageComboBoxItem(false, 12));
            _imageComboBool.Items.Add(new DevExpress.XtraEditors.Controls.ImageComboBoxItem(true, 6));
            _imageComboInserzione.Items.Add(new DevExpress.XtraEditors.Controls.ImageComboBoxItem(false, 12));
            _imageComboInserzione.Items.Add(new DevExpress.XtraEditors.Controls.ImageComboBoxItem(true, 6));

            // Centres the glyph in the cell instead of drawing it at the left edge.
            _imageComboBool.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center;
            _imageComboBoolNegato.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center;
            _imageComboInserzione.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center;

            _Interfaccia = iInterfaccia;

            // Suspends redraw and layout while columns change. Every branch must return normally
            // so that the EndUpdate below runs and painting resumes.
            iGriglia.BeginUpdate();


            // Each case sets Editable and calls its layout routine; IPrenotazioni is the only case
            // that makes the view editable. A value not listed leaves the columns and the Editable
            // setting as they were.
            switch (_Interfaccia)
            {
                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.IAdozioniLibri:
                    {
                        iViewGriglia.OptionsBehavior.Editable = false;
                        LayOutAdozioniLibri(iViewGriglia);
                        break;
                    }
                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.IArchivioLibri:
                    {
                        iViewGriglia.OptionsBehavior.Editable = false;
                        LayOutArchivioLibri(iViewGriglia);
                        break;
                    }

                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.IAgenzieAlnerel:
                    {
                        iViewGriglia.OptionsBehavior.Editable = false;
                        LayOutAgenzieAlnerel(ref iViewGriglia);
                        break;
                    }

                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.IArchivioEditori:
                    {
                        iViewGriglia.OptionsBehavior.Editable = false;
                        LayOutArchivioEditori(ref iViewGriglia);
                        break;
                    }
                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.IArchivioSoci:
                    {
                        iViewGriglia.OptionsBehavior.Editable = false;
                        LayOutArchivioSoci(ref iViewGriglia);
                        break;
                    }
                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.IDocenti:
                    {
                        iViewGriglia.OptionsBehavior.Editable = false;
                        LayOutDocenti(ref iViewGriglia);
                        break;
                    }
                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.IDocenti_Note:
                    {
                        iViewGriglia.OptionsBehavior.Editable = false;
                        LayOutDocentiNote(ref iViewGriglia);
                        break;
                    }

                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.ISubAgenti:
                    {
                        iViewGriglia.OptionsBehavior.Editable = false;
                        LayOutSubAgenti(ref iViewGriglia);
                        break;
                    }
                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.ISubAgenti_Zonario:
                    {
                        iViewGriglia.OptionsBehavior.Editable = false;
                        LayOutSubAgenti_Zonario(ref iViewGriglia);
                        break;
                    }
                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.ISubAgenti_Zonario_DaAssegnare:
                    {
                        iViewGriglia.OptionsBehavior.Editable = false;
                        LayOutSubAgenti_Zonario_DaAssegnare(ref iViewGriglia);
                        break;
                    }
                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.IStampeMAMM:
                    {
                        iViewGriglia.OptionsBehavior.Editable = false;
                        LayOutStampeMAMM(iViewGriglia);
                        break;
                    }

                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.IPrenotazioni_Testa:
                    {
                        iViewGriglia.OptionsBehavior.Editable = false;
                        LayOutPrenotazioniTesta(ref iViewGriglia);
                        break;
                    }
                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.IPrenotazioni_Righe_From_Testa:
                    {
                        iViewGriglia.OptionsBehavior.Editable = false;
                        LayOutPrenotazioniRighe(ref iViewGriglia);
                        break;
                    }
                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.IPrenotazioni:
                    {
                        // Only this screen allows editing at view level; per-column AllowEdit set
                        // inside the layout routine can still lock single columns.
                        iViewGriglia.OptionsBehavior.Editable = true;
                        LayOutPrenotazioni(ref iViewGriglia);

                        break;
                    }


                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.IOrdini_Distrib:
                    {
                        iViewGriglia.OptionsBehavior.Editable = false;
                        LayOutOrdini_Distrib(ref iViewGriglia);

                        break;
                    }
                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.IOrdini_Distrib_Righe:
                    {
                        iViewGriglia.OptionsBehavior.Editable = false;
                        LayOutOrdini_Distrib_Righe(ref iViewGriglia);
                        break;
                    }
                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.ISediScolastiche_Ricerca:
                    {
                        iViewGriglia.OptionsBehavior.Editable = false;
                        LayOutSediScolasticheRicerca(ref iViewGriglia);
                        break;
                    }
            }
            // Ends the update block, then Refresh repaints with the new columns.
            iGriglia.EndUpdate();
            iGriglia.Refresh();
            // The file name comes from the enum member name. If the file exists,
            // RestoreLayoutFromXml replaces the widths, order and visibility set above, so the
            // coded layout shows only when no saved file is present.
            string lFileDaAprire = Utility.GetNomeFileLayoutGriglia(_Interfaccia.ToString());

            if (System.IO.File.Exists(lFileDaAprire))
                iViewGriglia.RestoreLayoutFromXml(lFileDaAprire);
        }

        /// <summary>
        /// Stores the grid and tile view in the shared references and sets up a Kanban board. It
        /// does not change _Interfaccia, so the screen recorded by the last Disegna call stays in
        /// place.
        /// </summary>
        public static void DisegnaTileView(ref TileView iTileView, ref GridControl iGriglia, COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione iInterfaccia, string iCodiceModulo, object[] iFiltriEsterni)
        {
            RefGridControl = iGriglia;
            RefTileView = iTileView;

            // Cards whose group value is "DETTAGLIO" go into this group. Each call adds another
            // group object, so calling twice adds a second group with the same value.
            iTileView.OptionsKanban.ShowGroupBackground = DevExpress.Utils.DefaultBoolean.True;
            iTileView.OptionsKanban.Groups.Add(new KanbanGroup { GroupValue = "DETTAGLIO" });
            iTileView.OptionsKanban.GroupFooterButton.Visible = DevExpress.Utils.DefaultBoolean.True;
            iTileView.OptionsKanban.GroupFooterButton.Text = "Add a new card";


        }

        #region Layout Griglie
        #region Gestione => Archivi =>


        /// <summary>
        /// Lays out the book archive. Six known field names get a caption, width, editor and
        /// colour; every other column is hidden. ListColonneOrder marks with 1 each known column
        /// that is present. A column's VisibleIndex is the count of present known columns before
        /// it. For example, with AUTORE missing, EDITORE gets 1+1+0 = 2.
        /// </summary>
        private static void LayOutArchivioLibri(GridView GrViewVisualizza)
        {
            // Twelve zero slots; the shown code sets only the first six, one per known column, and
            // reads at most the first four.
            var ListColonneOrder = Enumerable.Repeat(0, 12).ToList();
            for (int i = 0; i < GrViewVisualizza.Columns.Count; i++)
            {
                // Trimmed, upper-cased matching makes a field named "CodISBN" or " codisbn " fall
                // into the "CODISBN" case.
                switch (GrViewVisualizza.Columns[i].FieldName.ToString().Trim().ToUpper())
                {
                    case "CODISBN":
                        ListColonneOrder[0] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Isbn";
                        GrViewVisualizza.Columns[i].Width = 100;
                        // Shares the cached memo editor, so an ISBN longer than the 100-pixel
                        // width wraps instead of being cut off.
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;


                        // FontStyleDelta adds bold on top of the inherited font rather than
                        // replacing the font.
                        GrViewVisualizza.Columns[i].AppearanceCell.FontStyleDelta = System.Drawing.FontStyle.Bold;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        // Locks the column on its own as well, so it stays read-only even if the
                        // view is later made editable.
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;
                    case "DEPAR":
                        ListColonneOrder[1] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Titolo";
                        GrViewVisualizza.Columns[i].Width = 180;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;
                        GrViewVisualizza.Columns[i].AppearanceCell.FontStyleDelta = System.Drawing.FontStyle.Bold;
                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;
                    case "AUTORE":
                        ListColonneOrder[2] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Autore";
                        GrViewVisualizza.Columns[i].Width = 130;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;

                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;
                    case "EDITORE":
                        ListColonneOrder[3] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Editore";
                        GrViewVisualizza.Columns[i].Width = 130;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;

                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;
                    // No editor is assigned here. Display uses a numeric "c2" format: currency
                    // with two decimals in the thread culture that Disegna set.
                    case "EURO":
                        ListColonneOrder[4] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Euro";
                        GrViewVisualizza.Columns[i].Width = 95;
                        GrViewVisualizza.Columns[i].DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
                        GrViewVisualizza.Columns[i].DisplayFormat.FormatString = "c2";

                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    // NOVITA gets no VisibleIndex below, so it keeps whatever visible position it
                    // already had.
                    case "NOVITA":
                        ListColonneOrder[5] = 1;
                        GrViewVisualizza.Columns[i].Caption = "Novita";
                        GrViewVisualizza.Columns[i].Width = 80;
                        GrViewVisualizza.Columns[i].ColumnEdit = GetCellinputWordWrap;

                        GrViewVisualizza.Columns[i].AppearanceCell.ForeColor = System.Drawing.Color.Navy;
                        GrViewVisualizza.Columns[i].OptionsColumn.AllowEdit = false;
                        break;

                    // Any field not listed above is hidden but stays in the Columns collection,
                    // and its data is still bound.
                    default:
                        GrViewVisualizza.Columns[i].Visible = false;
                        break;
                }

            }

            // Take(list, 0) is empty and sums to 0, so ISBN always goes first.
            if (GrViewVisualizza.Columns["CodISBN"] != null) GrViewVisualizza.Columns["CodISBN"].VisibleIndex = Enumerable.Take(ListColonneOrder, 0).Sum();
            // Pinning ISBN and title to the left keeps them in view during horizontal scrolling.
            if (GrViewVisualizza.Columns["CodISBN"] != null) GrViewVisualizza.Columns["CodISBN"].Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left;

            // Take(list, 1) sums only the ISBN flag, so the title goes to index 1 when ISBN is
            // present and 0 when it is not.
            if (GrViewVisualizza.Columns["DEPAR"] != null) GrViewVisualizza.Columns["DEPAR"].VisibleIndex = Enumerable.Take(ListColonneOrder, 1).Sum();
            if (GrViewVisualizza.Columns["DEPAR"] != null) GrViewVisualizza.Columns["DEPAR"].Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left;

            // Take 2 counts ISBN and title, and Take 3 adds author, so author and publisher close
            // up any gap left by a missing column before them.
            if (GrViewVisualizza.Columns["AUTORE"] != null) GrViewVisualizza.Columns["AUTORE"].VisibleIndex = Enumerable.Take(ListColonneOrder, 2).Sum();
            if (GrViewVisualizza.Columns["EDITORE"] != null) GrViewVisualizza.Columns["EDITORE"].VisibleIndex = Enumerable.Take(ListColonneOrder, 3).Sum();
            // Take 4 counts ISBN, title, author and publisher, giving index 4 when all four are
            // present.
            if (GrViewVisualizza.Columns["euro"] != null) GrViewVisualizza.Columns["euro"].VisibleIndex = Enumerable.Take(ListColonneOrder, 4).Sum();
        }


        #endregion

        #endregion

        #region Funzioni Comuni
        /// <summary>
        /// For each name given, finds the first column whose trimmed field name matches, ignoring
        /// case, and sets its Visible flag. Names with no matching column are skipped silently, and
        /// an empty name list changes nothing.
        /// </summary>
        public static void SetColonneVisibili(ref GridView GrViewVisualizza, bool Visibile, params string[] ListNomiColonne)
        {
            for (int j = 0; j < ListNomiColonne.Length; j++)
            {
                // Upper-casing both sides makes the comparison ignore case; both sides are trimmed
                // before comparing.
                string lNomeColonna = ListNomiColonne[j].ToUpper();
                for (int i = 0; i < GrViewVisualizza.Columns.Count; i++)
                {
                    if (GrViewVisualizza.Columns[i].FieldName.ToString().Trim().ToUpper() == lNomeColonna.Trim())
                    {
                        GrViewVisualizza.Columns[i].Visible = Visibile;
                        // Stops at the first match, so if two columns share a field name only the
                        // first one changes.
                        break;
                    }
                }
            }
        }
        #endregion





        /// <summary>
        /// Shortest overload: a size of 0 makes the triangle span the full width, with a 1-pixel
        /// border.
        /// </summary>
        public static void PaintMarkerCorner(Rectangle markerRect, Color cornerBorderColor, Color cornerBackColor, MarkerCornerAlignment alignment, DevExpress.Utils.Drawing.GraphicsCache cache)
        {
            PaintMarkerCorner(markerRect, cornerBorderColor, cornerBackColor, alignment, 0, 1, cache);
        }
        /// <summary>
        /// Passes a 1-pixel border and keeps the caller's size.
        /// </summary>
        public static void PaintMarkerCorner(Rectangle markerRect, Color cornerBorderColor, Color cornerBackColor, MarkerCornerAlignment alignment, int size, DevExpress.Utils.Drawing.GraphicsCache cache)
        {
            PaintMarkerCorner(markerRect, cornerBorderColor, cornerBackColor, alignment, size, 1, cache);
        }
        /// <summary>
        /// Paints a right triangle in one corner of markerRect. The rectangle shrinks by
        /// borderWidth so the outline stays inside the marker. For a 10x10 marker with border 1 and
        /// size 0, rect is 9x9, size becomes 9, and LeftTop gives points (L,T), (L+9,T), (L,T+9).
        /// </summary>
        public static void PaintMarkerCorner(Rectangle markerRect, Color cornerBorderColor, Color cornerBackColor, MarkerCornerAlignment alignment, int size, int borderWidth, DevExpress.Utils.Drawing.GraphicsCache cache)
        {
            Point[] pts = null;
            Rectangle rect = new Rectangle(markerRect.Left, markerRect.Top, markerRect.Width - borderWidth, markerRect.Height - borderWidth);
            // A size of zero or less, or one wider than the rectangle, is clamped to the full
            // width; height is not checked.
            if (size <= 0 || size > rect.Width) size = rect.Width;
            if (alignment == MarkerCornerAlignment.LeftTop)
            {
                // Right angle at the top-left, with legs of length size running right and down.
                pts = new Point[] { new Point(rect.Left, rect.Top), new Point(rect.Left + size, rect.Top), new Point(rect.Left, rect.Top + size) };
            }
            else if (alignment == MarkerCornerAlignment.RightTop)
            {
                // Right angle at the top-right, with legs running left and down.
                pts = new Point[] { new Point(rect.Right - size, rect.Top), new Point(rect.Right, rect.Top), new Point(rect.Right, rect.Top + size) };
            }
            else if (alignment == MarkerCornerAlignment.LeftBottom)
            {
                // Right angle at the bottom-left, with legs running up and right.
                pts = new Point[] { new Point(rect.Left, rect.Bottom - size), new Point(rect.Left, rect.Bottom), new Point(rect.Left + size, rect.Bottom) };
            }
            else if (alignment == MarkerCornerAlignment.RightBottom)
            {
                // Right angle at the bottom-right, with legs running up and left.
                pts = new Point[] { new Point(rect.Right, rect.Bottom - size), new Point(rect.Right, rect.Bottom), new Point(rect.Right - size, rect.Bottom) };
            }
            // Alignment values other than the four corners leave pts null, so nothing is drawn.
            if (pts != null)
            {
                // Fills first and outlines second so the border is painted over the fill's edges;
                // the brush and pen come from the GraphicsCache, which owns them.
                cache.Paint.FillPolygon(cache.Graphics, cache.GetSolidBrush(cornerBackColor), pts);
                cache.Paint.DrawPolygon(cache.Graphics, cache.GetPen(cornerBorderColor, borderWidth), pts);
            }
        }
    }
}
