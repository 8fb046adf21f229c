/*
 * Helpers that return the row selected in a DevExpress search lookup editor, or null when it
 * cannot be read.
 */
using DevExpress.XtraEditors;
using System.Data;

namespace CALRIRIA.UTILITY.CLASSI.DEVEXPRESS
{
    public static class  UtilityDEVExpress
    {
		public static object GetLookUpDataObject(SearchLookUpEdit oOggettoEdit)
		{
			try
			{
				return oOggettoEdit.GetSelectedDataRow();
			}
			catch
			{
				return null;
			}
		}
		public static DataRow GetLookUpDataRow(SearchLookUpEdit oOggettoEdit)
        {
			try
			{
				// The cast needs the data source to yield DataRowView rows; any other row type
				// fails the cast and returns null.
				return ((DataRowView)oOggettoEdit.GetSelectedDataRow()).Row;
			}
			catch
			{
				return null;
			}
		}

	}
}
