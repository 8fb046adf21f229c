' Holds the fields of one AgenzieAlnerel record and hands them to Query.DATI.TBL.AgenzieAlnerel to
' read, insert, update and delete rows, or sends a whole DataTable to the shared bulk insert. Each
' data method works on the record passed as iClasse, not on the instance it is called on. Results
' come back as a DataTable or a Boolean, and any message is left in the ByRef error string.
Namespace Mapping.DATI.TBL
''' <summary>
''' One row of AgenzieAlnerel. Every method below creates a new query object, so an instance keeps no
''' connection or state between calls.
''' </summary>
Public Class TBL_AGENZIE_ALNEREL

    ''' <summary>
    ''' The initializer and the constructor both give -1, so the key is -1 however the object is
    ''' built, until a caller sets it.
    ''' </summary>
    Public IdAgenziaAlnerel As Integer = -1
    Public IdSezione As Integer
    Public Data As String
    Public DisPro As String
    Public Codice As String
    Public CodAgg As Integer
    Public CodCli As String
    Public RagSoc As String
    Public Indirizzo As String
    Public Cap As String
    Public IdComune As Integer
    Public IdProvincia As Integer
    Public IdRegione As Integer
    Public Piva As String
    Public Telefono As String
    Public Telefono2 As String
    Public Fax As String
    Public Email As String
    Public Sito As String
    Public Note As String
    Public Flag_dg As String
    Public FlagSta As String
    Public Adoz As Integer
    Public ggAper As String
    Public OraAper As String
    Public Memo1 As String
    Public MemoPro As String
    Public Esport As String
    Public Controllo As String
    Public ContEsport As Integer
    Public TipoExportScuola As Integer
    Public ContEsportTrend As Integer
    Public FlagDistretti As Integer

    ''' <summary>
    ''' Integers become -1 and strings become empty. These starting values reach the query object
    ''' unchanged whenever this instance is passed as iClasse.
    ''' </summary>
    Public Sub New()
        IdAgenziaAlnerel = -1
        IdSezione = -1
        Data = ""
        DisPro = ""
        Codice = ""
        CodAgg = -1
        CodCli = ""
        RagSoc = ""
        Indirizzo = ""
        Cap = ""
        IdComune = -1
        IdProvincia = -1
        IdRegione = -1
        Piva = ""
        Telefono = ""
        Telefono2 = ""
        Fax = ""
        Email = ""
        Sito = ""
        Note = ""
        Flag_dg = ""
        FlagSta = ""
        Adoz = -1
        ggAper = ""
        OraAper = ""
        Memo1 = ""
        MemoPro = ""
        Esport = ""
        Controllo = ""
        ContEsport = -1
        TipoExportScuola = -1
        ContEsportTrend = -1
        FlagDistretti = -1
    End Sub


    ''' <summary>
    ''' iFlagLike and iOrder are passed through untouched. The query class decides how they shape
    ''' the lookup and how it differs from _GetRecordCompleto.
    ''' </summary>
    Public Function _GetRecord(ByVal iClasse As TBL_AGENZIE_ALNEREL, ByVal iFlagLike As Boolean, ByVal iOrder As String, ByRef iErr As String) As DataTable
        Dim iDbq As New Query.DATI.TBL.AgenzieAlnerel
        Return iDbq.GetRecord(iClasse, iFlagLike, iOrder, iErr)
    End Function
    Public Function _GetRecordCompleto(ByVal iClasse As TBL_AGENZIE_ALNEREL, ByVal iFlagLike As Boolean, ByVal iOrder As String, ByRef iErr As String) As DataTable
        Dim iDbq As New Query.DATI.TBL.AgenzieAlnerel
        Return iDbq.GetRecordCompleto(iClasse, iFlagLike, iOrder, iErr)
    End Function

    Public Function _inserisci(ByVal iclasse As TBL_AGENZIE_ALNEREL, ByRef iErrore As String) As Boolean
        Dim iQ As New Query.DATI.TBL.AgenzieAlnerel
        Return iQ._InsertNewRow(iclasse, iErrore)
    End Function

    Public Function _Modifica(ByVal iclasse As TBL_AGENZIE_ALNEREL, ByRef iErrore As String) As Boolean
        Dim iQ As New Query.DATI.TBL.AgenzieAlnerel
        Return iQ._UpdateRowById(iclasse, iErrore)
    End Function

    Public Function _Cancella(ByVal iclasse As TBL_AGENZIE_ALNEREL, ByRef iErrore As String) As Boolean
        Dim iQ As New Query.DATI.TBL.AgenzieAlnerel
        Return iQ._DeleteRowById(iclasse, iErrore)
    End Function

    ''' <summary>
    ''' Uses Query.Application.dbbind instead of a new query object, and names the destination table
    ''' with the literal AgenzieAlnerel, so that text must match the table. iDT is passed ByRef, so
    ''' the callee may replace the caller's table reference.
    ''' </summary>
    Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
        Return Query.Application.dbbind.InsertMassivo(iDT, "AgenzieAlnerel", Err)
    End Function
End Class
End Namespace
