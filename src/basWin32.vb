Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices

Module basWin32
    ''' <summary>
    ''' Both finders use the ANSI entry points and return a window handle as Integer, 0 when no
    ''' window matches; TerminateApplication looks up a window by class "#32770" and by title this
    ''' way.
    ''' </summary>
    Public Declare Function FindWindow Lib "user32" Alias "FindWindowA" (<MarshalAs(UnmanagedType.LPStr)> ByVal lpClassName As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpWindowName As String) As Integer
    Public Declare Function FindWindowEx Lib "user32" Alias "FindWindowExA" (ByVal hWndParent As Integer, ByVal hWndChildAfter As Integer, <MarshalAs(UnmanagedType.LPStr)> ByVal lpszClass As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpszWindow As String) As Integer
    Public Declare Function SetWindowPos Lib "user32" (ByVal hWnd As Integer, ByVal hWndInsertAfter As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer
    Public Declare Function BringWindowToTop Lib "user32" (ByVal hWnd As Integer) As Integer
    Public Declare Function GetWindowText Lib "user32" Alias "GetWindowTextA" (ByVal hWnd As Integer, ByVal lpString As String, ByVal cch As Integer) As Integer
    ''' <summary>
    ''' PostMessage queues the message and returns at once, so TerminateApplication does not wait
    ''' for the window to close; WM_CLOSE asks the window to close as its close box would.
    ''' </summary>
    Public Declare Function PostMessage Lib "user32" Alias "PostMessageA" (ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Const WM_CLOSE As Integer = &H10

    ''' <summary>
    ''' Three 32-bit fields in the Win32 order; RegCreateKeyEx takes it ByRef so the layout must
    ''' match.
    ''' </summary>
    Public Structure SECURITY_ATTRIBUTES
        Dim nLength As Integer
        Dim lpSecurityDescriptor As Integer
        Dim bInheritHandle As Integer
    End Structure

    ''' <summary>
    ''' A predefined root handle, not a key that must be opened; as a VB Integer literal it is
    ''' negative but has the same bits.
    ''' </summary>
    Public Const HKEY_CURRENT_USER As Integer = &H80000001
    Public Const REG_NONE As Integer = 0
    Public Const REG_SZ As Integer = 1
    Public Const REG_OPTION_NON_VOLATILE As Integer = 0
    Public Const ERROR_SUCCESS As Integer = 0

    ''' <summary>
    ''' Returns a Win32 error code, ERROR_SUCCESS when the key opened; the handle written to
    ''' phkResult stays open until RegCloseKey.
    ''' </summary>
    Public Declare Function RegOpenKeyEx Lib "advapi32" Alias "RegOpenKeyExA" (ByVal hKey As Integer, ByVal lpSubKey As String, ByVal ulOptions As Integer, ByVal samDesired As Integer, ByRef phkResult As Integer) As Integer
    Public Declare Function RegCreateKeyEx Lib "advapi32" Alias "RegCreateKeyExA" (ByVal hKey As Integer, ByVal lpSubKey As String, ByVal Reserved As Integer, ByVal lpClass As String, ByVal dwOptions As Integer, ByVal samDesired As Integer, ByRef lpSecurityAttributes As SECURITY_ATTRIBUTES, ByRef phkResult As Integer, ByRef lpdwDisposition As Integer) As Integer
    ''' <summary>
    ''' Two declarations of the same RegQueryValueExA, differing only in how lpData is passed:
    ''' RegOpenQueryValue first calls this one with a size of 0 just to learn the byte count in
    ''' lpcbData, then calls the String one with a buffer of that size.
    ''' </summary>
    Public Declare Function RegQueryValueExLong Lib "advapi32" Alias "RegQueryValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal lpReserved As Integer, ByRef lpType As Integer, ByRef lpData As Integer, ByRef lpcbData As Integer) As Integer
    Public Declare Function RegQueryValueExString Lib "advapi32" Alias "RegQueryValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal lpReserved As Integer, ByRef lpType As Integer, ByVal lpData As String, ByRef lpcbData As Integer) As Integer
    ''' <summary>
    ''' For REG_SZ, cbData counts bytes including the terminating null.
    ''' </summary>
    Public Declare Function RegSetValueExString Lib "advapi32" Alias "RegSetValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal Reserved As Integer, ByVal dwType As Integer, ByVal lpValue As String, ByVal cbData As Integer) As Integer
    Public Declare Function RegCloseKey Lib "advapi32" (ByVal hKey As Integer) As Integer
    Public Declare Function RegDeleteKey Lib "advapi32" Alias "RegDeleteKeyA" (ByVal hKey As Integer, ByVal lpSubKey As String) As Integer
End Module
