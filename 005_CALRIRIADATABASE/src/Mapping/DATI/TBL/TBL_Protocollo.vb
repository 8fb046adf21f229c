' Holds one protocol row and wraps the Protocollo query class. It covers filtered reads, the list
' of protocol dates, school codes for a given date, the printed-flag update, a delete and bulk
' insert through Dbbind. Each wrapper creates its own query object, so nothing carries over
' between calls. Results come back as return values and errors through the ByRef string.
Imports CALRIRIA.DATABASE.Query.Application

Namespace Mapping.DATI.TBL
	
Public Class TBL_Protocollo
    Public NumProtocollo As Integer = -1
    ''' <summary>
    ''' Dates are held as text in these fields, yet _GetSchema types DataEsportazione as DateTime. A
    ''' table built from that schema therefore needs a parseable value in that column.
    ''' </summary>
    Public DataProtocollo As String = ""
    Public CodScuola As String = ""
    Public Esportato As Boolean = False
    Public DataEsportazione As String = ""
    Public Stampato As Boolean = False
    Public Function _GetRecord(iClasse As TBL_Protocollo, iFlagLike As Boolean, iOrderBy As String, ByRef iErr As String) As DataTable
        Dim objdati As New CALRIRIA.DATABASE.Query.DATI.TBL.Protocollo
        Return objdati.GetRecord(iClasse, iFlagLike, iOrderBy, iErr)
    End Function

    Public Function _GetListDateProtocolli(iClasse As TBL_Protocollo, iFlagLike As Boolean, iOrderBy As String, ByRef iErr As String) As DataTable
        Dim objdati As New CALRIRIA.DATABASE.Query.DATI.TBL.Protocollo
        Return objdati.GetListDateProtocolli(iClasse, iFlagLike, iOrderBy, iErr)
    End Function

    ''' <summary>
    ''' Filters only by the protocol date text, with no iClasse filter object.
    ''' </summary>
    Public Function _GetListCodScuolaProtocolli(iDataProtocollo As String, iOrderBy As String, ByRef iErr As String) As DataTable
        Dim objdati As New CALRIRIA.DATABASE.Query.DATI.TBL.Protocollo
        Return objdati.GetListCodScuola(iDataProtocollo, iOrderBy, iErr)
    End Function

    ''' <summary>
    ''' The error text is never set; a failure shows only as False.
    ''' </summary>
    Public Function _GetSchema(ByRef DtSchema As DataTable, ByRef iErrore As String) As Boolean
        Try
            DtSchema = New DataTable("Protocollo")
            DtSchema.Columns.Add("NumProtocollo", Type.GetType("System.Int32"))
            DtSchema.Columns.Add("DataProtocollo", Type.GetType("System.String"))
            DtSchema.Columns.Add("CodScuola", Type.GetType("System.String"))
            DtSchema.Columns.Add("Esportato", Type.GetType("System.Boolean"))
            DtSchema.Columns.Add("DataEsportazione", Type.GetType("System.DateTime"))
            DtSchema.Columns.Add("Stampato", Type.GetType("System.Boolean"))
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Identifies the row to update only by its protocol number.
    ''' </summary>
    Public Function _UpdateFlagStampato(iNumProt As Integer, ByRef Err As String) As Boolean
        Dim objdati As New CALRIRIA.DATABASE.Query.DATI.TBL.Protocollo
        Return objdati.UpdateStampato(iNumProt, Err)
    End Function

    Public Function _Delete4Giugno(ByRef Err As String) As Boolean
        Dim objdati As New CALRIRIA.DATABASE.Query.DATI.TBL.Protocollo
        Return objdati.Delete4Giugno(Err)
    End Function

    Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
        Return Dbbind.InsertMassivo(iDT, "Protocollo", Err)
    End Function
End Class
	
End Namespace
