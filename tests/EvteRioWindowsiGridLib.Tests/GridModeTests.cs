/*
 * Checks that row mode is refused while row text starts at column 0, and is accepted once it
 * starts at column 1.
 */
using System;
using EvteRio.Windows.iGridLib;
using Xunit;

// The mode rules in 017's own iGrid.v6.0.cs.
public class GridModeTests
{
    [Fact]
    public void RowModeIsRefusedWhileRowTextWouldStartLeftOfTheFrozenEdge()
    {
        var grid = new iGrid { RowTextVisible = true, RowTextStartColNear = 0 };

        var ex = Assert.Throws<ArgumentException>(() => grid.RowMode = true);

        Assert.Equal("Frozen area columns edge cannot break row text cells", ex.Message);
        // The refused set must leave the flag off rather than partly applied.
        Assert.False(grid.RowMode);
        grid.RowTextStartColNear = 1;
        grid.RowMode = true;
        Assert.True(grid.RowMode);
    }
}
