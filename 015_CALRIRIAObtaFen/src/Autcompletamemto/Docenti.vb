' Builds a surname or first-name suggestion list from a teacher table and attaches it to a text
' box. Option Compare Text makes the Select Case match regardless of case, so "nome" selects the
' Nome column; any other field value leaves the list empty, and that empty list is still assigned.
Option Compare Text
Namespace Autcompletamemto
Public Class Docenti

    Public Shared Sub GetAutcompletamento(ByVal idt As DataTable, ByVal iTipoCampo As String, ByRef iTextBox As DevComponents.DotNetBar.Controls.TextBoxX)
        Dim lCollString As New Windows.Forms.AutoCompleteStringCollection
        For Each Riga As DataRow In idt.Rows
            Select Case iTipoCampo
                Case "COGNOME"
                    lCollString.Add(Riga.Item("Cognome").ToString)
                Case "NOME"
                    lCollString.Add(Riga.Item("Nome").ToString)
            End Select
        Next
        With iTextBox
            .AutoCompleteMode = Windows.Forms.AutoCompleteMode.SuggestAppend
            .AutoCompleteSource = Windows.Forms.AutoCompleteSource.CustomSource
            .AutoCompleteCustomSource = lCollString
        End With
    End Sub
End Class
End Namespace
