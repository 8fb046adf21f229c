Imports CALRIRIA.DATABASE
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL

''' <summary>
''' Each test recreates T_SCUOLE, so the shared name carries no rows between tests.
''' </summary>
Public Class ScuoleTests

    <Fact>
    Public Sub SchoolTotal_WithNoAgencyProvinces_IsZero()
        Database.Prepara("T_SCUOLE")
        Dim err As Object = ""
        ' No agency provinces are inserted, so the total must be 0, not an error.
        Assert.Equal(0, New TBL_Scuole()._GetTotaleScuolePervenute(err))
    End Sub

    <Fact>
    Public Sub VisitSheetList_KeepsOnlyTheTownAsked()
        Database.Prepara("T_SCUOLE")
        Esegui("INSERT INTO Province (IDProvincia, Provincia) VALUES (58, 'RM')")
        Esegui("INSERT INTO Comuni (IDComune, IDProvincia, Comune) VALUES (1, 58, 'ROMA')")
        Esegui("INSERT INTO Comuni (IDComune, IDProvincia, Comune) VALUES (2, 58, 'TIVOLI')")
        Esegui("INSERT INTO Scuole (CodScuola, NomeScuola, IdComune, IdProvincia, CodSede) VALUES ('RMEE00001', 'EE ROMA', 1, 58, 'RMEE00001')")
        Esegui("INSERT INTO Scuole (CodScuola, NomeScuola, IdComune, IdProvincia, CodSede) VALUES ('RMEE00002', 'EE TIVOLI', 2, 58, 'RMEE00002')")
        Dim err As String = ""
        ' Two schools in province 58, one in ROMA and one in TIVOLI. Asking for TIVOLI must return
        ' only RMEE00002.
        Dim dt As DataTable = New TBL_Scuole().GetElencoFogliVisitaScuolaPervenuti(-1, "TIVOLI", "", err)
        Assert.True(dt IsNot Nothing, err)
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("RMEE00002", dt.Rows(0)("CodScuola_Scuola"))
    End Sub

    <Fact>
    Public Sub AgencySchoolTypes_WithNoLevel_IsAnEmptyList()
        Database.Prepara("T_SCUOLE")
        Esegui("INSERT INTO TipiScuola (CodTipoSc, DescTipoScuola, ElencoTipiScuola) VALUES ('EE', 'PRIMARIA', 'EE')")
        Dim err As String = ""
        Dim t As New TBL_TipiScuola()
        ' One school type exists, but all three level flags are False, so no type is selected and
        ' the list is empty.
        Dim dt As DataTable = t._GetRecordAgenzia(t, False, False, False, "DescTipoScuola", err)
        Assert.True(dt IsNot Nothing, err)
        Assert.Equal(0, dt.Rows.Count)
    End Sub

End Class
