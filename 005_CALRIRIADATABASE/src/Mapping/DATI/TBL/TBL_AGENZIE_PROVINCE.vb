' Maps one AgenzieProvince row, which links an agency to a province with three school flags and a
' CodEd value, and forwards it to Query.DATI.TBL.AgenzieProvince. The class declares no
' constructor, so defaults come only from the field initializers.
Namespace Mapping.DATI.TBL
Public Class TBL_AGENZIE_PROVINCE

    Public IdAgenzia As Integer = -1
    Public IdProvincia As Integer = -1
    ''' <summary>
    ''' The three Scuole flags start False, so a flag that was never set cannot be told apart from
    ''' one that was cleared.
    ''' </summary>
    Public ScuoleSU As Boolean = False
    Public ScuoleMM As Boolean = False
    Public ScuoleEE As Boolean = False
    Public CodEd As Integer = -1

    Public Function _GetRecord(ByVal iClasse As TBL_AGENZIE_PROVINCE, ByVal iFlagLike As Boolean, ByRef iErr As String) As DataTable
        Dim iDbq As New Query.DATI.TBL.AgenzieProvince
        Return iDbq.GetRecord(iClasse, iFlagLike, iErr)
    End Function

    ''' <summary>
    ''' Takes the same arguments as _GetRecord but calls a separate query method, GetElencoProvince.
    ''' </summary>
    Public Function _GetElencoProvinceAgenzia(ByVal iClasse As TBL_AGENZIE_PROVINCE, ByVal iFlagLike As Boolean, ByRef iErr As String) As DataTable
        Dim iDbq As New Query.DATI.TBL.AgenzieProvince
        Return iDbq.GetElencoProvince(iClasse, iFlagLike, iErr)
    End Function


    Public Function _inserisci(ByVal iclasse As TBL_AGENZIE_PROVINCE, ByRef iErrore As String) As Boolean
        Dim iQ As New Query.DATI.TBL.AgenzieProvince
        Return iQ._InsertNewRow(iclasse, iErrore)
    End Function

    Public Function _Modifica(ByVal iclasse As TBL_AGENZIE_PROVINCE, ByRef iErrore As String) As Boolean
        Dim iQ As New Query.DATI.TBL.AgenzieProvince
        Return iQ._UpdateRowById(iclasse, iErrore)
    End Function

    Public Function _Cancella(ByVal iclasse As TBL_AGENZIE_PROVINCE, ByRef iErrore As String) As Boolean
        Dim iQ As New Query.DATI.TBL.AgenzieProvince
        Return iQ._DeleteRowById(iclasse, iErrore)
    End Function

    ''' <summary>
    ''' Takes only the agency id, not a record, and passes it to _DeleteTutteByIdAgenzia. _Cancella,
    ''' by contrast, hands over the whole record.
    ''' </summary>
    Public Function _CancellaTutte(ByVal iidAgenzia As Integer, ByRef iErrore As String) As Boolean
        Dim iQ As New Query.DATI.TBL.AgenzieProvince
        Return iQ._DeleteTutteByIdAgenzia(iidAgenzia, iErrore)
    End Function

    Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
        Return Query.Application.dbbind.InsertMassivo(iDT, "AgenzieProvince", Err)
    End Function
End Class
End Namespace
