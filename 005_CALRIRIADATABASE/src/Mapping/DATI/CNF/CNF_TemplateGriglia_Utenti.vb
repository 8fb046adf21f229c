' Holds a per-user grid template: the template id, the user id, the same flow and parameter fields
' as CNF_TemplateGriglia, a font size and a version. The id constructor loads one row through the
' TemplateGriglia_Utenti query. _GetSchema builds an empty DataTable with matching columns to fill
' and pass to _InsertMassivo, which bulk-writes into CNF_TemplateGriglia_Utenti. Rows can be
' deleted either by their own id or by the pair of template id and user id.
Imports System.Data.SqlClient

Namespace Mapping.DATI.CNF
Public Class CNF_TemplateGriglia_Utenti
    ''' <summary>TemplateGriglia_Utenti</summary>
    Public Id As Integer = -1
    ''' <summary>TemplateGriglia_Utenti</summary>
    Public id_TemplateGriglia As Integer = -1
    ''' <summary>TemplateGriglia_Utenti</summary>
    Public id_Utente As Integer = -1
    ''' <summary>TemplateGriglia_Utenti</summary>
    Public TipoFlusso As String = ""
    ''' <summary>TemplateGriglia_Utenti</summary>
    Public SubTipoFlusso As String = ""
    ''' <summary>TemplateGriglia_Utenti</summary>
    Public ParametriGriglia As String = ""
    ''' <summary>TemplateGriglia_Utenti</summary>
    Public ParametriTextGriglia As String = ""
    ''' <summary>TemplateGriglia_Utenti</summary>
    Public DimensioneFont As Single = 9.0F
    ''' <summary>TemplateGriglia_Utenti</summary>
    Public Versione As Integer

    Public Sub New()
        Id = -1
        id_TemplateGriglia = -1
        id_Utente = -1
        TipoFlusso = ""
        SubTipoFlusso = ""
        ParametriGriglia = ""
        ParametriTextGriglia = ""
        ' 9.0 is the font size used before anything is loaded. It matches the field initializer,
        ' so both constructors start from the same value.
        DimensioneFont = 9.0F
        Versione = -1
    End Sub

    Public Sub New(iid As Integer, ByRef iErrore As String)
        ' Id is set before the query because Me is the filter. With no row, Id is the requested
        ' value and the other integer ids keep their -1 initializers. Versione stays 0 because it
        ' has no initializer.
        Id = iid


        Dim q As New Query.DATI.CNF.TemplateGriglia_Utenti
        Dim dt As DataTable = q.GetRecord(Me, iErrore)

        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub

        Try
            ' A failed id conversion is ignored, and Id keeps the requested value.
            Id = dt.Rows(0).Item("id")
        Catch ex As Exception
        End Try
        ' The numeric columns are converted without a DBNull check, so a null id_Utente,
        ' id_TemplateGriglia, DimensioneFont or Versione throws out of the constructor. Only the
        ' text columns tolerate null, through ToString.
        id_Utente = CInt(dt.Rows(0).Item("id_Utente"))
        id_TemplateGriglia = CInt(dt.Rows(0).Item("id_TemplateGriglia").ToString)
        TipoFlusso = dt.Rows(0).Item("TipoFlusso").ToString
        SubTipoFlusso = dt.Rows(0).Item("SubTipoFlusso").ToString
        ParametriGriglia = dt.Rows(0).Item("ParametriGriglia").ToString
        ParametriTextGriglia = dt.Rows(0).Item("ParametriTextGriglia").ToString
        ' CSng converts whatever numeric type the column holds; for example, a stored 10 becomes
        ' 10.0F.
        DimensioneFont = CSng(dt.Rows(0).Item("DimensioneFont"))
        Versione = CInt(dt.Rows(0).Item("Versione").ToString)

    End Sub

    Public Function _GetRecord(iClasse As CNF_TemplateGriglia_Utenti, ByRef iErr As String) As DataTable
        Dim q As New Query.DATI.CNF.TemplateGriglia_Utenti
        Return q.GetRecord(iClasse, iErr)

    End Function

    ''' <summary>
    ''' The column order and types mirror the fields and the target table, with DimensioneFont as
    ''' Single to match the field. Returns False without setting iErrore if building fails.
    ''' </summary>
    Public Function _GetSchema(ByRef DtSchema As DataTable, ByRef iErrore As String) As Boolean

        Try
            DtSchema = New DataTable("CNF_TemplateGriglia_Utenti")

            DtSchema.Columns.Add("id", Type.GetType("System.Int32"))
            DtSchema.Columns.Add("id_TemplateGriglia", Type.GetType("System.Int32"))
            DtSchema.Columns.Add("id_Utente", Type.GetType("System.Int32"))
            DtSchema.Columns.Add("TipoFlusso", Type.GetType("System.String"))
            DtSchema.Columns.Add("SubTipoFlusso", Type.GetType("System.String"))
            DtSchema.Columns.Add("ParametriGriglia", Type.GetType("System.String"))
            DtSchema.Columns.Add("ParametriTextGriglia", Type.GetType("System.String"))
            DtSchema.Columns.Add("DimensioneFont", Type.GetType("System.Single"))
            DtSchema.Columns.Add("Versione", Type.GetType("System.Int32"))


        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Sends the table to Dbbind.InsertMassivo with the fixed target name. The table is meant to be
    ''' built from _GetSchema so the columns line up.
    ''' </summary>
    Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
        Return Query.Application.Dbbind.InsertMassivo(iDT, "CNF_TemplateGriglia_Utenti", Err)
    End Function

    Public Function _Modifica(iClasse As CNF_TemplateGriglia_Utenti, ByRef iErrore As String) As Boolean
        Dim q As New Query.DATI.CNF.TemplateGriglia_Utenti
        Return q._UpdateRow(iClasse, iErrore)
    End Function

    ''' <summary>
    ''' Deletes by this table's own row id.
    ''' </summary>
    Public Function _DeleteByid(iid As Integer, ByRef iErrore As String) As Boolean
        Dim q As New Query.DATI.CNF.TemplateGriglia_Utenti
        Return q._DeleteRowById(iid, iErrore)
    End Function

    ''' <summary>
    ''' Deletes by the combination of template id and user id, so a caller can remove a user's copy
    ''' of a template without knowing its own row id.
    ''' </summary>
    Public Function _DeleteRowByIdGriglia_E_Idutente(iidGriglia As Integer, iidutente As Integer, ByRef iErr As String) As Boolean
        Dim q As New Query.DATI.CNF.TemplateGriglia_Utenti
        Return q._DeleteRowByIdgriglia_E_Idutente(iidGriglia, iidutente, iErr)
    End Function

End Class
End Namespace
