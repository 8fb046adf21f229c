' Supplies school-site suggestions by name (NomeSede) and by code (CodSede), either to one text
' box or to a code box and a name box at once. The paired overloads read each row once and fill
' both lists together, so entry i of the code list and entry i of the name list come from the same
' row. They take either a DataTable or a DataView, and a DataView is read through its current
' filter and sort order.
Namespace Autcompletamemto
Public Class SediScolastiche

    Public Shared Sub GetAutcompletamento(ByVal idt As DataTable, ByRef iTextBox As DevComponents.DotNetBar.Controls.TextBoxX)
        Dim lCollString As New Windows.Forms.AutoCompleteStringCollection
        For Each Riga As DataRow In idt.Rows
            lCollString.Add(Riga.Item("NomeSede").ToString)
        Next
        With iTextBox
            .AutoCompleteMode = Windows.Forms.AutoCompleteMode.SuggestAppend
            .AutoCompleteSource = Windows.Forms.AutoCompleteSource.CustomSource
            .AutoCompleteCustomSource = lCollString
        End With
    End Sub
    ''' <summary>
    ''' Works like the single-box GetAutcompletamento but reads the CodSede column; it has no
    ''' Nothing check, so idt must exist.
    ''' </summary>
    Public Shared Sub GetAutcompletamentoCodice(ByVal idt As DataTable, ByRef iTextBox As DevComponents.DotNetBar.Controls.TextBoxX)
        Dim lCollString As New Windows.Forms.AutoCompleteStringCollection
        For Each Riga As DataRow In idt.Rows
            lCollString.Add(Riga.Item("CodSede").ToString)
        Next
        With iTextBox
            .AutoCompleteMode = Windows.Forms.AutoCompleteMode.SuggestAppend
            .AutoCompleteSource = Windows.Forms.AutoCompleteSource.CustomSource
            .AutoCompleteCustomSource = lCollString
        End With
    End Sub

    ''' <summary>
    ''' A Nothing table returns before either box is touched, but an empty table still assigns two
    ''' empty lists, which wipes the previous suggestions.
    ''' </summary>
    Public Shared Sub GetAutcompletamento(ByVal idt As DataTable, ByRef iTextBoxCodice As DevComponents.DotNetBar.Controls.TextBoxX, ByRef iTextBoxDescrizione As DevComponents.DotNetBar.Controls.TextBoxX)
        Dim lCollStringDescrizione As New Windows.Forms.AutoCompleteStringCollection
        Dim lCollStringCodice As New Windows.Forms.AutoCompleteStringCollection
        If idt Is Nothing Then
            Exit Sub
        End If
        For Each Riga As DataRow In idt.Rows
            lCollStringDescrizione.Add(Riga.Item("NomeSede").ToString)
            lCollStringCodice.Add(Riga.Item("CodSede").ToString)
        Next
        With iTextBoxCodice
            .AutoCompleteMode = Windows.Forms.AutoCompleteMode.SuggestAppend
            .AutoCompleteSource = Windows.Forms.AutoCompleteSource.CustomSource
            .AutoCompleteCustomSource = lCollStringCodice
        End With
        With iTextBoxDescrizione
            .AutoCompleteMode = Windows.Forms.AutoCompleteMode.SuggestAppend
            .AutoCompleteSource = Windows.Forms.AutoCompleteSource.CustomSource
            .AutoCompleteCustomSource = lCollStringDescrizione
        End With
    End Sub
    ''' <summary>
    ''' Unlike the table overload, an empty view also returns early, so both boxes keep the
    ''' suggestions they already had. Rows are read by index in the view's filtered and sorted
    ''' order, so a view showing 3 of 10 rows yields 3 codes and 3 names.
    ''' </summary>
    Public Shared Sub GetAutcompletamento(ByVal iDw As DataView, ByRef iTextBoxCodice As DevComponents.DotNetBar.Controls.TextBoxX, ByRef iTextBoxDescrizione As DevComponents.DotNetBar.Controls.TextBoxX)
        Dim lCollStringDescrizione As New Windows.Forms.AutoCompleteStringCollection
        Dim lCollStringCodice As New Windows.Forms.AutoCompleteStringCollection
        If iDw Is Nothing = True OrElse iDw.Count = 0 Then
            Exit Sub
        End If
        For ConterRow As Integer = 0 To iDw.Count - 1
            lCollStringDescrizione.Add(iDw.Item(ConterRow).Item("NomeSede").ToString)
            lCollStringCodice.Add(iDw.Item(ConterRow).Item("CodSede").ToString)
        Next
        With iTextBoxCodice
            .AutoCompleteMode = Windows.Forms.AutoCompleteMode.SuggestAppend
            .AutoCompleteSource = Windows.Forms.AutoCompleteSource.CustomSource
            .AutoCompleteCustomSource = lCollStringCodice
        End With
        With iTextBoxDescrizione
            .AutoCompleteMode = Windows.Forms.AutoCompleteMode.SuggestAppend
            .AutoCompleteSource = Windows.Forms.AutoCompleteSource.CustomSource
            .AutoCompleteCustomSource = lCollStringDescrizione
        End With
    End Sub
End Class
End Namespace
