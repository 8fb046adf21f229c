namespace EvteRio.Windows.iGridLib.Printing
{
    /// <summary>
    /// Represents a method that calculates the number of pages.
    /// </summary>
    internal delegate int CalcPageCountDelegate();

    /// <summary>
    /// Represents a method that handles the custom drawing of a page band.
    /// </summary>
    public delegate void iGCustomDrawPageBandEventHandler(object sender, iGCustomDrawPageBandEventArgs e);

    /// <summary>
    /// Represents a method that returns the bounds of a custom drawn page band.
    /// </summary>
    public delegate void iGCustomDrawPageBandGetBoundsEventHandler(object sender, iGCustomDrawPageBandGetBoundsEventArgs e);

    /// <summary>
    /// Represents a method that decides whether a column is printed.
    /// </summary>
    public delegate void iGFilterColEventHandler(object sender, iGFilterColEventArgs e);

    /// <summary>
    /// Represents a method that decides whether a row is printed.
    /// </summary>
    public delegate void iGFilterRowEventHandler(object sender, iGFilterRowEventArgs e);

    /// <summary>
    /// Represents a method that handles a page break request.
    /// </summary>
    public delegate void iGRequestPageBreakEventHandler(object sender, iGRequestPageBreakEventArgs e);
}
