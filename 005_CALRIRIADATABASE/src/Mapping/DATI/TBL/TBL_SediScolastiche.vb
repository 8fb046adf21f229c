' Maps one school-site record to public fields and loads it from the data layer. The
' three-argument constructor sets CodSede and passes itself to a SediScolastiche query for the
' given year. It then copies the first returned row into the fields, converting column text to
' numbers, flags and dates. The other lookup, update and delete methods each create a new
' SediScolastiche query object and forward their arguments unchanged, so no query state stays on
' this class between calls. _GetSchema builds an empty DataTable mirroring most of these fields,
' and _InsertMassivo sends a table to Dbbind.InsertMassivo under the name "SediScolastiche".
Imports System
Imports CALRIRIA.DATABASE.Query.DATI.TBL
Imports CALRIRIA.DATABASE.Query.Application

Namespace Mapping.DATI.TBL
    Public Class TBL_SediScolastiche

        Public CodSede As String
        Public NomeSede As String
        Public Indirizzo As String
        Public Frazione As String
        Public Cap As String
        Public IdComune As Int32
        Public IdProvincia As Int32
        Public IdRegione As Int32
        Public Telefono As String
        Public Telefono2 As String
        Public Fax As String
        Public EmailIstituzionale As String
        Public Email As String
        Public SeVar As String
        ''' <summary>
        ''' A Date cannot hold Nothing, so this field actually starts at the Date default of
        ''' 01/01/0001 00:00.
        ''' </summary>
        Public DataVariazione As Date = Nothing
        Public Distretto As String
        Public xSocio As String = ""
        Public TipoScuola As String = ""
        Public ScuolaStatale As Boolean = True
        Public Preside As String = ""
        Public VicePreside As String = ""
        Public Bibliotecario As String = ""
        Public XSezioni As String = ""
        Public XAlunni As String = ""
        Public SeggioElettorale As Boolean = False
        Public SantoPatrono As String = ""
        Public PartitaIva As String = ""
        Public xAlnerel As Boolean = False
        Public xDocenti As Integer = 0
        Public DescSperimentazione As String = ""
        Public NoteAStampa As String = ""
        Public NoteInterne As String = ""
        Public SabatoChiuso As Boolean = False
        Public FoglioScuola As Boolean = False
        Public Sito As String = ""
        Public OraMattinoInizio As String = ""
        Public OraMattinofine As String = ""
        Public OraMattinoIntInizio As String = ""
        Public OraMattinoIntFine As String = ""
        Public OraPomeriggioInizio As String = ""
        Public OraPomeriggioFine As String = ""
        Public OraPomeriggioIntInizio As String = ""
        Public OraPomeriggioIntFine As String = ""
        Public codForteSistema As String = ""
        Public DescTipoIstituto As String = ""
        Public DescCaratteristica As String = ""
        Public CodIstitutoRif As String = ""
        Public CodMecc1112 As String = ""
        Public AlunniOrgDiritto As Integer = 0
        Public ClassiOrgFatto As Integer = 0
        Public xUsoInterno As Boolean = False
        Public DataIns As Date = Nothing
        Public DataMod As Date = Nothing

        ''' <summary>
        ''' Gives every field a value: ids are -1, text is "", counts are 0 and ScuolaStatale is
        ''' True. The other flags are False, DataIns and DataMod take the current time from Now, and
        ''' DataVariazione keeps the Date default.
        ''' </summary>
        Public Sub New()
            CodSede = ""
            NomeSede = ""
            Indirizzo = ""
            Frazione = ""
            Cap = ""
            IdComune = -1
            IdProvincia = -1
            IdRegione = -1
            Telefono = ""
            Telefono2 = ""
            Fax = ""
            EmailIstituzionale = ""
            Email = ""
            SeVar = ""
            DataVariazione = Nothing
            Distretto = ""
            xSocio = ""
            TipoScuola = ""
            ScuolaStatale = True
            Preside = ""
            VicePreside = ""
            Bibliotecario = ""
            XSezioni = ""
            XAlunni = ""
            SeggioElettorale = False
            SantoPatrono = ""
            PartitaIva = ""
            xAlnerel = False
            xDocenti = 0
            DescSperimentazione = ""
            NoteAStampa = ""
            NoteInterne = ""
            SabatoChiuso = False
            FoglioScuola = False
            Sito = ""
            OraMattinoInizio = ""
            OraMattinofine = ""
            OraMattinoIntInizio = ""
            OraMattinoIntFine = ""
            OraPomeriggioInizio = ""
            OraPomeriggioFine = ""
            OraPomeriggioIntInizio = ""
            OraPomeriggioIntFine = ""
            codForteSistema = ""
            DescTipoIstituto = ""
            DescCaratteristica = ""
            CodIstitutoRif = ""
            CodMecc1112 = ""
            AlunniOrgDiritto = 0
            ClassiOrgFatto = 0
            xUsoInterno = False
            DataIns = Now
            DataMod = Now
        End Sub

        ''' <summary>
        ''' This constructor does not call New(), so only the declared initializers apply. Fields
        ''' without one start at language defaults, so text such as NomeSede is Nothing and
        ''' IdComune, IdProvincia and IdRegione are 0, rather than "" and -1. If the query returns
        ''' Nothing or no rows, the object keeps the CodSede passed in plus those defaults, and
        ''' iErrore holds whatever the query wrote. When several rows come back, only row 0 is read.
        ''' </summary>
        Public Sub New(iCodSede As String, iannoEsercizio As Integer, ByRef iErrore As String)
            ' CodSede is set before the query because Me is the object handed to GetRecord. At
            ' that point every other field still holds its default.
            CodSede = iCodSede

            Dim myQy As New Query.DATI.TBL.SediScolastiche
            Dim mydt As DataTable

            ' The subquery and ordering arguments are passed as "", and iannoEsercizio is
            ' forwarded as the year argument.
            mydt = myQy.GetRecord(Me, iannoEsercizio, "", "", iErrore)

            ' OrElse tests for Nothing first, so Rows is never touched on a missing table.
            If mydt Is Nothing OrElse mydt.Rows.Count = 0 Then
                Return
            End If

            ' The raw column value is converted to String on assignment. If that conversion
            ' throws, for example on a null codSede, the exception is swallowed and the code
            ' passed in stays.
            Try
                CodSede = mydt.Rows(0)("codSede")
            Catch ex As Exception
            End Try

            ' ToString turns a DBNull column into "", so each plain text field below becomes ""
            ' rather than Nothing when its column is null.
            NomeSede = mydt.Rows(0)("NomeSede").ToString
            Indirizzo = mydt.Rows(0)("Indirizzo").ToString
            Frazione = mydt.Rows(0)("Frazione").ToString
            Cap = mydt.Rows(0)("Cap").ToString
            ' IdComune, IdProvincia and IdRegione are converted from text to Int32; a null in
            ' these columns leaves the id at its initial value.
            If Not IsDBNull(mydt.Rows(0)("IdComune")) Then IdComune = mydt.Rows(0)("IdComune").ToString
            If Not IsDBNull(mydt.Rows(0)("IdProvincia")) Then IdProvincia = mydt.Rows(0)("IdProvincia").ToString
            If Not IsDBNull(mydt.Rows(0)("IdRegione")) Then IdRegione = mydt.Rows(0)("IdRegione").ToString
            Telefono = mydt.Rows(0)("Telefono").ToString
            Telefono2 = mydt.Rows(0)("Telefono2").ToString
            Fax = mydt.Rows(0)("Fax").ToString
            EmailIstituzionale = mydt.Rows(0)("EmailIstituzionale").ToString
            Email = mydt.Rows(0)("Email").ToString
            SeVar = mydt.Rows(0)("SeVar").ToString
            ' IIf evaluates both branches and returns Object. Empty text gives Nothing, which
            ' lands as the Date default; otherwise the text is converted to Date using the current
            ' culture. Example: a null column gives "", then Nothing, then 01/01/0001.
            DataVariazione = IIf(String.IsNullOrEmpty(mydt.Rows(0)("DataVariazione").ToString), Nothing, mydt.Rows(0)("DataVariazione").ToString)
            Distretto = mydt.Rows(0)("Distretto").ToString
            xSocio = mydt.Rows(0)("xSocio").ToString
            TipoScuola = mydt.Rows(0)("TipoScuola").ToString

            ' This flag is compared late-bound against True without the empty-text guard that
            ' xAlnerel, SabatoChiuso, FoglioScuola and xUsoInterno get below. It is read assuming
            ' the column holds a value.
            ScuolaStatale = IIf(mydt.Rows(0)("ScuolaStatale") = True, True, False)

            Preside = mydt.Rows(0)("Preside").ToString
            VicePreside = mydt.Rows(0)("VicePreside").ToString
            Bibliotecario = mydt.Rows(0)("Bibliotecario").ToString
            XSezioni = mydt.Rows(0)("XSezioni").ToString
            XAlunni = mydt.Rows(0)("XAlunni").ToString

            ' The column text is converted to Boolean, so "True" gives True and "False" gives
            ' False.
            SeggioElettorale = mydt.Rows(0)("SeggioElettorale").ToString
            SantoPatrono = mydt.Rows(0)("SantoPatrono").ToString
            PartitaIva = mydt.Rows(0)("PartitaIva").ToString

            ' Empty text, which is what a null column yields, maps to False, and only a non-empty
            ' value is compared with True. Example: DBNull gives "", which gives False.
            If (String.IsNullOrEmpty(mydt.Rows(0)("xAlnerel").ToString)) Then
                xAlnerel = False
            Else
                xAlnerel = IIf(mydt.Rows(0)("xAlnerel") = True, True, False)
            End If

            ' The column text is converted to Integer, so "12" gives 12.
            xDocenti = mydt.Rows(0)("xDocenti").ToString
            DescSperimentazione = mydt.Rows(0)("DescSperimentazione").ToString
            NoteAStampa = mydt.Rows(0)("NoteAStampa").ToString
            NoteInterne = mydt.Rows(0)("NoteInterne").ToString

            ' Same null-to-False guard as xAlnerel.
            If (String.IsNullOrEmpty(mydt.Rows(0)("SabatoChiuso").ToString)) Then
                SabatoChiuso = False
            Else
                SabatoChiuso = IIf(mydt.Rows(0)("SabatoChiuso") = True, True, False)
            End If

            ' Same null-to-False guard as xAlnerel.
            If (String.IsNullOrEmpty(mydt.Rows(0)("FoglioScuola").ToString)) Then
                FoglioScuola = False
            Else
                FoglioScuola = IIf(mydt.Rows(0)("FoglioScuola") = True, True, False)
            End If

            Sito = mydt.Rows(0)("Sito").ToString
            OraMattinoInizio = mydt.Rows(0)("OraMattinoInizio").ToString
            OraMattinofine = mydt.Rows(0)("OraMattinofine").ToString
            OraMattinoIntInizio = mydt.Rows(0)("OraMattinoIntInizio").ToString
            OraMattinoIntFine = mydt.Rows(0)("OraMattinoIntFine").ToString
            OraPomeriggioInizio = mydt.Rows(0)("OraPomeriggioInizio").ToString
            OraPomeriggioFine = mydt.Rows(0)("OraPomeriggioFine").ToString
            OraPomeriggioIntInizio = mydt.Rows(0)("OraPomeriggioIntInizio").ToString
            OraPomeriggioIntFine = mydt.Rows(0)("OraPomeriggioIntFine").ToString
            codForteSistema = mydt.Rows(0)("codForteSistema").ToString
            DescTipoIstituto = mydt.Rows(0)("DescTipoIstituto").ToString
            DescCaratteristica = mydt.Rows(0)("DescCaratteristica").ToString
            CodIstitutoRif = mydt.Rows(0)("CodIstitutoRif").ToString
            CodMecc1112 = mydt.Rows(0)("CodMecc1112").ToString

            ' A null or empty column becomes 0; otherwise the text is converted to Integer, so
            ' "25" gives 25. IIf evaluates both branches, and both here are plain reads of the
            ' same column.
            AlunniOrgDiritto = IIf(String.IsNullOrEmpty(mydt.Rows(0)("AlunniOrgDiritto").ToString), 0, mydt.Rows(0)("AlunniOrgDiritto").ToString)
            ' Same rule as AlunniOrgDiritto: empty gives 0, otherwise the text becomes an Integer.
            ClassiOrgFatto = IIf(String.IsNullOrEmpty(mydt.Rows(0)("ClassiOrgFatto").ToString), 0, mydt.Rows(0)("ClassiOrgFatto").ToString)

            ' Same null-to-False guard as xAlnerel.
            If (String.IsNullOrEmpty(mydt.Rows(0)("xUsoInterno").ToString)) Then
                xUsoInterno = False
            Else
                xUsoInterno = IIf(mydt.Rows(0)("xUsoInterno") = True, True, False)
            End If

            ' Empty text gives Nothing, which becomes the Date default 01/01/0001, not Now as in
            ' the parameterless constructor. Otherwise the text is converted to Date. DataMod
            ' follows the same rule.
            DataIns = IIf(String.IsNullOrEmpty(mydt.Rows(0)("DataIns").ToString), Nothing, mydt.Rows(0)("DataIns").ToString)
            DataMod = IIf(String.IsNullOrEmpty(mydt.Rows(0)("DataMod").ToString), Nothing, mydt.Rows(0)("DataMod").ToString)

        End Sub
        ''' <summary>
        ''' Forwards all five arguments unchanged to a new SediScolastiche query. The loading
        ''' constructor uses this same GetRecord with empty subquery and ordering.
        ''' </summary>
        Public Function _GetRecord(iClasse As TBL_SediScolastiche, iAnnoEsercizio As Integer, iSubQuery As String, iOrderBy As String, ByRef iErr As String) As DataTable
            Dim _SediScolastiche As New SediScolastiche
            Dim myDT As DataTable
            myDT = _SediScolastiche.GetRecord(iClasse, iAnnoEsercizio, iSubQuery, iOrderBy, iErr)
            Return myDT
        End Function


        ''' <summary>
        ''' Passes the four text arguments unchanged to GetParametrico. Nothing on this instance is
        ''' read, and iErrore is ByRef to the caller.
        ''' </summary>
        Public Function _GetParametrico(iCampo As String, iWhere As String, iGroupBy As String, iOrderBy As String, ByRef iErrore As String) As DataTable
            Dim _SediScolastiche As New SediScolastiche
            Dim myDT As DataTable
            myDT = _SediScolastiche.GetParametrico(iCampo, iWhere, iGroupBy, iOrderBy, iErrore)
            Return myDT
        End Function
        ''' <summary>
        ''' The result comes entirely from GetCodiciDuplicati; the instance fields play no part.
        ''' </summary>
        Public Function _GetRecordDoppioni(ByRef iErr As String) As DataTable
            Dim _SediScolastiche As New SediScolastiche
            Dim dt As DataTable
            dt = _SediScolastiche.GetCodiciDuplicati(iErr)
            Return dt
        End Function

        ''' <summary>
        ''' Replaces the caller's DtSchema with a new DataTable named "TBL_SediScolastiche" that has
        ''' no rows. Its columns follow the field order up to ClassiOrgFatto; xUsoInterno, DataIns
        ''' and DataMod get no column. It returns True once every column is added. On an exception
        ''' it returns False without writing iErrore, and DtSchema may then hold a partly built
        ''' table.
        ''' </summary>
        Public Function _GetSchema(ByRef DtSchema As DataTable, ByRef iErrore As String) As Boolean

            Try
                DtSchema = New DataTable("TBL_SediScolastiche")
                DtSchema.Columns.Add("CodSede", Type.GetType("System.String"))
                DtSchema.Columns.Add("NomeSede", Type.GetType("System.String"))
                DtSchema.Columns.Add("Indirizzo", Type.GetType("System.String"))
                DtSchema.Columns.Add("Frazione", Type.GetType("System.String"))
                DtSchema.Columns.Add("Cap", Type.GetType("System.String"))
                DtSchema.Columns.Add("IdComune", Type.GetType("System.Int32"))
                DtSchema.Columns.Add("IdProvincia", Type.GetType("System.Int32"))
                DtSchema.Columns.Add("IdRegione", Type.GetType("System.Int32"))
                DtSchema.Columns.Add("Telefono", Type.GetType("System.String"))
                DtSchema.Columns.Add("Telefono2", Type.GetType("System.String"))
                DtSchema.Columns.Add("Fax", Type.GetType("System.String"))
                DtSchema.Columns.Add("EmailIstituzionale", Type.GetType("System.String"))
                DtSchema.Columns.Add("Email", Type.GetType("System.String"))
                DtSchema.Columns.Add("SeVar", Type.GetType("System.String"))
                ' DataVariazione is the only DateTime column in this layout.
                DtSchema.Columns.Add("DataVariazione", Type.GetType("System.DateTime"))
                DtSchema.Columns.Add("Distretto", Type.GetType("System.String"))
                DtSchema.Columns.Add("xSocio", Type.GetType("System.String"))
                DtSchema.Columns.Add("TipoScuola", Type.GetType("System.String"))
                DtSchema.Columns.Add("ScuolaStatale", Type.GetType("System.Boolean"))
                DtSchema.Columns.Add("Preside", Type.GetType("System.String"))
                DtSchema.Columns.Add("VicePreside", Type.GetType("System.String"))
                DtSchema.Columns.Add("Bibliotecario", Type.GetType("System.String"))
                DtSchema.Columns.Add("XSezioni", Type.GetType("System.String"))
                DtSchema.Columns.Add("XAlunni", Type.GetType("System.String"))
                DtSchema.Columns.Add("SeggioElettorale", Type.GetType("System.Boolean"))
                DtSchema.Columns.Add("SantoPatrono", Type.GetType("System.String"))
                DtSchema.Columns.Add("PartitaIva", Type.GetType("System.String"))
                DtSchema.Columns.Add("xAlnerel", Type.GetType("System.Boolean"))
                DtSchema.Columns.Add("xDocenti", Type.GetType("System.Int32"))
                DtSchema.Columns.Add("DescSperimentazione", Type.GetType("System.String"))
                DtSchema.Columns.Add("NoteAStampa", Type.GetType("System.String"))
                DtSchema.Columns.Add("NoteInterne", Type.GetType("System.String"))
                DtSchema.Columns.Add("SabatoChiuso", Type.GetType("System.Boolean"))
                DtSchema.Columns.Add("FoglioScuola", Type.GetType("System.Boolean"))
                DtSchema.Columns.Add("Sito", Type.GetType("System.String"))
                DtSchema.Columns.Add("OraMattinoInizio", Type.GetType("System.String"))
                DtSchema.Columns.Add("OraMattinofine", Type.GetType("System.String"))
                DtSchema.Columns.Add("OraMattinoIntInizio", Type.GetType("System.String"))
                DtSchema.Columns.Add("OraMattinoIntFine", Type.GetType("System.String"))
                DtSchema.Columns.Add("OraPomeriggioInizio", Type.GetType("System.String"))
                DtSchema.Columns.Add("OraPomeriggioFine", Type.GetType("System.String"))
                DtSchema.Columns.Add("OraPomeriggioIntInizio", Type.GetType("System.String"))
                DtSchema.Columns.Add("OraPomeriggioIntFine", Type.GetType("System.String"))
                DtSchema.Columns.Add("codForteSistema", Type.GetType("System.String"))
                DtSchema.Columns.Add("DescTipoIstituto", Type.GetType("System.String"))
                DtSchema.Columns.Add("DescCaratteristica", Type.GetType("System.String"))
                DtSchema.Columns.Add("CodIstitutoRif", Type.GetType("System.String"))
                DtSchema.Columns.Add("CodMecc1112", Type.GetType("System.String"))
                DtSchema.Columns.Add("AlunniOrgDiritto", Type.GetType("System.Int32"))
                DtSchema.Columns.Add("ClassiOrgFatto", Type.GetType("System.Int32"))
            Catch ex As Exception
                Return False
            End Try

            Return True
        End Function
        ''' <summary>
        ''' No return type is declared, so the value from _UpdateRow comes back typed as Object. It
        ''' is assigned through the function name rather than with Return.
        ''' </summary>
        Public Function _ModificaRiga(iClasse As TBL_SediScolastiche, ByRef iErrore As String)
            Dim _SediScolastiche As New SediScolastiche
            _ModificaRiga = _SediScolastiche._UpdateRow(iClasse, iErrore)
        End Function
        ''' <summary>
        ''' The local named _comuni is a SediScolastiche query object. Both ids go to
        ''' _DeleteRowBy_IdComuneEIdProvincia as given, and its Boolean result is returned.
        ''' </summary>
        Public Function _DeleteByProvinciaEComune(ByVal idComune As Integer, ByVal idProvincia As Integer, ByRef iErr As String) As Boolean
            Dim _comuni As New SediScolastiche
            Return _comuni._DeleteRowBy_IdComuneEIdProvincia(idComune, idProvincia, iErr)
        End Function
        ''' <summary>
        ''' where_idProvincia_IN is one string handed unchanged to _DeleteRowBy_idProvincia_IN; this
        ''' method neither builds nor checks it.
        ''' </summary>
        Public Function _DeleteBy_IN_Provincia(ByVal where_idProvincia_IN As String, ByRef iErr As String) As Boolean
            Dim _comuni As New SediScolastiche
            Return _comuni._DeleteRowBy_idProvincia_IN(where_idProvincia_IN, iErr)
        End Function
        ''' <summary>
        ''' Forwards the DataTable as is to _DeleteRowBy_conTabellaSWP and returns its Boolean
        ''' result.
        ''' </summary>
        Public Function _DeleteBy_ByCodiciRemoti_conTabellaSWP(ByVal DtInsert As DataTable, ByRef iErr As String) As Boolean
            Dim _comuni As New SediScolastiche
            Return _comuni._DeleteRowBy_conTabellaSWP(DtInsert, iErr)
        End Function
        ''' <summary>
        ''' Calls Dbbind.InsertMassivo with the fixed table name "SediScolastiche". _GetSchema can
        ''' supply an empty table with this class's column layout.
        ''' </summary>
        Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
            Return Dbbind.InsertMassivo(iDT, "SediScolastiche", Err)
        End Function
    End Class
End Namespace
