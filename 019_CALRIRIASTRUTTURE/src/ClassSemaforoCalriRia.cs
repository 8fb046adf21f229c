/*
 * Declares two name-and-flag pairs, one for local and one for remote tables, nested in an
 * otherwise empty class; they have identical fields but are distinct types, so one cannot be
 * assigned to the other.
 */
using System;
using System.Runtime.CompilerServices;
using System.Security;
using System.Security.Cryptography;
using System.Windows.Forms;





namespace CALRIRIA.STRUTTURE
{
    public class Semaforo
    {
        #region COSTRUTTORE CLASSE
        public Semaforo() { }
        #endregion

        #region STRUCT MODULO TABELLE (Struct Semaforo)
        public struct TabelleLocali
        {
            public String NomeFunzione;
            public Boolean Valore;
        }
        public struct TabelleRemote
        {
            public String NomeFunzione;
            public Boolean Valore;
        }
        #endregion

    }//END STRUCT
}//END NAMESPACE
