/*
 * Loads one user's grid template rows into the shared DatiGriglia table and its DataView. The
 * mapping object carries id_Utente and is itself handed to _GetRecord, so the id must be set
 * first.
 */
using System;
using System.Data;
using CALRIRIA.DATABASE.Mapping.DATI.CNF;
using CALRIRIA.STRUTTURE.InfoDataTable.CNF;


namespace CALRIRIA.CARICAMENTODATI.CNF
{
    public class TemplateGriglia_Utenti
    {

        private static string _GenericError = "";

        public static void CaricaTemplateGriglia(Int32 iidUtente)
        {
            // Reset on every call so a message from a previous user's load does not linger.
            _GenericError = "";

            CALRIRIA.DATABASE.Mapping.DATI.CNF.CNF_TemplateGriglia_Utenti oTemplate = new DATABASE.Mapping.DATI.CNF.CNF_TemplateGriglia_Utenti();
            // Set before _GetRecord, which receives this same object.
            oTemplate.id_Utente = iidUtente;

            CALRIRIA.STRUTTURE.InfoDataTable.CNF.TemplateGriglia_UTENTI.DatiGriglia._DtGriglia = oTemplate._GetRecord(oTemplate, ref _GenericError);
            CALRIRIA.STRUTTURE.InfoDataTable.CNF.TemplateGriglia_UTENTI.DatiGriglia._DwGriglia = CALRIRIA.STRUTTURE.InfoDataTable.CNF.TemplateGriglia_UTENTI.DatiGriglia._DtGriglia.AsDataView();
        }


    }
}
