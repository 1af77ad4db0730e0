'Stand-in for the outside AutoUpdate library, which can't be had here.
'RemotePath holds version.txt, one line with the newest version (e.g. 1.0.4.9), and the new
'program under the running program's file name (e.g. MiceTravelers.exe).
Imports System.IO
Imports System.Net
Imports System.Reflection

Namespace AutoUpdate

    Public Class AutoUpdate

        'True when a newer program was put in place and started: the caller then exits.
        Public Function AutoUpdate(ByVal CommandLine As String, ByVal RemotePath As String) As Boolean
            Dim myProgram As String = Assembly.GetCallingAssembly().Location
            Dim webC As WebClient = New WebClient()
            Try
                Dim myNewest As New Version(webC.DownloadString(RemotePath & "version.txt").Trim())
                If myNewest <= New Version(FileVersionInfo.GetVersionInfo(myProgram).FileVersion) Then
                    Return False
                End If
                webC.DownloadFile(RemotePath & Path.GetFileName(myProgram), myProgram & ".new")
                File.Delete(myProgram)
                File.Move(myProgram & ".new", myProgram)
                Process.Start(myProgram, CommandLine)
                Return True
            Catch
                Return False
            Finally
                webC.Dispose()
            End Try
        End Function
    End Class
End Namespace
