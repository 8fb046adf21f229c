Imports CALRIRIA.DATABASE.Mapping.DATI
Imports CALRIRIA.DATABASE.Mapping.DOCENTI

Namespace Query.DATI.TBL
Public Class TrendAdozioni
    ''' <summary>
    ''' Builds a filtered SELECT over TBL_TrendAdozioni. Each numeric key is applied only when above
    ''' zero, and CodScuola only when it is not blank, so all keys at zero with a blank code return
    ''' the whole table.
    ''' </summary>
    Public Function GetRecord(ByVal iClasse As Mapping.DATI.TBL.TBL_TrendAdozioni, ByVal iOrderBy As String, ByRef iErr As String) As DataTable

        Dim sSQL = "SELECT  * " +
        "  FROM TBL_TrendAdozioni " +
        " WHERE 1=1"

        ' Each filter appends an And clause after the WHERE 1=1 anchor. For example CodEd=12 with
        ' the other keys at zero gives "WHERE 1=1 And CodEd=12". CodScuola must not be Nothing,
        ' because its Trim runs before the Try and the exception would reach the caller.
        sSQL += IIf(iClasse.CodEd > 0, " And CodEd=" & iClasse.CodEd, "")
        sSQL += IIf(iClasse.CodScuola.Trim.Length > 0, " And CodScuola='" & Replace(iClasse.CodScuola, "'", "''") & "'", "")
        sSQL += IIf(iClasse.ExCodice > 0, " And ExCodice=" & iClasse.ExCodice, "")
        sSQL += IIf(iClasse.Anno > 0, " And Anno=" & iClasse.Anno, "")

        If (iOrderBy.Trim.Length > 0) Then
            sSQL += " Order By " + iOrderBy
        End If
        Try
            Return Query.Application.Dbbind.PopolaDATI(sSQL, iErr)
        Catch exc As Exception
            iErr = exc.Message.ToString
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Returns one row per year, newest first, with a SUM of each named column for publisher iCodEd
    ''' and the years listed in iWhereAnno. For columns {A, B} the outer list becomes "SUM (A) A,SUM
    ''' (B) B,Anno" and the inner list "A,B,Anno". An empty array leaves only Anno. iWhereAnno goes
    ''' inside IN (...) as given, so it must hold at least one comma-separated value.
    ''' </summary>
    Public Function GetSommePerEditore(ByVal iArrayCampiSelect() As String, ByVal iCodEd As Integer, ByVal iWhereAnno As String, ByRef iErr As String) As DataTable

        Dim iCampo As String = ""
        Dim iCampoInnerSELECT As String = ""
        For i As Integer = 0 To iArrayCampiSelect.Length - 1
            iCampo += "SUM (" & iArrayCampiSelect(i).ToString & ") " & iArrayCampiSelect(i).ToString & ","
            iCampoInnerSELECT += iArrayCampiSelect(i).ToString & ","
        Next
        iCampo += "Anno"
        iCampoInnerSELECT += "Anno"

        Dim sSQL As String = "SELECT  " &
             " " & iCampo & " " &
        "  FROM  " &
        "(" &
        "         SELECT " & iCampoInnerSELECT & " " &
        "           FROM TBL_TrendAdozioni " & _
        "          WHERE CODED=" & iCodEd & " " & _
        "           AND ANNO IN (" & iWhereAnno & ") " & _
        ") A " & _
        " GROUP BY ANNO " & _
        "  ORDER BY ANNO DESC"

        Try
            Return Query.Application.Dbbind.PopolaDATI(sSQL, iErr)
        Catch exc As Exception
            iErr = exc.Message.ToString
            Return Nothing
        End Try

    End Function
End Class
End Namespace
