' Groups helpers for files, Excel and connection strings. Field holds the name, start, length and
' padding rule of a fixed-width field and pads values to that length. MyFile offers shared copy,
' delete, read, write, list and ACL helpers. Conversione drives Excel through late-bound COM to
' write the first worksheet as semicolon-separated text. ConversioneEXcelCSV sets StrWrite and the
' Excel fields, which ScriviUltimaRiga and CloseAll then use. StringaConnessione reads the
' ConnessioneSql row of the settings XML into the ModuloConnessioni connection strings.
Option Compare Text

Imports System.IO
Imports System.Linq
Imports System.Runtime.InteropServices.Marshal
Imports System.Diagnostics

Namespace ReadWriteUtility
''' <summary>
''' Describes one field of a fixed-width record. The constructors without iPad leave Padding at
''' none, so Pad returns values unchanged.
''' </summary>
Public Class Field
    Private _NomeCampo As String = ""
    Private _DescrizioneCampo As String = ""
    Private _indiceInizioCampo As Integer
    Private _lunghezzaCampo As Integer
    Private _Padding As FieldPaddingType = FieldPaddingType.none

    Public Property Padding() As FieldPaddingType
        Get
            Return _Padding
        End Get
        Set(ByVal Value As FieldPaddingType)
            _Padding = Value
        End Set
    End Property
    Public Property NomeCampo() As String
        Get
            Return _NomeCampo
        End Get
        Set(ByVal Value As String)
            _NomeCampo = Value
        End Set
    End Property
    Public Property DescrizioneCampo() As String
        Get
            Return _DescrizioneCampo
        End Get
        Set(ByVal Value As String)
            _DescrizioneCampo = Value
        End Set
    End Property
    Public Property indiceInizioCampo() As Integer
        Get
            Return _indiceInizioCampo
        End Get
        Set(ByVal Value As Integer)
            _indiceInizioCampo = Value
        End Set
    End Property
    Public Property LunghezzaCampo() As Integer
        Get
            Return _lunghezzaCampo
        End Get
        Set(ByVal Value As Integer)
            _lunghezzaCampo = Value
        End Set
    End Property


    Public Sub New()
    End Sub

    Public Sub New(ByVal iNome As String, ByVal iIndiceInizio As Integer, ByVal iLunghezza As Integer)
        _NomeCampo = iNome
        _indiceInizioCampo = iIndiceInizio
        _lunghezzaCampo = iLunghezza
    End Sub

    Public Sub New(ByVal iNome As String, ByVal iIndiceInizio As Integer, ByVal iLunghezza As Integer, ByVal iPad As FieldPaddingType)
        _NomeCampo = iNome
        _indiceInizioCampo = iIndiceInizio
        _lunghezzaCampo = iLunghezza
        _Padding = iPad

    End Sub

    ''' <summary>
    ''' Never truncates: a value at least LunghezzaCampo long, or any value when Padding is none,
    ''' comes back as is. With length 5, "ab" becomes "   ab" for left padding and "ab   " for any
    ''' other type. A Nothing value passes only when Padding is none, because Length is read
    ''' otherwise.
    ''' </summary>
    Public Function Pad(ByVal Valore As String) As String
        If _Padding = FieldPaddingType.none OrElse Valore.Length >= _lunghezzaCampo Then
            Return Valore
        Else
            If _Padding = FieldPaddingType.left Then
                Return Valore.PadLeft(_lunghezzaCampo, " "c)
            Else
                Return Valore.PadRight(_lunghezzaCampo, " "c)
            End If
        End If
    End Function

End Class


Public Class MyFile

    ''' <summary>
    ''' Reads only the access section and lists both explicit and inherited rules, with identities
    ''' given as account names. Each rule takes six labelled lines and a 25-dash separator, and a
    ''' directory without rules gives "".
    ''' </summary>
    Public Shared Function ListDirectoryACLs(ByVal Directory As String) As String

        Dim directorySecurity1 As New System.Security.AccessControl.DirectorySecurity(Directory, System.Security.AccessControl.AccessControlSections.Access)
        Dim builder1 As New System.Text.StringBuilder()

        For Each accessRule1 As System.Security.AccessControl.FileSystemAccessRule In directorySecurity1.GetAccessRules(True, True, GetType(Security.Principal.NTAccount))
            builder1.AppendFormat("Account:     {0}", accessRule1.IdentityReference.Value).AppendLine()
            builder1.AppendFormat("Type:        {0}", accessRule1.AccessControlType).AppendLine()
            builder1.AppendFormat("Rights:      {0}", accessRule1.FileSystemRights).AppendLine()
            builder1.AppendFormat("Inherited:   {0}", accessRule1.IsInherited).AppendLine()
            builder1.AppendFormat("Inheritance: {0}", accessRule1.InheritanceFlags).AppendLine()
            builder1.AppendFormat("Propagation: {0}", accessRule1.PropagationFlags).AppendLine()
            builder1.AppendLine(New String("-"c, 25))
        Next accessRule1

        Return builder1.ToString()

    End Function
    ''' <summary>
    ''' Adds an Allow rule and a Success audit rule for Account, both with the same numeric rights
    ''' mask. The access rule inherits to subfolders and files, the audit rule only to subfolders.
    ''' Nothing changes on disk until SetAccessControl. Any exception returns False with its full
    ''' text in ierrore.
    ''' </summary>
    Public Shared Function AddAttributiCartella(ByVal iPath As String, ByVal Account As String, ByRef ierrore As String) As Boolean
        Try

            Dim dInfo As New System.IO.DirectoryInfo(iPath)
            Dim dSecurity As System.Security.AccessControl.DirectorySecurity = dInfo.GetAccessControl(System.Security.AccessControl.AccessControlSections.All)
            Dim accessRule As New _
            System.Security.AccessControl.FileSystemAccessRule(New System.Security.Principal.NTAccount(Account), 262824, System.Security.AccessControl.InheritanceFlags.ContainerInherit Or System.Security.AccessControl.InheritanceFlags.ObjectInherit, System.Security.AccessControl.PropagationFlags.None, System.Security.AccessControl.AccessControlType.Allow)

            Dim auditRule As New _
                System.Security.AccessControl.FileSystemAuditRule(New System.Security.Principal.NTAccount(Account), 262824, System.Security.AccessControl.InheritanceFlags.ContainerInherit, System.Security.AccessControl.PropagationFlags.None, System.Security.AccessControl.AuditFlags.Success)

            'access Rule
            Dim accessResult As Boolean
            dSecurity.ModifyAccessRule(System.Security.AccessControl.AccessControlModification.Add, accessRule, accessResult)

            'auditRule
            Dim auditResult As Boolean
            dSecurity.ModifyAuditRule(System.Security.AccessControl.AccessControlModification.Add, auditRule, auditResult)

            dInfo.SetAccessControl(dSecurity)

            Return True
        Catch ex As Exception
            ierrore = ex.ToString
            Return False
        End Try

    End Function
    Public Shared Function ControllaSeEsisteFile(ByVal FilePath As String) As Boolean
        If System.IO.File.Exists(FilePath) Then
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' iPath and NomeFile are joined with no separator, so iPath must end with one, for example
    ''' "C:\out\" plus "a.txt". An existing file is deleted first, and any failure returns False.
    ''' </summary>
    Public Shared Function WriteFile(ByVal iPath As String, ByVal NomeFile As String, ByVal iTesto As String) As Boolean
        Try
            Dim tempo As String = iPath & NomeFile
            If System.IO.File.Exists(tempo) Then
                DeleteFile(tempo)
            End If
            Using MyEnter As New System.IO.StreamWriter(tempo, False)
                MyEnter.Write(iTesto)
                MyEnter.Close()
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Every line, including the last, gets CRLF appended. Exceptions from opening or reading
    ''' propagate.
    ''' </summary>
    Public Shared Function ReadFile(ByVal File As String) As String

        Dim objReader As StreamReader = Nothing

        Dim line As String = Nothing 'it's a string variable just for read current line
        Dim buffer As String = ""

        objReader = New StreamReader(File)

        line = objReader.ReadLine 'read current line and assign to line string

        Do Until line Is Nothing

            buffer = buffer & line & vbCrLf
            line = objReader.ReadLine 'read next line and assign it to line string
        Loop
        objReader.Close()
        objReader.Dispose()

        Return buffer

    End Function

    ''' <summary>
    ''' Unlike Utility.Copyto, overwriting has to be asked for, and any failure returns False
    ''' instead of throwing.
    ''' </summary>
    Public Shared Function Copyto(ByVal FromFile As String, ByVal ToFile As String, Optional ByVal FlagOverWrite As Boolean = False) As Boolean
        Try
            IO.File.Copy(FromFile, ToFile, FlagOverWrite)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Copies with overwrite and lets copy errors propagate. It then tries to delete the source and
    ''' ignores any failure, so True can leave both files in place.
    ''' </summary>
    Public Shared Function CatAndCopyTo(ByVal FromFile As String, ByVal ToFile As String) As Boolean
        IO.File.Copy(FromFile, ToFile, True)
        Try
            IO.File.Delete(FromFile)
        Catch ex As Exception

        End Try
        Return True
    End Function

    ''' <summary>
    ''' True when the file is gone or was never there. False only if Delete threw.
    ''' </summary>
    Public Shared Function DeleteFile(ByVal File As String) As Boolean
        Try
            If IO.File.Exists(File) Then
                IO.File.Delete(File)
                Return True
            Else
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Has no exception handling, unlike Utility.getListaFile, so a missing directory throws
    ''' instead of returning Nothing.
    ''' </summary>
    Public Shared Function ListFile(ByVal iDirectoryRoot As String, ByVal iPattern As String) As String()

        Dim files() As String = Directory.GetFiles(iDirectoryRoot, iPattern)
            Return files


    End Function

    'Da una stringa passata apre il file o directory
    Public Sub ApriFile(ByVal pathToOpen As String)
        ' Instance method in an otherwise shared class. Tries explorer.exe on C, then E, then D,
        ' and does nothing if none is found.
        Dim procInfoFileExplorer As New Process 'explorer.exe
        If IO.File.Exists("C:\WINDOWS\explorer.exe") Then
            Dim startInfoFileExplorer As New ProcessStartInfo("C:\WINDOWS\explorer.exe", pathToOpen)
            procInfoFileExplorer.StartInfo = startInfoFileExplorer
            procInfoFileExplorer.Start()
        Else
            If IO.File.Exists("E:\WINDOWS\explorer.exe") Then
                Dim startInfoFileExplorer As New ProcessStartInfo("E:\WINDOWS\explorer.exe", pathToOpen)
                procInfoFileExplorer.StartInfo = startInfoFileExplorer
                procInfoFileExplorer.Start()
            Else
                If IO.File.Exists("D:\WINDOWS\explorer.exe") Then
                    Dim startInfoFileExplorer As New ProcessStartInfo("D:\WINDOWS\explorer.exe", pathToOpen)
                    procInfoFileExplorer.StartInfo = startInfoFileExplorer
                    procInfoFileExplorer.Start()
                Else

                End If
            End If
        End If

    End Sub

End Class


Public Class Conversione


    ''' <summary>
    ''' Open only between ConversioneEXcelCSV and CloseAll. ScriviUltimaRiga writes to it, so these
    ''' methods only work during a conversion.
    ''' </summary>
    Public StrWrite As StreamWriter

    Public excelApp As Object
    Public excelWorkbook As Object
    Public excelWorksheet As Object

    ''' <summary>
    ''' Kills every running EXCEL process, opens iSorgente in a new Excel instance and scans rows 1
    ''' to 5000 and columns 1 to 20 of the first worksheet. If opening fails, Excel quits and the
    ''' exception is rethrown before any output file exists. Every path that does not throw returns
    ''' True.
    ''' </summary>
    Public Function ConversioneEXcelCSV(ByVal iSorgente As String, ByVal iDestinazione As String) As Boolean
        Dim Riga As String

        'chiud gli eventuali processi aperti
        Dim proc() As Process
        proc = Process.GetProcessesByName("EXCEL")
        For Each p As Process In proc
            p.Kill()
        Next


        excelApp = CreateObject("Excel.Application")
        Try
            excelWorkbook = excelApp.Workbooks.Open(iSorgente)
        Catch
            excelApp.Quit()
            Throw
        End Try
        excelWorksheet = excelWorkbook.Worksheets(1)
        excelWorksheet.select()
        StrWrite = New IO.StreamWriter(iDestinazione)

        Riga = ""
        Dim x As Integer
        Dim y As Integer
        Dim TempoCella As String
        Dim Valore As String
        ' Each cell becomes its trimmed text, or empty when its value is Nothing or reading it
        ' fails. Separators are added only once Riga is non-empty, so leading empty cells vanish.
        ' Cells "", "", "a", "b" and 16 empties give "a;b" plus 16 semicolons, and a wholly empty
        ' row is written as a blank line.
        For x = 1 To 5000
            For y = 1 To 20
                TempoCella = ""
                Try
                    If excelWorksheet.cells(x, y).value Is Nothing Then
                        TempoCella = ""
                    Else
                        TempoCella = excelWorksheet.cells(x, y).value.ToString.Trim
                    End If
                Catch ex As Exception
                    TempoCella = ""
                End Try
                Valore = TempoCella
                ' A cell that starts with RECORD, in any case, ends the scan. The partly built row
                ' is dropped, and ScriviUltimaRiga writes the whole row again with quotes.
                If Valore.ToUpper.StartsWith("RECORD") Then
                    ScriviUltimaRiga(excelWorksheet, x, y)
                    CloseAll()
                    Return True
                End If
                If Riga <> "" Then
                    Riga = Riga & ";" & Valore
                Else
                    Riga = Valore
                End If
            Next
            StrWrite.WriteLine(Riga)
            ' Reached only when RECORD appears inside a cell but not at its start, for example
            ' "Totale record". The row stays as written and the scan stops.
            If Riga.ToUpper.Contains("RECORD") Then
                CloseAll()
                Return True
            End If
            Riga = ""
        Next
        CloseAll()
        Return True
    End Function

    ''' <summary>
    ''' Rebuilds row numRiga from column 1, wrapping each of the 20 cells in double quotes. A
    ''' Nothing value throws on ToString and becomes an empty cell with no quotes. Leading empty
    ''' cells are dropped as in the main loop, so "R1", empty, "x" gives "R1";;"x".
    ''' </summary>
    Private Sub ScriviUltimaRiga(ByVal sheet As Object, ByVal numRiga As Integer, ByVal numColonna As Integer)
        Dim Riga As String
        Dim TempoCella As String
        Dim Valore As String

        Riga = ""

        For numColonna = 1 To 20
            TempoCella = ""
            Try
                Dim Team As String = Convert.ToChar(34)
                TempoCella = Team &
                            sheet.cells(numRiga, numColonna).value.ToString.Trim &
                            Convert.ToChar(34)
            Catch ex As Exception
                TempoCella = ""
            End Try
            Valore = TempoCella
            If Riga <> "" Then
                Riga = Riga & ";" & Valore
            Else
                Riga = Valore
            End If

        Next
        StrWrite.WriteLine(Riga)

    End Sub


    ''' <summary>
    ''' Kills all EXCEL processes first, then tries to close the workbook and quit Excel, ignoring
    ''' any errors. Closing StrWrite last flushes the output file.
    ''' </summary>
    Private Sub CloseAll()
        'chiud gli eventuali processi aperti
        Try
            Dim proc() As Process
            proc = Process.GetProcessesByName("EXCEL")
            For Each p As Process In proc
                p.Kill()
            Next
        Catch ex As Exception

        End Try

        Try
            excelWorkbook.Close()
            excelApp.Quit()
        Catch ex As Exception

        End Try

        StrWrite.Close()
        StrWrite.Dispose()

    End Sub


End Class
Public Class StringaConnessione

    Public Shared Sub InizializzaStringaConnessione(ByVal iForzaScrittura As Boolean)
        Dim MyPC As String = System.Net.Dns.GetHostName
        Dim DataSet As New DataSet
        DataSet.ReadXml(ModuloFile.SettaggiGenerali)
        Dim Tempo As String
        Tempo = DataSet.Tables("ConnessioneSql").Rows(0).Item("SqlServerDati").ToString.Trim
        Tempo = Tempo.Replace("@u", "sa")
        Tempo = Tempo.Replace("@p", "<DB_PASSWORD>")
        Tempo = Tempo.Replace("WWWW", ".")
        ModuloConnessioni.ServerInformation.NomeServer = Tempo.Split("\")(0).Split("=")(1)
        ModuloConnessioni.ServerInformation.NomeInstanza = Tempo.Split("\")(1).Split(";")(0)
        ModuloConnessioni.ServerInformation.NomeDB = Tempo.Split(";")(1).Split("=")(1)
        ModuloConnessioni.ConnectionToDB.StringaDati = Tempo
        ' Only StringaDati gets "_xxxx" replaced by "_" plus AnnoSocialeGlobale, so NomeDB keeps
        ' the token.
        ModuloConnessioni.ConnectionToDB.StringaDati = Tempo.Replace("_xxxx", "_" & CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale.ToString().Trim())

        ' "CALRIRIA3" becomes this machine's host name. The licence database name is taken before
        ' credentials are substituted.
        Tempo = DataSet.Tables("ConnessioneSql").Rows(0).Item("SqlServerCMS").ToString.Trim
        Tempo = Tempo.Replace("WWWW", ".")
        Tempo = Tempo.Replace("CALRIRIA3", MyPC)
        ' Needs at least two ";"-separated parts with "=" in the second, as the data string does.
        ModuloConnessioni.ServerInformation.NomeDBLicenze = Tempo.Split(";")(1).Split("=")(1)


        Tempo = Tempo.Replace("@u", "sa")
        Tempo = Tempo.Replace("@p", "<DB_PASSWORD>")
        ModuloConnessioni.ConnectionToDB.StringaLicenze = Tempo

        DataSet.Dispose()


    End Sub

    ''' <summary>
    ''' Repeats InizializzaStringaConnessione step for step, after first calling
    ''' Application.DoEvents so pending window messages are processed.
    ''' </summary>
    Public Shared Sub InizializzaStringaConnessioneCMS(ByVal iForzaScrittura As Boolean)
        Application.DoEvents()
        Dim MyPC As String = System.Net.Dns.GetHostName

        Dim DataSet As New DataSet
        DataSet.ReadXml(ModuloFile.SettaggiGenerali)
        Dim Tempo As String
        Tempo = DataSet.Tables("ConnessioneSql").Rows(0).Item("SqlServerDati").ToString.Trim
        Tempo = Tempo.Replace("@u", "sa")
        Tempo = Tempo.Replace("@p", "<DB_PASSWORD>")
        Tempo = Tempo.Replace("WWWW", ".")
        ModuloConnessioni.ServerInformation.NomeServer = Tempo.Split("\")(0).Split("=")(1)
        ModuloConnessioni.ServerInformation.NomeInstanza = Tempo.Split("\")(1).Split(";")(0)
        ModuloConnessioni.ServerInformation.NomeDB = Tempo.Split(";")(1).Split("=")(1)
        ModuloConnessioni.ConnectionToDB.StringaDati = Tempo
        ModuloConnessioni.ConnectionToDB.StringaDati = Tempo.Replace("_xxxx", "_" & CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale.ToString().Trim())

        Tempo = DataSet.Tables("ConnessioneSql").Rows(0).Item("SqlServerCMS").ToString.Trim
        Tempo = Tempo.Replace("WWWW", ".")
        Tempo = Tempo.Replace("CALRIRIA3", MyPC)
        ModuloConnessioni.ServerInformation.NomeDBLicenze = Tempo.Split(";")(1).Split("=")(1)
        Tempo = Tempo.Replace("@u", "sa")
        Tempo = Tempo.Replace("@p", "<DB_PASSWORD>")
        ModuloConnessioni.ConnectionToDB.StringaLicenze = Tempo

        DataSet.Dispose()

    End Sub
End Class
End Namespace
