Imports System.Reflection
Imports CALRIRIA.ObtaFen
Imports EvteRio.Windows.iGridLib

''' <summary>
''' The program's searches: the grid's frozen search row (UcGriglia, row 0) in
''' the school offices' register (Frm_ArchiviBase_SediScolastiche), as a user fills it, and the search
''' box of the pick lists (ucRicerche).
''' </summary>
Public Class RicercheTests
    Const Anno As Integer = 2036

    ''' <summary>
    ''' A name typed in the search row keeps that school alone; letters typed in a number column leave
    ''' the next search working; a ticked check box keeps the schools that have the flag.
    ''' </summary>
    <Fact>
    Public Sub SediScolastiche_RigaDiRicerca_FiltraPerTestoEPerSpunta()
        Const Db As String = "ricerche"
        Prepara(Db, Anno, 1407)
        AnagraficheTests.PreparaScuolaEMaterie(Db)
        Esegui(Db, "INSERT INTO SediScolastiche (CodSede, NomeSede, IdComune, IdProvincia, IdRegione, xSocio, ScuolaStatale) VALUES ('RMIC00003', 'IC TRE', 5800, 58, 12, '', 1)")
        Esegui(Db, "UPDATE SediScolastiche SET ScuolaStatale = 0 WHERE CodSede = 'RMIC00001'")
        ' The register lists the schools with teachers at first.
        Esegui(Db, "INSERT INTO TBL_DOCENTE (Codice, Cognome, Nome, Denominazione, CodFis, CodiceGruppoMaterie, Materia, ISNote, xAlnerel, IdUtente) VALUES ('NERI RITAA1', 'NERI', 'RITA', 'NERI RITA', 'NRIRTI', 'A1', 'MATEMATICA', 0, 0, 1)")
        For Each sede In {"RMIC00001", "RMIC00003"}
            Esegui(Db, "INSERT INTO TBL_DOCENTEMAPPA (Codice_Docenti, CodSede_Scuole, Istituto, codfis_docenti, isScuolaPrincipale) VALUES ('NERI RITAA1', @s, 'IC', 'NRIRTI', 0)", "@s", sede)
        Next
        Dim nome As String = "", dopoLettere As String = "", statali As String = ""
        FinestreAnagrafiche.Esegui(Sub()
                                       Using f As New Frm_ArchiviBase_SediScolastiche
                                           f.Show()
                                           Attendi()
                                           Dim g = DirectCast(Controllo(f, "ucgriglia"), UcGriglia)
                                           Dim dgv = DirectCast(g.GetType().GetProperty("DgvOggetto", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(g), iGrid)
                                           Scrivi(dgv, "NomeSede", "TRE")
                                           nome = Sedi(g)
                                           Scrivi(dgv, "NomeSede", "")
                                           Scrivi(dgv, "IdComune", "abc")
                                           Scrivi(dgv, "NomeSede", "PROVA")
                                           dopoLettere = Sedi(g)
                                           Scrivi(dgv, "NomeSede", "")
                                           ' The state schools' check box of the search row, ticked with Space.
                                           dgv.SetCurCell(0, dgv.Cols("ScuolaStatale").Index)
                                           GetType(iGrid).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dgv, {New KeyEventArgs(Keys.Space)})
                                           Attendi(5)
                                           statali = Sedi(g)
                                       End Using
                                   End Sub)
        Assert.Equal("RMIC00003", nome)
        Assert.Equal("RMIC00001", dopoLettere)
        Assert.Equal("RMIC00003", statali)
        Assert.Empty(FinestreAnagrafiche.Messaggi)
    End Sub

    ''' <summary>A publisher's name with brackets, typed whole in the pick list's search box, finds it.</summary>
    <Fact>
    Public Sub Ricerca_TestoConParentesi_TrovaLEditore()
        Dim trovati As String = ""
        SuThreadSTA(Sub()
                        Using f As New Form, r As New ucRicerche
                            f.Controls.Add(r)
                            f.Show()
                            Dim dt As New DataTable()
                            dt.Columns.Add("CODICE")
                            dt.Columns.Add("EDITORE")
                            dt.Rows.Add("E1", "LA SCUOLA [BS]")
                            dt.Rows.Add("E2", "ZANICHELLI")
                            r.SetInterfaccia(dt) = CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione.Editore
                            CType(r.GetType().GetProperty("txtRicerca", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(r), Control).Text = "SCUOLA [BS]"
                            trovati = String.Join("|", r.GetDataViewGrid.Cast(Of DataRowView)().Select(Function(x) x("CODICE").ToString))
                        End Using
                    End Sub)
        Assert.Equal("E1", trovati)
    End Sub

    ''' <summary>Types a value in the search row's cell of a column, as F2, the text and Enter would.</summary>
    Private Shared Sub Scrivi(ByVal dgv As iGrid, ByVal colonna As String, ByVal testo As String)
        dgv.SetCurCell(0, dgv.Cols(colonna).Index)
        dgv.RequestEditCurCell()
        Dim editor = dgv.Controls.OfType(Of TextBox)().FirstOrDefault(Function(t) t.Visible)
        If editor Is Nothing Then Return
        editor.Text = testo
        dgv.CommitEditCurCell()
        Attendi(5)
    End Sub

    ''' <summary>The school codes the grid's view holds, sorted.</summary>
    Private Shared Function Sedi(ByVal g As UcGriglia) As String
        Return String.Join("|", g.GetDataViewGrid.Cast(Of DataRowView)().Select(Function(r) r("CodSede").ToString).OrderBy(Function(x) x))
    End Function
End Class
