/*
 * Loads adoption data for replacement reports into shared static tables and views, or returns a
 * filtered copy. Each loader builds a SQL filter that limits rows to the schools listed in
 * ZonaAgenti for the connected user's IdLogin. Each caching loader clears the previous cached
 * table before the read and rebuilds the view after it. All static methods write to one shared
 * _GenericError, which is read back through the GetErrore property.
 */
using System;
using System.Data;
using CALRIRIA.DATABASE;
using CALRIRIA.DATABASE.Mapping;
using CALRIRIA.STRUTTURE;
using static CALRIRIA.STRUTTURE.Utente;
using CALRIRIA.STRUTTURE.InfoDataTable;

using CALRIRIA.DATABASE.Mapping.DATI.TBL;
using CALRIRIA.DATABASE.Mapping.CMS.APP;
using InfoDataTable = CALRIRIA.STRUTTURE.InfoDataTable;

namespace CALRIRIA.CARICAMENTODATI.SOSTITUZIONE
{
    public class Adozioni
    {

       

        #region ATTRIBUTI
        private static string _GenericError = "";
        /// <summary>
        /// One mapping instance is shared by every loader; the statistics loader reads its iErrore
        /// property after each call.
        /// </summary>
        private static TBL_Report_A_SOSTITUZIONE _cAdozioni = new TBL_Report_A_SOSTITUZIONE();
        #endregion

        #region PROPRIETA'
        /// <summary>
        /// An instance property over a static field: any instance returns the last error left by
        /// whichever loader ran most recently.
        /// </summary>
        public string GetErrore
        {
            get
            {
                return _GenericError;
            }
        }
        #endregion

        #region METODI

        public static void CaricaAdozioniRaggruppate()
        {
            //CONTROLLO FILTRI SUBAGENTI
            string strCondizione = "1=1";
            // The filter is enabled by the presence of current-year zone rows, not by isSubAgente
            // as in the other loaders. Example: with rows present and IdLogin 12, the condition
            // becomes CodScuola IN (Select CodMeccanografico from ZonaAgenti Where
            // IdSubAgente=12).
            if (InfoDataTable.DATI.AgenzieSubAgenti._DtZonaAgenti_AnnoCorrente  != null && InfoDataTable.DATI.AgenzieSubAgenti._DtZonaAgenti_AnnoCorrente.Rows.Count > 0)
                strCondizione = @" CodScuola IN (
                Select CodMeccanografico from ZonaAgenti 
                  Where IdSubAgente=" + UtenteConnesso.IdLogin + @"
               )";
            // The view is disposed only together with a non-empty table; the assignments below
            // replace both references anyway.
            if (InfoDataTable.SOSTITUZIONE.Adozioni._DtAdozioniRaggruppate != null && InfoDataTable.SOSTITUZIONE.Adozioni._DtAdozioniRaggruppate.Rows.Count > 0)
            {
                InfoDataTable.SOSTITUZIONE.Adozioni._DtAdozioniRaggruppate.Clear();
                InfoDataTable.SOSTITUZIONE.Adozioni._DwAdozioniRaggruppate.Dispose();
            }
            // Errors reach _GenericError only; this method neither returns nor throws them.
            InfoDataTable.SOSTITUZIONE.Adozioni._DtAdozioniRaggruppate = _cAdozioni._GetParametrico(" distinct CodScuola , Classe , Sezione, CodSperimentazione, CodSpecializzazione, Combinazione "
                                                                               , strCondizione
                                                                               , " Classe,Sezione,CodSperimentazione, CodSpecializzazione,Combinazione,CodScuola ", " Classe,Sezione" 
                                                                               , ref _GenericError);

            InfoDataTable.SOSTITUZIONE.Adozioni._DwAdozioniRaggruppate = InfoDataTable.SOSTITUZIONE.Adozioni._DtAdozioniRaggruppate.AsDataView();
            return;
        }

       

        /// <summary>
        /// For a sub-agent the filter starts with AND and qualifies CodScuola with the Adozioni
        /// prefix, so it is appended to the query's own conditions. Other users get an empty
        /// filter.
        /// </summary>
        public static void CaricaAdozioniStampeLibri(AgenziaLicenzataria iDatiAziendali, ref string iErrore)
        {
             bool  FilterSubAgente_AsRow = true;
            string strFiltroSubagenti = "";
            _GenericError = "";

            bool b = UtenteConnesso.isSubAgente;

            switch (b)
            {
                case false://viene chiamato dal JOIN in questo caso il filtro da fare sulla Scuola
                    strFiltroSubagenti = "";
                    break;
                case true://viene chiamato dal JOIN in questo caso il filtro da fare sulla Scuola
                    // FilterSubAgente_AsRow is fixed to true, so inside this case the comparison
                    // always holds.
                    if (b == FilterSubAgente_AsRow)
                    {
                        strFiltroSubagenti = @" AND Adozioni.CodScuola in (
                     Select CodMeccanografico 
                       from ZonaAgenti
                     where IdSubAgente=" + UtenteConnesso.IdLogin + ")";
                    }
                    break;
            }

          

          


            // Table and view are released separately here, so a filled table with a null view, or
            // the reverse, is handled.
            if (InfoDataTable.SOSTITUZIONE.Adozioni._DtAdozioniLibriStampe != null && InfoDataTable.SOSTITUZIONE.Adozioni._DtAdozioniLibriStampe.Rows.Count > 0)
                InfoDataTable.SOSTITUZIONE.Adozioni._DtAdozioniLibriStampe.Clear();

            if (InfoDataTable.SOSTITUZIONE.Adozioni._DwAdozioniLibriStampe != null)
                InfoDataTable.SOSTITUZIONE.Adozioni._DwAdozioniLibriStampe.Dispose();


            //
            //Se all'agente non si dà nessun codice o viene messo a ZERO il controllo fatto sulle
            //ZonaAgenti non dovrebbe cadere
            try
            {
                System.GC.Collect(System.GC.MaxGeneration);
                _GenericError = "";
                InfoDataTable.SOSTITUZIONE.Adozioni._DtAdozioniLibriStampe = _cAdozioni._GetElencoLibriAdozioniStampe(_cAdozioni, iDatiAziendali, strFiltroSubagenti, "", ref _GenericError);
                

                // On a reported error the new table is already cached but the view is not rebuilt,
                // so it remains the disposed old one. The error stays in _GenericError and is not
                // copied to iErrore.
                if (_GenericError.Trim().Length > 0)
                    return;
                

                InfoDataTable.SOSTITUZIONE.Adozioni._DwAdozioniLibriStampe = InfoDataTable.SOSTITUZIONE.Adozioni._DtAdozioniLibriStampe.AsDataView();
            }

            catch (Exception ex)
            {
                // Only exceptions reach iErrore, appended after a dash to any text it already
                // holds.
                iErrore = iErrore + "-" + ex.ToString();
            }
            
            return;

        }

        /// <summary>
        /// Returns the rows instead of caching them. Example: for a sub-agent with iExtraFilitri
        /// "Classe=1", the filter becomes the ZonaAgenti clause followed by And Classe=1; for
        /// anyone else it is just And Classe=1.
        /// </summary>
        public static DataTable CaricaAdozioniStampeLibriFiltrata(AgenziaLicenzataria iDatiAziendali, string iExtraFilitri, ref string iErrore)
        {
            bool FilterSubAgente_AsRow = true;
            string strFiltroSubagenti = "";
            _GenericError = "";

            bool b = UtenteConnesso.isSubAgente;

            switch (b)
            {
                case false://viene chiamato dal JOIN in questo caso il filtro da fare sulla Scuola
                    strFiltroSubagenti = "";
                    break;
                case true://viene chiamato dal JOIN in questo caso il filtro da fare sulla Scuola
                    if (b == FilterSubAgente_AsRow)
                    {
                        strFiltroSubagenti = @" AND Adozioni.CodScuola in (
                     Select CodMeccanografico 
                       from ZonaAgenti
                     where IdSubAgente=" + UtenteConnesso.IdLogin + ")";
                    }
                    break;
            }

            if (!string.IsNullOrEmpty(iExtraFilitri))
                strFiltroSubagenti = strFiltroSubagenti + " And " + iExtraFilitri;

            // If the read throws, this empty table is what the caller gets back, with the
            // exception text in iErrore.
            DataTable dt = new DataTable();
            //
            //Se all'agente non si dà nessun codice o viene messo a ZERO il controllo fatto sulle
            //ZonaAgenti non dovrebbe cadere
            try
            {
                System.GC.Collect(System.GC.MaxGeneration);
                _GenericError = "";
                dt = _cAdozioni._GetElencoLibriAdozioniStampe(_cAdozioni, iDatiAziendali, strFiltroSubagenti, "", ref _GenericError);


                // A reported error replaces iErrore with the error text, and null is returned
                // instead of a table.
                if (_GenericError.Trim().Length > 0)
                {
                    iErrore = _GenericError;
                    dt = null;
                }

            }

            catch (Exception ex)
            {
                iErrore = iErrore + "-" + ex.ToString();
            }

            return dt;

        }

        /// <summary>
        /// Uses the same sub-agent filter but without the Adozioni prefix. The error comes from the
        /// mapping instance's iErrore property and, like exceptions, is kept only in _GenericError,
        /// since there is no error parameter.
        /// </summary>
        public static void CaricaAdozioniStampesStatistiche()
        {
            bool FilterSubAgente_AsRow = true;
            string strFiltroSubagenti = "";
            _GenericError = "";

            bool b = UtenteConnesso.isSubAgente;

            switch (b)
            {
                case false://viene chiamato dal JOIN in questo caso il filtro da fare sulla Scuola
                    strFiltroSubagenti = "";
                    break;
                case true://viene chiamato dal JOIN in questo caso il filtro da fare sulla Scuola
                    if (b == FilterSubAgente_AsRow)
                    {
                        strFiltroSubagenti = @" AND CodScuola in (
                     Select CodMeccanografico 
                       from ZonaAgenti
                     where IdSubAgente=" + UtenteConnesso.IdLogin + ")";
                    }
                    break;
            }

            if (InfoDataTable.DATI.Adozioni._DtAdozioniLibriStatisiche != null && InfoDataTable.DATI.Adozioni._DtAdozioniLibriStatisiche.Rows.Count > 0)
            {
                InfoDataTable.DATI.Adozioni._DtAdozioniLibriStatisiche.Clear();
                InfoDataTable.DATI.Adozioni._DwAdozioniLibriStatistche.Dispose();
            }

            //
            //Se all'agente non si dà nessun codice o viene messo a ZERO il controllo fatto sulle
            //ZonaAgenti non dovrebbe cadere
            try
            {
                InfoDataTable.DATI.Adozioni._DtAdozioniLibriStatisiche = _cAdozioni._GetElencoLibriAdozioniStatistche(_cAdozioni, strFiltroSubagenti, "");
                _GenericError = _cAdozioni.iErrore;

                // On error the new table is cached without a new view.
                if (_GenericError.Trim().Length > 0)
                    return;
                

                InfoDataTable.DATI.Adozioni._DwAdozioniLibriStatistche = InfoDataTable.DATI.Adozioni._DtAdozioniLibriStatisiche.AsDataView();
            }

            catch (Exception ex)
            {
                _GenericError = _GenericError + "-" + ex.ToString();
            }

            return;

        }
        #endregion
    }
}
