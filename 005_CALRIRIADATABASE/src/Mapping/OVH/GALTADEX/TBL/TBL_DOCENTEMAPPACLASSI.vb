' Holds one class assignment row for a teacher and wraps the DocenteMappaClassi query object. Each
' method builds a new query instance, forwards its arguments with iAnnoSociale, iFlagTest and the
' ByRef error string, and returns the result as is. The id constructor loads a row by passing
' itself, with only Id set, to GetRecord and copying the first row back into its fields.
' _GetSchema produces an empty table under the same name that _InsertMassivo sends to the bulk
' loader, ready to be filled before a bulk insert.
Imports CALRIRIA.DATABASE.Mapping

Namespace Mapping.OVH.GALTADEX.TBL
''' <summary>
''' One row of GALTADEX_TBL_DOCENTEMAPPACLASSI: a teacher's class, section and subject at a site. It
''' has no Istituto, Materia, school code or subject-group fields. -1 and "" mark unset values.
''' </summary>
Public Class TBL_DOCENTEMAPPACLASSI

    Public Id As Integer = -1
    Public Codice_Docenti As String = ""
    Public codfis_docenti As String = ""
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
    ''' Repeats the initializer defaults, including Date.MinValue for both dates, so a fresh object
    ''' is an unset row.
    ''' </summary>
    Public Sub new()
        Id = -1
        Codice_Docenti = ""
        codfis_docenti = ""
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
    End Sub
    ''' <summary>
    ''' If the lookup yields Nothing or no rows, the constructor returns with Id equal to iid and
    ''' all other fields at their defaults.
    ''' </summary>
    Public Sub new(iid As Integer, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErrore As String)
        Id = -1
        Codice_Docenti = ""
        codfis_docenti = ""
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

        Id = iid
        Dim mGetvalue As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.DocenteMappaClassi
        ' Me carries only the Id at this point, because every other field was just reset. iErrore
        ' goes ByRef to the query and is not read here.
        Dim mDT As DataTable = mGetvalue.GetRecord(Me, iAnnoSociale, iFlagTest, iErrore)
        If mDT Is Nothing Then
            Return
        End If
        If mDT.Rows.Count = 0 Then
            Return
        End If

        ' Only row 0 is used. A failed conversion of "id", such as from a DBNull, is swallowed and
        ' leaves Id at iid.
        Try
            Id = mDT.Rows(0).Item("id")
        Catch ex As Exception

        End Try


        ' String fields take the column's ToString, so a DBNull string column yields "".
        Codice_Docenti = mDT.Rows(0).Item("Codice_Docenti").ToString()
        codfis_docenti = mDT.Rows(0).Item("codfis_docenti").ToString()
        ' Classe and IdUtente get the column's text converted back to Integer, so "3" becomes 3.
        ' DAtaIns and DataMod are likewise converted from text to Date under the current culture.
        Classe = mDT.Rows(0).Item("Classe").ToString()
        Sezione = mDT.Rows(0).Item("Sezione").ToString()
        TipoIstituto_Scuole = mDT.Rows(0).Item("TipoIstituto_Scuole").ToString()
        CodiceSperim_Mappa = mDT.Rows(0).Item("CodiceSperim_Mappa").ToString()
        CodiceSpecializ_Mappa = mDT.Rows(0).Item("CodiceSpecializ_Mappa").ToString()
        Cod_Materie = mDT.Rows(0).Item("Cod_Materie").ToString()
        Disciplina = mDT.Rows(0).Item("Disciplina").ToString()
        IdUtente = mDT.Rows(0).Item("IdUtente").ToString()
        Utente = mDT.Rows(0).Item("Utente").ToString()
        DAtaIns = mDT.Rows(0).Item("DAtaIns").ToString()
        DataMod = mDT.Rows(0).Item("DataMod").ToString()
        CodSede_Scuole = mDT.Rows(0).Item("CodSede_Scuole").ToString()

    End Sub
    ''' <summary>
    ''' Queries with iClasse rather than with the instance it is called on, and returns whatever
    ''' GetRecord returns.
    ''' </summary>
    Public Function _GetRecord(ByVal iClasse As TBL_DOCENTEMAPPACLASSI, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim mOBJ As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.DocenteMappaClassi
        Dim mDT As DataTable = Nothing

        mDT = mOBJ.GetRecord(iClasse, iAnnoSociale, iFlagTest, iErr)
        Return mDT
    End Function
    ''' <summary>
    ''' The code string goes unchanged to GetRecordByCodiceDocenteIN; nothing here checks or splits
    ''' it.
    ''' </summary>
    Public Function _GetRecordByCodiceDocenteIN(ByVal iCodiceDocenteIN As String, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim mOBJ As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.DocenteMappaClassi
        Dim mDT As DataTable = Nothing

        mDT = mOBJ.GetRecordByCodiceDocenteIN(iCodiceDocenteIN, iAnnoSociale, iFlagTest, iErr)
        Return mDT
    End Function
    ''' <summary>
    ''' Forwards a DataTable rather than a string to GetRecordCodiciDocenti_bYTBL_SWP.
    ''' </summary>
    Public Function _GetRecordByCodiceDocenteIN_TBLSWP(ByVal iDtInsert As DataTable, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim mOBJ As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.DocenteMappaClassi
        Dim mDT As DataTable = Nothing

        mDT = mOBJ.GetRecordCodiciDocenti_bYTBL_SWP(iDtInsert, iAnnoSociale, iFlagTest, iErr)
        Return mDT
    End Function
    ''' <summary>
    ''' All four text pieces reach GetParametrico exactly as given.
    ''' </summary>
    Public Function _GetParametrico(ByVal iCampo As String, ByVal iWhere As String, ByVal iGroupBy As String, ByVal iOrderBy As String, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErrore As String) As DataTable
        Dim mOBJ As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.DocenteMappaClassi
        Dim mDT As DataTable = Nothing

        mDT = mOBJ.GetParametrico(iCampo, iWhere, iGroupBy, iOrderBy, iAnnoSociale, iFlagTest, iErrore)
        Return mDT
    End Function
    ''' <summary>
    ''' Replaces the caller's DtSchema with an empty, named table; nothing is read from the
    ''' database. It returns False only if building the table throws, and it never writes iErrore.
    ''' </summary>
    Public Function _GetSchema(ByRef DtSchema As DataTable, ByRef iErrore As String) As Boolean

        Try


            DtSchema = New DataTable("GALTADEX_TBL_DOCENTEMAPPACLASSI")

            ' The columns follow the remote table's order, since the bulk copy maps them by position.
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
            DtSchema.Columns.Add("TipoIstituto_Scuole", Type.GetType("System.String"))


        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function
    ''' <summary>
    ''' _inserisci, _Modifica and _Cancella hand the whole object to the query layer, which picks
    ''' the fields it writes or matches on. Each returns that call's Boolean.
    ''' </summary>
    Public Function _inserisci(iclasse As TBL_DOCENTEMAPPACLASSI, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim mobjClasse As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.DocenteMappaClassi
        Return mobjClasse._InsertNewRow(iclasse, iAnnoSociale, iFlagTest, iErrore)
    End Function
    Public Function _Modifica(iclasse As TBL_DOCENTEMAPPACLASSI, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim mobjClasse As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.DocenteMappaClassi
        Return mobjClasse._UpdateRowById(iclasse, iAnnoSociale, iFlagTest, iErrore)
    End Function
    Public Function _Cancella(iclasse As TBL_DOCENTEMAPPACLASSI, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim mobjClasse As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.DocenteMappaClassi
        Return mobjClasse._DeleteRowById(iclasse, iAnnoSociale, iFlagTest, iErrore)
    End Function
    ''' <summary>
    ''' The delete methods below take plain strings and forward them unchanged with the year and the
    ''' test flag. The matching rules live in the DocenteMappaClassi query class.
    ''' </summary>
    Public Function _CancellaidIn(ByVal idIn As String, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim mobjClasse As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.DocenteMappaClassi
        Return mobjClasse._DeleteRowById_IN(idIn, iAnnoSociale, iFlagTest, iErrore)
    End Function

    Public Function _Cancella_ByCodiceFiscaleECodScuola(ByVal iCodiceFiscale As String, ByVal iCodScuola As String, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim mobjClasse As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.DocenteMappaClassi
        Return mobjClasse._DeleteRowBy_CodiceFiscaleECodScuola(iCodiceFiscale, iCodScuola, iAnnoSociale, iFlagTest, iErrore)
    End Function
    Public Function _Cancella_BySoloCodiceDocente(ByVal iCodiceDocente As String, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim mobjClasse As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.DocenteMappaClassi
        Return mobjClasse._DeleteRowBy_SoloCodiceDocente(iCodiceDocente, iAnnoSociale, iFlagTest, iErrore)
    End Function
    ''' <summary>
    ''' Bulk-loads iDT into GALTADEX_TBL_DOCENTEMAPPACLASSI through InsertMassivoOVH. iDT is ByRef and
    ''' may be replaced by the helper.
    ''' </summary>
    Public Function _InsertMassivo(ByRef iDT As DataTable, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef Err As String) As Boolean
        Return CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivoOVH(iDT, "GALTADEX_TBL_DOCENTEMAPPACLASSI", iAnnoSociale, iFlagTest, Err)
    End Function

End Class
End Namespace
