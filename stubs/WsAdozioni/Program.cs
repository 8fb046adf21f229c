// Stand-in for the maker's web servers (can't be had here), each on its own port of 127.0.0.1:
//   --adozioni PORT  WsAdozioni (SOAP at any path, e.g. /service.asmx) and GET /ExpAdozioni/<agenzia>/<pc>/<zip>
//   --licenze PORT   WsLicenzeCalriria, always refuses
//   --smart PORT     WsSmartGaltadex, answers a fault
//   --data DIR       work and export folder (default /tmp/wsadozioni-stub)
//   --sql CONN       connection to the SQL Server stand-in, without catalog
//                    (default "Data Source=127.0.0.1,1433;User Id=sa;Password=sa;Encrypt=False")
using System.Net;
using WsAdozioniStub;

var opt = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
for (int i = 0; i + 1 < args.Length; i += 2) opt[args[i].TrimStart('-')] = args[i + 1];
string Opt(string k, string d) => opt.TryGetValue(k, out var v) ? v : d;

var adozioni = new AdozioniService(Opt("data", "/tmp/wsadozioni-stub"),
    Opt("sql", "Data Source=127.0.0.1,1433;User Id=sa;Password=sa;Encrypt=False"));

var servizi = new List<Task>();
if (opt.ContainsKey("adozioni"))
    servizi.Add(Ascolta(int.Parse(opt["adozioni"]), "WsAdozioni", adozioni.Handle, adozioni.Serve));
if (opt.ContainsKey("licenze"))
    servizi.Add(Ascolta(int.Parse(opt["licenze"]), "WsLicenzeCalriria", LicenzeService.Handle, null));
if (opt.ContainsKey("smart"))
    servizi.Add(Ascolta(int.Parse(opt["smart"]), "WsSmartGaltadex", SmartService.Handle, null));
if (servizi.Count == 0)
{
    Console.Error.WriteLine("uso: WsAdozioniStub [--adozioni PORT] [--licenze PORT] [--smart PORT] [--data DIR] [--sql CONN]");
    return 2;
}
await Task.WhenAll(servizi);
return 0;

static async Task Ascolta(int port, string nome, Action<SoapCall, HttpListenerResponse> soap,
    Func<HttpListenerRequest, HttpListenerResponse, bool> get)
{
    var l = new HttpListener();
    l.Prefixes.Add($"http://127.0.0.1:{port}/");
    l.Start();
    Console.WriteLine($"{nome} in ascolto su http://127.0.0.1:{port}/");
    while (true)
    {
        var ctx = await l.GetContextAsync();
        _ = Task.Run(() =>
        {
            var q = ctx.Request; var r = ctx.Response;
            try
            {
                if (q.HttpMethod == "POST")
                {
                    var call = Soap.Read(q.InputStream);
                    Console.WriteLine($"{nome} {call.Operation}");
                    soap(call, r);
                }
                else if (q.HttpMethod == "GET" && get != null && get(q, r))
                    Console.WriteLine($"{nome} GET {q.Url.AbsolutePath}");
                else
                {
                    r.StatusCode = 404;
                    r.Close();
                }
            }
            catch (Exception ex)
            {
                Console.WriteLine($"{nome} errore: {ex.Message}");
                try { Soap.Fault(r, ex.Message); } catch { }
            }
        });
    }
}
