' Maps an order header: public fields hold the header columns, a constructor loads them from the
' first row returned by Query.DATI.TBL.Ordini_Testa, and pass-through methods call the same query
' class. Each method creates its own query object and takes the record or code it works on as an
' argument, so no state is shared between calls. Bulk loading goes through _GetSchema, then
' _InsertMassivo, and failures come back as a False result or an iErr string.
Imports System.Data
Imports SCS = CALRIRIA.STRUTTURE
Imports CALRIRIA.DATABASE.Query.Application

Namespace Mapping.DATI.TBL
    Public Class TBL_ORDINI_TESTA
        Public CodOrdine As String
        Public FkStato As Int32
        Public Note As String
        Public IDUtenteIns As Int32
        Public Datains As Date
        Public DataMod As Date
        Public IDUtenteMod As Int32

        ''' <summary>
        ''' Leaves every field at its unset marker: empty strings, -1 for state and user ids, and
        ''' Nothing (DateTime.MinValue) for the dates.
        ''' </summary>
        Public Sub New()
            Me.CodOrdine = ""
            Me.FkStato = -1
            Me.Note = ""
            Me.IDUtenteIns = -1
            Me.Datains = Nothing
            Me.DataMod = Nothing
            Me.IDUtenteMod = -1

            Me.CodOrdine = ""
            Me.FkStato = -1
            Me.Note = ""
            Me.IDUtenteIns = -1
            Me.Datains = Nothing
            Me.DataMod = Nothing
            Me.IDUtenteMod = -1
        End Sub

        ''' <summary>
        ''' CodOrdine is assigned before the lookup because Me is the record that GetRecord
        ''' receives. When nothing comes back, every field except CodOrdine stays at its marker.
        ''' </summary>
        Public Sub New(iCodOrdine As String, ByRef iErrore As String)
            Me.CodOrdine = ""
            Me.FkStato = -1
            Me.Note = ""
            Me.IDUtenteIns = -1
            Me.Datains = Nothing
            Me.DataMod = Nothing
            Me.IDUtenteMod = -1

            Me.CodOrdine = iCodOrdine

            Dim CDati As New Query.DATI.TBL.Ordini_Testa

            Dim Dt As DataTable = CDati.GetRecord(Me, "", iErrore)
            If Dt Is Nothing OrElse Dt.Rows.Count = 0 Then
                Exit Sub
            End If

            ' Unlike the order-line loader, this one overwrites CodOrdine with the stored value. A
            ' DBNull in any column makes the matching cast throw.
            Me.CodOrdine = CStr(Dt.Rows(0)("CodOrdine"))
            Me.FkStato = CInt(Dt.Rows(0)("FkStato"))
            Me.Note = CStr(Dt.Rows(0)("Note"))
            Me.IDUtenteIns = CInt(Dt.Rows(0)("IDUtenteIns"))
            Me.Datains = CDate(Dt.Rows(0)("Datains"))
            Me.DataMod = CDate(Dt.Rows(0)("DataMod"))
            Me.IDUtenteMod = CInt(Dt.Rows(0)("IDUtenteMod"))
        End Sub

        Public Function _GetRecord(iClasse As TBL_ORDINI_TESTA, iOrderBy As String, ByRef iErr As String) As DataTable
            Dim CDati As New Query.DATI.TBL.Ordini_Testa
            Return CDati.GetRecord(iClasse, iOrderBy, iErr)
        End Function
        ''' <summary>
        ''' Returns the result of GetRecordViewOrdini for iClasse, ordered by iOrderBy.
        ''' </summary>
        Public Function _GetRecordViewPrenotazioni(iClasse As TBL_ORDINI_TESTA, iOrderBy As String, ByRef iErr As String) As DataTable
            Dim CDati As New Query.DATI.TBL.Ordini_Testa
            Return CDati.GetRecordViewOrdini(iClasse, iOrderBy, iErr)
        End Function

        Public Function _GetSchema(ByRef DtSchema As DataTable, ByRef iErrore As String) As Boolean
            ' A failure while adding columns returns False and leaves iErrore unchanged.
            Try
                DtSchema = New DataTable("TBL_ORDINI_TESTA")
                DtSchema.Columns.Add("CodOrdine", GetType(System.String))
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
            ' The target name matches the DataTable name built by _GetSchema.
            ris = Dbbind.InsertMassivo(iDT, "TBL_ORDINI_TESTA", Err)
            Return ris
        End Function

        Public Function _insert(iClasse As TBL_ORDINI_TESTA, ByRef iErr As String) As Boolean
            Dim CDati As New Query.DATI.TBL.Ordini_Testa
            Return CDati._Insert(iClasse, iErr)
        End Function

        ''' <summary>
        ''' Deletes by booking code through the query class, so the caller needs only the booking's
        ''' code, not the order's.
        ''' </summary>
        Public Function _CancellaOrdineDaPrenotazione(iCodicePrenotazione As String, ByRef iErr As String) As Boolean
            Dim CDati As New Query.DATI.TBL.Ordini_Testa
            Return CDati._CancellaDaPrenotazione(iCodicePrenotazione, iErr)
        End Function

    End Class

End Namespace
