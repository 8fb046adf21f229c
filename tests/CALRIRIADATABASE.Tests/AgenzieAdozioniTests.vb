Imports CALRIRIA.DATABASE
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL

''' <summary>
''' Each fact builds its own data on the database named in its Database.Prepara call. The provinces,
''' comune, school type, editor and book are inserted first, so the school and adoption rows can use
''' their ids: province 58, comune 5800, type 'MM', editor 7 and ISBN 9788800000001.
''' </summary>
Public Class AgenzieAdozioniTests

    ''' <summary>Two schools of one province, each with one adopted book.</summary>
    Private Shared Sub DueScuoleConAdozioni(ByVal iTabella As String)
        ' Every school inserted below points at province 58 and comune 5800, and at region 12,
        ' which is given here on the province row.
        Esegui("INSERT INTO Province (IDProvincia, IDRegione, Provincia, NomeProvincia) VALUES (58, 12, 'RM', 'Roma')")
        Esegui("INSERT INTO Comuni (IDComune, IDProvincia, Comune, CAP) VALUES (5800, 58, 'Roma', '00100')")
        Esegui("INSERT INTO TipiScuola (CodTipoSc, DescTipoScuola) VALUES ('MM', 'Media')")
        Esegui("INSERT INTO Editori (CODED, EDITORE) VALUES (7, 'Editrice')")
        Esegui("INSERT INTO Libri (CodISBN, CODED, DEPAR, EURO) VALUES ('9788800000001', 7, 'Grammatica', 10)")
        ' This row ties agency 1 to province 58 for editor 7. The province-filter fact adds a
        ' second row like it for province 59, so that province is known to the agency but left out
        ' of the table it passes.
        Esegui("INSERT INTO AgenzieProvince (IdAgenzia, IdProvincia, ScuoleSU, ScuoleMM, ScuoleEE, CodEd) VALUES (1, 58, 0, 1, 0, 7)")
        ' There are two schools of the same province, so a result with exactly one row shows that
        ' a school filter was applied and not ignored.
        For Each cod As String In New String() {"RMMM00001A", "RMMM00002B"}
            Esegui("INSERT INTO Scuole (CodScuola, NomeScuola, IdComune, IdProvincia, IdRegione) VALUES ('" & cod & "', 'Scuola " & cod & "', 5800, 58, 12)")
            ' The table name is joined into the SQL text, so the helper serves both Adozioni and
            ' TBL_Report_A_SOSTITUZIONE, which take the same column list. Each school gets one
            ' row: class 1 A, the same book, discipline ITALIANO.
            Esegui("INSERT INTO " & iTabella & " (CodTipoScuola, CodScuola, Classe, Sezione, CodISBN, Disciplina) VALUES ('MM', '" & cod & "', '1', 'A', '9788800000001', 'ITALIANO')")
        Next
    End Sub

    <Fact>
    Public Sub AdoptionsPrintAndStatistics_ForOneSchool_AreRead()
        Database.Prepara("dbObtaFen_t005adozscuola")
        DueScuoleConAdozioni("Adozioni")
        Dim err As String = ""
        Dim filtro As New TBL_ADOZIONI()
        ' Only CodScuola is set on the filter. Of the two rows inserted (RMMM00001A and
        ' RMMM00002B), the print and statistics reads must each return only the 2B row.
        filtro.CodScuola = "RMMM00002B"

        Dim stampe As DataTable = filtro._GetElencoLibriAdozioniStampe(filtro, New Mapping.CMS.APP.AgenziaLicenzataria(), "", "", err)
        Assert.True(stampe IsNot Nothing, err)
        Assert.Equal(1, stampe.Rows.Count)
        Assert.Equal("RMMM00002B", stampe.Rows(0)("CodScuola").ToString())

        ' The statistics read returns its error in filtro.iErrore and takes no error argument, so
        ' that field is the assertion message here.
        Dim statistiche As DataTable = filtro._GetElencoLibriAdozioniStatistche(filtro, "", "")
        Assert.True(statistiche IsNot Nothing, filtro.iErrore)
        Assert.Equal(1, statistiche.Rows.Count)
        Assert.Equal("RMMM00002B", statistiche.Rows(0)("CodScuola").ToString())
    End Sub

    <Fact>
    Public Sub ReplacementReportPrintAndStatistics_ForOneSchool_AreRead()
        Database.Prepara("dbObtaFen_t005sostscuola")
        ' The same two-school data goes into the replacement-report table, to check that its reads
        ' filter by school in the same way.
        DueScuoleConAdozioni("TBL_Report_A_SOSTITUZIONE")
        Dim err As String = ""
        Dim filtro As New TBL_Report_A_SOSTITUZIONE()
        filtro.CodScuola = "RMMM00002B"

        Dim stampe As DataTable = filtro._GetElencoLibriAdozioniStampe(filtro, New Mapping.CMS.APP.AgenziaLicenzataria(), "", "", err)
        Assert.True(stampe IsNot Nothing, err)
        Assert.Equal(1, stampe.Rows.Count)
        Assert.Equal("RMMM00002B", stampe.Rows(0)("CodScuola").ToString())

        Dim statistiche As DataTable = filtro._GetElencoLibriAdozioniStatistche(filtro, "", "")
        Assert.True(statistiche IsNot Nothing, filtro.iErrore)
        ' Only the row count is checked for this table's statistics, not which school was
        ' returned.
        Assert.Equal(1, statistiche.Rows.Count)
    End Sub

    ''' <summary>
    ''' 001's statistics read for the agency's provinces: given a table that holds only province 58,
    ''' the school of province 59 (also one of AgenzieProvince's) stays out.
    ''' </summary>
    <Fact>
    Public Sub AdoptionStatistics_ForTheGivenProvinces_LeaveOutTheOthers()
        ' The data gains province 59 (Latina), an agency link to it and a third school there with
        ' its own adoption. Three schools now have adoptions across the agency's two provinces.
        Database.Prepara("dbObtaFen_t001adozprov")
        DueScuoleConAdozioni("Adozioni")
        Esegui("INSERT INTO Province (IDProvincia, IDRegione, Provincia, NomeProvincia) VALUES (59, 12, 'LT', 'Latina')")
        Esegui("INSERT INTO Comuni (IDComune, IDProvincia, Comune, CAP) VALUES (5900, 59, 'Latina', '04100')")
        Esegui("INSERT INTO AgenzieProvince (IdAgenzia, IdProvincia, ScuoleSU, ScuoleMM, ScuoleEE, CodEd) VALUES (1, 59, 0, 1, 0, 7)")
        Esegui("INSERT INTO Scuole (CodScuola, NomeScuola, IdComune, IdProvincia, IdRegione) VALUES ('LTMM00003C', 'Scuola LTMM00003C', 5900, 59, 12)")
        Esegui("INSERT INTO Adozioni (CodTipoScuola, CodScuola, Classe, Sezione, CodISBN, Disciplina) VALUES ('MM', 'LTMM00003C', '1', 'A', '9788800000001', 'ITALIANO')")
        ' The province list holds only 58 in an Integer idProvincia column. So the expected
        ' schools are RMMM00001A and RMMM00002B, and LTMM00003C stays out even though
        ' AgenzieProvince lists 59.
        Dim province As New DataTable()
        province.Columns.Add("idProvincia", GetType(Integer))
        province.Rows.Add(58)
        Dim statistiche As DataTable = Nothing, err As String = ""

        ' statistiche starts as Nothing, and the assertion after the call expects a table, so the
        ' method fills it through its first argument.
        CALRIRIA.THREAD.SERVIZI.TABELLELOCALI.Adozioni.GetAdozioniStampe(statistiche, province, err)

        Assert.True(statistiche IsNot Nothing, err)
        ' The codes are sorted before comparing, so the result does not depend on the order the
        ' method returns rows in.
        Assert.Equal({"RMMM00001A", "RMMM00002B"}, statistiche.AsEnumerable().Select(Function(r) r("CodScuola").ToString()).OrderBy(Function(c) c).ToArray())
    End Sub

    <Fact>
    Public Sub AdoptionsPrint_WithExtraFilters_KeepsOnlyTheMatchingRows()
        Database.Prepara("dbObtaFen_t005adozextra")
        DueScuoleConAdozioni("Adozioni")
        Dim err As String = ""
        Dim filtro As New TBL_ADOZIONI()

        ' The filter object is empty, so only the extra SQL fragment narrows the rows. It starts
        ' with 1=1 so each condition can follow with And. The column is qualified with Adozioni,
        ' the table this method reads; the replacement-report fact qualifies it with its own table
        ' instead.
        Dim stampe As DataTable = filtro._GetElencoLibriAdozioniStampeExtraFiltri(filtro, "1=1 And Adozioni.CodScuola = 'RMMM00002B'", New Mapping.CMS.APP.AgenziaLicenzataria(), "", "", err)
        Assert.True(stampe IsNot Nothing, err)
        Assert.Equal(1, stampe.Rows.Count)
        Assert.Equal("RMMM00002B", stampe.Rows(0)("CodScuola").ToString())
    End Sub

    <Fact>
    Public Sub ReplacementReportPrint_WithExtraFilters_KeepsOnlyTheMatchingRows()
        Database.Prepara("dbObtaFen_t005sostextra")
        DueScuoleConAdozioni("TBL_Report_A_SOSTITUZIONE")
        Dim err As String = ""
        Dim filtro As New TBL_Report_A_SOSTITUZIONE()

        Dim stampe As DataTable = filtro._GetElencoLibriAdozioniStampeExtraFiltri(filtro, "1=1 And TBL_Report_A_SOSTITUZIONE.CodScuola = 'RMMM00002B'", New Mapping.CMS.APP.AgenziaLicenzataria(), "", "", err)
        Assert.True(stampe IsNot Nothing, err)
        Assert.Equal(1, stampe.Rows.Count)
        Assert.Equal("RMMM00002B", stampe.Rows(0)("CodScuola").ToString())
    End Sub

    <Fact>
    Public Sub ReplacementReport_UpdateById_ChangesOnlyThatRow()
        Database.Prepara("dbObtaFen_t005sostmodifica")
        DueScuoleConAdozioni("TBL_Report_A_SOSTITUZIONE")
        Dim err As String = ""
        Dim r As New TBL_Report_A_SOSTITUZIONE()
        ' The row to change is picked by its identity, IdTBL_Report_A_SOSTITUZIONE, read from the
        ' database for school RMMM00002B. It goes into IdAdozioni, the field the update is
        ' expected to select the row by.
        r.IdAdozioni = CInt(Leggi("SELECT IdTBL_Report_A_SOSTITUZIONE FROM TBL_Report_A_SOSTITUZIONE WHERE CodScuola = 'RMMM00002B'").Rows(0)(0))
        r.CodTipoScuola = 1 : r.CodScuola = "RMMM00002B" : r.Classe = "2" : r.Sezione = "B"
        r.CodISBN = "9788800000001" : r.CodMateria = 1 : r.CodEditore = 7 : r.CodProdotto = 0 : r.AnnoAdo = 2023
        r.Disciplina = "STORIA"
        Assert.True(r._Modifica(r, err), err)

        Dim dt As DataTable = Leggi("SELECT CodScuola + ' ' + Disciplina FROM TBL_Report_A_SOSTITUZIONE ORDER BY IdTBL_Report_A_SOSTITUZIONE")
        ' The rows are read in identity order, so the first is the untouched RMMM00001A row, still
        ' ITALIANO, and the second is the updated one, now STORIA.
        Assert.Equal({"RMMM00001A ITALIANO", "RMMM00002B STORIA"}, dt.AsEnumerable.Select(Function(x) x(0).ToString).ToArray)
    End Sub

    <Fact>
    Public Sub AgencyDistricts_Update_StoresDistricts10To30()
        Database.Prepara("dbObtaFen_t005agzdistretti")
        Dim err As String = ""
        Dim d As New TBL_AGENZIE_DISTRETTI()
        d.IdAgenzia = 1 : d.IdProvincia = 58
        d.Dist001 = "A01" : d.Dist010 = "A10" : d.Dist030 = "A30"
        ' One record is inserted and then modified through the same object. If reading back with
        ' an empty filter finds one row and not two, the modify updated in place.
        Assert.True(d._inserisci(d, err), err)

        d.Dist001 = "B01" : d.Dist010 = "B10" : d.Dist030 = "B30"
        Assert.True(d._Modifica(d, err), err)

        ' Dist001, Dist010 and Dist030 must all hold the B values, so the update wrote the last
        ' district column as well as the first.
        Dim dt As DataTable = d._GetRecord(New TBL_AGENZIE_DISTRETTI(), False, err)
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("B01", dt.Rows(0)("Dist001").ToString())
        Assert.Equal("B10", dt.Rows(0)("Dist010").ToString())
        Assert.Equal("B30", dt.Rows(0)("Dist030").ToString())
    End Sub

    <Fact>
    Public Sub OverrunCause_Update_ChangesItsDescription()
        Database.Prepara("dbObtaFen_t005sforamenti")
        Dim err As String = ""
        Dim c As New TBL_ANAGRAFICA_SFORAMENTI()
        c.CauSfo = "S1" : c.Descrizione = "Vecchia"
        Assert.True(c._inserisci(c, err), err)
        Dim altra As New TBL_ANAGRAFICA_SFORAMENTI()
        altra.CauSfo = "S2" : altra.Descrizione = "Altra"
        ' A second cause, S2, is inserted so the update can be shown to change only the cause it
        ' was given.
        Assert.True(altra._inserisci(altra, err), err)

        c.Descrizione = "Nuova"
        Assert.True(c._Modifica(c, err), err)

        Dim dt As DataTable = c._GetRecord(c, False, err)
        ' The rows are picked with a DataTable filter expression on CauSfo. S1 must carry the new
        ' description and S2 its own, unchanged.
        Assert.Equal("Nuova", dt.Select("CauSfo = 'S1'")(0)("Descrizione").ToString())
        Assert.Equal("Altra", dt.Select("CauSfo = 'S2'")(0)("Descrizione").ToString())
    End Sub

    <Fact>
    Public Sub CourseCombination_Update_ChangesItsDescription()
        Database.Prepara("dbObtaFen_t005combinazioni")
        Dim err As String = ""
        Dim c As New TBL_COMBINAZIONI_TIPO_SPRSPE()
        c.CodTipoSc = "MM" : c.CodSpr = "SP1" : c.CodSpe = "SE1" : c.Descrizione = "Vecchia"
        Assert.True(c._inserisci(c, err), err)
        Dim altra As New TBL_COMBINAZIONI_TIPO_SPRSPE()
        altra.CodTipoSc = "MM" : altra.CodSpr = "SP1" : altra.CodSpe = "SE2" : altra.Descrizione = "Altra"
        ' The two combinations share CodTipoSc and CodSpr and differ only in CodSpe. So SE2
        ' keeping its text shows that the update also matched on CodSpe.
        Assert.True(altra._inserisci(altra, err), err)

        c.Descrizione = "Nuova"
        Assert.True(c._Modifica(c, err), err)

        Dim dt As DataTable = c._GetRecord(c, False, err)
        Assert.Equal("Nuova", dt.Select("CodSpe = 'SE1'")(0)("Descrizione").ToString())
        Assert.Equal("Altra", dt.Select("CodSpe = 'SE2'")(0)("Descrizione").ToString())
    End Sub

End Class
