/*
 * Pairs a page index with a row index in one small value type, so assigning it copies both
 * numbers.
 */
using System.Drawing.Design;
using System.Windows.Forms;
using System.Windows.Forms.Design;
using System.Windows.Forms.ComponentModel.Com2Interop;
using System.Security.Permissions;
using Microsoft.Win32;

namespace EvteRio.Windows.iGridLib
{
    internal struct iGRowNavigator
    {
        public int PageIndex, RowIndex;
        /// <summary>
        /// Stores both indexes as given, without range checking.
        /// </summary>
        public iGRowNavigator(int pageIndex, int rowIndex)
        {
            this.PageIndex = pageIndex;
            this.RowIndex = rowIndex;
        }
    }

}
