' Maps four tables (teacher timetable, agent zones, sub-agent registry, commission parameters) to
' classes of public fields, and passes each read, write and delete to a matching query class in
' Query.GALTADEX_OVH.GALTADEX.TBL. The social year, the test flag and the ByRef error string go
' through unchanged. Each class's _GetSchema builds an empty DataTable named exactly as the table
' string that its _InsertMassivo gives to Dbbind.InsertMassivoOVH. A caller therefore fills the
' schema table with rows and hands it to the bulk insert. Only TBL_DOCENTEORARIO can load itself
' from the database, through its second constructor.
Namespace Mapping.OVH.GALTADEX.TBL
''' <summary>
''' One timetable row. Id stays -1 and the strings stay empty until the loading constructor finds a
''' row.
''' </summary>
Public Class TBL_DOCENTEORARIO
    Public Id As Integer = -1
    Public Codice_Docenti As String = ""
    Public lun As String = ""
    Public mar As String = ""
    Public mer As String = ""
    Public gio As String = ""
    Public ven As String = ""
    Public Sab As String = ""
    Public CodFis As String = ""
    ''' <summary>
    ''' Leaves a blank record with the same values the field initializers already give: Id -1 and
    ''' empty strings.
    ''' </summary>
    Public Sub New()
        Id = -1
        Codice_Docenti = ""
        lun = ""
        mar = ""
        mer = ""
        gio = ""
        ven = ""
        Sab = ""
        CodFis = ""
    End Sub
    ''' <summary>
    ''' Loads one row. Id is set before the query because GetRecord receives Me, so the lookup sees
    ''' this Id with every other field still at its default.
    ''' </summary>
    Public Sub New(ByVal iid As Integer, ByVal iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErrore As String)
        Id = iid
        Dim Universo As Query.GALTADEX_OVH.GALTADEX.TBL.DocenteOrario = New Query.GALTADEX_OVH.GALTADEX.TBL.DocenteOrario
        Dim dt As DataTable
        ' iErrore is passed ByRef, so any message the query class writes reaches the caller of
        ' this constructor.
        dt = Universo.GetRecord(Me, iAnnoSociale, iFlagTest, iErrore)
        ' With no table or zero rows the object keeps Id = iid and blank strings. Id alone cannot
        ' tell a caller whether a row was found, so check iErrore or the loaded fields.
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub
        Try
            ' A DBNull or non-numeric id throws on the conversion to Integer. The empty Catch
            ' swallows it and Id keeps iid.
            Id = dt.Rows(0).Item("id")
        Catch ex As Exception
        End Try
        ' Only the first row is read, and any further rows are ignored. ToString turns a DBNull
        ' cell into an empty string, so null columns load as "" instead of throwing.
        Codice_Docenti = dt.Rows(0).Item("Codice_Docenti").ToString
        lun = dt.Rows(0).Item("lun").ToString
        mar = dt.Rows(0).Item("mar").ToString
        mer = dt.Rows(0).Item("mer").ToString
        gio = dt.Rows(0).Item("gio").ToString
        ven = dt.Rows(0).Item("ven").ToString
        ' DataRow lookup by name ignores case, so "Sab" here still matches the "sab" column that
        ' _GetSchema declares.
        Sab = dt.Rows(0).Item("Sab").ToString
        CodFis = dt.Rows(0).Item("CodFis").ToString
    End Sub
    ''' <summary>
    ''' Takes the record to look up as an argument rather than using Me, so any instance can run a
    ''' lookup for another's field values.
    ''' </summary>
    Public Function _GetRecord(ByVal iClasse As TBL_DOCENTEORARIO, iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim Universo As New Query.GALTADEX_OVH.GALTADEX.TBL.DocenteOrario
        Return Universo.GetRecord(iClasse, iAnnoSociale, iFlagTest, iErr)
    End Function
    ''' <summary>
    ''' The CodFis string is forwarded as given. Its expected format is whatever
    ''' GetRecordByCodFisDocenteIN accepts.
    ''' </summary>
    Public Function _GetRecordByCodFisIN(ByVal iCodFis_IN As String, iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim Universo As New Query.GALTADEX_OVH.GALTADEX.TBL.DocenteOrario
        Return Universo.GetRecordByCodFisDocenteIN(iCodFis_IN, iAnnoSociale, iFlagTest, iErr)
    End Function
    ''' <summary>
    ''' Forwards a whole DataTable rather than single values, and returns the query class's result
    ''' table.
    ''' </summary>
    Public Function _GetRecordByCodiceDocenteIN_TBLSWP(ByVal iDtInsert As DataTable, iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim Universo As New Query.GALTADEX_OVH.GALTADEX.TBL.DocenteOrario
        Return Universo.GetRecordCodFisDocenti_bYTBL_SWP(iDtInsert, iAnnoSociale, iFlagTest, iErr)
    End Function
    ''' <summary>
    ''' Field list, where, group-by and order-by text are handed to the query class exactly as
    ''' received. This wrapper adds no checking of its own.
    ''' </summary>
    Public Function _GetParametrico(ByVal iCampo As String, ByVal iWhere As String, ByVal iGroupBy As String, ByVal iOrderBy As String, iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErrore As String) As DataTable
        Dim Universo As Query.GALTADEX_OVH.GALTADEX.TBL.DocenteOrario = New Query.GALTADEX_OVH.GALTADEX.TBL.DocenteOrario
        Dim dt As DataTable
        dt = Universo.GetParametrico(iCampo, iWhere, iGroupBy, iOrderBy, iAnnoSociale, iFlagTest, iErrore)
        Return dt
    End Function
    ''' <summary>
    ''' Replaces the caller's DtSchema with a new empty table. If any Add throws, the method returns
    ''' False, DtSchema is left partly built, and iErrore is not written here.
    ''' </summary>
    Public Function _GetSchema(ByRef DtSchema As DataTable, ByRef iErrore As String) As Boolean
        Try
            ' This table name must equal the string in _InsertMassivo, so that a table built here
            ' and filled by a caller goes to the same destination.
            DtSchema = New DataTable("GALTADEX_TBL_DOCENTEORARIO")
            ' The id column is Int32 to match the Integer Id field. The remaining columns are
            ' strings, like the fields.
            DtSchema.Columns.Add("id", GetType(System.Int32))
            DtSchema.Columns.Add("Codice_Docenti", GetType(System.String))
            DtSchema.Columns.Add("lun", GetType(System.String))
            DtSchema.Columns.Add("mar", GetType(System.String))
            DtSchema.Columns.Add("mer", GetType(System.String))
            DtSchema.Columns.Add("gio", GetType(System.String))
            DtSchema.Columns.Add("ven", GetType(System.String))
            DtSchema.Columns.Add("sab", GetType(System.String))
            DtSchema.Columns.Add("CodFis", GetType(System.String))


        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Inserts the field values of iclasse, not of Me. The Boolean result comes straight from
    ''' _InsertNewRow.
    ''' </summary>
    Public Function _inserisci(ByVal iclasse As TBL_DOCENTEORARIO, iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim Universo As New Query.GALTADEX_OVH.GALTADEX.TBL.DocenteOrario
        Return Universo._InsertNewRow(iclasse, iAnnoSociale, iFlagTest, iErrore)
    End Function
    ''' <summary>
    ''' Update keyed by the row id, according to the query method's name. The values come from
    ''' iclasse.
    ''' </summary>
    Public Function _Modifica(ByVal iclasse As TBL_DOCENTEORARIO, iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim Universo As New Query.GALTADEX_OVH.GALTADEX.TBL.DocenteOrario
        Return Universo._UpdateRowById(iclasse, iAnnoSociale, iFlagTest, iErrore)
    End Function
    ''' <summary>
    ''' Same update path as _Modifica, but it calls _UpdateRowByCodFisDocente on the query class.
    ''' </summary>
    Public Function _ModificaByCodFisDocente(ByVal iclasse As TBL_DOCENTEORARIO, iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim Universo As New Query.GALTADEX_OVH.GALTADEX.TBL.DocenteOrario
        Return Universo._UpdateRowByCodFisDocente(iclasse, iAnnoSociale, iFlagTest, iErrore)
    End Function
    ''' <summary>
    ''' Deletes through _DeleteRowById using iclasse. Nothing in this class resets the instance
    ''' afterwards.
    ''' </summary>
    Public Function _Cancella(ByVal iclasse As TBL_DOCENTEORARIO, iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim Universo As New Query.GALTADEX_OVH.GALTADEX.TBL.DocenteOrario
        Return Universo._DeleteRowById(iclasse, iAnnoSociale, iFlagTest, iErrore)
    End Function
    ''' <summary>
    ''' idIn is a single string forwarded untouched. How it holds several ids is decided by
    ''' _DeleteRowById_IN.
    ''' </summary>
    Public Function _CancellaidIn(ByVal idIn As String, iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim Universo As New Query.GALTADEX_OVH.GALTADEX.TBL.DocenteOrario
        Return Universo._DeleteRowById_IN(idIn, iAnnoSociale, iFlagTest, iErrore)
    End Function
    ''' <summary>
    ''' Removes rows by teacher CodFis string alone, without needing an instance.
    ''' </summary>
    Public Function _Cancella_ByCodFisDocente(ByVal iCodFisDocente As String, iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim Universo As New Query.GALTADEX_OVH.GALTADEX.TBL.DocenteOrario
        Return Universo._DeleteRowBy_CodFisDocente(iCodFisDocente, iAnnoSociale, iFlagTest, iErrore)
    End Function
    ''' <summary>
    ''' Has no access modifier, so it is Public like the other members. iDT should come from
    ''' _GetSchema so that its columns line up with the named destination table.
    ''' </summary>
    Function _InsertMassivo(ByRef iDT As DataTable, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef Err As String) As Boolean
        Return Query.Application.Dbbind.InsertMassivoOVH(iDT, "GALTADEX_TBL_DOCENTEORARIO", iAnnoSociale, iFlagTest, Err)
    End Function
End Class
''' <summary>
''' One zone assignment, linking Idagenzia and IdSubAgente to a CodMeccanografico and a CodEditore.
''' The integers start at -1 and the strings start empty.
''' </summary>
Public Class TBL_ZONA_AGENTE
    Public Idagenzia As Integer = -1
    Public CodMeccanografico As String = ""
    Public IdSubAgente As Integer = -1
    Public CodEditore As String = ""
    ''' <summary>
    ''' Nothing assigned to a Date gives Date.MinValue, not a null, so an unset Datains holds year
    ''' 1.
    ''' </summary>
    Public Datains As Date = Nothing
    Public Sub New()
        Idagenzia = -1
        CodMeccanografico = ""
        IdSubAgente = -1
        CodEditore = ""
        Datains = Nothing
    End Sub
    Public Function _GetRecord(ByVal iClasse As TBL_ZONA_AGENTE, iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim Universo As New Query.GALTADEX_OVH.GALTADEX.TBL.ZonaAgenti
        Return Universo.GetRecord(iClasse, iAnnoSociale, iFlagTest, iErr)
    End Function
    ''' <summary>
    ''' Same filter as _GetRecord, but routed to GetRecordFormatoLocale on the query class.
    ''' </summary>
    Public Function _GetRecordFormatoLocale(ByVal iClasse As TBL_ZONA_AGENTE, iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim Universo As New Query.GALTADEX_OVH.GALTADEX.TBL.ZonaAgenti
        Return Universo.GetRecordFormatoLocale(iClasse, iAnnoSociale, iFlagTest, iErr)
    End Function
    ''' <summary>
    ''' Builds the empty table for bulk insert. Returns False if a column add throws, and leaves
    ''' iErrore unset.
    ''' </summary>
    Public Function _GetSchema(ByRef DtSchema As DataTable, ByRef iErrore As String) As Boolean
        Try
            DtSchema = New DataTable("GALTADEX_Tbl_ZonaAgenti")
            DtSchema.Columns.Add("Idagenzia", GetType(System.Int32))
            DtSchema.Columns.Add("CodMeccanografico", GetType(System.String))
            DtSchema.Columns.Add("IdSubAgente", GetType(System.Int32))
            DtSchema.Columns.Add("CodEditore", GetType(System.String))
            ' The column is spelled DataIns while the field is Datains. DataTable column names
            ' ignore case, so lookups by either spelling find it.
            DtSchema.Columns.Add("DataIns", GetType(System.DateTime))
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    Public Function _inserisci(ByVal iclasse As TBL_ZONA_AGENTE, iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim Universo As New Query.GALTADEX_OVH.GALTADEX.TBL.ZonaAgenti
        Return Universo._InsertNewRow(iclasse, iAnnoSociale, iFlagTest, iErrore)
    End Function
    ''' <summary>
    ''' Deletion key comes from iclasse, presumably its Idagenzia and IdSubAgente, as the query
    ''' method's name says.
    ''' </summary>
    Public Function _Cancella_ByIdAgenziaESubAgente(ByVal iclasse As TBL_ZONA_AGENTE, iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim Universo As New Query.GALTADEX_OVH.GALTADEX.TBL.ZonaAgenti
        Return Universo._DeleteRowByIdAgenziaESubAgente(iclasse, iAnnoSociale, iFlagTest, iErrore)
    End Function
    ''' <summary>
    ''' Broader delete keyed on the agency alone, according to the query method's name.
    ''' </summary>
    Public Function _Cancella_ByIdAgenzia(ByVal iclasse As TBL_ZONA_AGENTE, iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim Universo As New Query.GALTADEX_OVH.GALTADEX.TBL.ZonaAgenti
        Return Universo._DeleteRowByIdAgenzia(iclasse, iAnnoSociale, iFlagTest, iErrore)
    End Function
    ''' <summary>
    ''' Bulk insert into the same table that _GetSchema names, with iDT passed ByRef.
    ''' </summary>
    Function _InsertMassivo(ByRef iDT As DataTable, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef Err As String) As Boolean
        Return Query.Application.Dbbind.InsertMassivoOVH(iDT, "GALTADEX_Tbl_ZonaAgenti", iAnnoSociale, iFlagTest, Err)
    End Function
End Class
''' <summary>
''' One sub-agent record. This class has no single-row insert or update, so new rows reach the
''' database only through _InsertMassivo.
''' </summary>
Public Class TBL_ANAGRAFICA_SUBAGENTE
    Public Cognome As String = ""
    Public Nome As String = ""
    Public DataNasc As Date = Nothing
    Public Indirizzo As String = ""
    Public Cap As String = ""
    Public IdComune As Integer = -1
    Public IdProvincia As Integer = -1
    Public Telefono As String = ""
    Public Cellulare As String = ""
    Public CodFisc As String = ""
    Public PIva As String = ""
    Public Email As String = ""
    Public Annullato As String = ""
    Public TipoSubAgente As String = ""
    Public Login As String = ""
    Public Password As String = ""
    Public AttivaScadenzaPwd As String = ""
    ''' <summary>
    ''' As with DataNasc, Nothing here stores Date.MinValue.
    ''' </summary>
    Public DataScadenzaPwd As Date = Nothing
    ''' <summary>
    ''' isDeleted starts False, NumTessera, id and Idagenzia start at -1, and the strings start
    ''' empty.
    ''' </summary>
    Public isDeleted As Boolean = False
    Public NumTessera As Integer = -1
    Public id As Integer = -1
    Public Idagenzia As Integer = -1
    Public Sub New()
        Cognome = ""
        Nome = ""
        DataNasc = Nothing
        Indirizzo = ""
        Cap = ""
        IdComune = -1
        IdProvincia = -1
        Telefono = ""
        Cellulare = ""
        CodFisc = ""
        PIva = ""
        Email = ""
        Annullato = ""
        TipoSubAgente = ""
        Login = ""
        Password = ""
        AttivaScadenzaPwd = ""
        DataScadenzaPwd = Nothing
        isDeleted = False
        NumTessera = -1
        id = -1
        Idagenzia = -1
    End Sub
    Public Function _GetRecord(ByVal iClasse As TBL_ANAGRAFICA_SUBAGENTE, iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim Universo As New Query.GALTADEX_OVH.GALTADEX.TBL.AnagraficaSubAgenti
        Return Universo.GetRecord(iClasse, iAnnoSociale, iFlagTest, iErr)
    End Function
    ''' <summary>
    ''' Same lookup as _GetRecord, routed to GetRecordFormatLocale.
    ''' </summary>
    Public Function _GetRecord_FormatLocale(ByVal iClasse As TBL_ANAGRAFICA_SUBAGENTE, iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim Universo As New Query.GALTADEX_OVH.GALTADEX.TBL.AnagraficaSubAgenti
        Return Universo.GetRecordFormatLocale(iClasse, iAnnoSociale, iFlagTest, iErr)
    End Function
    ''' <summary>
    ''' Column types do not all mirror the fields. TipoSubAgente and AttivaScadenzaPwd are Int32
    ''' columns here but string fields in the class, so values copied between the two need
    ''' converting.
    ''' </summary>
    Public Function _GetSchema(ByRef DtSchema As DataTable, ByRef iErrore As String) As Boolean
        Try
            DtSchema = New DataTable("GALTADEX_Tbl_AnagraficaSubAgente")
            DtSchema.Columns.Add("Cognome", GetType(System.String))
            DtSchema.Columns.Add("Nome", GetType(System.String))
            DtSchema.Columns.Add("DataNasc", GetType(System.DateTime))
            DtSchema.Columns.Add("Indirizzo", GetType(System.String))
            DtSchema.Columns.Add("Cap", GetType(System.String))
            DtSchema.Columns.Add("IdComune", GetType(System.Int32))
            DtSchema.Columns.Add("IdProvincia", GetType(System.Int32))
            DtSchema.Columns.Add("Telefono", GetType(System.String))
            DtSchema.Columns.Add("Cellulare", GetType(System.String))
            DtSchema.Columns.Add("CodFisc", GetType(System.String))
            DtSchema.Columns.Add("PIva", GetType(System.String))
            DtSchema.Columns.Add("Email", GetType(System.String))
            DtSchema.Columns.Add("Annullato", GetType(System.String))
            DtSchema.Columns.Add("TipoSubAgente", GetType(System.Int32))
            DtSchema.Columns.Add("Login", GetType(System.String))
            DtSchema.Columns.Add("Password", GetType(System.String))
            DtSchema.Columns.Add("AttivaScadenzaPwd", GetType(System.Int32))
            ' DataScadenzaPwd is a DateTime column. A field left at Date.MinValue would be stored
            ' as that date unless the caller writes DBNull instead.
            DtSchema.Columns.Add("DataScadenzaPwd", GetType(System.DateTime))
            DtSchema.Columns.Add("isDeleted", GetType(System.Boolean))
            DtSchema.Columns.Add("NumTessera", GetType(System.Int32))
            DtSchema.Columns.Add("id", GetType(System.Int32))
            DtSchema.Columns.Add("Idagenzia", GetType(System.Int32))
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Deletes by agency and sub-agent as chosen by the query class, using the values in iclasse.
    ''' </summary>
    Public Function _Cancella_ByIdAgenziaESubAgente(ByVal iclasse As TBL_ANAGRAFICA_SUBAGENTE, iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim Universo As New Query.GALTADEX_OVH.GALTADEX.TBL.AnagraficaSubAgenti
        Return Universo._DeleteRowByIdAgenziaESubAgente(iclasse, iAnnoSociale, iFlagTest, iErrore)
    End Function
    ''' <summary>
    ''' Same as the previous delete but keyed on agency and Login.
    ''' </summary>
    Public Function _Cancella_ByIdAgenziaELogin(ByVal iclasse As TBL_ANAGRAFICA_SUBAGENTE, iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim Universo As New Query.GALTADEX_OVH.GALTADEX.TBL.AnagraficaSubAgenti
        Return Universo._DeleteRowByIdAgenziaELogin(iclasse, iAnnoSociale, iFlagTest, iErrore)
    End Function
    ''' <summary>
    ''' Delete keyed on the agency alone, according to the query method's name.
    ''' </summary>
    Public Function _Cancella_ByIdAgenzia(ByVal iclasse As TBL_ANAGRAFICA_SUBAGENTE, iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim Universo As New Query.GALTADEX_OVH.GALTADEX.TBL.AnagraficaSubAgenti
        Return Universo._DeleteRowByIdAgenzia(iclasse, iAnnoSociale, iFlagTest, iErrore)
    End Function
    ''' <summary>
    ''' Bulk insert, and the only insert path this class offers.
    ''' </summary>
    Function _InsertMassivo(ByRef iDT As DataTable, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef Err As String) As Boolean
        Return Query.Application.Dbbind.InsertMassivoOVH(iDT, "GALTADEX_Tbl_AnagraficaSubAgente", iAnnoSociale, iFlagTest, Err)
    End Function
End Class
''' <summary>
''' Commission settings for one agent. The fields have no initializers, so the constructor supplies
''' every default.
''' </summary>
Public Class TBL_PARAMETRI_PROVVIGIONI

    ''' <summary>
    ''' IdAgente, Prog and the other numeric fields become -1 in the constructor, including the
    ''' Double amounts.
    ''' </summary>
    Public IdAgente As Integer
    Public TipoFiltro As String
    Public Prog As Integer
    Public Scelta As String
    Public Classe As String
    Public Azione As Integer
    Public Abbattimento As Double
    Public Possesso As Integer
    Public ProvvigioneEE As Double
    Public ProvvigioneMM As Double
    Public ProvvigioneSU As Double
    Public Defiscalizzazione As Integer
    Public Trattenuta As Integer
    Public TipoTrattenuta As Integer
    Public Note As String
    Public Idagenzia As Integer
    ''' <summary>
    ''' Datains is set to Nothing in the constructor, which gives Date.MinValue.
    ''' </summary>
    Public Datains As Date
    Public Sub New()
        IdAgente = -1
        IdAgente = -1
        TipoFiltro = ""
        Prog = -1
        Scelta = ""
        Classe = ""
        Azione = -1
        Abbattimento = -1
        Possesso = -1
        ProvvigioneEE = -1
        ProvvigioneMM = -1
        ProvvigioneSU = -1
        Defiscalizzazione = -1
        Trattenuta = -1
        TipoTrattenuta = -1
        Note = ""
        Idagenzia = -1
        Datains = Nothing
    End Sub
    ''' <summary>
    ''' The only lookup for this table. Filter values come from iClasse.
    ''' </summary>
    Public Function _GetRecord(ByVal iClasse As TBL_PARAMETRI_PROVVIGIONI, iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim Universo As New Query.GALTADEX_OVH.GALTADEX.TBL.Parametri_Provvigioni
        Return Universo.GetRecord(iClasse, iAnnoSociale, iFlagTest, iErr)
    End Function
    ''' <summary>
    ''' Builds the bulk-insert table. Returns False on any failed Add and leaves iErrore untouched.
    ''' </summary>
    Public Function _GetSchema(ByRef DtSchema As DataTable, ByRef iErrore As String) As Boolean
        Try
            DtSchema = New DataTable("GALTADEX_Tbl_Parametri_Provvigioni")
            DtSchema.Columns.Add("IdAgente", GetType(System.Int32))
            DtSchema.Columns.Add("TipoFiltro", GetType(System.String))
            DtSchema.Columns.Add("Prog", GetType(System.Int32))
            DtSchema.Columns.Add("Scelta", GetType(System.String))
            DtSchema.Columns.Add("Classe", GetType(System.String))
            DtSchema.Columns.Add("Azione", GetType(System.Int32))
            DtSchema.Columns.Add("Abbattimento", GetType(System.Double))
            ' Possesso is a Boolean column though the field is Integer, and Defiscalizzazione,
            ' Trattenuta and TipoTrattenuta are Int16 columns though the fields are Integer, so
            ' copied values must be converted to fit.
            DtSchema.Columns.Add("Possesso", GetType(System.Boolean))
            DtSchema.Columns.Add("ProvvigioneEE", GetType(System.Double))
            DtSchema.Columns.Add("ProvvigioneMM", GetType(System.Double))
            DtSchema.Columns.Add("ProvvigioneSU", GetType(System.Double))
            DtSchema.Columns.Add("Defiscalizzazione", GetType(System.Int16))
            DtSchema.Columns.Add("Trattenuta", GetType(System.Int16))
            DtSchema.Columns.Add("TipoTrattenuta", GetType(System.Int16))
            ' The column is lower-case note while the field is Note. DataTable name lookup ignores
            ' case.
            DtSchema.Columns.Add("note", GetType(System.String))
            DtSchema.Columns.Add("Idagenzia", GetType(System.Int32))
            DtSchema.Columns.Add("Datains", GetType(System.DateTime))
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Delete keyed by agency and sub-agent as the query class decides, with values from iclasse.
    ''' </summary>
    Public Function _Cancella_ByIdAgenziaESubAgente(ByVal iclasse As TBL_PARAMETRI_PROVVIGIONI, iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim Universo As New Query.GALTADEX_OVH.GALTADEX.TBL.Parametri_Provvigioni
        Return Universo._DeleteRowByIdAgenziaESubAgente(iclasse, iAnnoSociale, iFlagTest, iErrore)
    End Function
    ''' <summary>
    ''' Delete keyed on the agency alone, according to the query method's name.
    ''' </summary>
    Public Function _Cancella_ByIdAgenzia(ByVal iclasse As TBL_PARAMETRI_PROVVIGIONI, iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim Universo As New Query.GALTADEX_OVH.GALTADEX.TBL.Parametri_Provvigioni
        Return Universo._DeleteRowByIdAgenzia(iclasse, iAnnoSociale, iFlagTest, iErrore)
    End Function
    ''' <summary>
    ''' Bulk insert into the table named by _GetSchema. The result and Err come from
    ''' InsertMassivoOVH.
    ''' </summary>
    Function _InsertMassivo(ByRef iDT As DataTable, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef Err As String) As Boolean
        Return Query.Application.Dbbind.InsertMassivoOVH(iDT, "GALTADEX_Tbl_Parametri_Provvigioni", iAnnoSociale, iFlagTest, Err)
    End Function
End Class
End Namespace
