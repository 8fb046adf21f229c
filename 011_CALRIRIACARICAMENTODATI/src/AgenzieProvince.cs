/*
 * Loads agency-province data through the database mapping classes into the shared static tables
 * and views under STRUTTURE.InfoDataTable.DATI.AgenzieProvincia. It also derives two sets of
 * school-type flags: the per-province flags in ElencoProvince_Scuole and the agency-wide flags in
 * TipoScuola.AgenziaFlag. Each loader builds a fresh mapping object, resets the shared error
 * buffer and empties the previous table. It then stores the new table with a DataView and, where
 * needed, a distinct-column projection. SediScolatiche.CaricaSediScolastiche reads the province
 * flags built here, so the list loader has to run before it.
 */
using System;
using System.Data;
using CALRIRIA.DATABASE;
using Mapping = CALRIRIA.DATABASE.Mapping;
using CALRIRIA.STRUTTURE;


namespace CALRIRIA.CARICAMENTODATI
{
    public class AgenzieProvince
    {
        /// <summary>
        /// Error text buffer shared by both loaders; each one resets it to empty and passes it by
        /// ref to its mapping call.
        /// </summary>
        private static string _GenericError = "";
        /// <summary>
        /// Reloads the agency-province list and merges its rows into ElencoProvince_Scuole, keeping
        /// one entry per distinct idProvincia, then rebuilds the distinct province table.
        /// </summary>
        public static void CaricaAgenzieProvinceElenco()
        {
            Mapping.DATI.TBL.TBL_AGENZIE_PROVINCE _AgenzieProvince = new Mapping.DATI.TBL.TBL_AGENZIE_PROVINCE();
            _GenericError = "";

            // Rows are cleared on the old table object itself, so any code still holding a
            // reference to that table sees it empty rather than stale.
            if (STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco != null && STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco.Rows.Count > 0)
            {
                STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco.Rows.Clear();
                STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco = null;
            }

            STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco = _AgenzieProvince._GetElencoProvinceAgenzia(_AgenzieProvince, false, ref _GenericError);
            STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco = STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco.AsDataView();

            // The three agency-wide flags start false on every call and are set by any row that
            // has the matching flag, so afterwards each one is the OR of that column over the
            // loaded list.
            STRUTTURE.TipoScuola.AgenziaFlag.ScuoleEE = false;
            STRUTTURE.TipoScuola.AgenziaFlag.ScuoleMM = false;
            STRUTTURE.TipoScuola.AgenziaFlag.ScuoleSU = false;
            // i follows the array length: the current length, or 1 when the array is null or
            // empty. Entries left from an earlier call are kept and matched by id, so this method
            // can only turn their flags on, never off.
            int i = (STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole == null || STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole.Length == 0) ? 1 : STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole.Length;
            for (int j = 0; j <= STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco.Count - 1; j++)
            {
                bool newProvinciaTrovata = true;
                // Trace on an empty array with rows for provinces 5, 5, 7: the first row resizes
                // to one slot (left unfilled here), then i=2 and slot 1 gets province 5. The
                // second row matches slot 1 and only ORs in its flags. The third row finds no
                // match, so i=3 and slot 2 gets province 7.
                if (STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole == null || STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole.Length == 0)
                {
                    Array.Resize(ref STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole, i);
                    newProvinciaTrovata = true;
                }
                else
                {
                    // Linear search by id. On a match, the row's true flags are ORed into both the
                    // entry and the agency-wide flags, and break stops at the first matching
                    // entry.
                    for (int z = 0; z <= STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole.Length - 1; z++)
                    {
                        if (STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[z].IdProvincia == Convert.ToInt32(STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco[j]["idProvincia"]))
                        {
                            newProvinciaTrovata = false;
                            if (Convert.ToBoolean(STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco[j]["ScuoleEE"]) == true)
                            {
                                STRUTTURE.TipoScuola.AgenziaFlag.ScuoleEE = true;
                                STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[z].ScuoleEE = true;
                            }
                            if (Convert.ToBoolean(STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco[j]["ScuoleMM"]) == true)
                            {
                                STRUTTURE.TipoScuola.AgenziaFlag.ScuoleMM = true;
                                STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[z].ScuoleMM = true;
                            }
                            if (Convert.ToBoolean(STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco[j]["ScuoleSU"]) == true)
                            {
                                STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[z].ScuoleSU = true;
                                STRUTTURE.TipoScuola.AgenziaFlag.ScuoleSU = true;
                            }

                            break;
                        }
                    }
                }
                // An unmatched province grows the array by one and fills the new last slot from
                // the row, copying all three flags as they are; i stays equal to the array length.
                if (newProvinciaTrovata == true)
                {
                    i = i + 1;
                    Array.Resize(ref STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole, i);
                    STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i - 1].IdProvincia = Convert.ToInt32(STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco[j]["idProvincia"]);
                    STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i - 1].SiglaProvincia = STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco[j]["Provincia"].ToString();
                    STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i - 1].DenominazioneProvincia = STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco[j]["NomeProvincia"].ToString();
                    STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i - 1].ScuoleEE = Convert.ToBoolean(STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco[j]["ScuoleEE"]);
                    STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i - 1].ScuoleMM = Convert.ToBoolean(STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco[j]["ScuoleMM"]);
                    STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i - 1].ScuoleSU = Convert.ToBoolean(STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco[j]["ScuoleSU"]);
                    if (STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i - 1].ScuoleEE)
                        STRUTTURE.TipoScuola.AgenziaFlag.ScuoleEE = true;
                    if (STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i - 1].ScuoleMM)
                        STRUTTURE.TipoScuola.AgenziaFlag.ScuoleMM = true;
                    if (STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole[i - 1].ScuoleSU)
                        STRUTTURE.TipoScuola.AgenziaFlag.ScuoleSU = true;
                }

            }

            // carico i DISTINT
            if (STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElencoDistint != null && STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElencoDistint.Rows.Count > 0)
                STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElencoDistint.Clear();
            // ToTable(true, ...) keeps one row per distinct NomeProvincia/Provincia pair, so a
            // province repeated across agency rows appears once.
            STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElencoDistint = STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco.AsDataView().ToTable(true, "NomeProvincia", "Provincia");
        }
        /// <summary>
        /// Reloads the full agency-province record set and its view, first emptying the old tables
        /// as the list loader does.
        /// </summary>
        public static void CaricaAgenziaProvinceCompleto()
        {
            Mapping.DATI.TBL.TBL_AGENZIE_PROVINCE _AgenzieProvince = new Mapping.DATI.TBL.TBL_AGENZIE_PROVINCE();
            _GenericError = "";

            if (STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceCompleto != null && STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceCompleto.Rows.Count > 0)
            {
                STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceCompleto.Clear();
                STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceCompleto = null;
            }
            if (STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco_CODED_Distintct != null && STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco_CODED_Distintct.Rows.Count > 0)
            {
                STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco_CODED_Distintct.Rows.Clear();
                STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco_CODED_Distintct = null;
            }
            STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceCompleto = _AgenzieProvince._GetRecord(_AgenzieProvince, false, ref _GenericError);
            STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceCompleto = STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceCompleto.AsDataView();
            // A one-column table holding each distinct Coded value once, with its own view built
            // on the next line.
            STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco_CODED_Distintct = STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceCompleto.AsDataView().ToTable(true, "Coded");
            STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco_CODED_Distintct = STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco_CODED_Distintct.AsDataView();
        }
        public static void CaricaAgenzieComuni()
        { }

        /// <summary>
        /// Returns the provinces for the given sub-agent id straight from the mapping call, without
        /// touching any shared table; error text comes back through iErrore.
        /// </summary>
        public static DataTable CaricaProvinciePerIdSubAgente(int idSubagente, ref string iErrore)
        {
            Mapping.DATI.TBL.TBL_Province _Province = new Mapping.DATI.TBL.TBL_Province();
            return _Province._GetElencoProvinceByidSubAgente(idSubagente, ref iErrore);
        }

        /// <summary>
        /// Returns the rows of the TBL_AGENZIE_ALNEREL mapping, passing the text " RagSoc" as its
        /// string argument; nothing is cached.
        /// </summary>
        public static DataTable Carica_TutteAgenzieAlnerel(ref string iErrore)
        {
            Mapping.DATI.TBL.TBL_AGENZIE_ALNEREL _AgenziaAlnerel = new Mapping.DATI.TBL.TBL_AGENZIE_ALNEREL();
            return _AgenziaAlnerel._GetRecord(_AgenziaAlnerel, false, " RagSoc", ref iErrore);
        }
    }//Fine Classe AgenzieProvince
}
