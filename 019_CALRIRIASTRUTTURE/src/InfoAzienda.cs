/*
 * Holds company-wide values as static fields of a nested struct, so every caller shares one copy
 * without an instance; they start as an empty province, an agency id of -1 and a new
 * INTESTAZIONE_STAMPA.
 */
using System;
using System.Security;
using System.Security.Cryptography;
using System.Windows.Forms;
using CALRIRIA.ENTITA.LIC;

namespace CALRIRIA.STRUTTURE
{
    public class InfoAzienda
    {

        #region COSTRUTTORE CLASSE
        public InfoAzienda() { }
        #endregion

        #region STRUCTURE INFO AZIENDA
        public struct Azienda
        {
            public static String Provincia = "";
            public static Int32 IdAgenzia = -1;
            public static INTESTAZIONE_STAMPA IntestazioneStampa = new INTESTAZIONE_STAMPA();
        }
        #endregion
    }//END STRUCT
}//END NAMESPACE
