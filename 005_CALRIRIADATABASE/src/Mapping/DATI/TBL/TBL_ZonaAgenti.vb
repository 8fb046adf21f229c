' Three row classes with the same three fields map the ZonaAgenti, ZonaAgenti_temp and
' ZonaAgenti_AnnoNuovo tables. Each method creates a new query object of the matching class in
' CALRIRIA.DATABASE.query.DATI.TBL and returns its result, holding no state between calls. Writes
' start from _GetSchema, which builds an empty DataTable named after the target table with
' CodMeccanografico as String and IdSubAgente and CodEditore as Int32. The caller fills that table
' and passes it to _InsertMassivo, which hands it to Dbbind.InsertMassivo under the same table
' name. Errors come back through a ByRef string beside the Boolean or DataTable result.
Imports CALRIRIA.DATABASE.Query.Application
Imports System.Windows.Forms
imports CALRIRIA.STRUTTURE

Namespace Mapping.DATI.TBL
    ''' <summary>
    ''' Its three fields match the columns _GetSchema creates. An instance passed as iClasse to
    ''' _GetRecord or _GetRecordJoinEditori supplies the values the query works from, with iFlagLike
    ''' handed on beside it.
    ''' </summary>
    Public Class TBL_ZonaAgenti
        Public CodMeccanografico As String = ""
        ''' <summary>
        ''' Both Integer fields start at -1 and the code string at empty; these are the values a
        ''' fresh instance carries into a query if the caller sets nothing.
        ''' </summary>
        Public IdSubAgente As Integer = -1
        Public CodEditore As Integer = -1

#Region "DALC"

        Public Function _GetRecord(ByVal iClasse As TBL_ZonaAgenti, ByVal iFlagLike As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
            Dim data As DataTable
            Dim query As New CALRIRIA.DATABASE.query.DATI.TBL.ZonaAgenti

            'Execute procedure
            data = query.GetRecord(iClasse, iFlagLike, iOrderBy, iErr)

            Return data

        End Function

        ''' <summary>
        ''' Takes the same arguments as _GetRecord and differs only in calling GetRecordJoinEditori
        ''' on the query object.
        ''' </summary>
        Public Function _GetRecordJoinEditori(ByVal iClasse As TBL_ZonaAgenti, ByVal iFlagLike As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
            Dim data As DataTable
            Dim query As New CALRIRIA.DATABASE.query.DATI.TBL.ZonaAgenti

            'Execute procedure
            data = query.GetRecordJoinEditori(iClasse, iFlagLike, iOrderBy, iErr)

            Return data

        End Function

        ''' <summary>
        ''' Takes only the agent id, like _GetCodiciMeccanografici below; the two differ in the
        ''' query method called, and each returns its DataTable without checks.
        ''' </summary>
        Public Function _GetCodiciMeccanograficiCOncatCodEd(ByVal idAgente As Integer, ByRef iErr As String) As DataTable
            Dim data As DataTable
            Dim query As New CALRIRIA.DATABASE.query.DATI.TBL.ZonaAgenti

            'Execute procedure
            data = query.GetCodiciMeccanograficiCOncatCodEd(idAgente, iErr)

            Return data
        End Function

        Public Function _GetCodiciMeccanografici(ByVal idAgente As Integer, ByRef iErr As String) As DataTable
            Dim data As DataTable
            Dim query As New CALRIRIA.DATABASE.query.DATI.TBL.ZonaAgenti

            'Execute procedure
            data = query.GetCodiciMeccanografici(idAgente, iErr)

            Return data
        End Function
        ''' <summary>
        ''' Takes the code as an Integer, not the String type of the CodMeccanografico field, and
        ''' passes it to GetCodiciEditori.
        ''' </summary>
        Public Function _GetCodiciEditori(ByVal CodMeccanografico As Integer, ByRef iErr As String) As DataTable
            Dim data As DataTable
            Dim query As New CALRIRIA.DATABASE.query.DATI.TBL.ZonaAgenti

            'Execute procedure
            data = query.GetCodiciEditori(CodMeccanografico, iErr)

            Return data
        End Function

        ''' <summary>
        ''' Takes no filter and returns the whole list the query builds.
        ''' </summary>
        Public Function _GetElencoCodMeccanografici_E_SubAgente(ByRef iErr As String) As DataTable
            Dim data As DataTable
            Dim query As New CALRIRIA.DATABASE.query.DATI.TBL.ZonaAgenti

            'Execute procedure
            data = query.GetElencoCodMeccanografici_E_SubAgente(iErr)

            Return data
        End Function

        Public Sub _GetSchema(ByRef DtSchema As DataTable, ByRef iErr As String)



            ' The Try covers only the creation of the table and its three columns. Any exception
            ' there is swallowed, iErr is not written, and DtSchema may be left partly built.
            Try
                ' The DataTable name matches the table name _InsertMassivo passes to
                ' Dbbind.InsertMassivo, so a table built here and filled by the caller fits that
                ' call.
                DtSchema = New DataTable("ZonaAgenti")

                'Creazione schema
                DtSchema.Columns.Add("CodMeccanografico", System.Type.GetType("System.String"))
                DtSchema.Columns.Add("IdSubAgente", System.Type.GetType("System.Int32"))
                DtSchema.Columns.Add("CodEditore", System.Type.GetType("System.Int32"))

            Catch ex As Exception

            End Try
        End Sub

        Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
            ' Goes through the shared Dbbind helper with the target named as a literal, unlike
            ' _InsertMassivoTransazionale, which goes through the query class.
            Return CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivo(iDT, "ZonaAgenti", Err)
        End Function

        ''' <summary>
        ''' Same input as _InsertMassivo, but runs through the query object's
        ''' _InsertMassivoTransazionale. iDT and Err are passed ByRef all the way, so changes the
        ''' query makes to either reach the caller.
        ''' </summary>
        Public Function _InsertMassivoTransazionale(ByRef iDT As DataTable, ByRef Err As String) As Boolean
            Dim query As New CALRIRIA.DATABASE.query.DATI.TBL.ZonaAgenti

            'Execute procedure
            Return query._InsertMassivoTransazionale(iDT, Err)

        End Function
        ''' <summary>
        ''' Deletes by sub-agent id alone; _DeleteAll_ByIdSubAgenteCodMeccanografico below also
        ''' passes a code to its query method.
        ''' </summary>
        Public Function _DeleteAll_ByIdSubAgente(ByVal idSubAgente As Integer, ByRef iErr As String) As Boolean
            Dim query As New CALRIRIA.DATABASE.query.DATI.TBL.ZonaAgenti
            Return query._DeleteAll_byIdSubAgente(idSubAgente, iErr)
        End Function

        Public Function _DeleteAll_ByIdSubAgenteCodMeccanografico(ByVal iCodMeccanografico As String, ByVal idSubAgente As Integer, ByRef iErr As String) As Boolean
            Dim query As New CALRIRIA.DATABASE.query.DATI.TBL.ZonaAgenti
            Return query._DeleteAll_byIdSubAgenteCodMeccanografico(iCodMeccanografico, idSubAgente, iErr)
        End Function

        ''' <summary>
        ''' Takes no filter; the query's _truncate decides what is removed, and only its Boolean
        ''' comes back.
        ''' </summary>
        Public Function _Truncate(ByRef iErr As String) As Boolean
            Dim query As New CALRIRIA.DATABASE.query.DATI.TBL.ZonaAgenti
            Return query._truncate(iErr)
        End Function

        ''' <summary>
        ''' Takes only the error string; the query's InsertFrom method chooses which rows are
        ''' written.
        ''' </summary>
        Public Function _InsertoFrom2022(ByRef Err As String) As Boolean
            Dim query As New CALRIRIA.DATABASE.query.DATI.TBL.ZonaAgenti

            Return query.InsertFrom2022(Err)
        End Function
#End Region
    End Class

    ''' <summary>
    ''' Same fields and defaults as TBL_ZonaAgenti, wired to the ZonaAgenti_temp query class and
    ''' table. It has no join, concatenated-codes, transactional-insert or InsertFrom method.
    ''' </summary>
    Public Class TBL_ZonaAgenti_temp
        Public CodMeccanografico As String = ""
        Public IdSubAgente As Integer = -1
        Public CodEditore As Integer = -1

#Region "DALC"

        Public Function _GetRecord(ByVal iClasse As TBL_ZonaAgenti_temp, ByVal iFlagLike As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
            Dim data As DataTable
            Dim query As New CALRIRIA.DATABASE.query.DATI.TBL.ZonaAgenti_temp

            'Execute procedure
            data = query.GetRecord(iClasse, iFlagLike, iOrderBy, iErr)

            Return data

        End Function
        Public Function _GetCodiciMeccanografici(ByVal idAgente As Integer, ByRef iErr As String) As DataTable
            Dim data As DataTable
            Dim query As New CALRIRIA.DATABASE.query.DATI.TBL.ZonaAgenti_temp

            'Execute procedure
            data = query.GetCodiciMeccanografici(idAgente, iErr)

            Return data
        End Function
        Public Function _GetCodiciEditori(ByVal CodMeccanografico As Integer, ByRef iErr As String) As DataTable
            Dim data As DataTable
            Dim query As New CALRIRIA.DATABASE.query.DATI.TBL.ZonaAgenti_temp

            'Execute procedure
            data = query.GetCodiciEditori(CodMeccanografico, iErr)

            Return data
        End Function

        Public Function _GetElencoCodMeccanografici_E_SubAgente(ByRef iErr As String) As DataTable
            Dim data As DataTable
            Dim query As New CALRIRIA.DATABASE.query.DATI.TBL.ZonaAgenti_temp

            'Execute procedure
            data = query.GetElencoCodMeccanografici_E_SubAgente(iErr)

            Return data
        End Function

        Public Sub _GetSchema(ByRef DtSchema As DataTable, ByRef iErr As String)



            Try
                ' Named ZonaAgenti_temp so it pairs with the literal that _InsertMassivo below
                ' uses; a table from TBL_ZonaAgenti._GetSchema carries the name ZonaAgenti
                ' instead.
                DtSchema = New DataTable("ZonaAgenti_temp")

                'Creazione schema
                DtSchema.Columns.Add("CodMeccanografico", System.Type.GetType("System.String"))
                DtSchema.Columns.Add("IdSubAgente", System.Type.GetType("System.Int32"))
                DtSchema.Columns.Add("CodEditore", System.Type.GetType("System.Int32"))

            Catch ex As Exception

            End Try
        End Sub

        Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
            ' Writes to "ZonaAgenti_temp" through the shared Dbbind helper, the same path the main
            ' class uses for its own table.
            Return CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivo(iDT, "ZonaAgenti_temp", Err)
        End Function

        Public Function _DeleteAll_ByIdSubAgente(ByVal idSubAgente As Integer, ByRef iErr As String) As Boolean
            Dim query As New CALRIRIA.DATABASE.query.DATI.TBL.ZonaAgenti_temp
            Return query._DeleteAll_byIdSubAgente(idSubAgente, iErr)
        End Function

        Public Function _DeleteAll_ByIdSubAgenteCodMeccanografico(ByVal iCodMeccanografico As String, ByVal idSubAgente As Integer, ByRef iErr As String) As Boolean
            Dim query As New CALRIRIA.DATABASE.query.DATI.TBL.ZonaAgenti_temp
            Return query._DeleteAll_byIdSubAgenteCodMeccanografico(iCodMeccanografico, idSubAgente, iErr)
        End Function

        Public Function _Truncate(ByRef iErr As String) As Boolean
            Dim query As New CALRIRIA.DATABASE.query.DATI.TBL.ZonaAgenti_temp
            Return query._truncate(iErr)
        End Function

#End Region
    End Class

    ''' <summary>
    ''' A third copy of the three fields, wired to ZonaAgenti_AnnoNuovo. Its delete and truncate
    ''' methods call _DeleteAll and _TruncateAll on the query rather than the names the other two
    ''' classes use.
    ''' </summary>
    Public Class TBL_ZonaAgenti_AnnoNuovo
        Public CodMeccanografico As String = ""
        Public IdSubAgente As Integer = -1
        Public CodEditore As Integer = -1

#Region "DALC"

        ''' <summary>
        ''' The filter object is a TBL_ZonaAgenti, not this class, so callers fill the main class's
        ''' fields to query this table.
        ''' </summary>
        Public Function _GetRecord(ByVal iClasse As TBL_ZonaAgenti, ByVal iFlagLike As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
            Dim data As DataTable
            Dim query As New CALRIRIA.DATABASE.query.DATI.TBL.ZonaAgenti_AnnoNuovo

            'Execute procedure
            data = query.GetRecord(iClasse, iFlagLike, iOrderBy, iErr)

            Return data

        End Function
        Public Function _GetCodiciMeccanografici(ByVal idAgente As Integer, ByRef iErr As String) As DataTable
            Dim data As DataTable
            Dim query As New CALRIRIA.DATABASE.query.DATI.TBL.ZonaAgenti_AnnoNuovo

            'Execute procedure
            data = query.GetCodiciMeccanografici(idAgente, iErr)

            Return data
        End Function

        Public Sub _GetSchema(ByRef DtSchema As DataTable, ByRef iErr As String)



            Try
                ' The name matches the "ZonaAgenti_AnnoNuovo" literal in _InsertMassivo.
                DtSchema = New DataTable("ZonaAgenti_AnnoNuovo")

                'Creazione schema
                DtSchema.Columns.Add("CodMeccanografico", System.Type.GetType("System.String"))
                DtSchema.Columns.Add("IdSubAgente", System.Type.GetType("System.Int32"))
                DtSchema.Columns.Add("CodEditore", System.Type.GetType("System.Int32"))

            Catch ex As Exception

            End Try
        End Sub

        Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
            Return CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivo(iDT, "ZonaAgenti_AnnoNuovo", Err)
        End Function
        ''' <summary>
        ''' Takes a sub-agent id and passes it to the query's _DeleteAll.
        ''' </summary>
        Public Function _DeleteAll(ByVal idSubAgente As Integer, ByRef iErr As String) As Boolean
            Dim query As New CALRIRIA.DATABASE.query.DATI.TBL.ZonaAgenti_AnnoNuovo
            Return query._DeleteAll(idSubAgente, iErr)
        End Function
        ''' <summary>
        ''' Calls _TruncateAll on the query; _Truncate is only this class's name for it.
        ''' </summary>
        Public Function _Truncate(ByRef iErr As String) As Boolean
            Dim query As New CALRIRIA.DATABASE.query.DATI.TBL.ZonaAgenti_AnnoNuovo
            Return query._TruncateAll(iErr)
        End Function
#End Region
    End Class
End Namespace
