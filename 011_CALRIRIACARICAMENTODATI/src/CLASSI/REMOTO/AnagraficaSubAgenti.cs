/*
 * Pushes local sub-agent records to a remote table, either a single login or the whole cached list
 * for an agency. Both paths read the local data and delete the matching remote rows. They then
 * reshape a copy of the local DataTable, adding Idagenzia and dropping isLoggato, DataLogin,
 * DataLogOut and Denominazione, and pass it to a bulk insert. Every database call reports failure
 * only by leaving text in iErrore, so each call is preceded by clearing it and followed by a
 * check. The whole-list path saves the remote rows first so it can reinsert them if the new insert
 * fails.
 */
using CALRIRIA.DATABASE.Mapping.DATI.TBL;
using CALRIRIA.STRUTTURE.InfoDataTable.DATI;
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;

using CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.TBL;
using XmlConfig = CALRIRIA.STRUTTURE.XmlConfig;
using InfoDataTable = CALRIRIA.STRUTTURE.InfoDataTable;



namespace CALRIRIA.CARICAMENTODATI.CLASSI.REMOTO
{
    public class AnagraficaSubAgenti
    {
        #region METODI
        /// <summary>
        /// Copies one local sub-agent, found by login, to the remote table for the given agency,
        /// replacing any remote row with the same agency and login. Returns false if the local user
        /// is missing or the delete or the insert reports an error.
        /// </summary>
        public static bool InviaSingoloAgente_ToRemoto(int idAgenzia, string iLogin,string iPassword,string iEmail,ref string iErrore)
        {
            iErrore = "";

            CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_ANAGRAFICA_SUBAGENTE _cAnagrafica = new CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_ANAGRAFICA_SUBAGENTE();
            CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_ANAGRAFICA_SUBAGENTE _cAnagraficaLocale = new CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_ANAGRAFICA_SUBAGENTE();
            _cAnagraficaLocale.Login = iLogin;
            // Only Login is set on the local mapping instance, so the lookup is by login. A null
            // result and an empty result are both reported as not found.
            DataTable dtAgenti = _cAnagraficaLocale._GetRecord(_cAnagraficaLocale, "", true, ref iErrore);
            if (dtAgenti == null || dtAgenti.Rows.Count == 0)
            {
                iErrore = "Utenza Locale  <b>Non Trovata</b>";
                return false;
            }

            _cAnagrafica.Idagenzia = idAgenzia;
            _cAnagrafica.Login = iLogin;

                iErrore = "";
                 
                // Removes the remote row for this agency and login before the insert, so on
                // success the remote table holds only the row sent below for that pair.
                _cAnagrafica._Cancella_ByIdAgenziaELogin(_cAnagrafica, XmlConfig.ConnectionString.AnnoSocialeGlobale, false, ref iErrore);
                if (!string.IsNullOrEmpty(iErrore))
                    return false;

                DataTable dt = dtAgenti.AsDataView().ToTable();
                dt.Columns.Add("Idagenzia", typeof(System.Int32));
                // Remove throws when a column is absent, so the local result must contain all four
                // of these columns.
                dt.Columns.Remove("isLoggato");
                dt.Columns.Remove("DataLogin");
                dt.Columns.Remove("DataLogOut");
                dt.Columns.Remove("Denominazione");

                

                    // Only the first row is edited. The copy already holds the same values as
                    // dtAgenti row 0, so of these assignments only Password, Email and idAgenzia
                    // change anything.
                    dt.Rows[0]["Password"] = iPassword;
                    dt.Rows[0]["Email"] = iEmail;
                    dt.Rows[0]["Cognome"] = dtAgenti.Rows[0]["Cognome"];
                    dt.Rows[0]["DataNasc"] = dtAgenti.Rows[0]["DataNasc"];
                    dt.Rows[0]["Indirizzo"] = dtAgenti.Rows[0]["Indirizzo"];
                    dt.Rows[0]["Cap"] = dtAgenti.Rows[0]["Cap"];
                    dt.Rows[0]["IdComune"] = dtAgenti.Rows[0]["IdComune"];
                    dt.Rows[0]["IdProvincia"] = dtAgenti.Rows[0]["IdProvincia"];
                    dt.Rows[0]["Cellulare"] = dtAgenti.Rows[0]["Cellulare"];
                    dt.Rows[0]["CodFisc"] = dtAgenti.Rows[0]["CodFisc"];
                    dt.Rows[0]["PIva"] = dtAgenti.Rows[0]["PIva"];
                    dt.Rows[0]["Annullato"] = dtAgenti.Rows[0]["Annullato"];
                    dt.Rows[0]["TipoSubAgente"] = dtAgenti.Rows[0]["TipoSubAgente"];
                    dt.Rows[0]["AttivaScadenzaPwd"] = dtAgenti.Rows[0]["AttivaScadenzaPwd"];
                    dt.Rows[0]["DataScadenzaPwd"] = dtAgenti.Rows[0]["DataScadenzaPwd"];
                    dt.Rows[0]["isDeleted"] = dtAgenti.Rows[0]["isDeleted"];
                    dt.Rows[0]["NumTessera"] = dtAgenti.Rows[0]["NumTessera"];
                    // DataColumnCollection falls back to a case-insensitive match, so idAgenzia
                    // here fills the Idagenzia column added above.
                    dt.Rows[0]["idAgenzia"] = idAgenzia;

                iErrore = "";
                _cAnagrafica._InsertMassivo(ref dt, XmlConfig.ConnectionString.AnnoSocialeGlobale, false, ref iErrore);

                if(!string.IsNullOrEmpty(iErrore))
                    return false;
                return true;
           

        }

        /// <summary>
        /// Runs only when AnnoSocialeGlobale is 2023 or later and the agency id is 825 or 829.
        /// Otherwise it returns false with iErrore empty, which is how a caller tells a call that
        /// does not apply from a failure, since a failure leaves text in iErrore.
        /// </summary>
        public static bool InviaSincronizzaAgenti_ToRemoto(int iidAgenzia, ref string iErrore)
        {
            if (XmlConfig.ConnectionString.AnnoSocialeGlobale>=2023 && (iidAgenzia == 825 || iidAgenzia == 829))
            {
                // ok propago
                iErrore = "";
                // The shared sub-agent table is loaded on first use only; later calls send
                // whatever is already cached.
                if (InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti == null)
                    SubAgenti.CaricaTuttiiSubAgenti(true);
                DataTable dtSubagenti = InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti;

                CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_ANAGRAFICA_SUBAGENTE _cAnagrafica = new CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_ANAGRAFICA_SUBAGENTE();
               
                _cAnagrafica.Idagenzia = iidAgenzia;
                //
                //effettuo un salvataggion temporaneo
                //
                DataTable dtTempSalvataggio = _cAnagrafica._GetRecord(_cAnagrafica, XmlConfig.ConnectionString.AnnoSocialeGlobale, false, ref iErrore);
                if (!string.IsNullOrEmpty(iErrore))
                    return false;
                
                iErrore = "";
                // Deletes every remote row of the agency. From here until the insert succeeds or
                // the restore runs, the remote table has no rows for it.
                _cAnagrafica._Cancella_ByIdAgenzia(_cAnagrafica, XmlConfig.ConnectionString.AnnoSocialeGlobale, false, ref iErrore);
                if (!string.IsNullOrEmpty(iErrore))
                    return false;
               

                DataTable dt = dtSubagenti.AsDataView().ToTable();
                dt.Columns.Add("Idagenzia", typeof(System.Int32));
                dt.Columns.Remove("isLoggato");
                dt.Columns.Remove("DataLogin");
                dt.Columns.Remove("DataLogOut");
                dt.Columns.Remove("Denominazione");

                // Select("1=1") returns all rows. With an empty cache the loop is skipped and an
                // empty table is inserted, leaving the agency with no remote rows.
                List<DataRow> lstRows = dt.Select("1=1").ToList();

                if (lstRows.Count > 0)
                    lstRows.ForEach(r =>
                    {

                        r["Idagenzia"] = iidAgenzia;

                    });

                iErrore = "";
                _cAnagrafica._InsertMassivo(ref dt, XmlConfig.ConnectionString.AnnoSocialeGlobale, false, ref iErrore);

                if (!string.IsNullOrEmpty(iErrore))
                {
                   
                    // Reinserts the rows saved before the delete. This reuses iErrore, so the
                    // caller afterwards reads whatever this second insert leaves there; the method
                    // returns false in either case.
                    _cAnagrafica._InsertMassivo(ref dtTempSalvataggio, XmlConfig.ConnectionString.AnnoSocialeGlobale, false, ref iErrore);
                    return false;
                }
                
                return true;
            }
             else
            {
                iErrore = "";           
            }

            return false;
        }

        #endregion //METODI
    }
}
