''' <summary>
''' One slice of the publishers' pie chart: the series binds Editore as argument and Percentuale
''' as value, by property name.
''' </summary>
Public Class TortaEditori
    Public Property Editore As String
    Public Property Percentuale As Double
End Class
