' Maps a dictionary row of an integer Id and a description onto the TitoloDocenti query class.
' Each method creates a new query object and passes it either an instance or an id. The ByRef
' error string goes to the query, and the query's result comes back unchanged.
Namespace Mapping.CMS.DIZ
Public Class DIZ_TITOLIDOCENTI
    ''' <summary>
    ''' -1 marks an instance that is not yet tied to a stored row. Both the initializer and the
    ''' constructor set it.
    ''' </summary>
    Public Id As Integer = -1
    Public Descrizione As String
    Public Sub New()
        Id = -1
        Descrizione = ""
    End Sub


    ''' <summary>
    ''' The filter is iClasse, not Me, so any instance can run a lookup for another one. iFlagLike
    ''' is forwarded to the query unchanged.
    ''' </summary>
    Public Function _GetRecord(iClasse As DIZ_TITOLIDOCENTI, iFlagLike As Boolean, ByRef iErr As String) As DataTable
        Dim q As New CALRIRIA.DATABASE.Query.CMS.DIZ.TitoloDocenti
        Return q.GetRecord(iClasse, iFlagLike, iErr)
    End Function

    Public Function _inserisci(iclasse As DIZ_TITOLIDOCENTI, ByRef iErrore As String) As Boolean
        Dim q As New CALRIRIA.DATABASE.Query.CMS.DIZ.TitoloDocenti
        Return q._InsertNewRow(iclasse, iErrore)
    End Function

    Public Function _Modifica(iclasse As DIZ_TITOLIDOCENTI, ByRef iErrore As String) As Boolean
        Dim q As New CALRIRIA.DATABASE.Query.CMS.DIZ.TitoloDocenti
        Return q._UpdateRowById(iclasse, iErrore)
    End Function

    Public Function _CancellaRiga(iclasse As DIZ_TITOLIDOCENTI, ByRef iErrore As String) As Boolean
        Dim q As New CALRIRIA.DATABASE.Query.CMS.DIZ.TitoloDocenti
        Return q._DeleteRow(iclasse, iErrore)
    End Function

    ''' <summary>
    ''' Deletes by a bare id, so no instance has to be filled in first, unlike _CancellaRiga, which
    ''' passes a whole instance.
    ''' </summary>
    Public Function _CancellaRigaById(iid As Integer, ByRef iErrore As String) As Boolean
        Dim q As New CALRIRIA.DATABASE.Query.CMS.DIZ.TitoloDocenti
        Return q._DeleteRowById(iid, iErrore)

    End Function
End Class
End Namespace
