/*
 * Holds database connection strings and server, instance and database names as value types nested
 * in an otherwise empty class. The OVH server record has the same fields as IstanzaServer except
 * the licence database name.
 */
using System;
using Microsoft.VisualBasic;
namespace CALRIRIA.STRUTTURE
{
    public class XmlConfig
    {
        #region COSTRUTTORE CLASSE
        public XmlConfig() { }
        #endregion

        #region STRUCT Connection String + PROPERTY
        public struct ConnectionString
        {
            public String StringaDati;
            public String StringaLicenze;
            public String StringaDati_Storico;
            public String StringaServerOVH;
            /// <summary>
            /// Set once, to the current year, when the type initializes; a process still running
            /// after New Year keeps the old year unless code assigns it.
            /// </summary>
            public static int AnnoSocialeGlobale = DateAndTime.Now.Year;
        };
        #endregion

        #region STRUCT IstanzaServer (INFO SERVER ISTANZA DB)
        public struct IstanzaServer
        {
            public String NomeServer;
            public String NomeInstanza;
            public String NomeDB;
            public String NomeDBLicenze;
        };
        #endregion

        #region STRUCT IstanzaServer (INFO SERVER ISTANZA DB)
        public struct IstanzaServerOVH
        {
            public String NomeServer;
            public String NomeInstanza;
            public String NomeDB;
        };
        #endregion

    }//END STRUCT
}//END NAMESPACE
