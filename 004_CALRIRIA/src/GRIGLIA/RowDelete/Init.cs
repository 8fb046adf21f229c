/*
 * Holds a shared error message and error flag for row deletion as static fields.
 */
using System;

namespace CALRIRIA.GRIGLIA.RowDelete
{
    public static class Init
    {
        public static String _Errore = "";
        public static bool _WithErrore = false;
    }
}
