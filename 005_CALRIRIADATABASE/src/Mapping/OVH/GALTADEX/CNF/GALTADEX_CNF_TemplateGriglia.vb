' Holds one grid template row and loads it from the database by id and year. The loading
' constructor fills Id first, hands the object itself to the query, then copies the first returned
' row into the fields. _GetRecord offers the same query for any instance. _GetSchema builds an
' empty table whose columns match the fields.
Imports CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.CNF
Imports CALRIRIA.DATABASE.Query.STANDARD
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.DATABASE.Mapping.STANDARD.SYS


Namespace Mapping.OVH.GALTADEX.CNF
Public Class GALTADEX_CNF_TemplateGriglia
    Public Id As Integer
    Public TipoFlusso As String
    Public SubTipoFlusso As String
    Public ParametriGriglia As String
    Public ParametriTextGriglia As String
    Public Versione As Integer

    ''' <summary>
    ''' -1 and empty strings mark a template that has not been loaded. The first five assignments
    ''' are made twice, with the same result as making them once.
    ''' </summary>
    Sub New()
        Id = -1
        TipoFlusso = ""
        SubTipoFlusso = ""
        ParametriGriglia = ""
        ParametriTextGriglia = ""
        Id = -1
        TipoFlusso = ""
        SubTipoFlusso = ""
        ParametriGriglia = ""
        ParametriTextGriglia = ""
        Versione = -1
    End Sub

    ''' <summary>
    ''' Versione is not set before the query, so when no row is found it stays at 0, the Integer
    ''' default, while Id keeps iid.
    ''' </summary>
    Sub New(ByVal iid As Integer, ByVal iAnno As Integer, iFlagtest As Boolean, ByRef iErrore As String)
        Id = -1
        TipoFlusso = ""
        SubTipoFlusso = ""
        ParametriGriglia = ""
        ParametriTextGriglia = ""
        Id = iid

        Dim Obj As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.CNF.GALTADEX_CNF_TEMPLATEGRIGLIA
        ' Me is passed with Id already set to iid, so the query receives the requested id.
        Dim Tbl As DataTable = Obj.GetRecord(Me, iAnno, iFlagtest, iErrore)

        If Tbl Is Nothing OrElse Tbl.Rows.Count = 0 Then
            Exit Sub
        End If

        ' If the id column cannot be converted, for example when it is null, the exception is
        ' swallowed and Id keeps iid.
        Try
            Id = Tbl.Rows(0)("id")
        Catch ex As Exception

        End Try

        TipoFlusso = Tbl.Rows(0)("TipoFlusso").ToString
        SubTipoFlusso = Tbl.Rows(0)("SubTipoFlusso").ToString
        ParametriGriglia = Tbl.Rows(0)("ParametriGriglia").ToString
        ParametriTextGriglia = Tbl.Rows(0)("ParametriTextGriglia").ToString
        ' Versione goes through its string form. A null column gives an empty string, which does
        ' not convert to Integer, and with no Try here the exception leaves the constructor.
        Versione = Tbl.Rows(0)("Versione").ToString

    End Sub

    ''' <summary>
    ''' Uses the iClasse argument, not Me, so it can be called on any instance.
    ''' </summary>
    Public Function _GetRecord(iClasse As GALTADEX_CNF_TemplateGriglia, iAnno As Integer, iFlagtest As Boolean, ByRef iErr As String) As DataTable
        Dim Obj As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.CNF.GALTADEX_CNF_TEMPLATEGRIGLIA
        Return Obj.GetRecord(iClasse, iAnno, iFlagtest, iErr)

    End Function

    ''' <summary>
    ''' Replaces DtSchema with an empty table of six columns named and typed like the fields. The
    ''' local Anno serves as the success flag, and iErrore is never written here.
    ''' </summary>
    Public Function _GetSchema(ByRef DtSchema As DataTable, ByRef iErrore As String) As Boolean
        Dim Anno As Boolean = False
        Try
            DtSchema = New DataTable("CNF_TemplateGriglia_Utenti")

            DtSchema.Columns.Add("id", Type.GetType("System.Int32"))
            DtSchema.Columns.Add("TipoFlusso", Type.GetType("System.String"))
            DtSchema.Columns.Add("SubTipoFlusso", Type.GetType("System.String"))
            DtSchema.Columns.Add("ParametriGriglia", Type.GetType("System.String"))
            DtSchema.Columns.Add("ParametriTextGriglia", Type.GetType("System.String"))
            DtSchema.Columns.Add("Versione", Type.GetType("System.Int32"))

            Anno = True
        Catch ex As Exception
            Anno = False
        End Try
        Return Anno

    End Function
End Class
End Namespace
