/*
 * Loads reference tables (towns, protocols, provinces, regions, ministerial subjects, school
 * sites) through the database mapping classes into shared static DataTable and DataView fields
 * under STRUTTURE.InfoDataTable.DATI. It also fills parallel autocomplete string lists for towns
 * and provinces. The lookup helpers answer by id by setting a RowFilter on those shared views, so
 * the matching loader must have run first. Several school queries build an SQL fragment that
 * limits a logged-in sub-agent to the school codes listed in ZonaAgenti for that login.
 * CaricaSediScolastiche turns the per-province school-type flags filled by
 * AgenzieProvince.CaricaAgenzieProvinceElenco into a province list plus a per-type CodSede filter.
 */
using System;
using System.Data;
using System.Windows.Forms;
using System.Linq;

using CALRIRIA.DATABASE;
using Mapping = CALRIRIA.DATABASE.Mapping;
using CALRIRIA.STRUTTURE;
using InfoDataTable = CALRIRIA.STRUTTURE.InfoDataTable;
//  Carica informazioni  relative a...
// Tabella Comuni
namespace CALRIRIA.CARICAMENTODATI
{
    /// <summary>
    /// Town table loader plus an id-to-name lookup over the shared town view.
    /// </summary>
    public class Comuni
    {
        private static string _GenericError = "";
        /// <summary>
        /// One mapping instance held by the class and reused by every CaricaComuni call.
        /// </summary>
        static Mapping.DATI.TBL.TBL_COMUNI _cComuni = new Mapping.DATI.TBL.TBL_COMUNI();
        public static void CaricaComuni()
        {
            _GenericError = "";
            STRUTTURE.InfoDataTable.DATI.Comuni._DTComuni = _cComuni._GetRecord(_cComuni, false, "", ref _GenericError);
            // CaseSensitive false makes string comparisons in this table's filters and searches
            // ignore case.
            STRUTTURE.InfoDataTable.DATI.Comuni._DTComuni.CaseSensitive = false;
            STRUTTURE.InfoDataTable.DATI.Comuni._DwComuni = STRUTTURE.InfoDataTable.DATI.Comuni._DTComuni.AsDataView();
            // The id list and the name list each receive one entry per row, in row order, so index
            // k in both refers to the same town.
            foreach (DataRow dw in STRUTTURE.InfoDataTable.DATI.Comuni._DTComuni.Rows)
            {
                STRUTTURE.InfoCollectionString.ObtaFen.Comuni.AutocompletamentoIdComuni.Add(dw["IDComune"].ToString());
                STRUTTURE.InfoCollectionString.ObtaFen.Comuni.AutocompletamentoDescrizioneComuni.Add(dw["Comune"].ToString());
            }
        }


        /// <summary>
        /// Looks up a town name by id through a RowFilter on the shared view, so CaricaComuni must
        /// have run first. Example: 42 gives the filter " IdComune=42". Exactly one match returns
        /// its trimmed Comune and clears the filter; no match or a repeated id returns an empty
        /// string.
        /// </summary>
        public static string GetComune(int iidComune)
        {
            STRUTTURE.InfoDataTable.DATI.Comuni._DwComuni.RowFilter = "";
            STRUTTURE.InfoDataTable.DATI.Comuni._DwComuni.RowFilter = " IdComune=" + iidComune;
            if (STRUTTURE.InfoDataTable.DATI.Comuni._DwComuni.Count == 1)
            {
                string strComune = STRUTTURE.InfoDataTable.DATI.Comuni._DwComuni[0]["Comune"].ToString().Trim();
                STRUTTURE.InfoDataTable.DATI.Comuni._DwComuni.RowFilter = "";
                return strComune;
            }
            else
                return "";
        }
    }

    public class Protocollo
    {
        private static string _GenericError = "";

        /// <summary>
        /// Loads the protocol table when the table is missing or empty, when its view shows no
        /// rows, or when iFlagForzaCaricamento is true; otherwise the cached data is kept.
        /// </summary>
        public static void CaricaDatiprotocollo(bool iFlagForzaCaricamento)
        {
            bool bFlagEseguiCaricamentoDati = false;
            // The || short-circuits, so the view's Count is read only when the table exists and
            // has rows.
            if ((InfoDataTable.DATI.Protocollo._DtProtocollo == null || InfoDataTable.DATI.Protocollo._DtProtocollo.Rows.Count == 0) || (InfoDataTable.DATI.Protocollo._DwProtocollo.Count == 0))
                bFlagEseguiCaricamentoDati = true;
            else if (iFlagForzaCaricamento)
                bFlagEseguiCaricamentoDati = true;
            if (bFlagEseguiCaricamentoDati)
            {
                Mapping.DATI.TBL.TBL_Protocollo _Prot = new Mapping.DATI.TBL.TBL_Protocollo();
                _GenericError = "";
                STRUTTURE.InfoDataTable.DATI.Protocollo._DtProtocollo = _Prot._GetRecord(_Prot, false, "", ref _GenericError);
                STRUTTURE.InfoDataTable.DATI.Protocollo._DwProtocollo = STRUTTURE.InfoDataTable.DATI.Protocollo._DtProtocollo.AsDataView();
            }
        }

        /// <summary>
        /// Asks the protocol mapping to update the printed flag of protocol INumProt; any error
        /// comes back in iErrore, and the cached protocol table is not reloaded.
        /// </summary>
        public static void SetFlagStampato(int INumProt, ref string iErrore)
        {
            Mapping.DATI.TBL.TBL_Protocollo _Prot = new Mapping.DATI.TBL.TBL_Protocollo();
            _Prot._UpdateFlagStampato(INumProt, ref iErrore);
            _GenericError = "";
        }
    }

    // Tabella Province
    public class Province
    {
        
        private static string _GenericError = "";
        static Mapping.DATI.TBL.TBL_Province _cProvince = new Mapping.DATI.TBL.TBL_Province();
        /// <summary>
        /// Loads all provinces with case-insensitive comparisons and fills three parallel
        /// autocomplete lists (id, NomeProvincia and the Provincia code), with one entry per row in
        /// each, in row order.
        /// </summary>
        public static void CaricaProvince()
        {
            _GenericError = "";
            InfoDataTable.DATI.Province._DtProvince = _cProvince._GetRecord(_cProvince, ref _GenericError);
            InfoDataTable.DATI.Province._DtProvince.CaseSensitive = false;
            InfoDataTable.DATI.Province._DwProvince = InfoDataTable.DATI.Province._DtProvince.AsDataView();
            foreach (DataRow dw in InfoDataTable.DATI.Province._DtProvince.Rows)
            {
                STRUTTURE.InfoCollectionString.ObtaFen.Province.AutocompletamentoIdProvince.Add(dw["IDProvincia"].ToString());
                STRUTTURE.InfoCollectionString.ObtaFen.Province.AutocompletamentoDescrizioneProvince.Add(dw["NomeProvincia"].ToString());
                STRUTTURE.InfoCollectionString.ObtaFen.Province.AutocompletamentoTargaProvince.Add(dw["Provincia"].ToString());
            }
       }

        /// <summary>
        /// Returns the Provincia column of the single row with the given IDProvincia, or an empty
        /// string when the filtered view has zero or several rows. Unlike GetComune, the value is
        /// not trimmed. CaricaProvince must have run first.
        /// </summary>
        public static string GetTargaProvincia(int iidProvincia)
        {
            InfoDataTable.DATI.Province._DwProvince.RowFilter = "";
            InfoDataTable.DATI.Province._DwProvince.RowFilter = " IDProvincia=" + iidProvincia;
            if (InfoDataTable.DATI.Province._DwProvince.Count == 1)
            {
                string strProvincia = InfoDataTable.DATI.Province._DwProvince[0]["Provincia"].ToString();
                InfoDataTable.DATI.Province._DwProvince.RowFilter = "";
                return strProvincia;
            }
            else
                return "";
        }
    }

    // Tabella Regioni
    
    public class Regioni
    {
        private static string _GenericError = "";
        static Mapping.DATI.TBL.TBL_Regioni _cRegione = new Mapping.DATI.TBL.TBL_Regioni();
        /// <summary>
        /// Loads all regions into the shared region table and view with case-insensitive
        /// comparisons, passing "Regione" as the string argument.
        /// </summary>
        public static void CaricaRegioni()
        {            
            _GenericError = "";
            InfoDataTable.DATI.Regioni._DtRegioni = _cRegione._GetRecord(_cRegione,false, "Regione", ref _GenericError);
            InfoDataTable.DATI.Regioni._DtRegioni.CaseSensitive = false;
            InfoDataTable.DATI.Regioni._DwRegioni = InfoDataTable.DATI.Regioni._DtRegioni.AsDataView();
       }
        /// <summary>
        /// Reads the province view, not the region data, so it needs CaricaProvince loaded and
        /// gives the same result as Province.GetTargaProvincia.
        /// </summary>
        public static string GetTargaProvincia(int iidProvincia)
        {
            InfoDataTable.DATI.Province._DwProvince.RowFilter = "";
            InfoDataTable.DATI.Province._DwProvince.RowFilter = " IDProvincia=" + iidProvincia;
            if (InfoDataTable.DATI.Province._DwProvince.Count == 1)
            {
                string strProvincia = InfoDataTable.DATI.Province._DwProvince[0]["Provincia"].ToString();
                InfoDataTable.DATI.Province._DwProvince.RowFilter = "";
                return strProvincia;
            }
            else
                return "";
        }
    }
    public class Scuole
    {
        private static string _GenericError = "";

        /// <summary>
        /// Returns the school-head hierarchy for the given province, town, site code and year,
        /// passing the grouping and protocol-number flags straight through to the mapping call.
        /// </summary>
        public static DataTable BindPresidenzeGerarchiche(int idProvincia, int idComune, String iCodSede, int iAnnoSociale, bool iRagrDataProtocollo, bool iFlagNProt)
        {
            bool isSubAgenteClass = true;
            _GenericError = "";
            string strSql = "";
            Mapping.DATI.TBL.TBL_Scuole _Scuole = new Mapping.DATI.TBL.TBL_Scuole();


            // Only a sub-agent gets a filter: schools whose CodScuola appears as CodMeccanografico
            // in ZonaAgenti for the logged-in IdLogin. Other users get an empty fragment. The
            // fragment starts with AND, so it can only follow an existing condition.
            if ((STRUTTURE.Utente.UtenteConnesso.isSubAgente) == false)
            {
                strSql = "";
            }
            else
            {
                if ((STRUTTURE.Utente.UtenteConnesso.isSubAgente) == isSubAgenteClass)
                {
                    strSql = " and  Scuole.CodScuola IN (                           Select CodMeccanografico                              from ZonaAgenti                             where IdSubAgente=" + STRUTTURE.Utente.UtenteConnesso.IdLogin + ")  ";
                }
            }


            return _Scuole._GetGerarchiaPresidenze(idProvincia, idComune, iCodSede, iRagrDataProtocollo, iFlagNProt, strSql, "", iAnnoSociale, ref _GenericError);
        }

        /// <summary>
        /// Returns the school-head list for a province and town. A user who is not a sub-agent may
        /// narrow it to a sub-agent's zone through idSubAgente; a sub-agent is always limited to
        /// their own IdLogin, and the parameter is ignored.
        /// </summary>
        public static DataTable BindPresidenze(int idProvincia, int idComune, string idSubAgente)
        {
            bool isSubAgenteClass = true;
            _GenericError = "";
            string strSql = "";
            Mapping.DATI.TBL.TBL_Scuole _Scuole = new Mapping.DATI.TBL.TBL_Scuole();


            if ((STRUTTURE.Utente.UtenteConnesso.isSubAgente) == false)
            {
                int iIdSubAgente;
                // Only text that parses as an integer reaches the SQL: "12" adds IdSubAgente=12,
                // while "" or "abc" leaves the fragment empty and no zone filter applies.
                if (idSubAgente.Trim().Length > 0 && int.TryParse(idSubAgente.Trim(), out iIdSubAgente))
                    strSql = " and  Scuole.CodScuola IN (                           Select CodMeccanografico                              from ZonaAgenti                             where IdSubAgente=" + iIdSubAgente + ")  ";
                else
                    strSql = "";
            }
            else
            {
                if ((STRUTTURE.Utente.UtenteConnesso.isSubAgente) == isSubAgenteClass)
                {
                    strSql = " and  Scuole.CodScuola IN (                           Select CodMeccanografico                              from ZonaAgenti                             where IdSubAgente=" + STRUTTURE.Utente.UtenteConnesso.IdLogin + ")  ";
                }
            }
            _GenericError = "";
            return _Scuole._GetElencoPresidenze(idProvincia, idComune, strSql, "", ref _GenericError);
        }

    }

    public class MaterieMinisteriali
    {
        static Mapping.DATI.TBL.TBL_MaterieMinisteriali _CMaterieMinisteriali = null;
        private static string _GenericError = "";
        /// <summary>
        /// Loads the ministerial subjects, passing " descri" as the string argument, when the
        /// cached table is null or empty or iFlagForza is true. A new mapping object is created on
        /// every call, even when nothing is loaded.
        /// </summary>
        public static void CaricaDati(bool iFlagForza, ref string ierrore)
        {
            _GenericError = "";
            _CMaterieMinisteriali = new Mapping.DATI.TBL.TBL_MaterieMinisteriali();


            if ((InfoDataTable.DATI.MaterieMinisteriali._DtElencoMaterieMinisteriali != null && InfoDataTable.DATI.MaterieMinisteriali._DtElencoMaterieMinisteriali.Rows.Count != 0) == false || iFlagForza == true)
            {
                InfoDataTable.DATI.MaterieMinisteriali._DtElencoMaterieMinisteriali = _CMaterieMinisteriali._GetRecord(_CMaterieMinisteriali, " descri",  ref _GenericError);
                // ierrore is overwritten only when the load reported non-blank error text;
                // otherwise the caller's value is left as it was.
                if (_GenericError.Trim().Length > 0) 
                    ierrore = _GenericError;
                InfoDataTable.DATI.MaterieMinisteriali._DwElencoMaterieMinisteriali = InfoDataTable.DATI.MaterieMinisteriali._DtElencoMaterieMinisteriali.AsDataView();
            }
            
        }

    }


    public class SediScolatiche
    {
        private static string _GenericError = "";
       
        /// <summary>
        /// Loads the school sites of one province and town for the global social year into the
        /// shared presidency table and view, and returns that same table. A user who is not a
        /// sub-agent gets only sites whose CodSede occurs in Scuole; a sub-agent gets only sites
        /// whose schools lie in their ZonaAgenti zone.
        /// </summary>
        public static DataTable BindPresidenze(int idProvincia,int idComune)
        {
            bool isSubAgenteClass = true;
            _GenericError = "";
            string strSql = "";
            Mapping.DATI.TBL.TBL_SediScolastiche _cSediScolastiche = new Mapping.DATI.TBL.TBL_SediScolastiche();
            _cSediScolastiche.IdComune = idComune;
            _cSediScolastiche.IdProvincia = idProvincia;

            if ((STRUTTURE.Utente.UtenteConnesso.isSubAgente) == false)
            {
                strSql = " AND CodSede IN (Select CodSede from Scuole )";
            }
            else
            {
                if ((STRUTTURE.Utente.UtenteConnesso.isSubAgente) == isSubAgenteClass)
                {
                    strSql = " CodSede IN (Select CodSede               from Scuole              Where CodScuola in (                            Select CodMeccanografico                              from ZonaAgenti                             where IdSubAgente=" + STRUTTURE.Utente.UtenteConnesso.IdLogin + @"             )  )";
                }
            }
            InfoDataTable.DATI.SediScolatistiche._DtPresidenze = _cSediScolastiche._GetRecord(_cSediScolastiche, STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale, strSql, "", ref _GenericError);
            InfoDataTable.DATI.SediScolatistiche._DwPresidenze = InfoDataTable.DATI.SediScolatistiche._DtPresidenze.AsDataView();
            return InfoDataTable.DATI.SediScolatistiche._DtPresidenze;
        }


        /// <summary>
        /// Loads the school sites of the provinces in ElencoProvince_Scuole for the global social
        /// year, filtered by the school types recorded for each province; the result replaces the
        /// shared site table and view.
        /// </summary>
        public static void CaricaSediScolastiche(ref string ierrore)
        {
            _GenericError = "";
            Mapping.DATI.TBL.TBL_SediScolastiche _cSediScolastiche = new Mapping.DATI.TBL.TBL_SediScolastiche();

            //CREA LA STRINGA SQL PER CARICARE LE SEDI DELLE SCUOLE CONSIDERANDO LE PROVINCE
            //IMPOSTATE PER LCONCESSIONARIO
            string strSqlSede = "AND SediScolastiche.IdProvincia in (";
            // Only entries with a positive IdProvincia enter the IN list. Example: entries 5 and 7
            // give "AND SediScolastiche.IdProvincia in (5,7)" once the trailing comma is replaced
            // by the closing bracket. With no such entry, the fragment becomes empty.
            for (int i = 0; i <= STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole.Length - 1; i++)
            {
                if (STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].IdProvincia> 0)
                {
                    strSqlSede = strSqlSede + STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].IdProvincia.ToString().Trim() + ",";
                }
            }
            if (strSqlSede.EndsWith(",")==true)
            {
                strSqlSede = strSqlSede.Substring(0, strSqlSede.Trim().Length - 1) + ")";
            }
            else
	        {
                strSqlSede = "";
	        }

            string strSqlFiltroProvinceCodSede=""; 
            for (int i = 0; i <= STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole.Length - 1; i++)
            {
                string strSigla = STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].SiglaProvincia;
                // Entries without a SiglaProvincia add no type clause. Doubling apostrophes keeps
                // the code valid inside the SQL string literals built below.
                if (strSigla != null)
                {
                        strSigla = strSigla.Replace("'", "''");
                        // Each province adds one clause, chosen by which of SU, MM and EE it has.
                        // None set adds nothing.
                        if (STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].ScuoleSU == true && STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].ScuoleMM == true && STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].ScuoleEE == true)
                        { //Ci sono scuole di ogni tipo: includo tutta la provincia.
                            strSqlFiltroProvinceCodSede = strSqlFiltroProvinceCodSede + " OR (SediScolastiche.IdProvincia=" + STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].IdProvincia + ")";
                        }
                        // When SU is set, the clause includes the province and excludes the
                        // missing lower types with AND NOT. Without MM and EE, the IC prefix is
                        // excluded too.
                        if (STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].ScuoleSU == true && STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].ScuoleMM == true && STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].ScuoleEE == false)
                        {
                            // Example: province 5 with code AB holding SU and MM adds " OR
                            // (SediScolastiche.IdProvincia=5 AND NOT ( CodSede like 'ABEE%'))".
                            strSqlFiltroProvinceCodSede = strSqlFiltroProvinceCodSede + " OR (SediScolastiche.IdProvincia=" + STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].IdProvincia + " AND NOT ( CodSede like '" + strSigla + "EE%'))";
                        }
                        if (STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].ScuoleSU == true && STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].ScuoleMM == false && STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].ScuoleEE == true)
                        {
                            strSqlFiltroProvinceCodSede = strSqlFiltroProvinceCodSede + " OR (SediScolastiche.IdProvincia=" + STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].IdProvincia + " AND NOT (CodSede like '" + strSigla + "MM%'))";
                        }
                        if (STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].ScuoleSU == true && STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].ScuoleMM == false && STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].ScuoleEE == false)
                        {
                            strSqlFiltroProvinceCodSede = strSqlFiltroProvinceCodSede + " OR (SediScolastiche.IdProvincia=" + STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].IdProvincia + " AND NOT (CodSede like '" + strSigla + "MM%' OR CodSede like '" + strSigla + "EE%' OR CodSede like '" + strSigla + "IC%'))";
                        }
                        // Without SU, the clause does not test IdProvincia; it matches site codes
                        // by prefix, taking IC-prefixed codes along with the lower types held.
                        // When the IN list above is not empty, it still confines rows to the
                        // listed provinces.
                        if (STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].ScuoleSU == false && STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].ScuoleMM == true && STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].ScuoleEE == true)
                        {
                            strSqlFiltroProvinceCodSede = strSqlFiltroProvinceCodSede + " OR (CodSede like '" + strSigla + "MM%' OR CodSede like '" + strSigla + "EE%' OR CodSede like '" + strSigla + "IC%')";
                        }
                        if (STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].ScuoleSU == false && STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].ScuoleMM == true && STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].ScuoleEE == false)
                        {
                            strSqlFiltroProvinceCodSede = strSqlFiltroProvinceCodSede + " OR ( CodSede like '" + strSigla + "MM%' OR CodSede like '" + strSigla +"IC%')";
                        }
                        if (STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].ScuoleSU == false && STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].ScuoleMM == false && STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].ScuoleEE == true)
                        {
                            strSqlFiltroProvinceCodSede = strSqlFiltroProvinceCodSede + " OR ( CodSede like '" + strSigla + "EE%' OR CodSede like '" + strSigla + "IC%')";
                        }
                        if (STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].ScuoleSU == false && STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].ScuoleMM == false && STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i].ScuoleEE == false)
                        {
                       }
                }
            }
            // A leading OR is stripped and the rest is wrapped as " AND (...)", so the first
            // inclusion clause attaches with AND. Every clause begins with OR, so all provinces
            // are grouped inside that one AND.
            if (strSqlFiltroProvinceCodSede.Trim().Length>0)
            {
                // Example: " OR (A) OR (B)" trims to "OR (A) OR (B)", loses its first two
                // characters and becomes " AND ( (A) OR (B))", which is appended after the IN
                // list. When no province adds a clause, only the IN list filters the sites.
                if (strSqlFiltroProvinceCodSede.Trim().StartsWith("OR") == true)
                {
                    strSqlFiltroProvinceCodSede = strSqlFiltroProvinceCodSede.Trim().Substring(2, strSqlFiltroProvinceCodSede.Trim().Length - 2);
                    strSqlFiltroProvinceCodSede = " AND (" + strSqlFiltroProvinceCodSede + ")";
                }
                strSqlSede = strSqlSede + " " + strSqlFiltroProvinceCodSede;
            }
            _GenericError = "";
            InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche = _cSediScolastiche._GetRecord(_cSediScolastiche, STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale, strSqlSede, "", ref _GenericError);
            // ierrore changes only when the load reports non-blank error text.
            if (_GenericError.Trim().Length > 0) 
                ierrore = _GenericError;
            InfoDataTable.DATI.SediScolatistiche._DwSediScolastiche = InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche.AsDataView();
        }
    }
}
