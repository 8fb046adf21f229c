' Pairs a member id with an agency id and a qualification id, all starting at -1. It looks up
' matching rows by passing an instance to a new SocioAgenzie query.
Imports System
Imports CALRIRIA.DATABASE.Query.DATI.TBL

Namespace Mapping.DATI.TBL
    Public Class TBL_SocioAgenzie

        Public IdSocio As Int32
        Public IdAgenzia As Int32
        Public IdQualifica As Int32

#Region "Properties"

        Public Sub New()
            IdSocio = -1
            IdSocio = -1
            IdAgenzia = -1
            IdQualifica = -1
        End Sub

#End Region

        ''' <summary>
        ''' Me is not read; the DataTable comes straight from SocioAgenzie.GetRecord.
        ''' </summary>
        Public Function _GetRecord(iClasse As TBL_SocioAgenzie, iFlagLike As Boolean, iOrderBy As String, ByRef iErr As String) As DataTable

            Dim _SocioAgenzie As New SocioAgenzie
            Dim myDT As DataTable

            myDT = _SocioAgenzie.GetRecord(iClasse, iFlagLike, iOrderBy, iErr)
            Return myDT

        End Function

    End Class
End Namespace
