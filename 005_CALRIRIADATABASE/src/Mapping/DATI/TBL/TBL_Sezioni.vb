' Carries one section row with contact and location fields. It fetches matching rows by passing an
' instance, a like-flag and an ordering to a new Sezioni query object, and returns the DataTable
' exactly as the query gives it.
Imports System
Imports CALRIRIA.DATABASE.Query.DATI.TBL

Namespace Mapping.DATI.TBL
    ''' <summary>
    ''' Section record keyed by IdSezAlnerel. New sets the ids and ContEsport to -1 and strings to
    ''' "", so a fresh instance never carries 0 or Nothing.
    ''' </summary>
    Public Class TBL_Sezioni

        Public IdSezAlnerel As Int32
        Public RagSoc As String
        Public Indirizzo As String
        Public Cap As String
        Public IdComune As Int32
        Public IdProvincia As Int32
        Public IdRegione As Int32
        Public Piva As String
        Public Telefono As String
        Public Telefono2 As String
        Public Fax As String
        Public Email As String
        Public Sito As String
        Public ContEsport As Int32

#Region "Properties"

        Public Sub New()
            IdSezAlnerel = -1
            IdSezAlnerel = -1
            RagSoc = ""
            Indirizzo = ""
            Cap = ""
            IdComune = -1
            IdProvincia = -1
            IdRegione = -1
            Piva = ""
            Telefono = ""
            Telefono2 = ""
            Fax = ""
            Email = ""
            Sito = ""
            ContEsport = -1
        End Sub

#End Region

        ''' <summary>
        ''' Only the arguments matter because Me is not read, so a fresh TBL_Sezioni can be both the
        ''' caller and the argument. iErr is ByRef, so anything Sezioni.GetRecord writes to it
        ''' reaches the caller.
        ''' </summary>
        Public Function _GetRecord(iClasse As TBL_Sezioni, iFlagLike As Boolean, iOrderBy As String, ByRef iErr As String) As DataTable

            Dim _Sezioni As New Sezioni
            Dim myDT As DataTable

            myDT = _Sezioni.GetRecord(iClasse, iFlagLike, iOrderBy, iErr)
            Return myDT

        End Function

    End Class
End Namespace
