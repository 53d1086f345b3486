''' <summary>
''' Grades a set of Access exercises by inspecting the open database through MyApp. CheckQ3 picks
''' one of 34 private check functions by task index, and each check inspects tables, queries, forms,
''' reports, relations or the active datasheet, then writes its verdict into the shared Q1. Most
''' checks set Q1 to True first and clear it on any mismatch; CheckQ307, CheckQ319 and CheckQ326
''' start from False and set True only when a required item is found. Every routine runs under On
''' Error Resume Next, so a missing object or property does not stop grading. Many checks open forms
''' or reports hidden and finish with CloseCurrentDb, so successive calls share the application's
''' open state.
''' </summary>
Module Answer3
    ''' <summary>
    ''' Maps a zero-based task index to CheckQ301–CheckQ334: index 0 runs CheckQ301 and index 33
    ''' runs CheckQ334. Any other index matches no Case. The function returns Q1, where the check
    ''' leaves its verdict.
    ''' </summary>
    Public Function CheckQ3(ByVal QuestionIndex As Short) As Boolean
        ' Errors raised inside any dispatched check are suppressed here as well, so execution
        ' always reaches the final assignment.
        On Error Resume Next
        ' Shifts the zero-based index onto the one-based Case labels: index 5 becomes 6 and runs
        ' CheckQ306.
        QuestionIndex += 1
        Select Case QuestionIndex
            Case 1
                CheckQ3 = CheckQ301()
            Case 2
                CheckQ3 = CheckQ302()
            Case 3
                CheckQ3 = CheckQ303()
            Case 4
                CheckQ3 = CheckQ304()
            Case 5
                CheckQ3 = CheckQ305()
            Case 6
                CheckQ3 = CheckQ306()
            Case 7
                CheckQ3 = CheckQ307()
            Case 8
                CheckQ3 = CheckQ308()
            Case 9
                CheckQ3 = CheckQ309()
            Case 10
                CheckQ3 = CheckQ310()
            Case 11
                CheckQ3 = CheckQ311()
            Case 12
                CheckQ3 = CheckQ312()
            Case 13
                CheckQ3 = CheckQ313()
            Case 14
                CheckQ3 = CheckQ314()
            Case 15
                CheckQ3 = CheckQ315()
            Case 16
                CheckQ3 = CheckQ316()
            Case 17
                CheckQ3 = CheckQ317()
            Case 18
                CheckQ3 = CheckQ318()
            Case 19
                CheckQ3 = CheckQ319()
            Case 20
                CheckQ3 = CheckQ320()
            Case 21
                CheckQ3 = CheckQ321()
            Case 22
                CheckQ3 = CheckQ322()
            Case 23
                CheckQ3 = CheckQ323()
            Case 24
                CheckQ3 = CheckQ324()
            Case 25
                CheckQ3 = CheckQ325()
            Case 26
                CheckQ3 = CheckQ326()
            Case 27
                CheckQ3 = CheckQ327()
            Case 28
                CheckQ3 = CheckQ328()
            Case 29
                CheckQ3 = CheckQ329()
            Case 30
                CheckQ3 = CheckQ330()
            Case 31
                CheckQ3 = CheckQ331()
            Case 32
                CheckQ3 = CheckQ332()
            Case 33
                CheckQ3 = CheckQ333()
            Case 34
                CheckQ3 = CheckQ334()
        End Select
        ' The dispatched function's own return value is overwritten here. For an index with no
        ' Case, Q1 keeps whatever the previous call left in it.
        CheckQ3 = Q1

    End Function

    Private Function CheckQ301() As Boolean
        On Error Resume Next
        ' Starts as passed. Each later test can only clear Q1, so a later matching test cannot
        ' undo an earlier failure.
        Q1 = True
        Dim TableName As String
        TableName = "教員名簿"
        'フィールドの確認
        If MyApp.CurrentDb.TableDefs(TableName).Name <> TableName Then
            Q1 = False
        Else
            ' Exactly two fields are allowed: field 0 must be the Long "教員ID" and field 1 the text
            ' "教員名", in that order.
            If MyApp.CurrentDb.TableDefs(TableName).Fields.Count <> 2 Then
                Q1 = False
            End If

            If MyApp.CurrentDb.TableDefs(TableName).Fields(0).Name <> "教員ID" Then
                Q1 = False
            End If

            If MyApp.CurrentDb.TableDefs(TableName).Fields(0).Type <> Microsoft.Office.Interop.Access.Dao.DataTypeEnum.dbLong Then
                Q1 = False
            End If

            If MyApp.CurrentDb.TableDefs(TableName).Fields(1).Name <> "教員名" Then
                Q1 = False
            End If

            If MyApp.CurrentDb.TableDefs(TableName).Fields(1).Type <> Microsoft.Office.Interop.Access.Dao.DataTypeEnum.dbText Then
                Q1 = False
            End If

            ' Count is tested first so Indexes(0) is only read when an index exists; the first
            ' index in the collection must be the primary key.
            If MyApp.CurrentDb.TableDefs(TableName).Indexes.Count = 0 Then
                Q1 = False
            Else
                If Not MyApp.CurrentDb.TableDefs(TableName).Indexes(0).Primary Then
                    Q1 = False
                End If
            End If

            ' The table must also be closed in the user interface, so a table left open in any
            ' view fails.
            If MyApp.CurrentData.AllTables(TableName).IsLoaded Then
                Q1 = False
            End If
        End If
        ' Runs on both branches, so the check ends the same way whether or not the table matched.
        CloseCurrentDb()


    End Function


    Private Function CheckQ302() As Boolean
        On Error Resume Next
        Q1 = True
        Dim CurrentDB As ADODB.Connection
        Dim ConStr As String
        Dim FName As String
        Dim fullPath As String

        FName = "ギフト.accdb"
        fullPath = GetFolderPath(Environment.SpecialFolder.MyDocuments) + "\" + FName
        ' The project's live connection string is the evidence here: it must name the expected
        ' file and carry the exclusive share mode.
        ConStr = MyApp.CurrentProject.Connection.ConnectionString

        If ConStr Is Nothing Then
            Q1 = False
            GoTo L3
        End If

        ' A connection to any other file fails at once and skips the probe.
        If ConStr.IndexOf(FName) < 0 Then
            Q1 = False
            GoTo L3
        End If

        ' The database is closed before the probe. If no project is connected, the check jumps to
        ' the exit with Q1 still True.
        If MyApp.CurrentProject.IsConnected Then
            MyApp.CloseCurrentDatabase()
            CloseCurrentDb()
        Else
            GoTo L3
        End If

        ' The mode text must be present exactly as written. It is rewritten to "Share Deny None"
        ' so the probe asks for shared access to the same file.
        If ConStr.IndexOf("Mode=Share Deny Read|Share Deny Write") > 0 Then
            ConStr = ConStr.Replace("Mode=Share Deny Read|Share Deny Write", "Mode=Share Deny None")
        Else
            Q1 = False
            GoTo L3
        End If

        ' From here on, an error jumps to L0 instead of resuming, so a failed Open is what the
        ' check observes.
        On Error GoTo L0

        CurrentDB = New ADODB.Connection
        Dim RS As New ADODB.Recordset
        ' If this Open succeeds, the connection is closed and the check counts as failed.
        CurrentDB.Open(ConStr)

        CurrentDB.Close()
        Q1 = False

        WaitSecond(1)
        GoTo L3

' Reached only when the Open above raised an error; this is the passing path.
L0:
        Q1 = True
        WaitSecond(1)
        GoTo L3

' Common exit for every path, including the early jumps, so CloseCurrentDb runs exactly once
' whatever the result.
L3:

        CloseCurrentDb()


    End Function

    Private Function CheckQ303() As Boolean
        On Error Resume Next
        Q1 = True
        Dim ReportName As String
        Dim i As Short
        ReportName = "生徒リスト"

        ' The project must contain exactly one report before its layout is examined.
        If MyApp.CurrentProject.AllReports.Count <> 1 Then
            Q1 = False
        Else
            ' An already open report is closed without saving and reopened in Layout view, where
            ' it is not hidden. A closed report is opened in Layout view and then hidden.
            If MyApp.CurrentProject.AllReports(ReportName).IsLoaded Then
                MyApp.DoCmd.Close(ObjectType:=Microsoft.Office.Interop.Access.AcObjectType.acReport, _
                    ObjectName:=ReportName, _
                    Save:=Microsoft.Office.Interop.Access.AcCloseSave.acSaveNo)
                MyApp.DoCmd.OpenReport(ReportName, Microsoft.Office.Interop.Access.AcView.acViewLayout)
            Else
                MyApp.DoCmd.OpenReport(ReportName, Microsoft.Office.Interop.Access.AcView.acViewLayout)
                MyApp.Reports(ReportName).Visible = False
            End If


            ' Expected texts in column order; the labels are looked up at controls 0–2 and the
            ' bound controls at 3–5.
            Dim CName(2) As String
            CName(0) = "生徒ID"
            CName(1) = "氏名"
            CName(2) = "クラス"

            ' Six controls means three caption labels plus three bound controls. The loop below
            ' still runs when the count differs.
            If MyApp.Reports(ReportName).Controls.Count <> 6 Then Q1 = False

            For i = 0 To CName.Length - 1

                If MyApp.Reports(ReportName).Controls(i).Caption <> CName(i) Then Q1 = False
                ' Pairs label i with control CName.Length + i. For i = 1, the caption at index 1
                ' and the name at index 4 must both be "氏名".
                If MyApp.Reports(ReportName).Controls(CName.Length + i).Name <> CName(i) Then Q1 = False
            Next
        End If


    End Function

    Private Function CheckQ304() As Boolean
        On Error Resume Next
        Q1 = True
        Dim TableName As String
        TableName = "ツアー"

        ' The Yes/No field is checked first. If its type is wrong, the other fields are not
        ' examined at all.
        If MyApp.CurrentDb.TableDefs(TableName).Fields("食事付").Type <> Microsoft.Office.Interop.Access.Dao.DataTypeEnum.dbBoolean Then
            Q1 = False
        Else
            If MyApp.CurrentData.AllTables(TableName).IsLoaded Then Q1 = False
            ' Fields are found by name, so their order in the table does not affect these type
            ' tests.
            If MyApp.CurrentDb.TableDefs(TableName).Fields("コースID").Type <> Microsoft.Office.Interop.Access.Dao.DataTypeEnum.dbText Then Q1 = False
            If MyApp.CurrentDb.TableDefs(TableName).Fields("コース名").Type <> Microsoft.Office.Interop.Access.Dao.DataTypeEnum.dbText Then Q1 = False
            If MyApp.CurrentDb.TableDefs(TableName).Fields("日数").Type <> Microsoft.Office.Interop.Access.Dao.DataTypeEnum.dbLong Then Q1 = False
            If MyApp.CurrentDb.TableDefs(TableName).Fields("単価").Type <> Microsoft.Office.Interop.Access.Dao.DataTypeEnum.dbCurrency Then Q1 = False
            If MyApp.CurrentDb.TableDefs(TableName).Fields("最少催行人数").Type <> Microsoft.Office.Interop.Access.Dao.DataTypeEnum.dbLong Then Q1 = False
            If MyApp.CurrentDb.TableDefs(TableName).Fields("出発日").Type <> Microsoft.Office.Interop.Access.Dao.DataTypeEnum.dbDate Then Q1 = False
        End If
        CloseCurrentDb()


    End Function

    Private Function CheckQ305() As Boolean
        On Error Resume Next
        Q1 = True
        Dim Cnt As Integer
        Dim i As Integer, RIndex As Integer

        RIndex = 0
        ' At least three relations must exist before the specific pair is searched for.
        If MyApp.CurrentDb.Relations.Count < 3 Then
            Q1 = False
        Else
            Cnt = 0
            ' Scans every relation and counts those linking the two tables in either direction,
            ' keeping the index of the last match in RIndex.
            For i = 0 To MyApp.CurrentDb.Relations.Count - 1
                If MyApp.CurrentDb.Relations(i).Table = "ギフト" And MyApp.CurrentDb.Relations(i).ForeignTable = "月別売上" Then
                    Cnt = Cnt + 1
                    RIndex = i
                ElseIf MyApp.CurrentDb.Relations(i).Table = "月別売上" And MyApp.CurrentDb.Relations(i).ForeignTable = "ギフト" Then
                    Cnt = Cnt + 1
                    RIndex = i
                End If
            Next
            ' Exactly one such relation is allowed, so a second one in the opposite direction
            ' fails the check.
            If Cnt <> 1 Then
                Q1 = False
            Else
                ' Attributes must equal the sum of the unique and do-not-enforce flags exactly, so
                ' any additional flag changes the sum and fails.
                If MyApp.CurrentDb.Relations(RIndex).Attributes <> Microsoft.Office.Interop.Access.Dao.RelationAttributeEnum.dbRelationUnique + Microsoft.Office.Interop.Access.Dao.RelationAttributeEnum.dbRelationDontEnforce Then
                    Q1 = False
                End If
            End If
        End If
        ' Runs whatever the relation result: the Relationship command bar must not be left
        ' visible.
        If MyApp.CommandBars("Relationship").Visible Then Q1 = False
        CloseCurrentDb()

    End Function

    Private Function CheckQ306() As Boolean
        On Error Resume Next
        Q1 = True
        Dim QueryName As String
        QueryName = "申込一覧"

        ' Nested so each test runs only after the earlier ones pass: six fields, then a Date type,
        ' then the column position, then the SQL text.
        If MyApp.CurrentDb.QueryDefs(QueryName).Fields.Count <> 6 Then
            Q1 = False
        Else
            If MyApp.CurrentDb.QueryDefs(QueryName).Fields("申込日").Type <> Microsoft.Office.Interop.Access.Dao.DataTypeEnum.dbDate Then
                Q1 = False
            Else
                ' OrdinalPosition is zero-based, so 1 means the second column of the query.
                If MyApp.CurrentDb.QueryDefs(QueryName).Fields("申込日").OrdinalPosition <> 1 Then
                    Q1 = False
                Else
                    ' Matches literal SQL text, table-qualified and followed directly by a comma.
                    ' Different spacing or added brackets do not match.
                    If MyApp.CurrentDb.QueryDefs(QueryName).SQL.IndexOf("申込.申込日,") < 0 Then
                        Q1 = False
                    End If
                End If
            End If
        End If
        ' Checked after the nested tests: the query must also be closed.
        If MyApp.CurrentData.AllQueries(QueryName).IsLoaded Then Q1 = False

        CloseCurrentDb()

    End Function

    Private Function CheckQ307() As Boolean
        On Error Resume Next
        ' Starts as failed; only finding the title label can set Q1 to True.
        Q1 = False
        Dim FormName As String
        Dim i As Integer
        FormName = "申込フォーム"

        ' A form the user left open fails. Otherwise the form is opened hidden in Design view so
        ' its properties can be read.
        If MyApp.CurrentProject.AllForms(FormName).IsLoaded Then
            Q1 = False
        Else
            MyApp.DoCmd.OpenForm(FormName, Microsoft.Office.Interop.Access.AcFormView.acDesign)
            MyApp.Forms(FormName).Visible = False

            ' Stops at the first control whose caption matches. That control's font size, fore
            ' colour and back colour must equal the given constants.
            For i = 0 To MyApp.Forms(FormName).Controls.Count - 1
                If MyApp.Forms(FormName).Controls(i).Caption = "申込フォーム" Then
                    Q1 = True
                    If MyApp.Forms(FormName).Controls(i).FontSize <> 22 Then Q1 = False
                    If MyApp.Forms(FormName).Controls(i).ForeColor <> &H488C75 Then
                        Q1 = False
                    End If

                    If MyApp.Forms(FormName).Controls(i).BackColor <> &HFFFFFF Then
                        Q1 = False
                    End If
                    Exit For
                End If
            Next

            ' Section 1 and the total of 11 controls are checked even when no title was found, but
            ' these tests can only clear Q1.
            If MyApp.Forms(FormName).Section(1).BackColor <> &HD7EDE6 Then Q1 = False
            If MyApp.Forms(FormName).Controls.Count <> 11 Then Q1 = False
        End If


    End Function

    Private Function CheckQ308() As Boolean
        On Error Resume Next
        Q1 = True

        ' Counts only: no forms, one report, 17 tables and one query. Each test can clear Q1 on
        ' its own.
        If MyApp.CurrentProject.AllForms.Count <> 0 Then Q1 = False
        If MyApp.CurrentProject.AllReports.Count <> 1 Then Q1 = False
        If MyApp.CurrentData.AllTables.Count <> 17 Then Q1 = False
        If MyApp.CurrentData.AllQueries.Count <> 1 Then Q1 = False

    End Function
    Private Function CheckQ309() As Boolean
        On Error Resume Next
        Q1 = True
        Dim ReportName As String, i As Integer
        ReportName = "個人成績一覧"

        ' A report already open fails. Otherwise it is opened hidden in Design view.
        If MyApp.CurrentProject.AllReports(ReportName).IsLoaded Then
            Q1 = False
        Else
            MyApp.DoCmd.OpenReport(ReportName, Microsoft.Office.Interop.Access.AcView.acViewDesign)
            MyApp.Reports(ReportName).Visible = False

            For i = 0 To MyApp.Reports(ReportName).Controls.Count - 1
                ' Text boxes must have margins matching 45 and paddings matching 30; every other
                ' control has only its margins checked, against 0. The same third argument, 2, is
                ' passed to ValueCheckWithError in each call.
                If MyApp.Reports(ReportName).Controls(i).ControlType = Microsoft.Office.Interop.Access.AcControlType.acTextBox Then
                    If Not ValueCheckWithError(MyApp.Reports(ReportName).Controls(i).TopMargin, 45, 2) Then Q1 = False
                    If Not ValueCheckWithError(MyApp.Reports(ReportName).Controls(i).RightMargin, 45, 2) Then Q1 = False
                    If Not ValueCheckWithError(MyApp.Reports(ReportName).Controls(i).BottomMargin, 45, 2) Then Q1 = False
                    If Not ValueCheckWithError(MyApp.Reports(ReportName).Controls(i).LeftMargin, 45, 2) Then Q1 = False
                    If Not ValueCheckWithError(MyApp.Reports(ReportName).Controls(i).TopPadding, 30, 2) Then Q1 = False
                    If Not ValueCheckWithError(MyApp.Reports(ReportName).Controls(i).RightPadding, 30, 2) Then Q1 = False
                    If Not ValueCheckWithError(MyApp.Reports(ReportName).Controls(i).BottomPadding, 30, 2) Then Q1 = False
                    If Not ValueCheckWithError(MyApp.Reports(ReportName).Controls(i).LeftPadding, 30, 2) Then Q1 = False
                Else
                    If Not ValueCheckWithError(MyApp.Reports(ReportName).Controls(i).TopMargin, 0, 2) Then Q1 = False
                    If Not ValueCheckWithError(MyApp.Reports(ReportName).Controls(i).RightMargin, 0, 2) Then Q1 = False
                    If Not ValueCheckWithError(MyApp.Reports(ReportName).Controls(i).BottomMargin, 0, 2) Then Q1 = False
                    If Not ValueCheckWithError(MyApp.Reports(ReportName).Controls(i).LeftMargin, 0, 2) Then Q1 = False
                End If
            Next
            ' The count test runs after the loop, so every control is examined even when there are
            ' not exactly 11.
            If MyApp.Reports(ReportName).Controls.Count <> 11 Then Q1 = False
        End If


    End Function

    Private Function CheckQ310() As Boolean
        On Error Resume Next
        Q1 = True
        Dim ObjName As String

        ObjName = "申込一覧"

        ' All spaces are removed from the SQL, so the join texts below contain none and match
        ' regardless of how the statement is spaced.
        Dim StrSQL As String = MyApp.CurrentDb.QueryDefs(ObjName).SQL.Replace(" ", "")
        If StrSQL.IndexOf("講座ON申込.講座コード=講座.講座コード") < 0 Then
            Q1 = False
        End If

        ' The query must be closed.
        If MyApp.CurrentData.AllQueries(ObjName).IsLoaded Then
            Q1 = False
        End If
        ' Exactly two relations must exist in the database.
        If MyApp.CurrentDb.Relations.Count <> 2 Then Q1 = False

        ' Five query fields are required before the second join condition is searched for.
        If MyApp.CurrentDb.QueryDefs(ObjName).Fields.Count <> 5 Then
            Q1 = False
        Else
            If StrSQL.IndexOf("ON申込.会員コード=会員名簿.会員コード") < 0 Then
                Q1 = False
            End If
        End If

        CloseCurrentDb()

    End Function

    Private Function CheckQ311() As Boolean
        On Error Resume Next
        Q1 = True

        Q1 = True
        Dim ObjName As String

        ObjName = "申込人数集計"
        ' Opened hidden in Report view so that computed control values are available. A report
        ' already open fails but is still inspected.
        If Not MyApp.CurrentProject.AllReports(ObjName).IsLoaded Then
            MyApp.DoCmd.OpenReport(ObjName, Microsoft.Office.Interop.Access.AcView.acViewReport)
            MyApp.Reports(ObjName).Visible = False
        Else
            Q1 = False
        End If

        If MyApp.Reports(ObjName).Controls.Count <> 11 Then
            Q1 = False
        Else
            ' The control at index 9 must show 49 and the one at index 10 must carry the caption,
            ' so these tests depend on the order of the controls.
            If MyApp.Reports(ObjName).Controls(9).Value <> 49 Then Q1 = False
            If MyApp.Reports(ObjName).Controls(10).Caption <> "合計人数" Then Q1 = False
        End If
        ' Runs on every path through the check.
        ClosePropertyWindowForReport(ObjName)

    End Function

    Private Function CheckQ312() As Boolean
        On Error Resume Next
        Q1 = True

        ' Sixteen tables are required, and the entries at positions 12 to 15 of AllTables must
        ' carry these names in this order.
        If MyApp.CurrentData.AllTables.Count <> 16 Then Q1 = False
        If MyApp.CurrentData.AllTables(12).Name <> "ツアー" Then Q1 = False
        If MyApp.CurrentData.AllTables(13).Name <> "顧客" Then Q1 = False
        If MyApp.CurrentData.AllTables(14).Name <> "添乗員" Then Q1 = False
        If MyApp.CurrentData.AllTables(15).Name <> "予約" Then Q1 = False

        ' No forms, reports or queries may exist.
        If MyApp.CurrentProject.AllForms.Count <> 0 Then Q1 = False
        If MyApp.CurrentProject.AllReports.Count <> 0 Then Q1 = False
        If MyApp.CurrentData.AllQueries.Count <> 0 Then Q1 = False
    End Function

    Private Function CheckQ313() As Boolean
        On Error Resume Next
        Q1 = True
        Dim FormName As String
        Dim TotalCount As Integer


        FormName = "個人別成績登録"

        If MyApp.CurrentProject.AllForms(FormName).IsLoaded Then
            Q1 = False
        Else
            MyApp.DoCmd.OpenForm(FormName, Microsoft.Office.Interop.Access.AcFormView.acDesign)
            MyApp.Forms(FormName).Visible = False

            ' Only the last control in the collection, at index Count − 1, is tested: with 10
            ' controls that is index 9. Both anchor properties must equal 1.
            TotalCount = MyApp.Forms(FormName).Controls.Count

            If MyApp.Forms(FormName).Controls(TotalCount - 1).HorizontalAnchor <> 1 Then Q1 = False
            If MyApp.Forms(FormName).Controls(TotalCount - 1).VerticalAnchor <> 1 Then Q1 = False
        End If

    End Function

    Private Function CheckQ314() As Boolean
        On Error Resume Next
        Q1 = True
        Dim ReportName As String
        ReportName = "売上一覧"

        If MyApp.CurrentProject.AllReports(ReportName).IsLoaded Then
            Q1 = False
        Else
            ' Opened hidden in Report view so its Printer settings can be read.
            MyApp.DoCmd.OpenReport(ReportName, Microsoft.Office.Interop.Access.AcView.acViewReport)
            MyApp.Reports(ReportName).Visible = False

            ' The report must be landscape on A4 with DataOnly turned off.
            If MyApp.Reports(ReportName).Printer.Orientation <> Microsoft.Office.Interop.Access.AcPrintOrientation.acPRORLandscape Then Q1 = False
            If MyApp.Reports(ReportName).Printer.PaperSize <> Microsoft.Office.Interop.Access.AcPrintPaperSize.acPRPSA4 Then Q1 = False
            If MyApp.Reports(ReportName).Printer.DataOnly Then Q1 = False
        End If

    End Function

    Private Function CheckQ315() As Boolean
        On Error Resume Next
        Q1 = True
        Dim TableName As String, FieldName As String

        TableName = "会員名簿"
        FieldName = "氏名"

        ' The field "氏名" must reject zero-length strings, be required and have size 30, and the
        ' table must be closed.
        If MyApp.CurrentDb.TableDefs(TableName).Fields(FieldName).AllowZeroLength Then Q1 = False
        If Not MyApp.CurrentDb.TableDefs(TableName).Fields(FieldName).Required Then Q1 = False
        If MyApp.CurrentData.AllTables(TableName).IsLoaded Then Q1 = False
        If MyApp.CurrentDb.TableDefs(TableName).Fields(FieldName).Size <> 30 Then Q1 = False

        CloseCurrentDb()

    End Function

    Private Function CheckQ316() As Boolean
        On Error Resume Next
        Q1 = True
        Dim QueryName As String

        QueryName = "申込一覧"
        ' An open query is closed with saving, so the stored definition matches what was on screen
        ' before its fields are read.
        If MyApp.CurrentData.AllQueries(QueryName).IsLoaded Then
            MyApp.DoCmd.Close(Microsoft.Office.Interop.Access.AcObjectType.acQuery, QueryName, Microsoft.Office.Interop.Access.AcCloseSave.acSaveYes)
        End If

        ' These two positions are tested even when the field count is wrong. The expected order is
        ' 申込ID, 氏名, 講座名, 単価, 日数 at positions 0 to 4.
        If MyApp.CurrentDb.QueryDefs(QueryName).Fields("単価").OrdinalPosition <> 3 Then Q1 = False
        If MyApp.CurrentDb.QueryDefs(QueryName).Fields("日数").OrdinalPosition <> 4 Then Q1 = False
        If MyApp.CurrentDb.QueryDefs(QueryName).Fields.Count <> 5 Then
            Q1 = False
        Else
            If MyApp.CurrentDb.QueryDefs(QueryName).Fields("申込ID").OrdinalPosition <> 0 Then Q1 = False
            If MyApp.CurrentDb.QueryDefs(QueryName).Fields("氏名").OrdinalPosition <> 1 Then Q1 = False
            If MyApp.CurrentDb.QueryDefs(QueryName).Fields("講座名").OrdinalPosition <> 2 Then Q1 = False
        End If

        CloseCurrentDb()
    End Function

    Private Function CheckQ317() As Boolean
        On Error Resume Next
        Q1 = True
        Dim TableName As String
        Dim CurrentDB As ADODB.Connection
        Dim SQL As String
        Dim Count As Integer
        Dim DumpData As String()
        Dim TestData(,) As String

        TableName = "顧客"
        ' Row 0 holds the field names and rows 1 to 4 hold the expected record values.
        ReDim TestData(4, 8)

        TestData(0, 0) = "顧客ID"
        TestData(0, 1) = "氏名"
        TestData(0, 2) = "フリガナ"
        TestData(0, 3) = "郵便番号"
        TestData(0, 4) = "都道府県"
        TestData(0, 5) = "住所"
        TestData(0, 6) = "電話番号"
        TestData(0, 7) = "性別"
        TestData(0, 8) = "生年月日"

        TestData(1, 0) = "001"
        TestData(1, 1) = "及川正美"
        TestData(1, 2) = "ｵｲｶﾜﾏｻﾐ"
        TestData(1, 3) = "278-0025"
        TestData(1, 4) = "千葉県"
        TestData(1, 5) = "野田市今上X-XX-X"
        TestData(1, 6) = "0471-22-XXXX"
        TestData(1, 7) = "男"
        TestData(1, 8) = "1963/8/4 0:00:00"

        TestData(2, 0) = "002"
        TestData(2, 1) = "佐藤真紀"
        TestData(2, 2) = "ｻﾄｳﾏｷ"
        TestData(2, 3) = "156-0052"
        TestData(2, 4) = "東京都"
        TestData(2, 5) = "世田谷区経堂X-X-XX"
        TestData(2, 6) = "03-3300-XXXX"
        TestData(2, 7) = "女"
        TestData(2, 8) = "1970/5/1 0:00:00"

        TestData(3, 0) = "003"
        TestData(3, 1) = "関口豊"
        TestData(3, 2) = "ｾｷｸﾞﾁﾕﾀｶ"
        TestData(3, 3) = "271-0076"
        TestData(3, 4) = "千葉県"
        TestData(3, 5) = "松戸市岩瀬X-X-X"
        TestData(3, 6) = "0473-61-XXXX"
        TestData(3, 7) = "男"
        TestData(3, 8) = "1980/1/20 0:00:00"

        TestData(4, 0) = "030"
        TestData(4, 1) = "浜田利明"
        TestData(4, 2) = "ﾊﾏﾀﾞﾄｼｱｷ"
        TestData(4, 3) = "216-0033"
        TestData(4, 4) = "神奈川県"
        TestData(4, 5) = "川崎市宮前区宮崎X-XX-XX"
        TestData(4, 6) = "044-856-XXXX"
        TestData(4, 7) = "男"
        TestData(4, 8) = "1966/1/22 0:00:00"


        ' Nested checks: 18 tables, the table present, and its first index named "顧客ID" and
        ' primary. Only then is the data read.
        If MyApp.CurrentData.AllTables.Count <> 18 Then
            Q1 = False
        Else
            If MyApp.CurrentData.AllTables(TableName).Name <> TableName Then
                Q1 = False
            Else
                If MyApp.CurrentDb.TableDefs(TableName).Indexes(0).Name <> "顧客ID" Then
                    Q1 = False
                Else
                    If Not MyApp.CurrentDb.TableDefs(TableName).Indexes(0).Primary Then
                        Q1 = False
                    Else
                        Dim DB As Microsoft.Office.Interop.Access.Dao.Database
                        Dim RS As Microsoft.Office.Interop.Access.Dao.Recordset
                        Dim Empty As Boolean
                        Dim row As Integer, col As Integer, ColNo As Integer

                        DB = MyApp.CurrentDb
                        ' The records are read through a read-only snapshot, so the check does not
                        ' alter the data.
                        RS = DB.OpenRecordset(Name:="顧客", Type:=Microsoft.Office.Interop.Access.Dao.RecordsetTypeEnum.dbOpenSnapshot, Options:=Microsoft.Office.Interop.Access.Dao.RecordsetOptionEnum.dbReadOnly)

                        Empty = Not (Empty)
                        RS.MoveFirst()

                        ' At loop step r the recordset sits on record r + 1. Steps 0, 1, 2 and 29
                        ' are compared with TestData rows 1 to 4.
                        For row = 0 To 100
                            ColNo = 0
                            If row = 0 Then
                                ColNo = 1
                            ElseIf row = 1 Then
                                ColNo = 2
                            ElseIf row = 2 Then
                                ColNo = 3
                            ElseIf row = 29 Then
                                ColNo = 4
                            End If
                            ' Each field is looked up by the name in TestData row 0 and compared
                            ' with the expected text using <>.
                            If ColNo > 0 Then
                                If RS.Fields(TestData(0, 0)).Value <> TestData(ColNo, 0) Then Q1 = False
                                If RS.Fields(TestData(0, 1)).Value <> TestData(ColNo, 1) Then Q1 = False
                                If RS.Fields(TestData(0, 2)).Value <> TestData(ColNo, 2) Then Q1 = False
                                If RS.Fields(TestData(0, 3)).Value <> TestData(ColNo, 3) Then Q1 = False
                                If RS.Fields(TestData(0, 4)).Value <> TestData(ColNo, 4) Then Q1 = False
                                If RS.Fields(TestData(0, 5)).Value <> TestData(ColNo, 5) Then Q1 = False
                                If RS.Fields(TestData(0, 6)).Value <> TestData(ColNo, 6) Then Q1 = False
                                If RS.Fields(TestData(0, 7)).Value <> TestData(ColNo, 7) Then Q1 = False
                            End If

                            ' EOF is tested after the comparisons, so the loop leaves with row
                            ' equal to the record count. With 30 records, the MoveNext at step 29
                            ' reaches EOF and step 30 exits.
                            If RS.EOF Then Exit For

                            RS.MoveNext()
                        Next

                        ' Requires exactly 30 records. If EOF is never reached by step 100, row
                        ' ends at 101 and the check fails.
                        If row <> 30 Then
                            Q1 = False
                        End If


                        ' An empty Connect string means a local table rather than a linked one,
                        ' and no saved import/export specifications may remain.
                        If MyApp.CurrentDb.TableDefs(TableName).Connect <> "" Then Q1 = False
                        If MyApp.CurrentProject.ImportExportSpecifications.Count <> 0 Then Q1 = False

                        RS.Close()
                        DB.Connection.Close()
                        RS = Nothing
                        DB = Nothing
                    End If
                End If
            End If
        End If
        CloseCurrentDb()
    End Function

    Private Function CheckQ318() As Boolean
        On Error Resume Next
        Q1 = True
        Dim TableName As String
        TableName = "顧客"

        ' A table the user left open fails.
        If MyApp.CurrentData.AllTables(TableName).IsLoaded Then
            Q1 = False
        Else
            ' Opened in edit mode so it becomes the active datasheet. FrozenColumns is read from
            ' it, and then the datasheet is hidden.
            MyApp.DoCmd.OpenTable(TableName, , Microsoft.Office.Interop.Access.AcOpenDataMode.acEdit)
            If MyApp.Screen.ActiveDatasheet.FrozenColumns <> 3 Then Q1 = False
            MyApp.Screen.ActiveDatasheet.Visible = False
        End If

        CloseCurrentDb()
    End Function

    Private Function CheckQ319() As Boolean
        On Error Resume Next
        ' Starts as failed; it is set True only when a qualifying control to the right of "商品番号"
        ' passes the tab-order test.
        Q1 = False
        Dim ReportName As String
        Dim i As Integer, OrderNo As Integer
        ReportName = "ギフト一覧"

        If MyApp.CurrentProject.AllReports(ReportName).IsLoaded Then
            Q1 = False
        Else
            MyApp.DoCmd.OpenReport(ReportName, Microsoft.Office.Interop.Access.AcView.acViewDesign)
            MyApp.Reports(ReportName).Visible = False

            For i = 0 To MyApp.Reports(ReportName).Controls.Count - 1
                ' Only text boxes and command buttons are considered. Any of them with TabStop off
                ' fails the check and ends the scan.
                If (MyApp.Reports(ReportName).Controls(i).ControlType = Microsoft.Office.Interop.Access.AcControlType.acTextBox) Or (MyApp.Reports(ReportName).Controls(i).ControlType = Microsoft.Office.Interop.Access.AcControlType.acCommandButton) Then
                    If MyApp.Reports(ReportName).Controls(i).TabStop <> True Then
                        Q1 = False
                        Exit For
                    End If
                    ' For such a control right of "商品番号", the control just before it in the
                    ' collection must have a smaller TabIndex. For example, 2 before 3 passes,
                    ' while 3 before 2 fails and ends the scan.
                    If MyApp.Reports(ReportName).Controls(i).Left > MyApp.Reports(ReportName).Controls("商品番号").Left Then
                        If MyApp.Reports(ReportName).Controls(i - 1).TabIndex >= MyApp.Reports(ReportName).Controls(i).TabIndex Then
                            Q1 = False
                            Exit For
                        End If
                        Q1 = True
                    End If
                End If
            Next
            ' The report must hold exactly 13 controls.
            If MyApp.Reports(ReportName).Controls.Count <> 13 Then Q1 = False
        End If
    End Function

    Private Function CheckQ320() As Boolean
        On Error Resume Next
        Q1 = True

        Dim TableName As String, FieldName As String

        TableName = "申込"
        FieldName = "受付日"
        If MyApp.CurrentData.AllTables(TableName).IsLoaded Then
            Q1 = False
        Else
            ' "受付日" must be the fourth field (ordinal 3) of four. CloseCurrentDb is called only on
            ' this branch.
            If MyApp.CurrentDb.TableDefs(TableName).Fields(FieldName).OrdinalPosition <> 3 Then Q1 = False
            If MyApp.CurrentDb.TableDefs(TableName).Fields.Count <> 4 Then Q1 = False
            CloseCurrentDb()
        End If
    End Function

    Private Function CheckQ321() As Boolean
        On Error Resume Next
        Q1 = True
        Dim ReportName As String
        ReportName = "個人成績一覧"

        ' The report must still be open, in Report view, and be the active object. The tests are
        ' nested, so only the first unmet condition applies.
        If Not MyApp.CurrentProject.AllReports(ReportName).IsLoaded Then
            Q1 = False
        ElseIf MyApp.CurrentProject.AllReports(ReportName).CurrentView <> Microsoft.Office.Interop.Access.AcCurrentView.acCurViewReportBrowse Then
            Q1 = False
        Else
            If MyApp.CurrentObjectName <> ReportName Then
                Q1 = False
            Else
                If MyApp.CurrentObjectType <> Microsoft.Office.Interop.Access.AcObjectType.acReport Then
                    Q1 = False
                End If
            End If
        End If


    End Function

    Private Function CheckQ322() As Boolean
        On Error Resume Next
        Q1 = True
        Dim QueryName As String
        QueryName = "個人成績"

        ' The query must be open in Datasheet view.
        If Not MyApp.CurrentData.AllQueries(QueryName).IsLoaded Then
            Q1 = False
        Else
            If MyApp.CurrentData.AllQueries(QueryName).CurrentView <> Microsoft.Office.Interop.Access.AcCurrentView.acCurViewDatasheet Then
                Q1 = False
            Else
                ' Saved first, so QueryDefs reflects the definition the user has on screen.
                MyApp.DoCmd.Save(Microsoft.Office.Interop.Access.AcObjectType.acQuery, QueryName)

                If MyApp.CurrentDb.QueryDefs(QueryName).Fields.Count <> 6 Then
                    Q1 = False
                Else
                    Dim DB As Microsoft.Office.Interop.Access.Dao.Database
                    Dim RS As Microsoft.Office.Interop.Access.Dao.Recordset
                    Dim row As Integer, val1 As Integer, val2 As Integer, total As Integer


                    DB = MyApp.CurrentDb()
                    RS = DB.OpenRecordset(QueryName, Microsoft.Office.Interop.Access.Dao.RecordsetTypeEnum.dbOpenSnapshot, Microsoft.Office.Interop.Access.Dao.RecordsetOptionEnum.dbReadOnly)

                    ' The "合計" column must be the sixth and last of six.
                    If RS.Fields("合計").OrdinalPosition <> 5 Then Q1 = False
                    If RS.Fields.Count <> 6 Then Q1 = False
                    RS.MoveFirst()

                    ' For each of the first ten records, 合計 is passed with the sum of 筆記 and 実技
                    ' (70 and 80 give 150) and the argument 0.5 to ValueCheckWithError. The first
                    ' record that fails ends the scan. Values are read into Integer variables, so
                    ' they are converted before the comparison.
                    For row = 1 To 10
                        val1 = RS.Fields("筆記").Value
                        val2 = RS.Fields("実技").Value
                        total = RS.Fields("合計").Value
                        If Not ValueCheckWithError(total, val1 + val2, 0.5) Then
                            Q1 = False
                            Exit For
                        Else
                            RS.MoveNext()
                        End If
                    Next
                    RS.Close()
                    DB.Connection.Close()
                    RS = Nothing
                    DB = Nothing
                End If
            End If
        End If
        CloseCurrentDb()
    End Function

    Private Function CheckQ323() As Boolean
        On Error Resume Next
        Q1 = True
        Dim ReportName As String

        ReportName = "ツアーリスト"
        ' Opened hidden only when closed; unlike several other checks, an open report is accepted.
        If Not MyApp.CurrentProject.AllReports(ReportName).IsLoaded Then
            MyApp.DoCmd.OpenReport(ReportName, Microsoft.Office.Interop.Access.AcView.acViewReport)
            MyApp.Reports(ReportName).Visible = False
        End If

        ' PictureType and PictureAlignment must equal 2, the picture path must contain "sea" in
        ' any letter case, and tiling must be off.
        If MyApp.Reports(ReportName).PictureType <> 2 Then Q1 = False
        If MyApp.Reports(ReportName).Picture.ToLower.IndexOf("sea") < 0 Then Q1 = False
        If MyApp.Reports(ReportName).PictureAlignment <> 2 Then Q1 = False
        If MyApp.Reports(ReportName).PictureTiling Then Q1 = False

    End Function

    Private Function CheckQ324() As Boolean
        On Error Resume Next
        Q1 = True
        Dim ReportName As String
        ReportName = "会員リスト"
        ' Comparing the Name confirms that the report exists.
        If MyApp.CurrentProject.AllReports(ReportName).Name <> ReportName Then
            Q1 = False
        Else
            If Not MyApp.CurrentProject.AllReports(ReportName).IsLoaded Then
                MyApp.DoCmd.OpenReport(ReportName, Microsoft.Office.Interop.Access.AcView.acViewReport)
                MyApp.Reports(ReportName).Visible = False
            End If

            ' With 15 controls, control 0 is not checked: captions sit at indexes 1–6 and names at
            ' 7–12. For i = 2, the caption at 3 and the name at 9 must both be "郵便番号".
            If MyApp.Reports(ReportName).Controls.Count <> 15 Then
                Q1 = False
            Else
                Dim CName(5) As String, i As Short

                CName(0) = "会員コード"
                CName(1) = "氏名"
                CName(2) = "郵便番号"
                CName(3) = "都道府県"
                CName(4) = "住所"
                CName(5) = "電話番号"

                For i = 0 To CName.Length - 1
                    If MyApp.Reports(ReportName).Controls(1 + i).Caption <> CName(i) Then Q1 = False
                    If MyApp.Reports(ReportName).Controls(1 + CName.Length + i).Name <> CName(i) Then Q1 = False
                Next
            End If
            ' Landscape orientation is checked even when the control count is wrong.
            If MyApp.Reports(ReportName).Printer.Orientation <> Microsoft.Office.Interop.Access.AcPrintOrientation.acPRORLandscape Then Q1 = False
        End If

    End Function

    Private Function CheckQ325() As Boolean
        On Error Resume Next
        Q1 = True
        Dim QueryName As String

        QueryName = "申込一覧のクロス集計"


        ' Exactly two queries must exist: the source query and the crosstab.
        If MyApp.CurrentData.AllQueries.Count <> 2 Then
            Q1 = False
        Else
            Dim StrSQL As String

            StrSQL = MyApp.CurrentDb.QueryDefs(QueryName).SQL
            ' Brackets are stripped, so the fragments match whether or not identifiers were
            ' bracketed.
            StrSQL = StrSQL.Replace("[", "").Replace("]", "")


            If StrSQL.IndexOf("Sum(申込一覧.単価)") < 0 Then
                Q1 = False
            End If

            If StrSQL.IndexOf("GROUP BY 申込一覧.氏名") < 0 Then
                Q1 = False
            End If

            If StrSQL.IndexOf("PIVOT 申込一覧.講座名") < 0 Then
                Q1 = False
            End If


            ' The recordset is opened only when every SQL fragment was found.
            If Q1 Then

                Dim DB As Microsoft.Office.Interop.Access.Dao.Database
                Dim RS As Microsoft.Office.Interop.Access.Dao.Recordset

                DB = MyApp.CurrentDb()
                RS = DB.OpenRecordset(QueryName, Microsoft.Office.Interop.Access.Dao.RecordsetTypeEnum.dbOpenSnapshot, Microsoft.Office.Interop.Access.Dao.RecordsetOptionEnum.dbReadOnly)

                ' Column 0 comes from "氏名". Column 1 is the computed "合計 単価" with no source field,
                ' and columns 2 and 3 are pivot columns named after course values, in that order.
                If RS.Fields(0).SourceField <> "氏名" Then Q1 = False
                If RS.Fields(1).Name <> "合計 単価" Then Q1 = False
                If RS.Fields(1).SourceField <> "" Then Q1 = False
                If RS.Fields(2).Name <> "Excel応用" Then Q1 = False
                If RS.Fields(2).SourceField <> "" Then Q1 = False
                If RS.Fields(3).Name <> "Excel入門" Then Q1 = False
                If RS.Fields(3).SourceField <> "" Then Q1 = False
                RS.Close()
                DB.Connection.Close()
                RS = Nothing
                DB = Nothing
                ' CloseCurrentDb is called only on this branch.
                CloseCurrentDb()
            End If
        End If


    End Function

    Private Function CheckQ326() As Boolean
        On Error Resume Next
        ' Starts as failed; only a matching filter text sets Q1 to True.
        Q1 = False
        Dim ReportName As String
        Dim str As String

        ReportName = "顧客区分対応表"

        If Not MyApp.CurrentProject.AllReports(ReportName).IsLoaded Then
            Q1 = False
        Else
            ' The filter, with brackets removed, must equal one of two exact strings: the equality
            ' form or the Like form. Any other spacing fails.
            str = MyApp.Reports(ReportName).Filter.Replace("[", "").Replace("]", "")

            If str = "(顧客区分対応表.顧客区分=""A"")" Then Q1 = True
            If str = "(顧客区分対応表.顧客区分 Like ""*A*"")" Then Q1 = True
            ' The filter must also be switched on; this test can only clear Q1.
            If Not MyApp.Reports(ReportName).FilterOn Then Q1 = False
        End If

    End Function

    Private Function CheckQ327() As Boolean
        On Error Resume Next
        Q1 = True
        Dim FormName As String, i As Integer, ControlName As String
        Dim Count As Integer
        FormName = "個人成績一覧"

        ' Exactly one form must exist, and it must be named "個人成績一覧".
        If MyApp.CurrentProject.AllForms.Count <> 1 Then
            Q1 = False
        ElseIf MyApp.CurrentProject.AllForms(FormName).Name <> FormName Then
            Q1 = False
        Else
            If Not MyApp.CurrentProject.AllForms(FormName).IsLoaded Then
                ' Opened hidden in Datasheet view when closed.
                MyApp.DoCmd.OpenForm(FormName, Microsoft.Office.Interop.Access.AcFormView.acFormDS)
                MyApp.Forms(FormName).Visible = False
            End If

            Count = 0
            If MyApp.Forms(FormName).Controls.Count <> 9 Then
                Q1 = False
            Else
                ' IndexOf = 0 means the name starts with the text. Any control whose name starts
                ' with "生徒ID" fails, and names starting with the other four texts are counted.
                For i = 0 To MyApp.Forms(FormName).Controls.Count - 1
                    ControlName = MyApp.Forms(FormName).Controls(i).Name
                    If ControlName.IndexOf("生徒ID") = 0 Then
                        Q1 = False
                        Exit For
                    ElseIf ControlName.IndexOf("氏名") = 0 Then
                        Count = Count + 1
                    ElseIf ControlName.IndexOf("クラス") = 0 Then
                        Count = Count + 1
                    ElseIf ControlName.IndexOf("筆記") = 0 Then
                        Count = Count + 1
                    ElseIf ControlName.IndexOf("実技") = 0 Then
                        Count = Count + 1
                    End If
                Next

                ' Eight of the nine controls must match those four prefixes, and DefaultView must
                ' be 2.
                If Count <> 8 Then Q1 = False
                If MyApp.Forms(FormName).DefaultView <> 2 Then Q1 = False
            End If

        End If
        CloseCurrentDb()

    End Function

    Private Function CheckQ328() As Boolean
        On Error Resume Next
        Q1 = True

        ' Exactly one module must exist, its name containing both texts, plus exactly one macro.
        If MyApp.CurrentProject.AllModules.Count <> 1 Then
            Q1 = False
        Else
            If MyApp.CurrentProject.AllModules(0).Name.IndexOf("変換するマクロ") < 0 Then Q1 = False
            If MyApp.CurrentProject.AllModules(0).Name.IndexOf("講座テーブルを開く") < 0 Then Q1 = False
            If MyApp.CurrentProject.AllMacros.Count <> 1 Then Q1 = False
        End If
    End Function

    Private Function CheckQ329() As Boolean
        On Error Resume Next
        Q1 = True
        Dim FormName As String, i As Integer, Count As Integer
        FormName = "メッセージボックス"

        If MyApp.CurrentProject.AllForms(FormName).Name <> FormName Then
            Q1 = False
        Else
            If Not MyApp.CurrentProject.AllForms(FormName).IsLoaded Then
                ' Opened hidden in Form view when closed.
                MyApp.DoCmd.OpenForm(FormName, Microsoft.Office.Interop.Access.AcFormView.acNormal)
                MyApp.Forms(FormName).Visible = False
            End If

            Count = 0
            ' Empty layout cells are skipped. Labels count when captioned "メッセージ", and buttons
            ' when captioned "はい", "いいえ" or "キャンセル".
            For i = 0 To MyApp.Forms(FormName).Controls.Count - 1
                If MyApp.Forms(FormName).Controls(i).ControlType = Microsoft.Office.Interop.Access.AcControlType.acEmptyCell Then
                ElseIf MyApp.Forms(FormName).Controls(i).ControlType = Microsoft.Office.Interop.Access.AcControlType.acLabel Then
                    If MyApp.Forms(FormName).Controls(i).Caption = "メッセージ" Then Count = Count + 1
                ElseIf MyApp.Forms(FormName).Controls(i).ControlType = Microsoft.Office.Interop.Access.AcControlType.acCommandButton Then
                    If MyApp.Forms(FormName).Controls(i).Caption = "はい" Then Count = Count + 1
                    If MyApp.Forms(FormName).Controls(i).Caption = "いいえ" Then Count = Count + 1
                    If MyApp.Forms(FormName).Controls(i).Caption = "キャンセル" Then Count = Count + 1
                End If
            Next
            ' The total must be exactly 4, one per expected caption when each appears once.
            If Count <> 4 Then Q1 = False
        End If
    End Function

    Private Function CheckQ330() As Boolean
        On Error Resume Next
        Q1 = True
        Dim QueryName As String
        Dim StrSQL As String

        QueryName = "クラス別成績集計"

        ' The query must be open in Datasheet view; it is saved before its SQL is read.
        If Not MyApp.CurrentData.AllQueries(QueryName).IsLoaded Then
            Q1 = False
        Else
            If MyApp.CurrentData.AllQueries(QueryName).CurrentView <> Microsoft.Office.Interop.Access.AcCurrentView.acCurViewDatasheet Then
                Q1 = False
            Else
                MyApp.DoCmd.Save(Microsoft.Office.Interop.Access.AcObjectType.acQuery, QueryName)

                StrSQL = MyApp.CurrentDb.QueryDefs(QueryName).SQL
                ' Brackets are stripped. Each Max fragment includes a leading space and a trailing
                ' AS, so the aggregate must be aliased.
                StrSQL = StrSQL.Replace("[", "").Replace("]", "")

                If StrSQL.IndexOf(" Max(試験結果.筆記) AS") < 0 Then Q1 = False
                If StrSQL.IndexOf(" Max(試験結果.実技) AS") < 0 Then Q1 = False
                If StrSQL.IndexOf("GROUP BY 生徒名簿.クラス") < 0 Then Q1 = False
            End If
        End If
        CloseCurrentDb()
    End Function

    Private Function CheckQ331() As Boolean
        On Error Resume Next
        Q1 = True
        ' Reads whatever datasheet is active on screen rather than a stored object; its name must
        ' be "ギフト".
        If MyApp.Screen.ActiveDatasheet.Name <> "ギフト" Then
            Q1 = False
        Else
            ' The filter must equal this exact text, brackets included, and FilterOn must be set.
            If MyApp.Screen.ActiveDatasheet.Filter = "([ギフト].[限定商品] Not In (0))" Then
                Q1 = True
            Else
                Q1 = False
            End If
            If Not MyApp.Screen.ActiveDatasheet.FilterOn Then Q1 = False
        End If

    End Function

    Private Function CheckQ332() As Boolean
        On Error Resume Next
        Q1 = True
        Dim ReportName As String
        ReportName = "ツアーリスト"

        ' Opened hidden in Design view only when closed.
        If MyApp.CurrentProject.AllReports(ReportName).IsLoaded Then
        Else
            MyApp.DoCmd.OpenReport(ReportName, Microsoft.Office.Interop.Access.AcView.acViewDesign)
            MyApp.Reports(ReportName).Visible = False
        End If

        ' Sections are addressed by index: section 1 holds only the title, section 3 holds seven
        ' labels, section 0 holds six named controls, and sections 2 and 4 are empty.
        If MyApp.Reports(ReportName).Section(1).Controls.Count <> 1 Then Q1 = False
        If MyApp.Reports(ReportName).Section(3).Controls.Count <> 7 Then Q1 = False
        If MyApp.Reports(ReportName).Section(3).Controls(6).Caption <> "グリーントラベル" Then Q1 = False
        If MyApp.Reports(ReportName).Section(1).Controls(0).Caption <> "ツアーリスト" Then Q1 = False
        If MyApp.Reports(ReportName).Section(3).Controls(0).Caption <> "コースID" Then Q1 = False
        If MyApp.Reports(ReportName).Section(3).Controls(5).Caption <> "出発日" Then Q1 = False
        If MyApp.Reports(ReportName).Section(0).Controls.Count <> 6 Then Q1 = False
        If MyApp.Reports(ReportName).Section(0).Controls(0).Name <> "コースID" Then Q1 = False
        If MyApp.Reports(ReportName).Section(0).Controls(5).Name <> "出発日" Then Q1 = False
        If MyApp.Reports(ReportName).Section(2).Controls.Count <> 0 Then Q1 = False
        If MyApp.Reports(ReportName).Section(4).Controls.Count <> 0 Then Q1 = False
    End Function

    Private Function CheckQ333() As Boolean
        On Error Resume Next
        Q1 = True
        Dim FormName As String
        Dim i As Integer

        FormName = "予約入力"
        If MyApp.CurrentProject.AllForms(FormName).IsLoaded Then
        Else
            MyApp.DoCmd.OpenForm(FormName, Microsoft.Office.Interop.Access.AcFormView.acLayout)
            MyApp.Forms(FormName).Visible = False
        End If

        ' Control 0 is not checked. Control 1 needs its own font, and every control from index 2
        ' on must use the other font.
        If MyApp.Forms(FormName).Controls(1).FontName <> "HG創英角ｺﾞｼｯｸUB" Then Q1 = False
        For i = 2 To MyApp.Forms(FormName).Controls.Count - 1
            If MyApp.Forms(FormName).Controls(i).FontName <> "ＭＳ Ｐゴシック" Then Q1 = False
        Next

        ' Section 0 and section 1 must have the given background colours.
        If MyApp.Forms(FormName).Section(0).BackColor <> &HFFFFFF Then Q1 = False
        If MyApp.Forms(FormName).Section(1).BackColor <> &HF1D9C6 Then Q1 = False
        ' A lower bound only: 16 or more controls pass.
        If MyApp.Forms(FormName).Controls.Count < 16 Then Q1 = False
    End Function

    Private Function CheckQ334() As Boolean
        On Error Resume Next
        Q1 = True
        Dim FormName As String
        FormName = "ギフト"

        ' The active object must be a form.
        If MyApp.CurrentObjectType <> Microsoft.Office.Interop.Access.AcObjectType.acForm Then
            Q1 = False
        Else
            ' When the project does not hold exactly one form, the open form is saved under the
            ' name "ギフト" before it is inspected.
            If MyApp.CurrentProject.AllForms.Count <> 1 Then MyApp.DoCmd.Save(Microsoft.Office.Interop.Access.AcObjectType.acForm, FormName)


            ' Twelve controls with the splitter bar shown. Bound controls sit at the even indexes
            ' 2–10 with the listed sources, and the odd indexes are not checked.
            If MyApp.Forms(FormName).Controls.Count <> 12 Then Q1 = False
            If Not MyApp.Forms(FormName).SplitFormSplitterBar Then Q1 = False
            If MyApp.Forms(FormName).Controls(2).ControlSource <> "商品番号" Then Q1 = False
            If MyApp.Forms(FormName).Controls(4).ControlSource <> "商品名" Then Q1 = False
            If MyApp.Forms(FormName).Controls(6).ControlSource <> "金額" Then Q1 = False
            If MyApp.Forms(FormName).Controls(8).ControlSource <> "期限（日数）" Then Q1 = False
            If MyApp.Forms(FormName).Controls(10).ControlSource <> "限定商品" Then Q1 = False
        End If

    End Function
End Module
