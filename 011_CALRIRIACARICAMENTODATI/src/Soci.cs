/*
 * Returns every member row not flagged as cancelled, sorted by Cognome then Nome, with any error
 * text left in iErrore.
 */
using CALRIRIA.DATABASE.Mapping.DATI.TBL;
using System.Data;

namespace CALRIRIA.CARICAMENTODATI
{
    public class Soci
    {
        public static DataTable Carica_Tutti_Soci_NonAnnullati(ref string iErrore)
        {
            TBL_SocioAlnerel _cSoci = new TBL_SocioAlnerel();
            return _cSoci._GetRecord_NON_ANNULLATI(_cSoci, false, " Cognome,Nome", ref iErrore);
        }
    }
}
