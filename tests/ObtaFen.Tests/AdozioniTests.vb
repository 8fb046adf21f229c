''' <summary>Adoptions (frmInizio's Adozioni ribbon).</summary>
Public Class AdozioniTests
    Public Sub New()
        Cultura()
        Prepara()
    End Sub

    ''' <summary>XfrmAdozioni: a school's adoptions are found and printed (rptAdozioniA through frmSceltaStampante and frmPreview).</summary>
    <Fact>
    Public Sub Adozioni_CercaEStampa_ShowsTheSchoolsAdoptions()
        Dim scuole As List(Of String) = Nothing
        Dim testo As String = Nothing
        Dim r = Apri(Function() Maschere.XfrmAdozioni,
                       Sub(f)
                           f.txtCodiceScuola.Text = Scuola
                           f.btnCerca.PerformClick()
                           scuole = Colonna(Righe(f.gridScuole), "CodScuola")
                           f.grdScuole.FocusedRowHandle = 0
                           Chiama(f, "gridScuole_Click")
                           f.btnStampaScuola.PerformClick()
                       End Sub, testo)
        Assert.Contains(Scuola, scuole)
        Assert.Contains("frmSceltaStampante", r.Finestre)
        Assert.Contains("frmPreview", r.Finestre)
        Assert.Contains("Aritmetica Uno", testo)
    End Sub

    ''' <summary>
    ''' XfrmDownloadAdo: the counters of the adoption files (the local ContImport against the remote
    ''' ContEsport). The download itself reads Access .mdb files through Jet, which this machine lacks.
    ''' </summary>
    <Fact>
    Public Sub DownloadAdo_Load_ShowsTheLocalCounter()
        IO.File.WriteAllLines(IO.Path.Combine(Application.StartupPath, "AdoDownload.Ini"), {"Servizi=127.0.0.1:9", "Alnerel=127.0.0.1:9"})
        Esegui(GetConnectionStringLicenzaSql, "UPDATE AgenziaLicenzataria SET ContImport=3 WHERE AnnoSociale=2030")
        Dim attuale As String = Nothing
        Dim r = Apri(Function() Maschere.XfrmDownloadAdo, Sub(f) attuale = f.lblContAttuale.Text)
        Assert.Equal("3", attuale)
    End Sub
End Class
