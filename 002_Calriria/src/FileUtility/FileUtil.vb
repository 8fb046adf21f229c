Imports System.IO


Namespace FileUtility

    Public Class Generic

        Public Sub ApriFile(ByVal pathToOpen As String)
            Dim pros As New Process               'create instance
            Dim processStartInfo As New ProcessStartInfo("C:\WINDOWS\explorer.exe", pathToOpen)   'pass the prg name and arguments
            pros.StartInfo = processStartInfo     'pass startInfo object to new process
            pros.Start()    'start process running
        End Sub

    End Class


    Public Class MyFile

        ''' <summary>
        ''' Questa funzione restituisce TRUE se FilePath esiste, FALSE altrimenti.
        ''' </summary>
        ''' <param name="FilePath"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function ControllaSeEsisteFile(ByVal FilePath As String) As Boolean
            ' File.Exists never throws. A null, empty or invalid path, or one without access,
            ' gives False.
            If File.Exists(FilePath) = True Then
                Return True
            Else
                Return False
            End If
        End Function


        ''' <summary>
        ''' Questa funzione scrive nel file iFile il contenuto della variabile iTesto.
        ''' Il  file viene creato se non esiste, altrimenti viene cancellato
        ''' e riscritto da zero. Il file viene creato nel percorso iPath + NomeFile.
        ''' Restituisce TRUE se il file viene scritto, FALSE altrimenti.
        ''' </summary>
        ''' <param name="iPath"></param>
        ''' <param name="NomeFile"></param>
        ''' <param name="iTesto"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function WriteFile(ByVal iPath As String, ByVal NomeFile As String, ByVal iTesto As String) As Boolean
            Try
                ' Plain concatenation adds no separator, so iPath must end with one: "C:\Temp\" +
                ' "a.txt" gives "C:\Temp\a.txt".
                Dim iFile As String = iPath + NomeFile
                If File.Exists(iFile) Then
                    DeleteFile(iFile)
                End If
                ' Append False also truncates an existing file, and the text is written as UTF-8
                ' without a byte order mark.
                Using objWriter As New System.IO.StreamWriter(iFile, False)
                    objWriter.Write(iTesto)
                    objWriter.Close()
                End Using
                Return True
            Catch ex As Exception
                ' Any failure, including a bad path or a locked file, returns False.
                Return False
            End Try
        End Function

        Public Shared Function ReadFile(ByVal File As String) As String


            Dim reader As System.IO.StreamReader = Nothing
            Dim line As String = Nothing
            Dim sRet As String = ""


            ' Errors such as a missing file reach the caller.
            reader = New System.IO.StreamReader(File)
            line = reader.ReadLine()
            While line IsNot Nothing
                ' Every line, the last included, ends in vbNewLine, so line endings become CRLF.
                ' An empty file gives an empty string.
                sRet = sRet & line & vbNewLine
                line = reader.ReadLine()
            End While

            reader.Close()
            reader.Dispose()

            Return sRet


        End Function

        ''' <summary>
        ''' Questa funzione copia il file iFromFile nella destinazione iToFile.
        ''' In caso di successo(TRUE) o insuccesso (FALSE) restituisce il risultato.
        ''' File e' la sua destinazione devono essere definiti completamente altrimenti ci saranno
        ''' errori.
        ''' (es. F:\\MioFile.txt, D:\\Dir1\\TuoFile.txt)
        ''' Il parametro FlgOverWrite se impostato TRUE sovrascrive il file, se impostato FALSE non lo fa.
        ''' </summary>
        ''' <param name="FromFile"></param>
        ''' <param name="ToFile"></param>
        ''' <remarks></remarks>
        Public Shared Function Copyto(ByVal FromFile As String, ByVal ToFile As String, Optional ByVal FlagOverWrite As Boolean = False) As Boolean
            Try
                ' With FlagOverWrite False, an existing target makes Copy throw, which returns
                ' False.
                System.IO.File.Copy(FromFile, ToFile, FlagOverWrite)
                Return True

            Catch ex As Exception
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Questa funzione copia (sovrascrivendo la destinazione) e quindi cancella
        ''' il file sorgente. Se la cancellazione non riesce l'errore viene ignorato.
        ''' Restituisce sempre TRUE.
        ''' </summary>
        ''' <param name="FromFile"></param>
        ''' <param name="ToFile"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function CatAndCopyTo(ByVal FromFile As String, ByVal ToFile As String) As Boolean   'Flg settato true
            ' Copy is outside the Try, so a failed copy throws and the source is kept. A failed
            ' delete leaves both files and still returns True.
            System.IO.File.Copy(FromFile, ToFile, True)
            Try
                System.IO.File.Delete(FromFile)
            Catch ex As Exception
                'Non faccio nulla
            End Try
            Return (True)
        End Function


        ''' <summary>
        ''' Questa funzione cancella il file File. Restituisce TRUE se il file viene cancellato
        ''' o non esiste, FALSE in caso di errore.
        ''' </summary>
        ''' <param name="File"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function DeleteFile(ByVal File As String) As Boolean
            Try

                ' The parameter File hides the System.IO.File class here, hence the full name.
                If System.IO.File.Exists(File) Then
                    System.IO.File.Delete(File)
                    Return True
                Else
                    ' A missing file counts as success, so True means the file is gone.
                    Return True '(25-01-2011)
                End If



            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Questa funzione restituisce la lista dei file dentro la directory iDirectoryRoot la cui
        ''' estensione e' iPattern.
        ''' (Vedi la documentazione dell'oggetto "Directory" di .NET per comprendere iPattern).
        ''' </summary>
        ''' <param name="iDirectoryRoot"></param>
        ''' <param name="iPattern"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function ListFile(ByVal iDirectoryRoot As String, ByVal iPattern As String) As String()
            ' Only the top directory is searched, and a missing directory throws. A pattern such
            ' as "*.txt" also matches longer extensions like ".txte".
            Return Directory.GetFiles(iDirectoryRoot, iPattern)
        End Function


        Public Sub ApriFile(ByVal pathToOpen As String)
            Dim pros As New Process               'create instance
            Dim processStartInfo As New ProcessStartInfo("C:\WINDOWS\explorer.exe", pathToOpen)   'pass the prg name and arguments
            pros.StartInfo = processStartInfo     'pass startInfo object to new process
            pros.Start()        'start process running
        End Sub


    End Class

End Namespace
