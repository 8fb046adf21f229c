/*
 * Loads rows from TBL_ADOZIONI into the shared InfoDataTable.DATI.Adozioni tables and builds a
 * DataView over each, except for one query whose result goes back to the caller. Each method first
 * builds a SQL filter. For a sub-agent user, or in one method when the current-year zone table has
 * rows, that filter limits CodScuola to the ZonaAgenti schools of UtenteConnesso.IdLogin. All
 * methods share one TBL_ADOZIONI instance and one static error string.
 */
using CALRIRIA.DATABASE.Mapping.DATI.TBL;
using static CALRIRIA.STRUTTURE.Utente;
using CALRIRIA.THREAD.SERVIZI.TABELLELOCALI;
using System;
using System.Data;
using InfoDataTable = CALRIRIA.STRUTTURE.InfoDataTable;

namespace CALRIRIA.CARICAMENTODATI
{
    public class Adozioni
    {
        private static string _GenericError = "";
        /// <summary>
        /// Shared by every method, and each method also passes it to its own methods as the first
        /// argument.
        /// </summary>
        private static TBL_ADOZIONI _cAdozioni = new TBL_ADOZIONI();

        /// <summary>
        /// Instance property over the static field, so it reports the error from the latest static
        /// call of any method.
        /// </summary>
        public string GetErrore
        { get { return _GenericError; } }

        /// <summary>
        /// The school restriction here depends on the current-year zone table having rows, not on
        /// the sub-agent flag the other loaders check. ' 1=1' keeps the WHERE text valid when there
        /// is no restriction.
        /// </summary>
        public static void CaricaAdozioniRaggruppate()
        {
            string sFiltro = " 1=1";
            //COSTRUISCO IL FILTRO DELLE ADOZIONI IN BASE ALL'EVENTUALE PRESENZA DI UN ZONARIO:
            if (CALRIRIA.STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DtZonaAgenti_AnnoCorrente != null
                && CALRIRIA.STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DtZonaAgenti_AnnoCorrente.Rows.Count > 0)
            {
                sFiltro = " CodScuola IN (" +
               @"Select CodMeccanografico from ZonaAgenti
                  Where IdSubAgente=" + UtenteConnesso.IdLogin +
               @")";
            }
            // Old rows are cleared and the old view disposed only when the table has rows; an
            // empty previous table keeps its view until the assignment below.
            if (InfoDataTable.DATI.Adozioni._DtAdozioniRaggruppate != null
                && InfoDataTable.DATI.Adozioni._DtAdozioniRaggruppate.Rows.Count > 0)
            {
                InfoDataTable.DATI.Adozioni._DtAdozioniRaggruppate.Clear();
                InfoDataTable.DATI.Adozioni._DwAdozioniRaggruppate.Dispose();
            }
            InfoDataTable.DATI.Adozioni._DtAdozioniRaggruppate =
                _cAdozioni._GetParametrico(
                " distinct CodScuola , Classe , Sezione, CodSperimentazione, CodSpecializzazione, Combinazione "
                , sFiltro, @" Classe,Sezione,CodSperimentazione, CodSpecializzazione,Combinazione,CodScuola "
                , " Classe,Sezione", ref _GenericError);

            InfoDataTable.DATI.Adozioni._DwAdozioniRaggruppate = InfoDataTable.DATI.Adozioni._DtAdozioniRaggruppate.AsDataView();
        }

        /// <summary>
        /// The sub-agent filter starts with ' AND', so it extends a condition the query already
        /// has; other users get an empty filter. Query errors land in _GenericError, and only
        /// exceptions reach iErrore, appended with a '-' prefix.
        /// </summary>
        public static void CaricaAdozioniStampeLibri(CALRIRIA.DATABASE.Mapping.CMS.APP.AgenziaLicenzataria iDatiAziendali, ref string iErrore)
        {
            bool isSubAgenteClass = true;
            string sFiltroBase = "";
            _GenericError = "";

            if (UtenteConnesso.isSubAgente != isSubAgenteClass)
            {
                //SE UTENTE NON SUBAGENTE
                sFiltroBase = "";
            }
            else if (UtenteConnesso.isSubAgente == isSubAgenteClass)
            {
                //SE UTENTE SUBAGENTE 
                sFiltroBase = @" AND Adozioni.CodScuola in (
                    Select CodMeccanografico 
                       from ZonaAgenti 
                     where IdSubAgente=" + CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin + ")";
            }

            // The table is cleared only when it has rows, but the view is disposed whenever it
            // exists.
            if (InfoDataTable.DATI.Adozioni._DtAdozioniLibriStampe != null
                && InfoDataTable.DATI.Adozioni._DtAdozioniLibriStampe.Rows.Count > 0)
                InfoDataTable.DATI.Adozioni._DtAdozioniLibriStampe.Clear();

            if (InfoDataTable.DATI.Adozioni._DwAdozioniLibriStampe != null)
                InfoDataTable.DATI.Adozioni._DwAdozioniLibriStampe.Dispose();

            try
            {
                GC.Collect(GC.MaxGeneration);
                _GenericError = "";
                InfoDataTable.DATI.Adozioni._DtAdozioniLibriStampe =
                    _cAdozioni._GetElencoLibriAdozioniStampe(_cAdozioni
                    , iDatiAziendali, sFiltroBase, "", ref _GenericError);

                // On a query error the method returns before the view is rebuilt, so the field
                // keeps the view disposed above, if there was one.
                if (_GenericError.Trim().Length > 0) { return; }

                InfoDataTable.DATI.Adozioni._DwAdozioniLibriStampe = InfoDataTable.DATI.Adozioni._DtAdozioniLibriStampe.AsDataView();
            }
            catch (Exception ex)
            { iErrore = iErrore + "-" + ex.ToString(); }
        }

        /// <summary>
        /// Runs the same query but returns the table and leaves the shared data untouched. On a
        /// query error iErrore is replaced by the error text and null is returned. If the call
        /// throws, the empty table created below is returned and the exception text is appended to
        /// iErrore.
        /// </summary>
        public static DataTable CaricaAdozioniStampeLibriFiltrata(CALRIRIA.DATABASE.Mapping.CMS.APP.AgenziaLicenzataria iDatiAziendali
            , string iExtraFilitri, ref string iErrore)
        {
            bool isSubAgenteClass = true;
            string sFiltroBase = "";
            _GenericError = "";

            if (UtenteConnesso.isSubAgente != isSubAgenteClass)
            {
                //SE UTENTE NON SUBAGENTE
                sFiltroBase = "";
            }
            else if (UtenteConnesso.isSubAgente == isSubAgenteClass)
            {
                //SE UTENTE SUBAGENTE 
                sFiltroBase = @" AND Adozioni.CodScuola in (
                    Select CodMeccanografico 
                       from ZonaAgenti 
                     where IdSubAgente=" + CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin + ")";
            }

            // Extra conditions are joined with ' And ', so a non sub-agent passing 'X=1' gets '
            // And X=1', the same leading-AND shape as the sub-agent filter.
            if (!String.IsNullOrEmpty(iExtraFilitri))
                sFiltroBase = sFiltroBase + " And " + iExtraFilitri;

            DataTable dtOut = new DataTable();
            try
            {
                GC.Collect(GC.MaxGeneration);
                _GenericError = "";
                dtOut =
                    _cAdozioni._GetElencoLibriAdozioniStampe(_cAdozioni
                    , iDatiAziendali, sFiltroBase, "", ref _GenericError);

                if (_GenericError.Trim().Length > 0)
                {
                    iErrore = _GenericError;
                    dtOut = null;
                }
            }
            catch (Exception ex)
            { iErrore = iErrore + "-" + ex.ToString(); }
            return dtOut;
        }

        /// <summary>
        /// Here the filter names CodScuola without the Adozioni prefix, and the error is read from
        /// the shared instance's iErrore after the call. Exceptions are appended to _GenericError
        /// because the method has no error parameter.
        /// </summary>
        public static void CaricaAdozioniStampesStatistiche()
        {
            bool isSubAgenteClass = true;
            string sFiltroBase = "";
            _GenericError = "";

            if (UtenteConnesso.isSubAgente != isSubAgenteClass)
            {
                //SE UTENTE NON SUBAGENTE
                sFiltroBase = "";
            }
            else if (UtenteConnesso.isSubAgente == isSubAgenteClass)
            {
                //SE UTENTE SUBAGENTE 
                sFiltroBase = @" AND CodScuola in (
                    Select CodMeccanografico 
                       from ZonaAgenti 
                     where IdSubAgente=" + CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin + ")";
            }

            if (InfoDataTable.DATI.Adozioni._DtAdozioniLibriStatisiche != null
                && InfoDataTable.DATI.Adozioni._DtAdozioniLibriStatisiche.Rows.Count > 0)
            {
                InfoDataTable.DATI.Adozioni._DtAdozioniLibriStatisiche.Clear();
                InfoDataTable.DATI.Adozioni._DwAdozioniLibriStatistche.Dispose();
            }

            try
            {
                InfoDataTable.DATI.Adozioni._DtAdozioniLibriStatisiche =
        _cAdozioni._GetElencoLibriAdozioniStatistche(_cAdozioni, sFiltroBase, "");

                _GenericError = _cAdozioni.iErrore;

                if (_GenericError.Trim().Length > 0) return;

                InfoDataTable.DATI.Adozioni._DwAdozioniLibriStatistche = InfoDataTable.DATI.Adozioni._DtAdozioniLibriStatisiche.AsDataView();
            }
            catch (Exception ex)
            { _GenericError = _GenericError + "-" + ex.ToString(); }
        }
    }
}
