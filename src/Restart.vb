' Restarts Windows through Win32 calls. DoExitWindows opens the current process token, enables the
' shutdown privilege on it and then calls ExitWindowsEx with the flags it was given.
' RestartWindows is the public entry and passes the reboot flag. The privilege has to be enabled
' before ExitWindowsEx is called.
Option Strict Off
Option Explicit On
Imports System.Runtime.InteropServices
Module Restart
    ''' <summary>
    ''' Pack 1 with sequential layout makes the fields match a native TOKEN_PRIVILEGES holding
    ''' exactly one entry: a 4-byte count, an 8-byte LUID and 4-byte attributes, with no padding
    ''' between them.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1)> _
    Friend Structure TokenPrivileges
        ''' <summary>
        ''' Count gives the number of privilege entries that follow, and this layout only has room
        ''' for one.
        ''' </summary>
        Dim Count As Integer
        Dim Luid As Long
        Dim Attr As Integer
    End Structure

    Private Const SE_PRIVILEGE_ENABLED As Integer = &H2
    Private Const TOKEN_QUERY As Integer = &H8
    Private Const TOKEN_ADJUST_PRIVILEGES As Integer = &H20
    Private Const SE_SHUTDOWN_NAME As String = "SeShutdownPrivilege"
    Private Const EWX_LOGOFF As Integer = &H0
    Private Const EWX_SHUTDOWN As Integer = &H1
    Private Const EWX_REBOOT As Integer = &H2
    Private Const EWX_FORCE As Integer = &H4
    Private Const EWX_POWEROFF As Integer = &H8
    Private Const EWX_FORCEIFHUNG As Integer = &H10

    <DllImport("kernel32.dll", ExactSpelling:=True)> _
    Public Function GetCurrentProcess() As IntPtr
    End Function
    Public Declare Auto Function OpenProcessToken Lib "advapi32.dll" (ByVal h As IntPtr, _
    ByVal acc As Integer, ByRef phtok As IntPtr) As Boolean
    Friend Declare Auto Function LookupPrivilegeValue Lib "advapi32.dll" (ByVal host As String, ByVal name As String, ByRef pluid As Long) As Boolean
    Friend Declare Function AdjustTokenPrivileges Lib "advapi32.dll" (ByVal htok As IntPtr, ByVal disall As Boolean, ByRef newst As TokenPrivileges, ByVal len As Integer, ByVal prev As IntPtr, ByVal relen As IntPtr) As Boolean
    Friend Declare Function ExitWindowsEx Lib "user32.dll" (ByVal flg As Integer, ByVal rea As Integer) As Boolean

    Private Sub DoExitWindows(ByVal flg As Integer)
        Dim prochdl As IntPtr
        Dim tokhdl As IntPtr = IntPtr.Zero
        Dim tokpriv As TokenPrivileges
        prochdl = GetCurrentProcess()
        ' The token is opened with both adjust and query rights, and its handle is written back
        ' into tokhdl.
        OpenProcessToken(prochdl, TOKEN_ADJUST_PRIVILEGES Or TOKEN_QUERY, tokhdl)
        tokpriv.Count = 1
        tokpriv.Luid = 0
        tokpriv.Attr = SE_PRIVILEGE_ENABLED
        ' A null host looks the name up on the local system. The LUID is written straight into
        ' tokpriv.Luid.
        LookupPrivilegeValue(vbNullString, SE_SHUTDOWN_NAME, tokpriv.Luid)
        ' Passing False means only the listed privilege changes. A zero length with null pointers
        ' means the previous state is not returned.
        AdjustTokenPrivileges(tokhdl, False, tokpriv, 0, IntPtr.Zero, IntPtr.Zero)
        ' The caller chooses the exit flags, and the reason code is 0.
        ExitWindowsEx(flg, 0)
    End Sub

    Public Sub RestartWindows()
        DoExitWindows(EWX_REBOOT)
    End Sub

End Module
