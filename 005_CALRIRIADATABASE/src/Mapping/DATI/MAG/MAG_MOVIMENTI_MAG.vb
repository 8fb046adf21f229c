' Maps one MAG_MOVIMENTI_MAG line, keyed by id and carrying idTestata and NumRiga, to an object.
' The object holds subject, warehouse, document, article, quantity, price, carrier and audit
' fields. The loading constructor converts the id string, passes the object to the
' MAG_MOVIMENTI_MAG query class with an empty order and copies the first row back. The other
' methods forward to that class or to Dbbind. Integer keys, user ids and Qta start at -1 as their
' unset value.
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.DATABASE.Query
Imports System.Data.SqlClient

Namespace Mapping.DATI.MAG


    Public Class MAG_MOVIMENTI_MAG

        ''' <summary>
        ''' PrezzoUnitario and PrezzoTot start at 0.0. DataDocumento, DataIns and DataMod have no
        ''' initializer, so they start at DateTime.MinValue.
        ''' </summary>
        Public id As Integer = -1
        Public idTestata As Integer = -1
        Public NumRiga As Integer = -1
        Public TabellaSoggetto As String = ""
        Public DecodificaTabella As String = ""
        Public CodiceSoggetto As String = ""
        Public DenominazioneSoggetto As String = ""
        Public Fk_Magazzino As Integer = -1
        Public Magazzino As String = ""
        Public Tipo_Movimimento As String = ""
        Public Fk_TipoDocumento As String = ""
        Public TipoDocumento As String = ""
        Public CbMovimento As String = ""
        Public CodiceCategoria As String = ""
        Public codiceArticolo As String = ""
        Public Articolo As String = ""
        Public Qta As Integer = -1
        Public PrezzoUnitario As Double = 0.0
        Public PrezzoTot As Double = 0.0
        Public DataDocumento As DateTime
        Public NumeroDocumento As String = ""
        Public Causale As String = ""
        Public Fk_Vettore As Integer = -1
        Public Vettore As String = ""
        Public DataIns As DateTime
        Public DataMod As DateTime
        Public Idutente As Integer = -1
        Public utente As String = ""
        Public IdutenteMod As Integer = -1
        Public UtenteMod As String = ""
        ''' <summary>
        ''' Mirrors the declared defaults field by field, so a changed default has to be changed in
        ''' both places.
        ''' </summary>
        Public Sub New()
            id = -1
            idTestata = -1
            NumRiga = -1
            TabellaSoggetto = ""
            DecodificaTabella = ""
            CodiceSoggetto = ""
            DenominazioneSoggetto = ""
            Fk_Magazzino = -1
            Magazzino = ""
            Tipo_Movimimento = ""
            Fk_TipoDocumento = ""
            TipoDocumento = ""
            CbMovimento = ""
            CodiceCategoria = ""
            codiceArticolo = ""
            Articolo = ""
            Qta = -1
            PrezzoUnitario = 0.0
            PrezzoTot = 0.0
            DataDocumento = Nothing
            NumeroDocumento = ""
            Causale = ""
            Fk_Vettore = -1
            Vettore = ""
            DataIns = Nothing
            DataMod = Nothing
            Idutente = -1
            utente = ""
            IdutenteMod = -1
            UtenteMod = ""
        End Sub

        ''' <summary>
        ''' CInt(iid) runs first, so "abc" throws InvalidCastException before any query. Only id is
        ''' set when GetRecord receives Me, and with no row every other field keeps its declared
        ''' default.
        ''' </summary>
        Public Sub New(ByVal iid As String, ByRef iErrore As String)
            id = CInt(iid)
            Dim CDati As New DATABASE.Query.DATI.MAG.MAG_MOVIMENTI_MAG
            Dim DT As DataTable = CDati.GetRecord(Me, "", iErrore)
            If DT Is Nothing OrElse DT.Rows.Count = 0 Then Exit Sub

            ' Every column goes through CStr, CInt, CDbl or CDate with no DBNull check, so a null
            ' in any of them, dates included, throws out of the constructor. Conversions of
            ' strings to numbers or dates follow the current culture.
            id = CInt(DT.Rows(0).Item("id"))
            idTestata = CInt(DT.Rows(0).Item("idTestata"))
            NumRiga = CInt(DT.Rows(0).Item("NumRiga"))
            TabellaSoggetto = CStr(DT.Rows(0).Item("TabellaSoggetto"))
            DecodificaTabella = CStr(DT.Rows(0).Item("DecodificaTabella"))
            CodiceSoggetto = CStr(DT.Rows(0).Item("CodiceSoggetto"))
            DenominazioneSoggetto = CStr(DT.Rows(0).Item("DenominazioneSoggetto"))
            Fk_Magazzino = CInt(DT.Rows(0).Item("Fk_Magazzino"))
            Magazzino = CStr(DT.Rows(0).Item("Magazzino"))
            Tipo_Movimimento = CStr(DT.Rows(0).Item("Tipo_Movimimento"))
            Fk_TipoDocumento = CStr(DT.Rows(0).Item("Fk_TipoDocumento"))
            TipoDocumento = CStr(DT.Rows(0).Item("TipoDocumento"))
            CbMovimento = CStr(DT.Rows(0).Item("CbMovimento"))
            codiceArticolo = CStr(DT.Rows(0).Item("codiceArticolo"))
            CodiceCategoria = CStr(DT.Rows(0).Item("CodiceCategoria"))
            Articolo = CStr(DT.Rows(0).Item("Articolo"))
            ' Qta is an Integer, so CInt rounds a fractional stored quantity half to even: 2.5
            ' becomes 2 and 3.5 becomes 4.
            Qta = CInt(DT.Rows(0).Item("Qta"))
            PrezzoUnitario = CDbl(DT.Rows(0).Item("PrezzoUnitario"))
            ' PrezzoTot is read as stored, not recomputed from Qta and PrezzoUnitario, so the
            ' three values need not agree on the object.
            PrezzoTot = CDbl(DT.Rows(0).Item("PrezzoTot"))
            DataDocumento = CDate(DT.Rows(0).Item("DataDocumento"))
            NumeroDocumento = CStr(DT.Rows(0).Item("NumeroDocumento"))
            Causale = CStr(DT.Rows(0).Item("Causale"))
            Fk_Vettore = CInt(DT.Rows(0).Item("Fk_Vettore"))
            Vettore = CStr(DT.Rows(0).Item("Vettore"))
            DataIns = CDate(DT.Rows(0).Item("DataIns"))
            DataMod = CDate(DT.Rows(0).Item("DataMod"))
            Idutente = CInt(DT.Rows(0).Item("Idutente"))
            utente = CStr(DT.Rows(0).Item("utente"))
            IdutenteMod = CInt(DT.Rows(0).Item("IdutenteMod"))
            UtenteMod = CStr(DT.Rows(0).Item("UtenteMod"))
        End Sub
        Public Function GetSchemaSQL(ByVal ianno As Integer, ByRef iErr As String) As DataTable
            Return Query.Application.Dbbind.GetSchemaSQL("MAG_MOVIMENTI_MAG", ianno, iErr)
        End Function
        ''' <summary>
        ''' The filter object is explicit; the instance this runs on is not read, and iOrderBy is
        ''' passed unchanged.
        ''' </summary>
        Public Function _GetRecord(ByVal iClasse As MAG_MOVIMENTI_MAG, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
            Dim oDato As New DATABASE.Query.DATI.MAG.MAG_MOVIMENTI_MAG
            Return oDato.GetRecord(iClasse, iOrderBy, iErr)
        End Function

        ''' <summary>
        ''' Returns the Integer the query class gives back and reports problems only through iErr,
        ''' so callers should check iErr before using the number.
        ''' </summary>
        Public Function GetMaxIdTestata(ByRef iErr As String) As Integer
            Dim oDato As New DATABASE.Query.DATI.MAG.MAG_MOVIMENTI_MAG
            Return oDato.GetMaxIdTestata(iErr)
        End Function


        ''' <summary>
        ''' Shares the literal table name with GetSchemaSQL, so both must change together if the
        ''' table is renamed.
        ''' </summary>
        Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
            Return Query.Application.Dbbind.InsertMassivo(iDT, "MAG_MOVIMENTI_MAG", Err)
        End Function

    End Class


End Namespace
