' Maps one teacher record to public fields and sends every read, write and delete for it through
' the Docente query class, forwarding the social year and test flag on each call. The loading
' constructor resets all fields and sets Codice. It then lets the query look up that teacher from
' the object itself and copies the first row back with per-type conversions. _GetSchema builds an
' empty table with the same columns. _InsertMassivo sends a whole table to a bulk insert under the
' table name that schema uses.
Imports CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX
Imports CALRIRIA.DATABASE.Query.STANDARD
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.DATABASE.Mapping.STANDARD.SYS


Namespace Mapping.OVH.GALTADEX.TBL
Public Class TBL_DOCENTE

    ''' <summary>
    ''' Lookup key for the loading constructor, left empty when no record is found.
    ''' </summary>
    Public Codice As String
    Public Titolo As String
    Public Nome As String
    Public Cognome As String
    Public Denominazione As String
    Public Sesso As String
    ''' <summary>
    ''' Nothing for a Date is its minimum value, 1 January of year 1, which the constructors keep
    ''' when no date is loaded.
    ''' </summary>
    Public DataNascita As Date
    Public ComuneNascita As String
    Public ProvNascita As String
    Public CodFis As String
    Public CodiceGruppoMaterie As String
    Public Materia As String
    Public CodScuole_Scuole As String
    Public CodSede_Scuole As String
    Public Presidenza As String
    Public Indirizzo As String
    Public Comune As String
    Public Prov As String
    Public Cap As String
    Public Telefono1 As String
    Public TipoTelefono1 As String
    Public Telefono2 As String
    Public TipoTelefono2 As String
    Public Email As String
    Public GiornoLibero As String
    Public Note As String
    Public ISNote As Boolean
    Public xAlnerel As Boolean
    ''' <summary>
    ''' Stays at -1 until a loaded row has a non-null value.
    ''' </summary>
    Public IdUtente As Integer
    Public Utente As String
    Public DAtaIns As Date
    Public DataMod As Date
    ''' <summary>
    ''' The second block repeats the first with identical values, so the final state is the same as
    ''' after one pass.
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
        CodSede_Scuole = ""
        Presidenza = ""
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
        ISNote = False
        xAlnerel = False
        IdUtente = -1
        Utente = ""
        DAtaIns = Nothing
        DataMod = Nothing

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
        CodSede_Scuole = ""
        Presidenza = ""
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
        ISNote = False
        xAlnerel = False
        IdUtente = -1
        Utente = ""
        DAtaIns = Nothing
        DataMod = Nothing

    End Sub

    ''' <summary>
    ''' Resets every field, then sets Codice so the query can find the teacher. On no match Codice
    ''' is cleared, which a caller can test to see that the lookup failed.
    ''' </summary>
    Sub New(ByVal iCodice As String, ByVal iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErrore As String)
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
        CodSede_Scuole = ""
        Presidenza = ""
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
        ISNote = False
        xAlnerel = False
        IdUtente = -1
        Utente = ""
        DAtaIns = Nothing
        DataMod = Nothing
        Codice = iCodice
        Dim Obj As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.Docente
        ' Me is passed after the reset, so Codice is the only field holding a caller value.
        Dim Tbl As DataTable = Obj.GetRecord(Me, iAnnoSociale, iFlagTest, iErrore)

        ' Clearing Codice here tells a failed lookup apart from a found one. The other fields
        ' already hold their defaults.
        If Tbl Is Nothing OrElse Tbl.Rows.Count = 0 Then
            Codice = ""
            Exit Sub
        End If

        ' If the stored code cannot be assigned, the exception is swallowed and Codice keeps
        ' iCodice.
        Try
            Codice = Tbl.Rows(0)("Codice")
        Catch ex As Exception
        End Try
        ' ToString turns a null column into an empty string, so these string fields never hold
        ' Nothing after a load.
        Titolo = Tbl.Rows(0)("Titolo").ToString
        Nome = Tbl.Rows(0)("Nome").ToString
        Cognome = Tbl.Rows(0)("Cognome").ToString
        Denominazione = Tbl.Rows(0)("Denominazione").ToString
        Sesso = Tbl.Rows(0)("Sesso").ToString
        ' The date is parsed from its string form in the current culture. A null column gives an
        ' empty string, which fails to parse, and the Try leaves DataNascita at its default.
        Try
            DataNascita = Tbl.Rows(0)("DataNascita").ToString
        Catch ex As Exception
        End Try
        ComuneNascita = Tbl.Rows(0)("ComuneNascita").ToString
        ProvNascita = Tbl.Rows(0)("ProvNascita").ToString
        CodFis = Tbl.Rows(0)("CodFis").ToString
        CodiceGruppoMaterie = Tbl.Rows(0)("CodiceGruppoMaterie").ToString
        Materia = Tbl.Rows(0)("Materia").ToString
        CodScuole_Scuole = Tbl.Rows(0)("CodScuole_Scuole").ToString
        CodSede_Scuole = Tbl.Rows(0)("CodSede_Scuole").ToString
        Presidenza = Tbl.Rows(0)("Presidenza").ToString
        Indirizzo = Tbl.Rows(0)("Indirizzo").ToString
        Comune = Tbl.Rows(0)("Comune").ToString
        Prov = Tbl.Rows(0)("Prov").ToString
        Cap = Tbl.Rows(0)("Cap").ToString
        Telefono1 = Tbl.Rows(0)("Telefono1").ToString
        TipoTelefono1 = Tbl.Rows(0)("TipoTelefono1").ToString
        Telefono2 = Tbl.Rows(0)("Telefono2").ToString
        TipoTelefono2 = Tbl.Rows(0)("TipoTelefono2").ToString
        Email = Tbl.Rows(0)("Email").ToString
        GiornoLibero = Tbl.Rows(0)("GiornoLibero").ToString
        Note = Tbl.Rows(0)("Note").ToString
        ' These conversions have no Try. A null column is skipped, so the field keeps its default,
        ' since an empty string does not convert to Boolean, Integer or Date.
        If Not IsDBNull(Tbl.Rows(0)("ISNote")) Then ISNote = Tbl.Rows(0)("ISNote").ToString
        If Not IsDBNull(Tbl.Rows(0)("xAlnerel")) Then xAlnerel = Tbl.Rows(0)("xAlnerel").ToString
        If Not IsDBNull(Tbl.Rows(0)("IdUtente")) Then IdUtente = Tbl.Rows(0)("IdUtente").ToString
        Utente = Tbl.Rows(0)("Utente").ToString
        ' Dates round-trip through their current-culture string, so the day and time survive but
        ' fractions of a second are dropped.
        If Not IsDBNull(Tbl.Rows(0)("DAtaIns")) Then DAtaIns = Tbl.Rows(0)("DAtaIns").ToString
        If Not IsDBNull(Tbl.Rows(0)("DataMod")) Then DataMod = Tbl.Rows(0)("DataMod").ToString

    End Sub


    ''' <summary>
    ''' Queries for the iClasse argument rather than Me, so a caller can look up any instance
    ''' without the loading constructor.
    ''' </summary>
    Public Function _GetRecord(iClasse As TBL_DOCENTE, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim Obj As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.Docente
        Return Obj.GetRecord(iClasse, iAnnoSociale, iFlagTest, iErr)


    End Function

    ''' <summary>
    ''' IdProv_IN is forwarded as one string, and its content is whatever the query expects.
    ''' </summary>
    Public Function _GetRecordImportbyIdProv_IN(IdProv_IN As String, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim Obj As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.Docente
        Return Obj.GetRecordImportbyIdProv_IN(IdProv_IN, iAnnoSociale, iFlagTest, iErr)


    End Function

    ''' <summary>
    ''' The field list and the where, group-by and order-by clauses are forwarded as raw strings, so
    ''' the caller composes them for the query.
    ''' </summary>
    Public Function _GetParametrico(ByVal iCampo As String, ByVal iWhere As String, ByVal iGroupBy As String, ByVal iOrderBy As String, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErrore As String) As DataTable
        Dim Obj As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.Docente
        Return Obj.GetParametrico(iCampo, iWhere, iGroupBy, iOrderBy, iAnnoSociale, iFlagTest, iErrore)
    End Function

    ''' <summary>
    ''' Builds an empty table of 32 columns that mirror the fields in name, order and type, with the
    ''' same table name that _InsertMassivo passes to the bulk insert. Returns False on any
    ''' exception and never writes iErrore.
    ''' </summary>
    Public Function _GetSchema(ByRef DtSchema As DataTable, ByRef iErrore As String) As Boolean
        Dim Anno As Boolean = False
        Try
            DtSchema = New DataTable("GALTADEX_TBL_DOCENTE")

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
            DtSchema.Columns.Add("CodSede_Scuole", Type.GetType("System.String"))
            DtSchema.Columns.Add("Presidenza", Type.GetType("System.String"))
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

            Anno = True
        Catch ex As Exception
            Anno = False
        End Try
        Return Anno

    End Function

    ''' <summary>
    ''' Inserts the fields of iclasse as a new row. The query's Boolean is returned unchanged, and
    ''' any message arrives in iErrore.
    ''' </summary>
    Public Function _inserisci(ByVal iclasse As TBL_DOCENTE, ByVal iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim Obj As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.Docente
        Return Obj._InsertNewRow(iclasse, iAnnoSociale, iFlagTest, iErrore)
    End Function
    ''' <summary>
    ''' The query chooses the row to update from iclasse, and nothing here checks that the record
    ''' exists.
    ''' </summary>
    Public Function _Modifica(ByVal iclasse As TBL_DOCENTE, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim Obj As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.Docente
        Return Obj._UpdateRowById(iclasse, iAnnoSociale, iFlagTest, iErrore)
    End Function
    ''' <summary>
    ''' Deletes the row matching iclasse, as chosen by the query.
    ''' </summary>
    Public Function _Cancella(ByVal iclasse As TBL_DOCENTE, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim Obj As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.Docente
        Return Obj._DeleteRowById(iclasse, iAnnoSociale, iFlagTest, iErrore)
    End Function
    ''' <summary>
    ''' Deletes by a string of codes passed in one argument, as the query interprets it.
    ''' </summary>
    Public Function _CancellaCodiceinIn(ByVal idIn As String, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim Obj As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.Docente
        Return Obj._DeleteRowByCodice_IN(idIn, iAnnoSociale, iFlagTest, iErrore)
    End Function
    ''' <summary>
    ''' Deletes by fiscal code rather than by Codice, so it can act on a record whose code is not
    ''' known.
    ''' </summary>
    Public Function _Cancella_ByCodiceFiscale(ByVal iCodiceFiscale As String, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErrore As String) As Boolean
        Dim Obj As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.Docente
        Return Obj._DeleteRowBy_CodiceFiscale(iCodiceFiscale, iAnnoSociale, iFlagTest, iErrore)
    End Function

    ''' <summary>
    ''' Unlike the other methods, this goes through the shared Dbbind bulk insert, with the table
    ''' name given as a literal equal to the schema name. The result is returned by assigning to the
    ''' function name.
    ''' </summary>
    Public Function _InsertMassivo(ByRef iDT As DataTable, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef Err As String) As Boolean
        _InsertMassivo = CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivoOVH(iDT, "GALTADEX_TBL_DOCENTE", iAnnoSociale, iFlagTest, Err)
    End Function

End Class
End Namespace
