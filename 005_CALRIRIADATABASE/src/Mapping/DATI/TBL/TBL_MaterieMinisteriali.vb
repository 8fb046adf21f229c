' Describes the ministerial-subjects table and offers read, schema, bulk-insert and delete-all
' operations. The read and the delete each go through a new MaterieMinisteriali query object. The
' insert calls Dbbind directly, with the target table name fixed in code.
Imports CALRIRIA.DATABASE.Query.Application

Namespace Mapping.DATI.TBL
	
Public Class TBL_MaterieMinisteriali
    ''' <summary>
    ''' Assigning Nothing to a Date gives its minimum value, not a null.
    ''' </summary>
    Public DATA As Date = Nothing
    Public COD As String = ""
    Public DESCRI As String = ""
    Public CONTROLLO As String = ""
    Public SORT As Integer = -1

    Public Sub New()

    End Sub

    Public Sub New(iCodice As String, ByRef iErrore As String)

    End Sub

    Public Function _GetRecord(iClasse As TBL_MaterieMinisteriali, iOrderBy As String, ByRef iErr As String) As DataTable
        Dim objdati As New CALRIRIA.DATABASE.Query.DATI.TBL.MaterieMinisteriali
        Return objdati.GetRecord(iClasse, iOrderBy, iErr)
    End Function

    ''' <summary>
    ''' Replaces whatever table DtSchema referred to with a new, empty one. iErrore is never
    ''' written, so a failure shows only as a False return.
    ''' </summary>
    Public Function _GetSchema(ByRef DtSchema As DataTable, ByRef iErrore As String) As Boolean
        Try
            DtSchema = New DataTable("TBL_MaterieMinisteriali")
            DtSchema.Columns.Add("DATA", Type.GetType("System.DateTime"))
            DtSchema.Columns.Add("COD", Type.GetType("System.String"))
            DtSchema.Columns.Add("DESCRI", Type.GetType("System.String"))
            DtSchema.Columns.Add("CONTROLLO", Type.GetType("System.String"))
            DtSchema.Columns.Add("Sort", Type.GetType("System.Int32"))
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
        Return Dbbind.InsertMassivo(iDT, "Tbl_MaterieMinisteriali", Err)
    End Function

    Public Function _DeleteAll(ByRef iErr As String) As Boolean
        Dim objdati As New CALRIRIA.DATABASE.Query.DATI.TBL.MaterieMinisteriali
        Return objdati._DeleteAll(iErr)
    End Function
End Class
	
End Namespace
