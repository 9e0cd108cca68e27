Imports System.Runtime.InteropServices
Imports System.Diagnostics

Module OTModule
    Private Declare Function PostMessage Lib "User" Alias "PostMessage" (ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As String) As Integer
    Private Declare Function FindWindow Lib "User" Alias "FindWindow" (ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
    Private Const WM_QUIT As Integer = 18
    ''' <summary>
    ''' Names are compared ignoring case, and the search stops at the first match, so with Kill only
    ''' one process is ended even if several share the name.
    ''' </summary>
    Public Function IsRunning(ByVal Name As String, Optional ByVal Kill As Boolean = False)
        ' By name: on Mono, reading the name of any process that has exited since the list was taken
        ' throws, which GetProcessesByName skips.
        Dim Pros As Process() = Process.GetProcessesByName(Name)
        For Each Pro As Process In Pros
            If Pro.ProcessName.ToLower = Name.ToLower Then

                If Kill Then
                    ' Kill can throw if the process has already exited or access is denied.
                    Pro.Kill()
                    ' Waiting lets a check right after the kill see the server gone and start it again.
                    Pro.WaitForExit()
                End If
                Return True
            End If
        Next
        Return False

    End Function


End Module
