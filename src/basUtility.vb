Option Strict Off
Option Explicit On

Module basUtility
    ''' <summary>The folder without a trailing "\", as the callers add one.</summary>
    Public Function GetFolderPath(ByVal Folder As Environment.SpecialFolder) As String
        Return Environment.GetFolderPath(Folder).TrimEnd("\"c, "/"c)
    End Function

    ''' <summary>True when a file matching the path, wildcards allowed, exists.</summary>
    Public Function FileExist(ByVal FileName As String) As Boolean
        On Error Resume Next
        FileExist = False
        FileExist = Dir(FileName, FileAttribute.Normal Or FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.Directory) <> ""
    End Function

    Public Function Get_File_Size(ByVal FileName As String) As Integer
        On Error Resume Next
        Get_File_Size = 0
        Get_File_Size = CInt(FileLen(FileName))
    End Function

    ''' <summary>Waits the given seconds while the forms keep answering.</summary>
    Public Sub WaitSecond(ByVal Second As Double)
        Dim EndTime As Date = Now.AddSeconds(Second)
        Do While Now < EndTime
            System.Windows.Forms.Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>True when the two values differ by no more than Tolerance.</summary>
    Public Function ValueCheckWithError(ByVal Value1 As Double, ByVal Value2 As Double, ByVal Tolerance As Double) As Boolean
        Return Math.Abs(Value1 - Value2) <= Tolerance
    End Function

    ''' <summary>Asks the window of the given class (and title, if given) to close.</summary>
    Public Sub TerminateApplication(ByVal ClassName As String, ByVal WindowName As String)
        Dim hWnd As Integer = FindWindow(ClassName, WindowName)
        If hWnd <> 0 Then PostMessage(hWnd, WM_CLOSE, 0, 0)
    End Sub

    ''' <summary>Closes the message box or dialog that Access left open (titled SubFormTitle).</summary>
    Public Sub CloseModalDialogs()
        TerminateApplication("#32770", SubFormTitle)
    End Sub

    Public Function TwipsToPixelsX(ByVal Twips As Double) As Integer
        Return CInt(Twips / 15)
    End Function

    Public Function TwipsToPixelsY(ByVal Twips As Double) As Integer
        Return CInt(Twips / 15)
    End Function

    ''' <summary>Reads a string value of a registry key; returns the registry's error code, 0 on success.</summary>
    Public Function RegOpenQueryValue(ByVal hKey As Integer, ByVal SubKey As String, ByVal ValueName As String, ByRef Value As Object) As Integer
        Dim Handle As Integer
        Dim cbData As Integer
        Dim Buffer As String
        RegOpenQueryValue = RegOpenKeyEx(hKey, SubKey, 0, &H3F, Handle)
        If RegOpenQueryValue <> ERROR_SUCCESS Then Exit Function
        RegOpenQueryValue = RegQueryValueExLong(Handle, ValueName, 0, REG_SZ, 0, cbData)
        If cbData > 0 Then
            Buffer = New String(vbNullChar, cbData)
            RegOpenQueryValue = RegQueryValueExString(Handle, ValueName, 0, REG_SZ, Buffer, cbData)
            Value = Left(Buffer, InStr(Buffer & vbNullChar, vbNullChar) - 1)
        End If
        RegCloseKey(Handle)
    End Function

    ''' <summary>
    ''' Restores the default browser after a browser task (AtoSyori's CloseBrowser step). MaeSyori
    ''' has no step that changes it, so there is nothing to restore.
    ''' </summary>
    Public Sub ChangeDefaultBrowser(ByVal Mode As Short)
    End Sub
End Module
