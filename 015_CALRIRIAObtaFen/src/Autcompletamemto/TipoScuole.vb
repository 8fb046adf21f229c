' Attaches school-type descriptions (DescTipoScuola) as autocomplete suggestions to a text box or
' a combo box; the two overloads differ only in the control type. Neither checks for a Nothing
' table, and an empty table assigns an empty list, which removes any previous suggestions. Rows
' are added in table order, duplicates included.
Namespace Autcompletamemto
Public Class TipoScuole

    Public Shared Sub GetAutcompletamento(ByVal idt As DataTable, ByRef iTextBox As DevComponents.DotNetBar.Controls.TextBoxX)
        Dim lCollString As New Windows.Forms.AutoCompleteStringCollection
        For Each Riga As DataRow In idt.Rows
            lCollString.Add(Riga.Item("DescTipoScuola").ToString)
        Next
        With iTextBox
            .AutoCompleteMode = Windows.Forms.AutoCompleteMode.SuggestAppend
            .AutoCompleteSource = Windows.Forms.AutoCompleteSource.CustomSource
            .AutoCompleteCustomSource = lCollString
        End With
    End Sub
    Public Shared Sub GetAutcompletamento(ByVal idt As DataTable, ByRef icomboBox As DevComponents.DotNetBar.Controls.ComboBoxEx)
        Dim lCollString As New Windows.Forms.AutoCompleteStringCollection
        For Each Riga As DataRow In idt.Rows
            lCollString.Add(Riga.Item("DescTipoScuola").ToString)
        Next
        With icomboBox
            .AutoCompleteMode = Windows.Forms.AutoCompleteMode.SuggestAppend
            .AutoCompleteSource = Windows.Forms.AutoCompleteSource.CustomSource
            .AutoCompleteCustomSource = lCollString
        End With
    End Sub
End Class
End Namespace
