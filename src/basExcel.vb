' Drives a hidden Excel instance through interop to open a workbook and compare column widths on
' its first worksheet. The shared MyAppExcel field is created on demand by ActivateWorkbook. Each
' public check runs the same sequence: open, inspect, close every workbook without saving, then
' quit and terminate any remaining window of class XLMAIN. Every method runs under On Error Resume
' Next, so a failing step is skipped and the result keeps its last assigned value.
Imports Excel = Microsoft.Office.Interop.Excel
Module basExcel
    Private ExcelClassName As String = "XLMAIN"
    Dim MyAppExcel As Excel.Application

    Private Sub SetMyApplicationExcel()
        On Error Resume Next

        MyAppExcel = New Excel.Application
    End Sub

    Public Function CheckAppExcel() As Boolean
        On Error Resume Next

        CheckAppExcel = False

        ' A nonzero handle from FindWindow means some window of the Excel main-window class
        ' exists, whichever process owns it.
        Dim hWnd As Integer = FindWindow(ExcelClassName, vbNullString)
        If hWnd <> 0 Then
            CheckAppExcel = True
        End If
    End Function
    Public Sub ForceQuitAppExcel()
        On Error Resume Next
        Dim hWnd As Int32

        hWnd = FindWindow(ExcelClassName, vbNullString)
        If hWnd <> 0 Then
            ' Termination is by class name, not by this module's own instance; DoEvents then lets
            ' pending window messages be processed.
            TerminateApplication(ExcelClassName, Nothing)
            System.Windows.Forms.Application.DoEvents()
        End If
        MyAppExcel = Nothing
    End Sub
    Private Sub QuitAppExcel()
        On Error Resume Next
        ' Quit asks the instance to close first, and the later force-quit handles an instance that
        ' is still running.
        MyAppExcel.Application.Quit()

        MyAppExcel = Nothing
        ForceQuitAppExcel()
    End Sub

    Private Sub ActivateWorkbook(ByRef filename As String)
        On Error Resume Next

        ' When MyAppExcel is Nothing, the condition itself raises an error, and Resume Next
        ' continues into the Then block, so a new instance is also created in that case.
        If IsDBNull(MyAppExcel.Application._Default) Or MyAppExcel.Application Is Nothing Then
            SetMyApplicationExcel()
        End If
        MyAppExcel.Workbooks.Open(filename)
        ' An open failure is cleared so it does not remain in Err for the caller.
        If Err.Number <> 0 Then
            Err.Clear()
        End If
        MyAppExcel.Application.Visible = False
    End Sub

    Public Function CheckExcelKeepFormat(ByRef filename As String) As Boolean
        On Error Resume Next

        CheckExcelKeepFormat = False
        ActivateWorkbook(filename)
        ' A workbook that did not open stays False.
        CheckExcelKeepFormat = MyAppExcel.Workbooks.Count > 0

        ' The open-workbook result becomes False when ValueCheckWithError returns True for column
        ' A against B, or failing that A against C, with 0.1 as the third argument.
        If ValueCheckWithError(MyAppExcel.Worksheets.Item(1).Columns("A").ColumnWidth, MyAppExcel.Worksheets.Item(1).Columns("B").ColumnWidth, 0.1) = True Then
            CheckExcelKeepFormat = False
        ElseIf ValueCheckWithError(MyAppExcel.Worksheets.Item(1).Columns("A").ColumnWidth, MyAppExcel.Worksheets.Item(1).Columns("C").ColumnWidth, 0.1) = True Then
            CheckExcelKeepFormat = False
        End If

        CloseAllWorkbooks()
        QuitAppExcel()
    End Function
    Public Function CheckExcelKeepFormat(ByRef filename As String, ByRef ToColumn As Integer) As Boolean
        On Error Resume Next

        CheckExcelKeepFormat = False
        ActivateWorkbook(filename)

        ' If ToColumn is below 2, the loop does not run and the result stays False. For ToColumn
        ' 4, columns 2, 3 and 4 are each compared with A, and any False from ValueCheckWithError
        ' sets True.
        For i As Integer = 2 To ToColumn
            If ValueCheckWithError(MyAppExcel.Worksheets.Item(1).Columns("A").ColumnWidth, MyAppExcel.Worksheets.Item(1).Columns(i).ColumnWidth, 1) = False Then
                CheckExcelKeepFormat = True
            End If
        Next
        CloseAllWorkbooks()
        QuitAppExcel()
    End Function

    Private Sub CloseAllWorkbooks()
        On Error Resume Next
        Dim intWorkbookCount As Short
        Dim intCounter As Object


        intWorkbookCount = MyAppExcel.Workbooks.Count
        If intWorkbookCount > 0 Then
            ' Counting down keeps indexes valid as each Close removes an item: with 3 workbooks,
            ' items 3, 2 and then 1 are closed, each without saving.
            For intCounter = intWorkbookCount To 1 Step -1
                MyAppExcel.Workbooks.Item(intCounter).Close(False)
            Next
        End If


    End Sub
    Public Sub ObjectCheckExcel()
        On Error Resume Next
        ' As in ActivateWorkbook, an error in this condition falls into the Then block and creates
        ' the instance, which is then quit at once.
        If IsDBNull(MyAppExcel.Application._Default) Or MyAppExcel.Application Is Nothing Then
            SetMyApplicationExcel()
        End If
        If Err.Number <> 0 Then
            Err.Clear()
        End If
        QuitAppExcel()
    End Sub
End Module
