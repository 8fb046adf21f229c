Imports CALRIRIA.DATABASE.Query.Application

Namespace Query.DATI.TBL
Public Class Materie
    ''' <summary>
    ''' Builds a SELECT of every Materie column and adds a filter only for key values above zero.
    ''' WHERE 1=1 lets each optional condition begin with " And". For example, COD=5 with CODAGG=0
    ''' gives "WHERE 1=1 And COD=5", and both at zero return the whole table.
    ''' </summary>
    Public Function GetRecord(iClasse As Mapping.DATI.TBL.TBL_Materie, iOrderBy As String, ByRef iErr As String) As DataTable
        Dim _sqlQuery As String = "SELECT " &
            " * " &
            " FROM Materie " &
            " WHERE 1=1"
        _sqlQuery += IIf(iClasse.COD > 0, " And COD=" & iClasse.COD, "")
        _sqlQuery += IIf(iClasse.CODAGG > 0, " And CODAGG=" & iClasse.CODAGG, "")
        ' The order text is appended as given, so it must be valid SQL for Materie. iOrderBy must
        ' not be Nothing, because Trim runs before the Try.
        If iOrderBy.Trim.Length > 0 Then
            _sqlQuery += " Order By " & iOrderBy
        End If
        Try
            ' Any failure here returns Nothing with only the exception message in iErr, so callers
            ' must check for Nothing as well as iErr.
            Return Dbbind.PopolaDATI(_sqlQuery, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Rows with SIGLA A, ARI or GEM are all rewritten to the same COD, to SIGLA 'MAT' and to the
    ''' same description. With DISTINCT they fold into one row when their PRIORITA also matches.
    ''' Other rows pass through, with NULLs turned into empty strings. Only rows with a non-empty
    ''' PRIORITA are returned, in PRIORITA order.
    ''' </summary>
    Public Function GetRecordConPriorita(iClasse As Mapping.DATI.TBL.TBL_Materie, ByRef iErr As String) As DataTable
        Dim _sqlQuery As String = " SELECT DISTINCT  " & vbCrLf &
            "        CASE ISNULL(MATERIE.SIGLA,'') " & vbCrLf &
            "        When 'A' THEN '100048'" & vbCrLf &
            "        WHEN 'ARI' THEN '100048'" & vbCrLf &
            "        WHEN 'GEM' THEN '100048'" & vbCrLf &
            "        ELSE  ISNULL(MATERIE.COD,'')" & vbCrLf &
            "        END COD," & vbCrLf &
            " " & vbTab & "    CASE ISNULL(MATERIE.SIGLA,'')" & vbCrLf &
            "        WHEN 'A' THEN 'MAT'" & vbCrLf &
            "        WHEN 'ARI' THEN 'MAT'" & vbCrLf &
            "        WHEN 'GEM' THEN 'MAT'" & vbCrLf &
            "        ELSE  ISNULL(MATERIE.SIGLA,'')" & vbCrLf &
            "        END SIGLA," & vbCrLf &
            "        PRIORITA ," & vbCrLf &
            "        CASE ISNULL(MATERIE.SIGLA,'')" & vbCrLf &
            "        WHEN 'A' THEN 'MATEMATICA-CORSI       SM'" & vbCrLf &
            "        WHEN 'ARI' THEN 'MATEMATICA-CORSI       SM'" & vbCrLf &
            "        WHEN 'GEM' THEN 'MATEMATICA-CORSI       SM'" & vbCrLf &
            "        ELSE  ISNULL(MATERIE.DESCRI,'')" & vbCrLf &
            "        END DESCRI" & vbCrLf &
            "  FROM Materie" & vbCrLf &
            " WHERE LEN(ISNULL(PRIORITA,''))>0  "
        ' In WHERE, COD refers to the stored column, not the rewritten output alias, so a COD
        ' filter on a grouped subject still matches its own stored code.
        _sqlQuery += IIf(iClasse.COD > 0, " And COD=" & iClasse.COD, "")
        _sqlQuery += IIf(iClasse.CODAGG > 0, " And CODAGG=" & iClasse.CODAGG, "")

        _sqlQuery += " order by PRIORITA"
        Try
            Return Dbbind.PopolaDATI(_sqlQuery, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try
    End Function
End Class
End Namespace
