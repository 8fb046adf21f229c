// Stand-in for the maker's licence web service WsLicenzeCalriria (can't be had here): it always
// refuses. Every call gets no result (the client reads Nothing / False) and the refusal text in its
// error parameter. Also the stand-in for WsSmartGaltadex, which nothing in the suite calls: it
// answers every call with a SOAP fault.
using System.Net;

namespace WsAdozioniStub;

static class LicenzeService
{
    public const string Rifiuto = "Licenza non riconosciuta: il servizio licenze non concede licenze.";

    public static void Handle(SoapCall c, HttpListenerResponse r)
    {
        // PutmModuli_REVET names its error parameter iErrore; every other operation iErr.
        var err = c.Operation == "PutmModuli_REVET" ? "iErrore" : "iErr";
        Soap.Reply(r, c.Operation + "Response", (err, Rifiuto));
    }
}

static class SmartService
{
    public static void Handle(SoapCall c, HttpListenerResponse r) =>
        Soap.Fault(r, "Servizio WsSmartGaltadex non disponibile: " + c.Operation);
}
