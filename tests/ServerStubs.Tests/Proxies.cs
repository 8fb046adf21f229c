// SOAP clients for the tests, with the same bindings as 015's proxies (WsAdozioni/Service.vb,
// WsLicenzeCalriria/Service.vb): what they put on the wire is what 015 puts there.
using System.Data;
using System.Web.Services;
using System.Web.Services.Description;
using System.Web.Services.Protocols;
using System.Xml.Serialization;

namespace ServerStubs.Tests
{
    [WebServiceBinding(Name = "ServiceSoap", Namespace = "http://tempuri.org/")]
    public class AdozioniClient : SoapHttpClientProtocol
    {
        public AdozioniClient(string url) { Url = url; }

        [SoapDocumentMethod("http://tempuri.org/Test_ConnectionString", RequestElementName = "Test_ConnectionString", RequestNamespace = "http://tempuri.org/", ResponseElementName = "Test_ConnectionStringResponse", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        [return: XmlElement("Test_ConnectionStringResult")]
        public bool TEST_Connection(int iAnno, ref string iconnessione)
        {
            var r = Invoke("TEST_Connection", new object[] { iAnno, iconnessione });
            iconnessione = (string)r[1];
            return (bool)r[0];
        }

        [SoapDocumentMethod("http://tempuri.org/CreaFileAdozioni", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public string CreaFileAdozioni(string iidAgenzia, string iNomePC, bool iGenAdozioni, bool iGenAgenzieAlnerel, bool iGenagenzieProvince, bool iGenCombinazioni, bool iGenProvince, bool iGenComuni, bool iGenDisciplineAie, bool iGenEditori, bool iGenLibri, bool iGenMappascuola, bool iGenMaterie, bool iGenProtocollo, bool iGenScuole, bool iGenSocioAgenzia, bool iGenSocioAlnerel, bool iGenTipiScuola, int iAnno, ref string Err)
        {
            var r = Invoke("CreaFileAdozioni", new object[] { iidAgenzia, iNomePC, iGenAdozioni, iGenAgenzieAlnerel, iGenagenzieProvince, iGenCombinazioni, iGenProvince, iGenComuni, iGenDisciplineAie, iGenEditori, iGenLibri, iGenMappascuola, iGenMaterie, iGenProtocollo, iGenScuole, iGenSocioAgenzia, iGenSocioAlnerel, iGenTipiScuola, iAnno, Err });
            Err = (string)r[1];
            return (string)r[0];
        }

        [SoapDocumentMethod("http://tempuri.org/CreaFileZip", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public string CreaFileZip(string iPathFile, string idAgenzia) => (string)Invoke("CreaFileZip", new object[] { iPathFile, idAgenzia })[0];

        [SoapDocumentMethod("http://tempuri.org/DeleteZipFile", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void DeleteZipFile(string iNomeFile, string iidAgenzia, string iNomePc) => Invoke("DeleteZipFile", new object[] { iNomeFile, iidAgenzia, iNomePc });

        [SoapDocumentMethod("http://tempuri.org/GetSituazioneCNF_Adozioni", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DataTable GetSituazioneCNF_Adozioni(string iidAgenzia, ref string iErr)
        {
            var r = Invoke("GetSituazioneCNF_Adozioni", new object[] { iidAgenzia, iErr });
            iErr = (string)r[1];
            return (DataTable)r[0];
        }

        [SoapDocumentMethod("http://tempuri.org/SetAggiornaCNF_Adozioni", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public bool SetAggiornaCNF_Adozioni(string iidAgenzia, ref string iErr)
        {
            var r = Invoke("SetAggiornaCNF_Adozioni", new object[] { iidAgenzia, iErr });
            iErr = (string)r[1];
            return (bool)r[0];
        }
    }

    [WebServiceBinding(Name = "ServiceSoap", Namespace = "http://tempuri.org/")]
    public class LicenzeClient : SoapHttpClientProtocol
    {
        public LicenzeClient(string url) { Url = url; }

        [SoapDocumentMethod("http://tempuri.org/GetGrigliaByIdETipoSoftware", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DataTable GetGrigliaByIdETipoSoftware(string iToken, int idGriglia, string iCodiceProgramma, ref string iErr)
        {
            var r = Invoke("GetGrigliaByIdETipoSoftware", new object[] { iToken, idGriglia, iCodiceProgramma, iErr });
            iErr = (string)r[1];
            return (DataTable)r[0];
        }

        [SoapDocumentMethod("http://tempuri.org/cancellachiave", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public bool cancellachiave(string iToken, string ichiave, ref string iErr)
        {
            var r = Invoke("cancellachiave", new object[] { iToken, ichiave, iErr });
            iErr = (string)r[1];
            return (bool)r[0];
        }
    }
}
