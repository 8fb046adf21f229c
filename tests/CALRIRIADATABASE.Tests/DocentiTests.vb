Imports CALRIRIA.DATABASE
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL

''' <summary>
''' Each test gets a fresh database from Database.Prepara, so no test sees rows left by another.
''' </summary>
Public Class DocentiTests

    ''' <summary>
    ''' Builds a teacher from just a code and a fiscal code. Name and sex are fixed. The code is
    ''' appended to Denominazione so teachers built in the same test have different names, e.g. "D1"
    ''' gives "Rossi Maria D1".
    ''' </summary>
    Private Shared Function Docente(ByVal iCodice As String, ByVal iCodFis As String) As TBL_DOCENTE
        Dim d As New TBL_DOCENTE()
        d.Codice = iCodice
        d.CodFis = iCodFis
        d.Nome = "Maria"
        d.Cognome = "Rossi"
        d.Denominazione = "Rossi Maria " & iCodice
        d.Sesso = "F"
        Return d
    End Function

    <Fact>
    Public Sub Teacher_BirthDate_OnMonthFirstLogin_IsStoredAsGiven()
        Database.Prepara("dbObtaFen_t005docdata")
        ' A login whose language reads dates month first, as us_english does on SQL Server.
        PublicVariabili.Connessione._StringheDiConnessione.StringaDati = Database.Server & "dbObtaFen_t005docdata;Current Language=us_english"
        Dim err As String = ""
        Dim d As TBL_DOCENTE = Docente("D1", "RSSMRA80C55H501X")
        ' Day 15 is above 12, so it cannot be read as a month. Reading the same date back under
        ' the month-first login shows the insert kept day and month in place.
        d.DataNascita = New Date(1980, 3, 15)
        Assert.True(d._inserisci(d, err), err)
        Assert.Equal(New Date(1980, 3, 15), CDate(Leggi("SELECT DataNascita FROM TBL_DOCENTE WHERE Codice='D1'").Rows(0)(0)))

        ' Both parts of 4 November are 12 or less, so a swapped day and month would quietly give
        ' 11 April. The equality check catches that on the update path.
        d.DataNascita = New Date(1975, 11, 4)
        Assert.True(d._Modifica(d, err), err)
        Assert.Equal(New Date(1975, 11, 4), CDate(Leggi("SELECT DataNascita FROM TBL_DOCENTE WHERE Codice='D1'").Rows(0)(0)))
    End Sub

    ''' <summary>
    ''' Sets up one school, RMIC80000A, with two teachers. D1 is mapped to it but has no class row.
    ''' D2 has class 1, section 'AB'. Then it reads the school sheet. Both sheet tests call this,
    ''' and each rebuilds the database.
    ''' </summary>
    Private Shared Function FoglioScuola() As DataTable
        Database.Prepara("dbObtaFen_t005docfoglio")
        Dim err As String = ""
        Dim senzaClassi As TBL_DOCENTE = Docente("D1", "CF00000000000001")
        Assert.True(senzaClassi._inserisci(senzaClassi, err), err)
        Dim conClassi As TBL_DOCENTE = Docente("D2", "CF00000000000002")
        Assert.True(conClassi._inserisci(conClassi, err), err)
        Esegui("INSERT INTO TBL_DOCENTEMAPPA (Codice_Docenti, CodSede_Scuole, Istituto, codfis_docenti) VALUES ('D1', 'RMIC80000A', 'IC ROMA', 'CF00000000000001')")
        Esegui("INSERT INTO TBL_DOCENTEMAPPA (Codice_Docenti, CodSede_Scuole, Istituto, codfis_docenti) VALUES ('D2', 'RMIC80000A', 'IC ROMA', 'CF00000000000002')")
        Esegui("INSERT INTO TBL_DOCENTEMAPPACLASSI (Codice_Docenti, Classe, Sezione, CodSede_Scuole, codfis_docenti) VALUES ('D2', 1, 'AB', 'RMIC80000A', 'CF00000000000002')")
        ' Runs on an empty TBL_DOCENTE filter for school RMIC80000A. The True flag is what the
        ' section-cutting test relies on.
        Dim dt As DataTable = senzaClassi._GetRecordConMappaClassieMaterie_FoglioScuola(New TBL_DOCENTE(), "RMIC80000A", "", True, "sort,Denominazione,Classe,Sezione", err)
        Assert.True(dt IsNot Nothing, err)
        Return dt
    End Function

    <Fact>
    Public Sub SchoolSheet_ListsTeacherWithoutClasses()
        Dim dt As DataTable = FoglioScuola()
        ' D1 has no class row, so it only appears if the sheet keeps teachers without classes.
        ' Exactly one row each also shows D2's single class adds no duplicate.
        Assert.Equal(1, dt.Select("Codice='D1'").Length)
        Assert.Equal(1, dt.Select("Codice='D2'").Length)
    End Sub

    <Fact>
    Public Sub SchoolSheet_CutsSectionWhenAsked()
        Dim dt As DataTable = FoglioScuola()
        ' The class row stores 'AB' and the sheet shows 'A', so only the first character of the
        ' section is kept.
        Assert.Equal("A", dt.Select("Codice='D2'")(0)("Sezione").ToString())
    End Sub

    <Fact>
    Public Sub CodesToAnalyse_AreTheMismatchesOfBothSides()
        ' D1 exists only in the school map, D3 only in the class map, and D2 in both. The expected
        ' D1 and D3 are the codes found on one side only.
        Database.Prepara("dbObtaFen_t005docanalisi")
        Esegui("INSERT INTO TBL_DOCENTEMAPPA (Codice_Docenti, CodSede_Scuole) VALUES ('D1', 'RMIC80000A')")
        Esegui("INSERT INTO TBL_DOCENTEMAPPA (Codice_Docenti, CodSede_Scuole) VALUES ('D2', 'RMIC80000A')")
        Esegui("INSERT INTO TBL_DOCENTEMAPPACLASSI (Codice_Docenti, Classe, CodSede_Scuole) VALUES ('D2', 1, 'RMIC80000A')")
        Esegui("INSERT INTO TBL_DOCENTEMAPPACLASSI (Codice_Docenti, Classe, CodSede_Scuole) VALUES ('D3', 1, 'RMIC80000A')")
        Dim err As String = ""
        Dim dt As DataTable = New TBL_DOCENTEMAPPACLASSI()._GetCodiciDaAnalizzare(err)
        Assert.True(dt IsNot Nothing, err)
        Dim codici As New List(Of String)
        For Each r As DataRow In dt.Rows
            codici.Add(r("Codice_Docenti").ToString())
        Next
        ' Sorted before comparing because the test does not assert the method's row order.
        codici.Sort()
        Assert.Equal(New String() {"D1", "D3"}, codici.ToArray())
    End Sub

End Class
