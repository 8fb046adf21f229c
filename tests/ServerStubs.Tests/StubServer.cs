using System;
using System.Diagnostics;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Threading;

namespace ServerStubs.Tests
{
    /// <summary>
    /// Starts stubs/WsAdozioni (built beside the tests) on free ports of 127.0.0.1, against the SQL
    /// Server stand-in (SQLSERVER_STUB_CONN, default 127.0.0.1,1433), and stops it at the end.
    /// </summary>
    public sealed class StubServer : IDisposable
    {
        public static readonly string Sql = Environment.GetEnvironmentVariable("SQLSERVER_STUB_CONN")
                                            ?? "Data Source=127.0.0.1,1433;User Id=sa;Password=sa;Encrypt=False";

        public readonly string AdozioniUrl, ExpAdozioniUrl, LicenzeUrl;
        readonly string _data = Path.Combine(Path.GetTempPath(), "wsadozioni-test-" + Guid.NewGuid().ToString("N"));
        readonly Process _p;

        public StubServer()
        {
            int adozioni = PortaLibera(), licenze = PortaLibera();
            var dll = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/WsAdozioni/bin/Debug/WsAdozioniStub.dll"));
            _p = Process.Start(new ProcessStartInfo("dotnet",
                $"\"{dll}\" --adozioni {adozioni} --licenze {licenze} --data \"{_data}\" --sql \"{Sql}\"")
            { UseShellExecute = false, RedirectStandardOutput = true, RedirectStandardError = true });
            _p.OutputDataReceived += (s, e) => { };
            _p.ErrorDataReceived += (s, e) => { };
            _p.BeginOutputReadLine();
            _p.BeginErrorReadLine();
            AdozioniUrl = $"http://127.0.0.1:{adozioni}/service.asmx";
            ExpAdozioniUrl = $"http://127.0.0.1:{adozioni}/ExpAdozioni/";
            LicenzeUrl = $"http://127.0.0.1:{licenze}/Service.asmx";
            Attendi(adozioni);
            Attendi(licenze);
        }

        static int PortaLibera()
        {
            var l = new TcpListener(IPAddress.Loopback, 0);
            l.Start();
            int port = ((IPEndPoint)l.LocalEndpoint).Port;
            l.Stop();
            return port;
        }

        void Attendi(int port)
        {
            for (int i = 0; i < 300; i++)
            {
                if (_p.HasExited) throw new InvalidOperationException("WsAdozioniStub exited with code " + _p.ExitCode);
                try { using (new TcpClient("127.0.0.1", port)) return; }
                catch (SocketException) { Thread.Sleep(100); }
            }
            throw new TimeoutException("WsAdozioniStub is not listening on " + port);
        }

        public void Dispose()
        {
            try { if (!_p.HasExited) { _p.Kill(); _p.WaitForExit(5000); } } catch (InvalidOperationException) { }
            try { Directory.Delete(_data, true); } catch (IOException) { } catch (UnauthorizedAccessException) { }
        }
    }
}
