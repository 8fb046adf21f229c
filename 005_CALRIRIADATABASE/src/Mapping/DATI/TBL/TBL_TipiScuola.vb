' Holds a school-type row of four text fields and offers two lookups, each through a new
' TipiScuola query. One is a plain search and the other an agency variant taking three flags.
Imports System
Imports CALRIRIA.DATABASE.Query.DATI.TBL

Namespace Mapping.DATI.TBL
    Public Class TBL_TipiScuola

        Public CodTipoSc As String
        Public DescTipoScuola As String
        Public ElencoTipiScuola As String
        Public OrdTipiScu As String

#Region "Properties"

        ''' <summary>
        ''' All four fields, OrdTipiScu included, are strings and start at "".
        ''' </summary>
        Public Sub New()
            CodTipoSc = ""
            DescTipoScuola = ""
            ElencoTipiScuola = ""
            OrdTipiScu = ""
        End Sub

#End Region

        Public Function _GetRecord(iClasse As TBL_TipiScuola, iFlagLike As Boolean, iOrderBy As String, ByRef iErr As String) As DataTable

            Dim _TipiScuola As New TipiScuola
            Dim myDT As DataTable

            myDT = _TipiScuola.GetRecord(iClasse, iFlagLike, iOrderBy, iErr)
            Return myDT

        End Function

        ''' <summary>
        ''' The three Boolean flags and iOrderBy go unchanged to GetRecordaAgenzia. Their SU, MM and
        ''' EE suffixes match the ScuoleSU, ScuoleMM and ScuoleEE fields of TBL_SezioneProvince.
        ''' </summary>
        Public Function _GetRecordAgenzia(iClasse As TBL_TipiScuola, ByVal iFlagSU As Boolean, ByVal iFLagMM As Boolean, ByVal iFlagEE As Boolean,
                                          iOrderBy As String, ByRef iErr As String) As DataTable

            Dim _TipiScuola As New TipiScuola
            Dim myDT As DataTable

            myDT = _TipiScuola.GetRecordaAgenzia(iClasse, iFlagSU, iFLagMM, iFlagEE, iOrderBy, iErr)
            Return myDT

        End Function
    End Class
End Namespace
