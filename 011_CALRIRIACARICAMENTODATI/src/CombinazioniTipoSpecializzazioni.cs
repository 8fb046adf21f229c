/*
 * Reloads the combination table into shared static storage, replacing the previous table and its
 * view.
 */
using System;
using System.Data;
using CALRIRIA.DATABASE.Mapping.DATI.TBL;

namespace CALRIRIA.CARICAMENTODATI
{
    public class CombinazioniTipoSpecializzazioni
    {
        #region METODI
        public static void CaricaDatiTutti(ref string iErrore)
        {
            TBL_COMBINAZIONI_TIPO_SPRSPE _cCombinazioni = new TBL_COMBINAZIONI_TIPO_SPRSPE();

            // The old table is cleared and its view disposed only when the table has rows; an
            // empty cached table is simply replaced.
            if (CALRIRIA.STRUTTURE.InfoDataTable.DATI.CombinazioniSprimentazioni._DtCombinazioni != null && CALRIRIA.STRUTTURE.InfoDataTable.DATI.CombinazioniSprimentazioni._DtCombinazioni.Rows.Count > 0)
            {
                CALRIRIA.STRUTTURE.InfoDataTable.DATI.CombinazioniSprimentazioni._DtCombinazioni.Clear();
                CALRIRIA.STRUTTURE.InfoDataTable.DATI.CombinazioniSprimentazioni._DwCombinazioni.Dispose();
            }

            try
            {
                CALRIRIA.STRUTTURE.InfoDataTable.DATI.CombinazioniSprimentazioni._DtCombinazioni = _cCombinazioni._GetRecord(_cCombinazioni, false, ref iErrore);
                CALRIRIA.STRUTTURE.InfoDataTable.DATI.CombinazioniSprimentazioni._DwCombinazioni = CALRIRIA.STRUTTURE.InfoDataTable.DATI.CombinazioniSprimentazioni._DtCombinazioni.AsDataView();
            }
            catch (Exception ex)
            {
                // iErrore is never cleared here, so earlier text is kept and the full exception
                // text is appended. The previous table may already have been cleared at this
                // point.
                iErrore = iErrore + ex.ToString();
            }
        }
        #endregion
    }
}
