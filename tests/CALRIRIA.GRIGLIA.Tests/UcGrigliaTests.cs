/*
 * Tests the ucGriglia control inside a shown form, on an in-memory table of books. They check the
 * books-archive layout (captions, column order, hidden columns) and that a layout XML saved by the
 * grid overrides the coded layout on the next connect. They also connect the control's own empty
 * table. Every test instance gets a fresh layout folder and login id before any connect, and
 * Dispose closes the form and deletes the folder.
 */
using System;
using System.Data;
using System.IO;
using System.Windows.Forms;
using CALRIRIA.GRIGLIA.uc;
using Xunit;
using Gestione = CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione;

namespace CALRIRIA.GRIGLIA.Tests
{
    /// <summary>The book archive grid (ucGriglia) on a DataTable, shown in a form.</summary>
    public class UcGrigliaTests : IDisposable
    {
        readonly Form _form = new Form { Width = 900, Height = 500 };
        readonly ucGriglia _griglia = new ucGriglia { Dock = DockStyle.Fill };
        /// <summary>
        /// A new folder per test instance, so a layout saved by one test is never seen by another.
        /// </summary>
        readonly string _dir = Path.Combine(Path.GetTempPath(), "griglia-" + Guid.NewGuid().ToString("N"));

        public UcGrigliaTests()
        {
            Directory.CreateDirectory(_dir);
            // Globals the grid reads are set before any connect: the layout folder points at this
            // instance's folder and a login id is fixed.
            CALRIRIA.STRUTTURE.CARTELLE.Configurazioni.XMLGridDirectory = _dir;
            CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin = 7;
            _form.Controls.Add(_griglia);
            _form.Show();
            // Lets the form handle its pending show and layout messages before a test binds data.
            Application.DoEvents();
        }

        static DataTable Libri()
        {
            var dt = new DataTable("Libri");
            // These columns are untyped, so they hold strings; only euro is declared decimal.
            foreach (var c in new[] { "CodISBN", "DEPAR", "AUTORE", "EDITORE", "NOVITA", "NOTE_INTERNE" }) dt.Columns.Add(c);
            dt.Columns.Add("euro", typeof(decimal));
            dt.Rows.Add("9788800000011", "Storia antica", "Rossi", "Zanichelli", "S", "x", 21.5m);
            dt.Rows.Add("9788800000028", "Geometria", "Bianchi", "Loescher", "N", "y", 18m);
            return dt;
        }

        [Fact]
        public void ShowsTheRowsWithTheArchiveLayoutAndReadsACell()
        {
            _griglia.ConnettiGriglieConFiltri(Libri(), Gestione.IArchivioLibri, false);
            Application.DoEvents();

            Assert.Equal(2, _griglia.GetRowCount);
            // Row 1 is the second row added, as long as the layout applies no sort.
            Assert.Equal("Geometria", _griglia.GetCellValue(1, "DEPAR"));
            var view = _griglia.CurrentGridView;
            // The caption, first position and hidden column come from the IArchivioLibri layout,
            // since the table itself has plain column names.
            Assert.Equal("Titolo", view.Columns["DEPAR"].Caption);
            Assert.Equal(0, view.Columns["CodISBN"].VisibleIndex);
            Assert.False(view.Columns["NOTE_INTERNE"].Visible);
        }

        [Fact]
        public void ASavedColumnLayoutWinsOverTheCodedOneOnTheNextConnect()
        {
            var dt = Libri();
            _griglia.ConnettiGriglieConFiltri(dt, Gestione.IArchivioLibri, false);
            // Hides a column the coded layout shows, so the state after reconnecting tells which
            // layout was applied.
            _griglia.CurrentGridView.Columns["AUTORE"].Visible = false;
            string file = Utility.GetNomeFileLayoutGriglia(Gestione.IArchivioLibri.ToString());
            _griglia.CurrentGridView.SaveLayoutToXml(file);
            Assert.True(File.Exists(file));

            // Same table and type again: the saved file must now be picked up instead of the coded
            // layout.
            _griglia.ConnettiGriglieConFiltri(dt, Gestione.IArchivioLibri, false);

            Assert.False(_griglia.CurrentGridView.Columns["AUTORE"].Visible);
            // DEPAR still visible shows that only the saved change differs.
            Assert.True(_griglia.CurrentGridView.Columns["DEPAR"].Visible);
        }

        [Fact]
        public void AnEmptyArchiveIsLaidOutOnTheTableTheControlFallsBackTo()
        {
            // The table comes from the control's own GetDataTable for the archive type; connecting
            // it must succeed and give zero rows.
            _griglia.ConnettiGriglieConFiltri(_griglia.GetDataTable(Gestione.IArchivioLibri), Gestione.IArchivioLibri, false);
            Assert.Equal(0, _griglia.GetRowCount);
        }

        public void Dispose()
        {
            _form.Close();
            _form.Dispose();
            // Recursive delete, since a test may have written a layout file in the folder.
            Directory.Delete(_dir, true);
        }
    }
}
