' Holds one status row identified by id together with Gruppo, plus a description and a colour
' string. Loading, filtered reads and the colour update all go through the STATI query class. Each
' of them is given both the id and the group.
Imports System.Data.SqlClient

Namespace Mapping.DATI.DIZ
Public Class DIZ_STATI
    Public id As Integer = -1
    Public Gruppo As String = ""
    Public Descrizione As String = ""
    Public Colore As String = ""

    Public Sub New()
        id = -1
        Gruppo = ""
        Descrizione = ""
        Colore = ""
    End Sub

    Public Sub New(iid As Integer, iGruppo As String, ByRef iErrore As String)
        id = iid
        Gruppo = iGruppo

        Dim q As New Query.DATI.DIZ.STATI
        ' The order-by is passed empty because only the first returned row is copied.
        Dim dt As DataTable = q._GetRecord(Me, "", iErrore)

        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub

        ' id is assigned without ToString, so a DBNull id throws, while the text columns become
        ' empty on null.
        id = dt.Rows(0).Item("id")
        Gruppo = dt.Rows(0).Item("Gruppo").ToString
        Descrizione = dt.Rows(0).Item("DESCRIZIONE").ToString
        Colore = dt.Rows(0).Item("Colore").ToString

    End Sub

    Public Function _GetRecord(iClasse As DIZ_STATI, iOrderBy As String, ByRef iErr As String) As DataTable
        Dim q As New Query.DATI.DIZ.STATI
        Return q._GetRecord(iClasse, iOrderBy, iErr)

    End Function

    ''' <summary>
    ''' Changes only the colour of the row picked by id and group. An instance already loaded is not
    ''' refreshed.
    ''' </summary>
    Public Function _UpdateColore(iid As Integer, iGruppo As String, iColore As String, ByRef Err As String) As Boolean
        Dim q As New Query.DATI.DIZ.STATI
        Return q.ModificaColore(iid, iGruppo, iColore, Err)
    End Function

End Class
End Namespace
