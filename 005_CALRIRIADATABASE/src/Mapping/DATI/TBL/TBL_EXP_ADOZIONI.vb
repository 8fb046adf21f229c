' Holds one ExpAdozioni record and offers only a lookup, which it forwards to a new ExpAdozioni
' object. No insert, update, delete or bulk methods appear here.
Imports CALRIRIA.DATABASE.Query.DATI.TBL

Namespace Mapping.DATI.TBL
    Public Class TBL_EXP_ADOZIONI


        Public TipoClient As String
        Public IdClient As Int32
        Public CodScuola As String
        Public DataEsportazione As String
        Public Esportato As Int16
        Public NumExp As Int32

#Region "Costruttore:"
        ''' <summary>
        ''' The export date is kept as text and starts empty. Esportato is an Int16 and, like the
        ''' other numbers, starts at -1.
        ''' </summary>
        Public Sub New()
            TipoClient = ""
            IdClient = -1
            CodScuola = ""
            DataEsportazione = ""
            Esportato = -1
            NumExp = -1

        End Sub
#End Region

        ''' <summary>
        ''' The filter is iClasse plus the like flag. No ordering parameter is accepted.
        ''' </summary>
        Public Function _GetRecord(iClasse As TBL_EXP_ADOZIONI, iFlagLike As Boolean, ByRef iErr As String) As DataTable
            Dim obj As New ExpAdozioni()
            Return obj.GetRecord(iClasse, iFlagLike, iErr)
        End Function

    End Class
End Namespace
