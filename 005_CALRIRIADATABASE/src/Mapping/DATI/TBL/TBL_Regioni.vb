' Holds one region row, an Int32 id and a name. It fetches matching rows by handing an instance, a
' like-flag and an ordering to a new Regioni query object.
Imports System
Imports CALRIRIA.DATABASE.Query.DATI.TBL

Namespace Mapping.DATI.TBL
    Public Class TBL_Regioni

        Public IDRegione As Int32
        Public Regione As String

#Region "Properties"

        Public Sub New()
            IDRegione = -1
            IDRegione = -1
            Regione = ""
        End Sub

#End Region

        ''' <summary>
        ''' Me is not read, so the result depends only on the arguments. iErr is ByRef, so anything
        ''' the query writes to it reaches the caller.
        ''' </summary>
        Public Function _GetRecord(iClasse As TBL_Regioni, iFlagLike As Boolean, iOrderBy As String, ByRef iErr As String) As DataTable

            Dim _Regioni As New Regioni
            Dim myDT As DataTable

            myDT = _Regioni.GetRecord(iClasse, iFlagLike, iOrderBy, iErr)
            Return myDT

        End Function

    End Class
End Namespace
