' Attaches the Descri column of a ministerial-subject table as the suggestion list of a text box
' or a combo box. The combo overload returns without touching the control when the table is
' Nothing; the text box overload has no such check, so its table must exist.
Namespace Autcompletamemto
Public Class MaterieMinisteriali

    Public Shared Sub GetAutcompletamento(ByVal idt As DataTable, ByRef iTextBox As DevComponents.DotNetBar.Controls.TextBoxX)
        Dim lCollString As New Windows.Forms.AutoCompleteStringCollection
        For Each Riga As DataRow In idt.Rows
            lCollString.Add(Riga.Item("Descri").ToString)
        Next
        With iTextBox
            .AutoCompleteMode = Windows.Forms.AutoCompleteMode.SuggestAppend
            .AutoCompleteSource = Windows.Forms.AutoCompleteSource.CustomSource
            .AutoCompleteCustomSource = lCollString
        End With
    End Sub
    ''' <summary>
    ''' An empty table still assigns an empty list, which clears earlier suggestions.
    ''' </summary>
    Public Shared Sub GetAutcompletamento(ByVal idt As DataTable, ByRef icomboBox As DevComponents.DotNetBar.Controls.ComboBoxEx)
        Dim lCollString As New Windows.Forms.AutoCompleteStringCollection
        If idt Is Nothing Then
            Exit Sub
        End If
        For Each Riga As DataRow In idt.Rows
            lCollString.Add(Riga.Item("Descri").ToString)
        Next
        With icomboBox
            .AutoCompleteMode = Windows.Forms.AutoCompleteMode.SuggestAppend
            .AutoCompleteSource = Windows.Forms.AutoCompleteSource.CustomSource
            .AutoCompleteCustomSource = lCollString
        End With
    End Sub
End Class
End Namespace
