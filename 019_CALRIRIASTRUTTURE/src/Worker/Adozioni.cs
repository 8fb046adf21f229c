using System;
using System.Windows.Forms;

namespace CALRIRIA.STRUTTURE.Worker
{
    /// <summary>
    /// Static refresh flags shared process-wide; all default to false.
    /// </summary>
    public struct Adozioni
    {
        #region FLAG AGGIORNAMENTI

        //PROVINCE
        public static Boolean AggiornaProvince = false;

        //COMUNI
        public static Boolean AggiornaComuni = false;

        //TIPOLOGIE SCUOLA SPERIMENTAZIONE E SPECIALIZZAZIONE
        public static Boolean AggiornaTipoSprSpe = false;

        //SEDI SCOLASTICHE
        public static Boolean AggiornaSediScolastiche = false;

        //SCUOLE (ANAGRAFICA DOVE VA FILTARO IL MAPPA SCUOLA)
        public static Boolean AggiornaScuole = false;

        //ANAGRAFICA MAPPA SCUOLA (DIPENDE DA SCUOLE)
        public static Boolean AggiornaMappaScuola = false;

        //EDITORI
        public static Boolean AggiornaEditori = false;

        //MATERIE
        public static Boolean AggiornaMaterie = false;

        //LIBRI
        public static Boolean AggiornaLibri = false;

        //DISCIPLINE AIE
        public static Boolean AggiornaDisciplineAie = false;

        //ADOZIONI (DA MAPPA SCUOLA O SEDI SCOLASTICHE MA NON IN STATSIVO AGGIORNAMENTOA DALLA MEZZANOTTE)
        public static Boolean AggiornaAdozioni = false;

        //PROTOCOLLO (DIPENDE DA SCUOLE DALL'ANAGRAFICA MAPPA SCUOLA E AL MOMENTO NON UTILIZZATA)
        public static Boolean AggiornaProtocollo = false;

        //AGENZIA ALNEREL X LEADTIME con il flag "INSERIMENTO_INDIRIZZO_COMPLETO" di alnerel_client
        public static Boolean AggiornaAgenziaAlnerel = false;

        //X LEADTIME CON CLIENTE ALNEREL
        public static Boolean AggiornaAgenzieProvince = false;
        /// <summary>
        /// Member flags used together with AggiornaAgenzieProvince.
        /// </summary>
        public static Boolean AggiornaSocioAlnerel = false;
        public static Boolean AggiornaSocioAgenzie = false;

        //QUESTO FLAG SERVE PER SUPERARE IL VINCOLO DEL NOTIFICATION
        public static Boolean FlagChiamaNotifica = false;

        /// <summary>
        /// Set while a refresh is running; check it before starting another one.
        /// </summary>
        public static Boolean FlagProcessoInEsecuzione = false;

        #endregion


    }
}
