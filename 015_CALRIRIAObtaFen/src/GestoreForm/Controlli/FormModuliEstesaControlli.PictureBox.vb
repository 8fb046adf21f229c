' Recursively sets Visible on PictureBoxes in a control tree, and reads a whole file into a byte
' array.
Imports System.IO
Namespace GestoreForm.Controlli
Public Class imgBox
    Public Shared Sub PutPictureBox_Visible(Ctl As Control, FlagVisibili As Boolean)
        Dim pic As PictureBox
        pic = TryCast(Ctl, PictureBox)
        '-------------------------------------------------------------   
        If Not pic Is Nothing Then
            pic.Visible = FlagVisibili
        Else
            If Ctl.Controls.Count > 0 Then
                For x As Integer = 0 To Ctl.Controls.Count - 1
                    PutPictureBox_Visible(Ctl.Controls(x), FlagVisibili)
                Next
            End If
        End If

    End Sub

    Public Shared Function GetBytesFromFile(sFilename As String) As Byte()
        Using oFileStream = New FileStream(sFilename, FileMode.Open, FileAccess.Read)
            Using oBinaryReader = New BinaryReader(oFileStream)
                ' Reads the full length in one call. A file longer than Int32.MaxValue bytes makes
                ' Convert.ToInt32 throw OverflowException, and a missing file throws when the
                ' FileStream opens. Both Using blocks close the stream on return or on error.
                Return oBinaryReader.ReadBytes(Convert.ToInt32(oBinaryReader.BaseStream.Length))
            End Using
        End Using
    End Function

End Class
End Namespace
