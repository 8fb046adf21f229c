// Stand-in for Microsoft SQL Server (can't be had here): one TDS client connection — PRELOGIN
// (answered 'no encryption'), LOGIN7, then SQL batches, RPC calls (sp_executesql: SqlCommand with
// parameters), bulk-load data, transaction requests and attentions.
using System.Buffers.Binary;
using System.Net.Sockets;
using Npgsql;

namespace SqlServerStub;

sealed class Connection
{
    readonly TcpClient _client;
    TdsReader _in;
    TdsWriter _out;
    Session _session;
    uint _tdsVersion = 0x74000004;

    public Connection(TcpClient c) => _client = c;

    public void Run()
    {
        try
        {
            using var stream = _client.GetStream();
            _in = new TdsReader(stream);
            _out = new TdsWriter(stream);
            while (true)
            {
                var msg = _in.ReadMessage();
                if (msg == null) break;
                switch (_in.Type)
                {
                    case TdsConst.PreLogin: PreLogin(); break;
                    case TdsConst.Login7: if (!Login(msg)) return; break;
                    case TdsConst.SqlBatch: Batch(msg); break;
                    case TdsConst.Rpc: Rpc(msg); break;
                    case TdsConst.BulkLoad: { var r = NewReply(); _session.BulkLoad(msg, r); r.Finish(); break; }
                    case TdsConst.TransMgr: TransMgr(msg); break;
                    case TdsConst.Attention: _out.Done(TdsConst.Done, Reply.Attn, 0, 0); _out.Flush(); break;
                    default: return;
                }
            }
        }
        catch (IOException) { }
        catch (SocketException) { }
        catch (Exception ex) { Console.Error.WriteLine("sqlserver-stub: connection ended: " + ex); }
        finally { _session?.Dispose(); _client.Dispose(); }
    }

    void PreLogin()
    {
        // VERSION, ENCRYPTION (not supported), INSTOPT (ok), THREADID, MARS (off)
        var data = new byte[] { 10, 50, 0x06, 0x40, 0, 0, /*enc*/ 2, /*inst*/ 0, /*thread*/ 0, 0, 0, 0, /*mars*/ 0 };
        var opts = new (byte id, int off, int len)[] { (0, 0, 6), (1, 6, 1), (2, 7, 1), (3, 8, 4), (4, 12, 1) };
        int head = opts.Length * 5 + 1;
        foreach (var (id, off, len) in opts)
        {
            _out.Byte(id);
            _out.Byte((byte)((head + off) >> 8)); _out.Byte((byte)(head + off));
            _out.Byte((byte)(len >> 8)); _out.Byte((byte)len);
        }
        _out.Byte(0xFF);
        _out.Bytes(data);
        _out.Flush();
    }

    bool Login(byte[] m)
    {
        _tdsVersion = BinaryPrimitives.ReadUInt32LittleEndian(m.AsSpan(4));
        string Str(int at) { int ib = BinaryPrimitives.ReadUInt16LittleEndian(m.AsSpan(at)), cch = BinaryPrimitives.ReadUInt16LittleEndian(m.AsSpan(at + 2)); return System.Text.Encoding.Unicode.GetString(m, ib, cch * 2); }
        var database = Str(68);
        if (string.IsNullOrEmpty(database)) database = "master";
        _session = new Session();
        try { _session.Open(database, Str(64)); }
        catch (Exception ex) when (ex is TsqlError or NpgsqlException)
        {
            int num = ex is TsqlError t ? t.Number : 4060;
            _out.Message(true, num, 1, 11, ex.Message, Program.ServerName, 1);
            _out.Message(true, 18456, 1, 14, "Login failed for user '" + Str(40) + "'.", Program.ServerName, 1);
            _out.Done(TdsConst.Done, Reply.Err, 0, 0);
            _out.Flush();
            return false;
        }
        _out.EnvChange(1, _session.Database, "master");
        _out.Message(false, 5701, 2, 0, $"Changed database context to '{_session.Database}'.", Program.ServerName, 1);
        _out.EnvChangeBytes(7, TdsConst.Collation, Array.Empty<byte>());
        _out.EnvChange(2, "us_english", "");
        _out.LoginAck(_tdsVersion >= 0x74000004 ? 0x74000004u : _tdsVersion >= 0x730B0003 ? 0x730B0003u : _tdsVersion >= 0x72090002 ? 0x72090002u : 0x71000001u);
        // Always reports a packet size of 4096 and ignores the size the client asked for in
        // LOGIN7, while SQL Server answers with the negotiated size.
        _out.EnvChange(4, "4096", "4096");
        _out.Done(TdsConst.Done, 0, 0, 0);
        _out.Flush();
        return true;
    }

    TdsReply NewReply()
    {
        var r = new TdsReply(_out);
        if ((_in.Status & 0x18) != 0)
        {
            _out.EnvChangeBytes(18, Array.Empty<byte>(), Array.Empty<byte>());
            _session.Reset(r);
        }
        return r;
    }

    int Headers(TdsParse p) { if (_tdsVersion >= 0x72000000) p.SkipAllHeaders(); return p.Pos; }

    void Batch(byte[] m)
    {
        var r = NewReply();
        var p = new TdsParse(m);
        Headers(p);
        var text = System.Text.Encoding.Unicode.GetString(m, p.Pos, m.Length - p.Pos);
        _session.RunBatch(text, r);
        r.Finish();
    }

    void Rpc(byte[] m)
    {
        var r = NewReply();
        r.InProc = true;
        try
        {
            var p = new TdsParse(m);
            Headers(p);
            int nameLen = p.UShort();
            string proc;
            if (nameLen == 0xFFFF)
            {
                int id = p.UShort();
                // Only sp_executesql is accepted by id, and any other id gives error 2812, whereas
                // SQL Server also runs its other built-in procedures when they are called by id.
                proc = id == 10 ? "sp_executesql" : throw new TsqlError(2812, $"RPC procedure id {id} is not supported by this server.");
            }
            else proc = p.Unicode(nameLen);
            p.UShort(); // option flags
            var args = new List<Arg>();
            while (!p.End)
            {
                byte b = m[p.Pos];
                if (b == 0x80 || b == 0xFF) break; // next RPC in a batch: not used by the program
                var name = p.BVarChar();
                p.Byte(); // status flags
                var t = p.TypeInfo();
                var v = p.Value(t);
                args.Add(new Arg(name.Length == 0 ? null : name, v, t.IsBinary));
            }
            _session.Proc(proc, args, r);
        }
        catch (Exception ex) when (ex is TsqlError or NotSupportedException or PostgresException)
        {
            r.Error(ex is TsqlError t ? t.Number : 8180, 16, ex.Message);
            r.Done(Reply.Err, 0, 0);
        }
        r.Finish();
    }

    void TransMgr(byte[] m)
    {
        var r = NewReply();
        var p = new TdsParse(m);
        Headers(p);
        int type = p.UShort();
        try
        {
            switch (type)
            {
                case 5: _session.BeginTran(r); break;
                case 7: _session.CommitTran(r, true); break;
                case 8: _session.CommitTran(r, false); break;
                default: break; // DTC requests, savepoints: nothing to do
            }
        }
        catch (Exception ex) when (ex is TsqlError or NpgsqlException)
        {
            r.Error(ex is TsqlError t ? t.Number : 3902, 16, ex.Message);
        }
        r.Finish();
    }
}
