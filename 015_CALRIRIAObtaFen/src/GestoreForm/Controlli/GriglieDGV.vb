Option Compare Text
Namespace GestoreForm.Controlli
Public Class GriglieDGV
    Public Shared Sub PutGriglia_RWMode(ByRef CtrGriaglia As DataGridView, ByVal FlagLettura As Boolean)
        CtrGriaglia.ReadOnly = FlagLettura
    End Sub

    ''' <summary>
    ''' Each ListCampi entry holds column name, header text and visibility flag at indexes 0, 1 and
    ''' 2; only entries whose flag reads TRUE, compared case-insensitively under Option Compare
    ''' Text, become visible.
    ''' </summary>
    Public Shared Sub _SettaCampiVisibili(ByRef CtrGriglia As DataGridView, ByVal ListCampi As List(Of Array))
        'leggo fino al ITX per nasconderli tutti quanti
        For idx As Integer = 0 To CtrGriglia.Columns.Count - 1
            ' Hiding every column first means any column not listed with TRUE stays hidden.
            CtrGriglia.Columns(idx).Visible = False
        Next
        For idx As Integer = 0 To ListCampi.Count - 1

            If (ListCampi(idx)(2).ToString.Trim = "TRUE") Then
                Dim VarNomeCampo As String = ListCampi(idx)(0)
                ' A name with no matching column makes this line throw, ending the method before
                ' Refresh.
                Dim VarIDX As Integer = CtrGriglia.Columns(VarNomeCampo).Index
                CtrGriglia.Columns(VarIDX).Visible = True
                CtrGriglia.Columns(VarIDX).HeaderText = ListCampi(idx)(1).ToString.ToUpper
            End If

        Next
        CtrGriglia.Refresh()
    End Sub
End Class

End Namespace
