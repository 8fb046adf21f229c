' Maps one order line: public fields hold the columns read from and written to the order-lines
' table, and each data operation is handed to a new Query.DATI.TBL.Ordini_Righe object or, for
' bulk loads, to Dbbind.InsertMassivo. The loading constructor fills only part of the fields, from
' the first row that query returns. The other methods take their filter or record as arguments, so
' they can be called on any instance, including one built with New(). A bulk insert needs a
' DataTable from _GetSchema, filled by column name, before _InsertMassivo is called. Errors come
' back as ByRef strings and Boolean results, but a cast in the constructor can still throw.
Imports System.Data
Imports SCS = CALRIRIA.STRUTTURE
Imports CALRIRIA.DATABASE.Query.Application

Namespace Mapping.DATI.TBL

    Public Class TBL_ORDINI_RIGHE
        Public CodOrdine As String
        Public CodPrenotazione As String
        ''' <summary>
        ''' Stays at -1 after either constructor; the loading constructor never reads it from the
        ''' row.
        ''' </summary>
        Public IdRiga As Int32
        Public CodISBN As String
        Public QtaOrd As Int32
        Public QtaRic As Int32
        Public Prezzo As Double
        Public FkStato As Int32
        Public DataOrdine As Date
        Public DataRicevuto As Date
        Public DataConsegna As Date
        Public Note As String
        Public IDUtenteIns As Int32
        Public Datains As Date
        Public DataMod As Date
        Public IDUtenteMod As Int32
        ''' <summary>
        ''' Set only by the loading constructor, which falls back to False when the value cannot be
        ''' read.
        ''' </summary>
        Public isStampato As Boolean
        Public DataStampa As Date

        ''' <summary>
        ''' Assigns the unset markers: -1 for integer ids, quantities, state and users, empty
        ''' strings, 0 for the price, False for the printed flag, and Nothing for dates, which for a
        ''' Date is DateTime.MinValue rather than a null.
        ''' </summary>
        Public Sub New()
            Me.CodOrdine = ""
            Me.CodPrenotazione = ""
            Me.IdRiga = -1
            Me.CodISBN = ""
            Me.QtaOrd = -1
            Me.QtaRic = -1
            Me.Prezzo = 0
            Me.FkStato = -1
            Me.DataOrdine = Nothing
            Me.DataRicevuto = Nothing
            Me.DataConsegna = Nothing
            Me.Note = ""
            Me.IDUtenteIns = -1
            Me.Datains = Nothing
            Me.DataMod = Nothing
            Me.IDUtenteMod = -1
            Me.isStampato = False
            Me.DataStampa = Nothing

            Me.CodOrdine = ""
            Me.CodPrenotazione = ""
            Me.IdRiga = -1
            Me.CodISBN = ""
            Me.QtaOrd = -1
            Me.QtaRic = -1
            Me.Prezzo = 0
            Me.FkStato = -1
            Me.DataOrdine = Nothing
            Me.DataRicevuto = Nothing
            Me.DataConsegna = Nothing
            Me.Note = ""
            Me.IDUtenteIns = -1
            Me.Datains = Nothing
            Me.DataMod = Nothing
            Me.IDUtenteMod = -1
            Me.isStampato = False
            Me.DataStampa = Nothing
        End Sub

        ''' <summary>
        ''' Loads the line for iCodOrdine. Fields start at the same markers as New(), then CodOrdine
        ''' is set before Me is handed to GetRecord, so the lookup gets an instance in which only
        ''' the order code differs from the defaults. If the query returns Nothing or no rows, the
        ''' instance keeps those markers with CodOrdine set, and iErrore holds whatever GetRecord
        ''' wrote.
        ''' </summary>
        Public Sub New(iCodOrdine As String, ByRef iErrore As String)
            Me.CodOrdine = ""
            Me.CodPrenotazione = ""
            Me.IdRiga = -1
            Me.CodISBN = ""
            Me.QtaOrd = -1
            Me.QtaRic = -1
            Me.Prezzo = 0
            Me.FkStato = -1
            Me.DataOrdine = Nothing
            Me.DataRicevuto = Nothing
            Me.DataConsegna = Nothing
            Me.Note = ""
            Me.IDUtenteIns = -1
            Me.Datains = Nothing
            Me.DataMod = Nothing
            Me.IDUtenteMod = -1
            Me.isStampato = False
            Me.DataStampa = Nothing

            Me.CodOrdine = iCodOrdine

            Dim CDati As New Query.DATI.TBL.Ordini_Righe

            ' An empty order-by string asks for no ordering, so when an order has several lines
            ' the row taken below is whichever the query returns first.
            Dim Dt As DataTable = CDati.GetRecord(Me, "", iErrore)
            If Dt Is Nothing OrElse Dt.Rows.Count = 0 Then
                Exit Sub
            End If

            ' Only CodPrenotazione, FkStato, Note and the insert and change audit fields are
            ' copied from the first row. IdRiga, CodISBN, the quantities, the price and the order,
            ' receipt and delivery dates keep their markers. CStr, CInt and CDate throw
            ' InvalidCastException on a DBNull column, so a null in any of these ends the
            ' constructor with an exception.
            Me.CodPrenotazione = CStr(Dt.Rows(0)("CodPrenotazione"))
            Me.FkStato = CInt(Dt.Rows(0)("FkStato"))
            Me.Note = CStr(Dt.Rows(0)("Note"))
            Me.IDUtenteIns = CInt(Dt.Rows(0)("IDUtenteIns"))
            Me.Datains = CDate(Dt.Rows(0)("Datains"))
            Me.DataMod = CDate(Dt.Rows(0)("DataMod"))
            Me.IDUtenteMod = CInt(Dt.Rows(0)("IDUtenteMod"))
            ' Wrapped in Try because the column may be absent from the result or hold DBNull.
            ' Either case makes the read throw, and the flag then falls back to False instead of
            ' aborting the load.
            Try
                Me.isStampato = Convert.ToBoolean(Dt.Rows(0).Item("isStampato"))
            Catch ex As Exception
                Me.isStampato = False
            End Try
            Try
                ' Same fallback for the print date: a missing column, DBNull or an unconvertible
                ' value leaves Nothing, that is DateTime.MinValue.
                Me.DataStampa = CDate(Dt.Rows(0).Item("DataStampa"))
            Catch ex As Exception
                Me.DataStampa = Nothing
            End Try
        End Sub

        ''' <summary>
        ''' Works on iClasse, not Me. The constructor treats a Nothing result and an empty one alike
        ''' as not found.
        ''' </summary>
        Public Function _GetRecord(iClasse As TBL_ORDINI_RIGHE, iOrderBy As String, ByRef iErr As String) As DataTable
            Dim CDati As New Query.DATI.TBL.Ordini_Righe
            Return CDati.GetRecord(iClasse, iOrderBy, iErr)
        End Function

        ''' <summary>
        ''' Both strings are forwarded unchanged to GetElencoDateOrdine; nothing here checks
        ''' iWhereFkStati or iOrderBy.
        ''' </summary>
        Public Function _GetDAteOrdine(iOrderBy As String, iWhereFkStati As String, ByRef iErr As String) As DataTable
            Dim CDati As New Query.DATI.TBL.Ordini_Righe
            Return CDati.GetElencoDateOrdine(iOrderBy, iWhereFkStati, iErr)

        End Function

        ''' <summary>
        ''' Returns a String, not a table: the order code that the query class links to
        ''' iCodicePrenotazione.
        ''' </summary>
        Public Function _GetCodiceOrdineDaPrenotazione(iCodicePrenotazione As String, iOrderBy As String, ByRef iErr As String) As String
            Dim CDati As New Query.DATI.TBL.Ordini_Righe
            Return CDati.GetCodiceOrdineDaPrenotazione(iCodicePrenotazione, iOrderBy, iErr)
        End Function

        Public Function _GetRecordViewOrdini_DistrProm(iDistrProm As String, SoloNonOrdinati As Boolean, iZona As String, iDataOrdine As String, iFkStato As Int32, iOrderBy As String, ByRef iErr As String) As DataTable
            Dim CDati As New Query.DATI.TBL.Ordini_Righe
            Return CDati.GetRecordViewOrdini_DistrProm(iDistrProm, SoloNonOrdinati, iZona, iDataOrdine, iFkStato, iOrderBy, iErr)
        End Function

        Public Function _GetRecordViewOrdini_LibriByCodiceDistributore(iCodiceDistributore As String, iOrderBy As String, ByRef iErr As String) As DataTable
            Dim CDati As New Query.DATI.TBL.Ordini_Righe
            Return CDati.GetRecordViewOrdiniLibri_DaCodiceDistributore(iCodiceDistributore, iOrderBy, iErr)
        End Function

        ''' <summary>
        ''' Empty table for bulk inserts. DisPro, Coded and CodAgenziaAlnerel have no field in this
        ''' class, and isStampato and DataStampa have no column here. Rows for this table must
        ''' therefore be filled by column name, not copied from an instance.
        ''' </summary>
        Public Function _GetSchema(ByRef DtSchema As DataTable, ByRef iErrore As String) As Boolean
            ' An exception while building the columns returns False without writing iErrore, so
            ' callers must test the result rather than the error text. DtSchema is replaced by a
            ' new table on each call, which discards whatever the caller passed in.
            Try
                DtSchema = New DataTable("TBL_ORDINI_RIGHE")
                DtSchema.Columns.Add("CodOrdine", GetType(System.String))
                DtSchema.Columns.Add("CodPrenotazione", GetType(System.String))
                DtSchema.Columns.Add("IdRiga", GetType(System.Int32))
                DtSchema.Columns.Add("CodISBN", GetType(System.String))
                DtSchema.Columns.Add("QtaOrd", GetType(System.Int32))
                DtSchema.Columns.Add("QtaRic", GetType(System.Int32))
                DtSchema.Columns.Add("Prezzo", GetType(System.Double))
                DtSchema.Columns.Add("FkStato", GetType(System.Int32))
                DtSchema.Columns.Add("DataOrdine", GetType(Date))
                DtSchema.Columns.Add("DataRicevuto", GetType(Date))
                DtSchema.Columns.Add("DataConsegna", GetType(Date))
                DtSchema.Columns.Add("Note", GetType(String))
                DtSchema.Columns.Add("DisPro", GetType(String))
                DtSchema.Columns.Add("Coded", GetType(Double))
                DtSchema.Columns.Add("CodAgenziaAlnerel", GetType(String))
                DtSchema.Columns.Add("IDUtenteIns", GetType(System.Int32))
                DtSchema.Columns.Add("Datains", GetType(Date))
                DtSchema.Columns.Add("DataMod", GetType(Date))
                DtSchema.Columns.Add("IDUtenteMod", GetType(System.Int32))
            Catch ex As Exception
                Return False
            End Try
            Return True
        End Function

        Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
            Dim ris As Boolean
            ' The target name is the same as the DataTable name from _GetSchema. The result and
            ' any message in Err come straight from Dbbind.InsertMassivo.
            ris = Dbbind.InsertMassivo(iDT, "TBL_ORDINI_RIGHE", Err)
            Return ris
        End Function

        ''' <summary>
        ''' Single-row counterpart of _InsertMassivo; the result and iErr come from
        ''' Ordini_Righe._Insert.
        ''' </summary>
        Public Function _insert(iClasse As TBL_ORDINI_RIGHE, ByRef iErr As String) As Boolean
            Dim CDati As New Query.DATI.TBL.Ordini_Righe
            Return CDati._Insert(iClasse, iErr)
        End Function

        ''' <summary>
        ''' Only the ISBN and user id are forwarded, so which rows get a print date is decided by
        ''' the query class and not by this instance's fields.
        ''' </summary>
        Public Function _UpdateDataStampa(iCodIsbn As String, iidUtente As Int32, ByRef iErr As String) As Boolean
            Dim CDati As New Query.DATI.TBL.Ordini_Righe
            Return CDati._UpdateDataStampa(iCodIsbn, iidUtente, iErr)
        End Function


    End Class


End Namespace
