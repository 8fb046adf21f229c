''' <summary>
''' Wraps Windows API calls to read volume information for a drive root path and to test for an
''' internet connection. Each volume method makes its own GetVolumeInformation call with new
''' 256-character buffers, so the methods share no state and may be called in any order. When the
''' call fails, they return empty strings instead of raising an error. GetInformations and
''' GetSerialeDisco also treat a TypeLoadException as a failed call. ConnessioneInternet falls back
''' to .NET network detection when wininet cannot be loaded.
''' </summary>
Public NotInheritable Class Win32Wrapper
    ''' <summary>
    ''' These values are the drive types that GetDriveType returns, so its result can be compared
    ''' against them.
    ''' </summary>
    Public Const DRIVE_UNKNOWN As Integer = 0
    Public Const DRIVE_NO_ROOT_DIR As Integer = 1
    Public Const DRIVE_REMOVABLE As Integer = 2
    Public Const DRIVE_FIXED As Integer = 3
    Public Const DRIVE_REMOTE As Integer = 4
    Public Const DRIVE_CDROM As Integer = 5
    Public Const DRIVE_RAMDISK As Integer = 6

    ''' <summary>
    ''' The serial number, maximum component length and file-system flags come back through the
    ''' ByRef arguments, and the two names are written into the StringBuilder buffers.
    ''' </summary>
    Private Declare Function GetVolumeInformation Lib "kernel32.dll" (ByVal lpRootPathName As String, ByVal lpVolumeNameBuffer As System.Text.StringBuilder, ByVal nVolumeNameSize As Integer, ByRef lpVolumeSerialNumber As Integer, ByRef lpMaximumComponentLength As Integer, ByRef lpFileSystemFlags As Integer, ByVal lpFileSystemNameBuffer As System.Text.StringBuilder, ByVal nFileSystemNameSize As Integer) As Boolean
    Public Declare Function GetDriveType Lib "kernel32.dll" (ByVal lpRootPathName As String) As UInt32
    Private Declare Function InternetGetConnectedState Lib "wininet.dll" (ByRef Description As Int32, ByVal ReservedValue As Int32) As Boolean

    Public Shared Function GetVolumeName(ByVal strRootPath As String) As String
        ' The capacity of 256 matches the nVolumeNameSize passed to the call, so the API is told
        ' how much room it may write into.
        Dim lpVolumeNameBuffer As New System.Text.StringBuilder(256)
        Dim lpFileSystemNameBuffer As New System.Text.StringBuilder(256)
        Dim lpVolumeSerialNumber As Integer = 0
        Dim lpMaximumComponentLength As Integer = 0
        Dim lpFileSystemFlags As Integer = 0
        Dim gVIResult As Boolean = GetVolumeInformation(strRootPath, lpVolumeNameBuffer, 256, lpVolumeSerialNumber, lpMaximumComponentLength, lpFileSystemFlags, lpFileSystemNameBuffer, 256)

        If gVIResult Then
            Return lpVolumeNameBuffer.ToString
        Else
            ' A failed call returns an empty string, for example when the path is not a root or
            ' the drive has no medium.
            Return ""
        End If
    End Function

    Public Shared Function GetInformations(ByVal strRootPath As String) As String()
        Dim lpVolumeNameBuffer As New System.Text.StringBuilder(256)
        Dim lpFileSystemNameBuffer As New System.Text.StringBuilder(256)
        Dim lpVolumeSerialNumber As Integer = 0
        Dim lpMaximumComponentLength As Integer = 0
        Dim lpFileSystemFlags As Integer = 0
        ' The slots hold, in order, the volume name, file-system name, serial number, maximum
        ' component length and flags. All five stay empty strings when the call fails.
        Dim voceInformazioni() As String = {"", "", "", "", ""}
        Dim gVIResult As Boolean = False
        Try
            gVIResult = GetVolumeInformation(strRootPath, lpVolumeNameBuffer, 256, lpVolumeSerialNumber, lpMaximumComponentLength, lpFileSystemFlags, lpFileSystemNameBuffer, 256)
        Catch ex As TypeLoadException
            ' kernel32.dll is a Windows DLL: where it or its entry point is missing the call counts as failed.
        End Try

        If gVIResult Then
            voceInformazioni(0) = lpVolumeNameBuffer.ToString
            voceInformazioni(1) = lpFileSystemNameBuffer.ToString
            ' The serial arrives in a signed Integer, so an unsigned serial of 4000000000 is shown
            ' as -294967296.
            voceInformazioni(2) = lpVolumeSerialNumber.ToString
            voceInformazioni(3) = lpMaximumComponentLength.ToString
            voceInformazioni(4) = lpFileSystemFlags.ToString
        End If

        Return voceInformazioni
    End Function

    Public Shared Function GetSerialeDisco(ByVal strRootPath As String) As String
        Dim lpVolumeNameBuffer As New System.Text.StringBuilder(256)
        Dim lpFileSystemNameBuffer As New System.Text.StringBuilder(256)
        Dim lpVolumeSerialNumber As Integer = 0
        Dim lpMaximumComponentLength As Integer = 0
        Dim lpFileSystemFlags As Integer = 0
        Dim voceInformazioni() As String = {"", "", "", "", ""}
        Dim gVIResult As Boolean = False
        Try
            gVIResult = GetVolumeInformation(strRootPath, lpVolumeNameBuffer, 256, lpVolumeSerialNumber, lpMaximumComponentLength, lpFileSystemFlags, lpFileSystemNameBuffer, 256)
        Catch ex As TypeLoadException
            ' kernel32.dll is a Windows DLL: where it or its entry point is missing the call counts as failed.
        End Try

        If gVIResult Then
            voceInformazioni(0) = lpVolumeNameBuffer.ToString
            voceInformazioni(1) = lpFileSystemNameBuffer.ToString
            ' Math.Abs removes the sign, turning the -294967296 from the example above into
            ' "294967296".
            voceInformazioni(2) = Math.Abs(lpVolumeSerialNumber).ToString
            voceInformazioni(3) = lpMaximumComponentLength.ToString
            voceInformazioni(4) = lpFileSystemFlags.ToString
        End If

        ' Only the serial slot is returned, and it is an empty string when the call failed.
        Return voceInformazioni(2)
    End Function

    Public Shared Function ConnessioneInternet() As Boolean
        ' The connection-description flags are written into tmpInt but discarded. Only the Boolean
        ' result is returned.
        Dim tmpInt As Int32 = 0
        Try
            ' The second argument is the API's reserved parameter and is passed as 0.
            Return InternetGetConnectedState(tmpInt, 0)
        Catch ex As TypeLoadException
            ' wininet.dll is a Windows DLL: where it or its entry point is missing, an available network stands for it.
            Return System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable()
        End Try
    End Function
End Class
