Imports CALRIRIA.DATABASE
Imports CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL

''' <summary>
''' The remote teacher lookups that load the fiscal codes into a work table (the remote catalog of
''' the current year on the stand-in, see App.config; rows of their own, removed at the end).
''' </summary>
Public Class TabelleDiLavoroTests

    ''' <summary>
    ''' Chooses the lookup class from the table name. Any name other than the first two goes to
    ''' DocenteOrario.
    ''' </summary>
    Private Shared Function Cerca(ByVal iTabella As String, ByVal iCodFis As DataTable, ByRef iErr As String) As DataTable
        Select Case iTabella
            Case "GALTADEX_TBL_DOCENTEMAPPA" : Return New DocenteMappa().GetRecordCodiciDocenti_bYTBL_SWP(iCodFis, Now.Year, False, iErr)
            Case "GALTADEX_TBL_DOCENTEMAPPACLASSI" : Return New DocenteMappaClassi().GetRecordCodiciDocenti_bYTBL_SWP(iCodFis, Now.Year, False, iErr)
            Case Else : Return New DocenteOrario().GetRecordCodFisDocenti_bYTBL_SWP(iCodFis, Now.Year, False, iErr)
        End Select
    End Function

    <Theory>
    <InlineData("GALTADEX_TBL_DOCENTEMAPPA", "codfis_docenti")>
    <InlineData("GALTADEX_TBL_DOCENTEMAPPACLASSI", "codfis_docenti")>
    <InlineData("GALTADEX_Tbl_DocenteOrari", "CodFis")>
    Public Sub TeacherLookup_WhileAnotherRunsInTheSameSecond_GetsOnlyItsOwnTeachers(ByVal iTabella As String, ByVal iColonna As String)
        ' Works on dbServiziEditoriali and uses only rows of its own, which togli deletes both
        ' before the test and in Finally.
        Usa("dbServiziEditoriali")
        Dim altrui As New List(Of String)
        Dim togli As String = "DELETE FROM " & iTabella & " WHERE " & iColonna & " IN ('TSWPMIO', 'TSWPALTRO')"
        Try
            Esegui(togli)
            Esegui("INSERT INTO " & iTabella & " (Codice_Docenti, " & iColonna & ") VALUES ('TSWP1', 'TSWPMIO'), ('TSWP2', 'TSWPALTRO')")
            ' Another agency's lookup of the coming seconds: its work table holds its own teacher.
            For s As Integer = 0 To 4
                ' Builds table names from the clock for this second and the next four, as SWP_
                ' followed by the 14-digit time. Each table holds only the other teacher,
                ' TSWPALTRO.
                altrui.Add("SWP_" & Now.AddSeconds(s).ToString("ddMMyyyyHHmmss"))
                Esegui("CREATE TABLE " & altrui(s) & " (codfis varchar(150)); INSERT INTO " & altrui(s) & " (codfis) VALUES ('TSWPALTRO')")
            Next
            Dim codfis As New DataTable()
            codfis.Columns.Add("codfis", GetType(String))
            codfis.Rows.Add("TSWPMIO")
            Dim err As String = ""
            ' The lookup is given only TSWPMIO. It must not pick up another table that shares its
            ' second-based name.
            Dim dt As DataTable = Cerca(iTabella, codfis, err)
            Assert.True(dt IsNot Nothing, err)
            ' Exactly TSWP1 must come back. Finding TSWP2 would mean another lookup's table was
            ' read.
            Assert.Equal(New String() {"TSWP1"}, dt.AsEnumerable().Select(Function(r) r("Codice_Docenti").ToString()).ToArray())
            ' All five other tables must still exist, so the lookup dropped only its own work
            ' table.
            Assert.Equal(altrui.Count, Leggi("SELECT name FROM sys.tables WHERE name IN ('" & String.Join("', '", altrui) & "')").Rows.Count)
        Finally
            For Each nome As String In altrui
                ' Drops only the tables that exist, so cleanup also works when setup stopped
                ' halfway.
                Esegui("IF OBJECT_ID('" & nome & "') IS NOT NULL DROP TABLE " & nome)
            Next
            Esegui(togli)
        End Try
    End Sub

End Class
