/*
 * Returns the bookings header view ordered by DataIns. Any error text stays in a private field and
 * is not passed to the caller.
 */
using System.Data;
using CALRIRIA.DATABASE.Mapping.DATI.TBL;

namespace CALRIRIA.CARICAMENTODATI
{
    public class Prenotazioni_Testa
    {
        #region ATTRIBUTI
        private static string _GenericError = "";
        private static TBL_PRENOTAZIONI_TESTA _cPrenotazioniTesta = new TBL_PRENOTAZIONI_TESTA();
        #endregion

        #region METODI
        public static DataTable CaricaDati()
        {
            _GenericError = "";
            return _cPrenotazioniTesta._GetRecordViewPrenotazioni(_cPrenotazioniTesta, " DataIns", ref _GenericError);
        }
        #endregion
    }
}
