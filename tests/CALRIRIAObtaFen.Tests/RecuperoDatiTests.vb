Imports System.Reflection
Imports CALRIRIA.ObtaFen

''' <summary>
''' The data recovery (frm_Recupero_Dati): the form's run (its Shown step) on a
''' class map row whose teacher has no school map, timetable or record yet, locally and on the remote
''' server (the SQL Server stand-in). Rows put on the remote database are taken out here.
''' </summary>
Public Class RecuperoDatiTests
    Const Anno As Integer = 2035
    Const Remoto As String = "dbServiziEditoriali"

    ''' <summary>A teacher rebuilt whole gets one school map row and one timetable, here and on the remote server.</summary>
    <Fact>
    Public Sub RecuperoDati_DocenteNuovo_MappaEOrarioUnaVoltaSola()
        Const Docente As String = "NERI BIANCA 108006"
        Try
            Recupera("recupero_dati", Docente)
            Assert.Equal("1 1", Conta("recupero_dati", "TBL_DOCENTEMAPPA", "Tbl_DocenteOrari", Docente))
            Assert.Equal("1 1", Conta(Remoto, "GALTADEX_TBL_DOCENTEMAPPA", "GALTADEX_Tbl_DocenteOrari", Docente))
        Finally
            StrumentiTests.TogliDocenteRemoto(Docente)
        End Try
    End Sub

    ''' <summary>A teacher code without digits: the record is made from the name, the run goes on to its end.</summary>
    <Fact>
    Public Sub RecuperoDati_CodiceSenzaCifre_DocenteInserito()
        Const Docente As String = "NERI ROSA"
        Try
            Dim messaggi As List(Of String) = Recupera("recupero_dati_2", Docente)
            Assert.Equal({"NERI ROSA"}, Leggi("recupero_dati_2", "SELECT Cognome, Nome FROM TBL_DOCENTE WHERE Codice = @d", "@d", Docente).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)).Trim & " " & CStr(r(1)).Trim).ToArray)
            Assert.Equal(1, messaggi.Count)
        Finally
            StrumentiTests.TogliDocenteRemoto(Docente)
        End Try
    End Sub

    ''' <summary>A new database with one school office and the teacher in its class map; the form's run; the messages it showed.</summary>
    Private Shared Function Recupera(ByVal iDb As String, ByVal iDocente As String) As List(Of String)
        Prepara(iDb, Anno, 1309, "ZT")
        Esegui(iDb, "INSERT INTO SediScolastiche (CodSede, NomeSede, IdProvincia) VALUES ('ZT13901X', 'IC NERI', 9139)")
        Esegui(iDb, "INSERT INTO TBL_DOCENTEMAPPACLASSI (Codice_Docenti, Classe, Sezione, CodSede_Scuole) VALUES (@d, 1, 'A', 'ZT13901X')", "@d", iDocente)
        StrumentiTests.TogliDocenteRemoto(iDocente)
        CALRIRIA.STRUTTURE.InfoDataTable.DATI.MaterieMinisteriali._DtElencoMaterieMinisteriali = Nothing
        FinestreAnagrafiche.Esegui(Sub()
                                       Using f As New frm_Recupero_Dati
                                           f.GetType().GetMethod("Form_Recupero_Dati_Shown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {f, EventArgs.Empty})
                                       End Using
                                   End Sub)
        Return FinestreAnagrafiche.Messaggi.ToList
    End Function

    Private Shared Function Conta(ByVal iDb As String, ByVal iMappa As String, ByVal iOrari As String, ByVal iDocente As String) As String
        Return CStr(Leggi(iDb, "SELECT CONCAT((SELECT COUNT(*) FROM " & iMappa & " WHERE Codice_Docenti = @d), ' ', (SELECT COUNT(*) FROM " & iOrari & " WHERE Codice_Docenti = @d))", "@d", iDocente).Rows(0)(0))
    End Function
End Class
