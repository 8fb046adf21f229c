/*
 * Turns a JSON array of objects into a DataTable whose columns come from the first object and
 * whose cells all hold strings.
 */
using Newtonsoft.Json.Linq;

namespace CALRIRIA.UTILITY.CLASSI.JSON
{
	 public static class  JsonUtility 
	{
		public static System.Data.DataTable JsonToDataTable(string json)
		{
			System.Data.DataTable dt = new System.Data.DataTable();
			JArray jsonArray = JArray.Parse(json);
			if (jsonArray.Count == 0 ) return dt;
			// Later objects may only use property names the first one has; an extra name makes the
			// column lookup throw.
			foreach (JProperty columnName in jsonArray[0].Children<JProperty>())
			{
				dt.Columns.Add(columnName.Name);
			}
			foreach (JObject row in jsonArray)
			{
				System.Data.DataRow dr = dt.NewRow();
				foreach (JProperty columnName in row.Properties())
				{
					dr[columnName.Name] = columnName.Value.ToString();
				}
				dt.Rows.Add(dr);
			}
			return dt;
		}
	}
}
