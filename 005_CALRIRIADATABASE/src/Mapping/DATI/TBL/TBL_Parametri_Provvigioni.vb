' Holds one commission-parameter row and wraps maintenance of that table: reading, dropping and
' recreating it, deleting one agency's rows, and bulk insert. Every operation except the insert
' builds a new Parametri_Provvigioni query object. The insert reaches Dbbind by its full name,
' because the imported namespace is Query.Provvisorio. _GetSchema returns an empty in-memory table
' carrying the same name as the insert's target.
Imports CALRIRIA.DATABASE.Query.Provvisorio

Namespace Mapping.DATI.TBL
	
Public Class TBL_Parametri_Provvigioni

    Public IdAgente As Integer = -1
    Public TipoFiltro As String = ""
    Public Prog As Integer = -1
    Public Scelta As String = ""
    Public Classe As String = ""
    Public Azione As Integer = -1
    Public Abbattimento As Double = -1
    Public Possesso As Integer = -1
    Public ProvvigioneEE As Double = -1
    Public ProvvigioneMM As Double = -1
    Public ProvvigioneSU As Double = -1
    Public Defiscalizzazione As Integer = -1
    Public Trattenuta As Integer = -1
    Public TipoTrattenuta As Integer = -1
    Public Note As String = ""

    Public Function _GetRecord(iClasse As TBL_Parametri_Provvigioni, iFlagLike As Boolean, iOrderBy As String, ByRef iErr As String) As DataTable
        Dim objdati As New CALRIRIA.DATABASE.Query.DATI.TBL.Parametri_Provvigioni
        Return objdati.GetRecord(iClasse, iFlagLike, iOrderBy, iErr)
    End Function

    ''' <summary>
    ''' Column types don't all follow the fields. Possesso is a Boolean column and
    ''' Defiscalizzazione, Trattenuta and TipoTrattenuta are Int16, while the matching fields are
    ''' Integer, so values moved between them need conversion. iErrore is never set.
    ''' </summary>
    Public Function _GetSchema(ByRef DtSchema As DataTable, ByRef iErrore As String) As Boolean
        Try
            DtSchema = New DataTable("Parametri_Provvigioni")
            DtSchema.Columns.Add("IdAgente", Type.GetType("System.Int32"))
            DtSchema.Columns.Add("TipoFiltro", Type.GetType("System.String"))
            DtSchema.Columns.Add("Prog", Type.GetType("System.Int32"))
            DtSchema.Columns.Add("Scelta", Type.GetType("System.String"))
            DtSchema.Columns.Add("Classe", Type.GetType("System.String"))
            DtSchema.Columns.Add("Azione", Type.GetType("System.Int32"))
            DtSchema.Columns.Add("Abbattimento", Type.GetType("System.Double"))
            DtSchema.Columns.Add("Possesso", Type.GetType("System.Boolean"))
            DtSchema.Columns.Add("ProvvigioneEE", Type.GetType("System.Double"))
            DtSchema.Columns.Add("ProvvigioneMM", Type.GetType("System.Double"))
            DtSchema.Columns.Add("ProvvigioneSU", Type.GetType("System.Double"))
            DtSchema.Columns.Add("Defiscalizzazione", Type.GetType("System.Int16"))
            DtSchema.Columns.Add("Trattenuta", Type.GetType("System.Int16"))
            DtSchema.Columns.Add("TipoTrattenuta", Type.GetType("System.Int16"))
            DtSchema.Columns.Add("note", Type.GetType("System.String"))

        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Has no As clause, so it returns Object holding whatever _DropTabella gives back. The same
    ''' holds for _CreateTabella and _DeleteByCodiceAgente.
    ''' </summary>
    Public Function _Droptabella(ByRef iErrore As String)
        Dim objDati As New CALRIRIA.DATABASE.Query.DATI.TBL.Parametri_Provvigioni
        Return objDati._DropTabella(iErrore)
    End Function

    Public Function _CreateTabella(ByRef iErrore As String)
        Dim objDati As New CALRIRIA.DATABASE.Query.DATI.TBL.Parametri_Provvigioni
        Return objDati._CreateTabella(iErrore)
    End Function
    ''' <summary>
    ''' The integer is forwarded as the agency id to _DeleteRowBy_IdAgenzia.
    ''' </summary>
    Public Function _DeleteByCodiceAgente(iCodAgenzia As Integer, ByRef iErrore As String)
        Dim objdati As New CALRIRIA.DATABASE.Query.DATI.TBL.Parametri_Provvigioni
        Return objdati._DeleteRowBy_IdAgenzia(iCodAgenzia, iErrore)
    End Function


    ''' <summary>
    ''' The target table name is fixed. iDT is declared ByRef but is only forwarded.
    ''' </summary>
    Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
        Return CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivo(iDT, "Parametri_Provvigioni", Err)
    End Function
End Class
	
End Namespace
