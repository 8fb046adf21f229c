' Maps an article category record (Codice, Descrizione, Admin) to an object and forwards reads,
' inserts and updates to the DATABASE.Query.DATI.DIZ.CATEGORIE_ART query class. The loading
' constructor fills the object from the first row returned. The underscore methods pass a whole
' object and a ByRef error string straight through.
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.DATABASE.Query
Imports System.Data.SqlClient

Namespace Mapping.DATI.DIZ


    Public Class DIZ_CATEGORIE_ART


        Public Codice As String = ""
        Public Descrizione As String = ""
        Public Admin As Boolean = False
        Public Sub New()
            Codice = ""
            Descrizione = ""
            Admin = False
        End Sub

        ''' <summary>
        ''' Codice is set before GetRecord because the object itself, Me, is what the query
        ''' receives. If no row comes back, only Codice is filled and Descrizione and Admin keep
        ''' their defaults.
        ''' </summary>
        Public Sub New(ByVal iCodice As String, ByRef iErrore As String)
            Codice = iCodice
            Dim CDati As New DATABASE.Query.DATI.DIZ.CATEGORIE_ART
            Dim DT As DataTable = CDati.GetRecord(Me, iErrore)
            If DT Is Nothing OrElse DT.Rows.Count = 0 Then Exit Sub
            Try
                ' If the conversion fails, Codice keeps the value passed in. A DBNull Descrizione
                ' becomes an empty string through ToString, and an Admin value that CBool can't
                ' convert gives False.
                Codice = CStr(DT.Rows(0).Item("Codice"))
            Catch ex As Exception
            End Try
            Descrizione = DT.Rows(0).Item("Descrizione").ToString
            Try
                Admin = CBool(DT.Rows(0).Item("Admin"))
            Catch ex As Exception
                Admin = False
            End Try
        End Sub
        Public Function _GetRecord(ByVal iClasse As DIZ_CATEGORIE_ART, ByRef iErr As String) As DataTable
            Dim oDato As New DATABASE.Query.DATI.DIZ.CATEGORIE_ART
            Return oDato.GetRecord(iClasse, iErr)
        End Function

        Public Function _Inserisci(ByVal iClasse As DIZ_CATEGORIE_ART, ByRef iErrore As String) As Boolean
            Dim oDato As New DATABASE.Query.DATI.DIZ.CATEGORIE_ART
            Return oDato.Inserisci(iClasse, iErrore)
        End Function

        Public Function _Modifica(ByVal iClasse As DIZ_CATEGORIE_ART, ByRef iErrore As String) As Boolean
            Dim oDato As New DATABASE.Query.DATI.DIZ.CATEGORIE_ART
            Return oDato.Modifica(iClasse, iErrore)
        End Function
    End Class


End Namespace
