/*
 * Replaces the remote commission parameters of an agency with the locally cached ones. It follows
 * the same sequence as the sub-agent sync: save the remote rows, delete them, reshape a copy of
 * the cache, insert it, and restore the saved rows if the insert fails.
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
    public class ProvvigioniSubAgenti
    {
        /// <summary>
        /// Replaces the remote commission settings for the agency with the cached local ones; same
        /// year and agency rule. Returns false when not applicable or when a read, the delete or the
        /// insert fails.
        /// </summary>
        public static bool InviaSincronizzaAgenti_ToRemoto(int iidAgenzia, ref string iErrore)
        {
            if (XmlConfig.ConnectionString.AnnoSocialeGlobale >= 2023 && (iidAgenzia == 825 || iidAgenzia == 829))
            {
                // ok propago
                iErrore = "";
                // The cache is filled by SubAgenti.CaricaProvvigioni only while it is still null.
                if (InfoDataTable.DATI.AgenzieSubAgenti._DtParametriProvvigioni == null)
                    SubAgenti.CaricaProvvigioni();
                DataTable dtParametriProvvigioni = InfoDataTable.DATI.AgenzieSubAgenti._DtParametriProvvigioni;

                TBL_PARAMETRI_PROVVIGIONI _cProvvigioni = new TBL_PARAMETRI_PROVVIGIONI();

                _cProvvigioni.Idagenzia = iidAgenzia;
                //
                //effettuo un salvataggion temporaneo
                //
                DataTable dtTempSalvataggio = _cProvvigioni._GetRecord(_cProvvigioni, XmlConfig.ConnectionString.AnnoSocialeGlobale, false, ref iErrore);
                if (!string.IsNullOrEmpty(iErrore))
                    return false;

                iErrore = "";
                // From this delete until the insert or the restore below, the agency has no remote
                // commission rows.
                _cProvvigioni._Cancella_ByIdAgenzia(_cProvvigioni, XmlConfig.ConnectionString.AnnoSocialeGlobale, false, ref iErrore);
                if (!string.IsNullOrEmpty(iErrore))
                    return false;


                // The copy gains Idagenzia and DataIns columns, which are filled on every row
                // below, and loses TipoAzione.
                DataTable dt = dtParametriProvvigioni.AsDataView().ToTable();
                dt.Columns.Add("Idagenzia", typeof(System.Int32));
                dt.Columns.Add("DataIns", typeof(System.DateTime));
                // DataColumnCollection.Remove throws when the column does not exist. The empty
                // catch lets the copy go ahead whether or not the cached table has TipoAzione.
                try
                {
                    dt.Columns.Remove("TipoAzione");
                }
                catch { }

                List<DataRow> lstRows = dt.Select("1=1").ToList();

                if (lstRows.Count > 0)
                    lstRows.ForEach(r =>
                    {

                        r["Idagenzia"] = iidAgenzia;

                    });

                // DateTime.Now is read once per row, so rows inserted together can carry slightly
                // different DataIns values.
                if (lstRows.Count > 0)
                    lstRows.ForEach(r =>
                    {

                        r["DataIns"] = DateTime.Now;

                    });


                iErrore = "";
                _cProvvigioni._InsertMassivo(ref dt, XmlConfig.ConnectionString.AnnoSocialeGlobale, false, ref iErrore);

                if (!string.IsNullOrEmpty(iErrore))
                {
                    // Clearing iErrore drops the insert's error text. After the restore it holds
                    // only what the restore reports, and false is returned either way.
                    iErrore = "";
                    _cProvvigioni._InsertMassivo(ref dtTempSalvataggio, XmlConfig.ConnectionString.AnnoSocialeGlobale, false, ref iErrore);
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
    }
}
