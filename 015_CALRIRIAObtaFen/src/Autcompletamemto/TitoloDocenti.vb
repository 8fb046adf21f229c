' Attaches teacher-title descriptions as autocomplete suggestions to a text box or a combo box.
' The combo overload returns early when the table is Nothing and leaves the combo unchanged; the
' text box overload has no such check.
Namespace Autcompletamemto
Public Class TitoloDocenti

    Public Shared Sub GetAutcompletamento(ByVal idt As DataTable, ByRef iTextBox As DevComponents.DotNetBar.Controls.TextBoxX)
        Dim lCollString As New Windows.Forms.AutoCompleteStringCollection
        For Each Riga As DataRow In idt.Rows
            lCollString.Add(Riga.Item("Descrizione").ToString)
        Next
        With iTextBox
            .AutoCompleteMode = Windows.Forms.AutoCompleteMode.SuggestAppend
            .AutoCompleteSource = Windows.Forms.AutoCompleteSource.CustomSource
            .AutoCompleteCustomSource = lCollString
        End With
    End Sub
    Public Shared Sub GetAutcompletamento(ByVal idt As DataTable, ByRef icomboBox As DevComponents.DotNetBar.Controls.ComboBoxEx)
        Dim lCollString As New Windows.Forms.AutoCompleteStringCollection
        If idt Is Nothing Then
            Exit Sub
        End If
        For Each Riga As DataRow In idt.Rows
            ' The lowercase descrizione still finds a Descrizione column, because DataRow column
            ' lookup by name ignores case when there is no exact match.
            lCollString.Add(Riga.Item("descrizione").ToString)
        Next
        With icomboBox
            .AutoCompleteMode = Windows.Forms.AutoCompleteMode.SuggestAppend
            .AutoCompleteSource = Windows.Forms.AutoCompleteSource.CustomSource
            .AutoCompleteCustomSource = lCollString
        End With
    End Sub
End Class
End Namespace
