' Holds one member record: ids, identity, residence and work addresses, contacts, fee amounts, the
' Polizza* numbers and an Annullato text. Two lookup methods each build a new SocioAlnerel query
' and pass an instance along. They differ only in which query method they call. Nothing is kept
' between calls, and the returned DataTable comes back unchanged.
Imports System
Imports CALRIRIA.DATABASE.Query.DATI.TBL

Namespace Mapping.DATI.TBL
    Public Class TBL_SocioAlnerel

        Public IdSocio As Int32
        Public IdAgenziaAlnerel As Int32
        Public IdSezione As Int32
        Public NumTessera As Int32
        Public Cognome As String
        Public Nome As String
        ''' <summary>
        ''' DataNasc is kept as text, not Date, so this class does no date conversion.
        ''' </summary>
        Public DataNasc As String
        Public Sesso As String
        Public IdComuneNasc As Int32
        Public IdProvinciaNasc As Int32
        Public IdComuneRes As Int32
        Public IdProvinciaRes As Int32
        Public IndirizzoRes As String
        Public CapRes As String
        Public IdComuneLav As Int32
        Public IdProvinciaLav As Int32
        Public IndirizzoLav As String
        Public CapLav As String
        Public Telefono As String
        Public Cellulare As String
        Public Fax As String
        Public CodFisc As String
        Public IdCaricaSezione As Int32
        Public IdCaricaNazionale As Int32
        Public Email As String
        Public ZonaVaria As String
        Public PosizioneLavorativa As String
        ''' <summary>
        ''' QuotaNazionale and QuotaSezione are Double, so the -1 set by the constructor is stored
        ''' as -1.0.
        ''' </summary>
        Public QuotaNazionale As Double
        Public QuotaSezione As Double
        Public Note As String
        Public Privacy As Integer
        Public ContEsport As Int32
        Public UltimoAnnoPagato As Int32
        Public PolizzaRas As Int32
        Public PolizzaPrevidenzaRas As Int32
        Public PolizzaPrevidenzaEnasarco As Int32
        Public PolizzaPrevidenzaINPS As Int32
        Public Annullato As String

#Region "Properties"

        ''' <summary>
        ''' Every Int32, Integer and Double field starts at -1 and every String at "". That includes
        ''' Annullato, which so starts at the same value the _GetRecord_NON_ANNULLATI summary names
        ''' for its filter.
        ''' </summary>
        Public Sub New()
            IdSocio = -1
            IdSocio = -1
            IdAgenziaAlnerel = -1
            IdSezione = -1
            NumTessera = -1
            Cognome = ""
            Nome = ""
            DataNasc = ""
            Sesso = ""
            IdComuneNasc = -1
            IdProvinciaNasc = -1
            IdComuneRes = -1
            IdProvinciaRes = -1
            IndirizzoRes = ""
            CapRes = ""
            IdComuneLav = -1
            IdProvinciaLav = -1
            IndirizzoLav = ""
            CapLav = ""
            Telefono = ""
            Cellulare = ""
            Fax = ""
            CodFisc = ""
            IdCaricaSezione = -1
            IdCaricaNazionale = -1
            Email = ""
            ZonaVaria = ""
            PosizioneLavorativa = ""
            QuotaNazionale = -1
            QuotaSezione = -1
            Note = ""
            Privacy = -1
            ContEsport = -1
            UltimoAnnoPagato = -1
            PolizzaRas = -1
            PolizzaPrevidenzaRas = -1
            PolizzaPrevidenzaEnasarco = -1
            PolizzaPrevidenzaINPS = -1
            Annullato = ""
        End Sub

#End Region

        ''' <summary>
        ''' Uses SocioAlnerel.GetRecord. _GetRecord_NON_ANNULLATI takes the same arguments but calls
        ''' GetRecord_non_annullati instead.
        ''' </summary>
        Public Function _GetRecord(iClasse As TBL_SocioAlnerel, iFlagLike As Boolean, iOrderBy As String, ByRef iErr As String) As DataTable

            ' A new query object is made on each call, so no state carries over between lookups.
            Dim _SocioAlnerel As New SocioAlnerel
            Dim myDT As DataTable

            myDT = _SocioAlnerel.GetRecord(iClasse, iFlagLike, iOrderBy, iErr)
            Return myDT

        End Function

        ''' <summary>
        ''' Restituisce una lista di soci alnerel con filtro automatico Annullato = "" 
        ''' </summary>
        Public Function _GetRecord_NON_ANNULLATI(iClasse As TBL_SocioAlnerel, iFlagLike As Boolean, iOrderBy As String, ByRef iErr As String) As DataTable

            Dim _SocioAlnerel As New SocioAlnerel
            Dim myDT As DataTable

            ' The same four arguments as in _GetRecord reach GetRecord_non_annullati unchanged;
            ' this method adds no filtering of its own.
            myDT = _SocioAlnerel.GetRecord_non_annullati(iClasse, iFlagLike, iOrderBy, iErr)
            Return myDT

        End Function

    End Class
End Namespace
