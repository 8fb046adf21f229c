' Holds one row of TBL_DOCENTEMAPPACLASSI_LOCALE as public fields. Reads, writes, deletes and the
' normalizing procedure each go through a new DocenteMappaClassi_locale created for that call, so
' no state is shared between calls. The id constructor loads the first matching row into the
' fields. _GetSchema builds an empty typed DataTable, and _InsertMassivo bulk-loads such a table
' by name through Dbbind.
Imports CALRIRIA.DATABASE.Query
Imports CALRIRIA.DATABASE.Query.DATI.TBL
Namespace Mapping.DATI.TBL

    Public Class TBL_DOCENTEMAPPACLASSI_LOCALE

        ''' <summary>
        ''' Until a row is loaded, -1 and empty strings mark unset fields. The Nothing dates hold
        ''' Date.MinValue.
        ''' </summary>
        Public Id As Integer = -1
        Public Codice_Docenti As String = ""
        Public Classe As Integer = -1
        Public Sezione As String = ""
        Public TipoIstituto_Scuole As String = ""
        Public CodiceSperim_Mappa As String = ""
        Public CodiceSpecializ_Mappa As String = ""
        Public Cod_Materie As String = ""
        Public Disciplina As String = ""
        Public IdUtente As Integer = -1
        Public Utente As String = ""
        Public DAtaIns As Date = Nothing
        Public DataMod As Date = Nothing
        Public CodSede_Scuole As String = ""
        ''' <summary>
        ''' Declared without As, so under the project's type rules this field is an Object, unlike
        ''' the String field of the same name in TBL_DOCENTEMAPPACLASSI.
        ''' </summary>
        Public codfis_docenti = ""

        ''' <summary>
        ''' Sets the same defaults as the field initializers and yields an empty record.
        ''' </summary>
        Sub New()
            Id = -1
            Codice_Docenti = ""
            Classe = -1
            Sezione = ""
            TipoIstituto_Scuole = ""
            CodiceSperim_Mappa = ""
            CodiceSpecializ_Mappa = ""
            Cod_Materie = ""
            Disciplina = ""
            IdUtente = -1
            Utente = ""
            DAtaIns = Nothing
            DataMod = Nothing
            CodSede_Scuole = ""
            codfis_docenti = ""
        End Sub
        ''' <summary>
        ''' Loads the row for iid. A Nothing or empty result leaves the defaults in place with Id
        ''' equal to iid, so callers must check iErrore or the fields.
        ''' </summary>
        Sub New(ByVal iid As Integer, ByRef iErrore As String)
            ' Id must be set before GetRecord because Me is passed as its record argument, with
            ' iFlagLike False. This GetRecord takes no order-by.
            Id = iid
            Dim objDati As DocenteMappaClassi_locale = New DocenteMappaClassi_locale


            Dim dt As DataTable = objDati.GetRecord(Me, False, iErrore)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                Exit Sub
            Else

                Try
                    ' A missing or unconvertible id column is ignored and Id keeps iid.
                    Id = dt.Rows(0)("id")
                Catch ex As Exception

                End Try
                ' Only row 0 is used. Classe, IdUtente and both dates go through implicit
                ' conversion from ToString, so a DBNull value ("" after ToString) throws out of
                ' the constructor.
                Codice_Docenti = dt.Rows(0)("Codice_Docenti").ToString
                Classe = dt.Rows(0)("Classe").ToString
                Sezione = dt.Rows(0)("Sezione").ToString
                TipoIstituto_Scuole = dt.Rows(0)("TipoIstituto_Scuole").ToString
                CodiceSperim_Mappa = dt.Rows(0)("CodiceSperim_Mappa").ToString
                CodiceSpecializ_Mappa = dt.Rows(0)("CodiceSpecializ_Mappa").ToString
                Cod_Materie = dt.Rows(0)("Cod_Materie").ToString
                Disciplina = dt.Rows(0)("Disciplina").ToString
                IdUtente = dt.Rows(0)("IdUtente").ToString
                Utente = dt.Rows(0)("Utente").ToString
                DAtaIns = dt.Rows(0)("DAtaIns").ToString
                DataMod = dt.Rows(0)("DataMod").ToString
                ' A result without CodSede_Scuole throws on lookup, which is caught and leaves an
                ' empty string.
                Try

                    CodSede_Scuole = dt.Rows(0)("CodSede_Scuole").ToString

                Catch ex As Exception

                    CodSede_Scuole = ""

                End Try
                ' The same fallback applies to codfis_docenti, so both trailing columns are
                ' optional in the result.
                Try

                    codfis_docenti = dt.Rows(0)("codfis_docenti").ToString

                Catch ex As Exception

                    codfis_docenti = ""

                End Try

            End If
        End Sub

        ''' <summary>
        ''' Forwards iClasse and iFlagLike to DocenteMappaClassi_locale.GetRecord and returns its
        ''' table unchanged. No ordering argument exists on this path.
        ''' </summary>
        Public Function _GetRecord(ByVal iClasse As TBL_DOCENTEMAPPACLASSI_LOCALE,
                                    ByVal iFlagLike As Boolean, ByRef iErr As String) As DataTable
            Dim dtR As DataTable
            Dim ObjDati As New DocenteMappaClassi_locale
            dtR = ObjDati.GetRecord(iClasse, iFlagLike, iErr)
            Return dtR
        End Function

        ''' <summary>
        ''' The field, where, group-by and order-by text reach GetParametrico exactly as given.
        ''' </summary>
        Public Function _GetParametrico(ByVal iCampo As String, ByVal iWhere As String, ByVal iGroupBy As String, ByVal iOrderBy As String, ByRef iErrore As String) As DataTable
            Dim dtR As DataTable
            Dim ObjDati As New DocenteMappaClassi_locale
            dtR = ObjDati.GetParametrico(iCampo, iWhere, iGroupBy, iOrderBy, iErrore)
            Return dtR

        End Function

        ''' <summary>
        ''' Replaces DtSchema with an empty table named TBL_DOCENTEMAPPACLASSI_LOCALE with typed
        ''' columns: Int32 for id, Classe and IdUtente, and DateTime for the two dates. Returns
        ''' False only when adding a column throws, and never assigns iErrore.
        ''' </summary>
        Public Function _GetSchema(ByRef DtSchema As DataTable, ByRef iErrore As String) As Boolean
            Try
                DtSchema = New DataTable("TBL_DOCENTEMAPPACLASSI_LOCALE")
                DtSchema.Columns.Add("id", Type.GetType("System.Int32"))
                DtSchema.Columns.Add("Codice_Docenti", Type.GetType("System.String"))
                DtSchema.Columns.Add("Classe", Type.GetType("System.Int32"))
                DtSchema.Columns.Add("Sezione", Type.GetType("System.String"))
                DtSchema.Columns.Add("CodiceSperim_Mappa", Type.GetType("System.String"))
                DtSchema.Columns.Add("CodiceSpecializ_Mappa", Type.GetType("System.String"))
                DtSchema.Columns.Add("Cod_Materie", Type.GetType("System.String"))
                DtSchema.Columns.Add("Disciplina", Type.GetType("System.String"))
                DtSchema.Columns.Add("IdUtente", Type.GetType("System.Int32"))
                DtSchema.Columns.Add("Utente", Type.GetType("System.String"))
                DtSchema.Columns.Add("DAtaIns", Type.GetType("System.DateTime"))
                DtSchema.Columns.Add("DataMod", Type.GetType("System.DateTime"))
                DtSchema.Columns.Add("CodSede_Scuole", Type.GetType("System.String"))
                DtSchema.Columns.Add("codfis_docenti", Type.GetType("System.String"))
            Catch ex As Exception
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Returns the result of NormalizzaMappaClassiConCodSEde on the local data object. The
        ''' error argument is an Object.
        ''' </summary>
        Public Function _EseguiStoreProcedure(ByRef iErrore As Object) As Boolean
            Dim objdati As New DocenteMappaClassi_locale
            Return objdati.NormalizzaMappaClassiConCodSEde(iErrore)
        End Function


        ''' <summary>
        ''' Each of insert, update and delete creates its own data object and returns that object's
        ''' Boolean. Update and delete call ById methods, so iclasse.Id selects the row.
        ''' </summary>
        Public Function _inserisci(ByVal iclasse As TBL_DOCENTEMAPPACLASSI_LOCALE, ByRef iErrore As String) As Boolean
            Dim objDati As New DocenteMappaClassi_locale
            Return objDati._InsertNewRow(iclasse, iErrore)
        End Function
        Public Function _Modifica(ByVal iclasse As TBL_DOCENTEMAPPACLASSI_LOCALE, ByRef iErrore As String) As Boolean
            Dim objDati As New DocenteMappaClassi_locale
            Return objDati._UpdateRowById(iclasse, iErrore)
        End Function

        Public Function _Cancella(ByVal iclasse As TBL_DOCENTEMAPPACLASSI_LOCALE, ByRef iErrore As String) As Boolean
            Dim objDati As New DocenteMappaClassi_locale
            Return objDati._DeleteRowById(iclasse, iErrore)
        End Function


        ''' <summary>
        ''' idIn is passed unmodified to _DeleteRowById_IN.
        ''' </summary>
        Public Function _CancellaidIn(ByVal idIn As String, ByRef iErrore As String) As Boolean
            Dim objDati As New DocenteMappaClassi_locale
            Return objDati._DeleteRowById_IN(idIn, iErrore)
        End Function


        ''' <summary>
        ''' funzione per cancellare tutte le occorrenze a quel codice fiscale e quel codice scuola.
        ''' </summary>
        ''' <param name="iCodiceFiscale">il codicefiscale da cancellare.</param>
        ''' <param name="iCodScuola">il codice Scuola da cancellare.</param>
        ''' <param name="iErrore">eventuale errore in output.</param>
        ''' <returns>Vero se è tutto ok o eventuale False ed errore in output.</returns>
        Public Function _Cancella_ByCodiceFiscale_E_codScuola(ByVal iCodiceFiscale As String, ByVal iCodScuola As String, ByRef iErrore As String) As Boolean
            Dim objDati As New DocenteMappaClassi_locale
            Return objDati._DeleteRowBy_CodiceFiscale_E_CodScuola(iCodiceFiscale, iCodScuola, iErrore)
        End Function

        ''' <summary>
        ''' The docent code string goes unmodified to _DeleteRowBy_CodiceDocente_IN.
        ''' </summary>
        Public Function _Cancella_ByCodiceDocente_IN(ByVal iCodiceDocente As String, ByRef iErrore As String) As Boolean
            Dim objDati As New DocenteMappaClassi_locale
            Return objDati._DeleteRowBy_CodiceDocente_IN(iCodiceDocente, iErrore)
        End Function


        ''' <summary>
        ''' Bulk-loads iDT into TBL_DOCENTEMAPPACLASSI_LOCALE through Dbbind. A table from
        ''' _GetSchema supplies the expected columns.
        ''' </summary>
        Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
            Return Dbbind.InsertMassivo(iDT, "TBL_DOCENTEMAPPACLASSI_LOCALE", Err)

        End Function

    End Class

End Namespace
