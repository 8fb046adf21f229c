' Carries one AgenzieDistretti record and forwards it to Query.DATI.TBL.AgenzieDistretti for
' lookup, insert, update and delete. The record is keyed by IdAgenzia and has an IdProvincia and
' thirty district text columns. Each data method takes the record as an argument and builds a
' fresh query object for that one call. _InsertMassivo bypasses the query class and sends a whole
' DataTable to the shared bulk insert under the table name AgenzieDistretti.
Namespace Mapping.DATI.TBL
Public Class TBL_AGENZIE_DISTRETTI

    Public IdAgenzia As Integer = -1
    Public IdProvincia As Integer
    ''' <summary>
    ''' Dist001 to Dist030 are plain numbered slots. Adding a slot means adding both the field and
    ''' its reset in New.
    ''' </summary>
    Public Dist001 As String
    Public Dist002 As String
    Public Dist003 As String
    Public Dist004 As String
    Public Dist005 As String
    Public Dist006 As String
    Public Dist007 As String
    Public Dist008 As String
    Public Dist009 As String
    Public Dist010 As String
    Public Dist011 As String
    Public Dist012 As String
    Public Dist013 As String
    Public Dist014 As String
    Public Dist015 As String
    Public Dist016 As String
    Public Dist017 As String
    Public Dist018 As String
    Public Dist019 As String
    Public Dist020 As String
    Public Dist021 As String
    Public Dist022 As String
    Public Dist023 As String
    Public Dist024 As String
    Public Dist025 As String
    Public Dist026 As String
    Public Dist027 As String
    Public Dist028 As String
    Public Dist029 As String
    Public Dist030 As String

    ''' <summary>
    ''' Both keys start at -1 and all thirty slots start as empty strings, so a new instance holds
    ''' no district text until a caller fills it.
    ''' </summary>
    Public Sub New()
        IdAgenzia = -1
        IdProvincia = -1
        Dist001 = ""
        Dist002 = ""
        Dist003 = ""
        Dist004 = ""
        Dist005 = ""
        Dist006 = ""
        Dist007 = ""
        Dist008 = ""
        Dist009 = ""
        Dist010 = ""
        Dist011 = ""
        Dist012 = ""
        Dist013 = ""
        Dist014 = ""
        Dist015 = ""
        Dist016 = ""
        Dist017 = ""
        Dist018 = ""
        Dist019 = ""
        Dist020 = ""
        Dist021 = ""
        Dist022 = ""
        Dist023 = ""
        Dist024 = ""
        Dist025 = ""
        Dist026 = ""
        Dist027 = ""
        Dist028 = ""
        Dist029 = ""
        Dist030 = ""
    End Sub

    ''' <summary>
    ''' Unlike the AgenzieAlnerel lookup, this one takes no ordering argument, so row order is left
    ''' to the query class.
    ''' </summary>
    Public Function _GetRecord(ByVal iClasse As TBL_AGENZIE_DISTRETTI, ByVal iFlagLike As Boolean, ByRef iErr As String) As DataTable
        Dim iDbq As New Query.DATI.TBL.AgenzieDistretti
        Return iDbq.GetRecord(iClasse, iFlagLike, iErr)
    End Function

    Public Function _inserisci(ByVal iclasse As TBL_AGENZIE_DISTRETTI, ByRef iErrore As String) As Boolean
        Dim iQ As New Query.DATI.TBL.AgenzieDistretti
        Return iQ._InsertNewRow(iclasse, iErrore)
    End Function

    Public Function _Modifica(ByVal iclasse As TBL_AGENZIE_DISTRETTI, ByRef iErrore As String) As Boolean
        Dim iQ As New Query.DATI.TBL.AgenzieDistretti
        Return iQ._UpdateRowById(iclasse, iErrore)
    End Function

    Public Function _Cancella(ByVal iclasse As TBL_AGENZIE_DISTRETTI, ByRef iErrore As String) As Boolean
        Dim iQ As New Query.DATI.TBL.AgenzieDistretti
        Return iQ._DeleteRowById(iclasse, iErrore)
    End Function

    Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
        Return Query.Application.dbbind.InsertMassivo(iDT, "AgenzieDistretti", Err)
    End Function
End Class
End Namespace
