' Holds a payment-type row of code and description and exposes the TIPO_PAGAMENTO query's
' operations. These are a filtered read, the last record, a row count, a single insert, a delete
' with no filter, and a bulk insert into DIZ_TIPOPAGAMENTO of a DataTable laid out by _GetSchema.
Imports System.Data.SqlClient

Namespace Mapping.DATI.DIZ
Public Class DIZ_TIPOPAGAMENTO
    Public Codice As String = ""
    Public Descrizione As String = ""

    Public Sub New()
        Codice = ""
        Descrizione = ""
    End Sub

    Public Function _GetRecord(iClasse As DIZ_TIPOPAGAMENTO, iFlagLike As Boolean, ByRef iErr As String) As DataTable
        Dim q As New Query.DATI.DIZ.TIPO_PAGAMENTO
        Return q._GetRecord(iClasse, iFlagLike, iErr)

    End Function

    ''' <summary>
    ''' Returns the query's integer directly, and there is no error parameter.
    ''' </summary>
    Public Function _GetLastRecord() As Integer
        Dim q As New Query.DATI.DIZ.TIPO_PAGAMENTO
        Return q._GetLastRecord
    End Function
    Public Function _GetRecordCount() As Integer
        Dim q As New Query.DATI.DIZ.TIPO_PAGAMENTO
        Return q._GetRecordCount
    End Function
    ''' <summary>
    ''' Unlike the grid-template schemas, this one reports the exception message through Err when
    ''' building fails.
    ''' </summary>
    Public Function _GetSchema(ByRef dtSchema As DataTable, ByRef Err As String) As Boolean
        Dim result As Boolean = True

        Try
            dtSchema = New DataTable("DIZ_TIPOPAGAMENTO")

            dtSchema.Columns.Add("codice", Type.GetType("System.String"))
            dtSchema.Columns.Add("Descrizione", Type.GetType("System.String"))

        Catch ex As Exception
            Err = ex.Message
            result = False
        End Try

        Return result
    End Function
    Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
        Return Query.Application.Dbbind.InsertMassivo(iDT, "DIZ_TIPOPAGAMENTO", Err)
    End Function
    Public Function _Inserisci(iClasse As DIZ_TIPOPAGAMENTO, ByRef iErrore As String) As Boolean
        Dim q As New Query.DATI.DIZ.TIPO_PAGAMENTO
        Return q.Inserisci(iClasse, iErrore)
    End Function
    ''' <summary>
    ''' iErrore is typed Object here, unlike the String error parameters elsewhere, and goes
    ''' straight to the query.
    ''' </summary>
    Public Function _CancellaTutto(ByRef iErrore As Object) As Boolean
        Dim q As New Query.DATI.DIZ.TIPO_PAGAMENTO
        Return q.CancellaTutto(iErrore)
    End Function

End Class
End Namespace
