' Builds a SELECT on SezioneProvince with an equality filter for each positive id in iClasse and
' an optional ORDER BY, then returns the DataTable from Dbbind.PopolaDATI, or Nothing with the
' exception message in iErr.
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Imports CALRIRIA.DATABASE.Query.Application

Namespace Query.DATI.TBL

    Public Class SezioneProvince

        Public Function GetRecord(iClasse As TBL_SezioneProvince, iFlagLike As Boolean, iOrderBy As String, ByRef iErr As String) As DataTable

            Dim iStr As String = "SELECT  *  FROM SezioneProvince  WHERE 1=1"
            iStr += IIf(iClasse.IdSezione > 0, " And IdSezione=" & iClasse.IdSezione, "")
            iStr += IIf(iClasse.IdProvincia > 0, " And IdProvincia=" & iClasse.IdProvincia, "")

            ' The sort clause is added only when it holds just word characters, spaces, commas,
            ' dots and brackets; otherwise no ordering is applied.
            If iOrderBy.Trim.Length > 0 AndAlso Regex.IsMatch(iOrderBy, "^[\w\s,\.\[\]]+$") Then
                iStr += " Order By " + iOrderBy
            End If

            Try
                Return Dbbind.PopolaDATI(iStr, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                Return Nothing
            End Try


        End Function

    End Class
End Namespace
