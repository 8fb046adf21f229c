' Maps one booking line and adds a master-detail save to the same pass-through pattern the other
' table classes use. The loading constructor reads the first row that
' Query.DATI.TBL.Prenotazioni_Righe returns for a booking code, and clears that code when nothing
' is found. _SetUpdateMasterDetail takes the booking and the changing user from the two
' properties. It stamps the caller's rows, deletes the booking's stored lines through
' _CancellaByCodicePranotazione, then writes the table through _InsertMassivo. That table must
' carry the columns built by _GetSchema, because rows are stamped and inserted by column name.
Imports System.Data
Imports SCS = CALRIRIA.STRUTTURE
Imports CALRIRIA.DATABASE.Query.Application

Namespace Mapping.DATI.TBL

    Public Class TBL_PRENOTAZIONI_RIGHE
        Public CodPrenotazione As String
        Public IdRiga As Int32
        Public CodISBN As String
        Public Qta As Int32
        Public Prezzo As Double
        Public FkStato As Int32
        Public DataPrenotazione As Date
        Public DataOrdine As Date
        Public DataRicevuto As Date
        Public DataConsegna As Date
        Public Note As String
        Public IDUtenteIns As Int32
        Public Datains As Date
        Public DataMod As Date
        Public IDUtenteMod As Int32

        ''' <summary>
        ''' Unset markers: -1 for ids, quantity, state and users, empty strings, 0 for the price,
        ''' and Nothing (DateTime.MinValue) for the dates.
        ''' </summary>
        Public Sub New()
            Me.CodPrenotazione = ""
            Me.IdRiga = -1
            Me.CodISBN = ""
            Me.Qta = -1
            Me.Prezzo = 0
            Me.FkStato = -1
            Me.DataPrenotazione = Nothing
            Me.DataOrdine = Nothing
            Me.DataRicevuto = Nothing
            Me.DataConsegna = Nothing
            Me.Note = ""
            Me.IDUtenteIns = -1
            Me.Datains = Nothing
            Me.DataMod = Nothing
            Me.IDUtenteMod = -1

            Me.CodPrenotazione = ""
            Me.IdRiga = -1
            Me.CodISBN = ""
            Me.Qta = -1
            Me.Prezzo = 0
            Me.FkStato = -1
            Me.DataPrenotazione = Nothing
            Me.DataOrdine = Nothing
            Me.DataRicevuto = Nothing
            Me.DataConsegna = Nothing
            Me.Note = ""
            Me.IDUtenteIns = -1
            Me.Datains = Nothing
            Me.DataMod = Nothing
            Me.IDUtenteMod = -1
        End Sub

        ''' <summary>
        ''' Loads the first line found for iCodicePrenotazione. The code is set before GetRecord
        ''' because Me is the record passed to it. If the query yields Nothing or no rows, the code
        ''' is reset to an empty string, so an empty CodPrenotazione after construction means no
        ''' line was found.
        ''' </summary>
        Public Sub New(iCodicePrenotazione As String, ByRef iErrore As String)
            Me.CodPrenotazione = ""
            Me.IdRiga = -1
            Me.CodISBN = ""
            Me.Qta = -1
            Me.Prezzo = 0
            Me.FkStato = -1
            Me.DataPrenotazione = Nothing
            Me.DataOrdine = Nothing
            Me.DataRicevuto = Nothing
            Me.DataConsegna = Nothing
            Me.Note = ""
            Me.IDUtenteIns = -1
            Me.Datains = Nothing
            Me.DataMod = Nothing
            Me.IDUtenteMod = -1

            Me.CodPrenotazione = iCodicePrenotazione

            Dim CDati As New Query.DATI.TBL.Prenotazioni_Righe

            Dim Dt As DataTable = CDati.GetRecord(Me, "", iErrore)
            If Dt Is Nothing OrElse Dt.Rows.Count = 0 Then
                Me.CodPrenotazione = ""
                Exit Sub
            End If
            ' Only the first row is read, and the casts throw on DBNull. The reservation, order,
            ' receipt and delivery dates keep their defaults when DBNull.
            Me.CodPrenotazione = CStr(Dt.Rows(0)("CodPrenotazione"))
            Me.IdRiga = CInt(Dt.Rows(0)("IdRiga"))
            Me.CodISBN = CStr(Dt.Rows(0)("CodISBN"))
            Me.Qta = CInt(Dt.Rows(0)("Qta"))
            Me.Prezzo = CDbl(Dt.Rows(0)("Prezzo"))
            Me.DataPrenotazione = If(IsDBNull(Dt.Rows(0)("DataPrenotazione")), Nothing, CDate(Dt.Rows(0)("DataPrenotazione")))
            Me.DataOrdine = If(IsDBNull(Dt.Rows(0)("DataOrdine")), Nothing, CDate(Dt.Rows(0)("DataOrdine")))
            Me.DataRicevuto = If(IsDBNull(Dt.Rows(0)("DataRicevuto")), Nothing, CDate(Dt.Rows(0)("DataRicevuto")))
            Me.DataConsegna = If(IsDBNull(Dt.Rows(0)("DataConsegna")), Nothing, CDate(Dt.Rows(0)("DataConsegna")))
            Me.FkStato = CInt(Dt.Rows(0)("FkStato"))
            Me.Note = CStr(Dt.Rows(0)("Note"))
            Me.IDUtenteIns = CInt(Dt.Rows(0)("IDUtenteIns"))
            Me.Datains = CDate(Dt.Rows(0)("Datains"))
            Me.DataMod = CDate(Dt.Rows(0)("DataMod"))
            Me.IDUtenteMod = CInt(Dt.Rows(0)("IDUtenteMod"))
        End Sub

        Public Function _GetRecord(iClasse As TBL_PRENOTAZIONI_RIGHE, iOrderBy As String, ByRef iErr As String) As DataTable
            Dim CDati As New Query.DATI.TBL.Prenotazioni_Righe
            Return CDati.GetRecord(iClasse, iOrderBy, iErr)
        End Function
        ''' <summary>
        ''' Returns the view rows that GetRecordViewPrenotazioni selects for iClasse.
        ''' </summary>
        Public Function _GetRecordViewPrenotazioni(iClasse As TBL_PRENOTAZIONI_RIGHE, iOrderBy As String, ByRef iErr As String) As DataTable
            Dim CDati As New Query.DATI.TBL.Prenotazioni_Righe
            Return CDati.GetRecordViewPrenotazioni(iClasse, iOrderBy, iErr)
        End Function

        Public Function _GetSchema(ByRef DtSchema As DataTable, ByRef iErrore As String) As Boolean
            Try
                ' The DataTable name is the same string that _InsertMassivo passes as its target,
                ' which keeps a schema table paired with its destination.
                DtSchema = New DataTable("TBL_PRENOTAZIONE_RIGHE")
                DtSchema.Columns.Add("CodPrenotazione", GetType(System.String))
                DtSchema.Columns.Add("IdRiga", GetType(System.Int32))
                DtSchema.Columns.Add("CodISBN", GetType(System.String))
                DtSchema.Columns.Add("Qta", GetType(System.Int32))
                DtSchema.Columns.Add("Prezzo", GetType(System.Double))
                DtSchema.Columns.Add("FkStato", GetType(System.Int32))
                DtSchema.Columns.Add("DataPrenotazione", GetType(Date))
                DtSchema.Columns.Add("DataOrdine", GetType(Date))
                DtSchema.Columns.Add("DataRicevuto", GetType(Date))
                DtSchema.Columns.Add("DataConsegna", GetType(Date))
                DtSchema.Columns.Add("Note", GetType(String))
                DtSchema.Columns.Add("IDUtenteIns", GetType(System.Int32))
                DtSchema.Columns.Add("Datains", GetType(Date))
                DtSchema.Columns.Add("DataMod", GetType(Date))
                DtSchema.Columns.Add("IDUtenteMod", GetType(System.Int32))
            Catch ex As Exception
                ' Any exception while adding columns returns False without setting iErrore.
                Return False
            End Try
            Return True
        End Function

        Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
            Dim ris As Boolean
            ris = Dbbind.InsertMassivo(iDT, "TBL_PRENOTAZIONE_RIGHE", Err)
            Return ris
        End Function

        Public Function _insert(iClasse As TBL_PRENOTAZIONI_RIGHE, ByRef iErr As String) As Boolean
            Dim CDati As New Query.DATI.TBL.Prenotazioni_Righe
            Return CDati._Insert(iClasse, iErr)
        End Function

        ''' <summary>
        ''' Passes the whole instance, so the query class picks the key and state fields it needs.
        ''' </summary>
        Public Function _UpdateStato(iClasse As TBL_PRENOTAZIONI_RIGHE, ByRef iErr As String) As Boolean
            Dim CDati As New Query.DATI.TBL.Prenotazioni_Righe
            Return CDati._UpdateStato(iClasse, iErr)
        End Function

        ''' <summary>
        ''' Deletes by booking code through the query class; _SetUpdateMasterDetail depends on it to
        ''' clear the booking before inserting again.
        ''' </summary>
        Public Function _CancellaByCodicePranotazione(iCodicePrenotazione As String, ByRef iErr As String) As Boolean
            Dim CDati As New Query.DATI.TBL.Prenotazioni_Righe
            Return CDati._CancellaByCodicePrenotazione(iCodicePrenotazione, iErr)
        End Function

        ''' <summary>The booking whose lines _SetUpdateMasterDetail replaces.</summary>
        Public Property GetCodPrenotazione As String
            Get
                Return CodPrenotazione
            End Get
            Set(value As String)
                CodPrenotazione = value
            End Set
        End Property

        ''' <summary>The user recorded as the one who changed the lines.</summary>
        Public Property GetIDUtenteMod As Int32
            Get
                Return IDUtenteMod
            End Get
            Set(value As Int32)
                IDUtenteMod = value
            End Set
        End Property

        ''' <summary>
        ''' Replaces the lines of booking iClasse.GetCodPrenotazione with the rows of iDtRighe (columns as
        ''' _GetSchema), stamped with iClasse.GetIDUtenteMod and the current time as the change. With no
        ''' table (an edit that built no lines) the saved lines stay as they are.
        ''' </summary>
        Public Function _SetUpdateMasterDetail(iClasse As TBL_PRENOTAZIONI_RIGHE, iDtRighe As DataTable, ByRef iErr As String, iOrderBy As String) As Boolean
            ' Nothing and an empty table behave differently: Nothing returns True before any
            ' delete, while a table with zero rows still goes through the delete and is then
            ' passed to _InsertMassivo.
            If iDtRighe Is Nothing Then Return True
            ' For example, with three rows of which one is marked Deleted, two rows get the code,
            ' user and time; then the stored lines are deleted and the whole table goes to
            ' _InsertMassivo.
            For Each r As DataRow In iDtRighe.Rows
                ' Reading or writing a field of a row marked Deleted throws
                ' DeletedRowInaccessibleException, so those rows are left unstamped.
                If r.RowState = DataRowState.Deleted Then Continue For
                ' Every row is put on the target booking whatever code it held before, so rows
                ' copied from another booking are saved under this one.
                r("CodPrenotazione") = iClasse.GetCodPrenotazione
                r("IDUtenteMod") = iClasse.GetIDUtenteMod
                ' Now is read once per row, so rows stamped in one call can differ by a few ticks
                ' in DataMod.
                r("DataMod") = Now
            Next
            ' The delete runs first. If it returns False the method stops with iErr from the query
            ' and nothing is inserted; otherwise the insert's result becomes the method's result.
            If Not _CancellaByCodicePranotazione(iClasse.GetCodPrenotazione, iErr) Then Return False
            Return _InsertMassivo(iDtRighe, iErr)
        End Function

    End Class


End Namespace
