
' Ends, restarts or logs off the Windows session by calling ExitWindowsEx through Win32
' declarations. Power-off and restart first run AdjustToken, which enables the shutdown privilege
' on the current process token; sign-out skips that step.
#Region " Function ShutDown Here"
Public Class ShutDownClass
    ''' <summary>
    ''' Each value is passed straight to ExitWindowsEx as its uFlags argument.
    ''' </summary>
    Public Enum EnumExitWindows
        WE_LOGOFF = 0
        WE_SHUTDOWN = 1
        WE_REBOOT = 2
        WE_POWEROFF = 8
    End Enum
    Private Declare Function ExitWindowsEx Lib "user32" (ByVal uFlags As Int32, ByVal dwReserved As Int32) As Int32
    Private Declare Function GetCurrentProcess Lib "kernel32" () As Int32
    Private Declare Function OpenProcessToken Lib "advapi32" (ByVal ProcessHandle As Int32, ByVal DesiredAccess As Int32, ByRef TokenHandle As Int32) As Int32
    Private Declare Function LookupPrivilegeValue Lib "advapi32" Alias "LookupPrivilegeValueA" (ByVal lpSystemName As String, ByVal lpName As String, ByRef lpLuid As LUID) As Int32
    Private Declare Function AdjustTokenPrivileges Lib "advapi32" (ByVal TokenHandle As Int32, ByVal DisableAllPrivileges As Int32, ByRef NewState As TOKEN_PRIVILEGES, ByVal BufferLength As Int32, ByRef PreviousState As TOKEN_PRIVILEGES, ByRef ReturnLength As Int32) As Int32
    Private Structure LUID
        Dim LowPart As Int32
        Dim HighPart As Int32
    End Structure
    ''' <summary>
    ''' Holds exactly one privilege entry inline, so its layout matches the native structure only
    ''' while PrivilegeCount is 1.
    ''' </summary>
    Private Structure TOKEN_PRIVILEGES
        Dim PrivilegeCount As Int32
        Dim Luid As LUID
        Dim Attributes As Int32
    End Structure
    Private Sub AdjustToken()
        Const TOKEN_ADJUST_PRIVILEGES As Int32 = &H20
        Const TOKEN_QUERY As Int32 = &H8
        Const SE_PRIVILEGE_ENABLED As Int32 = &H2
        Dim TokenHandle As Int32
        Dim NewState As TOKEN_PRIVILEGES
        Dim PreviousState As TOKEN_PRIVILEGES
        Dim ReturnLength As Int32
        ' Query access is requested as well because AdjustTokenPrivileges is asked to return the
        ' previous state.
        OpenProcessToken(GetCurrentProcess(), TOKEN_ADJUST_PRIVILEGES Or TOKEN_QUERY, TokenHandle)
        ' Writes the LUID directly into NewState so the single entry refers to the shutdown
        ' privilege.
        LookupPrivilegeValue("", "SeShutdownPrivilege", NewState.Luid)
        NewState.PrivilegeCount = 1
        NewState.Attributes = SE_PRIVILEGE_ENABLED
        ' Passing 0 for DisableAllPrivileges applies NewState; the earlier state goes into
        ' PreviousState, sized by Len.
        AdjustTokenPrivileges(TokenHandle, 0, NewState, Len(PreviousState), PreviousState, ReturnLength)
    End Sub
    Sub New()
        MyBase.New()
    End Sub
    Public Sub PowerOffWindows()
        AdjustToken()
        ExitWindowsEx(EnumExitWindows.WE_POWEROFF, 0)
    End Sub
    ''' <summary>
    ''' Logging off needs no privilege change, so AdjustToken is not called here.
    ''' </summary>
    Public Sub SignOutWindows()
        ExitWindowsEx(EnumExitWindows.WE_LOGOFF, 0)
    End Sub
    Public Sub RestartWindows()
        AdjustToken()
        ExitWindowsEx(EnumExitWindows.WE_REBOOT, 0)
    End Sub
End Class
#End Region
