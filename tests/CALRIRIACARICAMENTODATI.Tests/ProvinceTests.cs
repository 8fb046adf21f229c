using System.Data;
using CALRIRIA.CARICAMENTODATI;
using InfoDataTable = CALRIRIA.STRUTTURE.InfoDataTable;
using Xunit;

public class ProvinceTests
{
    [Fact]
    public void TargaProvincia_OnlyForOneExactMatch()
    {
        var dt = new DataTable();
        dt.Columns.Add("IDProvincia", typeof(int));
        dt.Columns.Add("Provincia", typeof(string));
        dt.Rows.Add(58, "RM");
        dt.Rows.Add(15, "MI");
        dt.Rows.Add(15, "MB");
        InfoDataTable.DATI.Province._DtProvince = dt;
        InfoDataTable.DATI.Province._DwProvince = dt.DefaultView;

        Assert.Equal("RM", CALRIRIA.CARICAMENTODATI.Province.GetTargaProvincia(58));
        Assert.Equal("", CALRIRIA.CARICAMENTODATI.Province.GetTargaProvincia(15));
        Assert.Equal("", CALRIRIA.CARICAMENTODATI.Province.GetTargaProvincia(99));
    }
}
