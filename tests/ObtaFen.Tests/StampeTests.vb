''' <summary>Sub-agent prints and the Stampe ribbon: each job makes its report's view from the archive and the preview shows its rows.</summary>
Public Class StampeTests
    ''' <summary>
    ''' xUnit builds a new instance for each Fact, so Cultura and Prepara run before every test and
    ''' each print starts from the same prepared archive.
    ''' </summary>
    Public Sub New()
        Cultura()
        Prepara()
    End Sub

    <Fact>
    Public Sub ScuoleNonAssegnate_Stampa_ListsTheUnassignedSchool()
        ' The report must name the school that has no sub-agent and must leave out Scuola, the
        ' shared test school.
        Dim testo = Stampa(Function() Maschere.XfrmScuolenonAssegnate, Sub(f) f.btnStampa.PerformClick())
        Assert.Contains("Primaria Due", testo)
        Assert.DoesNotContain(Scuola, testo)
    End Sub

    <Fact>
    Public Sub IniziCiclo_Stampa_CountsTheAgentsClasses()
        Dim testo = Stampa(Function() Maschere.XfrmIniziCiclo,
                     Sub(f)
                         ' At least one school-type box has to be ticked before printing, or the
                         ' job has nothing to count.
                         f.chkElementare1.Checked = True
                         f.btnStampa.PerformClick()
                     End Sub)
        Assert.Contains(Scuola, testo)
    End Sub

    <Fact>
    Public Sub StatisticaxAgenti_Stampa_ListsTheAgentsAdoptions()
        Dim testo = Stampa(Function() Maschere.XfrmStatisticaxAgenti,
                       Sub(f)
                           ' Selects agent 2 by key, not by display text; the same id is used by
                           ' the sub-agent statistics tests.
                           f.cmbAgenti.SelectedValue = 2
                           f.btnStampa.PerformClick()
                       End Sub)
        Assert.Contains("Rossi Mario", testo)
    End Sub

    <Fact>
    Public Sub ListaAnagrafiche_Stampa_ListsThePublishers()
        Dim testo = Stampa(Function() Maschere.XfrmListaAnagrafiche,
                       Sub(f)
                           f.rdTipoStampa1.Checked = True
                           f.btnStampa.PerformClick()
                       End Sub)
        Assert.Contains("Editore Prova", testo)
    End Sub

    <Fact>
    Public Sub ListaScuolePervenute_Stampa_ListsTheSchools()
        Dim testo = Stampa(Function() Maschere.XfrmListaScuolePervenute,
                       Sub(f)
                           ' The radio group is driven through EditValue; 1 selects the list of
                           ' schools that sent in data.
                           f.rdSceltaStampa.EditValue = 1
                           f.btnStampa.PerformClick()
                       End Sub)
        Assert.Contains("Primaria Due", testo)
    End Sub

    <Fact>
    Public Sub Statistiche_Stampa_CountsTheAdoptions()
        Dim testo = Stampa(Function() Maschere.XfrmStatistiche,
                     Sub(f)
                         ' The province list's click handler is run by name, before btnEditoriAdd,
                         ' so that the publisher selection exists when Stampa runs.
                         Chiama(f, "lstProvincie_Click")
                         f.btnEditoriAdd.PerformClick()
                         f.btnStampa.PerformClick()
                     End Sub)
        Assert.Contains("Antologia Prima", testo)
    End Sub

    <Fact>
    Public Sub Cambi_Stampa_ListsTheChanges()
        Dim testo = Stampa(Function() Maschere.XfrmCambi,
                     Sub(f)
                         ' Filters on one school code; the report must then show that school's
                         ' name, "Media Prova".
                         f.txtCodScuola.Text = "TOMM000001"
                         f.btnStampa.PerformClick()
                     End Sub)
        Assert.Contains("Media Prova", testo)
    End Sub

    <Fact>
    Public Sub CambiSuperiori_Stampa_FillsTheFirstAdoptionTable()
        Dim testo = Stampa(Function() Maschere.XfrmCambiSuperiori,
                       Sub(f)
                           f.chkElementari.Checked = True
                           f.btnStampa.PerformClick()
                       End Sub)
        Assert.Contains("Aritmetica Uno", testo)
    End Sub

    ''' <summary>Runs a print job on its form: the preview must open (else the dialogs it showed are told); hands back its text.</summary>
    Private Shared Function Stampa(Of T As Form)(ByVal crea As Func(Of T), ByVal azione As Action(Of T)) As String
        ' testo is set only through Apri's third argument, so it stays Nothing when no report text
        ' comes back.
        Dim testo As String = Nothing
        Dim r = Apri(crea, azione, testo)
        ' When no frmPreview appeared, the failure message lists every recorded message-box text
        ' joined by " | ", so the dialog that stopped the job is visible.
        Assert.True(r.Finestre.Contains("frmPreview"), String.Join(" | ", r.Messaggi))
        Return testo
    End Function
End Class
