using System;
using System.Security;
using System.Security.Cryptography;
using System.Windows.Forms;
using CALRIRIA.STRUTTURE.CARTELLE;

namespace CALRIRIA.STRUTTURE
{
    /// <summary>
    /// Container for the shared province list.
    /// </summary>
    public class Province
    {
        #region COSTRUTTORE CLASSE
        public Province() { }
        #endregion

        #region STRUCTURE MODULO PROVINCE (Struct Province)
        //GESTIONE STRUCT PER TABELLA PROVINCE
        public struct ModuleProvince
        {
            /// <summary>
            /// Stays null until it is loaded; check Flag_StrutturaProvinceCaricata first.
            /// </summary>
            public static TipoScuola.Province[] ElencoProvince_Scuole = null; //Crea una struttura che contenga l'elenco delle province
            /// <summary>
            /// Must be set to true only after ElencoProvince_Scuole has been filled.
            /// </summary>
            public static Boolean Flag_StrutturaProvinceCaricata = false;
        };

        #endregion


    }//END STRUCT

}//END NAMESPACE
