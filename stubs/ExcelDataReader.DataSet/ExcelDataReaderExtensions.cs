// Stand-in for ExcelDataReader.DataSet (not served): reads every sheet of an IExcelDataReader into a
// DataSet, one DataTable a sheet, with the filters and header options the callers set.
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;

namespace ExcelDataReader
{
    public class ExcelDataSetConfiguration
    {
        public bool UseColumnDataType { get; set; } = true;
        public Func<IExcelDataReader, int, bool> FilterSheet { get; set; }
        public Func<IExcelDataReader, ExcelDataTableConfiguration> ConfigureDataTable { get; set; }
    }

    public class ExcelDataTableConfiguration
    {
        public string EmptyColumnNamePrefix { get; set; } = "Column";
        public bool UseHeaderRow { get; set; }
        public Action<IExcelDataReader> ReadHeaderRow { get; set; }
        public Func<IExcelDataReader, bool> FilterRow { get; set; }
        public Func<IExcelDataReader, int, bool> FilterColumn { get; set; }
    }

    public static class ExcelDataReaderExtensions
    {
        public static DataSet AsDataSet(this IExcelDataReader self, ExcelDataSetConfiguration configuration = null)
        {
            configuration = configuration ?? new ExcelDataSetConfiguration();
            self.Reset();
            var result = new DataSet();
            int sheet = -1;
            do
            {
                sheet++;
                if (configuration.FilterSheet != null && !configuration.FilterSheet(self, sheet)) continue;
                var tc = configuration.ConfigureDataTable?.Invoke(self) ?? new ExcelDataTableConfiguration();
                result.Tables.Add(ReadTable(self, tc, configuration.UseColumnDataType));
            } while (self.NextResult());
            self.Reset();
            return result;
        }

        static DataTable ReadTable(IExcelDataReader r, ExcelDataTableConfiguration tc, bool useColumnDataType)
        {
            var table = new DataTable(r.Name);
            var rows = new List<object[]>();
            string[] header = null;
            if (tc.UseHeaderRow)
            {
                if (tc.ReadHeaderRow != null) tc.ReadHeaderRow(r);
                if (r.Read()) header = Enumerable.Range(0, r.FieldCount).Select(i => Convert.ToString(r.GetValue(i))).ToArray();
            }
            int width = header?.Length ?? 0;
            while (r.Read())
            {
                if (tc.FilterRow != null && !tc.FilterRow(r)) continue;
                var vals = new object[r.FieldCount];
                for (int i = 0; i < vals.Length; i++) vals[i] = r.GetValue(i);
                rows.Add(vals);
                width = Math.Max(width, vals.Length);
            }
            var keep = Enumerable.Range(0, width).Where(i => tc.FilterColumn == null || tc.FilterColumn(r, i)).ToList();
            foreach (var i in keep)
            {
                string name = header != null && i < header.Length && !string.IsNullOrEmpty(header[i]) ? header[i] : tc.EmptyColumnNamePrefix + i;
                while (table.Columns.Contains(name)) name += "_";
                var types = rows.Select(v => i < v.Length ? v[i] : null).Where(v => v != null && v != DBNull.Value).Select(v => v.GetType()).Distinct().ToList();
                table.Columns.Add(name, useColumnDataType && types.Count == 1 ? types[0] : typeof(object));
            }
            foreach (var v in rows)
                table.Rows.Add(keep.Select(i => i < v.Length && v[i] != null ? v[i] : DBNull.Value).ToArray());
            return table;
        }
    }
}
