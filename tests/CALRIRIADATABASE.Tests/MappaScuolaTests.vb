Imports CALRIRIA.DATABASE.Query.DATI.TBL

''' <summary>
''' Each query is run on both MappaScuola and the replacement report class. The two are expected to
''' return the same rows, since Archivio copies the same map into both tables.
''' </summary>
Public Class MappaScuolaTests

    ''' <summary>
    ''' Four primary schools, in the class map and in the replacement report alike: 11 with first, third
    ''' and fourth classes; 22 with first and third classes, whose seat has no row; 33 (paritaria) and 44
    ''' with a second class only (spezzone).
    ''' </summary>
    Private Shared Sub Archivio()
        ' School 22 points to seat RMEE000099, which gets no SediScolastiche row. School 33 has
        ' TipoIstituto '1E', which the paritarie filter below leaves out.
        Database.Prepara("T_MAPPA")
        Esegui("INSERT INTO Province (IDProvincia, IDRegione, Provincia, NomeProvincia) VALUES (58, 12, 'RM', 'Roma')")
        Esegui("INSERT INTO Comuni (IDComune, IDProvincia, Comune, CAP) VALUES (5801, 58, 'Roma', '00100')")
        Esegui("INSERT INTO Scuole (CodScuola, CodSede, NomeScuola, Indirizzo, IdComune, IdProvincia, TipoIstituto) VALUES " &
               "('RMEE000011', 'RMEE000011', 'Scuola Garibaldi', 'Via Roma 1', 5801, 58, 'EE'), ('RMEE000022', 'RMEE000099', 'Plesso Mazzini', 'Via Po 2', 5801, 58, 'EE'), " &
               "('RMEE000033', 'RMEE000033', 'Scuola Paritaria', 'Via Tevere 3', 5801, 58, '1E'), ('RMEE000044', 'RMEE000044', 'Scuola Verdi', 'Via Nilo 4', 5801, 58, 'EE')")
        Esegui("INSERT INTO SediScolastiche (CodSede, NomeSede, IdComune, IdProvincia, TipoScuola, ScuolaStatale) VALUES " &
               "('RMEE000011', 'Garibaldi', 5801, 58, 'EE', 1), ('RMEE000033', 'Paritaria', 5801, 58, 'EE', 0), ('RMEE000044', 'Verdi', 5801, 58, 'EE', 1)")
        Esegui("INSERT INTO MappaScuola (CodScuola, TipoScuola, Sezione, Classe, Alunni) VALUES " &
               "('RMEE000011', 'EE', 'A', '1', 20), ('RMEE000011', 'EE', 'A', '3', 14), ('RMEE000011', 'EE', 'A', '4', 16), " &
               "('RMEE000022', 'EE', 'A', '1', 25), ('RMEE000022', 'EE', 'A', '3', 12), ('RMEE000033', 'EE', 'A', '2', 10), ('RMEE000044', 'EE', 'A', '2', 11)")
        ' Copies the class map into the report table, so both query classes read identical data.
        Esegui("INSERT INTO TBL_Report_MappaScuola_A_SOSTITUZIONE (CodScuola, TipoScuola, Sezione, Classe, Alunni) SELECT CodScuola, TipoScuola, Sezione, Classe, Alunni FROM MappaScuola")
    End Sub

    ''' <summary>
    ''' Turns each row into its chosen columns joined by '|' and sorts the result, so the asserts do
    ''' not depend on row order. A null table fails with err as the message.
    ''' </summary>
    Private Shared Function Righe(ByVal iDt As DataTable, ByVal iErr As String, ByVal ParamArray iColonne As String()) As String()
        Assert.True(iDt IsNot Nothing, iErr)
        Return iDt.AsEnumerable.Select(Function(r) String.Join("|", iColonne.Select(Function(c) r(c).ToString))).OrderBy(Function(x) x).ToArray
    End Function

    ''' <summary>The free schools with no first class, with the paritarie left out as the zone form asks.</summary>
    <Fact>
    Public Sub Spezzone_WithParitarieFilter_ListsTheStateSchools()
        Archivio()
        Dim err As String = ""
        ' Schools 11 and 22 have a first class, so they are out. School 33 is '1E', which this
        ' filter drops. That leaves only 44.
        Const Filtro As String = " AND   tipoIstituto NOT IN  ('1E','1M','XX')"
        Assert.Equal({"RMEE000044"}, Righe(New MappaScuola().GetMappaxsubAgente_Spezzone(-1, False, "", Filtro, False, 0, err), err, "codice"))
        Assert.Equal({"RMEE000044"}, Righe(New TBL_Report_MappaScuola_A_SOSTITUZIONE_A_SOSTITUZIONE().GetMappaxsubAgente_Spezzone(-1, False, "", Filtro, False, 0, err), err, "codice"))
    End Sub

    ''' <summary>The sub-agent's schools with no first class, with their school type.</summary>
    <Fact>
    Public Sub Spezzone_WithZonario_ListsTheSubAgentsSchoolsAndType()
        Archivio()
        ' Puts school 44 in sub-agent 1201's zone. School 33 also lacks a first class but is in no
        ' zone, so the sub-agent query returns only 44, with type EE.
        Esegui("INSERT INTO ZonaAgenti (CodMeccanografico, IdSubAgente, CodEditore) VALUES ('RMEE000044', 1201, 0)")
        Dim err As String = ""
        Assert.Equal({"RMEE000044|EE"}, Righe(New MappaScuola().GetMappaxsubAgente_Spezzone(1201, True, "*", "", False, 0, err), err, "codice", "TipoScuola"))
        Assert.Equal({"RMEE000044|EE"}, Righe(New TBL_Report_MappaScuola_A_SOSTITUZIONE_A_SOSTITUZIONE().GetMappaxsubAgente_Spezzone(1201, True, "*", "", False, 0, err), err, "codice", "TipoScuola"))
    End Sub

    ''' <summary>A school in two sub-agents' zones: one's third and fourth classes show his publisher only, counted once.</summary>
    <Fact>
    Public Sub Classes3And4PerPublisher_ForOneSubAgent_CountHisPublisherOnly()
        Archivio()
        Esegui("INSERT INTO Editori (CODED, EDITORE) VALUES (7, 'Editrice Sette'), (8, 'Editrice Otto')")
        ' School 11 sits in two zones: sub-agent 1201 with publisher 7 and sub-agent 1202 with
        ' publisher 8.
        Esegui("INSERT INTO ZonaAgenti (CodMeccanografico, IdSubAgente, CodEditore) VALUES ('RMEE000011', 1201, 7), ('RMEE000011', 1202, 8)")
        Dim err As String = ""
        Dim m As New MappaScuola(), r As New TBL_Report_MappaScuola_A_SOSTITUZIONE_A_SOSTITUZIONE()
        ' School 11 has one third class of 14 pupils and one fourth class of 16. Sub-agent 1201
        ' must see only publisher 7, counted once even though a second zone row exists. The
        ' class-4 query also reports its count in the NClassi3 column.
        Assert.Equal({"RMEE000011|7|1|14"}, Righe(m.GetMappaxsubAgente_Cl3_XMarchio(1201, True, "*", "", True, 1, True, err), err, "codice", "CodEditore", "NClassi3", "Nalunni"))
        Assert.Equal({"RMEE000011|7|1|16"}, Righe(m.GetMappaxsubAgente_Cl4_XMarchio(1201, True, "*", "", True, 1, True, err), err, "codice", "CodEditore", "NClassi3", "Nalunni"))
        Assert.Equal({"RMEE000011|7|1|14"}, Righe(r.GetMappaxsubAgente_Cl3_XMarchio(1201, True, "*", "", True, 1, True, err), err, "codice", "CodEditore", "NClassi3", "Nalunni"))
        Assert.Equal({"RMEE000011|7|1|16"}, Righe(r.GetMappaxsubAgente_Cl4_XMarchio(1201, True, "*", "", True, 1, True, err), err, "codice", "CodEditore", "NClassi3", "Nalunni"))
    End Sub

    ''' <summary>Next year's zone lists a school whose seat has no row, named after the school.</summary>
    <Fact>
    Public Sub NextYearZone_SchoolWithoutSeatRow_IsListed()
        Archivio()
        ' Puts school 22 in sub-agent 1201's next-year zone. Its seat has no row, so CODSEDE must
        ' be built from the seat code and the school's name.
        Esegui("INSERT INTO ZonaAgenti_AnnoNuovo (CodMeccanografico, IdSubAgente, CodEditore) VALUES ('RMEE000022', 1201, 0)")
        Dim err As String = ""
        ' School 22's first class has 25 pupils and its third class 12. Each is one class.
        Assert.Equal({"RMEE000099 Plesso Mazzini|1|25"}, Righe(New MappaScuola().GetMappaxsubAgente_Cl1_AnnoSuccessivo(1201, True, "*", 0, err), err, "CODSEDE", "NClassi1", "Nalunni"))
        Assert.Equal({"RMEE000099 Plesso Mazzini|1|12"}, Righe(New MappaScuola().GetMappaxsubAgente_CL3_annoSuccessivo(1201, True, "*", 0, err), err, "CODSEDE", "NClassi3", "Nalunni"))
        Assert.Equal({"RMEE000099 Plesso Mazzini|1|25"}, Righe(New TBL_Report_MappaScuola_A_SOSTITUZIONE_A_SOSTITUZIONE().GetMappaxsubAgente_Cl1_AnnoSuccessivo(1201, True, "*", 0, err), err, "CODSEDE", "NClassi1", "Nalunni"))
    End Sub

End Class
