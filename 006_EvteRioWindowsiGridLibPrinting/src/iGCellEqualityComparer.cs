/*
 * Compares grid cells only by row and column index, so two cell objects at the same position count
 * as one key in hashed collections.
 */
using System.Collections.Generic;

#region iGCellEqualityComparer+class

namespace EvteRio.Windows.iGridLib.Printing
{
    internal class iGCellEqualityComparer : IEqualityComparer<iGCell>
    {
        public bool Equals(iGCell x, iGCell y)
        {
            return x.RowIndex == y.RowIndex && x.ColIndex == y.ColIndex;
        }

        public int GetHashCode(iGCell obj)
        {
            // The column is rotated 16 bits so it lands in the high half before the XOR; row 3,
            // column 1 gives 3 ^ 65536 = 65539.
            return obj.RowIndex ^ RotateLeft(obj.ColIndex, 16);
        }

        private int RotateLeft(int value, int count)
        {
            return (value << count) | (value >> (32 - count));
        }
    }
}

#endregion
