Imports CALRIRIA.DATABASE
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL

Public Class QueryTests

    ''' <summary>
    ''' Builds a publisher with fixed CODAGG and RAGGEDI. SIGLA comes from the code, e.g. 7 gives
    ''' "S7".
    ''' </summary>
    Private Shared Function Editore(ByVal iCoded As Double, ByVal iNome As String) As TBL_EDITORI
        Dim e As New TBL_EDITORI()
        e.CODED = iCoded
        e.CODAGG = 1
        e.RAGGEDI = 0
        e.EDITORE = iNome
        e.SIGLA = "S" & iCoded
        Return e
    End Function

    <Fact>
    Public Sub Publisher_WrittenWithParameters_IsReadBackAndChanged()
        Database.Prepara("dbObtaFen_t005a")
        Dim err As String = ""
        ' The apostrophe in the name would end a quoted literal in SQL text built by joining
        ' strings. Insert and update must succeed with it.
        Dim e As TBL_EDITORI = Editore(7, "L'Editrice")
        Assert.True(e._inserisci(e, err), err)
        e.EDITORE = "Nuova Editrice"
        Assert.True(e._Modifica(e, err), err)

        ' A filter object with only CODED set, so the read is expected to match publisher 7 alone.
        Dim filtro As New TBL_EDITORI()
        filtro.CODED = 7
        Dim dt As DataTable = filtro._GetRecord(filtro, False, "", err)
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("Nuova Editrice", dt.Rows(0)("EDITORE").ToString())
    End Sub

    <Fact>
    Public Sub Publishers_BulkInserted_AreAllThere()
        Database.Prepara("dbObtaFen_t005b")
        Dim err As String = ""
        Dim e As New TBL_EDITORI()
        ' Reading the empty Editori table gives a DataTable with the table's columns, ready for
        ' new rows.
        Dim dt As DataTable = Query.Application.Dbbind.PopolaDATI("SELECT * FROM Editori", err)
        For i As Integer = 1 To 3
            Dim r As DataRow = dt.NewRow()
            r("CODED") = i : r("EDITORE") = "Editore " & i
            dt.Rows.Add(r)
        Next
        Assert.True(e._InsertMassivo(dt, err), err)
        ' All three rows must be there, with CODED 1 to 3.
        Assert.Equal(3, e._GetRecord(New TBL_EDITORI(), False, "CODED", err).Rows.Count)
    End Sub

    <Fact>
    Public Sub Zones_CopiedFromLastYearsDatabase()
        ' Writes a zone into dbObtaFen_2022. The second Prepara then points the connection at
        ' dbObtaFen_2023, so InsertFrom2022 copies from the earlier database into the current one.
        Database.Prepara("dbObtaFen_2022")
        Dim err As String = ""
        Assert.True(New Query.Application.EseguiComando().EseguiScript("INSERT INTO ZonaAgenti (CodMeccanografico, IdSubAgente, CodEditore) VALUES ('RMIC80000A', 3, 7)", err), err)
        Database.Prepara("dbObtaFen_2023")
        Assert.True(New Query.DATI.TBL.ZonaAgenti().InsertFrom2022(err), err)
        Dim dt As DataTable = Query.Application.Dbbind.PopolaDATI("SELECT IdSubAgente FROM ZonaAgenti WHERE CodMeccanografico = 'RMIC80000A'", err)
        ' Sub-agent 3 must arrive unchanged in the new year's table.
        Assert.Equal(3, CInt(dt.Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub TeacherTitle_Inserted_IsReadBack()
        Database.Prepara("dbObtaFen_t005titoli")
        Dim err As String = ""
        Dim t As New Mapping.CMS.DIZ.DIZ_TITOLIDOCENTI()
        t.Descrizione = "Prof.ssa"
        Assert.True(t._inserisci(t, err), err)
        ' Only the one title inserted should come back.
        Dim dt As DataTable = t._GetRecord(New Mapping.CMS.DIZ.DIZ_TITOLIDOCENTI(), False, err)
        Assert.Equal(New String() {"Prof.ssa"}, dt.AsEnumerable().Select(Function(r) r("Descrizione").ToString()).ToArray())
    End Sub

End Class
