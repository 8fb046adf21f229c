' Attaches province names to a text box or a combo box as autocomplete suggestions. The two
' overloads read different columns, NomeProvincia for the text box and Descrizione for the combo,
' so each expects a table with its own shape. Neither checks for Nothing, and duplicate names are
' kept as separate entries.
Namespace Autcompletamemto
Public Class Province

    Public Shared Sub GetAutcompletamento(ByVal idt As DataTable, ByRef iTextBox As DevComponents.DotNetBar.Controls.TextBoxX)
        Dim lCollString As New Windows.Forms.AutoCompleteStringCollection
        For Each Riga As DataRow In idt.Rows
            lCollString.Add(Riga.Item("NomeProvincia").ToString)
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
            lCollString.Add(Riga.Item("Descrizione").ToString)
        Next
        With icomboBox
            .AutoCompleteMode = Windows.Forms.AutoCompleteMode.SuggestAppend
            .AutoCompleteSource = Windows.Forms.AutoCompleteSource.CustomSource
            .AutoCompleteCustomSource = lCollString
        End With
    End Sub
End Class
End Namespace
