' Holds one row of TBL_DOCENTEMAPPACLASSI as public fields. Most methods create a new
' DocenteMappaClassi for each call and forward to it, so no data object or state is kept between
' calls. The id constructor fills the fields from the first row that GetRecord returns for this
' instance. _GetSchema builds an empty DataTable with typed columns, and _InsertMassivo sends a
' table of that kind to the database through Dbbind. The instance methods take the target record
' as a parameter and never read Me's own fields.
Imports CALRIRIA.DATABASE.Query
Imports CALRIRIA.DATABASE.Query.DATI.TBL
Namespace Mapping.DATI.TBL

    Public Class TBL_DOCENTEMAPPACLASSI

        ''' <summary>
        ''' Until a record is loaded, numeric fields hold -1 and string fields hold empty strings.
        ''' Date fields set to Nothing hold Date.MinValue.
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
        Public codfis_docenti As String = ""

        ''' <summary>
        ''' Sets the same defaults that the field initializers already give, so a new instance is an
        ''' empty record.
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
        ''' Loads the row for iid. If the result is Nothing or has no rows, every field keeps its
        ''' default and only Id holds iid. Callers must check iErrore or the loaded fields to tell
        ''' that no row was found.
        ''' </summary>
        Sub New(ByVal iid As Integer, ByRef iErrore As String)
            ' Id is set first because Me is passed to GetRecord with this Id, an empty order-by
            ' and iFlagLike False. All other fields are still at their initializer defaults at
            ' that point.
            Id = iid
            Dim objDati As DocenteMappaClassi = New DocenteMappaClassi


            Dim dt As DataTable = objDati.GetRecord(Me, "", False, iErrore)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                Exit Sub
            Else

                Try
                    ' If the id column is missing or its value cannot be converted, the exception
                    ' is swallowed and Id stays at iid.
                    Id = dt.Rows(0)("id")
                Catch ex As Exception

                End Try
                ' Only the first row is read, even when GetRecord returns several. Classe,
                ' IdUtente, DAtaIns and DataMod are filled by implicit conversion from ToString. A
                ' DBNull value becomes "" and cannot be converted, so it throws out of the
                ' constructor.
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
                ' If the result has no CodSede_Scuole column, the lookup throws and the field
                ' falls back to an empty string. Tables without this column therefore still load.
                Try

                    CodSede_Scuole = dt.Rows(0)("CodSede_Scuole").ToString

                Catch ex As Exception

                    CodSede_Scuole = ""

                End Try

                ' Same fallback for codfis_docenti: a missing column leaves an empty string and
                ' does not stop the constructor.
                Try

                    codfis_docenti = dt.Rows(0)("codfis_docenti").ToString

                Catch ex As Exception

                    codfis_docenti = ""

                End Try

            End If
        End Sub

        ''' <summary>
        ''' Returns the rows that DocenteMappaClassi.GetRecord finds for iClasse, passing iOrderBy
        ''' and iFlagLike through unchanged. The constructor treats a Nothing result like an empty
        ''' one, and callers should do the same.
        ''' </summary>
        Public Function _GetRecord(ByVal iClasse As TBL_DOCENTEMAPPACLASSI,
                     ByVal iOrderBy As String, ByVal iFlagLike As Boolean, ByRef iErr As String) As DataTable
            Dim dtR As DataTable
            Dim ObjDati As New DocenteMappaClassi
            dtR = ObjDati.GetRecord(iClasse, iOrderBy, iFlagLike, iErr)
            Return dtR

        End Function

        ''' <summary>
        ''' Passes the field list and the where, group-by and order-by text straight to
        ''' GetParametrico. Nothing is checked or changed here.
        ''' </summary>
        Public Function _GetParametrico(ByVal iCampo As String, ByVal iWhere As String, ByVal iGroupBy As String, ByVal iOrderBy As String, ByRef iErrore As String) As DataTable
            Dim dtR As DataTable
            Dim ObjDati As New DocenteMappaClassi
            dtR = ObjDati.GetParametrico(iCampo, iWhere, iGroupBy, iOrderBy, iErrore)
            Return dtR

        End Function

        Public Function _GetCodiciDaAnalizzare(ByRef iErrore As String) As DataTable
            Dim dtR As DataTable
            Dim objdati As New DocenteMappaClassi
            dtR = objdati.GetCodiciDaAnalizzare(iErrore)
            Return dtR
        End Function

        ''' <summary>
        ''' Replaces the ByRef DtSchema with a new empty table named TBL_DOCENTEMAPPACLASSI. The
        ''' table uses the database column names: for example, id and Classe are Int32 and DAtaIns
        ''' is DateTime. Returns False only if a Columns.Add throws, and iErrore is never assigned.
        ''' </summary>
        Public Function _GetSchema(ByRef DtSchema As DataTable, ByRef iErrore As String) As Boolean
            Try
                DtSchema = New DataTable("TBL_DOCENTEMAPPACLASSI")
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
        ''' Runs NormalizzaMappaClassiConCodSEde on a new data object and returns its result. Here
        ''' the error parameter is an Object, while the other methods use String.
        ''' </summary>
        Public Function _EseguiStoreProcedure(ByRef iErrore As Object) As Boolean
            Dim objdati As New DocenteMappaClassi
            Return objdati.NormalizzaMappaClassiConCodSEde(iErrore)
        End Function


        ''' <summary>
        ''' Insert, update and delete each create a new DocenteMappaClassi and return its Boolean
        ''' result. The called update and delete methods are named ById, so they depend on the Id of
        ''' iclasse.
        ''' </summary>
        Public Function _inserisci(ByVal iclasse As TBL_DOCENTEMAPPACLASSI, ByRef iErrore As String) As Boolean
            Dim objDati As New DocenteMappaClassi
            Return objDati._InsertNewRow(iclasse, iErrore)
        End Function
        Public Function _Modifica(ByVal iclasse As TBL_DOCENTEMAPPACLASSI, ByRef iErrore As String) As Boolean
            Dim objDati As New DocenteMappaClassi
            Return objDati._UpdateRowById(iclasse, iErrore)
        End Function

        Public Function _Cancella(ByVal iclasse As TBL_DOCENTEMAPPACLASSI, ByRef iErrore As String) As Boolean
            Dim objDati As New DocenteMappaClassi
            Return objDati._DeleteRowById(iclasse, iErrore)
        End Function

        ''' <summary>
        ''' Passes the idIn text unmodified to _DeleteRowById_IN.
        ''' </summary>
        Public Function _CancellaidIn(ByVal idIn As String, ByRef iErrore As String) As Boolean
            Dim objDati As New DocenteMappaClassi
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
            Dim objDati As New DocenteMappaClassi
            Return objDati._DeleteRowBy_CodiceFiscale_E_CodScuola(iCodiceFiscale, iCodScuola, iErrore)
        End Function

        Public Function _Cancella_ByCodiceDocente_IN(ByVal iCodiceDocente As String, ByRef iErrore As String) As Boolean
            Dim objDati As New DocenteMappaClassi
            Return objDati._DeleteRowBy_CodiceDocente_IN(iCodiceDocente, iErrore)
        End Function

        ''' <summary>
        ''' Takes a whole DataTable rather than a code string and hands it to
        ''' _DeleteRowBy_CodiceDocente_IN_TBLSWP.
        ''' </summary>
        Public Function _Cancella_ByDocenteIN_TBLSWP(ByVal iDtinsert As DataTable, ByRef iErrore As String) As Boolean
            Dim objdati As New DocenteMappaClassi
            Return objdati._DeleteRowBy_CodiceDocente_IN_TBLSWP(iDtinsert, iErrore)
        End Function

        Public Function _Cancella_ByProvinciaIn_AndUsoAlnerel(ByVal iWhereIdProvincia As String, ByRef iErrore As String) As Boolean
            Dim objDati As New DocenteMappaClassi
            Return objDati._DeleteRowBy_IdProvinciaIn_AndUsoAlnerel(iWhereIdProvincia, iErrore)
        End Function

        ''' <summary>
        ''' Bulk-loads iDT into TBL_DOCENTEMAPPACLASSI through Dbbind instead of a
        ''' DocenteMappaClassi object. A table built by _GetSchema gives the column names and types
        ''' to fill before this call.
        ''' </summary>
        Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
            Return Dbbind.InsertMassivo(iDT, "TBL_DOCENTEMAPPACLASSI", Err)

        End Function

    End Class

End Namespace
