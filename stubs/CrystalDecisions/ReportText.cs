// Stand-in for Crystal Reports (commercial renderer, not rebuilt): the plain text pages that the
// stand-in's export, print and viewer show, the filter of a plain selection formula, and a
// minimal PDF writer (Courier, one text line per report line, A4 portrait).
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Drawing.Printing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.Shared;

namespace CrystalDecisions
{
    internal static class ReportText
    {
        internal const int LinesPerPage = 77;     // (842 - 2 * 36) pt at a 10 pt leading
        internal const int CharsPerLine = 108;    // (595 - 2 * 36) pt at 4.8 pt per Courier 8 pt char
        private const int MaxColumnWidth = 40;

        /// <summary>The value a formula shows: a string literal without its quotes, else the formula text.</summary>
        internal static string FormulaValue(string text)
        {
            string t = (text ?? "").Trim();
            if (t.Length >= 2 && (t[0] == '\'' || t[0] == '"') && t[t.Length - 1] == t[0])
                return t.Substring(1, t.Length - 2).Replace(new string(t[0], 2), t[0].ToString());
            return t;
        }

        /// <summary>Adds the rows of a DataSet, DataTable or DataView, as columns padded to their width.</summary>
        internal static void AddRows(List<string> lines, object source, string selectionFormula)
        {
            var blocks = new List<Tuple<DataTable, IEnumerable<DataRow>>>();
            if (source is DataSet ds)
                foreach (DataTable t in ds.Tables) blocks.Add(Tuple.Create(t, t.Rows.Cast<DataRow>()));
            else if (source is DataTable dt)
                blocks.Add(Tuple.Create(dt, dt.Rows.Cast<DataRow>()));
            else if (source is DataView dv)
                blocks.Add(Tuple.Create(dv.Table, dv.Cast<DataRowView>().Select(r => r.Row)));
            var conditions = ParseSelection(selectionFormula);
            foreach (var b in blocks)
            {
                var rows = b.Item2.Where(r => r.RowState != DataRowState.Deleted && Selected(r, conditions)).ToList();
                var cols = b.Item1.Columns.Cast<DataColumn>().ToList();
                var cells = rows.Select(r => cols.Select(c => Cell(r[c])).ToArray()).ToList();
                var widths = cols.Select((c, i) => Math.Min(MaxColumnWidth,
                    Math.Max(c.ColumnName.Length, cells.Count == 0 ? 0 : cells.Max(x => x[i].Length)))).ToArray();
                lines.Add("");
                if (blocks.Count > 1) lines.Add(b.Item1.TableName);
                lines.Add(Join(cols.Select(c => c.ColumnName).ToArray(), widths));
                lines.Add(Join(widths.Select(w => new string('-', w)).ToArray(), widths));
                foreach (var c in cells) lines.Add(Join(c, widths));
            }
        }

        private static string Cell(object v)
        {
            if (v == null || v is DBNull) return "";
            if (v is DateTime d) return d.TimeOfDay == TimeSpan.Zero ? d.ToString("d") : d.ToString("g");
            return Convert.ToString(v).Replace("\r", " ").Replace("\n", " ");
        }

        private static string Join(string[] cells, int[] widths)
            => string.Join(" ", cells.Select((c, i) => c.PadRight(widths[i]))).TrimEnd();

        // ---- selection formula: {Table.Field} op literal, joined by "and" -------------------------

        private sealed class Condition { public string Field, Op; public object Value; }

        /// <summary>
        /// Only conditions of the form {Table.Field} op literal, joined by "and", are understood.
        /// When any part has another form, ParseSelection gives null and Selected lets every row
        /// through. Crystal Reports instead evaluates the whole record selection formula.
        /// </summary>
        private static readonly Regex ConditionRx = new Regex(
            @"^\s*\(?\s*\{(?:[^}.]+\.)?([^}.]+)\}\s*(=|<>|<=|>=|<|>)\s*('(?:[^']|'')*'|""(?:[^""]|"""")*""|-?\d+(?:\.\d+)?)\s*\)?\s*$");

        /// <summary>The conditions of a plain formula; null when there is none or it is not plain.</summary>
        private static List<Condition> ParseSelection(string formula)
        {
            if (string.IsNullOrWhiteSpace(formula)) return null;
            var list = new List<Condition>();
            foreach (string part in Regex.Split(formula, @"\s+and\s+", RegexOptions.IgnoreCase))
            {
                Match m = ConditionRx.Match(part);
                if (!m.Success) return null;
                string lit = m.Groups[3].Value;
                object value = lit[0] == '\'' || lit[0] == '"'
                    ? (object)FormulaValue(lit)
                    : decimal.Parse(lit, CultureInfo.InvariantCulture);
                list.Add(new Condition { Field = m.Groups[1].Value.Trim(), Op = m.Groups[2].Value, Value = value });
            }
            return list;
        }

        /// <summary>A row passes when it meets every condition on a column it has.</summary>
        private static bool Selected(DataRow row, List<Condition> conditions)
        {
            if (conditions == null) return true;
            foreach (var c in conditions)
            {
                // A condition on a column the table lacks is skipped rather than failing the row,
                // so a formula that names another table filters nothing here.
                if (!row.Table.Columns.Contains(c.Field)) continue;
                object v = row[c.Field];
                if (v is DBNull) return false;
                int cmp;
                if (c.Value is decimal d)
                {
                    if (!decimal.TryParse(Convert.ToString(v, CultureInfo.InvariantCulture), NumberStyles.Any, CultureInfo.InvariantCulture, out decimal x)) return false;
                    cmp = x.CompareTo(d);
                }
                else cmp = string.CompareOrdinal(Convert.ToString(v), (string)c.Value);
                bool ok = c.Op == "=" ? cmp == 0 : c.Op == "<>" ? cmp != 0 : c.Op == "<" ? cmp < 0
                        : c.Op == ">" ? cmp > 0 : c.Op == "<=" ? cmp <= 0 : cmp >= 0;
                if (!ok) return false;
            }
            return true;
        }

        // ---- pages ----------------------------------------------------------------------------------

        /// <summary>Breaks long lines at the page width and the lines into pages.</summary>
        internal static List<List<string>> Pages(List<string> lines)
        {
            var wrapped = new List<string>();
            foreach (string l in lines)
            {
                if (l.Length == 0) { wrapped.Add(l); continue; }
                for (int i = 0; i < l.Length; i += CharsPerLine)
                    wrapped.Add(l.Substring(i, Math.Min(CharsPerLine, l.Length - i)));
            }
            var pages = new List<List<string>>();
            for (int i = 0; i < wrapped.Count; i += LinesPerPage)
                pages.Add(wrapped.GetRange(i, Math.Min(LinesPerPage, wrapped.Count - i)));
            return pages;
        }

        // ---- PDF ------------------------------------------------------------------------------------

        /// <summary>A PDF with one A4 page per text page, in Courier 8 pt (WinAnsi text, not compressed).</summary>
        internal static byte[] ToPdf(List<List<string>> pages)
        {
            // Crystal Reports exports the designed report layout, but this PDF holds only the
            // report's text lines, each set as one Courier 8 pt line and split into A4 pages by
            // Pages.
            Encoding ansi = Encoding.GetEncoding(1252);
            var ms = new MemoryStream();
            var offsets = new List<long>();
            void Write(string s) { byte[] b = ansi.GetBytes(s); ms.Write(b, 0, b.Length); }
            void Obj(string body) { offsets.Add(ms.Position); Write(offsets.Count + " 0 obj\n" + body + "\nendobj\n"); }

            Write("%PDF-1.4\n");
            int n = pages.Count;
            // 1 catalog, 2 page tree, 3 font, then a page and its content for each page.
            Obj("<< /Type /Catalog /Pages 2 0 R >>");
            Obj("<< /Type /Pages /Count " + n + " /Kids [" +
                string.Join(" ", Enumerable.Range(0, n).Select(i => (4 + 2 * i) + " 0 R")) + "] >>");
            Obj("<< /Type /Font /Subtype /Type1 /BaseFont /Courier /Encoding /WinAnsiEncoding >>");
            for (int i = 0; i < n; i++)
            {
                var text = new StringBuilder("BT /F1 8 Tf 10 TL 36 796 Td\n");
                foreach (string l in pages[i])
                    text.Append('(').Append(l.Replace("\\", "\\\\").Replace("(", "\\(").Replace(")", "\\)")).Append(") Tj T*\n");
                text.Append("ET");
                Obj("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 3 0 R >> >> /Contents " + (5 + 2 * i) + " 0 R >>");
                Obj("<< /Length " + ansi.GetByteCount(text.ToString()) + " >>\nstream\n" + text + "\nendstream");
            }
            long xref = ms.Position;
            var sb = new StringBuilder("xref\n0 " + (offsets.Count + 1) + "\n0000000000 65535 f \n");
            foreach (long o in offsets) sb.Append(o.ToString("D10")).Append(" 00000 n \n");
            sb.Append("trailer\n<< /Size " + (offsets.Count + 1) + " /Root 1 0 R >>\nstartxref\n" + xref + "\n%%EOF\n");
            Write(sb.ToString());
            return ms.ToArray();
        }

        // ---- printer --------------------------------------------------------------------------------

        internal static void Print(ReportDocument report, List<List<string>> pages, int copies, bool collated, int startPage, int endPage)
        {
            using (var doc = new PrintDocument())
            {
                doc.DocumentName = report.Heading;
                // The name is checked against the installed printers first: Mono's setter fails
                // with a NullReferenceException on a name it does not know.
                string name = string.IsNullOrEmpty(report.PrintOptions.PrinterName) ? doc.PrinterSettings.PrinterName : report.PrintOptions.PrinterName;
                if (string.IsNullOrEmpty(name) || !PrinterSettings.InstalledPrinters.Cast<string>().Contains(name, StringComparer.OrdinalIgnoreCase))
                    throw new CrystalReportsException("Stampante non valida: " + name);
                doc.PrinterSettings.PrinterName = name;
                doc.PrinterSettings.Copies = (short)Math.Max(1, copies);
                doc.PrinterSettings.Collate = collated;
                // Only A4 and portrait are passed on to the printer. Any other PrintOptions value
                // leaves the printer's default paper and orientation, and the report's designed
                // page setup is not used.
                if (report.PrintOptions.PaperSize == CrystalDecisions.Shared.PaperSize.PaperA4)
                    doc.DefaultPageSettings.PaperSize = doc.PrinterSettings.PaperSizes.Cast<System.Drawing.Printing.PaperSize>()
                        .FirstOrDefault(p => p.Kind == PaperKind.A4) ?? new System.Drawing.Printing.PaperSize("A4", 827, 1169);
                if (report.PrintOptions.PaperOrientation == PaperOrientation.Portrait)
                    doc.DefaultPageSettings.Landscape = false;

                // Page numbers are 1-based, and 0 means from the first or to the last page, as in
                // PrintToPrinter. For example, startPage 2 and endPage 5 on a 3-page report give
                // first 1 and last min(5, 3) - 1 = 2, so the second and third pages print.
                int first = startPage > 0 ? startPage - 1 : 0;
                int last = endPage > 0 ? Math.Min(endPage, pages.Count) - 1 : pages.Count - 1;
                if (first > last) return;
                int current = first;
                using (var font = new Font(FontFamily.GenericMonospace, 8f, GraphicsUnit.Point))
                {
                    doc.PrintPage += (s, e) =>
                    {
                        e.Graphics.PageUnit = GraphicsUnit.Point;
                        float y = 36;
                        foreach (string l in pages[current]) { e.Graphics.DrawString(l, font, Brushes.Black, 36, y); y += 10; }
                        current++;
                        e.HasMorePages = current <= last;
                    };
                    doc.BeginPrint += (s, e) => current = first;
                    doc.Print();
                }
            }
        }
    }
}
