using System;

namespace CALRIRIA.ENTITA.LIC
{
    /// <summary>
    /// Company heading printed on the reports (filled at login from the company data).
    /// </summary>
    public class INTESTAZIONE_STAMPA
    {
        public String RagioneSociale = "";
        public String Indirizzo = "";
        public String Cap = "";
        public String Citta = "";
        public String Provincia = "";
        public String Piva = "";
        public String Tel = "";
        public String Email = "";
        public String SubAgente = "";
        public String Versione = "";
        public String DataVersione = "";
    }
}
