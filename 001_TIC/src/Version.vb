' Shared helpers that describe the running environment as short text or a number: this program's
' file version, a DLL's file version, the runtime version, an operating system name, and whether
' the process is 32 or 64 bit. Nothing is cached, so each call reads the values again, and no
' setup is needed first.
Imports System.IO

Public Class Version

    ''' <summary>
    ''' Reads the file version resource of the executing assembly's file on disk, not its assembly
    ''' version attribute.
    ''' </summary>
    Public Shared Function getGUIVersion() As String

        Dim myFileVersionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location)
        Return myFileVersionInfo.FileVersion

    End Function

    Public Shared Function getDLLVersion() As String
        Dim dllVersion As String
        Try
            ' The path is built from the current working directory, which can differ from the
            ' executable's folder; a missing file there gives "???" instead of an exception.
            Dim myFileVersionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(Environment.CurrentDirectory.ToString() & "\" & "SiUSBXp.dll")
            dllVersion = myFileVersionInfo.FileVersion
        Catch e As FileNotFoundException
            dllVersion = "???"
        End Try

        Return dllVersion

    End Function

    Public Shared Function getFrameworkVersion() As String
        ' Uses only the major and minor parts, so runtime 4.0.30319 becomes "v4.0".
        Return "v" & Environment.Version.Major.ToString & "." & Environment.Version.Minor.ToString
    End Function

    Public Shared Function GetOSVersion() As String

        ' Maps platform and version numbers to a name; a platform or version pair that no Case
        ' covers, such as NT major 5 with minor 3, runs to End Function and returns Nothing.
        Select Case Environment.OSVersion.Platform
            Case PlatformID.Win32S
                Return "Win 3.1"
            Case PlatformID.Win32Windows
                Select Case Environment.OSVersion.Version.Minor
                    Case 0
                        Return "Win95"
                    Case 10
                        Return "Win98"
                    Case 90
                        Return "WinME"
                    Case Else
                        Return "Unknown"

                End Select
            Case PlatformID.Win32NT
                Select Case Environment.OSVersion.Version.Major
                    Case 3
                        Return "NT 3.51"
                    Case 4
                        Return "NT 4.0"
                    Case 5
                        Select Case Environment.OSVersion.Version.Minor
                            Case 0
                                Return "Win2000"
                            Case 1
                                Return "WinXP"
                            Case 2
                                Return "Win2003"

                        End Select
                    Case 6
                        Select Case Environment.OSVersion.Version.Minor
                            Case 0
                                Return "Windows Vista"
                            Case 1
                                Return "Windows 2008 R2 / Windows 7"
                            Case 2
                                Return "Windows 8"
                        End Select
                    Case Else
                        Return "Unknown"

                End Select

            Case PlatformID.WinCE
                Return "Win CE"
        End Select

    End Function

    Public Shared Function GetWindowsRunningMode() As Integer
        'Is this application running as 32 or 64 bit mode ?
        Dim runningMode As Integer

        ' Pointer size reflects the process, not the OS: a 32-bit process on 64-bit Windows gives
        ' 4 and so 32.
        If IntPtr.Size = 8 Then
            runningMode = 64
        Else
            runningMode = 32
        End If

        Return runningMode

    End Function


End Class
