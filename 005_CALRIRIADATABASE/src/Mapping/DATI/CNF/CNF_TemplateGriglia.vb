' Holds one grid-template row (flow type, subtype, two grid parameter strings and a version) and
' moves such rows between the database and DataTables. The id constructor and _GetRecord read
' through the TemplateGriglia query. _GetSchema builds an empty table whose columns match this
' row. That table can be filled and passed to _InsertMassivo for a bulk insert into
' CNF_TemplateGriglia. _Cancellatutte clears the table through the query, and _Modifica updates
' one row from an instance.
Imports System.Data.SqlClient

Namespace Mapping.DATI.CNF
Public Class CNF_TemplateGriglia
    ''' <summary>TemplateGriglia</summary>
    Public Id As Integer = -1
    ''' <summary>TemplateGriglia</summary>
    Public TipoFlusso As String = ""
    ''' <summary>TemplateGriglia</summary>
    Public SubTipoFlusso As String = ""
    ''' <summary>TemplateGriglia</summary>
    Public ParametriGriglia As String = ""
    ''' <summary>TemplateGriglia</summary>
    Public ParametriTextGriglia As String = ""
    ''' <summary>TemplateGriglia</summary>
    Public Versione As Integer

    Public Sub New()
        Id = -1
        TipoFlusso = ""
        SubTipoFlusso = ""
        ParametriGriglia = ""
        ParametriTextGriglia = ""
        ' Versione has no initializer, so it is 0 until this constructor sets -1. The id
        ' constructor leaves it at 0 when no row is found.
        Versione = -1
    End Sub

    Public Sub New(iid As Integer, ByRef iErrore As String)
        ' Id is set before the query because Me is the filter.
        Id = iid


        Dim q As New Query.DATI.CNF.TemplateGriglia
        Dim dt As DataTable = q.GetRecord(Me, iErrore)

        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub

        ' A failed id conversion is ignored, and Id keeps the requested value. The text columns
        ' below become empty strings on DBNull.
        Try
            Id = dt.Rows(0).Item("id")
        Catch ex As Exception
        End Try
        TipoFlusso = dt.Rows(0).Item("TipoFlusso").ToString
        SubTipoFlusso = dt.Rows(0).Item("SubTipoFlusso").ToString
        ParametriGriglia = dt.Rows(0).Item("ParametriGriglia").ToString
        ParametriTextGriglia = dt.Rows(0).Item("ParametriTextGriglia").ToString
        ' A DBNull version turns into an empty string, and CInt of an empty string throws, so a
        ' null version fails the constructor.
        Versione = CInt(dt.Rows(0).Item("Versione").ToString)

    End Sub

    Public Function _GetRecord(iClasse As CNF_TemplateGriglia, ByRef iErr As String) As DataTable
        Dim q As New Query.DATI.CNF.TemplateGriglia
        Return q.GetRecord(iClasse, iErr)

    End Function

    ''' <summary>
    ''' The column names and types here must match CNF_TemplateGriglia, because a table built from
    ''' this schema is what _InsertMassivo writes there. On failure the method returns False and
    ''' leaves iErrore untouched.
    ''' </summary>
    Public Function _GetSchema(ByRef DtSchema As DataTable, ByRef iErrore As String) As Boolean

        Try
            DtSchema = New DataTable("CNF_TemplateGriglia")

            DtSchema.Columns.Add("id", Type.GetType("System.Int32"))
            DtSchema.Columns.Add("TipoFlusso", Type.GetType("System.String"))
            DtSchema.Columns.Add("SubTipoFlusso", Type.GetType("System.String"))
            DtSchema.Columns.Add("ParametriGriglia", Type.GetType("System.String"))
            DtSchema.Columns.Add("ParametriTextGriglia", Type.GetType("System.String"))
            DtSchema.Columns.Add("Versione", Type.GetType("System.Int32"))


        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Removes rows through the query with no filter or instance passed in.
    ''' </summary>
    Public Function _Cancellatutte(ByRef iErrore As String) As Boolean
        Dim q As New Query.DATI.CNF.TemplateGriglia
        Return q._CancellaTutte(iErrore)
    End Function

    Public Function _Modifica(iClasse As CNF_TemplateGriglia, ByRef iErrore As String) As Boolean
        Dim q As New Query.DATI.CNF.TemplateGriglia
        Return q._UpdateRow(iClasse, iErrore)
    End Function

    ''' <summary>
    ''' Passes the table and the fixed target name to Dbbind.InsertMassivo. Building the table with
    ''' _GetSchema keeps its columns aligned with the target.
    ''' </summary>
    Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
        Return Query.Application.Dbbind.InsertMassivo(iDT, "CNF_TemplateGriglia", Err)
    End Function

End Class
End Namespace
