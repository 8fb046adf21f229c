' Maps one Anagrafica_sforamenti row, a CauSfo code with its Descrizione, and forwards it to
' Query.DATI.TBL.Anagrafica_sforamenti for lookup, insert, update and delete, or bulk-inserts a
' DataTable. No constructor is declared, so both fields start empty through their initializers.
Namespace Mapping.DATI.TBL
Public Class TBL_ANAGRAFICA_SFORAMENTI

    Public CauSfo As String = ""
    Public Descrizione As String = ""


    Public Function _GetRecord(ByVal iClasse As TBL_ANAGRAFICA_SFORAMENTI, ByVal iFlagLike As Boolean, ByRef iErr As String) As DataTable
        Dim iDbq As New Query.DATI.TBL.Anagrafica_sforamenti
        Return iDbq.GetRecord(iClasse, iFlagLike, iErr)
    End Function

    Public Function _inserisci(ByVal iclasse As TBL_ANAGRAFICA_SFORAMENTI, ByRef iErrore As String) As Boolean
        Dim iQ As New Query.DATI.TBL.Anagrafica_sforamenti
        Return iQ._InsertNewRow(iclasse, iErrore)
    End Function

    Public Function _Modifica(ByVal iclasse As TBL_ANAGRAFICA_SFORAMENTI, ByRef iErrore As String) As Boolean
        Dim iQ As New Query.DATI.TBL.Anagrafica_sforamenti
        Return iQ._UpdateRowById(iclasse, iErrore)
    End Function

    Public Function _Cancella(ByVal iclasse As TBL_ANAGRAFICA_SFORAMENTI, ByRef iErrore As String) As Boolean
        Dim iQ As New Query.DATI.TBL.Anagrafica_sforamenti
        Return iQ._DeleteRowById(iclasse, iErrore)
    End Function

    ''' <summary>
    ''' The literal Anagrafica_sforamenti names the destination table for the bulk insert, keeping
    ''' its underscore and lowercase spelling.
    ''' </summary>
    Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
        Return Query.Application.dbbind.InsertMassivo(iDT, "Anagrafica_sforamenti", Err)
    End Function
End Class
End Namespace
