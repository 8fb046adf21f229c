' Holds one warehouse-type row of id and description and loads it by id through the TIPO_MAGAZZINI
' query, copying the first returned row.
Imports System.Data.SqlClient

Namespace Mapping.DATI.DIZ
Public Class DIZ_TIPO_MAGAZZINI
    Public Id As Integer = -1
    ''' <summary>
    ''' There is no initializer, so Descrizione is Nothing after the id constructor when no row is
    ''' found.
    ''' </summary>
    Public Descrizione As String

    Public Sub New()
        Id = -1
        Descrizione = ""
    End Sub

    Public Sub New(iid As Integer, ByRef iErrore As String)
        Id = iid

        Dim q As New Query.DATI.DIZ.TIPO_MAGAZZINI
        Dim dt As DataTable = q.GetRecord(Me, iErrore)

        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub

        ' A failed id conversion is ignored, and Id keeps the requested value. Descrizione uses
        ' ToString, so a DBNull becomes an empty string.
        Try
            Id = dt.Rows(0).Item("id")
        Catch ex As Exception
        End Try
        Descrizione = dt.Rows(0).Item("Descrizione").ToString

    End Sub

    Public Function _GetRecord(iClasse As DIZ_TIPO_MAGAZZINI, ByRef iErr As String) As DataTable
        Dim q As New Query.DATI.DIZ.TIPO_MAGAZZINI
        Return q.GetRecord(iClasse, iErr)

    End Function

End Class
End Namespace
