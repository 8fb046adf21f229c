' Fills DotNetBar text boxes with municipality autocomplete suggestions from three sources:
' prebuilt shared collections chosen by kind, the shared municipality view filtered by province,
' or a table the caller passes in. The first two overloads load the shared municipality table on
' demand when it is missing or empty, so they can be called before any municipality data has been
' read. Each call replaces the box's suggestion list rather than adding to it.
Imports CALRIRIA.COSTANTI.TipiDati
Namespace Autcompletamemto
Public Class Comuni

    ''' <summary>
    ''' Only the Id and Descrizione kinds assign a list; any other kind still sets the mode and
    ''' source but leaves the box's current custom list in place.
    ''' </summary>
    Public Shared Sub GetAutcompletamento(ByRef iTextBox As DevComponents.DotNetBar.Controls.TextBoxX, ByVal iTipoAutocompletamento As Autcompletamento.ObtaFen.Comuni.Tipo)
        If STRUTTURE.InfoDataTable.DATI.Comuni._DTComuni Is Nothing OrElse STRUTTURE.InfoDataTable.DATI.Comuni._DTComuni.Rows.Count = 0 Then
            CARICAMENTODATI.Comuni.CaricaComuni()
        End If
        With iTextBox
            .AutoCompleteMode = Windows.Forms.AutoCompleteMode.SuggestAppend
            .AutoCompleteSource = Windows.Forms.AutoCompleteSource.CustomSource
            Select Case iTipoAutocompletamento
                Case Autcompletamento.ObtaFen.Comuni.Tipo.Id
                    .AutoCompleteCustomSource = STRUTTURE.InfoCollectionString.ObtaFen.Comuni.AutocompletamentoIdComuni
                Case Autcompletamento.ObtaFen.Comuni.Tipo.Descrizione
                    .AutoCompleteCustomSource = STRUTTURE.InfoCollectionString.ObtaFen.Comuni.AutocompletamentoDescrizioneComuni
            End Select
        End With
    End Sub
    Public Shared Sub GetAutcompletamento(ByVal idProvincia As Integer, ByRef iTextBox As DevComponents.DotNetBar.Controls.TextBoxX)
        If STRUTTURE.InfoDataTable.DATI.Comuni._DTComuni Is Nothing OrElse STRUTTURE.InfoDataTable.DATI.Comuni._DTComuni.Rows.Count = 0 Then
            CARICAMENTODATI.Comuni.CaricaComuni()
        End If
        ' The filter is cleared before and after use because the view is shared. For example,
        ' idProvincia 12 gives the filter " IdProvincia=12", and the rows the view then shows are
        ' read by index for their comune column.
        STRUTTURE.InfoDataTable.DATI.Comuni._DwComuni.RowFilter = ""
        STRUTTURE.InfoDataTable.DATI.Comuni._DwComuni.RowFilter = " IdProvincia=" & idProvincia
        Dim lCollString As New Windows.Forms.AutoCompleteStringCollection
        For ConterRow As Integer = 0 To STRUTTURE.InfoDataTable.DATI.Comuni._DwComuni.Count - 1
            lCollString.Add(STRUTTURE.InfoDataTable.DATI.Comuni._DwComuni.Item(ConterRow).Item("comune").ToString)
        Next
        With iTextBox
            .AutoCompleteMode = Windows.Forms.AutoCompleteMode.SuggestAppend
            .AutoCompleteSource = Windows.Forms.AutoCompleteSource.CustomSource
            .AutoCompleteCustomSource = lCollString
        End With
        STRUTTURE.InfoDataTable.DATI.Comuni._DwComuni.RowFilter = ""
    End Sub
    Public Shared Sub GetAutcompletamento(ByVal idt As DataTable, ByRef iTextBox As DevComponents.DotNetBar.Controls.TextBoxX)
        Dim lCollString As New Windows.Forms.AutoCompleteStringCollection
        For Each Riga As DataRow In idt.Rows
            lCollString.Add(Riga.Item("comune").ToString)
        Next
        With iTextBox
            .AutoCompleteMode = Windows.Forms.AutoCompleteMode.SuggestAppend
            .AutoCompleteSource = Windows.Forms.AutoCompleteSource.CustomSource
            .AutoCompleteCustomSource = lCollString
        End With
    End Sub
End Class
End Namespace
