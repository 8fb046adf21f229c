' Holds a section–province link with three Boolean school flags. It reads matching rows through a
' new SezioneProvince query and bulk-inserts a DataTable through Dbbind.InsertMassivo under the
' name "SezioneProvince".
Imports System
Imports CALRIRIA.DATABASE.Query.DATI.TBL
Imports CALRIRIA.DATABASE.Query.Application

Namespace Mapping.DATI.TBL
    Public Class TBL_SezioneProvince

        Public IdSezione As Int32
        Public IdProvincia As Int32
        Public ScuoleSU As Boolean
        Public ScuoleMM As Boolean
        Public ScuoleEE As Boolean

#Region "Properties"

        ''' <summary>
        ''' Both ids start at -1 and every flag at False.
        ''' </summary>
        Public Sub New()
            IdSezione = -1
            IdSezione = -1
            IdProvincia = -1
            ScuoleSU = False
            ScuoleMM = False
            ScuoleEE = False
        End Sub

#End Region

        ''' <summary>
        ''' Me is not read; the DataTable comes straight from SezioneProvince.GetRecord.
        ''' </summary>
        Public Function _GetRecord(iClasse As TBL_SezioneProvince, iFlagLike As Boolean, iOrderBy As String, ByRef iErr As String) As DataTable

            Dim _SezioneProvince As New SezioneProvince
            Dim myDT As DataTable

            myDT = _SezioneProvince.GetRecord(iClasse, iFlagLike, iOrderBy, iErr)
            Return myDT

        End Function
        ''' <summary>
        ''' The rows of iDT go to the fixed table name "SezioneProvince", and the Boolean result of
        ''' InsertMassivo is returned as is.
        ''' </summary>
        Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
            Return Dbbind.InsertMassivo(iDT, "SezioneProvince", Err)
        End Function

    End Class
End Namespace
