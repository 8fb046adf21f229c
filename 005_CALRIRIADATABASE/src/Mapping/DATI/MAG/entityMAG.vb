' Holds sale and purchase price history rows for articles. Each class wraps a query object from
' the imported namespace. Building an instance by id fills its fields from the first row that
' query returns. The underscored methods create a fresh query object on every call and forward
' their arguments to it, or pass a DataTable and the table name to the shared Dbbind helper for
' bulk insert and schema lookup. Errors come back through ByRef strings alongside the Boolean or
' DataTable result. The methods act on the record passed as an argument, not on Me.
Imports CALRIRIA.DATABASE.Query.DATI.MAG

Namespace Mapping.DATI.MAG


''' <summary>
''' Fields start at -1, empty string, zero or Nothing, and the parameterless constructor assigns the
''' same values again.
''' </summary>
Public Class MAG_ARTICOLI_STORIAPREZZI_VENDITA
    Public id As Int32 = -1
    Public CodiceArticolo As String = ""
    Public DescrizioneArticolo As String = ""
    Public PrezzoVendita As Double = 0
    Public ModalitaIns As String = ""
    Public DataIns As Date = Nothing
    Public IdUtente As Integer = -1
    Public Utente As String = ""

    Public Sub New()
        id = -1
        CodiceArticolo = ""
        DescrizioneArticolo = ""
        PrezzoVendita = 0
        ModalitaIns = ""
        DataIns = Nothing
        IdUtente = -1
        Utente = ""
    End Sub
    ''' <summary>
    ''' Me carries only the requested id, with every other field at its default, into GetRecord as
    ''' the filter, and "id" goes as the ordering argument. If the result is Nothing or empty, the
    ''' instance keeps id equal to iId while the other fields stay at their defaults, and iErrore
    ''' holds whatever the query wrote.
    ''' </summary>
    Public Sub New(ByVal iId As Int32, ByRef iErrore As String)
        Me.id = iId
        Dim db As New Articoli_StoriaPrezzi_Vendita
        Dim dt As DataTable = db.GetRecord(Me, "id", iErrore)

        ' Rows.Count is converted to Boolean, so any nonzero count passes, and only row 0 is read
        ' when several rows match.
        If Not dt Is Nothing AndAlso dt.Rows.Count Then
            ' Each Item is converted implicitly to the field's type, so the result must carry
            ' these exact column names with convertible values.
            id = dt.Rows(0).Item("Id")
            CodiceArticolo = dt.Rows(0).Item("CodiceArticolo")
            DescrizioneArticolo = dt.Rows(0).Item("DescrizioneArticolo")
            PrezzoVendita = dt.Rows(0).Item("PrezzoVendita")
            ModalitaIns = dt.Rows(0).Item("ModalitaIns")
            DataIns = dt.Rows(0).Item("DataIns")
            IdUtente = dt.Rows(0).Item("IdUtente")
            Utente = dt.Rows(0).Item("Utente")
        End If
    End Sub
    ''' <summary>
    ''' The table name is fixed here, and ianno is forwarded unchanged.
    ''' </summary>
    Public Function GetSchemaSQL(ByVal ianno As Integer, ByRef iErr As String) As DataTable
        Return CALRIRIA.DATABASE.Query.Application.Dbbind.GetSchemaSQL("MAG_ARTICOLI_STORIAPREZZI_VENDITA", ianno, iErr)
    End Function
    Public Function _GetRecord(ByVal iClasse As MAG_ARTICOLI_STORIAPREZZI_VENDITA, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
        Dim rc As DataTable
        Dim articoli As New Articoli_StoriaPrezzi_Vendita
        rc = articoli.GetRecord(iClasse, iOrderBy, iErr)
        Return rc
    End Function
    Public Function _GetParametrico(ByVal iCampo As String, ByVal iWhere As String, ByVal iGroupBy As String, ByRef iErrore As String) As DataTable
        Dim dtr As DataTable
        Dim Articoli As New Articoli_StoriaPrezzi_Vendita
        dtr = Articoli.GetParametrico(iCampo, iWhere, iGroupBy, iErrore)
        Return dtr
    End Function
    ''' <summary>
    ''' Bulk insert into the table named by the literal; because dtArticoli is ByRef, the helper is
    ''' able to reassign the caller's variable.
    ''' </summary>
    Public Function _InsertMassivo(ByRef dtArticoli As DataTable, ByRef Err As String) As Boolean
        Return CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivo(dtArticoli, "MAG_ARTICOLI_STORIAPREZZI_VENDITA", Err)
    End Function
    Public Function _InsertNewRow(ByVal iClasse As MAG_ARTICOLI_STORIAPREZZI_VENDITA, ByRef iErr As String) As Boolean
        Dim articoli As New Articoli_StoriaPrezzi_Vendita
        Return articoli.InsertNewRow(iClasse, iErr)
    End Function
    Public Function _DeleteRow(ByVal iClasse As MAG_ARTICOLI_STORIAPREZZI_VENDITA, ByRef iErr As String) As Boolean
        Dim articoli As New Articoli_StoriaPrezzi_Vendita
        Return articoli.DeleteRow(iClasse, iErr)
    End Function
    ''' <summary>
    ''' CInt rounds to the nearest integer with ties to even, so 2.5 deletes id 2 and 3.5 deletes id
    ''' 4. A value outside the Int32 range raises OverflowException before DeleteRow is reached.
    ''' </summary>
    Public Function _DeleteRow(ByVal iId As Double, ByRef iErr As String) As Boolean
        Dim articoli As New Articoli_StoriaPrezzi_Vendita
        Return articoli.DeleteRow(CInt(iId), iErr)
    End Function
End Class
''' <summary>
''' Same layout as the sale class without ModalitaIns, and it is loaded the same way through its own
''' query object.
''' </summary>
Public Class MAG_ARTICOLI_STORIAPREZZI_ACQUISTI
    Public id As Int32 = -1
    Public CodiceArticolo As String = ""
    Public DescrizioneArticolo As String = ""
    Public PrezzoAcquisto As Double = 0
    Public DataIns As Date = Nothing
    Public IdUtente As Integer = -1
    Public Utente As String = ""
    Public Sub New()
        id = -1
        CodiceArticolo = ""
        DescrizioneArticolo = ""
        PrezzoAcquisto = 0
        DataIns = Nothing
        IdUtente = -1
        Utente = ""
    End Sub
    ''' <summary>
    ''' Same lookup as the sale constructor: when no row comes back, id keeps the value passed in.
    ''' </summary>
    Public Sub New(ByVal iId As Int32, ByRef iErrore As String)
        Me.id = iId
        Dim db As New Articoli_StoriaPrezzi_Acquisto
        Dim dt As DataTable = db.GetRecord(Me, "id", iErrore)

        If Not dt Is Nothing AndAlso dt.Rows.Count Then
            id = dt.Rows(0).Item("Id")
            CodiceArticolo = dt.Rows(0).Item("CodiceArticolo")
            DescrizioneArticolo = dt.Rows(0).Item("DescrizioneArticolo")
            PrezzoAcquisto = dt.Rows(0).Item("PrezzoAcquisto")

            DataIns = dt.Rows(0).Item("DataIns")
            IdUtente = dt.Rows(0).Item("IdUtente")
            Utente = dt.Rows(0).Item("Utente")
        End If
    End Sub
    Public Function _GetRecord(ByVal iClasse As MAG_ARTICOLI_STORIAPREZZI_ACQUISTI, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
        Dim rc As DataTable
        Dim articoli As New Articoli_StoriaPrezzi_Acquisto
        rc = articoli.GetRecord(iClasse, iOrderBy, iErr)
        Return rc
    End Function
    Public Function _GetParametrico(ByVal iCampo As String, ByVal iWhere As String, ByVal iGroupBy As String, ByRef iErrore As String) As DataTable
        Dim dtr As DataTable
        Dim Articoli As New Articoli_StoriaPrezzi_Acquisto
        dtr = Articoli.GetParametrico(iCampo, iWhere, iGroupBy, iErrore)
        Return dtr
    End Function
    Public Function GetSchemaSQL(ByVal ianno As Integer, ByRef iErr As String) As DataTable
        Return CALRIRIA.DATABASE.Query.Application.Dbbind.GetSchemaSQL("MAG_ARTICOLI_STORIAPREZZI_ACQUISTI", ianno, iErr)
    End Function
    ''' <summary>
    ''' Builds an empty DataTable whose columns mirror this class's fields, ready to be filled and
    ''' passed to _InsertMassivo. On any exception it sets Err and returns False, and dtSchema may
    ''' be left partly built.
    ''' </summary>
    Public Function _GetSchema(ByRef dtSchema As DataTable, ByRef Err As String) As Boolean
        Dim rc As Boolean = True
        Try
            dtSchema = New DataTable("MAG_ARTICOLI_STORIAPREZZI_ACQUISTI")

            dtSchema.Columns.Add("id", Type.GetType("System.Int32"))
            dtSchema.Columns.Add("CodiceArticolo", Type.GetType("System.String"))
            dtSchema.Columns.Add("DescrizioneArticolo", Type.GetType("System.String"))
            dtSchema.Columns.Add("PrezzoAcquisto", Type.GetType("System.Double"))
            dtSchema.Columns.Add("DataIns", Type.GetType("System.DateTime"))
            dtSchema.Columns.Add("IdUtente", Type.GetType("System.Int32"))
            dtSchema.Columns.Add("Utente", Type.GetType("System.String"))


        Catch ex As Exception
            Err = ex.Message
            rc = False
        End Try

        Return rc
    End Function
    Public Function _InsertNewRow(ByVal iClasse As MAG_ARTICOLI_STORIAPREZZI_ACQUISTI, ByRef iErr As String) As Boolean
        Dim articoli As New Articoli_StoriaPrezzi_Acquisto
        Return articoli.InsertNewRow(iClasse, iErr)
    End Function
    Public Function _InsertMassivo(ByRef dtArticoli As DataTable, ByRef Err As String) As Boolean
        Return CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivo(dtArticoli, "MAG_ARTICOLI_STORIAPREZZI_ACQUISTI", Err)
    End Function
    Public Function _DeleteRow(ByVal iClasse As MAG_ARTICOLI_STORIAPREZZI_ACQUISTI, ByRef iErr As String) As Boolean
        Dim articoli As New Articoli_StoriaPrezzi_Acquisto
        Return articoli.DeleteRow(iClasse, iErr)
    End Function
    ''' <summary>
    ''' Same rounding as the sale overload, so CInt(4.5) gives id 4.
    ''' </summary>
    Public Function _DeleteRow(ByVal iId As Double, ByRef iErr As String) As Boolean
        Dim articoli As New Articoli_StoriaPrezzi_Acquisto
        Return articoli.DeleteRow(CInt(iId), iErr)
    End Function
End Class

End Namespace
