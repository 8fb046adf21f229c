' Holds one teacher assignment row as plain public fields and offers instance methods that each
' create a fresh DocenteMappa query object, pass their arguments through and return its DataTable
' or Boolean unchanged. Every call carries the same iAnnoSociale and iFlagTest pair and a ByRef
' error string, which go to the query layer as given. The second constructor loads a row by Id: it
' passes itself to GetRecord as the lookup object, then copies the first returned row into its
' fields. _GetSchema builds an empty table under the same name that _InsertMassivo hands to the
' bulk loader, so rows can be staged in it before a bulk insert.
Imports CALRIRIA.DATABASE.Mapping

Namespace Mapping.OVH.GALTADEX.TBL
''' <summary>
''' One row of GALTADEX_TBL_DOCENTEMAPPA: a teacher's subject, class and section at a school site. Id,
''' Classe and IdUtente at -1 and strings at "" mean the value is not set.
''' </summary>
Public Class TBL_DOCENTEMAPPA
    Public Id As Integer = -1
    Public Codice_Docenti As String = ""
    Public codfis_docenti As String = ""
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
    ''' <summary>
    ''' Sets the same defaults as the field initializers, so a new instance is an unset row: Id,
    ''' Classe and IdUtente at -1, empty strings, False, and Date.MinValue for both dates.
    ''' </summary>
    Public Sub New()

        Id = -1
        Codice_Docenti = ""
        codfis_docenti = ""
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
    End Sub
    ''' <summary>
    ''' Loads the row whose Id is iid. If the query returns Nothing or no rows, the object keeps Id
    ''' equal to iid, not -1, and every other field stays at its default.
    ''' </summary>
    Public Sub New(iid As Integer, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErrore As String)

        ' The reset comes before the lookup, so the object handed to GetRecord carries iid and
        ' defaults in every other field.
        Id = -1
        Codice_Docenti = ""
        codfis_docenti = ""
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

        Id = iid
        Dim mGetvalue As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.DocenteMappa
        ' Me is passed rather than iid. iErrore goes ByRef so the query can write to the caller's
        ' variable; the rest of this constructor never reads it.
        Dim mDT As DataTable = mGetvalue.GetRecord(Me, iAnnoSociale, iFlagTest, iErrore)
        If mDT Is Nothing Then
            Return
        End If
        If mDT.Rows.Count = 0 Then
            Return
        End If

        ' Only row 0 is read, and any further rows are ignored. If "id" cannot be converted, for
        ' example when it is DBNull, the exception is swallowed and Id stays at iid.
        Try
            Id = mDT.Rows(0).Item("id")
        Catch ex As Exception

        End Try


        ' String columns go through ToString, so a DBNull becomes "" and matches the unset
        ' default. The result must contain every column read below, because a missing name throws
        ' and nothing here catches it.
        codfis_docenti = mDT.Rows(0).Item("codfis_docenti").ToString()
        Codice_Docenti = mDT.Rows(0).Item("Codice_Docenti").ToString()
        CodScuole_Scuole = mDT.Rows(0).Item("CodScuole_Scuole").ToString()
        CodSede_Scuole = mDT.Rows(0).Item("CodSede_Scuole").ToString()
        Istituto = mDT.Rows(0).Item("Istituto").ToString()
        CodiceGruppoMaterie = mDT.Rows(0).Item("CodiceGruppoMaterie").ToString()
        Materia = mDT.Rows(0).Item("Materia").ToString()
        ' Classe, isScuolaPrincipale and IdUtente are converted back from text implicitly, for
        ' example "3" to 3 and "True" to True. A DBNull here leaves the field at its default.
        If Not IsDBNull(mDT.Rows(0).Item("Classe")) Then Classe = mDT.Rows(0).Item("Classe").ToString()
        Sezione = mDT.Rows(0).Item("Sezione").ToString()
        TipoIstituto_Scuole = mDT.Rows(0).Item("TipoIstituto_Scuole").ToString()
        CodiceSperim_Mappa = mDT.Rows(0).Item("CodiceSperim_Mappa").ToString()
        CodiceSpecializ_Mappa = mDT.Rows(0).Item("CodiceSpecializ_Mappa").ToString()
        Cod_Materie = mDT.Rows(0).Item("Cod_Materie").ToString()
        Disciplina = mDT.Rows(0).Item("Disciplina").ToString()
        If Not IsDBNull(mDT.Rows(0).Item("isScuolaPrincipale")) Then isScuolaPrincipale = mDT.Rows(0).Item("isScuolaPrincipale").ToString()
        If Not IsDBNull(mDT.Rows(0).Item("IdUtente")) Then IdUtente = mDT.Rows(0).Item("IdUtente").ToString()
        Utente = mDT.Rows(0).Item("Utente").ToString()
        ' Dates go to text and back through the current culture's format. A DBNull date keeps its
        ' default in the same way.
        If Not IsDBNull(mDT.Rows(0).Item("DAtaIns")) Then DAtaIns = mDT.Rows(0).Item("DAtaIns").ToString()
        If Not IsDBNull(mDT.Rows(0).Item("DataMod")) Then DataMod = mDT.Rows(0).Item("DataMod").ToString()

    End Sub
    ''' <summary>
    ''' Queries with iClasse, not with the instance it is called on, so any TBL_DOCENTEMAPPA can
    ''' make the call. It returns whatever GetRecord returns.
    ''' </summary>
    Public Function _GetRecord(ByVal iClasse As TBL_DOCENTEMAPPA, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim mOBJ As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.DocenteMappa
        Dim mDT As DataTable = Nothing

        mDT = mOBJ.GetRecord(iClasse, iAnnoSociale, iFlagTest, iErr)
        Return mDT
    End Function
    ''' <summary>
    ''' iCodiceDocenti is one string passed unchanged to GetRecordCodiciDocenti_IN; nothing here
    ''' checks or splits it.
    ''' </summary>
    Public Function _GetRecordByCodiceDocenteIN(ByVal iCodiceDocenti As String, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim mOBJ As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.DocenteMappa
        Dim mDT As DataTable = Nothing

        mDT = mOBJ.GetRecordCodiciDocenti_IN(iCodiceDocenti, iAnnoSociale, iFlagTest, iErr)
        Return mDT
    End Function
    ''' <summary>
    ''' Takes a DataTable instead of a code string and forwards it as is to
    ''' GetRecordCodiciDocenti_bYTBL_SWP.
    ''' </summary>
    Public Function _GetRecordByCodiceDocenteIN_TBLSWP(ByVal iDtInsert As DataTable, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim mOBJ As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.DocenteMappa
        Dim mDT As DataTable = Nothing

        mDT = mOBJ.GetRecordCodiciDocenti_bYTBL_SWP(iDtInsert, iAnnoSociale, iFlagTest, iErr)
        Return mDT
    End Function
    ''' <summary>
    ''' The field list and the where, group-by and order-by pieces are plain strings that reach
    ''' GetParametrico exactly as given.
    ''' </summary>
    Public Function _GetParametrico(ByVal iCampo As String, ByVal iWhere As String, ByVal iGroupBy As String, ByVal iOrderBy As String, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErrore As String) As DataTable
        Dim mOBJ As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.DocenteMappa
        Dim mDT As DataTable = Nothing

        mDT = mOBJ.GetParametrico(iCampo, iWhere, iGroupBy, iOrderBy, iAnnoSociale, iFlagTest, iErrore)
        Return mDT
    End Function
    ''' <summary>
    ''' This lookup and the next differ from the others only in the query method they call: one
    ''' takes a single teacher code, the other a single site code.
    ''' </summary>
    Public Function _GetMappaScuolaByDocente(ByVal icodiceDocente As String, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErrore As String) As DataTable
        Dim mOBJ As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.DocenteMappa
        Dim mDT As DataTable = Nothing

        mDT = mOBJ.GetMappaScuolaByDocente(icodiceDocente, iAnnoSociale, iFlagTest, iErrore)
        Return mDT
    End Function
    Public Function _GetElencoDocentiByCodiceSede(iCodiceSedeScuola As String, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErrore As String) As DataTable
        Dim mOBJ As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.DocenteMappa
        Dim mDT As DataTable = Nothing

        mDT = mOBJ.GetDocentiByCodiceSede(iCodiceSedeScuola, iAnnoSociale, iFlagTest, iErrore)
        Return mDT
    End Function
    ''' <summary>
    ''' Replaces the caller's DtSchema with a new empty table whose column names and types mirror
    ''' the public fields; nothing is read from the database. It returns False only if building the
    ''' table throws, and it never writes iErrore.
    ''' </summary>
    Public Function _GetSchema(ByRef DtSchema As DataTable, ByRef iErrore As String) As Boolean

        Try


            DtSchema = New DataTable("GALTADEX_TBL_DOCENTEMAPPA")

            ' Column types are enforced when rows are added, so staged values must convert to
            ' Int32, Boolean or DateTime as declared. These columns accept DBNull because
            ' AllowDBNull keeps its default of True.
            DtSchema.Columns.Add("id", Type.GetType("System.Int32"))
            DtSchema.Columns.Add("Codice_Docenti", Type.GetType("System.String"))
            DtSchema.Columns.Add("codfis_docenti", Type.GetType("System.String"))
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
            DtSchema.Columns.Add("Datamod", Type.GetType("System.DateTime"))


        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function
    ''' <summary>
    ''' _inserisci, _Modifica and _Cancella pass the whole object to the query layer, which decides
    ''' which fields it writes or matches on. Each returns that call's Boolean unchanged.
    ''' </summary>
    Public Function _inserisci(iclasse As TBL_DOCENTEMAPPA, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim mobjClasse As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.DocenteMappa
        Return mobjClasse._InsertNewRow(iclasse, iAnnoSociale, iFlagTest, iErrore)
    End Function
    Public Function _Modifica(iclasse As TBL_DOCENTEMAPPA, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim mobjClasse As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.DocenteMappa
        Return mobjClasse._UpdateRowById(iclasse, iAnnoSociale, iFlagTest, iErrore)
    End Function
    Public Function _Cancella(iclasse As TBL_DOCENTEMAPPA, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim mobjClasse As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.DocenteMappa
        Return mobjClasse._DeleteRowById(iclasse, iAnnoSociale, iFlagTest, iErrore)
    End Function
    ''' <summary>
    ''' idIn, iCodiceIN and the fiscal code and site pair are strings forwarded unchanged to the
    ''' matching delete method, together with the year and the test flag.
    ''' </summary>
    Public Function _CancellaidIn(ByVal idIn As String, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim mobjClasse As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.DocenteMappa
        Return mobjClasse._DeleteRowById_IN(idIn, iAnnoSociale, iFlagTest, iErrore)
    End Function
    Public Function _CancellaCodiceIn(ByVal iCodiceIN As String, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim mobjClasse As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.DocenteMappa
        Return mobjClasse._DeleteRowByCodiceIn(iCodiceIN, iAnnoSociale, iFlagTest, iErrore)
    End Function
    Public Function _Cancella_ByCodiceFiscale_E_CodSede(ByVal iCodiciFiscale As String, ByVal iCodiceSede As String, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim mobjClasse As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.DocenteMappa
        Return mobjClasse._DeleteRowBy_CodiceFiscale_E_CodSede(iCodiciFiscale, iCodiceSede, iAnnoSociale, iFlagTest, iErrore)
    End Function
    ''' <summary>
    ''' Bulk-loads iDT into GALTADEX_TBL_DOCENTEMAPPA through the shared InsertMassivoOVH helper. iDT
    ''' is passed ByRef, so the helper may replace the caller's table.
    ''' </summary>
    Public Function _InsertMassivo(ByRef iDT As DataTable, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef Err As String) As Boolean
        Return CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivoOVH(iDT, "GALTADEX_TBL_DOCENTEMAPPA", iAnnoSociale, iFlagTest, Err)
    End Function

End Class
End Namespace
