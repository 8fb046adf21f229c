' Holds one teacher record as public fields and moves it between the database and the caller
' through Query.DATI.TBL.Docente. Each loading constructor first blanks every field. It then sets
' one key field and passes the object itself to Docente.GetRecord as the filter, and copies the
' first returned row column by column into the fields, converting dates, flags and the user id on
' the way. The query, insert, update and delete methods ignore the instance's own fields and
' forward their arguments to a fresh Docente, or to Dbbind for bulk insert, so even a blank
' instance works as the entry point. _GetSchema builds an empty DataTable whose column names and
' types mirror the fields.
Namespace Mapping.DATI.TBL


    Public Class TBL_DOCENTE

        Public Codice As String = ""
        Public Titolo As String = ""
        Public Nome As String = ""
        Public Cognome As String = ""
        Public Denominazione As String = ""
        Public Sesso As String = ""
        ''' <summary>
        ''' Nothing gives the default Date (midnight, 1 January of year 1). A missing or unparsable
        ''' birth date also leaves this value.
        ''' </summary>
        Public DataNascita As Date = Nothing
        Public ComuneNascita As String = ""
        Public ProvNascita As String = ""
        Public CodFis As String = ""
        Public CodiceGruppoMaterie As String = ""
        Public Materia As String = ""
        Public CodScuole_Scuole As String = ""
        Public Indirizzo As String = ""
        Public Comune As String = ""
        Public Prov As String = ""
        Public Cap As String = ""
        Public Telefono1 As String = ""
        Public TipoTelefono1 As String = ""
        Public Telefono2 As String = ""
        Public TipoTelefono2 As String = ""
        Public Email As String = ""
        Public GiornoLibero As String = ""
        Public Note As String = ""
        Public ISNote As Boolean = False
        Public xAlnerel As Boolean = False
        ''' <summary>
        ''' -1 stands for no loaded user. After a successful load it is always overwritten, because
        ''' a null IdUtente makes the constructor throw instead.
        ''' </summary>
        Public IdUtente As Integer = -1
        Public Utente As String = ""
        Public DAtaIns As Date = Nothing
        Public DataMod As Date = Nothing
        ''' <summary>
        ''' Assigning Nothing to a Boolean yields False, so this flag starts False like ISNote and
        ''' xAlnerel. This flag and DataOVHUpdated are read by the constructors but get no column in
        ''' _GetSchema.
        ''' </summary>
        Public isOVHUpdated As Boolean = Nothing
        Public DataOVHUpdated As Date = Nothing

        ''' <summary>
        ''' Resets every field to the same values as the field initializers. ISNote and xAlnerel end
        ''' up False.
        ''' </summary>
        Sub New()
            Codice = ""
            Titolo = ""
            Nome = ""
            Cognome = ""
            Denominazione = ""
            Sesso = ""
            DataNascita = Nothing
            ComuneNascita = ""
            ProvNascita = ""
            CodFis = ""
            CodiceGruppoMaterie = ""
            Materia = ""
            CodScuole_Scuole = ""
            Indirizzo = ""
            Comune = ""
            Prov = ""
            Cap = ""
            Telefono1 = ""
            TipoTelefono1 = ""
            Telefono2 = ""
            TipoTelefono2 = ""
            Email = ""
            GiornoLibero = ""
            Note = ""
            ISNote = Nothing
            xAlnerel = Nothing
            IdUtente = -1
            Utente = ""
            DAtaIns = Nothing
            DataMod = Nothing
            isOVHUpdated = Nothing
            DataOVHUpdated = Nothing
        End Sub

        ''' <summary>
        ''' Loads the teacher keyed by iCodice. Only row 0 of the result is used, and any further
        ''' rows are ignored. When nothing is found Codice is cleared, so an empty Codice after
        ''' construction means no record was loaded. The same holds if iCodice itself was empty and
        ''' no row came back.
        ''' </summary>
        Public Sub New(iCodice As String, ByRef iErrore As String)
            Me.Codice = ""
            Me.Titolo = ""
            Me.Nome = ""
            Me.Cognome = ""
            Me.Denominazione = ""
            Me.Sesso = ""
            Me.DataNascita = Nothing
            Me.ComuneNascita = ""
            Me.ProvNascita = ""
            Me.CodFis = ""
            Me.CodiceGruppoMaterie = ""
            Me.Materia = ""
            Me.CodScuole_Scuole = ""
            Me.Indirizzo = ""
            Me.Comune = ""
            Me.Prov = ""
            Me.Cap = ""
            Me.Telefono1 = ""
            Me.TipoTelefono1 = ""
            Me.Telefono2 = ""
            Me.TipoTelefono2 = ""
            Me.Email = ""
            Me.GiornoLibero = ""
            Me.Note = ""
            Me.ISNote = Nothing
            Me.xAlnerel = Nothing
            Me.IdUtente = -1
            Me.Utente = ""
            Me.DAtaIns = Nothing
            Me.DataMod = Nothing
            Me.isOVHUpdated = Nothing
            Me.DataOVHUpdated = Nothing

            ' --------------------------------------------------------- Popola proprietà se il record esiste 
            Me.Codice = iCodice
            ' When GetRecord is called, the object under construction has Codice as its only
            ' non-default value. It is passed with iFlagLike False and an empty iOrderBy, and
            ' iErrore goes straight through for the query to fill.
            Dim DO_Tabella As New Query.DATI.TBL.Docente

            Dim Dt_F As DataTable = DO_Tabella.GetRecord(Me, False, "", iErrore)

            ' A Nothing result and an empty table are handled alike: only Codice is reset, and
            ' every other field keeps the blank value set above.
            If Dt_F Is Nothing OrElse Dt_F.Rows.Count = 0 Then
                Me.Codice = ""

            Else
                ' Assigning the raw column value to a String throws when it is DBNull. The empty
                ' Catch then leaves Codice at iCodice rather than clearing it.
                Try
                    ' ----------------------------------------------------------------------------------------------------- Azzera la classe e popolala poi 
                    Me.Codice = Dt_F.Rows(0)("Codice")
                Catch ex As Exception
                End Try
                ' ToString turns DBNull into an empty string, so these text columns cannot fail on
                ' null values. They throw only if the result lacks a column of that name.
                Me.Titolo = Dt_F.Rows(0)("Titolo").ToString
                Me.Nome = Dt_F.Rows(0)("Nome").ToString
                Me.Cognome = Dt_F.Rows(0)("Cognome").ToString
                Me.Denominazione = Dt_F.Rows(0)("Denominazione").ToString
                Me.Sesso = Dt_F.Rows(0)("Sesso").ToString
                ' CDate of an empty or unparsable string throws. The exception is swallowed and
                ' DataNascita keeps the default Date. Going through ToString makes the parse
                ' follow the current culture's date format.
                Try
                    Me.DataNascita = CDate(Dt_F.Rows(0)("DataNascita").ToString)
                Catch ex As Exception
                End Try
                Me.ComuneNascita = Dt_F.Rows(0)("ComuneNascita").ToString
                Me.ProvNascita = Dt_F.Rows(0)("ProvNascita").ToString
                Me.CodFis = Dt_F.Rows(0)("CodFis").ToString
                Me.CodiceGruppoMaterie = Dt_F.Rows(0)("CodiceGruppoMaterie").ToString
                Me.Materia = Dt_F.Rows(0)("Materia").ToString
                Me.CodScuole_Scuole = Dt_F.Rows(0)("CodScuole_Scuole").ToString
                Me.Indirizzo = Dt_F.Rows(0)("Indirizzo").ToString
                Me.Comune = Dt_F.Rows(0)("Comune").ToString
                Me.Prov = Dt_F.Rows(0)("Prov").ToString
                Me.Cap = Dt_F.Rows(0)("Cap").ToString
                Me.Telefono1 = Dt_F.Rows(0)("Telefono1").ToString
                Me.TipoTelefono1 = Dt_F.Rows(0)("TipoTelefono1").ToString
                Me.Telefono2 = Dt_F.Rows(0)("Telefono2").ToString
                Me.TipoTelefono2 = Dt_F.Rows(0)("TipoTelefono2").ToString
                Me.Email = Dt_F.Rows(0)("Email").ToString
                Me.GiornoLibero = Dt_F.Rows(0)("GiornoLibero").ToString
                Me.Note = Dt_F.Rows(0)("Note").ToString
                ' ISNote, xAlnerel, IdUtente, DAtaIns and DataMod have no Try. A null in any of
                ' them makes CBool, CInt or CDate throw on "", and the exception leaves the
                ' constructor. Fields read before that point keep their loaded values.
                Me.ISNote = CBool(Dt_F.Rows(0)("ISNote").ToString)
                Me.xAlnerel = CBool(Dt_F.Rows(0)("xAlnerel").ToString)
                Me.IdUtente = CInt(Dt_F.Rows(0)("IdUtente").ToString)
                Me.Utente = Dt_F.Rows(0)("Utente").ToString
                Me.DAtaIns = CDate(Dt_F.Rows(0)("DAtaIns").ToString)
                Me.DataMod = CDate(Dt_F.Rows(0)("DataMod").ToString)
                ' Unlike the flags above, CBool here converts the raw value, not its text. A
                ' DBNull throws and the Catch sets the flag back to False, while a stored Boolean
                ' converts directly.
                Try
                    Me.isOVHUpdated = CBool(Dt_F.Rows(0)("isOVHUpdated"))
                Catch ex As Exception
                    Me.isOVHUpdated = Nothing
                End Try
                ' Same pattern for the date: a null or unconvertible value leaves the default Date
                ' instead of aborting the load.
                Try
                    Me.DataOVHUpdated = CDate(Dt_F.Rows(0)("DataOVHUpdated"))
                Catch ex As Exception
                    Me.DataOVHUpdated = Nothing
                End Try
            End If

        End Sub
        ''' <summary>
        ''' Loads a teacher by CodFis instead of Codice. Before GetRecord only CodFis is set and
        ''' Codice stays empty. On a hit CodFis is replaced by the stored value, and Codice comes
        ''' from the row, or stays empty if that column is null.
        ''' </summary>
        Public Sub New(iCodiceFiscale As String, iCodice As String, ByRef iErrore As String)
            Me.Codice = ""
            Me.Titolo = ""
            Me.Nome = ""
            Me.Cognome = ""
            Me.Denominazione = ""
            Me.Sesso = ""
            Me.DataNascita = Nothing
            Me.ComuneNascita = ""
            Me.ProvNascita = ""
            Me.CodFis = ""
            Me.CodiceGruppoMaterie = ""
            Me.Materia = ""
            Me.CodScuole_Scuole = ""
            Me.Indirizzo = ""
            Me.Comune = ""
            Me.Prov = ""
            Me.Cap = ""
            Me.Telefono1 = ""
            Me.TipoTelefono1 = ""
            Me.Telefono2 = ""
            Me.TipoTelefono2 = ""
            Me.Email = ""
            Me.GiornoLibero = ""
            Me.Note = ""
            Me.ISNote = Nothing
            Me.xAlnerel = Nothing
            Me.IdUtente = -1
            Me.Utente = ""
            Me.DAtaIns = Nothing
            Me.DataMod = Nothing
            Me.isOVHUpdated = Nothing
            Me.DataOVHUpdated = Nothing

            ' --------------------------------------------------------- Popola proprietà se il record esiste 
            Me.CodFis = iCodiceFiscale
            Dim DO_Tabella As New Query.DATI.TBL.Docente

            Dim Dt_F As DataTable = DO_Tabella.GetRecord(Me, False, "", iErrore)

            If Dt_F Is Nothing OrElse Dt_F.Rows.Count = 0 Then
                ' On a miss both key fields are cleared, so neither the looked-up CodFis nor any
                ' Codice survives.
                Me.Codice = ""
                Me.CodFis = ""

            Else
                Try
                    ' ----------------------------------------------------------------------------------------------------- Azzera la classe e popolala poi 
                    Me.Codice = Dt_F.Rows(0)("Codice")
                Catch ex As Exception
                End Try
                Me.Titolo = Dt_F.Rows(0)("Titolo").ToString
                Me.Nome = Dt_F.Rows(0)("Nome").ToString
                Me.Cognome = Dt_F.Rows(0)("Cognome").ToString
                Me.Denominazione = Dt_F.Rows(0)("Denominazione").ToString
                Me.Sesso = Dt_F.Rows(0)("Sesso").ToString
                Try
                    Me.DataNascita = CDate(Dt_F.Rows(0)("DataNascita").ToString)
                Catch ex As Exception
                End Try
                Me.ComuneNascita = Dt_F.Rows(0)("ComuneNascita").ToString
                Me.ProvNascita = Dt_F.Rows(0)("ProvNascita").ToString
                Me.CodFis = Dt_F.Rows(0)("CodFis").ToString
                Me.CodiceGruppoMaterie = Dt_F.Rows(0)("CodiceGruppoMaterie").ToString
                Me.Materia = Dt_F.Rows(0)("Materia").ToString
                Me.CodScuole_Scuole = Dt_F.Rows(0)("CodScuole_Scuole").ToString
                Me.Indirizzo = Dt_F.Rows(0)("Indirizzo").ToString
                Me.Comune = Dt_F.Rows(0)("Comune").ToString
                Me.Prov = Dt_F.Rows(0)("Prov").ToString
                Me.Cap = Dt_F.Rows(0)("Cap").ToString
                Me.Telefono1 = Dt_F.Rows(0)("Telefono1").ToString
                Me.TipoTelefono1 = Dt_F.Rows(0)("TipoTelefono1").ToString
                Me.Telefono2 = Dt_F.Rows(0)("Telefono2").ToString
                Me.TipoTelefono2 = Dt_F.Rows(0)("TipoTelefono2").ToString
                Me.Email = Dt_F.Rows(0)("Email").ToString
                Me.GiornoLibero = Dt_F.Rows(0)("GiornoLibero").ToString
                Me.Note = Dt_F.Rows(0)("Note").ToString
                ' These five conversions are unguarded, exactly as in the Codice constructor. A
                ' null in any of them aborts construction after the earlier fields are filled.
                Me.ISNote = CBool(Dt_F.Rows(0)("ISNote").ToString)
                Me.xAlnerel = CBool(Dt_F.Rows(0)("xAlnerel").ToString)
                Me.IdUtente = CInt(Dt_F.Rows(0)("IdUtente").ToString)
                Me.Utente = Dt_F.Rows(0)("Utente").ToString
                Me.DAtaIns = CDate(Dt_F.Rows(0)("DAtaIns").ToString)
                Me.DataMod = CDate(Dt_F.Rows(0)("DataMod").ToString)
                Try
                    Me.isOVHUpdated = CBool(Dt_F.Rows(0)("isOVHUpdated"))
                Catch ex As Exception
                    Me.isOVHUpdated = Nothing
                End Try
                Try
                    Me.DataOVHUpdated = CDate(Dt_F.Rows(0)("DataOVHUpdated"))
                Catch ex As Exception
                    Me.DataOVHUpdated = Nothing
                End Try
            End If

        End Sub
        ''' <summary>
        ''' Runs the same Docente.GetRecord the constructors use, but with a caller-built filter
        ''' object, flag and ordering. It returns the whole table instead of copying one row into an
        ''' instance.
        ''' </summary>
        Public Function _GetRecordSoloDocenti(iClasse As TBL_DOCENTE, iFlagLike As Boolean,
                                              iOrderBy As String, ByRef iErr As String) As DataTable

            Dim DO_Tabella As New Query.DATI.TBL.Docente
            Dim DT As DataTable = DO_Tabella.GetRecord(iClasse, iFlagLike, iOrderBy, iErr)
            Return DT

        End Function
        ''' <summary>
        ''' Passes all four arguments unchanged to GetRecordMappaIstituti and returns its table as
        ''' is.
        ''' </summary>
        Public Function _GetRecordMappaIstituti(iClasse As TBL_DOCENTE, iFlagLike As Boolean,
                                               iOrderBy As String, ByRef iErr As String) As DataTable

            Dim DO_Tabella As New Query.DATI.TBL.Docente
            Dim DT As DataTable = DO_Tabella.GetRecordMappaIstituti(iClasse, iFlagLike, iOrderBy, iErr)
            Return DT

        End Function

        ''' <summary>
        ''' Same as _GetRecordMappaIstituti, with a school code passed alongside the filter object
        ''' to the _ByCodiceScuola query.
        ''' </summary>
        Public Function _GetRecordMappaIstituti_ByCodiceScuola(iClasse As TBL_DOCENTE, iCodiceScuola As String, iFlagLike As Boolean,
                                                               iOrderBy As String, ByRef iErr As String) As DataTable

            Dim DO_Tabella As New Query.DATI.TBL.Docente
            Dim DT As DataTable = DO_Tabella.GetRecordMappaIstituti_ByCodiceScuola(iClasse, iCodiceScuola, iFlagLike, iOrderBy, iErr)
            Return DT

        End Function

        ''' <summary>
        ''' Returns the table from GetRecordconMappaClassi directly, with the filter, flag and
        ''' ordering unchanged.
        ''' </summary>
        Public Function _GetRecordConMappaClassi(iClasse As TBL_DOCENTE, iFlagLike As Boolean, iOrderBy As String, ByRef iErr As String) As DataTable

            Dim DO_Tabella As New Query.DATI.TBL.Docente
            Return DO_Tabella.GetRecordconMappaClassi(iClasse, iFlagLike, iOrderBy, iErr)

        End Function
        Public Function _GetRecordConMappaClassieMaterie_FoglioScuola(iClasse As TBL_DOCENTE, iCodSede As String, IElencoGruppoMaterie As String, iFlagTagliaCampoSezione As Boolean, iOrderBy As String, ByRef iErr As String) As DataTable
            ' Only this wrapper clears iErr before delegating. A leftover error text from the
            ' caller therefore cannot survive this call unless the query writes it again.
            iErr = ""
            Dim DO_Tabella As New Query.DATI.TBL.Docente
            Return DO_Tabella.GetRecordconMappaClassieMaterie_FoglioScuola(iClasse, iCodSede, IElencoGruppoMaterie, iFlagTagliaCampoSezione, iOrderBy, iErr)


        End Function

        ''' <summary>
        ''' Field list, where, group-by and order-by strings are passed on unchanged. Callers must
        ''' supply fragments that the query layer can use as they stand.
        ''' </summary>
        Public Function _GetParametrico(iCampo As String, iWhere As String, iGroupBy As String, iOrderBy As String,
                                        ByRef iErrore As String) As DataTable

            Dim DO_Tabella As New Query.DATI.TBL.Docente
            Dim DT As DataTable = DO_Tabella.GetParametrico(iCampo, iWhere, iGroupBy, iOrderBy, iErrore)
            Return DT

        End Function

        ''' <summary>
        ''' Replaces DtSchema with a new empty table named TBL_DOCENTE. It has 30 typed columns in
        ''' field order, with Boolean for the two flags, Int32 for IdUtente and DateTime for the
        ''' dates. Returns False if any step throws, in which case DtSchema may hold only the
        ''' columns added so far.
        ''' </summary>
        Public Function _GetSchema(ByRef DtSchema As DataTable, ByRef iErrore As String) As Boolean
            Try

                DtSchema = New DataTable("TBL_DOCENTE")
                DtSchema.Columns.Add("Codice", Type.GetType("System.String"))
                DtSchema.Columns.Add("Titolo", Type.GetType("System.String"))
                DtSchema.Columns.Add("Nome", Type.GetType("System.String"))
                DtSchema.Columns.Add("Cognome", Type.GetType("System.String"))
                DtSchema.Columns.Add("Denominazione", Type.GetType("System.String"))
                DtSchema.Columns.Add("Sesso", Type.GetType("System.String"))
                DtSchema.Columns.Add("DataNascita", Type.GetType("System.DateTime"))
                DtSchema.Columns.Add("ComuneNascita", Type.GetType("System.String"))
                DtSchema.Columns.Add("ProvNascita", Type.GetType("System.String"))
                DtSchema.Columns.Add("CodFis", Type.GetType("System.String"))
                DtSchema.Columns.Add("CodiceGruppoMaterie", Type.GetType("System.String"))
                DtSchema.Columns.Add("Materia", Type.GetType("System.String"))
                DtSchema.Columns.Add("CodScuole_Scuole", Type.GetType("System.String"))
                DtSchema.Columns.Add("Indirizzo", Type.GetType("System.String"))
                DtSchema.Columns.Add("Comune", Type.GetType("System.String"))
                DtSchema.Columns.Add("Prov", Type.GetType("System.String"))
                DtSchema.Columns.Add("Cap", Type.GetType("System.String"))
                DtSchema.Columns.Add("Telefono1", Type.GetType("System.String"))
                DtSchema.Columns.Add("TipoTelefono1", Type.GetType("System.String"))
                DtSchema.Columns.Add("Telefono2", Type.GetType("System.String"))
                DtSchema.Columns.Add("TipoTelefono2", Type.GetType("System.String"))
                DtSchema.Columns.Add("Email", Type.GetType("System.String"))
                DtSchema.Columns.Add("GiornoLibero", Type.GetType("System.String"))
                DtSchema.Columns.Add("Note", Type.GetType("System.String"))
                DtSchema.Columns.Add("ISNote", Type.GetType("System.Boolean"))
                DtSchema.Columns.Add("xAlnerel", Type.GetType("System.Boolean"))
                DtSchema.Columns.Add("IdUtente", Type.GetType("System.Int32"))
                DtSchema.Columns.Add("Utente", Type.GetType("System.String"))
                DtSchema.Columns.Add("DAtaIns", Type.GetType("System.DateTime"))
                DtSchema.Columns.Add("DataMod", Type.GetType("System.DateTime"))

            Catch ex As Exception
                Return False
            End Try
            Return True

        End Function

        ''' <summary>
        ''' The insert, update and delete wrappers pass the whole object to a fresh Docente and
        ''' return its Boolean result unchanged. Which fields serve as the key is decided in
        ''' Docente.
        ''' </summary>
        Public Function _inserisci(iclasse As TBL_DOCENTE, ByRef iErrore As String) As Boolean
            Dim Obj As New Query.DATI.TBL.Docente
            Return Obj._InsertNewRow(iclasse, iErrore)

        End Function

        Public Function _Modifica(iclasse As TBL_DOCENTE, ByRef iErrore As String) As Boolean
            Dim Obj As New Query.DATI.TBL.Docente
            Return Obj._UpdateRowById(iclasse, iErrore)

        End Function

        Public Function _Cancella(iclasse As TBL_DOCENTE, ByRef iErrore As String) As Boolean
            Dim Obj As New Query.DATI.TBL.Docente
            Return Obj._DeleteRowById(iclasse, iErrore)

        End Function
        ''' <summary>
        ''' Takes one string of codes and calls _DeleteRowByCodice_IN. This is a different query
        ''' method from the _DeleteRowBy_Codice_IN used by _Cancella_ByCodiceDocente_IN below.
        ''' </summary>
        Public Function _CancellaCodiceinIn(idIn As String, ByRef iErrore As String) As Boolean
            Dim Obj As New Query.DATI.TBL.Docente
            Return Obj._DeleteRowByCodice_IN(idIn, iErrore)

        End Function

        ''' <summary>
        ''' Deletes by teacher code alone. The overload below narrows the same delete to one
        ''' CodSede.
        ''' </summary>
        Public Function _Cancella_ByCodiceDocente(iCodiceDocente As String, ByRef iErrore As String) As Boolean
            Dim Obj As New Query.DATI.TBL.Docente
            Return Obj._DeleteRowBy_CodiceDocente(iCodiceDocente, iErrore)

        End Function
        Public Function _Cancella_ByCodiceDocenteeCodSede(iCodiceDocente As String, iCodSede As String, ByRef iErrore As String) As Boolean
            Dim Obj As New Query.DATI.TBL.Docente
            Return Obj._DeleteRowBy_CodiceDocenteeCodSede(iCodiceDocente, iCodSede, iErrore)

        End Function
        Public Function _Cancella_Byxanarpe(iCodiceDocente As Integer, ByRef iErrore As String) As Boolean
            Dim Obj As New Query.DATI.TBL.Docente
            Return Obj._DeleteRowBy_xanarpe(iErrore)

        End Function
        ''' <summary>
        ''' Hands the code string to _DeleteRowBy_Codice_IN and returns its result unchanged.
        ''' </summary>
        Public Function _Cancella_ByCodiceDocente_IN(iCodiceIn As String, ByRef iErrore As String) As Boolean
            Dim Obj As New Query.DATI.TBL.Docente
            Return Obj._DeleteRowBy_Codice_IN(iCodiceIn, iErrore)

        End Function
        ''' <summary>
        ''' Passes a whole DataTable, not a code string, to _DeleteRowBy_Codice_ConTblSwp, which
        ''' chooses the rows to delete from it.
        ''' </summary>
        Public Function _Cancella_ByCodiceDocente_conTabellaSWP(DtInsert As DataTable, ByRef iErrore As String) As Boolean
            Dim Obj As New Query.DATI.TBL.Docente
            Return Obj._DeleteRowBy_Codice_ConTblSwp(DtInsert, iErrore)

        End Function
        ''' <summary>
        ''' Takes no filter argument, so which rows go is decided entirely inside
        ''' _DeleteRowBy_XUsoAlnerel.
        ''' </summary>
        Public Function _Cancella_ByUsoAlnerel(ByRef iErrore As String) As Boolean
            Dim Obj As New Query.DATI.TBL.Docente
            Return Obj._DeleteRowBy_XUsoAlnerel(iErrore)

        End Function
        ''' <summary>
        ''' Passes the province string unchanged to _DeleteRowBy_Codice_PROVINCIAin.
        ''' </summary>
        Public Function _Cancella_ByCodicedProvincia_IN(iProvincia_IN As String, ByRef iErrore As String) As Boolean
            Dim Obj As New Query.DATI.TBL.Docente
            Return Obj._DeleteRowBy_Codice_PROVINCIAin(iProvincia_IN, iErrore)

        End Function

        Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
            ' Sends iDT to the shared Dbbind.InsertMassivo with the literal name TBL_DOCENTE, the
            ' same name and column set that _GetSchema gives its table. iDT is ByRef, so the
            ' callee can replace the caller's table reference.
            Return CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivo(iDT, "TBL_DOCENTE", Err)
        End Function

    End Class

End Namespace
