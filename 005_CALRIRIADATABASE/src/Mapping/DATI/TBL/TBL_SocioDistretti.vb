' Links a member id to a user, a district code and a CodEd number. It reads matching rows by
' giving an instance to a new SocioDistretti query.
Imports System
Imports CALRIRIA.DATABASE.Query.DATI.TBL

Namespace Mapping.DATI.TBL
    Public Class TBL_SocioDistretti

        Public IdSocio As Int32
        Public Utente As String
        Public CodDistretto As String
        Public CodEd As Int32

#Region "Properties"

        ''' <summary>
        ''' IdSocio and CodEd start at -1, and the two text fields start at "".
        ''' </summary>
        Public Sub New()
            IdSocio = -1
            IdSocio = -1
            Utente = ""
            CodDistretto = ""
            CodEd = -1
        End Sub

#End Region

        ''' <summary>
        ''' Me is not read; iErr is ByRef to the caller and the DataTable is returned as the query
        ''' gives it.
        ''' </summary>
        Public Function _GetRecord(iClasse As TBL_SocioDistretti, iFlagLike As Boolean, iOrderBy As String, ByRef iErr As String) As DataTable

            Dim _SocioDistretti As New SocioDistretti
            Dim myDT As DataTable

            myDT = _SocioDistretti.GetRecord(iClasse, iFlagLike, iOrderBy, iErr)
            Return myDT

        End Function

    End Class
End Namespace
