' Carries one license row as public fields and forwards a read, a code check and an insert to the
' LicenzeSblocchi query class. The constructor sets placeholders. The insert writes the fields of
' the object passed in, so a caller fills an instance and then hands it to _inserisci.
Imports CALRIRIA.DATABASE.Query.Application
Imports CALRIRIA.DATABASE.Query.GALTADEX_OVH


Namespace Mapping.OVH.ServiziEditoriali
Public Class LicenzeSblocchi

    ''' <summary>
    ''' These fields have no initializers; the constructor below is what gives them their
    ''' placeholder values.
    ''' </summary>
    Public IdAnagrafica As Integer
    Public Anno As Integer
    Public IdDistributore As Integer
    Public Pacchetto As String
    Public CodiceKey As String
    Public ConfigurazionePC1 As String
    Public ConfigurazionePC2 As String
    Public ConfigurazionePC3 As String
    Public CodiceComunicato As String
    Public DataLicenza As Date
    Public Importo As Double
    Public Notes As String
    Public NumFat As String
    Public DataFat As Date
    Public ImpFat As Double
    Public Rete As Boolean
    Public IdCorpo As Integer

    ''' <summary>
    ''' Placeholders are -1 for ids and year, empty strings for text, 0 for both amounts, False for
    ''' Rete, and Date.MinValue for both dates through Nothing.
    ''' </summary>
    Public Sub New()
        Me.IdAnagrafica = -1
        Me.Anno = -1
        Me.IdDistributore = -1
        Me.Pacchetto = ""
        Me.CodiceKey = ""
        Me.ConfigurazionePC1 = ""
        Me.ConfigurazionePC2 = ""
        Me.ConfigurazionePC3 = ""
        Me.CodiceComunicato = ""
        Me.DataLicenza = Nothing
        Me.Importo = 0
        Me.Notes = ""
        Me.NumFat = ""
        Me.DataFat = Nothing
        Me.ImpFat = 0
        Me.Rete = False
        Me.IdCorpo = -1

        Me.IdAnagrafica = -1
        Me.Anno = -1
        Me.IdDistributore = -1
        Me.Pacchetto = ""
        Me.CodiceKey = ""
        Me.ConfigurazionePC1 = ""
        Me.ConfigurazionePC2 = ""
        Me.ConfigurazionePC3 = ""
        Me.CodiceComunicato = ""
        Me.DataLicenza = Nothing
        Me.Importo = 0
        Me.Notes = ""
        Me.NumFat = ""
        Me.DataFat = Nothing
        Me.ImpFat = 0
        Me.Rete = False
        Me.IdCorpo = -1

    End Sub

    ''' <summary>
    ''' Takes two separate years: iAnnoSociale and iAnnoLicenza are passed to the query separately,
    ''' together with the registry id.
    ''' </summary>
    Public Function _GerRecord(ByVal iAnnoSociale As Integer, ByVal iAnnoLicenza As Integer, ByVal iIdAnagrafica As Integer, ByVal iFlagtest As Boolean, ByRef iErr As String) As DataTable
        Dim ClsQry As New Query.GALTADEX_OVH.LicenzeSblocchi
        Return ClsQry.GetRecord(iAnnoSociale, iAnnoLicenza, iIdAnagrafica, iFlagtest, iErr)
    End Function

    ''' <summary>
    ''' True or False comes straight from the query for the given code and year.
    ''' </summary>
    Public Function _CheckCodiceComunicato(ByVal iAnnoSociale As Integer, ByVal iCodiceComunicato As String, ByVal iFlagtest As Boolean, ByRef iErr As String) As Boolean
        Dim ClsQry As New Query.GALTADEX_OVH.LicenzeSblocchi
        Return ClsQry.CheckExistCodiceComunicato(iAnnoSociale, iCodiceComunicato, iFlagtest, iErr)

    End Function

    ''' <summary>
    ''' The row inserted is built from iclasse, not from this instance.
    ''' </summary>
    Public Function _inserisci(ByVal iclasse As LicenzeSblocchi, ByVal iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim ClsQuery As New Query.GALTADEX_OVH.LicenzeSblocchi
        Return ClsQuery._InsertNewRow(iclasse, iAnnoSociale, iFlagTest, iErrore)
    End Function


End Class
End Namespace
