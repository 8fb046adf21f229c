''' <summary>Sub-agent prints and the Stampe ribbon: each job makes its report's view from the archive and shows the report.</summary>
Public Class StampeTests
    Public Sub New()
        Cultura()
        Prepara()
    End Sub

    <Fact>
    Public Sub ScuoleNonAssegnate_Stampa_ListsTheUnassignedSchool()
        Dim r = Apri(Function() Maschere.XfrmScuolenonAssegnate, Sub(f) f.btnStampa.PerformClick())
        Assert.Contains("frmPreview", r.Finestre)
        Assert.Equal(1, CInt(Valore(GetConnectionString, "SELECT COUNT(*) FROM [qryListaSuole_1] WHERE CodScuola='TOEE000002'")))
        Assert.Equal(0, CInt(Valore(GetConnectionString, "SELECT COUNT(*) FROM [qryListaSuole_1] WHERE CodScuola='" & Scuola & "'")))
    End Sub

    <Fact>
    Public Sub IniziCiclo_Stampa_CountsTheAgentsClasses()
        Dim r = Apri(Function() Maschere.XfrmIniziCiclo,
                     Sub(f)
                         f.chkElementare1.Checked = True
                         f.btnStampa.PerformClick()
                     End Sub)
        Assert.Contains("frmPreview", r.Finestre)
        Assert.True(RigheVista("qryConteggioClassi") > 0, String.Join(" | ", r.Messaggi))
    End Sub

    <Fact>
    Public Sub StatisticaxAgenti_Stampa_ListsTheAgentsAdoptions()
        Dim r = Apri(Function() Maschere.XfrmStatisticaxAgenti,
                       Sub(f)
                           f.cmbAgenti.SelectedValue = 2
                           f.btnStampa.PerformClick()
                       End Sub)
        Assert.Contains("frmPreview", r.Finestre)
        Assert.True(RigheVista("qryStatisticaAdozioni") > 0, String.Join(" | ", r.Messaggi))
    End Sub

    <Fact>
    Public Sub ListaAnagrafiche_Stampa_ListsThePublishers()
        Dim r = Apri(Function() Maschere.XfrmListaAnagrafiche,
                       Sub(f)
                           f.rdTipoStampa1.Checked = True
                           f.btnStampa.PerformClick()
                       End Sub)
        Assert.Contains("frmPreview", r.Finestre)
        Assert.Equal(1, CInt(Valore(GetConnectionString, "SELECT COUNT(*) FROM [qryEditori_1] WHERE Editore='Editore Prova'")))
    End Sub

    <Fact>
    Public Sub ListaScuolePervenute_Stampa_ListsTheSchools()
        Dim r = Apri(Function() Maschere.XfrmListaScuolePervenute,
                       Sub(f)
                           f.rdSceltaStampa.EditValue = 1
                           f.btnStampa.PerformClick()
                       End Sub)
        Assert.Contains("frmPreview", r.Finestre)
        Assert.True(RigheVista("qryScuoleProtocollate") >= 2, String.Join(" | ", r.Messaggi))
    End Sub

    <Fact>
    Public Sub Statistiche_Stampa_CountsTheAdoptions()
        Dim r = Apri(Function() Maschere.XfrmStatistiche,
                     Sub(f)
                         Chiama(f, "lstProvincie_Click")
                         f.btnEditoriAdd.PerformClick()
                         f.btnStampa.PerformClick()
                     End Sub)
        Assert.Contains("frmPreview", r.Finestre)
        Assert.True(RigheVista("qryStatisticaAdozioni") > 0, String.Join(" | ", r.Messaggi))
    End Sub

    <Fact>
    Public Sub Cambi_Stampa_ListsTheChanges()
        Dim r = Apri(Function() Maschere.XfrmCambi,
                     Sub(f)
                         f.txtCodScuola.Text = "TOMM000001"
                         f.btnStampa.PerformClick()
                     End Sub)
        Assert.Contains("frmPreview", r.Finestre)
        Assert.True(RigheVista("qryMamm") > 0, String.Join(" | ", r.Messaggi))
    End Sub

    <Fact>
    Public Sub CambiSuperiori_Stampa_FillsTheFirstAdoptionTable()
        Dim r = Apri(Function() Maschere.XfrmCambiSuperiori,
                       Sub(f)
                           f.chkElementari.Checked = True
                           f.btnStampa.PerformClick()
                       End Sub)
        Assert.Contains("frmPreview", r.Finestre)
        Assert.True(RigheVista("tmpMammSuperiori") > 0, String.Join(" | ", r.Messaggi))
    End Sub
End Class
