' Copies, deletes or moves files through System.IO.File, returning True on success.
Imports System.IO

Namespace FileUtility

Public Class Utility

    Public Function Copyto(ByVal FromFile As String, ByVal ToFile As String) As Boolean
        File.Copy(FromFile, ToFile)

        Return True
    End Function

    Public Function Cancella(ByVal FromFile As String) As Boolean
        ' On an exception, control falls to End Function, returning the default False.
        Try
            File.Delete(FromFile)
            Return True
        Catch ex As Exception
        End Try

    End Function


    Public Function CatAndCopyto(ByVal FromFile As String, ByVal ToFile As String) As Boolean
        ' Throws here if ToFile exists, before the source is deleted.
        File.Copy(FromFile, ToFile)
        File.Delete(FromFile)

        Return True
    End Function

End Class


End Namespace
