Namespace Mapping.CMS.APP
''' <summary>
''' Holds one row of agency settings for a social year. Both constructors start every text field as
''' an empty string, every integer counter or id as -1 (AccessiNoConnesso as 0) and every rate or
''' limit as 0.0. Each remaining method creates a Query.CMS.APP.AgenziaLicenzataria and hands its
''' work to that object.
''' </summary>
Public Class AgenziaLicenzataria
    Public AnnoSociale As String
    Public RagSoc As String
    Public RagSoc1 As String
    Public Indirizzo As String

    Public Cap As String
    Public Citta As String
    Public Provincia As String
    Public Part_iva As String
    Public CodFiscale As String
    Public TelUff1 As String
    Public TelUff2 As String
    Public TelFax As String
    Public Email As String
    Public Sito As String
    ''' <summary>
    ''' Both constructors set this to -1. The loading constructor replaces it with the NumUtente
    ''' column of the row it finds.
    ''' </summary>
    Public NumUtente As Integer
    Public Pacchetto As String
    ''' <summary>
    ''' ContImport, ContImportTrend and GestioneAgenti keep their -1 default when the loaded row
    ''' holds DBNull in that column.
    ''' </summary>
    Public ContImport As Integer
    Public ContImportTrend As Integer
    Public Idagenzia As Integer
    Public GestioneAgenti As Integer
    Public CodiceKey As String
    ''' <summary>
    ''' Stays 0 when the column is DBNull.
    ''' </summary>
    Public AccessiNoConnesso As Integer
    ''' <summary>
    ''' These five values start at 0.0 and keep 0.0 for any column that is DBNull.
    ''' ModificaValorienasarco changes them together for one year.
    ''' </summary>
    Public AliquotaEna As Double
    Public MinimaleMono As Double
    Public MinimalePluri As Double
    Public MassimaleMono As Double
    Public MassimalePluri As Double

    Public EmailPec As String
    Public CodiceSdi As String

    Public CodiceComunicato As String


    ''' <summary>
    ''' Ends as "CON_LOGIN" after the parameterless constructor. It stays "" after the loading
    ''' constructor finds no row. When a row is found, it holds the column value or falls back to
    ''' "CON_LOGIN".
    ''' </summary>
    Public TipoAccesso As String




    ''' <summary>
    ''' The second block of assignments sets the same defaults again. The net result is therefore
    ''' the defaults above, except that TipoAccesso ends as "CON_LOGIN" instead of "".
    ''' </summary>
    Sub New()
        AnnoSociale = ""
        RagSoc = ""
        RagSoc1 = ""
        Indirizzo = ""
        Cap = ""
        Citta = ""
        Provincia = ""
        Part_iva = ""
        CodFiscale = ""
        TelUff1 = ""
        TelUff2 = ""
        TelFax = ""
        Email = ""
        Sito = ""
        NumUtente = -1
        Pacchetto = ""
        ContImport = -1
        ContImportTrend = -1
        Idagenzia = -1
        GestioneAgenti = -1
        CodiceKey = ""

        AccessiNoConnesso = 0
        AliquotaEna = 0.0
        MinimaleMono = 0.0
        MinimalePluri = 0.0
        MassimaleMono = 0.0
        MassimalePluri = 0.0
        EmailPec = ""
        CodiceSdi = ""
        CodiceComunicato = ""
        TipoAccesso = ""

        AnnoSociale = ""
        RagSoc = ""
        RagSoc1 = ""
        Indirizzo = ""
        Cap = ""
        Citta = ""
        Provincia = ""
        Part_iva = ""
        CodFiscale = ""
        TelUff1 = ""
        TelUff2 = ""
        TelFax = ""
        Email = ""
        Sito = ""
        NumUtente = -1
        Pacchetto = ""
        ContImport = -1
        ContImportTrend = -1
        Idagenzia = -1
        GestioneAgenti = -1
        CodiceKey = ""

        AccessiNoConnesso = 0
        AliquotaEna = 0.0
        MinimaleMono = 0.0
        MinimalePluri = 0.0
        MassimaleMono = 0.0
        MassimalePluri = 0.0
        EmailPec = ""
        CodiceSdi = ""
        CodiceComunicato = ""
        TipoAccesso = "CON_LOGIN"

    End Sub
    ''' <summary>
    ''' Sets the defaults, then queries the settings for iAnno. If the query gives no table or an
    ''' empty one, AnnoSociale becomes "XXXX" and every other field keeps its default, so callers
    ''' can test AnnoSociale to tell whether a year was found.
    ''' </summary>
    Sub New(ByVal iAnno As String)
        AnnoSociale = ""
        RagSoc = ""
        RagSoc1 = ""
        Indirizzo = ""
        Cap = ""
        Citta = ""
        Provincia = ""
        Part_iva = ""
        CodFiscale = ""
        TelUff1 = ""
        TelUff2 = ""
        TelFax = ""
        Email = ""
        Sito = ""
        NumUtente = -1
        Pacchetto = ""
        ContImport = -1
        ContImportTrend = -1
        Idagenzia = -1
        GestioneAgenti = -1
        CodiceKey = ""

        AccessiNoConnesso = 0
        AliquotaEna = 0.0
        MinimaleMono = 0.0
        MinimalePluri = 0.0
        MassimaleMono = 0.0
        MassimalePluri = 0.0
        EmailPec = ""
        CodiceSdi = ""
        CodiceComunicato = ""
        TipoAccesso = ""
        AnnoSociale = iAnno
        Dim Ks As New Query.CMS.APP.AgenziaLicenzataria
        Dim Kt As DataTable = Ks.GetRecord(iAnno)
        If Kt Is Nothing OrElse Kt.Rows.Count = 0 Then
            AnnoSociale = "XXXX"
        Else
            AnnoSociale = iAnno
            RagSoc = Kt.Rows(0)("RagSoc")
            RagSoc1 = Kt.Rows(0)("RagSoc1").ToString
            Indirizzo = Kt.Rows(0)("Indirizzo").ToString

            Cap = Kt.Rows(0)("Cap").ToString
            Citta = Kt.Rows(0)("Citta").ToString
            Provincia = Kt.Rows(0)("Provincia").ToString
            Part_iva = Kt.Rows(0)("Part_iva").ToString
            CodFiscale = Kt.Rows(0)("CodFiscale").ToString
            TelUff1 = Kt.Rows(0)("TelUff1").ToString
            TelUff2 = Kt.Rows(0)("TelUff2").ToString
            TelFax = Kt.Rows(0)("TelFax").ToString
            Email = Kt.Rows(0)("Email").ToString
            Sito = Kt.Rows(0)("Sito").ToString
            ' The column goes through ToString before CInt, so a stored value such as "12" ends as
            ' the integer 12.
            NumUtente = CInt(Kt.Rows(0)("NumUtente").ToString)
            Pacchetto = Kt.Rows(0)("Pacchetto").ToString
            If Not Kt.Rows(0)("ContImport") Is DBNull.Value Then ContImport = CInt(Kt.Rows(0)("ContImport").ToString)
            If Not Kt.Rows(0)("ContImportTrend") Is DBNull.Value Then ContImportTrend = Kt.Rows(0)("ContImportTrend")
            Idagenzia = CInt(Kt.Rows(0)("Idagenzia"))
            If Not Kt.Rows(0)("GestioneAgenti") Is DBNull.Value Then GestioneAgenti = Kt.Rows(0)("GestioneAgenti")
            ' Reading a column that the returned table does not contain throws. The empty Catch
            ' leaves CodiceKey at "" in that case.
            Try
                CodiceKey = Kt.Rows(0)("CodiceKey").ToString
            Catch ex As Exception

            End Try
            If Not Kt.Rows(0)("AccessiNoConnesso") Is DBNull.Value Then AccessiNoConnesso = CInt(Kt.Rows(0)("AccessiNoConnesso"))

            If Not Kt.Rows(0)("AliquotaEna") Is DBNull.Value Then AliquotaEna = CDbl(Kt.Rows(0)("AliquotaEna"))
            If Not Kt.Rows(0)("MinimaleMono") Is DBNull.Value Then MinimaleMono = CDbl(Kt.Rows(0)("MinimaleMono"))
            If Not Kt.Rows(0)("MinimalePluri") Is DBNull.Value Then MinimalePluri = CDbl(Kt.Rows(0)("MinimalePluri"))
            If Not Kt.Rows(0)("MassimaleMono") Is DBNull.Value Then MassimaleMono = CDbl(Kt.Rows(0)("MassimaleMono"))
            If Not Kt.Rows(0)("MassimalePluri") Is DBNull.Value Then MassimalePluri = CDbl(Kt.Rows(0)("MassimalePluri"))
            ' A null value and an unreadable column both give "CON_LOGIN", so a found row never
            ' leaves TipoAccesso empty.
            Try
                If Not Kt.Rows(0)("TipoAccesso") Is DBNull.Value Then
                    TipoAccesso = CStr(Kt.Rows(0)("TipoAccesso"))
                Else
                    TipoAccesso = "CON_LOGIN"
                End If

            Catch ex As Exception
                TipoAccesso = "CON_LOGIN"
            End Try
            ' DBNull.ToString returns "", so null values in these three columns end as empty
            ' strings.
            EmailPec = Kt.Rows(0)("EmailPec").ToString
            CodiceSdi = Kt.Rows(0)("CodiceSdi").ToString
            CodiceComunicato = Kt.Rows(0)("CodiceComunicato").ToString
        End If
    End Sub
    ''' <summary>
    ''' Filters only on iClasse.AnnoSociale and returns the query layer's table unchanged, which may
    ''' be Nothing.
    ''' </summary>
    Public Function _GetRecord(ByVal iClasse As AgenziaLicenzataria, ByVal iFlagLike As Boolean, ByRef iErr As String) As DataTable
        Dim Ks As New Query.CMS.APP.AgenziaLicenzataria
        Dim Kt As DataTable = Ks.GetRecord(iClasse.AnnoSociale)
        Return Kt
    End Function 'ritornano un data table con il risultato della query eseguita
    ''' <summary>
    ''' Calls the query's GetRecord with no year argument and returns its table as is.
    ''' </summary>
    Public Function _GetAll_Record(ByRef iErr As String) As DataTable
        Dim Ks As New Query.CMS.APP.AgenziaLicenzataria
        Dim Kt As DataTable = Ks.GetRecord()
        Return Kt
    End Function 'ritornano un data table con il risultato della query eseguita
    ''' <summary>
    ''' Returns the query layer's list of years unchanged.
    ''' </summary>
    Public Function _GetlistAnnoSociale() As DataTable
        Dim Ks As New Query.CMS.APP.AgenziaLicenzataria
        Dim Kt As DataTable = Ks.GetListAnni
        Return Kt
    End Function
    ''' <summary>
    ''' iErrore is cleared first, so a message the caller passed in survives only if the query layer
    ''' writes one. The Boolean result comes straight from _InsertNewRow.
    ''' </summary>
    Public Function _inserisciriga(ByVal iapp As AgenziaLicenzataria, ByRef iErrore As String) As Boolean
        iErrore = ""
        Dim Ks As New Query.CMS.APP.AgenziaLicenzataria
        _inserisciriga = Ks._InsertNewRow(iapp, iErrore)
    End Function
    ''' <summary>
    ''' The parameters have the same names as this object's fields and hide them here. The values
    ''' written are therefore the arguments, not the instance's own fields. The year is an Integer,
    ''' while AnnoSociale holds it as a String.
    ''' </summary>
    Public Function ModificaValorienasarco(ByVal AliquotaEna As Double, ByVal MinimaleMono As Double, ByVal MinimalePluri As Double, ByVal MassimaleMono As Double, ByVal MassimalePluri As Double, ByVal iAnno As Integer, ByRef iErrore As String) As Boolean
        Dim Ks As New Query.CMS.APP.AgenziaLicenzataria
        ModificaValorienasarco = Ks._ModificaValoriEnasarcoAnno(AliquotaEna, MinimaleMono, MinimalePluri, MassimaleMono, MassimalePluri, iAnno, iErrore)
    End Function
    ''' <summary>
    ''' Passes the new access type and year to the query layer and returns its success flag.
    ''' </summary>
    Public Function _ModificaTipoAccesso(ByVal iTipoAccesso As String, ByVal iAnno As Integer, ByRef iErrore As String) As Boolean
        Dim Ks As New Query.CMS.APP.AgenziaLicenzataria
        _ModificaTipoAccesso = Ks._ModificaTipoAccesso(iTipoAccesso, iAnno, iErrore)
    End Function
    ''' <summary>
    ''' Passes the new key and year to the query layer and returns its success flag.
    ''' </summary>
    Public Function _ModificaCodiceKey(ByVal iCodiceKey As String, ByVal iAnno As Integer, ByRef iErrore As String) As Boolean
        Dim Ks As New Query.CMS.APP.AgenziaLicenzataria
        _ModificaCodiceKey = Ks._ModificaCodiceKey(iCodiceKey, iAnno, iErrore)
    End Function
    ''' <summary>
    ''' Passes the new code and year to the query layer and returns its success flag.
    ''' </summary>
    Public Function _ModificaCodiceComunicato(ByVal iCodicecomunicato As String, ByVal iAnno As Integer, ByRef iErrore As String) As Boolean
        Dim Ks As New Query.CMS.APP.AgenziaLicenzataria
        _ModificaCodiceComunicato = Ks._ModificaCodiceComunicato(iCodicecomunicato, iAnno, iErrore)
    End Function
    ''' <summary>
    ''' Passes the count and year to the query layer, whose _ModificaAccessoNoInternet stores it.
    ''' Returns that call's success flag.
    ''' </summary>
    Public Function _ModificaAccessonointernet(ByVal inumeroAccesso As Integer, ByVal iAnno As Integer, ByRef iErrore As String) As Boolean
        Dim Ks As New Query.CMS.APP.AgenziaLicenzataria
        _ModificaAccessonointernet = Ks._ModificaAccessoNoInternet(inumeroAccesso, iAnno, iErrore)
    End Function
    ''' <summary>
    ''' Removes the settings row for the given year through the query layer and returns its success
    ''' flag.
    ''' </summary>
    Public Function _CancellaRigaPerAnno(ByVal ianno As Integer, ByRef iErrore As String) As Boolean
        Dim Ks As New Query.CMS.APP.AgenziaLicenzataria
        _CancellaRigaPerAnno = Ks._cancellaRigaPerAnno(ianno, iErrore)
    End Function
End Class
End Namespace
