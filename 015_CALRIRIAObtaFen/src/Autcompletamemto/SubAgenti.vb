' Feeds sub-agent names to text boxes and binds a sub-agent combo box with a placeholder entry at
' the top. The combo method may reload the shared sub-agent table and then works on a copy of it,
' so the placeholder insert never reaches the shared table. Option Compare Text makes every string
' comparison in the file ignore case.
Option Compare Text
Namespace Autcompletamemto
Public Class SubAgenti
    Public Shared Sub GetAutcompletamentoCognome(ByVal idt As DataTable, ByRef iTextBox As DevComponents.DotNetBar.Controls.TextBoxX)
        Dim lCollString As New Windows.Forms.AutoCompleteStringCollection
        For Each Riga As DataRow In idt.Rows
            ' Trim together with Option Compare Text means " amministratore " is excluded too;
            ' only the surname list applies this filter, while the first-name list keeps every
            ' row.
            If Riga.Item("Cognome").ToString.Trim.ToUpper <> "AMMINISTRATORE" Then
                lCollString.Add(Riga.Item("Cognome").ToString)
            End If
        Next
        With iTextBox
            .AutoCompleteMode = Windows.Forms.AutoCompleteMode.SuggestAppend
            .AutoCompleteSource = Windows.Forms.AutoCompleteSource.CustomSource
            .AutoCompleteCustomSource = lCollString
        End With
    End Sub
    Public Shared Sub GetAutcompletamentoNome(ByVal idt As DataTable, ByRef iTextBox As DevComponents.DotNetBar.Controls.TextBoxX)
        Dim lCollString As New Windows.Forms.AutoCompleteStringCollection
        For Each Riga As DataRow In idt.Rows
            lCollString.Add(Riga.Item("Nome").ToString)
        Next
        With iTextBox
            .AutoCompleteMode = Windows.Forms.AutoCompleteMode.SuggestAppend
            .AutoCompleteSource = Windows.Forms.AutoCompleteSource.CustomSource
            .AutoCompleteCustomSource = lCollString
        End With
    End Sub
    Public Shared Sub GetAutcompletamentoCombo(ByVal idt As DataTable, ByVal iForzaCaricamento As Boolean, ByVal iFlagCaricaStoricizzati As Boolean, ByVal IFlagAutoCompleta As Boolean, ByRef icomboBox As DevComponents.DotNetBar.Controls.ComboBoxEx)
        '------CONTROLLO CHE SIA STATO GIA INIZIALIZZATO
        If (STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti Is Nothing OrElse STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti.Rows.Count = 0) OrElse iForzaCaricamento = True Then
            CARICAMENTODATI.SubAgenti.CaricaTuttiiSubAgenti(iFlagCaricaStoricizzati)
            ' After a reload the caller's idt is replaced by the copy. Otherwise the caller's own
            ' table receives the placeholder, so repeated calls on the same table add one
            ' placeholder each.
            idt = STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti.Copy
        End If
        Dim lCollString As New Windows.Forms.AutoCompleteStringCollection
        If idt Is Nothing Then
            Exit Sub
        End If
        If IFlagAutoCompleta Then
            For Each Riga As DataRow In idt.Rows
                lCollString.Add(Riga.Item("Denominazione").ToString)
            Next
        End If

        ' The placeholder is inserted after the suggestion list is built, so "-- SELEZIONARE
        ' AGENTE" is never suggested. Its id of -1 marks the no-selection entry, and the table
        ' must have id and Denominazione columns.
        Dim NewRow As DataRow = idt.NewRow
        NewRow.Item("id") = -1
        NewRow.Item("Denominazione") = "-- SELEZIONARE AGENTE"
        idt.Rows.InsertAt(NewRow, 0)

        With icomboBox
            .ValueMember = "id"
            .DisplayMember = "Denominazione"
            .DataSource = idt
            If IFlagAutoCompleta Then
                .AutoCompleteMode = Windows.Forms.AutoCompleteMode.SuggestAppend
                .AutoCompleteSource = Windows.Forms.AutoCompleteSource.CustomSource
                .AutoCompleteCustomSource = lCollString
            End If
        End With
    End Sub
End Class
End Namespace
