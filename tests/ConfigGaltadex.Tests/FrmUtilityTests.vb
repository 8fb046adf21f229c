Imports System.Data.SqlClient
Imports System.IO

''' <summary>frmUtility's jobs: save ObtaFen.Ini, test the server, list and back up the dbGaltadex archives.</summary>
Public Class FrmUtilityTests
    ''' <summary>
    ''' Sits beside the running test application. Ok_SavesObtaFenIni reads it back, and the backup
    ''' test overwrites it first.
    ''' </summary>
    Private Shared ReadOnly FileIni As String = Path.Combine(Application.StartupPath, "ObtaFen.Ini")
    ''' <summary>The SQL Server stand-in on this machine (its own setting SQLSERVER_STUB_PORT, default 1433).</summary>
    Private Shared ReadOnly Server As String = "127.0.0.1," & If(Environment.GetEnvironmentVariable("SQLSERVER_STUB_PORT"), "1433")

    ''' <summary>
    ''' Shows the form before filling its boxes and then pumps pending messages, so the typed values
    ''' are in place before a button is clicked. The report path is always the temp folder.
    ''' </summary>
    Private Shared Sub Apri(ByVal f As frmUtility, ByVal server As String, ByVal backup As String)
        f.Show()
        f.txtNomeServer.Text = server
        f.txtNomeUser.Text = "sa"
        f.txtPercorsoReport.Text = Path.GetTempPath()
        f.txtPercorsoBackup.Text = backup
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub Ok_SavesObtaFenIni()
        ' The steps run in a lambda, and r.Messaggi is then searched for the texts the form
        ' displayed.
        Dim r = FormRunner.Esegui(Sub(x)
                                      Using f As New frmUtility
                                          Apri(f, "127.0.0.1,1433", "/tmp/backup")
                                          f.btnOKParametri.PerformClick()
                                      End Using
                                  End Sub)
        ' Four lines in this exact order, each a key=value pair taken from the boxes Apri filled.
        ' The Report value is the temp path typed in Apri.
        Assert.Equal({"Server=127.0.0.1,1433", "User=sa", "Report=" & Path.GetTempPath(), "Backup=/tmp/backup"}, File.ReadAllLines(FileIni))
        Assert.Contains("Salvataggio eseguito con successo", r.Messaggi)
    End Sub

    <Fact>
    Public Sub TestConnessione_WrongServer_SaysServerMissing()
        Dim r = FormRunner.Esegui(Sub(x)
                                      Using f As New frmUtility
                                          ' Port 1 on loopback is given where no SQL Server is
                                          ' expected to answer, so the connection test must fail.
                                          Apri(f, "127.0.0.1,1", "/tmp")
                                          f.btnTest.PerformClick()
                                      End Using
                                  End Sub)
        ' Exactly one message, and it must start with the server-missing text.
        Assert.Single(r.Messaggi)
        Assert.StartsWith("Attenzione! Server Sql Inesistente", r.Messaggi(0))
    End Sub

    ''' <summary>Against the SQL Server stand-in (scripts/sqlserver-start.sh): lists dbGaltadex_T014 and backs it up.</summary>
    <Fact>
    Public Sub Backup_ListsGaltadexArchives_AndWritesTheBackupFile()
        ' Creates the test archive through master only when DB_ID finds none, so the test can run
        ' again against the same server.
        Using cn As New SqlConnection("Data Source=" & Server & ";Initial Catalog=master;User ID=sa;Password=<db-password>")
            cn.Open()
            Dim cmd As New SqlCommand("IF DB_ID('dbGaltadex_T014') IS NULL CREATE DATABASE [dbGaltadex_T014]", cn)
            cmd.ExecuteNonQuery()
        End Using
        Dim cartella = Path.Combine(Path.GetTempPath(), "backup014")
        Directory.CreateDirectory(cartella)
        ' The expected name is the database name, an underscore, today's date as yyyy-MM-dd and
        ' ".Bak". A file left from an earlier run today is deleted, so its existence afterwards
        ' proves this run wrote it.
        Dim atteso = Path.Combine(cartella, "dbGaltadex_T014_" & Date.Now.ToString("yyyy-MM-dd") & ".Bak")
        If File.Exists(atteso) Then File.Delete(atteso)
        ' Declared outside the lambda so the assertions after the run can read the list the form
        ' showed.
        Dim elenco As New List(Of String)
        ' Replaces ObtaFen.Ini with only the server and user lines, pointing at the same server
        ' that Apri types in.
        File.WriteAllLines(FileIni, {"Server=" & Server, "User=sa"})
        Dim r = FormRunner.Esegui(Sub(x)
                                      Using f As New frmUtility
                                          Apri(f, Server, cartella)
                                          ' The database list is loaded when the Backup tab is clicked.
                                          f.Tab.SelectedIndex = 1
                                          ' Setting SelectedIndex does not raise Click, so the
                                          ' protected Control.OnClick is invoked on the tab to
                                          ' raise it and load the list.
                                          GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.Tab, {EventArgs.Empty})
                                          elenco.AddRange(f.lstBoxDb.Items.Cast(Of String))
                                          ' If the archive is missing, no backup is attempted, and
                                          ' the assertion below fails with the form's messages
                                          ' joined by " | ".
                                          If elenco.Contains("dbGaltadex_T014") Then
                                              f.lstBoxDb.SetItemChecked(elenco.IndexOf("dbGaltadex_T014"), True)
                                              f.btnOkBackup.PerformClick()
                                          End If
                                      End Using
                                  End Sub)
        Assert.True(elenco.Contains("dbGaltadex_T014"), String.Join(" | ", r.Messaggi))
        Assert.Contains("Backup eseguito con successo", r.Messaggi)
        Assert.True(File.Exists(atteso), "no backup file " & atteso)
    End Sub
End Class
