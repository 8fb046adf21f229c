// Stand-in for Crystal Reports (CrystalDecisions.CrystalReports.Engine; a commercial renderer, not
// rebuilt), written from the callers in 007 and 015. A report file (.rpt) is a plain text file here:
// its first non-empty line is the report's heading (an empty file takes its file name), and each
// later line of the form
//     Table: <name>       a table or view of the database the table is logged on to
//     XmlTable: <name>    the <name> elements of an XML data file (ADO.NET XML)
// names one data source of the layout, in Database.Tables (Location = <name> until the code
// changes it). Other lines are ignored. The layout holds whatever formula fields, subreports and
// sections the code asks for. The data is what SetDataSource gives; without it, each table's rows
// are read when the report's text is made: a Table through SqlClient with the ConnectionInfo that
// ApplyLogOnInfo gave (SELECT * FROM its Location), an XmlTable from the file the ConnectionInfo's
// DatabaseName names; a table with no server (no logon info applied) or a failed read throws a
// CrystalReportsException, as a report that cannot log on. Export, print and viewer all show the
// same plain text pages (ReportText.cs): heading, formula fields, then the rows of each source.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Data.SqlClient;
using System.IO;
using System.Linq;
using CrystalDecisions.Shared;

namespace CrystalDecisions.CrystalReports.Engine
{
    public class ReportDocument : Component
    {
        private bool loaded;
        private string heading = "";
        private object dataSource;
        private DataDefinition dataDefinition;
        private Database database;
        private ReportDefinition reportDefinition;
        private readonly PrintOptions printOptions = new PrintOptions();
        private readonly List<KeyValuePair<string, ReportDocument>> subreports = new List<KeyValuePair<string, ReportDocument>>();

        /// <summary>Selection formula; a plain one ({Table.Field} op literal [and ...]) filters the rows.</summary>
        public string RecordSelectionFormula { get; set; } = "";

        public virtual void Load(string filename)
        {
            if (string.IsNullOrEmpty(filename) || !File.Exists(filename))
                throw new CrystalReportsException("Caricamento del report non riuscito: file non trovato (" + filename + ").");
            string text;
            try { text = File.ReadAllText(filename); }
            catch (Exception ex) { throw new CrystalReportsException("Caricamento del report non riuscito: " + ex.Message, ex); }
            string name = filename.Substring(Math.Max(filename.LastIndexOf('\\'), filename.LastIndexOf('/')) + 1);
            LoadText(text, Path.GetFileNameWithoutExtension(name));
        }

        /// <summary>Takes a report layout (the text of a .rpt file) as the new content of this document.</summary>
        protected void LoadText(string text, string name)
        {
            Close();
            heading = name;
            database = new Database();
            bool first = true;
            foreach (string raw in (text ?? "").Split('\n'))
            {
                string line = raw.Trim();
                if (line.Length == 0) continue;
                if (first) { heading = line; first = false; continue; }
                int colon = line.IndexOf(':');
                if (colon < 0 || line.Substring(colon + 1).Trim().Length == 0) continue;
                string kind = line.Substring(0, colon).Trim();
                bool xml = kind.Equals("XmlTable", StringComparison.OrdinalIgnoreCase);
                if (xml || kind.Equals("Table", StringComparison.OrdinalIgnoreCase))
                    database.Tables.Add(new Table(line.Substring(colon + 1).Trim(), xml));
            }
            loaded = true;
        }

        /// <summary>Throws as a report would that has no layout yet.</summary>
        protected void EnsureLoaded()
        {
            if (!loaded && !LoadDefault()) throw new CrystalReportsException("Il report non è stato caricato.");
        }

        /// <summary>Loads the layout a report has without Load (ReportClass: its embedded one).</summary>
        protected virtual bool LoadDefault() => false;

        public DataDefinition DataDefinition { get { EnsureLoaded(); return dataDefinition ?? (dataDefinition = new DataDefinition()); } }

        public Database Database { get { EnsureLoaded(); return database ?? (database = new Database()); } }

        public ReportDefinition ReportDefinition { get { EnsureLoaded(); return reportDefinition ?? (reportDefinition = new ReportDefinition()); } }

        public PrintOptions PrintOptions => printOptions;

        public void SetDataSource(DataSet dataSet) { EnsureLoaded(); dataSource = dataSet; }
        public void SetDataSource(DataTable dataTable) { EnsureLoaded(); dataSource = dataTable; }
        public void SetDataSource(DataView dataView) { EnsureLoaded(); dataSource = dataView; }

        /// <summary>The subreport of this name; the same name gives the same subreport.</summary>
        public ReportDocument OpenSubreport(string subreportName)
        {
            EnsureLoaded();
            foreach (var s in subreports)
                if (string.Equals(s.Key, subreportName, StringComparison.OrdinalIgnoreCase)) return s.Value;
            var sub = new ReportDocument();
            sub.LoadText("", subreportName);
            subreports.Add(new KeyValuePair<string, ReportDocument>(subreportName, sub));
            return sub;
        }

        public void ExportToDisk(ExportFormatType formatType, string fileName)
        {
            EnsureLoaded();
            File.WriteAllBytes(fileName, ReportText.ToPdf(ReportText.Pages(Lines())));
        }

        /// <summary>Prints the pages startPageN..endPageN (0, 0: all) on PrintOptions.PrinterName.</summary>
        public void PrintToPrinter(int nCopies, bool collated, int startPageN, int endPageN)
        {
            EnsureLoaded();
            ReportText.Print(this, ReportText.Pages(Lines()), nCopies, collated, startPageN, endPageN);
        }

        internal string Heading => heading;

        /// <summary>The text lines of the report: heading, formula fields, data rows, then each subreport.</summary>
        internal List<string> Lines()
        {
            if (!loaded) LoadDefault();
            var lines = new List<string> { heading };
            if (dataDefinition != null)
                foreach (var f in dataDefinition.FormulaFields.All)
                    lines.Add(f.Name + ": " + ReportText.FormulaValue(f.Text));
            ReportText.AddRows(lines, dataSource ?? TableRows(), RecordSelectionFormula);
            foreach (var s in subreports)
            {
                lines.Add("");
                lines.AddRange(s.Value.Lines());
            }
            return lines;
        }

        /// <summary>The rows of the layout's tables (null when it names none).</summary>
        private DataSet TableRows()
        {
            if (database == null || !database.Tables.Any()) return null;
            var set = new DataSet();
            foreach (Table t in database.Tables) set.Tables.Add(t.ReadRows());
            return set;
        }

        /// <summary>Unloads the layout and lets go of the data.</summary>
        public void Close()
        {
            loaded = false;
            dataSource = null;
            dataDefinition = null;
            database = null;
            reportDefinition = null;
            RecordSelectionFormula = "";
            foreach (var s in subreports) s.Value.Close();
            subreports.Clear();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) Close();
            base.Dispose(disposing);
        }
    }

    /// <summary>Base of the typed report classes, whose layout is an embedded resource of their assembly.</summary>
    public class ReportClass : ReportDocument
    {
        public virtual string ResourceName { get; set; } = "";
        public virtual bool NewGenerator { get; set; }
        public virtual string FullResourceName { get; set; } = "";

        protected override bool LoadDefault()
        {
            using (Stream s = GetType().Assembly.GetManifestResourceStream(FullResourceName))
            {
                if (s == null)
                    throw new CrystalReportsException("Caricamento del report non riuscito: risorsa " + FullResourceName + " non trovata.");
                using (var r = new StreamReader(s))
                    LoadText(r.ReadToEnd(), Path.GetFileNameWithoutExtension(ResourceName));
            }
            return true;
        }
    }

    public class DataDefinition
    {
        public FormulaFieldDefinitions FormulaFields { get; } = new FormulaFieldDefinitions();
    }

    public class FormulaFieldDefinitions
    {
        private readonly List<FormulaFieldDefinition> fields = new List<FormulaFieldDefinition>();

        /// <summary>The formula field of this name (the blank layout holds every name the code asks for).</summary>
        public FormulaFieldDefinition this[string fieldName]
        {
            get
            {
                foreach (var f in fields)
                    if (string.Equals(f.Name, fieldName, StringComparison.OrdinalIgnoreCase)) return f;
                var n = new FormulaFieldDefinition(fieldName);
                fields.Add(n);
                return n;
            }
        }

        internal IEnumerable<FormulaFieldDefinition> All => fields;
    }

    public class FormulaFieldDefinition
    {
        internal FormulaFieldDefinition(string name) { Name = name; }
        public string Name { get; }
        /// <summary>Formula text, e.g. 'Rel. 1.0' (a string literal).</summary>
        public string Text { get; set; } = "";
    }

    public class Database
    {
        public Tables Tables { get; } = new Tables();
    }

    /// <summary>The data sources the layout names (its Table: and XmlTable: lines).</summary>
    public class Tables : IEnumerable<Table>
    {
        private readonly List<Table> tables = new List<Table>();
        internal void Add(Table table) => tables.Add(table);
        public IEnumerator<Table> GetEnumerator() => tables.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => tables.GetEnumerator();
    }

    public class Table
    {
        private readonly string name;
        private readonly bool xml;

        internal Table(string name, bool xml) { this.name = name; this.xml = xml; Location = name; }

        /// <summary>Where the rows are: [database.schema.]table or view (an XmlTable reads the file its ConnectionInfo names).</summary>
        public string Location { get; set; }
        public TableLogOnInfo LogOnInfo { get; private set; } = new TableLogOnInfo();
        public void ApplyLogOnInfo(TableLogOnInfo logOnInfo) { LogOnInfo = logOnInfo; }

        /// <summary>The rows of this source, read now with the applied logon info.</summary>
        internal DataTable ReadRows()
        {
            ConnectionInfo c = LogOnInfo?.ConnectionInfo ?? new ConnectionInfo();
            try
            {
                if (xml)
                {
                    if (string.IsNullOrEmpty(c.DatabaseName) || !File.Exists(c.DatabaseName))
                        throw new CrystalReportsException("Accesso ai dati non riuscito: file XML non trovato per la tabella " + name + " (" + c.DatabaseName + ").");
                    var file = new DataSet();
                    file.ReadXml(c.DatabaseName);
                    DataTable found = file.Tables.Contains(name) ? file.Tables[name] : null;
                    return found == null ? new DataTable(name) : found.Copy();
                }
                if (string.IsNullOrEmpty(c.ServerName))
                    throw new CrystalReportsException("Accesso al database non riuscito: nessuna connessione per la tabella " + name + ".");
                var cs = new SqlConnectionStringBuilder { DataSource = c.ServerName, InitialCatalog = c.DatabaseName ?? "" };
                if (string.IsNullOrEmpty(c.UserID)) cs.IntegratedSecurity = true;
                else { cs.UserID = c.UserID; cs.Password = c.Password ?? ""; }
                string from = string.Join(".", Location.Split('.').Select(p => "[" + p.Replace("]", "]]") + "]"));
                var rows = new DataTable(name);
                using (var cn = new SqlConnection(cs.ConnectionString))
                using (var da = new SqlDataAdapter("SELECT * FROM " + from, cn))
                    da.Fill(rows);
                return rows;
            }
            catch (Exception ex) when (!(ex is CrystalReportsException))
            {
                throw new CrystalReportsException("Accesso al database non riuscito (tabella " + name + "): " + ex.Message, ex);
            }
        }
    }

    public class ReportDefinition
    {
        public Sections Sections { get; } = new Sections();
    }

    public class Sections
    {
        private readonly List<Section> sections = new List<Section>();

        /// <summary>The section at this position (the blank layout has as many as the code asks for).</summary>
        public Section this[int index]
        {
            get
            {
                if (index < 0) throw new ArgumentOutOfRangeException(nameof(index));
                while (sections.Count <= index) sections.Add(new Section("Section" + (sections.Count + 1)));
                return sections[index];
            }
        }
    }

    public class Section
    {
        internal Section(string name) { Name = name; }
        public string Name { get; }
    }

    public class PrintOptions
    {
        public string PrinterName { get; set; } = "";
        public PaperSize PaperSize { get; set; } = PaperSize.DefaultPaperSize;
        public PaperOrientation PaperOrientation { get; set; } = PaperOrientation.DefaultPaperOrientation;
    }
}
