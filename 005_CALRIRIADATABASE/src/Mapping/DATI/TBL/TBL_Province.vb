' Holds one Province record and is marked Serializable, so instances can be serialized. It offers
' read-only lookups, each forwarded to a new Province object. They cover a record lookup, a list
' lookup from a text of provinces, lookups by socio, sub-agent and agency id, and school types for
' a set of provinces. No insert, update, delete or bulk methods appear here.
Imports CALRIRIA.DATABASE.Query.DATI.TBL

Namespace Mapping.DATI.TBL
    ''' <summary>
    ''' The Serializable attribute lets standard .NET serializers handle instances of this class.
    ''' </summary>
    <System.Serializable> _
    Public Class TBL_Province


        Public IDProvincia As Int32
        Public IDRegione As Int32
        Public Provincia As String
        Public NomeProvincia As String
        Public CapoluogoProvincia As Boolean

#Region "Costruttore:"
        ''' <summary>
        ''' Both ids start at -1, the names start empty and CapoluogoProvincia starts False.
        ''' </summary>
        Public Sub New()
            IDProvincia = -1
            IDRegione = -1
            Provincia = ""
            NomeProvincia = ""
            CapoluogoProvincia = False

            IDProvincia = -1
            IDRegione = -1
            Provincia = ""
            NomeProvincia = ""
            CapoluogoProvincia = False

        End Sub
#End Region

        ''' <summary>
        ''' Takes neither a like flag nor an ordering; only iClasse filters.
        ''' </summary>
        Public Function _GetRecord(iClasse As TBL_Province, ByRef iErr As String) As DataTable
            Dim obj As New Province()
            Return obj.GetRecord(iClasse, iErr)
        End Function
        ''' <summary>
        ''' ElencoProvince is passed as a single string, unparsed, to Province.GetProvince.
        ''' </summary>
        Public Function _GetProvince(ElencoProvince As String, ByRef iErr As String) As DataTable
            Dim obj As New Province()
            Return obj.GetProvince(ElencoProvince, iErr)
        End Function

        ''' <summary>
        ''' The integer socio id is turned to text with CStr because GetIdProvinceBySocio takes a
        ''' string. For example, 42 becomes "42".
        ''' </summary>
        Public Function _GetElencoProvinceBySocio(idSocio As Integer, ByRef iErr As String) As DataTable
            Dim obj As New Province()
            Return obj.GetIdProvinceBySocio(CStr(idSocio), iErr)
        End Function

        ''' <summary>
        ''' The ordering is fixed to " NomeProvincia", with its leading space, so the caller cannot
        ''' choose it.
        ''' </summary>
        Public Function _GetElencoProvinceByidSubAgente(idSubAgente As Integer, ByRef iErr As String) As DataTable
            Dim obj As New Province()
            Return obj.GetIdProvinceByidSubAgente(idSubAgente, " NomeProvincia", iErr)
        End Function

        ''' <summary>
        ''' Unlike the sub-agent lookup, the caller supplies the ordering here.
        ''' </summary>
        Public Function _GetElencoProvinceByAgenzia(idAgenzia As Integer, iOrderBy As String, ByRef iErr As String) As DataTable
            Dim obj As New Province()
            Return obj.GetIdProvinceByAgenzie(idAgenzia, iOrderBy, iErr)
        End Function

        ''' <summary>
        ''' The province list is taken as one string and forwarded unchanged.
        ''' </summary>
        Public Function _GetTipoScuolePerProvinciaSocio(iElencoProcincie As String, ByRef iErr As String) As DataTable
            Dim obj As New Province()
            Return obj.GetTipoScuolePerProvinciaSocio(iElencoProcincie, iErr)

        End Function

    End Class
End Namespace
