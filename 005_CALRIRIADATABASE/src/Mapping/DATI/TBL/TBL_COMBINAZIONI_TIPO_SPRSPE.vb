' Maps one CombinazioniTipoSprSpe row of four text fields and forwards it to
' Query.DATI.TBL.CombinazioniTipoSprSpe, with each call building its own query object. No
' constructor is declared, so all fields start empty through their initializers.
Namespace Mapping.DATI.TBL
Public Class TBL_COMBINAZIONI_TIPO_SPRSPE

    Public CodTipoSc As String = ""
    Public CodSpr As String = ""
    Public Descrizione As String = ""
    Public CodSpe As String = ""

    Public Function _GetRecord(ByVal iClasse As TBL_COMBINAZIONI_TIPO_SPRSPE, ByVal iFlagLike As Boolean, ByRef iErr As String) As DataTable
        Dim iDbq As New Query.DATI.TBL.CombinazioniTipoSprSpe
        Return iDbq.GetRecord(iClasse, iFlagLike, iErr)
    End Function


    ''' <summary>
    ''' Unlike the other lookups, this one takes no record. Its text argument, iSubQuery, is handed
    ''' to GetRecordCodiceDescrizione unchanged, so its content is whatever the caller supplies.
    ''' </summary>
    Public Function _GetRecord_DettaglioCodiceDescrizione(ByVal iSubQuery As String, ByRef iErr As String) As DataTable
        Dim iDbq As New Query.DATI.TBL.CombinazioniTipoSprSpe
        Return iDbq.GetRecordCodiceDescrizione(iSubQuery, iErr)
    End Function

    Public Function _inserisci(ByVal iclasse As TBL_COMBINAZIONI_TIPO_SPRSPE, ByRef iErrore As String) As Boolean
        Dim iQ As New Query.DATI.TBL.CombinazioniTipoSprSpe
        Return iQ._InsertNewRow(iclasse, iErrore)
    End Function

    Public Function _Modifica(ByVal iclasse As TBL_COMBINAZIONI_TIPO_SPRSPE, ByRef iErrore As String) As Boolean
        Dim iQ As New Query.DATI.TBL.CombinazioniTipoSprSpe
        Return iQ._UpdateRowById(iclasse, iErrore)
    End Function

    Public Function _Cancella(ByVal iclasse As TBL_COMBINAZIONI_TIPO_SPRSPE, ByRef iErrore As String) As Boolean
        Dim iQ As New Query.DATI.TBL.CombinazioniTipoSprSpe
        Return iQ._DeleteRowById(iclasse, iErrore)
    End Function


    ''' <summary>
    ''' Bulk-inserts the DataTable under the table name CombinazioniTipoSprSpe through
    ''' Query.Application.dbbind rather than through a query object.
    ''' </summary>
    Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
        Return Query.Application.dbbind.InsertMassivo(iDT, "CombinazioniTipoSprSpe", Err)
    End Function
End Class
End Namespace
