Imports System.Data.SqlClient

''' <summary>Registers of 007 (XfrmPossesso, XfrmScuole, XfrmLibri, XfrmEditori), on plain input.</summary>
Public Class ArchiviTests
    Public Sub New()
        Cultura()
        Prepara()
    End Sub

    ''' <summary>XfrmPossesso: a flag edited on a row the grid's filter then hides is saved too.</summary>
    <Fact>
    Public Sub Possesso_SalvaConFiltro_SavesTheHiddenEditedRow()
        ' The first value is kept so the Finally block can put it back.
        ' Possesso_Salva_StoresThePossessionFlag also asserts on this row.
        Dim prima As Object = Valore(GetConnectionString, "SELECT PossessoAgenti FROM Adozioni WHERE IdAdozioni=1")
        Esegui(GetConnectionString, "UPDATE Adozioni SET PossessoAgenti=NULL WHERE IdAdozioni=1")
        Try
            Dim r = Apri(Function() Maschere.XfrmPossesso,
                         Sub(f)
                             ' Sub-agent 2 has TOEE000001 in ZonaAgenti, so adoption 1 should load
                             ' for him.
                             f.cmbAgenti.SelectedValue = 2
                             f.btnCarica.PerformClick()
                             f.grdVista.FocusedRowHandle = 0
                             ' A cell click on PossessoAgenti in row 0 changes the flag from NULL.
                             ' The assertion below expects 'S' once the form saves.
                             Chiama(f, "grdVista_RowCellClick", f.grdVista, New DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs(0, f.grdVista.Columns("PossessoAgenti"), "", MouseButtons.Left, 1, Point.Empty))
                             ' Every seeded adoption is in class '1', so this filter hides the
                             ' edited row before Salva runs.
                             f.grdVista.ActiveFilterString = "[Classe] = '9'"
                             f.btnSalva.PerformClick()
                         End Sub)
            Assert.Contains("Aggiornamento avvenuto con successo", r.Messaggi)
            Assert.Equal("S", Convert.ToString(Valore(GetConnectionString, "SELECT PossessoAgenti FROM Adozioni WHERE IdAdozioni=1")))
        Finally
            Using cn As New SqlConnection(GetConnectionString)
                cn.Open()
                Using cmd As New SqlCommand("UPDATE Adozioni SET PossessoAgenti=@Valore WHERE IdAdozioni=1", cn)
                    ' If() sends DBNull.Value when the first read returned Nothing, so the
                    ' parameter goes to the server as NULL.
                    cmd.Parameters.AddWithValue("@Valore", If(prima, DBNull.Value))
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End Try
    End Sub

    ''' <summary>XfrmScuole: an agency province with no school level set adds no school and breaks no query.</summary>
    <Fact>
    Public Sub Scuole_ProvinciaSenzaLivelli_ListsNoSchoolOfIt()
        Dim tabella As DataTable = Nothing
        ' This links province 2 to agency 7 with all three school-level flags at 0, and adds a
        ' primary school there. That school must not be listed.
        Esegui(GetConnectionString,
               "INSERT INTO AgenzieProvince (IdAgenzia, IdProvincia, ScuoleSU, ScuoleMM, ScuoleEE, CodEd) VALUES (7, 2, 0, 0, 0, 100)",
               "INSERT INTO Scuole (CodScuola, NomeScuola, IdProvincia, TipoIstituto) VALUES ('MIEE000001', 'Archivi Primaria Milano', 2, 'EE')")
        Try
            Dim r = Apri(Function() Maschere.XfrmScuole,
                         Sub(f)
                             f.btnFiltra.PerformClick()
                             tabella = Righe(f.gridVista)
                         End Sub)
            Assert.True(tabella IsNot Nothing, String.Join(" | ", r.Messaggi))
            Assert.Contains("Primaria Prova", Colonna(tabella, "NomeScuola"))
            Assert.DoesNotContain("Archivi Primaria Milano", Colonna(tabella, "NomeScuola"))
        Finally
            ' The rows are removed even when the test fails. Otherwise the extra province would
            ' change what the other tests' filters list, such as the province picker.
            Esegui(GetConnectionString,
                   "DELETE FROM AgenzieProvince WHERE IdAgenzia=7 AND IdProvincia=2",
                   "DELETE FROM Scuole WHERE CodScuola='MIEE000001'")
        End Try
    End Sub

    ''' <summary>XfrmLibri: a book with no work code, shown after one with it, shows no work code.</summary>
    <Fact>
    Public Sub Libri_LibroDopoAltroLibro_ShowsNoStaleWorkCode()
        Dim opera As String = Nothing, titolo As String = Nothing
        Apri(Function() Maschere.XfrmLibri,
             Sub(f)
                 f.btnFiltra.PerformClick()
                 ' riga scans the visible rows and returns the handle of the one with the given
                 ' ISBN.
                 Dim riga = Function(isbn As String) Enumerable.Range(0, f.grdVista.RowCount).First(Function(i) f.grdVista.GetDataRow(i)("CodISBN").ToString = isbn)
                 ' The book with CODOPE set is focused first, then the book without one. Moving
                 ' between the two must clear txtCodOpera, not leave 9788800000333 in it.
                 f.grdVista.FocusedRowHandle = riga("9788800000333")
                 f.grdVista.FocusedRowHandle = riga(Isbn)
                 opera = f.txtCodOpera.Text
                 titolo = f.txtTitolo.Text
             End Sub)
        Assert.Equal("Aritmetica Uno", titolo)
        Assert.Equal("", opera)
    End Sub

    ''' <summary>XfrmEditori: a click on the auto-filter row (no data row) is ignored.</summary>
    <Fact>
    Public Sub Editori_ClicSullaRigaFiltro_IsIgnored()
        Dim ragSoc As String = Nothing
        Apri(Function() Maschere.XfrmEditori,
             Sub(f)
                 ' AutoFilterRowHandle is the grid's filter row, not a data row. The handler must
                 ' leave the fields as they are.
                 Chiama(f, "grdVista_RowClick", f.grdVista, New DevExpress.XtraGrid.Views.Grid.RowClickEventArgs(DevExpress.XtraGrid.GridControl.AutoFilterRowHandle, MouseButtons.Left, 1, Point.Empty))
                 ragSoc = f.txtRagSoc.Text
             End Sub)
        Assert.Equal("", ragSoc)
    End Sub
End Class
