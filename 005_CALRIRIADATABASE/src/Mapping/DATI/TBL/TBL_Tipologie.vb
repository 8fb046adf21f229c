' Holds a code–description pair, both starting at "". It fetches matching rows by passing an
' instance, a like-flag and an ordering to a new Tipologie query.
Imports System
Imports CALRIRIA.DATABASE.Query.DATI.TBL

Namespace Mapping.DATI.TBL
    Public Class TBL_Tipologie

        Public Codice As String
        Public Descrizione As String

#Region "Properties"

        Public Sub New()
            Codice = ""
            Descrizione = ""
        End Sub

#End Region

        ''' <summary>
        ''' Me is not read; iErr is ByRef to the caller.
        ''' </summary>
        Public Function _GetRecord(iClasse As TBL_Tipologie, iFlagLike As Boolean, iOrderBy As String, ByRef iErr As String) As DataTable

            Dim _Tipologie As New Tipologie
            Dim myDT As DataTable

            myDT = _Tipologie.GetRecord(iClasse, iFlagLike, iOrderBy, iErr)
            Return myDT

        End Function

    End Class
End Namespace
