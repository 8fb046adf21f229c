' Maps a booking header keyed by booking code that also carries a CodFisDocente value. Every read
' and write is forwarded to Query.DATI.TBL.Prenotazioni_Testa, except the bulk insert, which goes
' to Dbbind.InsertMassivo. The loading constructor fills the fields from the first row found for a
' code. The other methods take their record or code as arguments, so one instance can make calls
' for any booking. For bulk loads, _GetSchema builds the table whose name _InsertMassivo uses as
' its target.
Imports System.Data
Imports SCS = CALRIRIA.STRUTTURE
Imports CALRIRIA.DATABASE.Query.Application
Namespace Mapping.DATI.TBL
    Public Class TBL_PRENOTAZIONI_TESTA
        Public CodPrenotazione As String
        Public CodFisDocente As String
        Public FkStato As Int32
        Public Note As String
        Public IDUtenteIns As Int32
        Public Datains As Date
        Public DataMod As Date
        Public IDUtenteMod As Int32

        ''' <summary>
        ''' Sets each field to its unset marker: empty strings, -1 for state and users, and Nothing
        ''' (DateTime.MinValue) for the dates.
        ''' </summary>
        Public Sub New()
            Me.CodPrenotazione = ""
            Me.CodFisDocente = ""
            Me.FkStato = -1
            Me.Note = ""
            Me.IDUtenteIns = -1
            Me.Datains = Nothing
            Me.DataMod = Nothing
            Me.IDUtenteMod = -1


            Me.CodPrenotazione = ""
            Me.CodFisDocente = ""
            Me.FkStato = -1
            Me.Note = ""
            Me.IDUtenteIns = -1
            Me.Datains = Nothing
            Me.DataMod = Nothing
            Me.IDUtenteMod = -1

        End Sub

        ''' <summary>
        ''' The code is set before GetRecord because Me is what the lookup receives. When nothing is
        ''' found the other fields stay at their markers, but unlike the booking-line loader
        ''' CodPrenotazione keeps the requested code. A miss therefore shows in iErrore or in a
        ''' field such as Datains, not in the code.
        ''' </summary>
        Public Sub New(iCodicePrenotazione As String, ByRef iErrore As String)
            Me.CodPrenotazione = ""
            Me.CodFisDocente = ""
            Me.FkStato = -1
            Me.Note = ""
            Me.IDUtenteIns = -1
            Me.Datains = Nothing
            Me.DataMod = Nothing
            Me.IDUtenteMod = -1

            Me.CodPrenotazione = iCodicePrenotazione

            Dim CDati As New Query.DATI.TBL.Prenotazioni_Testa

            Dim Dt As DataTable = CDati.GetRecord(Me, "", iErrore)
            If Dt Is Nothing OrElse Dt.Rows.Count = 0 Then
                Exit Sub
            End If

            ' The stored code replaces the requested one. Each CStr, CInt and CDate throws on
            ' DBNull, CodFisDocente and Note included.
            Me.CodPrenotazione = CStr(Dt.Rows(0)("CodPrenotazione"))
            Me.CodFisDocente = CStr(Dt.Rows(0)("CodFisDocente"))

            Me.FkStato = CInt(Dt.Rows(0)("FkStato"))
            Me.Note = CStr(Dt.Rows(0)("Note"))
            Me.IDUtenteIns = CInt(Dt.Rows(0)("IDUtenteIns"))
            Me.Datains = CDate(Dt.Rows(0)("Datains"))
            Me.DataMod = CDate(Dt.Rows(0)("DataMod"))
            Me.IDUtenteMod = CInt(Dt.Rows(0)("IDUtenteMod"))
        End Sub

        Public Function _GetRecord(iClasse As TBL_PRENOTAZIONI_TESTA, iOrderBy As String, ByRef iErr As String) As DataTable
            Dim CDati As New Query.DATI.TBL.Prenotazioni_Testa
            Return CDati.GetRecord(iClasse, iOrderBy, iErr)
        End Function
        Public Function _GetRecordViewPrenotazioni(iClasse As TBL_PRENOTAZIONI_TESTA, iOrderBy As String, ByRef iErr As String) As DataTable
            Dim CDati As New Query.DATI.TBL.Prenotazioni_Testa
            Return CDati.GetRecordViewPrenotazioni(iClasse, iOrderBy, iErr)
        End Function

        Public Function _GetSchema(ByRef DtSchema As DataTable, ByRef iErrore As String) As Boolean
            Try
                ' The DataTable name matches the target that _InsertMassivo passes. Building the
                ' columns fails only through an exception, which returns False without setting
                ' iErrore.
                DtSchema = New DataTable("Prenotazioni_Testa")
                DtSchema.Columns.Add("CodPrenotazione", GetType(System.String))
                DtSchema.Columns.Add("CodFisDocente", GetType(System.String))
                DtSchema.Columns.Add("FkStato", GetType(System.Int32))
                DtSchema.Columns.Add("Note", GetType(System.String))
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
            ris = Dbbind.InsertMassivo(iDT, "Prenotazioni_Testa", Err)
            Return ris
        End Function

        Public Function _insert(iClasse As TBL_PRENOTAZIONI_TESTA, ByRef iErr As String) As Boolean
            Dim CDati As New Query.DATI.TBL.Prenotazioni_Testa
            Return CDati._Insert(iClasse, iErr)
        End Function

        ''' <summary>
        ''' Whole-record update through the query class, which decides which fields form the key.
        ''' </summary>
        Public Function _update(iClasse As TBL_PRENOTAZIONI_TESTA, ByRef iErr As String) As Boolean
            Dim CDati As New Query.DATI.TBL.Prenotazioni_Testa
            Return CDati._Update(iClasse, iErr)
        End Function
        ''' <summary>
        ''' Forwards the code to _CancellaByCodicePRenotazione; the result and iErr come from there.
        ''' </summary>
        Public Function _CancellaByCodicePrenotazione(iCodicePranotazione As String, ByRef iErr As String) As Boolean
            Dim CDati As New Query.DATI.TBL.Prenotazioni_Testa
            Return CDati._CancellaByCodicePRenotazione(iCodicePranotazione, iErr)
        End Function

    End Class

End Namespace
