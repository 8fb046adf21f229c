/*
 * Loads a spreadsheet or CSV file into a DataTable through ExcelDataReader. Both readers open the
 * file read-only and convert it with AsDataSet using the same configuration, which accepts every
 * sheet, row and column. They return only the first table. ReadFileExcel turns any failure into an
 * error message and a null result, while ReadFileCSV lets exceptions reach the caller.
 */
using ExcelDataReader;
using System.Data;
using System.IO;

namespace FILE
{
    public static class Excel
    {
        /// <summary>
        /// Legge il contenuto di un File EXcel nella prima pagina del documento
        /// </summary>
        /// <param name="iPathFile">Nome del file</param>
        /// <param name="iErrore"></param>
        /// <returns>DataTable</returns>
        public static DataTable ReadFileExcel(string iPathFile, ref string iErrore)
        {
            DataSet result = null;
            try
            {
                // FileMode.Open requires the file to exist; a missing file throws here and ends in
                // the catch below.
                using (var stream = File.Open(iPathFile, FileMode.Open, FileAccess.Read))
                {
                    // CreateReader detects the workbook format from the stream contents.
                    using (var reader = ExcelReaderFactory.CreateReader(stream))
                    {

                        // UseColumnDataType asks the library to type each DataColumn from its cell
                        // values; all sheets are loaded even though only the first is returned.
                        result = reader.AsDataSet(new ExcelDataSetConfiguration()
                        {
                            UseColumnDataType = true,
                            FilterSheet = (tableReader, sheetIndex) => true,
                            ConfigureDataTable = (tableReader) => new ExcelDataTableConfiguration
                            {
                                EmptyColumnNamePrefix = "CAMPO_",
                                UseHeaderRow = false,
                                ReadHeaderRow = (rowReader) =>
                                {
                                    rowReader.Read();
                                },
                                FilterRow = (rowReader) =>
                                {
                                    return true;
                                },
                                FilterColumn = (rowReader, columnIndex) =>
                                {
                                    return true;
                                }
                            }
                        });
                    }
                }
            }
            catch
            {
                // Every exception, not only one for a file held open elsewhere, is reported with
                // this same message, and the caller gets null.
                iErrore = "File Gia Aperto";
                return null;
            }

            // This runs outside the try, so an exception here reaches the caller instead of being
            // turned into iErrore.
            return result.Tables[0];
        }

        /// <summary>
        /// Legge il contenuto di un File CSV nella prima pagina del documento
        /// </summary>
        /// <param name="iPathFile">Nome del file</param>
        /// <returns>DataTable</returns>
        public static DataTable ReadFileCSV(string iPathFile)
        {
            // There is no try block here, so a missing or locked file throws straight to the
            // caller.
            DataSet result = null; using (var stream = File.Open(iPathFile, FileMode.Open, FileAccess.Read))
            {
                using (var reader = ExcelReaderFactory.CreateCsvReader(stream))
                {

                    // This uses the same configuration as ReadFileExcel; a CSV stream yields a
                    // single table, which is the one returned.
                    result = reader.AsDataSet(new ExcelDataSetConfiguration()
                    {
                        UseColumnDataType = true,
                        FilterSheet = (tableReader, sheetIndex) => true,
                        ConfigureDataTable = (tableReader) => new ExcelDataTableConfiguration
                        {
                            EmptyColumnNamePrefix = "CAMPO_",
                            UseHeaderRow = false,
                            ReadHeaderRow = (rowReader) =>
                            {
                                rowReader.Read();
                            },
                            FilterRow = (rowReader) =>
                            {
                                return true;
                            },
                            FilterColumn = (rowReader, columnIndex) =>
                            {
                                return true;
                            }
                        }
                    });
                }
            }
            return result.Tables[0];
        }

    }

}
