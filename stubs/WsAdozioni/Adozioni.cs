// Stand-in for the maker's WsAdozioni web service (can't be had here): exports the remote
// database's adoption tables (through the SQL Server stand-in) as the CSV files that 015's
// FrmProcessoAdozioni loads with BULK INSERT, zips them and serves the zip under /ExpAdozioni/.
using System.Data;
using System.Data.SqlClient;
using System.Globalization;
using System.IO.Compression;
using System.Net;
using System.Text;

namespace WsAdozioniStub;

sealed class AdozioniService
{
    /// <summary>
    /// One export file: the request flag that asks for it, the key the client looks for in the
    /// file name, the remote table (named as the local table it is loaded into), the field
    /// terminator the client passes to BULK INSERT, whether only the agency's rows go, and the
    /// columns when the remote table holds more than the local one (BULK INSERT maps by position).
    /// </summary>
    record Export(string Flag, string Key, string Table, char Sep = ';', bool PerAgenzia = false, string Cols = "*");

    static readonly Export[] Exports =
    {
        // The remote Adozioni also holds Cod_Tet (005's ExpAdozioni reads it); the local one ends at PossessoAgenti.
        new("iGenAdozioni", "ADOZIONI", "Adozioni", Cols: "IdAdozioni, CodTipoScuola, CodScuola, Classe, Sezione, CodSperimentazione, " +
            "CodSpecializzazione, Combinazione, CodISBN, CodMateria, CodEditore, NuovaAdozione, Consigliato, DaAcquistare, " +
            "Disciplina, CodProdotto, AnnoAdo, Tipologia, CodTet, PossessoAgenti"),
        new("iGenAdozioni", "SOSTITUZIONE", "TBL_Report_A_SOSTITUZIONE"),
        new("iGenAdozioni", "TMPSOSTITUZIONE", "tmpSostituzione"),
        // The remote AgenzieAlnerel also holds EmailPec and CodiceSDI; the local one ends at FlagDistretti.
        new("iGenAgenzieAlnerel", "AGENZIEANARPE", "AgenzieAlnerel", Cols: "IdAgenziaAlnerel, IdSezione, Data, DisPro, Codice, CodAgg, " +
            "CodCli, RagSoc, Indirizzo, Cap, IdComune, IdProvincia, IdRegione, Piva, Telefono, Telefono2, Fax, Email, Sito, Note, " +
            "Flag_dg, FlagSta, Adoz, ggAper, OraAper, Memo1, MemoPro, Esport, Controllo, ContEsport, TipoExportScuola, " +
            "ContEsportTrend, FlagDistretti"),
        new("iGenagenzieProvince", "AGENZIEPROVINCE", "AgenzieProvince", PerAgenzia: true),
        new("iGenCombinazioni", "COMBINAZIONI", "CombinazioniTipoSprSpe"),
        new("iGenProvince", "PROVINCE", "Province"),
        new("iGenComuni", "COMUNI", "Comuni"),
        new("iGenDisciplineAie", "DISCIPLINEAIE", "DisciplineAie"),
        new("iGenEditori", "EDITORI", "Editori"),
        new("iGenEditori", "GRUPPIEDI", "GruppiEditoriali"),
        new("iGenLibri", "LIBRI", "Libri", '|'),
        new("iGenLibri", "ISBNDIGITALI", "Tbl_ISBN_DIGITALI"),
        new("iGenMappascuola", "MAPPASCUOLA", "MappaScuola"),
        new("iGenMappascuola", "MAPPASCUOLASOSTITUZIONE", "TBL_Report_MappaScuola_A_SOSTITUZIONE"),
        new("iGenMaterie", "MATERIE", "Materie"),
        new("iGenProtocollo", "PROTOCOLLO", "Protocollo"),
        new("iGenScuole", "SCUOLE", "Scuole"),
        new("iGenScuole", "SEDISCOLASTICHE", "SediScolastiche"),
        new("iGenSocioAgenzia", "SOCIOAGENZIE", "SocioAgenzie", PerAgenzia: true),
        new("iGenSocioAlnerel", "SOCIOANARPE", "SocioAlnerel"),
        new("iGenTipiScuola", "TIPISCUOLA", "TipiScuola"),
    };

    /// <summary>The update flags per agency that GetSituazioneCNF_Adozioni reads and SetAggiornaCNF_Adozioni clears.</summary>
    static readonly string[] Flags =
    {
        "AggiornaProvince", "AggiornaComuni", "AggiornaTipoSprSpe", "AggiornaSediScolastiche", "AggiornaScuole",
        "AggiornaMappaScuola", "AggiornaEditori", "AggiornaMaterie", "AggiornaDisciplineAie", "AggiornaLibri",
        "AggiornaAdozioni", "AggiornaProtocollo", "AggiornaAgenziaAlnerel", "AggiornaAgenzieProvince",
        "AggiornaSocioAlnerel", "AggiornaSocioAgenzie",
    };

    readonly string _lavoro, _exp, _sql;

    public AdozioniService(string dataDir, string sqlBase)
    {
        _lavoro = Path.GetFullPath(Path.Combine(dataDir, "lavoro"));
        _exp = Path.GetFullPath(Path.Combine(dataDir, "ExpAdozioni"));
        _sql = sqlBase;
        Directory.CreateDirectory(_lavoro);
        Directory.CreateDirectory(_exp);
    }

    public void Handle(SoapCall c, HttpListenerResponse r)
    {
        switch (c.Operation)
        {
            case "Test_ConnectionString":
                try
                {
                    using var cn = Apri(c.Int("iAnno"));
                    Soap.Reply(r, "Test_ConnectionStringResponse", ("Test_ConnectionStringResult", true), ("iconnessione", cn.Database));
                }
                catch (Exception ex)
                {
                    Soap.Reply(r, "Test_ConnectionStringResponse", ("Test_ConnectionStringResult", false), ("iconnessione", ex.Message));
                }
                break;
            case "CreaFileAdozioni":
                {
                    string err = "";
                    string nome;
                    try { nome = CreaFileAdozioni(c, ref err); }
                    catch (Exception ex) { err = ex.Message; nome = "@Errore: " + ex.Message; }
                    Soap.Reply(r, "CreaFileAdozioniResponse", ("CreaFileAdozioniResult", nome), ("Err", err));
                    break;
                }
            case "CreaFileZip":
                {
                    string nome;
                    try { nome = CreaFileZip(c.Arg("iPathFile"), c.Arg("idAgenzia")); }
                    catch (Exception ex) { nome = "@Errore: " + ex.Message; }
                    Soap.Reply(r, "CreaFileZipResponse", ("CreaFileZipResult", nome));
                    break;
                }
            case "DeleteZipFile":
                File.Delete(Dentro(_exp, Nome(c.Arg("iidAgenzia")), Nome(c.Arg("iNomePc")), Nome(c.Arg("iNomeFile"))));
                Soap.Reply(r, "DeleteZipFileResponse");
                break;
            case "GetSituazioneCNF_Adozioni":
                try
                {
                    using var cn = Apri(DateTime.Now.Year);
                    var dt = new DataTable("CNF_Adozioni");
                    using var cmd = new SqlCommand("SELECT * FROM CNF_Adozioni WHERE IdAgenzia = @id", cn);
                    cmd.Parameters.AddWithValue("@id", Agenzia(c.Arg("iidAgenzia")));
                    using (var rd = cmd.ExecuteReader()) dt.Load(rd);
                    Soap.Reply(r, "GetSituazioneCNF_AdozioniResponse", ("GetSituazioneCNF_AdozioniResult", dt), ("iErr", ""));
                }
                catch (Exception ex)
                {
                    Soap.Reply(r, "GetSituazioneCNF_AdozioniResponse", ("iErr", ex.Message));
                }
                break;
            case "SetAggiornaCNF_Adozioni":
                try
                {
                    using var cn = Apri(DateTime.Now.Year);
                    var set = string.Join(", ", Flags.Select(f => f + " = 0"));
                    using var cmd = new SqlCommand("UPDATE CNF_Adozioni SET " + set + " WHERE IdAgenzia = @id", cn);
                    cmd.Parameters.AddWithValue("@id", Agenzia(c.Arg("iidAgenzia")));
                    cmd.ExecuteNonQuery();
                    Soap.Reply(r, "SetAggiornaCNF_AdozioniResponse", ("SetAggiornaCNF_AdozioniResult", true), ("iErr", ""));
                }
                catch (Exception ex)
                {
                    Soap.Reply(r, "SetAggiornaCNF_AdozioniResponse", ("SetAggiornaCNF_AdozioniResult", false), ("iErr", ex.Message));
                }
                break;
            default:
                Soap.Fault(r, "Operazione non gestita: " + c.Operation);
                break;
        }
    }

    /// <summary>Serves GET /ExpAdozioni/&lt;agenzia&gt;/&lt;pc&gt;/&lt;zip&gt; (the client's URL holds a double slash).</summary>
    public bool Serve(HttpListenerRequest q, HttpListenerResponse r)
    {
        var parts = q.Url.AbsolutePath.Split('/', StringSplitOptions.RemoveEmptyEntries).Select(Uri.UnescapeDataString).ToArray();
        if (parts.Length != 4 || !parts[0].Equals("ExpAdozioni", StringComparison.OrdinalIgnoreCase)) return false;
        string file;
        try { file = Dentro(_exp, Nome(parts[1]), Nome(parts[2]), Nome(parts[3])); }
        catch (ArgumentException) { return false; }
        if (!File.Exists(file)) return false;
        r.ContentType = "application/octet-stream";
        using (var f = File.OpenRead(file))
        {
            r.ContentLength64 = f.Length;
            f.CopyTo(r.OutputStream);
        }
        r.Close();
        return true;
    }

    /// <summary>
    /// Writes one CSV per requested table into a work folder and returns that folder (agency/pc/stamp),
    /// which the client hands back to CreaFileZip. A name starting with "@" is a message for the client.
    /// </summary>
    string CreaFileAdozioni(SoapCall c, ref string err)
    {
        string agenzia = Nome(c.Arg("iidAgenzia")), pc = Nome(c.Arg("iNomePC"));
        int id = Agenzia(agenzia);
        string stamp = DateTime.Now.ToString("yyyyMMddHHmmssfff", CultureInfo.InvariantCulture);
        string dir = Dentro(_lavoro, agenzia, pc, stamp);
        Directory.CreateDirectory(dir);
        int scritti = 0;
        using var cn = Apri(c.Int("iAnno"));
        foreach (var x in Exports.Where(x => c.Flag(x.Flag)))
        {
            using var cmd = new SqlCommand("SELECT " + x.Cols + " FROM " + x.Table + (x.PerAgenzia ? " WHERE IdAgenzia = @id" : ""), cn);
            if (x.PerAgenzia) cmd.Parameters.AddWithValue("@id", id);
            SqlDataReader rd;
            try { rd = cmd.ExecuteReader(); }
            catch (SqlException ex)
            {
                // A table the remote database doesn't hold gives no file, so the client keeps its own copy.
                err += x.Table + ": " + ex.Message + Environment.NewLine;
                continue;
            }
            using (rd)
            using (var w = new StreamWriter(Path.Combine(dir, agenzia + "_" + x.Key + "_1.csv"), false, new UTF8Encoding(false)))
            {
                var campi = new string[rd.FieldCount];
                while (rd.Read())
                {
                    for (int i = 0; i < campi.Length; i++) campi[i] = Campo(rd.GetValue(i), x.Sep);
                    w.Write(string.Join(x.Sep, campi));
                    w.Write("\r\n");
                }
            }
            scritti++;
        }
        if (scritti == 0)
        {
            Directory.Delete(dir, true);
            return "@Nessun dato da esportare";
        }
        return agenzia + "/" + pc + "/" + stamp;
    }

    /// <summary>Zips the work folder's CSV files under Import/ into ExpAdozioni/agency/pc and returns the zip's name.</summary>
    string CreaFileZip(string percorso, string idAgenzia)
    {
        var parti = (percorso ?? "").Split('/');
        if (parti.Length != 3 || parti[0] != Nome(idAgenzia)) throw new ArgumentException("Percorso non valido: " + percorso);
        string dir = Dentro(_lavoro, Nome(parti[0]), Nome(parti[1]), Nome(parti[2]));
        string dest = Dentro(_exp, parti[0], parti[1]);
        Directory.CreateDirectory(dest);
        string zip = parti[0] + "_" + parti[2] + ".zip";
        string tmp = Path.Combine(dest, zip + ".tmp");
        using (var z = ZipFile.Open(tmp, ZipArchiveMode.Create))
            foreach (var f in Directory.GetFiles(dir, "*.csv").OrderBy(f => f, StringComparer.Ordinal))
                z.CreateEntryFromFile(f, "Import/" + Path.GetFileName(f));
        File.Move(tmp, Path.Combine(dest, zip), true);
        Directory.Delete(dir, true);
        return zip;
    }

    /// <summary>
    /// The year's remote catalog as 005's GetStringaConnessioneOVH picks it: GaltadexServer&lt;year&gt;
    /// for a past year, dbServiziEditoriali for the current one or when the past year's is missing.
    /// </summary>
    SqlConnection Apri(int anno)
    {
        if (anno > 0 && anno < DateTime.Now.Year)
        {
            var cn = new SqlConnection(_sql + ";Initial Catalog=GaltadexServer" + anno);
            try { cn.Open(); return cn; }
            catch (SqlException) { cn.Dispose(); }
        }
        var d = new SqlConnection(_sql + ";Initial Catalog=dbServiziEditoriali");
        d.Open();
        return d;
    }

    /// <summary>A value as BULK INSERT reads it: empty for NULL, 1/0, ISO dates, invariant numbers; no terminators or line breaks inside.</summary>
    static string Campo(object v, char sep) => v switch
    {
        DBNull or null => "",
        bool b => b ? "1" : "0",
        DateTime d => d.ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture),
        IFormattable f => f.ToString(null, CultureInfo.InvariantCulture),
        _ => v.ToString().Replace(sep, ' ').Replace('\r', ' ').Replace('\n', ' '),
    };

    static int Agenzia(string id) =>
        int.TryParse(id, NumberStyles.Integer, CultureInfo.InvariantCulture, out var n) ? n : throw new ArgumentException("Id agenzia non valido: " + id);

    /// <summary>A single path segment (agency, host name, file): no separators, no "..".</summary>
    static string Nome(string s) =>
        string.IsNullOrWhiteSpace(s) || s.IndexOfAny(new[] { '/', '\\', ':' }) >= 0 || s.Trim('.').Length == 0
            ? throw new ArgumentException("Nome non valido: " + s) : s;

    static string Dentro(string root, params string[] parti)
    {
        var p = Path.GetFullPath(Path.Combine(new[] { root }.Concat(parti).ToArray()));
        return p.StartsWith(root + Path.DirectorySeparatorChar, StringComparison.Ordinal) ? p : throw new ArgumentException("Percorso non valido");
    }
}
