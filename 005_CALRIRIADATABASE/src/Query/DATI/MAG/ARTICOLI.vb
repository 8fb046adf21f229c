Imports CALRIRIA.DATABASE.Mapping.DATI.MAG
Imports CALRIRIA.DATABASE.Query.Application.Dbbind
Imports CALRIRIA.DATABASE.PublicVariabili.Connessione
Imports System.Data.SqlClient

Namespace Query.DATI.MAG
Public Class ARTICOLI

    ''' <summary>
    ''' Returns the listed article columns, optionally filtered by exact CodiceBarra. iOrderBy is
    ''' pasted in as raw SQL, and Nothing or a blank iOrderBy adds no ORDER BY.
    ''' </summary>
    Public Function GetRecord(ByVal iClasse As MAG_ARTICOLI,
                              ByVal iOrderBy As String,
                              ByRef iErr As String) As DataTable

        Dim _Sql As String = "SELECT [CodiceBarra],[CodiceFornitore],[CodiceCategoria],[Descrizione],[Descrizione2],[FkFornitore] " & vbCrLf _
      & "      ,[Fornitore],[Colore],[FkUm],[TipoUm],[QtaUnitaria],[DataPrimoCarico],[DataprimoScarico] " & vbCrLf _
      & "      ,[DataUltimoCarico],[DataUltimoScarico],[Giacenza],[Impegno],[NumeroCarichi],[NumeroScarichi] " & vbCrLf _
      & "      ,[Imponibile_Vendita],CodiceIva_Vendita,[AliquotaIva_Vendita],[Prezzo_Vendita] " & vbCrLf _
      & "      ,[Imponibile_Acquisto],[CodiceIva_Acquisto],[AliquotaIva_Acquisto],[Prezzo_Acquisto],[ImponibileMedio_Vendita] " & vbCrLf _
      & "      ,[ImponibileMedio_Acquisto],Note,[DataIns],[DataMod],[Idutente],[utente],[IdutenteMod],[UtenteMod] " & vbCrLf _
      & "  FROM [MAG_ARTICOLI] " & vbCrLf _
      & " WHERE 1=1"
        ' The blank test trims CodiceBarra, but the compared value is not trimmed, so surrounding
        ' spaces become part of the match. Single quotes are doubled.
        _Sql &= IIf(iClasse.CodiceBarra.Trim.Length > 0, " AND CodiceBarra = '" & iClasse.CodiceBarra.Replace("'", "''") & "'", "")
        If Not String.IsNullOrEmpty(iOrderBy) AndAlso iOrderBy.Trim.Length > 0 Then
            _Sql &= " Order By " & iOrderBy
        End If
        Try
            Return PopolaDATI(_Sql, iErr)
        Catch ex As Exception
            ' Only the error message survives, and the caller receives Nothing instead of a table.
            iErr = ex.Message.ToString
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Follows the same pattern as the categories GetParametrico but has no ordering. iWhere must
    ''' hold a condition, and iGroupBy must not be Nothing, because its Trim runs outside the Try.
    ''' </summary>
    Public Function GetParametrico(ByVal iCampi As String, ByVal iWhere As String, ByVal iGroupBy As String, ByRef err As String) As DataTable
        Dim _Sql As String = " SELECT " & iCampi & " FROM  MAG_ARTICOLI WHERE " & iWhere
        If iGroupBy.Trim.Length > 0 Then
            _Sql &= " Group By " & iGroupBy
        End If
        Try
            Return PopolaDATI(_Sql, err)
        Catch ex As Exception
            err = ex.Message.ToString
            Return Nothing
        End Try
    End Function
End Class
End Namespace
