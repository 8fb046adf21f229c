' Holds one document-type row: code, description, kind, numbering group, payment-type key and
' name, and the current number. The code constructor and _GetRecord read through the
' TIPO_DOCUMENTO query. The other methods return a grouped view, bulk-insert a DataTable into
' DIZ_TIPODOCUMENTO, change numbering by group key, or update a row from an instance.
Imports System.Data.SqlClient

Namespace Mapping.DATI.DIZ
Public Class DIZ_TIPODOCUMENTO
    Public codice As String = ""
    Public Descrizione As String = ""
    Public Tipo As String = ""
    Public GroupNumerazione As String = ""
    Public FK_TipoPagamento As String = ""
    Public TipoPagamento As String = ""
    Public Numerazione As Integer = 0

    Public Sub New()
        codice = ""
        Descrizione = ""
        Tipo = ""
        GroupNumerazione = ""
        FK_TipoPagamento = ""
        TipoPagamento = ""
        Numerazione = 0
    End Sub

    Public Sub New(iCodice As String, ByRef iErrore As String)
        ' codice is set before the query because Me is the filter. With no row, every other field
        ' is left at its initializer.
        codice = iCodice

        Dim q As New Query.DATI.DIZ.TIPO_DOCUMENTO
        ' iFlagLike is False and the order-by is empty, and only the first row is copied below.
        Dim dt As DataTable = q._GetRecord(Me, False, "", iErrore)

        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub

        ' Only Descrizione and Tipo go through ToString. A DBNull in codice, GroupNumerazione,
        ' FK_TipoPagamento, TipoPagamento or Numerazione throws out of the constructor.
        codice = dt.Rows(0).Item("codice")
        Descrizione = dt.Rows(0).Item("DESCRIZIONE").ToString
        Tipo = dt.Rows(0).Item("Tipo").ToString
        GroupNumerazione = dt.Rows(0).Item("GroupNumerazione")
        FK_TipoPagamento = dt.Rows(0).Item("FK_TipoPagamento")
        TipoPagamento = dt.Rows(0).Item("TipoPagamento")
        Numerazione = dt.Rows(0).Item("Numerazione")

    End Sub

    Public Function _GetRecord(iClasse As DIZ_TIPODOCUMENTO, iFlagLike As Boolean, iOrderBy As String, ByRef iErr As String) As DataTable
        Dim q As New Query.DATI.DIZ.TIPO_DOCUMENTO
        Return q._GetRecord(iClasse, iFlagLike, iOrderBy, iErr)
    End Function

    ''' <summary>
    ''' Runs the query's grouping variant with the same filter instance and like-flag as _GetRecord,
    ''' but with no order-by.
    ''' </summary>
    Public Function _GetTipoRaggruppamento(iClasse As DIZ_TIPODOCUMENTO, iFlagLike As Boolean, ByRef iErr As String) As DataTable
        Dim q As New Query.DATI.DIZ.TIPO_DOCUMENTO
        Return q._GetRaggruppaTipoDocumento(iClasse, iFlagLike, iErr)

    End Function

    Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
        Return Query.Application.Dbbind.InsertMassivo(iDT, "DIZ_TIPODOCUMENTO", Err)
    End Function

    ''' <summary>
    ''' Passes only the group key to the query, not a document code.
    ''' </summary>
    Public Function _UpdateNumerazione(iGroupNumerazione As String, ByRef Err As String) As Boolean
        Dim q As New Query.DATI.DIZ.TIPO_DOCUMENTO
        Return q.ModificaNumerazione(iGroupNumerazione, Err)
    End Function

    ''' <summary>
    ''' Sends the whole instance to the query's Update, and the Boolean result comes back unchanged.
    ''' </summary>
    Public Function _Update(iClasse As DIZ_TIPODOCUMENTO, ByRef Err As String) As Boolean
        Dim q As New Query.DATI.DIZ.TIPO_DOCUMENTO
        Return q.Update(iClasse, Err)
    End Function
End Class
End Namespace
