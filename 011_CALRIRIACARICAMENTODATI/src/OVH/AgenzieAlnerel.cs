/*
 * Fetches the agency list for a given year and test flag into a shared static table and rebuilds
 * the view over it.
 */
using CALRIRIA.DATABASE.Mapping.OVH.ServiziEditoriali;
using CALRIRIA.STRUTTURE.InfoDataTable.OVH;
using System.Data;

namespace CALRIRIA.CARICAMENTODATI.OVH
{
    public class AgenzieAlnerel
    {
        public static void CaricaAgenzieAlnerel(int ianno, bool iFlagTest, ref string iErrore)
        {
            iErrore = "";
            CALRIRIA.DATABASE.Mapping.OVH.ServiziEditoriali.AgenzieAlnerel _aAgenzeAlnerel = new CALRIRIA.DATABASE.Mapping.OVH.ServiziEditoriali.AgenzieAlnerel();
            // iErrore is cleared first, so after the call it holds only this read's error.
            AgenziaAlnerel.DtAgenzieAlnerel = _aAgenzeAlnerel._GetAgenzieAlnerel(ianno, iFlagTest, ref iErrore);
            AgenziaAlnerel.DwAgenizaAlnerel = AgenziaAlnerel.DtAgenzieAlnerel.AsDataView();
            return;
        }
    }
}
