// Stand-in for Microsoft SQL Server (can't be had here): where a batch's results go — TDS tokens to
// the client, or plain text for the command-line runner (exec).
namespace SqlServerStub;

abstract class Reply
{
    public const int More = 0x01, Err = 0x02, Count = 0x10, Attn = 0x20;
    public bool InProc;
    public abstract void Result(List<Column> cols, List<object[]> rows);
    public abstract void Done(int status, int curCmd, long count);
    public abstract void Error(int number, byte cls, string message);
    public abstract void Info(int number, string message);
    public virtual void EnvChange(byte type, string newValue, string oldValue) { }
    public virtual void EnvChangeBytes(byte type, byte[] newValue, byte[] oldValue) { }
}

sealed class TdsReply : Reply
{
    readonly TdsWriter _w;
    long _lastDone = -1;
    public bool AnyError;
    public TdsReply(TdsWriter w) => _w = w;

    public override void Result(List<Column> cols, List<object[]> rows)
    {
        _w.ColMetadata(cols);
        if (rows != null) foreach (var r in rows) _w.Row(cols, r);
        _lastDone = -1;
    }

    public override void Done(int status, int curCmd, long count)
    {
        _lastDone = _w.Position;
        _w.Done(InProc ? TdsConst.DoneInProc : TdsConst.Done, status | More, curCmd, count);
    }

    public override void Error(int number, byte cls, string message)
    {
        AnyError = true;
        // State and line number are fixed at 1, where SQL Server gives the error's own state and
        // its line in the batch.
        _w.Message(true, number, 1, cls, message, Program.ServerName, 1);
        _lastDone = -1;
    }

    public override void Info(int number, string message) { _w.Message(false, number, 1, 0, message, Program.ServerName, 1); _lastDone = -1; }
    public override void EnvChange(byte type, string n, string o) { _w.EnvChange(type, n, o); _lastDone = -1; }
    public override void EnvChangeBytes(byte type, byte[] n, byte[] o) { _w.EnvChangeBytes(type, n, o); _lastDone = -1; }

    /// <summary>Ends the reply: the last DONE loses its 'more' bit (a batch), or RETURNSTATUS and
    /// DONEPROC close it (an RPC).</summary>
    public void Finish()
    {
        if (InProc)
        {
            // RETURNSTATUS always carries 0 here, whereas SQL Server sends the value the procedure
            // returned.
            _w.Byte(TdsConst.ReturnStatus); _w.Int(0);
            _w.Done(TdsConst.DoneProc, AnyError ? Err : 0, 0, 0);
        }
        else if (_lastDone >= 0) _w.ClearMore(_lastDone);
        else _w.Done(TdsConst.Done, AnyError ? Err : 0, 0, 0);
        _w.Flush();
    }
}

/// <summary>Prints results as text (the exec command).</summary>
sealed class ConsoleReply : Reply
{
    public int Errors;
    public override void Result(List<Column> cols, List<object[]> rows)
    {
        Console.WriteLine(string.Join("\t", cols.Select(c => c.Name)));
        if (rows != null) foreach (var r in rows) Console.WriteLine(string.Join("\t", r.Select(v => v == null ? "NULL" : TdsWriter.TextOf(v))));
    }
    public override void Done(int status, int curCmd, long count)
    {
        if ((status & Count) != 0) Console.Error.WriteLine($"({count} row(s) affected)");
    }
    public override void Error(int number, byte cls, string message) { Errors++; Console.Error.WriteLine($"Msg {number}, Level {cls}: {message}"); }
    public override void Info(int number, string message) => Console.Error.WriteLine(message);
}
