' Holds one row of Tbl_MaterieSidi as public fields and has no constructor that loads by id.
' _GetRecord queries through a new MaterieSidi object. _Cancella_ALL removes rows through
' _Delete_ALL, and _InsertMassivo bulk-writes a DataTable through Dbbind.
Imports CALRIRIA.DATABASE.Query
Imports CALRIRIA.DATABASE.Query.DATI.TBL
Namespace Mapping.DATI.TBL

    Public Class TBL_MATERIESIDI

        Public TipoIstituto As String = ""
        ''' <summary>
        ''' Unlike the other record classes, Classe defaults to 0 rather than -1.
        ''' </summary>
        Public Classe As Integer = 0
        Public CodiceMateriaSidi As String = ""
        Public DescrizioneMateriaSidi As String = ""
        Public CodiceMateriaMinisteriale As String = ""
        Public SiglaDisc As String = ""

        Sub New()
            TipoIstituto = ""
            Classe = 0
            CodiceMateriaSidi = ""
            DescrizioneMateriaSidi = ""
            CodiceMateriaMinisteriale = ""
            SiglaDisc = ""
        End Sub

        Public Function _GetRecord(ByVal iClasse As TBL_MATERIESIDI,
                             ByVal iFlagLike As Boolean, ByRef iErr As String) As DataTable
            Dim dtR As DataTable
            Dim ObjDati As New MaterieSidi
            dtR = ObjDati.GetRecord(iClasse, iFlagLike, iErr)
            Return dtR
        End Function

        ''' <summary>
        ''' Calls _Delete_ALL with no filter argument and returns its Boolean result.
        ''' </summary>
        Public Function _Cancella_ALL(ByRef iErrore As String) As Boolean
            Dim objDati As New MaterieSidi
            Return objDati._Delete_ALL(iErrore)
        End Function

        Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
            Return Dbbind.InsertMassivo(iDT, "Tbl_MaterieSidi", Err)

        End Function

    End Class

End Namespace
