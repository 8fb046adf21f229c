' Holds one toolbar-action configuration row and can load it by id. The id constructor stores the
' id in Me and hands Me to the Azioni_ToolBar query as the filter. It then copies the first
' returned row's columns into the fields. _GetRecord runs the same query for any filter instance
' and returns the raw table.
Namespace Mapping.DATI.CNF
Public Class CNF_Azioni_ToolBar
    ''' <summary>Azioni_ToolBar</summary>
    Public Id As Integer = -1
    ''' <summary>Azioni_ToolBar</summary>
    Public NomeForm As String = ""
    ''' <summary>Azioni_ToolBar</summary>
    Public TestoButton As String = ""
    ''' <summary>Azioni_ToolBar</summary>
    Public Azione As String = ""
    ''' <summary>Azioni_ToolBar</summary>
    Public PercorsoReport As String = ""
    ''' <summary>Azioni_ToolBar</summary>
    Public NomeReport As String = ""
    ''' <summary>Azioni_ToolBar</summary>
    Public TipoStampa As String = ""

    Public Sub New()
        Id = -1
        NomeForm = ""
        TestoButton = ""
        Azione = ""
        PercorsoReport = ""
        NomeReport = ""
        TipoStampa = ""
    End Sub

    ''' <summary>
    ''' When the query returns no table or no rows, the object keeps the requested Id and every text
    ''' field stays empty. iErrore then holds whatever the query wrote.
    ''' </summary>
    Public Sub New(iid As Integer, ByRef iErrore As String)
        Id = iid


        Dim q As New Query.DATI.CNF.Azioni_ToolBar
        Dim dt As DataTable = q.GetRecord(Me, iErrore)

        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub

        ' A failed conversion of the id column is swallowed, and Id keeps the requested value. The
        ' text columns below use ToString, so a DBNull becomes an empty string.
        Try
            Id = dt.Rows(0).Item("id")
        Catch ex As Exception
        End Try
        NomeForm = dt.Rows(0).Item("NomeForm").ToString
        TestoButton = dt.Rows(0).Item("TestoButton").ToString
        Azione = dt.Rows(0).Item("Azione").ToString
        PercorsoReport = dt.Rows(0).Item("PercorsoReport").ToString
        NomeReport = dt.Rows(0).Item("NomeReport").ToString
        TipoStampa = dt.Rows(0).Item("TipoStampa").ToString

    End Sub

    Public Function _GetRecord(iClasse As CNF_Azioni_ToolBar, ByRef iErr As String) As DataTable
        Dim q As New Query.DATI.CNF.Azioni_ToolBar
        Return q.GetRecord(iClasse, iErr)

    End Function

End Class
End Namespace
