' Maps one MAG_ARTICOLI record to a plain object with codes, supplier, unit fields, stock
' quantities, load and unload dates and counters, sale and purchase price fields, and
' insert/modify audit fields. The loading constructor puts the article code into CodiceBarra,
' passes the object to ARTICOLI.GetRecord with an empty order and copies the first row back.
' Schema lookup and bulk insert go to the shared Dbbind object with the literal table name
' MAG_ARTICOLI. _GetRecord and _GetParametrico pass their arguments through to the query class
' unchanged.
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.DATABASE.Query
Imports System.Data.SqlClient

Namespace Mapping.DATI.MAG


    Public Class MAG_ARTICOLI

        Public CodiceBarra As String = ""
        Public CodiceFornitore As String = ""
        Public CodiceCategoria As String = ""
        Public Descrizione As String = ""
        Public Descrizione2 As String = ""
        Public FkFornitore As Double = 0.0
        Public Fornitore As String = ""
        Public Colore As String = ""
        Public FkUm As String = ""
        Public TipoUm As String = ""
        Public QtaUnitaria As Double = 0.0
        ''' <summary>
        ''' The four movement dates and DataIns/DataMod have no initializer. They start at
        ''' DateTime.MinValue (1 January 0001), the same value the Nothing assignments in the
        ''' constructors give them.
        ''' </summary>
        Public DataPrimoCarico As DateTime
        Public DataprimoScarico As DateTime
        Public DataUltimoCarico As DateTime
        Public DataUltimoScarico As DateTime
        Public Giacenza As Double = 0.0
        Public Impegno As Double = 0.0
        Public NumeroCarichi As Integer = 0
        Public NumeroScarichi As Integer = 0
        Public Imponibile_Vendita As Double = 0.0
        Public CodiceIva_Vendita As String = ""
        Public AliquotaIva_Vendita As Double = 0.0
        Public Prezzo_Vendita As Double = 0.0
        Public Imponibile_Acquisto As Double = 0.0
        Public CodiceIva_Acquisto As String = ""
        Public AliquotaIva_Acquisto As Double = 0.0
        Public Prezzo_Acquisto As Double = 0.0
        Public ImponibileMedio_Vendita As Double = 0.0
        Public ImponibileMedio_Acquisto As Double = 0.0
        Public Note As String = ""
        Public DataIns As DateTime
        Public DataMod As DateTime
        Public Idutente As Integer = 0
        Public utente As String = ""
        Public IdutenteMod As Integer = 0
        Public UtenteMod As String = ""
        ''' <summary>
        ''' Resets every field to the value its declaration already gives. The two places agree, so
        ''' changing a default means changing both.
        ''' </summary>
        Public Sub New()
            CodiceBarra = ""
            CodiceFornitore = ""
            CodiceCategoria = ""
            Descrizione = ""
            Descrizione2 = ""
            FkFornitore = 0.0
            Fornitore = ""
            Colore = ""
            FkUm = ""
            TipoUm = ""
            QtaUnitaria = 0.0
            DataPrimoCarico = Nothing
            DataprimoScarico = Nothing
            DataUltimoCarico = Nothing
            DataUltimoScarico = Nothing
            Giacenza = 0.0
            Impegno = 0.0
            NumeroCarichi = 0
            NumeroScarichi = 0
            Imponibile_Vendita = 0.0
            CodiceIva_Vendita = ""
            AliquotaIva_Vendita = 0.0
            Prezzo_Vendita = 0.0
            Imponibile_Acquisto = 0.0
            CodiceIva_Acquisto = ""
            AliquotaIva_Acquisto = 0.0
            Prezzo_Acquisto = 0.0
            ImponibileMedio_Vendita = 0.0
            ImponibileMedio_Acquisto = 0.0
            Note = ""
            DataIns = Nothing
            DataMod = Nothing
            Idutente = 0
            utente = ""
            IdutenteMod = 0
            UtenteMod = ""
        End Sub

        ''' <summary>
        ''' Repeats the same resets, then stores iCodiceArticolo in CodiceBarra, the only field that
        ''' differs from its default when GetRecord receives Me. An empty order string is passed
        ''' because only one row is wanted.
        ''' </summary>
        Public Sub New(ByVal iCodiceArticolo As String, ByRef iErrore As String)
            CodiceBarra = ""
            CodiceFornitore = ""
            CodiceCategoria = ""
            Descrizione = ""
            Descrizione2 = ""
            FkFornitore = 0.0
            Fornitore = ""
            Colore = ""
            FkUm = ""
            TipoUm = ""
            QtaUnitaria = 0.0
            DataPrimoCarico = Nothing
            DataprimoScarico = Nothing
            DataUltimoCarico = Nothing
            DataUltimoScarico = Nothing
            Giacenza = 0.0
            Impegno = 0.0
            NumeroCarichi = 0
            NumeroScarichi = 0
            Imponibile_Vendita = 0.0
            CodiceIva_Vendita = ""
            AliquotaIva_Vendita = 0.0
            Prezzo_Vendita = 0.0
            Imponibile_Acquisto = 0.0
            CodiceIva_Acquisto = ""
            AliquotaIva_Acquisto = 0.0
            Prezzo_Acquisto = 0.0
            ImponibileMedio_Vendita = 0.0
            ImponibileMedio_Acquisto = 0.0
            Note = ""
            DataIns = Nothing
            DataMod = Nothing
            Idutente = 0
            utente = ""
            IdutenteMod = 0
            UtenteMod = ""
            CodiceBarra = iCodiceArticolo
            Dim CDati As New DATABASE.Query.DATI.MAG.ARTICOLI
            Dim DT As DataTable = CDati.GetRecord(Me, "", iErrore)
            ' A null or empty result ends the constructor without raising. A missing article and a
            ' failed query therefore both leave the defaults plus CodiceBarra, and only iErrore,
            ' if GetRecord fills it, tells them apart.
            If DT Is Nothing OrElse DT.Rows.Count = 0 Then Exit Sub

            ' Only the first row is read. Each column is converted with CStr, CDbl, CDate or CInt,
            ' so a DBNull or a value of the wrong kind throws out of the constructor, except in the
            ' four load and unload dates: they stay null until the first load or unload
            ' (Frm_Strumenti_Inizializza_Articoli stores them so) and are then left at Nothing.
            ' When a string is converted to a number or a date, it is parsed with the current culture.
            CodiceBarra = CStr(DT.Rows(0).Item("CodiceBarra"))
            CodiceFornitore = CStr(DT.Rows(0).Item("CodiceFornitore"))
            CodiceCategoria = CStr(DT.Rows(0).Item("CodiceCategoria"))
            Descrizione = CStr(DT.Rows(0).Item("Descrizione"))
            Descrizione2 = CStr(DT.Rows(0).Item("Descrizione2"))
            FkFornitore = CDbl(DT.Rows(0).Item("FkFornitore"))
            Fornitore = CStr(DT.Rows(0).Item("Fornitore"))
            Colore = CStr(DT.Rows(0).Item("Colore"))
            FkUm = CStr(DT.Rows(0).Item("FkUm"))
            TipoUm = CStr(DT.Rows(0).Item("TipoUm"))
            QtaUnitaria = CDbl(DT.Rows(0).Item("QtaUnitaria"))
            If Not IsDBNull(DT.Rows(0).Item("DataPrimoCarico")) Then DataPrimoCarico = CDate(DT.Rows(0).Item("DataPrimoCarico"))
            If Not IsDBNull(DT.Rows(0).Item("DataprimoScarico")) Then DataprimoScarico = CDate(DT.Rows(0).Item("DataprimoScarico"))
            If Not IsDBNull(DT.Rows(0).Item("DataUltimoCarico")) Then DataUltimoCarico = CDate(DT.Rows(0).Item("DataUltimoCarico"))
            If Not IsDBNull(DT.Rows(0).Item("DataUltimoScarico")) Then DataUltimoScarico = CDate(DT.Rows(0).Item("DataUltimoScarico"))
            Giacenza = CDbl(DT.Rows(0).Item("Giacenza"))
            Impegno = CDbl(DT.Rows(0).Item("Impegno"))
            ' CInt rounds half to even, so a stored count of 2.5 would become 2 and one of 3.5
            ' would become 4.
            NumeroCarichi = CInt(DT.Rows(0).Item("NumeroCarichi"))
            NumeroScarichi = CInt(DT.Rows(0).Item("NumeroScarichi"))
            Imponibile_Vendita = CDbl(DT.Rows(0).Item("Imponibile_Vendita"))
            CodiceIva_Vendita = CStr(DT.Rows(0).Item("CodiceIva_Vendita"))
            AliquotaIva_Vendita = CDbl(DT.Rows(0).Item("AliquotaIva_Vendita"))
            Prezzo_Vendita = CDbl(DT.Rows(0).Item("Prezzo_Vendita"))
            Imponibile_Acquisto = CDbl(DT.Rows(0).Item("Imponibile_Acquisto"))
            CodiceIva_Acquisto = CStr(DT.Rows(0).Item("CodiceIva_Acquisto"))
            AliquotaIva_Acquisto = CDbl(DT.Rows(0).Item("AliquotaIva_Acquisto"))
            Prezzo_Acquisto = CDbl(DT.Rows(0).Item("Prezzo_Acquisto"))
            ImponibileMedio_Vendita = CDbl(DT.Rows(0).Item("ImponibileMedio_Vendita"))
            ImponibileMedio_Acquisto = CDbl(DT.Rows(0).Item("ImponibileMedio_Acquisto"))
            Note = CStr(DT.Rows(0).Item("Note"))
            DataIns = CDate(DT.Rows(0).Item("DataIns"))
            DataMod = CDate(DT.Rows(0).Item("DataMod"))
            Idutente = CInt(DT.Rows(0).Item("Idutente"))
            utente = CStr(DT.Rows(0).Item("utente"))
            IdutenteMod = CInt(DT.Rows(0).Item("IdutenteMod"))
            UtenteMod = CStr(DT.Rows(0).Item("UtenteMod"))
        End Sub
        ''' <summary>
        ''' ianno is passed through untouched together with the literal table name; how the year is
        ''' used is left to Dbbind.
        ''' </summary>
        Public Function GetSchemaSQL(ByVal ianno As Integer, ByRef iErr As String) As DataTable
            Return Query.Application.Dbbind.GetSchemaSQL("MAG_ARTICOLI", ianno, iErr)
        End Function
        ''' <summary>
        ''' Takes the filter object as a parameter instead of using Me, so any instance, even a
        ''' blank one, can run a query for another object. iOrderBy goes through as given, and the
        ''' constructor passes an empty one.
        ''' </summary>
        Public Function _GetRecord(ByVal iClasse As MAG_ARTICOLI, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
            Dim oDato As New DATABASE.Query.DATI.MAG.ARTICOLI
            Return oDato.GetRecord(iClasse, iOrderBy, iErr)
        End Function

        ''' <summary>
        ''' iCampo, iWhere and iGroupBy are forwarded unchanged, and the table returned is whatever
        ''' GetParametrico builds from them.
        ''' </summary>
        Public Function _GetParametrico(ByVal iCampo As String, ByVal iWhere As String, ByVal iGroupBy As String, ByRef iErrore As String) As DataTable
            Dim CDati As New DATABASE.Query.DATI.MAG.ARTICOLI
            Return CDati.GetParametrico(iCampo, iWhere, iGroupBy, iErrore)
        End Function

        ''' <summary>
        ''' Uses the same literal table name as GetSchemaSQL, so both strings must change together
        ''' if the table is renamed.
        ''' </summary>
        Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
            Return Query.Application.Dbbind.InsertMassivo(iDT, "MAG_ARTICOLI", Err)
        End Function

    End Class


End Namespace
