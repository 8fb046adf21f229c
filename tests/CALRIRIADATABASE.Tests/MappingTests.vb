Imports CALRIRIA.DATABASE
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL

''' <summary>
''' The loading constructors of the mapping classes read rows whose nullable columns hold null.
''' </summary>
Public Class MappingTests

    ''' <summary>
    ''' Returns the highest id in the table. Each test inserts one row just before, so this is that
    ''' row's id.
    ''' </summary>
    Private Shared Function UltimoId(ByVal iTabella As String) As Integer
        Dim err As String = ""
        Return CInt(Query.Application.Dbbind.PopolaDATI("SELECT MAX(id) FROM " & iTabella, err).Rows(0)(0))
    End Function

    ''' <summary>
    ''' A school added to a teacher without a class (Frm_Anagrafica_Add, FRM_Recupero_Dati) is
    ''' stored with a null Classe; the dates, flag and user may be null as well.
    ''' </summary>
    <Fact>
    Public Sub TeacherSchoolMap_RowWithNullClassOrDates_Loads()
        Database.Prepara("dbObtaFen_t005_mappanull")
        ' Classe is NULL, as when a school is added to a teacher without a class. The dates are
        ' NULL too.
        Esegui("INSERT INTO TBL_DOCENTEMAPPA (Codice_Docenti, CodSede_Scuole, Istituto, Classe, isScuolaPrincipale, IdUtente, DataIns, DataMod) VALUES ('ROSSI ANNAA1', 'RMIC00001', 'IC PROVA', NULL, 1, 1, NULL, NULL)")
        ' In the local copy every nullable column is NULL, including flag and user.
        Esegui("INSERT INTO TBL_DOCENTEMAPPA_LOCALE (Codice_Docenti, CodSede_Scuole, Istituto, Classe, isScuolaPrincipale, IdUtente, DataIns, DataMod) VALUES ('ROSSI ANNAA1', 'RMIC00001', 'IC PROVA', NULL, NULL, NULL, NULL, NULL)")
        Dim err As String = ""

        Dim m As New TBL_DOCENTEMAPPA(UltimoId("TBL_DOCENTEMAPPA"), err)
        Assert.Equal("IC PROVA", m.Istituto)
        ' A NULL Classe loads as -1 instead of failing the conversion.
        Assert.Equal(-1, m.Classe)

        Dim l As New TBL_DOCENTEMAPPA_LOCALE(UltimoId("TBL_DOCENTEMAPPA_LOCALE"), err)
        Assert.Equal("IC PROVA", l.Istituto)
        Assert.Equal(-1, l.Classe)
    End Sub

    <Fact>
    Public Sub TeacherNote_WithNullDates_Loads()
        Database.Prepara("dbObtaFen_t005_notenull")
        Esegui("INSERT INTO TBL_DOCENTI_NOTE (Codice, Nome, Cognome, Denominazione, DataIns, DataMod) VALUES ('RSSNNA80A41H501Z', 'ANNA', 'ROSSI', 'ROSSI ANNA', NULL, NULL)")
        Dim err As String = ""

        ' The note is loaded by its Codice. Reaching Denominazione shows the NULL DataIns and
        ' DataMod did not stop loading.
        Dim n As New TBL_DOCENTE_NOTE("RSSNNA80A41H501Z", err)
        Assert.Equal("ROSSI ANNA", n.Denominazione)
    End Sub

    <Fact>
    Public Sub SchoolSite_WithNullRegion_Loads()
        Database.Prepara("dbObtaFen_t005_sedenull")
        Esegui("INSERT INTO Province (IDProvincia, IDRegione, Provincia, NomeProvincia) VALUES (58, 12, 'RM', 'ROMA')")
        Esegui("INSERT INTO Comuni (IDComune, IDProvincia, Comune) VALUES (5800, 58, 'ROMA')")
        ' IdRegione is NULL while commune and province are set.
        Esegui("INSERT INTO SediScolastiche (CodSede, NomeSede, IdComune, IdProvincia, IdRegione) VALUES ('RMIC00001', 'IC PROVA', 5800, 58, NULL)")
        Dim err As String = ""

        Dim s As New TBL_SediScolastiche("RMIC00001", 2023, err)
        Assert.Equal("IC PROVA", s.NomeSede)
        ' IdComune still loads as 5800 next to the NULL region.
        Assert.Equal(5800, s.IdComune)
    End Sub

End Class
