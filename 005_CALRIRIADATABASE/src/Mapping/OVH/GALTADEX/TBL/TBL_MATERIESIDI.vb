' Holds a row of six public fields and offers a single lookup, which forwards to the MaterieSidi
' query object.
Namespace Mapping.OVH.GALTADEX.TBL
Public Class TBL_MATERIESIDI

    Public TipoIstituto As String = ""
    ''' <summary>
    ''' Classe defaults to 0 here, not to -1 as in the teacher map classes.
    ''' </summary>
    Public Classe As Integer = 0
    Public CodiceMateriaSidi As String = ""
    Public DescrizioneMateriaSidi As String = ""
    Public CodiceMateriaMinisteriale As String = ""
    Public SiglaDisc As String = ""

    Public Sub new()
        TipoIstituto = ""
        Classe = 0
        CodiceMateriaSidi = ""
        DescrizioneMateriaSidi = ""
        CodiceMateriaMinisteriale = ""
        SiglaDisc = ""

    End Sub

    ''' <summary>
    ''' Queries with iClasse rather than with this instance, and returns whatever the query returns.
    ''' </summary>
    Public Function _GetRecord(ByVal iClasse As TBL_MATERIESIDI, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim mOBJ As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.TBL.MaterieSidi
        Dim mDT As DataTable = Nothing

        mDT = mOBJ.GetRecord(iClasse, iAnnoSociale, iFlagTest, iErr)
        Return mDT
    End Function

End Class
End Namespace
