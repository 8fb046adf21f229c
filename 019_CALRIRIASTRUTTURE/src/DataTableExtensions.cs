using System.Data;

namespace CALRIRIA
{
    /// <summary>
    /// DataTable.AsDataView of System.Data.DataSetExtensions throws PlatformNotSupportedException on
    /// Mono. The project's code, in the CALRIRIA namespaces, binds to this one first (an enclosing
    /// namespace's extension methods are found before the imported ones).
    /// </summary>
    public static class DataTableExtensions
    {
        public static DataView AsDataView(this DataTable table)
        {
            return new DataView(table);
        }
    }
}
