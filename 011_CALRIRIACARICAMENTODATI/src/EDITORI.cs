/*
 * Builds the lists in InfoDataTable.DATI.Editori from TBL_EDITORI. CaricaEditori loads the full
 * list, then copies it and removes from the copy each row whose coded value has no match in the
 * AgenzieProvincia distinct-coded view; it loads that data first if its table is null.
 * CaricaEditoriAdozionali fills a prepared schema table from a second query and inserts a header
 * row before the member rows of each group. Each table gets a fresh DataView.
 */
using CALRIRIA.DATABASE.Mapping.DATI.TBL;
using System;
using System.Data;
using InfoDataTable = CALRIRIA.STRUTTURE.InfoDataTable;

namespace CALRIRIA.CARICAMENTODATI
{
    public class Editori
    {
        private static string _GenericError = "";

        public static void CaricaEditori()
        {
            _GenericError = "";
            TBL_EDITORI cEditori = new TBL_EDITORI();
            if (InfoDataTable.DATI.Editori._DtElencoEditori != null
                && InfoDataTable.DATI.Editori._DtElencoEditori.Rows.Count > 0)
            {
                InfoDataTable.DATI.Editori._DtElencoEditori.Rows.Clear();
                InfoDataTable.DATI.Editori._DwElencoEditori = null;
            }

            InfoDataTable.DATI.Editori._DtElencoEditori =
                cEditori._GetRecord(cEditori, false, " Editore", ref _GenericError);

            InfoDataTable.DATI.Editori._DwElencoEditori = InfoDataTable.DATI.Editori._DtElencoEditori.AsDataView();

            if (InfoDataTable.DATI.Editori._DtElencoEditoriAgenzieProvince != null
                && InfoDataTable.DATI.Editori._DtElencoEditoriAgenzieProvince.Rows.Count > 0)
            {
                InfoDataTable.DATI.Editori._DtElencoEditoriAgenzieProvince.Rows.Clear();
                InfoDataTable.DATI.Editori._DwElencoEditoriAgenzieProvince = null;
            }
            // ToTable on the new, unfiltered and unsorted view copies the rows in the same order,
            // so row i of the copy matches row i of the source in the loop below.
            InfoDataTable.DATI.Editori._DtElencoEditoriAgenzieProvince = InfoDataTable.DATI.Editori._DwElencoEditori.ToTable();

            // Rows to remove are gathered first and removed after the loop, because removing
            // inside it would shift the indexes that pair the two tables. Array.Resize grows the
            // array by one each time, starting from null.
            DataRow[] dRowSelect = null;
            int i_Removed = 0;
            for (int i = 0; i <= InfoDataTable.DATI.Editori._DtElencoEditori.Rows.Count - 1; i++)
            {
                int icoded = Convert.ToInt32(InfoDataTable.DATI.Editori._DtElencoEditori.Rows[i]["coded"]);
                // Loads the province data on demand when its table is null; the lines below then
                // rely on the matching view being set.
                if (InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco_CODED_Distintct == null) AgenzieProvince.CaricaAgenziaProvinceCompleto();
                InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco_CODED_Distintct.RowFilter = "";
                // A null coded makes Convert.ToInt32 throw. After the loop the shared view keeps
                // the last filter, e.g. 'Coded=30', for later readers. Example: codes 10, 20 and
                // 30 with only 20 in the view remove rows 0 and 2 from the copy, leaving 20.
                InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco_CODED_Distintct.RowFilter = "Coded=" + icoded;
                if (InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco_CODED_Distintct.Count == 0)
                {
                    i_Removed = i_Removed + 1;
                    Array.Resize(ref dRowSelect, i_Removed);
                    dRowSelect[i_Removed - 1] = InfoDataTable.DATI.Editori._DtElencoEditoriAgenzieProvince.Rows[i];
                }
            }

            if (dRowSelect != null)
            {
                for (int i = 0; i <= dRowSelect.Length - 1; i++)
                    InfoDataTable.DATI.Editori._DtElencoEditoriAgenzieProvince.Rows.Remove(dRowSelect[i]);
            }

            InfoDataTable.DATI.Editori._DwElencoEditoriAgenzieProvince = InfoDataTable.DATI.Editori._DtElencoEditoriAgenzieProvince.AsDataView();
        }

        /// <summary>
        /// The query rows must keep each group's members adjacent. A header is added only when
        /// CodRaggruppato differs from the last header written, so a group split into two runs gets
        /// two headers. Rows whose CODED equals CodRaggruppato get no header and do not reset the
        /// last group.
        /// </summary>
        public static void CaricaEditoriAdozionali()
        {
            _GenericError = "";
            TBL_EDITORI cEditori = new TBL_EDITORI();
            if (InfoDataTable.DATI.Editori._DtElencoEditori_ConAdozioniConGruppo != null
                && InfoDataTable.DATI.Editori._DtElencoEditori_ConAdozioniConGruppo.Rows.Count > 0)
            {
                InfoDataTable.DATI.Editori._DtElencoEditori_ConAdozioniConGruppo.Rows.Clear();
                InfoDataTable.DATI.Editori._DwElencoEditori_ConAdozioniConGruppo = null;
            }
            InfoDataTable.DATI.Editori._DtElencoEditori_ConAdozioniConGruppo = //ISTANZIATO COL COLUMNS AGGIUNTIVI
                cEditori._GetSchemaAdozioniConGruppo();

            DataTable dtGettedVirtual = cEditori._GetRecord_ConAdozioneConGruppo(
                @" isnull(GruppiEditoriali.RAGGEDIT,Editori.editore)", ref _GenericError);

            DataRow dtGruppoRow; double codUltimoGruppo = -1;
            for (int i = 0; i <= dtGettedVirtual.Rows.Count - 1; i++)
            {
                //CARICO IL GRUPPO SE NON COINCIDE CON IL RAGGRUPPATO. QUESTO FARà C RIVERIFICARE IL TUTTO USANDO IL DISTINCT DEL RAGGRUPPATO
                if (dtGettedVirtual.Rows[i]["CODED"].ToString().Trim()
                    != dtGettedVirtual.Rows[i]["CodRaggruppato"].ToString().Trim())
                {
                    if (codUltimoGruppo != Convert.ToDouble(dtGettedVirtual.Rows[i]["CodRaggruppato"]))
                    {
                        dtGruppoRow = InfoDataTable.DATI.Editori._DtElencoEditori_ConAdozioniConGruppo.NewRow();
                        //GRUPPO
                        dtGruppoRow["ID"] = InfoDataTable.DATI.Editori._DtElencoEditori_ConAdozioniConGruppo.Rows.Count;
                        dtGruppoRow["SEL"] = false;
                        dtGruppoRow["CODED"] = dtGettedVirtual.Rows[i]["CodRaggruppato"];
                        dtGruppoRow["EDITORE"] = dtGettedVirtual.Rows[i]["GRUPPO"];
                        dtGruppoRow["CodRaggruppato"] = dtGettedVirtual.Rows[i]["CodRaggruppato"];
                        dtGruppoRow["GRUPPO"] = dtGettedVirtual.Rows[i]["GRUPPO"];
                        dtGruppoRow["ISGRUPPO"] = true; //NON ABBINATO A NESSUN EDITORE
                        InfoDataTable.DATI.Editori._DtElencoEditori_ConAdozioniConGruppo.Rows.Add(dtGruppoRow);
                        codUltimoGruppo = Convert.ToDouble(dtGettedVirtual.Rows[i]["CodRaggruppato"]);
                    }
                }

                //QUESTO DEVE C SEMPRE
                dtGruppoRow = InfoDataTable.DATI.Editori._DtElencoEditori_ConAdozioniConGruppo.NewRow();
                dtGruppoRow["ID"] = InfoDataTable.DATI.Editori._DtElencoEditori_ConAdozioniConGruppo.Rows.Count;
                dtGruppoRow["SEL"] = false;
                dtGruppoRow["CODED"] = dtGettedVirtual.Rows[i]["CODED"];
                dtGruppoRow["EDITORE"] = dtGettedVirtual.Rows[i]["EDITORE"];
                // Only member rows copy sigla; header rows leave it unset.
                dtGruppoRow["sigla"] = dtGettedVirtual.Rows[i]["sigla"];
                dtGruppoRow["CodRaggruppato"] = dtGettedVirtual.Rows[i]["CodRaggruppato"];
                dtGruppoRow["GRUPPO"] = dtGettedVirtual.Rows[i]["GRUPPO"];
                dtGruppoRow["ISGRUPPO"] = false;
                InfoDataTable.DATI.Editori._DtElencoEditori_ConAdozioniConGruppo.Rows.Add(dtGruppoRow);
            }
            InfoDataTable.DATI.Editori._DwElencoEditori_ConAdozioniConGruppo = InfoDataTable.DATI.Editori._DtElencoEditori_ConAdozioniConGruppo.AsDataView();
        }
    }
}
