/*
 * Keeps the logged-in user as static fields of a nested struct, so the process holds one current
 * user that any code can read or overwrite, plus a small per-instance branch record.
 */
using System;
using System.Collections.Generic;
using System.Security;
using System.Security.Cryptography;
using System.Windows.Forms;
using CALRIRIA.ENTITA.LIC;
using Microsoft.VisualBasic;

namespace CALRIRIA.STRUTTURE
{
    public class Utente
    {
        #region COSTRUTTORE CLASSE
        public Utente() { }
        #endregion

        #region STRUCTURE UTENTE
        public struct UtenteConnesso
        {
            public static Int32 IdLogin;
            public static Int32 Fk_Soggetto;
            /// <summary>
            /// Defaults to DateTime.MinValue until assigned, as IdLogin defaults to 0.
            /// </summary>
            public static DateTime DataLogin;
            public static String Fk_Ruolo;
            public static String Ruolo;
            public static String Codice;
            public static String Login;
            public static String Mail;
            public static String Denominazione;
            public static Boolean isSubAgente;

            public static String NomePc;


            public static Int32 GestioneAgenti;

            /// <summary>
            /// Null until a list is assigned, unlike the value-type fields above.
            /// </summary>
            public static List<MODULI_AGENZIA_LICENZIATARIA> Moduli;


        };
        #endregion

        #region STRUCTURE Filiale (VENDITA AI PRIVATI)
        public struct Filiale
        {
            public int id;
            public string Descrizione;

        };
        #endregion

    }//END STRUCT
}//END NAMESPACE
