''' <summary>Registers (frmInizio's Archivi ribbon) and the pickers they open.</summary>
Public Class AnagraficheTests
    ''' <summary>
    ''' Cultura sets it-IT first; Prepara builds and seeds the 2029 and 2030 archives only on its
    ''' first call, and on every call resets the globals to year 2030, the administrator and agency
    ''' 7.
    ''' </summary>
    Public Sub New()
        Cultura()
        Prepara()
    End Sub

    <Fact>
    Public Sub Agenzie_FiltraEClicSullaRiga_ShowsTheAgencyWithItsSection()
        ' The action reads the values into these locals because Apri closes the form before it
        ' returns; the assertions run afterwards.
        Dim tabella As DataTable = Nothing
        Dim ragSoc As String = Nothing, sezione As String = Nothing
        Apri(Function() Maschere.XfrmAgenzie,
                 Sub(f)
                     f.btnFiltra.PerformClick()
                     tabella = Righe(f.gridVista)
                     ' Chiama calls the private handler through reflection with row handle 0. Dati
                     ' seeds one agency, so that row is agency 7, whose IdSezione 1 names 'Sezione
                     ' di Torino'.
                     Chiama(f, "grdVista_RowClick", f.grdVista, New DevExpress.XtraGrid.Views.Grid.RowClickEventArgs(0, MouseButtons.Left, 1, Point.Empty))
                     ragSoc = f.txtRagSoc.Text
                     sezione = f.txtSezione.Text
                 End Sub)
        ' Colonna returns an empty list for a Nothing table, so a grid with no DataSource fails
        ' this Contains instead of throwing.
        Assert.Contains("Agenzia Prova Srl", Colonna(tabella, "RagSoc"))
        Assert.Equal("Agenzia Prova Srl", ragSoc)
        Assert.Equal("Sezione di Torino", sezione)
    End Sub

    <Fact>
    Public Sub Soci_Filtra_ListsTheMember()
        Dim tabella As DataTable = Nothing
        Apri(Function() Maschere.XfrmSoci,
                 Sub(f)
                     f.btnFiltra.PerformClick()
                     tabella = Righe(f.gridVista)
                 End Sub)
        ' 'Verdi' is the one seeded member (IdSocio 1) of agency 7.
        Assert.Contains("Verdi", Colonna(tabella, "Cognome"))
    End Sub

    <Fact>
    Public Sub Editori_Load_ListsThePublisher()
        Dim tabella As DataTable = Nothing
        Apri(Function() Maschere.XfrmEditori,
                 Sub(f)
                     ' Filtra is not clicked: the list of publishers is expected to fill when the
                     ' form loads, with publisher 100.
                     tabella = Righe(f.gridVista)
                 End Sub)
        Assert.Contains("Editore Prova", Colonna(tabella, "Editore"))
    End Sub

    <Fact>
    Public Sub SediScolastiche_Filtra_ListsTheAgencysSeats()
        Dim tabella As DataTable = Nothing
        Apri(Function() Maschere.XfrmSediScolastiche,
                 Sub(f)
                     f.btnFiltra.PerformClick()
                     tabella = Righe(f.gridVista)
                 End Sub)
        ' The seat TOEE000000 lies in province 1, which AgenzieProvince links to agency 7.
        Assert.Contains("Circolo Didattico Prova", Colonna(tabella, "NomeSede"))
    End Sub

    <Fact>
    Public Sub Scuole_Filtra_CountsTheFirstClassAdoptions()
        Dim tabella As DataTable = Nothing
        Apri(Function() Maschere.XfrmScuole,
                 Sub(f)
                     f.btnFiltra.PerformClick()
                     tabella = Righe(f.gridVista)
                 End Sub)
        ' Single also asserts that the school appears on exactly one row. Its one adoption,
        ' IdAdozioni 1, is in class '1', so TotAdo is 1.
        Dim riga = tabella.Rows.Cast(Of DataRow).Single(Function(r) r("CodScuola").ToString = Scuola)
        Assert.Equal(1, CInt(riga("TotAdo")))
    End Sub

    <Fact>
    Public Sub Libri_Filtra_CountsTheBooksAdoptions()
        Dim tabella As DataTable = Nothing
        Dim r = Apri(Function() Maschere.XfrmLibri,
                 Sub(f)
                     f.btnFiltra.PerformClick()
                     tabella = Righe(f.gridVista)
                 End Sub)
        ' The recorded messages are joined into the failure text, so a query error shown in a
        ' dialog appears in the test output.
        Assert.True(tabella IsNot Nothing, String.Join(" | ", r.Messaggi))
        ' First is used here, not Single; only the first row with this ISBN is checked.
        Dim riga = tabella.Rows.Cast(Of DataRow).First(Function(d) d("CodISBN").ToString = Isbn)
        Assert.Equal("Aritmetica Uno", riga("Titolo").ToString)
        ' Only adoption 1 uses this ISBN; adoption 2 uses 9788800000333.
        Assert.Equal(1, CInt(riga("TotAdo")))
    End Sub

    <Fact>
    Public Sub SubAgenti_Salva_AddsTheSubAgent()
        Apri(Function() Maschere.XfrmSubAgenti,
                 Sub(f)
                     ' Nuovo runs before the fields are filled. The check below reads the Login
                     ' column, so txtNomeUser is expected to be stored as Login.
                     f.btnNuovo.PerformClick()
                     f.txtCognome.Text = "Neri"
                     f.txtNome.Text = "Anna"
                     f.txtNomeUser.Text = "neri"
                     f.txtPwdAccesso.Text = "n1"
                     f.btnSalva.PerformClick()
                 End Sub)
        Assert.Equal("neri", CStr(Valore(GetConnectionString, "SELECT Login FROM AnagraficaSubAgente WHERE Cognome='Neri' AND Nome='Anna'")))
    End Sub

    ''' <summary>frmGriglia: the province picker of XfrmSediScolastiche lists the agency's provinces and hands back the one picked.</summary>
    <Fact>
    Public Sub Griglia_PicksTheProvince()
        Dim elenco As New List(Of String)
        Dim tag As Object = Nothing
        ' The second callback gets each modal form the code shows. Here that is frmGriglia, opened
        ' by the province button.
        FormRunner.Esegui(Sub(x)
                              Dim f = Maschere.XfrmSediScolastiche
                              f.Show()
                              x.Proprio(f)
                              ' The call passes no arguments. The handler takes two parameters, so
                              ' Chiama passes the form and Nothing.
                              Chiama(f, "txtFiltraPr_ButtonClick")
                              tag = f.txtFiltraPr.Tag
                              f.Close()
                          End Sub,
                          Sub(modale)
                              If TypeOf modale Is frmGriglia Then
                                  ' Only province 1, Torino, is linked to agency 7 in the seed, so
                                  ' the picker should list that one province and nothing else.
                                  elenco.AddRange(Colonna(Righe(modale, "gridVista"), "NomeProvincia"))
                                  ' A double click on row 0 picks Torino, and the form stores its
                                  ' IdProvincia, 1, in the Tag checked below.
                                  ScegliPrimaRiga(CType(modale, frmGriglia))
                              End If
                          End Sub)
        Assert.Equal({"Torino"}, elenco)
        Assert.Equal("1", CStr(tag))
    End Sub

    ''' <summary>XfrmElenco: the seat's school list of XfrmSediScolastiche.</summary>
    <Fact>
    Public Sub Elenco_ListsTheSchoolsOfTheSeat()
        Dim elenco As New List(Of String)
        FormRunner.Esegui(Sub(x)
                              Dim f = Maschere.XfrmSediScolastiche
                              f.Show()
                              x.Proprio(f)
                              ' This is the code of the seeded seat. The four seeded primary
                              ' schools all have it as CodSede.
                              f.txtMeccanografico.Text = "TOEE000000"
                              f.btnScuole.PerformClick()
                              f.Close()
                          End Sub,
                          Sub(modale)
                              ' The dialog is matched by its Name, not its type.
                              If modale.Name = "XfrmElenco" Then elenco.AddRange(Colonna(Righe(modale, "gridElenco"), "NomeScuola"))
                          End Sub)
        ' Contains is used because all four schools of the seat are listed.
        Assert.Contains("Primaria Prova", elenco)
    End Sub
End Class
