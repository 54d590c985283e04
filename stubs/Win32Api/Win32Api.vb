' Stand-in for the Windows calls (user32, powrprof, shell32) under VALLERIA's WindowsController and
' clsAPIFunction, which this machine lacks: each call only records what was asked in
' Requests.Asked. Nothing is shut down, rebooted, logged off, locked, suspended, turned off,
' started or restyled on this machine.
Namespace Win32Api
    Public Module Requests
        Public ReadOnly Asked As New System.Collections.Generic.List(Of String)
    End Module

    Public Module User32
        Public Function ExitWindowsEx(ByVal uFlags As Integer, ByVal dwReason As Integer) As Boolean
            Asked.Add("ExitWindowsEx(" & uFlags & ", " & dwReason & ")")
            Return True
        End Function

        Public Function LockWorkStation() As Boolean
            Asked.Add("LockWorkStation()")
            Return True
        End Function

        ''' <summary>
        ''' Always returns IntPtr.Zero, which the real FindWindow gives only when no window matches.
        ''' </summary>
        Public Function FindWindow(ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
            Asked.Add("FindWindow(" & lpClassName & ", " & lpWindowName & ")")
            Return IntPtr.Zero
        End Function

        Public Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
            Asked.Add("SendMessage(" & hWnd.ToString() & ", &H" & Hex(Msg) & ", &H" & Hex(wParam) & ", " & lParam & ")")
            Return 0
        End Function

        Public Function GetWindowLong(ByVal hWnd As IntPtr, ByVal nIndex As Integer) As Integer
            Asked.Add("GetWindowLong(" & hWnd.ToString() & ", " & nIndex & ")")
            Return 0
        End Function

        Public Function SetWindowLong(ByVal hWnd As IntPtr, ByVal nIndex As Integer, ByVal dwNewLong As Integer) As Integer
            Asked.Add("SetWindowLong(" & hWnd.ToString() & ", " & nIndex & ", &H" & Hex(dwNewLong) & ")")
            Return 0
        End Function
    End Module

    Public Module PowrProf
        Public Function SetSuspendState(ByVal Hibernate As Boolean, ByVal ForceCritical As Boolean, ByVal DisableWakeEvent As Boolean) As Boolean
            Asked.Add("SetSuspendState(" & Hibernate & ", " & ForceCritical & ", " & DisableWakeEvent & ")")
            Return True
        End Function
    End Module

    Public Module Shell32
        ''' <summary>
        ''' Returns IntPtr.Zero, which the real ShellExecute returns only on failure; parameters,
        ''' directory and show command go unrecorded.
        ''' </summary>
        Public Function ShellExecute(ByVal hwnd As IntPtr, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As IntPtr
            Asked.Add("ShellExecute(" & lpOperation & ", " & lpFile & ")")
            Return IntPtr.Zero
        End Function
    End Module
End Namespace
