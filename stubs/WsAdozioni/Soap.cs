// Stand-in for the maker's web servers (can't be had here): the SOAP 1.1 wire format that 015's
// proxies (SoapHttpClientProtocol, document/literal, wrapped, namespace http://tempuri.org/) send
// and read back.
using System.Data;
using System.Globalization;
using System.Net;
using System.Text;
using System.Xml;
using System.Xml.Linq;
using System.Xml.Serialization;

namespace WsAdozioniStub;

/// <summary>One SOAP call: the operation's element name and its parameters by name.</summary>
sealed class SoapCall
{
    public string Operation;
    public Dictionary<string, string> Args = new(StringComparer.Ordinal);

    public string Arg(string name) => Args.TryGetValue(name, out var v) ? v : null;
    public bool Flag(string name) => Arg(name) is string v && XmlConvert.ToBoolean(v.Trim());
    public int Int(string name) => int.Parse(Arg(name) ?? "0", CultureInfo.InvariantCulture);
}

static class Soap
{
    public const string Tns = "http://tempuri.org/";
    static readonly XNamespace Env = "http://schemas.xmlsoap.org/soap/envelope/";

    /// <summary>Reads the request envelope: the first child of Body is the wrapped operation.</summary>
    public static SoapCall Read(Stream body)
    {
        var doc = XDocument.Load(body);
        var op = doc.Root?.Element(Env + "Body")?.Elements().FirstOrDefault()
                 ?? throw new InvalidDataException("Busta SOAP senza Body");
        var call = new SoapCall { Operation = op.Name.LocalName };
        foreach (var e in op.Elements())
            call.Args[e.Name.LocalName] = e.IsEmpty && e.Attribute(XName.Get("nil", "http://www.w3.org/2001/XMLSchema-instance")) != null ? null : e.Value;
        return call;
    }

    /// <summary>
    /// Writes "Response" element with the given parts in order (the result first, then the ByRef
    /// parameters). A null part is left out, which the client reads as Nothing / False.
    /// </summary>
    public static void Reply(HttpListenerResponse resp, string responseElement, params (string Name, object Value)[] parts)
    {
        Write(resp, 200, w =>
        {
            w.WriteStartElement(responseElement, Tns);
            foreach (var (name, value) in parts)
            {
                if (value == null) continue;
                w.WriteStartElement(name, Tns);
                switch (value)
                {
                    case DataTable t: ((IXmlSerializable)t).WriteXml(w); break;
                    case bool b: w.WriteString(b ? "true" : "false"); break;
                    case IFormattable f: w.WriteString(f.ToString(null, CultureInfo.InvariantCulture)); break;
                    default: w.WriteString(value.ToString()); break;
                }
                w.WriteEndElement();
            }
            w.WriteEndElement();
        });
    }

    /// <summary>A SOAP fault (HTTP 500): the proxy throws a SoapException with this text.</summary>
    public static void Fault(HttpListenerResponse resp, string message)
    {
        Write(resp, 500, w =>
        {
            w.WriteStartElement("soap", "Fault", Env.NamespaceName);
            w.WriteElementString("faultcode", "soap:Server");
            w.WriteElementString("faultstring", message);
            w.WriteEndElement();
        });
    }

    static void Write(HttpListenerResponse resp, int status, Action<XmlWriter> body)
    {
        var ms = new MemoryStream();
        using (var w = XmlWriter.Create(ms, new XmlWriterSettings { Encoding = new UTF8Encoding(false) }))
        {
            w.WriteStartDocument();
            w.WriteStartElement("soap", "Envelope", Env.NamespaceName);
            w.WriteAttributeString("xmlns", "xsi", null, "http://www.w3.org/2001/XMLSchema-instance");
            w.WriteAttributeString("xmlns", "xsd", null, "http://www.w3.org/2001/XMLSchema");
            w.WriteStartElement("soap", "Body", Env.NamespaceName);
            body(w);
            w.WriteEndElement();
            w.WriteEndElement();
        }
        resp.StatusCode = status;
        resp.ContentType = "text/xml; charset=utf-8";
        resp.ContentLength64 = ms.Length;
        ms.Position = 0;
        ms.CopyTo(resp.OutputStream);
        resp.Close();
    }
}
