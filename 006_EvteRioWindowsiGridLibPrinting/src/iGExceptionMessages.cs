/*
 * Constant exception message texts for an invalid indent and for printing without a grid, kept
 * together in one place.
 */
namespace EvteRio.Windows.iGridLib.Printing
{
    #region iGExceptionMessages+class

    internal class iGExceptionMessages
    {
        public const string cInvalidIndentExceptionMessage = 
            "All the fields of the indent should be specified and should be greater than or equal to zero";

        public const string cGridIsNotSpecifiedExceptionMessage = 
            "The grid to be printed is not specified.";
    }

    #endregion
}
