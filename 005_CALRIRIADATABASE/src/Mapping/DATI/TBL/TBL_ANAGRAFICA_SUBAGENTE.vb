' Holds one sub-agent record and connects it to Query.DATI.TBL.Anagrafica_SubAgente. The id
' constructor resets every field, sets Id, asks the query class for rows matching the instance
' itself, and copies the first row into the fields. If no row is found, only Id is set. The other
' methods each build a fresh query object and forward a record, an id or a filter to it, for
' lookups, login and logout, archiving and restoring, deletes, a table truncate and a bulk insert.
Namespace Mapping.DATI.TBL
Public Class TBL_ANAGRAFICA_SUBAGENTE
    Public Id As Integer = -1
    Public Cognome As String = ""
    Public Nome As String = ""
    ''' <summary>
    ''' Date fields start as Nothing, which in Visual Basic is the Date type's default value, not a
    ''' null reference.
    ''' </summary>
    Public DataNasc As Date = Nothing
    Public Indirizzo As String = ""
    Public Cap As String = ""
    Public IdComune As Integer = -1
    Public IdProvincia As Integer = -1
    Public Telefono As String = ""
    Public Cellulare As String = ""
    Public CodFis As String = ""
    Public PIva As String = ""
    Public Email As String = ""
    Public Annullato As String = ""
    Public TipoSubAgente As Integer = -1
    Public Login As String = ""
    Public Password As String = ""
    Public AttivaScadenzaPwd As Integer = -1
    Public DataScadenzaPwd As Date = Nothing
    Public isLoggato As Boolean = False
    Public DataLogin As Date = Nothing
    Public DataLogOut As Date = Nothing
    Public isDeleted As Boolean = False
    Public NumTessera As Integer = 0

    Public Sub New()
        Id = -1
        Cognome = ""
        Nome = ""
        DataNasc = Nothing
        Indirizzo = ""
        Cap = ""
        IdComune = -1
        IdProvincia = -1
        Telefono = ""
        Cellulare = ""
        CodFis = ""
        PIva = ""
        Email = ""
        Annullato = ""
        TipoSubAgente = -1
        Login = ""
        Password = ""
        AttivaScadenzaPwd = -1
        DataScadenzaPwd = Nothing
        isLoggato = False
        DataLogin = Nothing
        DataLogOut = Nothing
        isDeleted = False
        NumTessera = 0
    End Sub

    ''' <summary>
    ''' This overload repeats the field resets of the parameterless constructor because it does not
    ''' chain to it. Any field added to the class needs its reset in both places.
    ''' </summary>
    Public Sub New(ByVal iid As Integer, ByRef iErrore As String)
        'const
        Id = -1
        Cognome = ""
        Nome = ""
        DataNasc = Nothing
        Indirizzo = ""
        Cap = ""
        IdComune = -1
        IdProvincia = -1
        Telefono = ""
        Cellulare = ""
        CodFis = ""
        PIva = ""
        Email = ""
        Annullato = ""
        TipoSubAgente = -1
        Login = ""
        Password = ""
        AttivaScadenzaPwd = -1
        DataScadenzaPwd = Nothing
        isLoggato = False
        DataLogin = Nothing
        DataLogOut = Nothing
        isDeleted = False
        NumTessera = 0

        ' caricamento dati
        Dim idbq As New Query.DATI.TBL.Anagrafica_SubAgente()

        ' Id must be set before the lookup because Me is passed as the filter record, along with
        ' an empty order and False for iEscludiStoricizzati.
        Id = iid

        Dim tmpTable As DataTable = idbq.GetRecord(Me, "", False, iErrore)
        ' With no table or no row the constructor returns early: Id keeps iid, every other field
        ' keeps its reset value, and iErrore holds whatever the query wrote.
        If tmpTable Is Nothing OrElse tmpTable.Rows.Count = 0 Then Exit Sub

        ' do classe
        Try
            ' Replaces iid with the stored id. If the value cannot be converted, Id keeps iid.
            Id = CInt(tmpTable.Rows(0)("id"))
        Catch ex As Exception

        End Try

        ' ToString turns a DBNull column into an empty string, so these plain string copies need
        ' no Try. A column missing from the table still raises.
        Nome = tmpTable.Rows(0)("Nome").ToString
        Cognome = tmpTable.Rows(0)("Cognome").ToString

        Try
            ' The string is converted implicitly to Date using the current culture. An empty or
            ' unparseable value throws, the exception is swallowed, and DataNasc keeps its
            ' default. DataScadenzaPwd, DataLogin and DataLogOut follow the same pattern.
            DataNasc = tmpTable.Rows(0)("DataNasc").ToString()
        Catch ex As Exception

        End Try
        Indirizzo = tmpTable.Rows(0)("Indirizzo").ToString
        Cap = tmpTable.Rows(0)("Cap").ToString
        Try
            ' CInt of an empty string throws, so a null IdComune or IdProvincia leaves -1 in
            ' place.
            IdComune = CInt(tmpTable.Rows(0)("IdComune").ToString)
        Catch ex As Exception

        End Try
        Try
            IdProvincia = CInt(tmpTable.Rows(0)("IdProvincia").ToString)
        Catch ex As Exception

        End Try
        Telefono = tmpTable.Rows(0)("Telefono").ToString
        Cellulare = tmpTable.Rows(0)("Cellulare").ToString
        Try
            ' The field CodFis is read from the column named CodFisc.
            CodFis = tmpTable.Rows(0)("CodFisc").ToString
        Catch ex As Exception

        End Try
        PIva = tmpTable.Rows(0)("PIva").ToString
        Email = tmpTable.Rows(0)("Email").ToString
        Annullato = tmpTable.Rows(0)("Annullato").ToString
        ' The CInt conversions for TipoSubAgente and AttivaScadenzaPwd are not wrapped in Try. An
        ' empty or non-numeric value raises out of the constructor, with the earlier fields
        ' already filled.
        TipoSubAgente = CInt(tmpTable.Rows(0)("TipoSubAgente").ToString())
        Login = tmpTable.Rows(0)("Login").ToString()
        Password = tmpTable.Rows(0)("Password").ToString()
        AttivaScadenzaPwd = CInt(tmpTable.Rows(0)("AttivaScadenzaPwd").ToString)
        Try
            DataScadenzaPwd = tmpTable.Rows(0)("DataScadenzaPwd").ToString()
        Catch ex As Exception

        End Try
        Try
            ' CBool accepts True or False text and also numeric text, where zero gives False and
            ' any other number gives True. An empty value throws and the field keeps False;
            ' isDeleted works the same way.
            isLoggato = CBool(tmpTable.Rows(0)("isLoggato").ToString())
        Catch ex As Exception

        End Try
        Try
            DataLogin = tmpTable.Rows(0)("DataLogin").ToString()
        Catch ex As Exception

        End Try
        Try
            DataLogOut = tmpTable.Rows(0)("DataLogOut").ToString()
        Catch ex As Exception

        End Try
        Try
            isDeleted = CBool(tmpTable.Rows(0)("isDeleted").ToString())
        Catch ex As Exception

        End Try
        Try
            ' Converts the column object directly rather than its string. A DBNull throws and
            ' NumTessera stays 0.
            NumTessera = CInt(tmpTable.Rows(0)("NumTessera"))
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The order text and iEscludiStoricizzati are passed to the query unchanged, with iClasse as
    ''' the filter record.
    ''' </summary>
    Public Function _GetRecord(ByVal iClasse As TBL_ANAGRAFICA_SUBAGENTE, ByVal iOrderBy As String, ByVal iEscludiStoricizzati As Boolean, ByRef iErr As String) As DataTable
        Dim iDbq As New Query.DATI.TBL.Anagrafica_SubAgente
        Return iDbq.GetRecord(iClasse, iOrderBy, iEscludiStoricizzati, iErr)
    End Function

    ''' <summary>
    ''' Declared without an access modifier, which makes it Public inside a class. It takes a bare
    ''' sub-agent id rather than a record.
    ''' </summary>
    Function Get_RecordSedeSubAgente(ByVal iidSubagente As Integer, ByVal iOrderBy As String, ByVal iEscludiStoricizzati As Boolean, ByRef iErr As String) As DataTable
        Dim iDbq As New Query.DATI.TBL.Anagrafica_SubAgente
        Return iDbq.GetRecordSedeSubAgente(iidSubagente, iOrderBy, iEscludiStoricizzati, iErr)
    End Function

    Function _getMaxId(ByRef iErr As String) As Integer
        Dim iDbq As New Query.DATI.TBL.Anagrafica_SubAgente
        Return iDbq.getMaxId(iErr)
    End Function

    ''' <summary>
    ''' Looks up by a code string instead of a record, and hands iFlagConSigla to the query
    ''' unchanged.
    ''' </summary>
    Public Function _GetRecordByCodMeccanografico(ByVal iCodMec As String, ByVal iFlagConSigla As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
        Dim iDbq As New Query.DATI.TBL.Anagrafica_SubAgente
        Return iDbq.GetRecordByCodiceMeccanografico(iCodMec, iFlagConSigla, iOrderBy, iErr)
    End Function

    Public Function _GetRecordConZonario(ByVal iClasse As TBL_ANAGRAFICA_SUBAGENTE, ByVal iOrderBy As String, ByVal iEscludiStoricizzati As Boolean, ByRef iErr As String) As DataTable
        Dim iDbq As New Query.DATI.TBL.Anagrafica_SubAgente
        Return iDbq.GetRecordconZonario(iClasse, iOrderBy, iEscludiStoricizzati, iErr)
    End Function

    Public Function _inserisci(ByVal iclasse As TBL_ANAGRAFICA_SUBAGENTE, ByRef iErrore As String) As Boolean
        Dim iQ As New Query.DATI.TBL.Anagrafica_SubAgente
        Return iQ._InsertNewRow(iclasse, iErrore)
    End Function

    Public Function _Modifica(ByVal iclasse As TBL_ANAGRAFICA_SUBAGENTE, ByRef iErrore As String) As Boolean
        Dim iQ As New Query.DATI.TBL.Anagrafica_SubAgente
        Return iQ._UpdateRowById(iclasse, iErrore)
    End Function

    Public Function _Cancella(ByVal iclasse As TBL_ANAGRAFICA_SUBAGENTE, ByRef iErrore As String) As Boolean
        Dim iQ As New Query.DATI.TBL.Anagrafica_SubAgente
        ' Forwards to _DeleteRow, not to a _DeleteRowById method as the other mapping classes do.
        Return iQ._DeleteRow(iclasse, iErrore)
    End Function

    Public Function _storicizzaRipristina(ByVal iclasse As TBL_ANAGRAFICA_SUBAGENTE, ByVal iFlagStoricizza As Boolean, ByRef iErrore As String) As Boolean
        Dim iQ As New Query.DATI.TBL.Anagrafica_SubAgente
        Return iQ._StoricizzaRipristinaRowById(iclasse, iFlagStoricizza, iErrore)
    End Function

    ''' <summary>
    ''' Overload for callers that hold only an id. Both overloads reach _StoricizzaRipristinaRowById
    ''' with the flag unchanged.
    ''' </summary>
    Public Function _storicizzaRipristina(ByVal iid As Integer, ByVal iFlagStoricizza As Boolean, ByRef iErrore As String) As Boolean
        Dim iQ As New Query.DATI.TBL.Anagrafica_SubAgente
        Return iQ._StoricizzaRipristinaRowById(iid, iFlagStoricizza, iErrore)
    End Function

    ''' <summary>
    ''' Takes the sub-agent id directly and forwards it to Log_In. The matching call is
    ''' _Modifica_LogOUT, which reaches Log_Out.
    ''' </summary>
    Public Function _Modifica_LogIN(ByVal idUtente As Integer, ByRef Err As String) As Boolean
        Dim iQ As New Query.DATI.TBL.Anagrafica_SubAgente
        Return iQ.Log_In(idUtente, Err)
    End Function


    Public Function _Modifica_LogOUT(ByVal idUtente As Integer, ByRef Err As String) As Boolean
        Dim iQ As New Query.DATI.TBL.Anagrafica_SubAgente
        Return iQ.Log_Out(idUtente, Err)
    End Function
    Public Function _InsertoFrom2022(ByRef Err As String) As Boolean
        Dim iQ As New Query.DATI.TBL.Anagrafica_SubAgente
        Return iQ.InsertFrom2022(Err)
    End Function

    Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
        ' The bulk insert targets the table name AnagraficaSubAgente, spelled without the
        ' underscore used in the query class name.
        Return Query.Application.dbbind.InsertMassivo(iDT, "AnagraficaSubAgente", Err)
    End Function


    ''' <summary>
    ''' Forwards to the query class's _truncate and returns its Boolean, with any message left in
    ''' iErr.
    ''' </summary>
    Public Function _Truncate(ByRef iErr As String) As Boolean
        Dim iQ As New Query.DATI.TBL.Anagrafica_SubAgente
        Return iQ._truncate(iErr)
    End Function
End Class
End Namespace
