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
    public class ZonarioSubAgenti
    {
        /// <summary>
        /// Replaces the remote zones for the agency with all local zones, with the same year and
        /// agency rule as sub-agent sync. Returns true when the zones are sent; false with the error
        /// in iErrore when a read, the delete or the insert fails, and false with iErrore cleared when
        /// the year or agency does not apply.
        /// </summary>
        public static bool InviaSincronizzaAgenti_ToRemoto(int iidAgenzia, ref string iErrore)
        {
            if (XmlConfig.ConnectionString.AnnoSocialeGlobale >= 2023 && (iidAgenzia == 825 || iidAgenzia == 829))
            {


                iErrore = "";


                TBL_ZonaAgenti _cZonaAgenti = new TBL_ZonaAgenti();
                // The local zones are read without an agency filter, so every zone row is sent.
                DataTable dtZonarioTemp = _cZonaAgenti._GetRecord(_cZonaAgenti, false, "", ref iErrore);
                if (!string.IsNullOrEmpty(iErrore) || dtZonarioTemp == null)
                    return false;
                TBL_ZONA_AGENTE _cZonaAgentiRemoto = new TBL_ZONA_AGENTE();
                _cZonaAgentiRemoto.Idagenzia = iidAgenzia;
                iErrore = "";
                //
                //effettuo un salvataggion temporaneo
                //
                DataTable dtTempSalvataggio = _cZonaAgentiRemoto._GetRecord(_cZonaAgentiRemoto, XmlConfig.ConnectionString.AnnoSocialeGlobale, false, ref iErrore);
                if (!string.IsNullOrEmpty(iErrore))
                    return false;

                iErrore = "";
                // Delete runs before insert; if both the insert and the restore fail, the remote
                // zones stay empty.
                _cZonaAgentiRemoto._Cancella_ByIdAgenzia(_cZonaAgentiRemoto, XmlConfig.ConnectionString.AnnoSocialeGlobale, false, ref iErrore);
                if (!string.IsNullOrEmpty(iErrore))
                    return false;

                DataTable dt = dtZonarioTemp.AsDataView().ToTable();
                dt.Columns.Add("Idagenzia", typeof(System.Int32));
                // DataIns is filled locally with the send time, so every row in one send gets
                // about the same timestamp.
                dt.Columns.Add("DataIns",typeof(System.DateTime));
                
                List<DataRow> lstRows = dt.Select("1=1").ToList();

                if (lstRows.Count > 0)
                    lstRows.ForEach(r =>
                    {

                        r["Idagenzia"] = iidAgenzia;

                    });

                if (lstRows.Count > 0)
                    lstRows.ForEach(r =>
                    {

                        r["DataIns"] = DateTime.Now;

                    });

                

                iErrore = "";
                _cZonaAgentiRemoto._InsertMassivo(ref dt, XmlConfig.ConnectionString.AnnoSocialeGlobale, false, ref iErrore);

                if (!string.IsNullOrEmpty(iErrore))
                {
                    // The insert error stays in iErrore for the caller; the saved copy is read with
                    // Idagenzia first, so it is put in the remote table's column order before the
                    // restore.
                    string sErroreRipristino = "";
                    dtTempSalvataggio.Columns["Idagenzia"].SetOrdinal(3);
                    _cZonaAgentiRemoto._InsertMassivo(ref dtTempSalvataggio, XmlConfig.ConnectionString.AnnoSocialeGlobale, false, ref sErroreRipristino);
                    return false;
                }
                return true;

            }

            iErrore = "";
            return false;
        }
    }

}
