' Holds one Scuole record and forwards a wide set of school queries to a new Scuole object per
' call. These include a record lookup, lists of submitted schools and visit sheets filtered by
' province, comune and a paritarie substring, and integer totals and percentages. They also
' include a free-form query built from field, where, group-by and order text, plus presidenze,
' plessi and MAMM print datasets. Several methods clear the error string before the call. The four
' statistic methods take their error argument as Object rather than String. None of the methods
' write to the database.
Imports CALRIRIA.DATABASE.Query.DATI.TBL

Namespace Mapping.DATI.TBL
    Public Class TBL_Scuole


        Public CodScuola As String
        Public ExCodice As String
        Public NomeScuola As String
        Public Indirizzo As String
        Public Frazione As String
        Public Cap As String
        Public IdComune As Int32
        Public IdProvincia As Int32
        Public IdRegione As Int32
        Public Telefono As String
        Public Telefono2 As String
        Public Fax As String
        Public Email As String
        Public Sito As String
        Public SeVar As String
        Public DataVariazione As Date
        Public CodSede As String
        Public TipoIstituto As String
        Public JsonDettaglio As String

#Region "Costruttore:"
        ''' <summary>
        ''' Text fields start empty and the three ids start at -1. DataVariazione is a Date, so
        ''' Nothing sets it to the Date default, midnight of 1 January year 1.
        ''' </summary>
        Public Sub New()
            CodScuola = ""
            ExCodice = ""
            NomeScuola = ""
            Indirizzo = ""
            Frazione = ""
            Cap = ""
            IdComune = -1
            IdProvincia = -1
            IdRegione = -1
            Telefono = ""
            Telefono2 = ""
            Fax = ""
            Email = ""
            Sito = ""
            SeVar = ""
            DataVariazione = Nothing

            CodSede = ""
            TipoIstituto = ""
            JsonDettaglio = ""

            CodScuola = ""
            ExCodice = ""
            NomeScuola = ""
            Indirizzo = ""
            Frazione = ""
            Cap = ""
            IdComune = -1
            IdProvincia = -1
            IdRegione = -1
            Telefono = ""
            Telefono2 = ""
            Fax = ""
            Email = ""
            Sito = ""
            SeVar = ""
            DataVariazione = Nothing

            CodSede = ""
            TipoIstituto = ""
            JsonDettaglio = ""

        End Sub
#End Region

        ''' <summary>
        ''' Unlike the visit-sheet method below, this does not clear iErrore first. Any text the
        ''' caller passed in stays unless GetElencoScuolePervenute overwrites it.
        ''' </summary>
        Public Function GetElencoScuolePervenute(iidProvincia As Int32, iComune As String, iSubstringParitarie As String, ByRef iErrore As String) As DataTable
            Dim obj As New Scuole()
            Return obj.GetElencoScuolePervenute(iidProvincia, iComune, iSubstringParitarie, iErrore)
        End Function


        Public Function GetElencoFogliVisitaScuolaPervenuti(iidProvincia As Int32, iComune As String, iSubstringParitarie As String, ByRef iErrore As String) As DataTable
            ' Cleared before the call so a message from an earlier call cannot remain if the query
            ' succeeds without touching it.
            iErrore = ""
            Dim obj As New Scuole()
            Return obj.GetElencoFogliVisitaScuolaPervenuti(iidProvincia, iComune, iSubstringParitarie, iErrore)
        End Function

        ''' <summary>
        ''' The error argument is ByRef Object, not String, so any type the query layer assigns
        ''' comes back to the caller. The count is returned as Integer.
        ''' </summary>
        Public Function _GetTotaleScuolePervenute(ByRef iErrore As Object) As Integer
            Dim obj As New Scuole()
            Return obj.GetTotaleScuolePervenute(iErrore)
        End Function

        ''' <summary>
        ''' The percentage is returned as an Integer, with the same Object error argument as the
        ''' total.
        ''' </summary>
        Public Function _GetPercentualeScuolePervenute(ByRef iErrore As Object) As Integer
            Dim obj As New Scuole()
            Return obj.GetPercentualeScuolePervenute(iErrore)
        End Function

        Public Function _GetTotalePresidenzePervenute(ByRef iErrore As Object) As Integer
            Dim obj As New Scuole()
            Return obj.GetTotalePresidenzePervenute(iErrore)
        End Function

        Public Function _GetPercentualePresidenzePervenute(ByRef iErrore As Object) As Integer
            Dim obj As New Scuole()
            Return obj.GetPercentualePresidenzePervenute(iErrore)
        End Function

        ''' <summary>
        ''' The four text pieces go unchanged to Scuole.GetParametrico, which builds the query from
        ''' them.
        ''' </summary>
        Public Function _GetParametrico(iCampo As String, iWhere As String, iGroupBy As String, iOrderBy As String, ByRef iErrore As String) As DataTable
            Dim obj As New Scuole()
            Return obj.GetParametrico(iCampo, iWhere, iGroupBy, iOrderBy, iErrore)
        End Function


        ''' <summary>
        ''' The filter is iClasse; the like flag and ordering are passed through.
        ''' </summary>
        Public Function _GetRecord(iClasse As TBL_Scuole, iFlagLike As Boolean, iOrderBy As String, ByRef iErr As String) As DataTable
            Dim obj As New Scuole()
            Return obj.GetRecord(iClasse, iFlagLike, iOrderBy, iErr)
        End Function

        Public Function _GetElencoPresidenze(idProvincia As Integer, idComune As Integer, iSubQuery As String, iOrderBy As String, ByRef iErr As String) As DataTable
            ' The error text is cleared first so only this call's error can be reported.
            iErr = ""
            Dim obj As New Scuole()
            ' The table created here, named "PRESIDENZE", is replaced on the next line by the one
            ' GetPresidenze returns. The caller therefore gets that table's name, not
            ' "PRESIDENZE".
            Dim Dt As New DataTable("PRESIDENZE")
            Dt = obj.GetPresidenze(idProvincia, idComune, iSubQuery, iOrderBy, iErr)
            Return Dt
        End Function
        ''' <summary>
        ''' Nine arguments go to GetGrigliaSCuole in the same order. They include two Boolean
        ''' switches, one for grouping by protocol date and one for the protocol-number flag, and an
        ''' Integer year. iErr is not cleared here.
        ''' </summary>
        Public Function _GetGerarchiaPresidenze(idProvincia As Integer, idComune As Integer, iCodSede As String, iRagrDataProtocollo As Boolean, iFlagNProt As Boolean, iSubQuery As String, iOrderBy As String, iAnnoSociale As Integer, ByRef iErr As String) As DataTable
            Dim obj As New Scuole()
            Dim Dt As New DataTable("PRESIDENZE")
            Dt = obj.GetGrigliaSCuole(idProvincia, idComune, iCodSede, iRagrDataProtocollo, iFlagNProt, iSubQuery, iOrderBy, iAnnoSociale, iErr)
            Return Dt
        End Function

        ''' <summary>
        ''' As with the other list methods, the pre-built "PRESIDENZE" table is discarded in favour
        ''' of the query result.
        ''' </summary>
        Public Function _GetElencoPresidenzeCompleto(idProvincia As Integer, idComune As Integer, iOrderBy As String, ByRef iErr As String) As DataTable
            Dim obj As New Scuole()
            Dim Dt As New DataTable("PRESIDENZE")
            Dt = obj.GetPresidenzeCompleto(idProvincia, idComune, iOrderBy, iErr)
            Return Dt
        End Function
        ''' <summary>
        ''' Province and comune ids are Integers here, but the MAMM methods below take them as
        ''' strings.
        ''' </summary>
        Public Function _GetElencoPlessi(idProvincia As Integer, idComune As Integer, iOrderBy As String, ByRef iErr As String) As DataTable
            Dim obj As New Scuole()
            Dim Dt As New DataTable("SCUOLE")
            Dt = obj.GetElencoPlessi(idProvincia, idComune, iOrderBy, iErr)
            Return Dt
        End Function
        ''' <summary>
        ''' Province and comune are passed as strings while the sub-agent is an Integer. All values
        ''' go unchanged to GetStampaMAMM after the error text is cleared.
        ''' </summary>
        Public Function _GetStampaMAMM(iCodiceSCuola As String, idProvincia As String, idComune As String, idSubAgente As Integer, iRagioneSociale As String, iAnnoScolastico As String, iVersione As String, ByRef iErr As String) As DataTable
            iErr = ""
            Dim obj As New Scuole()
            Dim dt As New DataTable("MAMM")
            dt = obj.GetStampaMAMM(iCodiceSCuola, idProvincia, idComune, idSubAgente, iRagioneSociale, iAnnoScolastico, iVersione, iErr)
            Return dt
        End Function

        ''' <summary>
        ''' Takes subject codes instead of a school code and adds an ordering. The error is cleared
        ''' after the placeholder table is made but before the query runs.
        ''' </summary>
        Public Function _GetStampaMAMMRIPILOGO(iSiglaMaterie As String, idProvincia As String, idComune As String, idSubAgente As Integer, iRagioneSociale As String, iAnnoScolastico As String, iVersione As String, iOrderBy As String, ByRef iErr As String) As DataTable
            Dim obj As New Scuole()
            Dim Dt As New DataTable("MAMM")
            iErr = ""
            Dt = obj.GetStampaMAMMRIEPILOGO(iSiglaMaterie, idProvincia, idComune, idSubAgente, iRagioneSociale, iAnnoScolastico, iVersione, iOrderBy, iErr)
            Return Dt
        End Function

    End Class
End Namespace
