' Holds one row of TBL_DOCENTEMAPPA_LOCALE in public fields that are the same as those of
' TBL_DOCENTEMAPPA. Each query and change goes through a new Query.DATI.TBL.DocenteMappa_locale
' object made inside the calling method. The id constructor is the only member that loads data
' into the instance; the other methods act on their parameters alone. Bulk inserts go to
' Query.Application.Dbbind under this table's name, and errors come back through ByRef strings.
' Unlike TBL_DOCENTEMAPPA, the loader leaves the flag and user id at their defaults on null, and
' the combined delete is keyed on fiscal code and school.
Namespace Mapping.DATI.TBL
    Public Class TBL_DOCENTEMAPPA_LOCALE
        ''' <summary>
        ''' -1 in Id, Classe and IdUtente, False in the flag and Nothing in the dates are the unset
        ''' values. The loading constructor keeps them whenever the matching column is null.
        ''' </summary>
        Public Id As Integer = -1
        Public Codice_Docenti As String = ""
        Public CodScuole_Scuole As String = ""
        Public CodSede_Scuole As String = ""
        Public Istituto As String = ""
        Public CodiceGruppoMaterie As String = ""
        Public Materia As String = ""
        Public Classe As Integer = -1
        Public Sezione As String = ""
        Public TipoIstituto_Scuole As String = ""
        Public CodiceSperim_Mappa As String = ""
        Public CodiceSpecializ_Mappa As String = ""
        Public Cod_Materie As String = ""
        Public Disciplina As String = ""
        Public isScuolaPrincipale As Boolean = False
        Public IdUtente As Integer = -1
        Public Utente As String = ""
        Public DAtaIns As Date = Nothing
        Public DataMod As Date = Nothing
        Public codfis_docenti As String = ""

        ''' <summary>
        ''' Repeats the field initializers, so an instance built this way is an empty record.
        ''' </summary>
        Public Sub New()
            Id = -1
            Codice_Docenti = ""
            CodScuole_Scuole = ""
            CodSede_Scuole = ""
            Istituto = ""
            CodiceGruppoMaterie = ""
            Materia = ""
            Classe = -1
            Sezione = ""
            TipoIstituto_Scuole = ""
            CodiceSperim_Mappa = ""
            CodiceSpecializ_Mappa = ""
            Cod_Materie = ""
            Disciplina = ""
            isScuolaPrincipale = False
            IdUtente = -1
            Utente = ""
            DAtaIns = Nothing
            DataMod = Nothing
            codfis_docenti = ""
        End Sub


        ''' <summary>
        ''' Id is set first, and the instance is passed to DocenteMappa_locale.GetRecord with
        ''' iFlagLike False. Every other field still holds its default when it is passed.
        ''' </summary>
        Public Sub New(iid As Integer, ByRef iErrore As String)
            Id = iid

            Dim L As New Query.DATI.TBL.DocenteMappa_locale
            Dim Dt As DataTable = L.GetRecord(Me, False, iErrore)
            ' A Nothing or empty table returns with only Id changed, and no exception is raised.
            ' Any explanation is whatever the query put in iErrore.
            If Dt Is Nothing OrElse Dt.Rows.Count = 0 Then
                Exit Sub
            End If
            ' If the id column is missing or cannot be converted, the exception is ignored and Id
            ' stays equal to iid.
            Try
                Id = Dt.Rows(0).Item("id")
            Catch ex As Exception

            End Try

            ' Reads the first row only. Classe, isScuolaPrincipale, IdUtente and the dates are
            ' converted from text. A null value in those columns leaves the field at its
            ' default. Dates are parsed with the current culture.
            Codice_Docenti = Dt.Rows(0).Item("Codice_Docenti").ToString
            CodScuole_Scuole = Dt.Rows(0).Item("CodScuole_Scuole").ToString
            CodSede_Scuole = Dt.Rows(0).Item("CodSede_Scuole").ToString
            Istituto = Dt.Rows(0).Item("Istituto").ToString
            CodiceGruppoMaterie = Dt.Rows(0).Item("CodiceGruppoMaterie").ToString
            Materia = Dt.Rows(0).Item("Materia").ToString
            ' A Classe of 4 goes to "4" and back to 4. A non-numeric value would throw here.
            If Not IsDBNull(Dt.Rows(0).Item("Classe")) Then Classe = Dt.Rows(0).Item("Classe").ToString
            Sezione = Dt.Rows(0).Item("Sezione").ToString
            TipoIstituto_Scuole = Dt.Rows(0).Item("TipoIstituto_Scuole").ToString
            CodiceSperim_Mappa = Dt.Rows(0).Item("CodiceSperim_Mappa").ToString
            CodiceSpecializ_Mappa = Dt.Rows(0).Item("CodiceSpecializ_Mappa").ToString
            Cod_Materie = Dt.Rows(0).Item("Cod_Materie").ToString
            Disciplina = Dt.Rows(0).Item("Disciplina").ToString
            If Not IsDBNull(Dt.Rows(0).Item("isScuolaPrincipale")) Then isScuolaPrincipale = Dt.Rows(0).Item("isScuolaPrincipale").ToString
            If Not IsDBNull(Dt.Rows(0).Item("IdUtente")) Then IdUtente = Dt.Rows(0).Item("IdUtente").ToString
            Utente = Dt.Rows(0).Item("Utente").ToString
            ' The round trip through text drops fractions of a second. For example, 10:15:30.250
            ' is read back as 10:15:30.
            If Not IsDBNull(Dt.Rows(0).Item("DAtaIns")) Then DAtaIns = Dt.Rows(0).Item("DAtaIns").ToString
            If Not IsDBNull(Dt.Rows(0).Item("DataMod")) Then DataMod = Dt.Rows(0).Item("DataMod").ToString
            codfis_docenti = Dt.Rows(0).Item("codfis_docenti").ToString
        End Sub

        ''' <summary>
        ''' Uses the iClasse argument, not Me, so the instance it is called on does not matter.
        ''' iFlagLike is passed through unchanged.
        ''' </summary>
        Public Function _GetRecord(iClasse As TBL_DOCENTEMAPPA_LOCALE, iFlagLike As Boolean, ByRef iErr As String) As DataTable
            Dim L As New Query.DATI.TBL.DocenteMappa_locale
            Return L.GetRecord(iClasse, iFlagLike, iErr)
        End Function

        ''' <summary>
        ''' The four text fragments reach GetParametrico untouched, and its result, including
        ''' Nothing, is returned directly.
        ''' </summary>
        Public Function _GetParametrico(iCampo As String, iWhere As String, iGroupBy As String, iOrderBy As String, ByRef iErrore As String) As DataTable
            Dim dt As DataTable
            Dim tblObj As New Query.DATI.TBL.DocenteMappa_locale
            dt = tblObj.GetParametrico(iCampo, iWhere, iGroupBy, iOrderBy, iErrore)
            Return dt
        End Function

        Public Function _GetMappaScuolaByDocente(icodiceDocente As String, ByRef iErrore As String) As DataTable
            Dim dt As DataTable
            Dim tblObj As New Query.DATI.TBL.DocenteMappa_locale
            dt = tblObj.GetMappaScuolaByDocente(icodiceDocente, iErrore)
            Return dt
        End Function

        ''' <summary>
        ''' Forwards the site code to GetDocentiByCodiceSede, whose name differs from this
        ''' wrapper's.
        ''' </summary>
        Public Function _GetElencoDocentiByCodiceSede(iCodiceSedeScuola As String, ByRef iErrore As String) As DataTable
            Dim dt As DataTable
            Dim tblObj As New Query.DATI.TBL.DocenteMappa_locale
            dt = tblObj.GetDocentiByCodiceSede(iCodiceSedeScuola, iErrore)
            Return dt
        End Function

        ''' <summary>
        ''' Builds an empty table named TBL_DOCENTEMAPPA_LOCALE whose column names are the ones the
        ''' loading constructor reads, with types that match the fields. On an exception it returns
        ''' False, without writing iErrore, and DtSchema may already hold a partly built table.
        ''' </summary>
        Public Function _GetSchema(ByRef DtSchema As DataTable, ByRef iErrore As String) As Boolean
            Try
                DtSchema = New DataTable("TBL_DOCENTEMAPPA_LOCALE")
                DtSchema.Columns.Add("id", Type.GetType("System.Int32"))
                DtSchema.Columns.Add("Codice_Docenti", Type.GetType("System.String"))
                DtSchema.Columns.Add("CodScuole_Scuole", Type.GetType("System.String"))
                DtSchema.Columns.Add("CodSede_Scuole", Type.GetType("System.String"))
                DtSchema.Columns.Add("Istituto", Type.GetType("System.String"))
                DtSchema.Columns.Add("CodiceGruppoMaterie", Type.GetType("System.String"))
                DtSchema.Columns.Add("Materia", Type.GetType("System.String"))
                DtSchema.Columns.Add("Classe", Type.GetType("System.Int32"))
                DtSchema.Columns.Add("Sezione", Type.GetType("System.String"))
                DtSchema.Columns.Add("TipoIstituto_Scuole", Type.GetType("System.String"))
                DtSchema.Columns.Add("CodiceSperim_Mappa", Type.GetType("System.String"))
                DtSchema.Columns.Add("CodiceSpecializ_Mappa", Type.GetType("System.String"))
                DtSchema.Columns.Add("Cod_Materie", Type.GetType("System.String"))
                DtSchema.Columns.Add("Disciplina", Type.GetType("System.String"))
                DtSchema.Columns.Add("isScuolaPrincipale", Type.GetType("System.Boolean"))
                DtSchema.Columns.Add("IdUtente", Type.GetType("System.Int32"))
                DtSchema.Columns.Add("Utente", Type.GetType("System.String"))
                DtSchema.Columns.Add("DAtaIns", Type.GetType("System.DateTime"))
                DtSchema.Columns.Add("DataMod", Type.GetType("System.DateTime"))
                DtSchema.Columns.Add("codfis_docenti", Type.GetType("System.String"))
            Catch ex As Exception
                Return False
            End Try
            Return True
        End Function


        ''' <summary>
        ''' The insert, update and delete wrappers below each return the query object's Boolean as
        ''' is.
        ''' </summary>
        Public Function _inserisci(iclasse As TBL_DOCENTEMAPPA_LOCALE, ByRef iErrore As String) As Boolean

            Dim docentemappa As New Query.DATI.TBL.DocenteMappa_locale
            Return docentemappa._InsertNewRow(iclasse, iErrore)

        End Function

        Public Function _Modifica(iclasse As TBL_DOCENTEMAPPA_LOCALE, ByRef iErrore As String) As Boolean
            Dim docentemappa As New Query.DATI.TBL.DocenteMappa_locale
            Return docentemappa._UpdateRowById(iclasse, iErrore)
        End Function

        Public Function _Cancella(iclasse As TBL_DOCENTEMAPPA_LOCALE, ByRef iErrore As String) As Boolean
            Dim docentemappa As New Query.DATI.TBL.DocenteMappa_locale
            Return docentemappa._DeleteRowById(iclasse, iErrore)
        End Function
        ''' <summary>
        ''' idIn is forwarded as one string, without any parsing here.
        ''' </summary>
        Public Function _CancellaidIn(idIn As String, ByRef iErrore As String) As Boolean
            Dim docentemappa As New Query.DATI.TBL.DocenteMappa_locale
            Return docentemappa._DeleteRowById_IN(idIn, iErrore)
        End Function
        ''' <summary>
        ''' Keyed on fiscal code and school code only, whereas TBL_DOCENTEMAPPA's version also takes
        ''' the teacher code.
        ''' </summary>
        Public Function _Cancella_ByCodiceFiscaleCodScuola(iCodiceFiscale As String, iCodScuola As String, ByRef iErrore As String) As Boolean
            Dim docentemappa As New Query.DATI.TBL.DocenteMappa_locale
            Return docentemappa._DeleteRowBy_CodiceFiscale_E_CodScuola(iCodiceFiscale, iCodScuola, iErrore)
        End Function
        Public Function _Cancella_ByCodiceDocenteIN(iCodiceDocente As String, ByRef iErrore As String) As Boolean
            Dim docentemappa As New Query.DATI.TBL.DocenteMappa_locale
            Return docentemappa._DeleteRowBy_CodiceDocente_IN(iCodiceDocente, iErrore)
        End Function

        ''' <summary>
        ''' iDT is ByRef, so the callee can replace the caller's table reference. The rows are
        ''' written under the fixed name TBL_DOCENTEMAPPA_LOCALE.
        ''' </summary>
        Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
            Return Query.Application.Dbbind.InsertMassivo(iDT, "TBL_DOCENTEMAPPA_LOCALE", Err)
        End Function

    End Class
End Namespace
