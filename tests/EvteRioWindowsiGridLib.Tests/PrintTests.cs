/*
 * Prints a small grid, grouped on its first column, onto an in-memory page by calling the print
 * document's protected handlers through reflection, then checks that it fits on one page.
 */
using System.Drawing;
using System.Drawing.Printing;
using System.Reflection;
using EvteRio.Windows.iGridLib;
using EvteRio.Windows.iGridLib.Printing;
using Xunit;

// 006's print of a grid: the document's events raised onto a page bitmap, as no printer is here.
public class PrintTests
{
    [Fact]
    public void GroupedGridPrintsWithItsGroupRows()
    {
        var grid = new iGrid();
        grid.Cols.Add("Provincia", 80);
        grid.Cols.Add("Scuola", 120);
        foreach (var r in new[] { "RM", "MI", "RM" })
            grid.Rows.Add().Cells[0].Value = r;
        grid.GroupObject.Add(0);
        grid.Group();
        var document = new iGPrintManager { Grid = grid }.Document;
        var flags = BindingFlags.Instance | BindingFlags.NonPublic;
        // Begin-print is called before the page handler, the same order a real print job uses.
        typeof(PrintDocument).GetMethod("OnBeginPrint", flags).Invoke(document, new object[] { new PrintEventArgs() });
        using (var page = new Bitmap(850, 1100))
        using (var g = Graphics.FromImage(page))
        {
            var e = new PrintPageEventArgs(g, new Rectangle(100, 100, 650, 900), new Rectangle(0, 0, 850, 1100), new PageSettings());
            typeof(PrintDocument).GetMethod("OnPrintPage", flags).Invoke(document, new object[] { e });
            // False means the handler reported no further page after this first one.
            Assert.False(e.HasMorePages);
        }
    }
}
