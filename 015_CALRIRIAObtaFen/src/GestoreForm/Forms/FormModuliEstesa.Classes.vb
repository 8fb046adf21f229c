' Modulo holds one row of a module table. Its two lookups filter a caller-supplied DataView by
' Nome or by Form, copy the matches into a table and map columns by position into a new Modulo.
Namespace GestoreForm.Forms
Public Class Modulo
    Public Property ID As Integer

    Public Property Nome As String

    Public Property Descrizione As String

    Public Property Form As String

    Public Property Tipologia As String
    Public Shared Function findByName(name As String, dvModulo As DataView) As Modulo
        Dim myModulo As New Modulo
        Dim filterHeader As String
        ' Single quotes are doubled, so O'Neil becomes 'O''Neil' inside the RowFilter expression.
        filterHeader = "Nome = '" & Replace(name, "'", "''") & "'"
        ' The filter stays applied to the caller's DataView after this returns.
        dvModulo.RowFilter = filterHeader
        Dim dtModulo As DataTable
        dtModulo = dvModulo.ToTable()
        Dim row As DataRow
        ' If several rows match, each overwrites the fields and the last one wins. With no match,
        ' an empty Modulo (ID 0, Nothing strings) is returned rather than Nothing.
        For Each row In dtModulo.Rows
            ' Columns are read by position: 0 ID, 1 Nome, 2 Form, 3 Descrizione, 4 Tipologia.
            myModulo.ID = Convert.ToInt32(row(0))
            myModulo.Nome = Convert.ToString(row(1))
            myModulo.Form = Convert.ToString(row(2))
            myModulo.Descrizione = Convert.ToString(row(3))
            myModulo.Tipologia = Convert.ToString(row(4))
        Next
        Return myModulo
    End Function


    Public Shared Function findByFormName(nomeForm As String, dvModulo As DataView) As Modulo
        Dim myModulo As New Modulo
        Dim filterHeader As String
        ' Same lookup as findByName, keyed on the Form column, with the same quote doubling,
        ' last-match and empty-result rules.
        filterHeader = "Form = '" & Replace(nomeForm, "'", "''") & "'"
        dvModulo.RowFilter = filterHeader
        Dim dtModulo As DataTable
        dtModulo = dvModulo.ToTable()
        Dim row As DataRow
        For Each row In dtModulo.Rows
            myModulo.ID = Convert.ToInt32(row(0))
            myModulo.Nome = Convert.ToString(row(1))
            myModulo.Form = Convert.ToString(row(2))
            myModulo.Descrizione = Convert.ToString(row(3))
            myModulo.Tipologia = Convert.ToString(row(4))
        Next
        Return myModulo
    End Function
End Class
End Namespace
