// Stand-in for Crystal Reports (commercial renderer, not rebuilt): the report viewer of 007's
// frmPreview and 015's FrmAntePrimaStampe. It shows the text pages of its ReportSource (heading,
// formula fields, rows) in a read-only box, with a print button and an export (PDF) button.
using System;
using System.ComponentModel;
using System.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.ReportSource;
using CrystalDecisions.Shared;

namespace CrystalDecisions.Windows.Forms
{
    public enum ToolPanelViewType { None, GroupTree }

    public class CrystalReportViewer : UserControl
    {
        private readonly TextBox page = new TextBox();
        private readonly ToolStrip tools = new ToolStrip();
        private readonly ToolStripButton printButton = new ToolStripButton("Stampa");
        private readonly ToolStripButton exportButton = new ToolStripButton("Esporta");
        private ReportDocument report;
        private object reportSource;

        public CrystalReportViewer()
        {
            page.Multiline = true;
            page.ReadOnly = true;
            page.WordWrap = false;
            page.ScrollBars = ScrollBars.Both;
            page.Dock = DockStyle.Fill;
            page.Font = new System.Drawing.Font(System.Drawing.FontFamily.GenericMonospace, 9f);
            tools.Items.Add(printButton);
            tools.Items.Add(exportButton);
            printButton.Click += (s, e) => PrintReport();
            exportButton.Click += (s, e) => ExportReport();
            Controls.Add(page);
            Controls.Add(tools);
        }

        /// <summary>A ReportDocument, or an ICachedReport whose CreateReport gives one.</summary>
        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public object ReportSource
        {
            get => reportSource;
            set
            {
                // Besides a ReportDocument, only an ICachedReport is accepted. The real viewer
                // also takes a report file path as a string, which throws ArgumentException here.
                ReportDocument doc = value as ReportDocument ?? (value as ICachedReport)?.CreateReport();
                if (value != null && doc == null)
                    throw new ArgumentException("ReportSource non gestita: " + value.GetType().FullName);
                reportSource = value;
                report = doc;
                page.Text = doc == null ? "" : string.Join(Environment.NewLine, doc.Lines());
            }
        }

        /// <summary>
        /// These viewer settings are only stored. The toolbar always shows just the print and
        /// export buttons, while the real viewer applies them to its toolbar and panels.
        /// </summary>
        public int ActiveViewIndex { get; set; } = -1;
        public int CachedPageNumberPerDoc { get; set; } = 10;
        public bool ShowCloseButton { get; set; } = true;
        public bool ShowCopyButton { get; set; } = true;
        public bool ShowLogo { get; set; } = true;
        public bool ShowParameterPanelButton { get; set; } = true;
        public ToolPanelViewType ToolPanelView { get; set; } = ToolPanelViewType.GroupTree;
        public int ToolPanelWidth { get; set; } = 200;

        public bool ShowExportButton
        {
            get => exportButton.Visible;
            set => exportButton.Visible = value;
        }

        private void PrintReport()
        {
            if (report == null) return;
            using (var dialog = new PrintDialog { UseEXDialog = true })
            {
                if (dialog.ShowDialog(this) != DialogResult.OK) return;
                try
                {
                    report.PrintOptions.PrinterName = dialog.PrinterSettings.PrinterName;
                    report.PrintToPrinter(dialog.PrinterSettings.Copies, dialog.PrinterSettings.Collate, 0, 0);
                }
                catch (Exception ex) { MessageBox.Show(this, ex.Message, "Stampa", MessageBoxButtons.OK, MessageBoxIcon.Error); }
            }
        }

        private void ExportReport()
        {
            if (report == null) return;
            using (var dialog = new SaveFileDialog { Filter = "PDF (*.pdf)|*.pdf", FileName = report.Heading + ".pdf" })
            {
                if (dialog.ShowDialog(this) != DialogResult.OK) return;
                try { report.ExportToDisk(ExportFormatType.PortableDocFormat, dialog.FileName); }
                catch (Exception ex) { MessageBox.Show(this, ex.Message, "Esporta", MessageBoxButtons.OK, MessageBoxIcon.Error); }
            }
        }
    }
}
