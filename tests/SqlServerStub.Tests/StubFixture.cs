// Tests of the SQL Server stand-in (stubs/SqlServer): the server is reached the way the program
// reaches SQL Server, through System.Data.SqlClient (Mono's).
using System;
using System.Data.SqlClient;
using System.Diagnostics;
using System.IO;
using System.Net.Sockets;

namespace SqlServerStub.Tests
{
    /// <summary>Starts the stand-in (scripts/sqlserver-start.sh) once and makes two fresh databases.</summary>
    public sealed class StubFixture : IDisposable
    {
        public static readonly string Port = Environment.GetEnvironmentVariable("SQLSERVER_STUB_PORT") is string p && p.Length > 0 ? p : "1433";
        public readonly string Db1 = "dbStubTest_" + Guid.NewGuid().ToString("N").Substring(0, 8);
        public readonly string Db2 = "dbStubOther_" + Guid.NewGuid().ToString("N").Substring(0, 8);

        public StubFixture()
        {
            if (!Listening())
            {
                var root = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."));
                var psi = new ProcessStartInfo("bash", "\"" + Path.Combine(root, "scripts", "sqlserver-start.sh") + "\"") { UseShellExecute = false };
                using (var proc = Process.Start(psi)) proc.WaitForExit();
            }
            Exec("master", "CREATE DATABASE [" + Db1 + "]; CREATE DATABASE [" + Db2 + "]");
        }

        static bool Listening()
        {
            try { using (var c = new TcpClient("127.0.0.1", int.Parse(Port))) return true; }
            catch (SocketException) { return false; }
        }

        public static string ConnectionString(string db) => "Data Source=127.0.0.1," + Port + ";Initial Catalog=" + db + ";User ID=sa;Password=x";

        public SqlConnection Open(string db)
        {
            var c = new SqlConnection(ConnectionString(db));
            c.Open();
            return c;
        }

        public int Exec(string db, string sql)
        {
            using (var c = Open(db)) return new SqlCommand(sql, c).ExecuteNonQuery();
        }

        public void Dispose()
        {
            SqlConnection.ClearAllPools();
            Exec("master", "DROP DATABASE IF EXISTS [" + Db1 + "]; DROP DATABASE IF EXISTS [" + Db2 + "]");
        }
    }
}
