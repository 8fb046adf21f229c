Imports CALRIRIA.DATABASE.Mapping
Imports System
Imports System.Data
Imports System.Linq

Namespace Query.GALTADEX_OVH
''' <summary>
''' Builds book queries that either run directly through PopolaOVH with the test flag off, or are
''' returned as text for use as derived tables.
''' </summary>
Public Class Libri 

    ''' <summary>
    ''' Returns each adopted book of the given editors in schools of the given provinces once.
    ''' iProvinciaIn and iCodedIn are comma lists inserted verbatim into IN, so neither may be
    ''' empty.
    ''' </summary>
    Function GetLibriAgenziaProvinciaConAdozioni_FilterdByProvincia(ByVal iProvinciaIn As String, ByVal iCodedIn As String, ByVal iOrderBy As String, ByVal iIdAnnoSociale As Integer, ByRef iErr As String) As DataTable
        Dim sSQL As String
        sSQL = "select DISTINCT libri.CodISBN,AUTORE ,DEPAR Titolo,EURO,libri.Coded,ALIVA" & vbCrLf &
               "  from libri  " & vbCrLf &
               " inner join adozioni on libri.CodISBN = adozioni.CodISBN " & vbCrLf &
               " INNER JOIN Scuole on Scuole.CodScuola=Adozioni.CodScuola" & vbCrLf &
               " Where Scuole.IdProvincia In (" & iProvinciaIn & ")" & vbCrLf &
               " And   Coded in (" & iCodedIn & ")"

        If iOrderBy.Trim.Length > 0 Then
            sSQL += " order By " & iOrderBy
        End If

        Try
            Return Application.Dbbind.PopolaOVH(sSQL, iIdAnnoSociale, False, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Joins three SQL texts as derived tables. TLIBRI must supply CodISBN, AUTORE and Titolo,
    ''' while TNAZIONALE and TMANDATI must supply CodIsbn and conta. Books without mandates get 0
    ''' through the left join and ISNULL.
    ''' </summary>
    Function GetLibriAgenziaStatisticheMAndati(ByVal SubQueryLibri As String, ByVal SubQueryNazionale As String, ByVal SubQueryMandato As String, ByVal iidAnnoSociale As Integer, ByRef iErr As String) As DataTable
        Dim sSQL As String
        sSQL = "SELECT distinct TLIBRI.CodISBN,TLIBRI.AUTORE,TLIBRI.Titolo," & vbCrLf &
               "       isnull( TMANDATI.CONTA,0) Mandati, TNAZIONALE.conta Nazionale," & vbCrLf &
               "       (isnull( TMANDATI.CONTA,0)*100/TNAZIONALE.conta) Perc" & vbCrLf &
               "  from   " & vbCrLf &
               " ( " & vbCrLf &
               SubQueryLibri & vbCrLf &
               ") TLIBRI " & vbCrLf &
               "  inner join (" & vbCrLf &
               SubQueryNazionale & vbCrLf &
               " ) TNAZIONALE ON TLIBRI.CodISBN=TNAZIONALE.CodIsbn" & vbCrLf &
               "  LEFT join (" & vbCrLf &
               SubQueryMandato & vbCrLf &
               ") TMANDATI ON TLibri.CodISBN=TMANDATI.CodIsbn"

        Try
            Return Application.Dbbind.PopolaOVH(sSQL, iidAnnoSociale, False, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Text-only variant for embedding, for example as TLIBRI. Unlike the executed version it
    ''' filters only by editor, not by province. The inner join on Adozioni.CodScuola still keeps
    ''' only adopted books.
    ''' </summary>
    Function GetLibriAgenziaProvinciaConAdozioni_FilterdByProvincia_SubQuery(ByVal iProvinciaIn As String, ByVal iCodedIn As String, ByVal iOrderBy As String, ByVal iIdAnnoSociale As Integer, ByRef iErr As String) As String
        Dim sSQL As String
        sSQL = "select DISTINCT libri.CodISBN,AUTORE ,DEPAR Titolo,EURO,libri.Coded,ALIVA" & vbCrLf &
               "  from libri  " & vbCrLf &
               " left join adozioni on libri.CodISBN = adozioni.CodISBN " & vbCrLf &
               " INNER JOIN Scuole on Scuole.CodScuola=Adozioni.CodScuola" & vbCrLf &
               " Where 1=1" & vbCrLf
        sSQL += " And   Coded in (" & iCodedIn & ")"
        If iOrderBy.Trim.Length > 0 Then
            sSQL += " order By " & iOrderBy
        End If

        Return sSQL
    End Function

End Class
End Namespace
