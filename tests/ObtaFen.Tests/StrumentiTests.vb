Imports System.IO

''' <summary>Tools (frmInizio's Strumenti and Help ribbons) and the archive creation.</summary>
Public Class StrumentiTests
    Public Sub New()
        Cultura()
        Prepara()
    End Sub

    ''' <summary>XfrmCreaDb made the year's archive from its script files (the fixture ran it for 2029 and 2030).</summary>
    <Fact>
    Public Sub CreaDb_MadeTheTablesOfItsScripts()
        Assert.Equal(0, CInt(Valore(GetConnectionStringAP, "SELECT COUNT(*) FROM Adozioni")))
        Assert.Equal(0, CInt(Valore(GetConnectionStringLicenzaSql, "SELECT COUNT(*) FROM EditoriDistribuiti")))
    End Sub

    ''' <summary>XfrmIniFile: Ok writes ObtaFen.Ini and reads it back; the server is then tested.</summary>
    <Fact>
    Public Sub IniFile_Ok_SavesTheSettings()
        Dim file As String = Path.Combine(Application.StartupPath, "ObtaFen.Ini")
        Dim r = Apri(Function() Maschere.XfrmIniFile,
                       Sub(f)
                           f.txtNomeServer.Text = Server
                           f.txtNomeUser.Text = "sa"
                           f.txtPercorsoReport.Text = PercorsoReport
                           f.txtPercorsoBackup.Text = PercorsoBackup
                           f.btnOK.PerformClick()
                       End Sub)
        Assert.Equal("Server=" & Server, IO.File.ReadAllLines(file)(0))
        Assert.Contains("Salvataggio eseguito con successo", r.Messaggi)
        Assert.DoesNotContain("Attenzione! Parametri connessione errati.", r.Messaggi)
    End Sub

    ''' <summary>btnAggProcedura: a newer version on the remote server starts DownloadAgg.exe, here missing from the folder.</summary>
    <Fact>
    Public Sub AggProcedura_NewerVersion_LooksForDownloadAgg()
        Esegui(GetRemoteConnectionString, "INSERT INTO TabVersionePrg (VersioneGaltadexSql, VersioneGaltadexLibrerie) VALUES ('9999', '1305')")
        ConnessioneRemotaAttiva = True
        Dim r As FormRunner
        Try
            r = FormRunner.Esegui(Sub(x)
                                      Using f As New frmInizio
                                          Chiama(f, "btnAggProcedura_ItemClick")
                                      End Using
                                  End Sub)
        Finally
            Esegui(GetRemoteConnectionString, "DELETE FROM TabVersionePrg WHERE VersioneGaltadexSql='9999'")
        End Try
        Assert.Contains("Attenzione! Programma aggiornamento mancante.Ripetere l'installazione o contattare l'assistenza.", r.Messaggi)
    End Sub

    ''' <summary>XfrmVisualizzaLicenza: shows the licensed agency of the year.</summary>
    <Fact>
    Public Sub VisualizzaLicenza_ShowsTheAgency()
        Dim testo As New List(Of String)
        Apri(Function() Maschere.XfrmVisualizzaLicenza,
               Sub(f)
                   Dim tutti As New Stack(Of Control)(f.Controls.Cast(Of Control))
                   While tutti.Count > 0
                       Dim c = tutti.Pop()
                       testo.Add(c.Text)
                       For Each figlio As Control In c.Controls
                           tutti.Push(figlio)
                       Next
                   End While
               End Sub)
        Assert.Contains("Agenzia Prova Srl", testo)
    End Sub

End Class
