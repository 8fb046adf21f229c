' Builds a SELECT on Sezioni by adding an And filter for each of five fields of iClasse that is
' above zero, and appends a sort clause only when it passes a character whitelist.
' Dbbind.PopolaDATI runs the query; on an exception the method returns Nothing and puts the
' message in iErr.
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Imports CALRIRIA.DATABASE.Query.Application

Namespace Query.DATI.TBL

    Public Class Sezioni

        Public Function GetRecord(iClasse As TBL_Sezioni, iFlagLike As Boolean, iOrderBy As String, ByRef iErr As String) As DataTable

            Dim iStr As String = "SELECT  *  FROM Sezioni  WHERE 1=1"
            ' A field of zero or less adds no filter, so IdComune=7 with the rest zero gives
            ' "WHERE 1=1 And IdComune=7".
            iStr += IIf(iClasse.IdComune > 0, " And IdComune=" & iClasse.IdComune, "")
            iStr += IIf(iClasse.IdProvincia > 0, " And IdProvincia=" & iClasse.IdProvincia, "")
            iStr += IIf(iClasse.IdRegione > 0, " And IdRegione=" & iClasse.IdRegione, "")
            iStr += IIf(iClasse.IdSezAlnerel > 0, " And IdSezAlnerel=" & iClasse.IdSezAlnerel, "")
            iStr += IIf(iClasse.ContEsport > 0, " And ContEsport=" & iClasse.ContEsport, "")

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
