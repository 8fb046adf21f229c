' Pass-through access to agency and province data for a given year. Reads by agency and year, and
' the delete, go through the AgenzieProvince query class. The schema read and the bulk insert go
' through Dbbind, each with the table name written as a string literal. GetSchema_Registrazione
' instead builds an empty table in memory without touching the database.
Imports CALRIRIA.DATABASE.Query.Application
Imports CALRIRIA.DATABASE.Query.GALTADEX_OVH

Namespace Mapping.OVH.ServiziEditoriali
Public Class AgenzieProvince


    Public Sub New()

    End Sub

    Public Function _GetRecordTipoScuola(ByVal IdAgenziaAlnerel As Integer, ByVal iIdAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim ClsQry As New Query.GALTADEX_OVH.AgenzieProvince
        Return ClsQry.GetElencoTipoScuola(IdAgenziaAlnerel, iIdAnnoSociale, iFlagTest, iErr)
    End Function
    Public Function _GetRecordTipoScuolaCompleto(ByVal IdAgenziaAlnerel As Integer, ByVal iIdAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim ClsQry As New Query.GALTADEX_OVH.AgenzieProvince
        Return ClsQry.GetElencoTipoScuolaCompleto(IdAgenziaAlnerel, iIdAnnoSociale, iFlagTest, iErr)
    End Function

    Public Function GetSchemaSql(ByVal ianno As Integer, ByVal itest As Boolean, ByRef iErr As String) As DataTable
        Return Query.Application.Dbbind.GetSchemaSQL_OVH("AgenzieProvince", ianno, itest, iErr)
    End Function

    ''' <summary>
    ''' The table is named Editori and has eight columns: two Int32 ids, three Boolean flags and
    ''' three strings. It starts with no rows, for the caller to fill.
    ''' </summary>
    Public Function GetSchema_Registrazione() As DataTable
        Dim dt As New DataTable("Editori")
        dt.Columns.Add("IDAGENZIA", Type.GetType("System.Int32"))
        dt.Columns.Add("IDPROVINCIA", Type.GetType("System.Int32"))
        dt.Columns.Add("SCUOLESU", Type.GetType("System.Boolean"))
        dt.Columns.Add("SCUOLEMM", Type.GetType("System.Boolean"))
        dt.Columns.Add("SCUOLEEE", Type.GetType("System.Boolean"))
        dt.Columns.Add("CodEd", Type.GetType("System.String"))
        dt.Columns.Add("Editore", Type.GetType("System.String"))
        dt.Columns.Add("NomeProvincia", Type.GetType("System.String"))

        Return dt

    End Function

    ''' <summary>
    ''' Removes the rows for one agency and year; the Boolean returned is the query's result.
    ''' </summary>
    Public Function DeleteByIdAgenzia(ByVal IdAgenziaAlnerel As Integer, ByVal iIdAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As Boolean
        Dim ClsQry As New Query.GALTADEX_OVH.AgenzieProvince
        Return ClsQry.DeleteRecordByIdAgenzia(IdAgenziaAlnerel, iIdAnnoSociale, iFlagTest, iErr)
    End Function


    ''' <summary>
    ''' iDT is passed ByRef, so Dbbind can hand back a different table and the caller's variable
    ''' sees that change.
    ''' </summary>
    Public Function _InsertMassivo(ByRef iDT As DataTable, ByVal iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef Err As String) As Boolean
        Return Query.Application.Dbbind.InsertMassivoOVH(iDT, "AgenzieProvince", iAnnoSociale, iFlagTest, Err)

    End Function

End Class
End Namespace
