Namespace Stack
''' <summary>
''' Keeps a stack of form names in the shared ModuleStackChiamate.StackChiamateBanco Hashtable,
''' keyed 1 to Count, so the entry under key Count is the top.
''' </summary>
Public Class Banco
    Public Sub addItem(ByVal iForm As String)
        Dim VarNumero As Integer = 0
        ' A missing or empty table is replaced by a new one, so numbering restarts at 1.
        If (ModuleStackChiamate.StackChiamateBanco Is Nothing) OrElse (ModuleStackChiamate.StackChiamateBanco.Count = 0) Then
            ModuleStackChiamate.StackChiamateBanco = New Hashtable
            VarNumero = 0
        Else
            VarNumero = ModuleStackChiamate.StackChiamateBanco.Count
        End If
        VarNumero = VarNumero + 1
        ' Example: with "A" and "B" stored under 1 and 2, adding "C" stores it under key 3.
        ModuleStackChiamate.StackChiamateBanco.Add(VarNumero, iForm)
    End Sub

    Public Sub DeleteCoda()
        Dim vNumero As Integer = 0
        If (ModuleStackChiamate.StackChiamateBanco Is Nothing) OrElse (ModuleStackChiamate.StackChiamateBanco.Count = 0) Then
            vNumero = 0
        Else
            vNumero = ModuleStackChiamate.StackChiamateBanco.Count
            ' Removes the top entry; a missing or empty table is left as it is.
            ModuleStackChiamate.StackChiamateBanco.Remove(vNumero)
        End If
    End Sub

    Public Function GetCoda() As String
        Dim vNumero As Integer = 0
        If (ModuleStackChiamate.StackChiamateBanco Is Nothing) OrElse (ModuleStackChiamate.StackChiamateBanco.Count = 0) Then
            vNumero = 0
            ' An empty stack yields an empty string, which the three form helpers below treat as
            ' nothing to do.
            Return ""
        Else
            vNumero = ModuleStackChiamate.StackChiamateBanco.Count
            Return ModuleStackChiamate.StackChiamateBanco(vNumero).ToString()
        End If
    End Function

    Public Sub ApriFormCoda()
        Dim VarForm As String = GetCoda()
        If VarForm.Trim.Length = 0 Then
            Return
        End If
        ' The top name is passed to Finestra; this and the hide and show helpers leave the stack
        ' unchanged.
        GestoreForm.Forms.Finestra.VerificaFormAperto(VarForm, False, True)

    End Sub

    Public Sub NascondiFormCoda()
        Dim VarForm As String = GetCoda()
        If VarForm.Trim.Length = 0 Then
            Return
        End If
        GestoreForm.Forms.Finestra.NascondiForm(VarForm)
    End Sub

    Public Sub MostraFormCoda()
        Dim VarForm As String = GetCoda()
        If VarForm.Trim.Length = 0 Then
            Return
        End If
        GestoreForm.Forms.Finestra.VisualizzaForm(VarForm)
    End Sub
End Class
End Namespace
