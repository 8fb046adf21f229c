' Exposes publisher adoption statistics, book lists and member figures as thin wrappers. Each
' creates a new GALTADEX_OVH query object per call and returns its DataTable, String or Integer.
' Filters reach the query as prebuilt strings or arrays of province ids. The SubQuery methods
' return a String instead of data. Libri.GetLibriAgenziaStatisticheMandati is the only method that
' works on its result, adding a PercNaz column. Errors travel back through the ByRef iErr
' argument.
Imports CALRIRIA.DATABASE.Query.Application
Imports System.Windows.Forms
Imports CALRIRIA.DATABASE.Query.GALTADEX_OVH
Imports CALRIRIA.STRUTTURE

Namespace Mapping.OVH.ServiziEditoriali
    ''' <summary>
    ''' Publisher adoption statistics. Every method passes through to the GALTADEX_OVH query class, and
    ''' the filters arrive as prebuilt text.
    ''' </summary>
    Public Class Adozioni
        ''' <summary>
        ''' Passes the agency id, the province and publisher filter strings, the year id and the
        ''' test flag through in the same order; how the WHERE text is used is up to the query.
        ''' </summary>
        Public Function _getDettaglioStatisticheAdozionali(ByVal iidAgenzia As Integer, ByVal iWhereIdProvincia As String, ByVal iWhereCodEd As String, ByVal iIdAnnoSociale As Integer, ByVal iFlagtest As Boolean, ByRef iErr As String) As DataTable

            Dim data As DataTable
            Dim query As New Query.GALTADEX_OVH.Adozioni

            data = query.GetDettaglioStatisticheAdozionali(iidAgenzia, iWhereIdProvincia, iWhereCodEd, iIdAnnoSociale, iFlagtest, iErr)

            Return data
        End Function

        Public Function _getStatisticheAdozionali_NEW(ByVal iFiltroAggiuntivo As String, ByVal idProvinceSel() As Integer, ByVal iWhereCodEd As String, ByVal iIdAnnoSociale As Integer, ByVal iDataProtocollo As String, ByVal iWhereCodiceXZonario As String, ByVal iFlagtest As Boolean, ByVal iFiltroTipoScuola As String, ByVal iFiltroAgenzia As String, ByRef iErr As String) As DataTable

            Dim data As DataTable

            ' Cleared before the call, unlike the other methods in this class, which hand on
            ' whatever text the caller's iErr already holds.
            iErr = ""

            Dim query As New Query.GALTADEX_OVH.Adozioni

            data = query.GetStatisticheAdozionali_NEW(iFiltroAggiuntivo, idProvinceSel, iWhereCodEd, iIdAnnoSociale, iDataProtocollo, iWhereCodiceXZonario, iFlagtest, iFiltroTipoScuola, iFiltroAgenzia, iErr)

            Return data
        End Function

        Public Function _getStatisticheAdozionali(ByVal iFiltroAggiuntivo As String, ByVal idProvinceSel() As Integer, ByVal iWhereCodEd As String, ByVal iIdAnnoSociale As Integer, ByVal iDataProtocollo As String, ByVal iWhereCodiceXZonario As String, ByVal iFlagtest As Boolean, ByVal iFiltroTipoScuola As String, ByRef iErr As String) As DataTable

            Dim data As DataTable
            Dim query As New Query.GALTADEX_OVH.Adozioni


            data = query.GetStatisticheAdozionali(iFiltroAggiuntivo, idProvinceSel, iWhereCodEd, iIdAnnoSociale, iDataProtocollo, iWhereCodiceXZonario, iFlagtest, iFiltroTipoScuola, iErr)

            Return data
        End Function

        ''' <summary>
        ''' Takes the same arguments as _getStatisticheAdozionali but returns the String the query
        ''' builds rather than a DataTable.
        ''' </summary>
        Public Function _getStatisticheAdozionaliSubQuery(ByVal iFiltroAggiuntivo As String, ByVal idProvinceSel() As Integer, ByVal iWhereCodEd As String, ByVal iIdAnnoSociale As Integer, ByVal iDataProtocollo As String, ByVal iWhereCodiceXZonario As String, ByVal iFlagtest As Boolean, ByVal iFiltroTipoScuola As String, ByRef iErr As String) As String

            Dim query As New Query.GALTADEX_OVH.Adozioni


            Return query.GetStatisticheAdozionaliSubQuery(iFiltroAggiuntivo, idProvinceSel, iWhereCodEd, iIdAnnoSociale, iDataProtocollo, iWhereCodiceXZonario, iFlagtest, iFiltroTipoScuola, iErr)

        End Function
        Public Function _GetAdozioni_NEW(ByVal iidAgenzia As Integer, ByVal idProvinceSel() As Integer, ByVal iWhereCodEd As String, ByVal iIdAnnoSociale As Integer, ByVal iWhereCodiceXZonario As String, ByVal iFlagtest As Boolean, ByVal iFiltroTipoScuola As String, ByVal iFiltroAgenzia As String, ByRef iErr As String) As DataTable

            Dim data As DataTable
            Dim query As New Query.GALTADEX_OVH.Adozioni


            ' Calls the same query method as _getStatisticheAdozionali_NEW, with iidAgenzia first
            ' and an empty string where that method passes iDataProtocollo; unlike it, iErr is not
            ' cleared first.
            data = query.GetStatisticheAdozionali_NEW(iidAgenzia, idProvinceSel, iWhereCodEd, iIdAnnoSociale, "", iWhereCodiceXZonario, iFlagtest, iFiltroTipoScuola, iFiltroAgenzia, iErr)

            Return data
        End Function
        Public Function _GetAdozioni(ByVal iidAgenzia As Integer, ByVal idProvinceSel() As Integer, ByVal iWhereCodEd As String, ByVal iIdAnnoSociale As Integer, ByVal iWhereCodiceXZonario As String, ByVal iFlagtest As Boolean, ByVal iFiltroTipoScuola As String, ByRef iErr As String) As DataTable

            Dim data As DataTable
            Dim query As New Query.GALTADEX_OVH.Adozioni


            ' Same pattern for GetStatisticheAdozionali: the agency id goes first and an empty
            ' string sits in the protocol-date position.
            data = query.GetStatisticheAdozionali(iidAgenzia, idProvinceSel, iWhereCodEd, iIdAnnoSociale, "", iWhereCodiceXZonario, iFlagtest, iFiltroTipoScuola, iErr)

            Return data
        End Function
    End Class

    ''' <summary>
    ''' Book queries filtered by province and publisher strings; only
    ''' GetLibriAgenziaStatisticheMandati changes the result it receives.
    ''' </summary>
    Public Class Libri

        Public Function GetLibriAgenziaProvinciaConAdozioni(ByVal iidProvinciaIn As String, ByVal iCodEDin As String, ByVal iOrderBy As String, ByVal iidAnnoSociale As Integer, ByRef iErr As String) As DataTable
            Dim data As DataTable
            Dim query As New Query.GALTADEX_OVH.Libri

            'Execute procedure
            data = query.GetLibriAgenziaProvinciaConAdozioni_FilterdByProvincia(iidProvinciaIn, iCodEDin, iOrderBy, iidAnnoSociale, iErr)

            Return data

        End Function

        ''' <summary>
        ''' Returns the String built by the query's _SubQuery method, the same type that
        ''' GetLibriAgenziaStatisticheMandati takes in its SubQuery parameters.
        ''' </summary>
        Public Function GetLibriAgenziaProvinciaConAdozioniSubQuery(ByVal iidProvinciaIn As String, ByVal iCodEDin As String, ByVal iOrderBy As String, ByVal iidAnnoSociale As Integer, ByRef iErr As String) As String

            Dim query As New Query.GALTADEX_OVH.Libri

            'Execute procedure
            Return query.GetLibriAgenziaProvinciaConAdozioni_FilterdByProvincia_SubQuery(iidProvinciaIn, iCodEDin, iOrderBy, iidAnnoSociale, iErr)


        End Function


        Public Function GetLibriAgenziaStatisticheMandati(ByVal SubQueryLibri As String, ByVal SubQueryNazionale As String, ByVal SubQueryMandato As String, ByVal iidAnnoSociale As Integer, ByRef iErr As String) As DataTable
            Dim data As DataTable

            ' Cleared first, so any text left in iErr after the call comes from this query.
            iErr = ""

            Dim query As New Query.GALTADEX_OVH.Libri

            'Execute procedure
            data = query.GetLibriAgenziaStatisticheMAndati(SubQueryLibri, SubQueryNazionale, SubQueryMandato, iidAnnoSociale, iErr)

            ' Added after the query returns, so the column exists only on this result. It is
            ' Int32, so the Double percentage assigned below is converted when stored.
            data.Columns.Add("PercNaz", System.Type.GetType("System.Int32"))

            Dim MandatiTotali As Object
            Dim NazionaleTotali As Object
            ' Compute sums each column over all rows because the filter is empty; with no rows the
            ' sums come back as DBNull.
            MandatiTotali = data.Compute("Sum (Mandati)", "")
            NazionaleTotali = data.Compute("Sum (Nazionale)", "")

            Dim percNazItaliana As Double = 0

            ' The Try covers the comparison and division on the late-bound Object sums; if the
            ' comparison fails, for example on a DBNull sum, percNazItaliana stays 0.
            Try

                If MandatiTotali > 0 Then

                    ' Example: Mandati summing to 30 and Nazionale to 200 gives 30 * 100 / 200 =
                    ' 15.
                    percNazItaliana = (MandatiTotali * 100) / NazionaleTotali
                End If

            Catch ex As Exception
            End Try


            ' Writes the one overall percentage into every row, so PercNaz is the same on all rows
            ' rather than a per-row share.
            Array.ForEach(Of DataRow)(data.AsEnumerable.ToArray, Sub(row) row("PercNaz") = percNazItaliana)

            Return data
        End Function

    End Class

    Public Class SocioAgenzia

        ''' <summary>
        ''' Returns the Integer from GetNumSoci unchanged; _getSociByAgenzia below takes the same
        ''' arguments and returns the table from GetSoci.
        ''' </summary>
        Public Function _getNumSociByAgenzia(ByVal iidAgenzia As Integer, ByVal iIdAnnoSociale As Integer, ByVal iFlagtest As Boolean, ByRef iErr As String) As Integer
            Dim query As New Query.GALTADEX_OVH.SocioAgenzia

            Return query.GetNumSoci(iidAgenzia, iIdAnnoSociale, iFlagtest, iErr)
        End Function

        Public Function _getSociByAgenzia(ByVal iidAgenzia As Integer, ByVal iIdAnnoSociale As Integer, ByVal iFlagtest As Boolean, ByRef iErr As String) As DataTable
            Dim query As New Query.GALTADEX_OVH.SocioAgenzia

            Return query.GetSoci(iidAgenzia, iIdAnnoSociale, iFlagtest, iErr)
        End Function
    End Class

    Public Class SocioAlnerel
        ''' <summary>
        ''' The code, year id and test flag go to GetContatoreExport, whose Integer is returned as
        ''' is.
        ''' </summary>
        Public Function _getNumeroTessera(ByVal iCodiceFiscale As String, ByVal iIdAnnoSociale As Integer, ByVal iFlagtest As Boolean, ByRef iErr As String) As Integer
            Dim query As New Query.GALTADEX_OVH.SocioAlnerel

            Return query.GetContatoreExport(iCodiceFiscale, iIdAnnoSociale, iFlagtest, iErr)
        End Function
    End Class


End Namespace
