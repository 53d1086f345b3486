' Grades 34 Access exercises by inspecting the database that MyApp currently has open. CheckQ4
' takes a zero-based question index and dispatches to one private check per exercise. Each check
' first sets Q1 to True, then clears it whenever a file, table, query, form, report, relation or
' option differs from the expected value; only CheckQ429 can set it back to True. Forms and
' reports that are not already open are opened hidden in layout or design view before their
' controls are read. Checks that read tables, queries or relations through CurrentDb call
' CloseCurrentDb once they are done with it. Every procedure runs under On Error Resume Next, so a
' failing COM call does not stop the remaining conditions.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Access

Module Answer4
    Public Function CheckQ4(ByVal QuestionIndex As Short) As Boolean
        On Error Resume Next

        ' QuestionIndex arrives zero-based, so after the increment 0 maps to case 1. Values
        ' outside 0–33 match no case. The function returns Q1, where the check leaves its verdict.
        QuestionIndex += 1

        ' Case n runs the check whose name ends in 4 followed by n as two digits. For example,
        ' index 9 becomes 10 after the increment and runs CheckQ410.
        Select Case QuestionIndex
            Case 1
                CheckQ4 = CheckQ401()
            Case 2
                CheckQ4 = CheckQ402()
            Case 3
                CheckQ4 = CheckQ403()
            Case 4
                CheckQ4 = CheckQ404()
            Case 5
                CheckQ4 = CheckQ405()
            Case 6
                CheckQ4 = CheckQ406()
            Case 7
                CheckQ4 = CheckQ407()
            Case 8
                CheckQ4 = CheckQ408()
            Case 9
                CheckQ4 = CheckQ409()
            Case 10
                CheckQ4 = CheckQ410()
            Case 11
                CheckQ4 = CheckQ411()
            Case 12
                CheckQ4 = CheckQ412()
            Case 13
                CheckQ4 = CheckQ413()
            Case 14
                CheckQ4 = CheckQ414()
            Case 15
                CheckQ4 = CheckQ415()
            Case 16
                CheckQ4 = CheckQ416()
            Case 17
                CheckQ4 = CheckQ417()
            Case 18
                CheckQ4 = CheckQ418()
            Case 19
                CheckQ4 = CheckQ419()
            Case 20
                CheckQ4 = CheckQ420()
            Case 21
                CheckQ4 = CheckQ421()
            Case 22
                CheckQ4 = CheckQ422()
            Case 23
                CheckQ4 = CheckQ423()
            Case 24
                CheckQ4 = CheckQ424()
            Case 25
                CheckQ4 = CheckQ425()
            Case 26
                CheckQ4 = CheckQ426()
            Case 27
                CheckQ4 = CheckQ427()
            Case 28
                CheckQ4 = CheckQ428()
            Case 29
                CheckQ4 = CheckQ429()
            Case 30
                CheckQ4 = CheckQ430()
            Case 31
                CheckQ4 = CheckQ431()
            Case 32
                CheckQ4 = CheckQ432()
            Case 33
                CheckQ4 = CheckQ433()
            Case 34
                CheckQ4 = CheckQ434()
        End Select
        CheckQ4 = Q1
    End Function

    ''' <summary>
    ''' Passes only when three things hold: a file データコピー.accdb exists in My Documents, the open
    ''' project is a04-01.accdb, and the size of that copy lies near Q_FILE_SIZE.
    ''' </summary>
    Private Function CheckQ401() As Boolean
        On Error Resume Next
        Const Q_FILE_SIZE As Integer = 647168
        Q1 = True

        Dim sPath As String = GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & "データコピー.accdb"
        If Not FileExist(sPath) Then
            Q1 = False
        End If

        ' ToLower makes the project-name comparison case-insensitive, so A04-01.ACCDB also passes.
        If MyApp.CurrentProject.Name.ToLower <> "a04-01.accdb" Then
            Q1 = False
        End If

        Dim lFileSize As Integer
        lFileSize = Get_File_Size(sPath)
        ' The size must fall strictly between 80% and 120% of 647168 bytes. Since 647168 * 1.2 =
        ' 776601.6 and 647168 * 0.8 = 517734.4, integer sizes from 517735 to 776601 pass.
        If lFileSize >= Q_FILE_SIZE * 1.2 Then
            Q1 = False
        End If
        If lFileSize <= Q_FILE_SIZE * 0.8 Then
            Q1 = False
        End If
    End Function
    ''' <summary>
    ''' Table ギフト must have exactly the five listed fields in that order. A count mismatch skips the
    ''' name loop.
    ''' </summary>
    Private Function CheckQ402() As Boolean
        On Error Resume Next
        Dim iRow As Integer
        Dim sTableName As String
        Dim sFieldName() As String = {"商品番号", "商品名", "金額", "期限（日数）", "限定商品"}
        sTableName = "ギフト"
        Q1 = True

        If MyApp.CurrentDb().TableDefs(sTableName).Fields.Count <> sFieldName.Length Then
            Q1 = False
        Else
            For iRow = 0 To sFieldName.Length - 1
                ' Fields.Item(iRow) is positional, so a table with the right names in a different
                ' order fails.
                If MyApp.CurrentDb().TableDefs(sTableName).Fields.Item(iRow).Name <> sFieldName(iRow) Then
                    Q1 = False
                End If
            Next
        End If

        CloseCurrentDb()
    End Function
    Private Function CheckQ403() As Boolean
        On Error Resume Next
        Dim iRow As Integer
        Dim sQueryName As String
        Dim sFieldName() As String = {"会員名", "商品名", "価格", "数量", "購入日"}
        Dim sSQL As String
        sQueryName = "4月前半売上"
        Q1 = True

        ' The database must hold exactly three queries, and 4月前半売上 must expose the five listed
        ' columns in order and filter on 売上リスト.購入日.
        If MyApp.CurrentData.AllQueries.Count <> 3 Then
            Q1 = False
        ElseIf MyApp.CurrentDb().QueryDefs(sQueryName).Fields.Count <> sFieldName.Length Then
            Q1 = False
        Else
            For iRow = 0 To sFieldName.Length - 1
                If MyApp.CurrentDb().QueryDefs(sQueryName).Fields.Item(iRow).Name <> sFieldName(iRow) Then
                    Q1 = False
                End If
            Next

            sSQL = MyApp.CurrentDb().QueryDefs(sQueryName).SQL
            ' Brackets and parentheses are stripped before the search. SQL saved as WHERE
            ' (([売上リスト].[購入日]<=…)) then reduces to the unbracketed form searched for below.
            sSQL = sSQL.Replace("[", "").Replace("]", "").Replace("(", "").Replace(")", "")
            ' IndexOf is a plain substring search, so the clause must match character for
            ' character, including the single space after WHERE and no spaces around <=.
            If sSQL.IndexOf("WHERE 売上リスト.購入日<=#4/15/2011#") < 0 Then
                Q1 = False
            End If
        End If

        CloseCurrentDb()
    End Function
    ''' <summary>
    ''' Needs exactly two reports. Report 売上一覧表 must have six named controls in its first section,
    ''' each paired with a label, and must print in landscape.
    ''' </summary>
    Private Function CheckQ404() As Boolean
        On Error Resume Next
        Dim iRow As Integer
        Dim sReportName As String
        Dim sFieldName() As String = {"会員名", "商品名", "価格", "数量", "金額", "購入日"}
        sReportName = "売上一覧表"
        Q1 = True

        If MyApp.CurrentProject.AllReports.Count <> 2 Then
            Q1 = False
        ElseIf MyApp.CurrentProject.AllReports(sReportName).Name <> sReportName Then
            Q1 = False
        Else
            ' The report is opened hidden in design view only when it is not already open. An open
            ' report is inspected in whatever view it is in.
            If Not MyApp.CurrentProject.AllReports(sReportName).IsLoaded Then
                MyApp.DoCmd.OpenReport(sReportName, Access.AcView.acViewDesign)
                MyApp.Reports(sReportName).Visible = False
            End If
            For iRow = 0 To sFieldName.Length - 1
                ' Controls are expected in pairs. Item 2*iRow is the control named after the
                ' field, and item 2*iRow+1 is the label whose Caption is the same text. For 金額
                ' (iRow 4) these are items 8 and 9.
                If MyApp.Reports(sReportName).Section(0).Controls.Item(2 * iRow).Name <> sFieldName(iRow) Then
                    Q1 = False
                End If
                If MyApp.Reports(sReportName).Section(0).Controls.Item(2 * iRow + 1).Caption <> sFieldName(iRow) Then
                    Q1 = False
                End If
                ' Each control's Left is passed with its label's Left and 20 to
                ' ValueCheckWithError, and a False result fails the check.
                If Not ValueCheckWithError(MyApp.Reports(sReportName).Section(0).Controls.Item(2 * iRow).Left, MyApp.Reports(sReportName).Section(0).Controls.Item(2 * iRow + 1).Left, 20) Then
                    Q1 = False
                End If
            Next

            If MyApp.Reports(sReportName).Printer.Orientation <> Access.AcPrintOrientation.acPRORLandscape Then
                Q1 = False
            End If
        End If
    End Function
    ''' <summary>
    ''' Report ギフト一覧 must have exactly two controls in section 1. One of them must be an image whose
    ''' Picture path contains gift and whose Left is below 600.
    ''' </summary>
    Private Function CheckQ405() As Boolean
        On Error Resume Next
        Dim sReportName As String
        sReportName = "ギフト一覧"
        Q1 = True

        If Not MyApp.CurrentProject.AllReports(sReportName).IsLoaded Then
            MyApp.DoCmd.OpenReport(sReportName, Access.AcView.acViewLayout)
            MyApp.Reports(sReportName).Visible = False
        End If

        Dim iIndex As Short = -1
        If MyApp.Reports(sReportName).Section(1).Controls.Count <> 2 Then
            Q1 = False
        Else
            ' Only items 0 and 1 are tested, which covers the whole section because the count had
            ' to be 2. If neither is an image, iIndex stays -1 and the picture tests below are
            ' skipped.
            If MyApp.Reports(sReportName).Section(1).Controls(0).ControlType = Access.AcControlType.acImage Then
                iIndex = 0
            ElseIf MyApp.Reports(sReportName).Section(1).Controls(1).ControlType = Access.AcControlType.acImage Then
                iIndex = 1
            Else
                Q1 = False
            End If

            If iIndex >= 0 Then
                ' ToLower makes the match case-insensitive, so a Picture path containing Gift or
                ' GIFT also passes.
                If MyApp.Reports(sReportName).Section(1).Controls.Item(iIndex).Picture.ToLower.IndexOf("gift") < 0 Then
                    Q1 = False
                ElseIf MyApp.Reports(sReportName).Section(1).Controls.Item(iIndex).Left >= 600 Then
                    Q1 = False
                End If
            End If
        End If
    End Function
    Private Function CheckQ406() As Boolean
        On Error Resume Next
        Q1 = True

        ' GetOption returns the Auto Compact setting, and CInt turns a True setting into -1, so
        ' only an enabled option passes.
        If CInt(MyApp.GetOption("Auto Compact")) <> -1 Then
            Q1 = False
        End If
    End Function
    ''' <summary>
    ''' Requires 18 tables. Table 会員名簿 must be present but closed, with four fields of fixed names,
    ''' order and types, and with a primary key as its first index.
    ''' </summary>
    Private Function CheckQ407() As Boolean
        On Error Resume Next
        Q1 = True

        Const MemberListTable As String = "会員名簿"
        If MyApp.CurrentData.AllTables.Count <> 18 Then
            Q1 = False
        ElseIf MyApp.CurrentData.AllTables(MemberListTable) Is Nothing Then
            Q1 = False
        ElseIf MyApp.CurrentData.AllTables(MemberListTable).IsLoaded Then
            Q1 = False
        ElseIf MyApp.CurrentDb().TableDefs(MemberListTable).Fields.Count <> 4 Then
            Q1 = False
        Else
            ' Each field is checked twice: by name for its OrdinalPosition, and by index for its
            ' Type. A correctly named field of the wrong type fails, and so does a field of the
            ' right type in the wrong place.
            If MyApp.CurrentDb().TableDefs(MemberListTable).Fields.Item("会員ID").OrdinalPosition <> 0 Then
                Q1 = False
            End If
            If MyApp.CurrentDb().TableDefs(MemberListTable).Fields.Item(0).Type <> Dao.DataTypeEnum.dbLong Then
                Q1 = False
            End If
            ' The first field's Attributes must equal 17 exactly; any other combination of flags
            ' fails.
            If MyApp.CurrentDb().TableDefs(MemberListTable).Fields.Item(0).Attributes <> 17 Then
                Q1 = False
            End If

            If MyApp.CurrentDb().TableDefs(MemberListTable).Fields.Item("会員名").OrdinalPosition <> 1 Then
                Q1 = False
            End If
            If MyApp.CurrentDb().TableDefs(MemberListTable).Fields.Item(1).Type <> Dao.DataTypeEnum.dbText Then
                Q1 = False
            End If

            If MyApp.CurrentDb().TableDefs(MemberListTable).Fields.Item("メールマガジン").OrdinalPosition <> 2 Then
                Q1 = False
            End If
            If MyApp.CurrentDb().TableDefs(MemberListTable).Fields.Item(2).Type <> Dao.DataTypeEnum.dbBoolean Then
                Q1 = False
            End If

            If MyApp.CurrentDb().TableDefs(MemberListTable).Fields.Item("入会日").OrdinalPosition <> 3 Then
                Q1 = False
            End If
            If MyApp.CurrentDb().TableDefs(MemberListTable).Fields.Item(3).Type <> Dao.DataTypeEnum.dbDate Then
                Q1 = False
            End If

            ' Indexes.Item(0) is simply the first index in the collection, so the primary key must
            ' be the index listed first.
            If MyApp.CurrentDb().TableDefs(MemberListTable).Indexes.Item(0).Primary = False Then
                Q1 = False
            End If

            ' Confirms by index that position 0 holds 会員ID, complementing the OrdinalPosition test
            ' above.
            If MyApp.CurrentDb().TableDefs(MemberListTable).Fields.Item(0).Name <> "会員ID" Then
                Q1 = False
            End If
        End If

        CloseCurrentDb()


        WaitSecond(2)
    End Function
    Private Function CheckQ408() As Boolean
        On Error Resume Next
        Q1 = True

        Dim sForm As String = "商品表示用フォーム"
        Dim sControlsName As String = "商品入力"
        Dim sControlsReport As String = "商品一覧表"
        ' Needs exactly three forms. Item 2 of 商品表示用フォーム must be a container whose subcontrols
        ' carry the captions 商品入力 and 商品一覧表.
        If MyApp.CurrentProject.AllForms.Count <> 3 Then
            Q1 = False
        Else
            ' The form is opened hidden in layout view if needed. The second IsLoaded test then
            ' catches a form that still could not be opened.
            If Not MyApp.CurrentProject.AllForms(sForm).IsLoaded Then
                MyApp.DoCmd.OpenForm(sForm, Access.AcFormView.acLayout)
                MyApp.Forms(sForm).Visible = False
            End If
            If Not MyApp.CurrentProject.AllForms(sForm).IsLoaded Then
                Q1 = False
            Else
                ' At least seven controls are required; more also pass.
                If MyApp.Forms(sForm).Controls.Count < 7 Then
                    Q1 = False
                End If

                If MyApp.Forms(sForm).Controls.Item(1).Caption <> "ナビゲーション フォーム" Then
                    Q1 = False
                End If
                ' IndexOf(...) <> 0 means the name must start with 移動コントロール. A name that contains
                ' it only later in the text fails.
                If MyApp.Forms(sForm).Controls.Item(2).Name.IndexOf("移動コントロール") <> 0 Then
                    Q1 = False
                End If
                If MyApp.Forms(sForm).Controls.Item(2).Controls(0).Caption <> sControlsName Then
                    Q1 = False
                End If
                If MyApp.Forms(sForm).Controls.Item(2).Controls(1).Caption <> sControlsReport Then
                    Q1 = False
                End If

                If MyApp.Forms(sForm).Controls.Item(3).Name.IndexOf("移動ボタン") <> 0 Then
                    Q1 = False
                End If

                ' Subcontrols 1 and 2 of item 2 are compared by Left through ValueCheckWithError
                ' with 50.
                If Not ValueCheckWithError(MyApp.Forms(sForm).Controls.Item(2).Controls(1).Left, MyApp.Forms(sForm).Controls.Item(2).Controls(2).Left, 50) Then
                    Q1 = False
                End If

                ' Subcontrol 1 may sit at most at Left 1000; exactly 1000 still passes.
                If MyApp.Forms(sForm).Controls.Item(2).Controls(1).Left > 1000 Then
                    Q1 = False
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Query 売上リスト must return the five listed columns in order, and 会員名 must come from the 会員名
    ''' field of table 会員.
    ''' </summary>
    Private Function CheckQ409() As Boolean
        On Error Resume Next
        Dim iRow As Integer
        Dim sQueryName As String
        Dim sFieldName() As String = {"売上コード", "会員名", "価格", "数量", "購入日"}
        sQueryName = "売上リスト"
        Q1 = True

        If MyApp.CurrentDb().QueryDefs(sQueryName).Fields.Count <> 5 Then
            Q1 = False
        Else
            For iRow = 0 To sFieldName.Length - 1
                If MyApp.CurrentDb().QueryDefs(sQueryName).Fields.Item(iRow).Name <> sFieldName(iRow) Then
                    Q1 = False
                End If
            Next

            ' SourceTable and SourceField report where a query column comes from, so a 会員名
            ' computed or drawn from another table fails.
            If MyApp.CurrentDb().QueryDefs(sQueryName).Fields.Item("会員名").SourceTable <> "会員" Then
                Q1 = False
            End If
            If MyApp.CurrentDb().QueryDefs(sQueryName).Fields.Item("会員名").SourceField <> "会員名" Then
                Q1 = False
            End If
        End If

        CloseCurrentDb()
    End Function
    ''' <summary>
    ''' There must be exactly one form, 申込入力, with 12 controls. The five field/label pairs checked
    ''' below account for ten of them.
    ''' </summary>
    Private Function CheckQ410() As Boolean
        On Error Resume Next
        Dim iRow As Integer
        Dim sFormName As String
        Dim sFieldName() As String = {"申込ID", "氏名", "講座名", "単価", "日数"}
        sFormName = "申込入力"
        Q1 = True

        If MyApp.CurrentProject.AllForms.Count <> 1 Then
            Q1 = False
        Else
            If Not MyApp.CurrentProject.AllForms(sFormName).IsLoaded Then
                MyApp.DoCmd.OpenForm(sFormName, Access.AcFormView.acLayout)
                MyApp.Forms(sFormName).Visible = False
            End If
            If MyApp.Forms(sFormName).Controls.Count <> 12 Then
                Q1 = False
            Else
                For iRow = 0 To sFieldName.Length - 1
                    ' Uses the same pairing as CheckQ404: the even item is the field control and
                    ' the odd item is its label, both within section 0.
                    If MyApp.Forms(sFormName).Section(0).Controls.Item(2 * iRow).Name <> sFieldName(iRow) Then
                        Q1 = False
                    End If
                    If MyApp.Forms(sFormName).Section(0).Controls.Item(2 * iRow + 1).Caption <> sFieldName(iRow) Then
                        Q1 = False
                    End If
                Next
            End If
        End If
    End Function

    ''' <summary>
    ''' Table ユーザー must have five fixed fields, and there must be two forms with given names. A
    ''' relation from 顧客 to ユーザー must exist without enforcement, and there must be no reports or
    ''' queries.
    ''' </summary>
    Private Function CheckQ411() As Boolean
        On Error Resume Next
        Dim iRow As Integer
        Dim sTableName As String
        Dim sFieldName() As String = {"ID", "会社名", "電子メール", "名前", "ログイン"}
        sTableName = "ユーザー"
        Q1 = True

        If MyApp.CurrentData.AllTables.Count <> 18 Then
            Q1 = False
        ElseIf MyApp.CurrentData.AllTables(sTableName) Is Nothing Then
            Q1 = False
        Else
            ' The two AllForms lookups confirm each expected form by name. Any form count other
            ' than 2 fails before the lookups run.
            If MyApp.CurrentProject.AllForms.Count = 2 Then
                If MyApp.CurrentProject.AllForms("ユーザー_メイン").Name <> "ユーザー_メイン" Then
                    Q1 = False
                End If
                If MyApp.CurrentProject.AllForms("ユーザー詳細").Name <> "ユーザー詳細" Then
                    Q1 = False
                End If
            Else
                Q1 = False
            End If
            ' Table fields and relations are checked only when the counts and form names above
            ' passed.
            If Q1 Then
                If MyApp.CurrentDb().TableDefs(sTableName).Fields.Count <> sFieldName.Length Then
                    Q1 = False
                Else
                    For iRow = 0 To sFieldName.Length - 1
                        If MyApp.CurrentDb().TableDefs(sTableName).Fields.Item(iRow).Name <> sFieldName(iRow) Then
                            Q1 = False
                        End If
                    Next
                End If

                ' The empty Then branch makes the relation checks run only when the field test
                ' left Q1 True.
                If Not Q1 Then
                Else
                    ' Exactly two relations are expected, and only Relations.Item(1) is inspected,
                    ' so the 顧客–ユーザー relation must be the second in the collection.
                    If MyApp.CurrentDb().Relations.Count <> 2 Then
                        Q1 = False
                    Else
                        If Not (MyApp.CurrentDb().Relations.Item(1).Table = "顧客" And MyApp.CurrentDb().Relations.Item(1).ForeignTable = "ユーザー") Then
                            Q1 = False
                        Else
                            ' The relation must exist without referential integrity.
                            If MyApp.CurrentDb().Relations.Item(1).Attributes <> Access.Dao.RelationAttributeEnum.dbRelationDontEnforce Then
                                Q1 = False
                            End If
                        End If

                        ' Field 0 of the relation must map 顧客ID in the primary table 顧客 to 会社名 in
                        ' the foreign table ユーザー.
                        If MyApp.CurrentDb().Relations.Item(1).Fields.Item(0).Name <> "顧客ID" Then
                            Q1 = False
                        End If
                        If MyApp.CurrentDb().Relations.Item(1).Fields.Item(0).ForeignName <> "会社名" Then
                            Q1 = False
                        End If

                        ' The RowSource of the 会社名 lookup must mention the [顧客名] column.
                        If MyApp.CurrentDb().TableDefs("ユーザー").Fields.Item("会社名").Properties.Item("RowSource").Value.indexOf("[顧客名]") < 0 Then
                            Q1 = False
                        End If
                    End If
                End If
                ' These two count checks run whenever the table and form tests were reached,
                ' independently of the relation results.
                If MyApp.CurrentProject.AllReports.Count <> 0 Then
                    Q1 = False
                End If
                If MyApp.CurrentData.AllQueries.Count <> 0 Then
                    Q1 = False
                End If
            End If
        End If

        CloseCurrentDb()

        WaitSecond(2)
    End Function
    Private Function CheckQ412() As Boolean
        On Error Resume Next
        Q1 = True

        ' Exactly five relations are expected, and 会員売上 must join on 会員コード.
        If MyApp.CurrentDb().Relations.Count <> 5 Then
            Q1 = False
        Else
            If MyApp.CurrentDb().Relations.Item("会員売上").Fields.Item(0).Name <> "会員コード" Then
                Q1 = False
            End If
            ' 0 means no flags are set, so 会員売上 must enforce referential integrity with no cascade
            ' options. The other two relations must stay unenforced.
            If MyApp.CurrentDb().Relations.Item("会員売上").Attributes <> 0 Then
                Q1 = False
            End If
            If MyApp.CurrentDb().Relations.Item("取扱商品売上").Attributes <> Access.Dao.RelationAttributeEnum.dbRelationDontEnforce Then
                Q1 = False
            End If
            If MyApp.CurrentDb().Relations.Item("分類取扱商品").Attributes <> Access.Dao.RelationAttributeEnum.dbRelationDontEnforce Then
                Q1 = False
            End If
        End If

        CloseCurrentDb()
    End Function
    ''' <summary>
    ''' On form 商品入力, 商品コード must be narrow and four other fields must be wide, and the form must
    ''' have at least 14 controls.
    ''' </summary>
    Private Function CheckQ413() As Boolean
        On Error Resume Next
        Q1 = True

        Dim sFormName As String = "商品入力"
        Dim iExtend As Integer
        Dim iCollapse As Integer
        ' An open form is closed without saving and then reopened: in layout view if it was in
        ' layout, otherwise in design view. The widths read below therefore come from the saved
        ' form, not from unsaved edits.
        If MyApp.CurrentProject.AllForms.Item(sFormName).IsLoaded Then
            Dim iView As Integer = MyApp.CurrentProject.AllForms.Item(sFormName).CurrentView
            MyApp.DoCmd.Close(Access.AcObjectType.acForm, sFormName, Access.AcCloseSave.acSaveNo)
            If iView = Access.AcCurrentView.acCurViewLayout Then
                MyApp.DoCmd.OpenForm(sFormName, Access.AcFormView.acLayout)
            Else
                MyApp.DoCmd.OpenForm(sFormName, Access.AcFormView.acDesign)
            End If
        Else
            ' A closed form is opened hidden in layout view.
            MyApp.DoCmd.OpenForm(sFormName, Access.AcFormView.acLayout)
            MyApp.Forms(sFormName).Visible = False
        End If

        ' The 商品コード and 商品名 widths are also compared with each other, through ValueCheckWithError
        ' with 30.
        If Not ValueCheckWithError(MyApp.Forms(sFormName).Controls.Item("商品コード").Width, MyApp.Forms(sFormName).Controls.Item("商品名").Width, 30) Then
            Q1 = False
        End If

        If MyApp.Forms(sFormName).Controls.Count < 14 Then
            Q1 = False
        End If
        ' iCollapse (2280) is the reference width for 商品コード, and iExtend (3765) is the reference
        ' for the four other fields. Each is passed with 100, and the two references differ by
        ' 1485.
        iExtend = 3765
        iCollapse = 2280
        If Not ValueCheckWithError(MyApp.Forms(sFormName).Controls.Item("商品コード").Width, iCollapse, 100) Then
            Q1 = False
        End If
        If Not ValueCheckWithError(MyApp.Forms(sFormName).Controls.Item("分類コード").Width, iExtend, 100) Then
            Q1 = False
        End If

        If Not ValueCheckWithError(MyApp.Forms(sFormName).Controls.Item("フレグランスノート").Width, iExtend, 100) Then
            Q1 = False
        End If

        If Not ValueCheckWithError(MyApp.Forms(sFormName).Controls.Item("抽出部位").Width, iExtend, 100) Then
            Q1 = False
        End If

        If Not ValueCheckWithError(MyApp.Forms(sFormName).Controls.Item("価格").Width, iExtend, 100) Then
            Q1 = False
        End If
    End Function
    Private Function CheckQ414() As Boolean
        On Error Resume Next
        Q1 = True

        Dim sReportName As String = "顧客住所録"

        ' Uses the same close-without-saving and reopen step as CheckQ413, applied to a report.
        If MyApp.CurrentProject.AllReports(sReportName).IsLoaded Then
            Dim iView As Integer = MyApp.CurrentProject.AllReports(sReportName).CurrentView
            MyApp.DoCmd.Close(Access.AcObjectType.acReport, sReportName, Access.AcCloseSave.acSaveNo)
            If iView = Access.AcCurrentView.acCurViewLayout Then
                MyApp.DoCmd.OpenReport(sReportName, Access.AcView.acViewLayout)
            Else
                MyApp.DoCmd.OpenReport(sReportName, Access.AcView.acViewDesign)
            End If
        Else
            MyApp.DoCmd.OpenReport(sReportName, Access.AcView.acViewLayout)
            MyApp.Reports(sReportName).Visible = False
        End If


        ' The single control in section 4 must be a text box near Left 0. Its ControlSource must
        ' contain all three fragments tested below.
        If MyApp.Reports(sReportName).Section(4).Controls.Count <> 1 Then
            Q1 = False
        Else
            If Not ValueCheckWithError(MyApp.Reports(sReportName).Section(4).Controls.Item(0).Left, 0, 100) Then
                Q1 = False
            End If

            If MyApp.Reports(sReportName).Section(4).Controls.Item(0).ControlType <> Access.AcControlType.acTextBox Then
                Q1 = False
            End If

            ' The doubled quotes in the literal stand for single quote characters, so the
            ' expression must contain =[Page] & "/" exactly, spacing included.
            If MyApp.Reports(sReportName).Section(4).Controls.Item(0).ControlSource.IndexOf("=[Page] & ""/""") < 0 Then
                Q1 = False
            End If
            If MyApp.Reports(sReportName).Section(4).Controls.Item(0).ControlSource.IndexOf("[Pages]") < 0 Then
                Q1 = False
            End If
            If MyApp.Reports(sReportName).Section(4).Controls.Item(0).ControlSource.IndexOf("ページ") < 0 Then
                Q1 = False
            End If
        End If

        ' The section counts below add up to 5+4+0+5 = 14. Adding the footer text box gives 15,
        ' which matches this total.
        If MyApp.Reports(sReportName).Controls.Count <> 15 Then
            Q1 = False
        End If

        If MyApp.Reports(sReportName).Section(0).Controls.Count <> 5 Then
            Q1 = False
        End If
        If MyApp.Reports(sReportName).Section(1).Controls.Count <> 4 Then
            Q1 = False
        End If
        If MyApp.Reports(sReportName).Section(2).Controls.Count <> 0 Then
            Q1 = False
        End If
        If MyApp.Reports(sReportName).Section(3).Controls.Count <> 5 Then
            Q1 = False
        End If
    End Function
    Private Function CheckQ415() As Boolean
        On Error Resume Next
        Q1 = True

        Dim sReportName As String = "講座別申込一覧"
        ' Report 講座別申込一覧 is opened hidden in design view if needed.
        If Not MyApp.CurrentProject.AllReports(sReportName).IsLoaded Then
            MyApp.DoCmd.OpenReport(sReportName, Access.AcView.acViewDesign)
            MyApp.Reports(sReportName).Visible = False
        End If

        ' ForceNewPage is read by name from the Properties collection of section 5 and must equal
        ' 1. The report must also have exactly 10 controls.
        If MyApp.Reports(sReportName).Section(5).Properties.Item("ForceNewPage").Value <> 1 Then
            Q1 = False
        End If

        If MyApp.Reports(sReportName).Controls.Count <> 10 Then
            Q1 = False
        End If
    End Function

    Private Function CheckQ416() As Boolean
        On Error Resume Next
        Q1 = True

        ' This check opens nothing: 申込入力 must already be open in layout view, otherwise it fails
        ' at once.
        Dim sFormName As String = "申込入力"
        If Not MyApp.CurrentProject.AllForms(sFormName).IsLoaded Then
            Q1 = False
        Else
            If MyApp.CurrentProject.AllForms(sFormName).CurrentView <> Access.AcCurrentView.acCurViewLayout Then
                Q1 = False
            Else
                ' Colors are compared as whole numbers, so any other color fails, however close.
                If MyApp.Forms(sFormName).Section(1).BackColor <> 13947895 Then
                    Q1 = False
                End If

                If MyApp.Forms(sFormName).Controls.Item(1).ForeColor <> 3025105 Then
                    Q1 = False
                End If

                ' The loop starts at item 1, so item 0 is exempt from the font test. Every other
                ' control must use ＭＳ Ｐゴシック exactly, including its full-width characters.
                For iRow As Short = 1 To MyApp.Forms(sFormName).Controls.Count - 1
                    If MyApp.Forms(sFormName).Controls.Item(iRow).FontName <> "ＭＳ Ｐゴシック" Then
                        Q1 = False
                    End If
                Next
            End If
        End If
    End Function
    ''' <summary>
    ''' Query 売上集計 must be open in datasheet view. Its SQL must sum 売上.数量 grouped by 取扱商品.商品名, and
    ''' its result must have 21 rows with two known totals.
    ''' </summary>
    Private Function CheckQ417() As Boolean
        On Error Resume Next
        Q1 = True

        Dim sQueryName As String = "売上集計"
        If Not MyApp.CurrentData.AllQueries.Item(sQueryName).IsLoaded Then
            Q1 = False
        Else
            If MyApp.CurrentData.AllQueries.Item(sQueryName).CurrentView <> Access.AcCurrentView.acCurViewDatasheet Then
                Q1 = False
            Else
                Dim sSQL As String = MyApp.CurrentDb().QueryDefs(sQueryName).SQL
                ' ToUpper affects only Latin letters, so sum or group by typed in any case
                ' matches, while the Japanese names must be exact.
                sSQL = sSQL.ToUpper
                If sSQL.IndexOf("SUM(売上.数量)") < 0 Then
                    Q1 = False
                End If
                If sSQL.IndexOf("GROUP BY 取扱商品.商品名") < 0 Then
                    Q1 = False
                End If

                Dim db As Microsoft.Office.Interop.Access.Dao.Database
                Dim iRow As Integer
                Dim rs As Microsoft.Office.Interop.Access.Dao.Recordset

                db = MyApp.CurrentDb
                ' The saved query is run by name into a read-only snapshot, since rows are only
                ' read.
                rs = db.OpenRecordset(sQueryName, Dao.RecordsetTypeEnum.dbOpenSnapshot, Dao.RecordsetOptionEnum.dbReadOnly)

                If rs.Fields.Count <> 2 Then
                    Q1 = False
                End If
                If rs.Fields(0).Name <> "商品名" Then
                    Q1 = False
                End If
                ' 21 grouped rows are expected, one per product name. The snapshot counts them all
                ' only once it has moved to its last record.
                rs.MoveLast()
                If rs.RecordCount <> 21 Then
                    Q1 = False
                End If
                Dim sItemName As String
                Dim iCount As Integer
                rs.MoveFirst()
                ' The loop walks RecordCount rows from the first one. Only the rows for アニシード and
                ' アンジェリカ are compared, against 29 and 11; other product totals are not checked.
                For iRow = 0 To rs.RecordCount - 1
                    sItemName = rs.Fields(0).Value
                    iCount = rs.Fields(1).Value
                    If sItemName = "アニシード" Then
                        If iCount <> 29 Then
                            Q1 = False
                        End If
                    End If
                    If sItemName = "アンジェリカ" Then
                        If iCount <> 11 Then
                            Q1 = False
                        End If
                    End If
                    rs.MoveNext()
                Next

                rs.Close()
                db.Connection.Close()
                rs = Nothing
                db = Nothing

                CloseCurrentDb()
            End If
        End If
    End Function
    ''' <summary>
    ''' Checks the margins and padding of every control on report 商品一覧表, and requires exactly 13
    ''' controls.
    ''' </summary>
    Private Function CheckQ418() As Boolean
        On Error Resume Next
        Q1 = True

        Dim sReportName As String = "商品一覧表"

        If MyApp.CurrentProject.AllReports(sReportName).IsLoaded Then
            Dim iView As Integer = MyApp.CurrentProject.AllReports(sReportName).CurrentView
            MyApp.DoCmd.Close(Access.AcObjectType.acReport, sReportName, Access.AcCloseSave.acSaveNo)
            If iView = Access.AcCurrentView.acCurViewLayout Then
                MyApp.DoCmd.OpenReport(sReportName, Access.AcView.acViewLayout)
            Else
                MyApp.DoCmd.OpenReport(sReportName, Access.AcView.acViewDesign)
            End If
        Else
            MyApp.DoCmd.OpenReport(sReportName, Access.AcView.acViewLayout)
            MyApp.Reports(sReportName).Visible = False
        End If


        Dim iReportIndex As Integer
        For iReportIndex = 0 To MyApp.Reports(sReportName).Controls.Count - 1
            ' Text boxes get the 45 and 30 values only when their index is at most Count-3. With
            ' 13 controls that means indices 0 to 10, so items 11 and 12 fall to the Else branch
            ' and need zero margins whatever their type.
            If MyApp.Reports(sReportName).Controls.Item(iReportIndex).ControlType = Access.AcControlType.acTextBox And iReportIndex <= MyApp.Reports(sReportName).Controls.Count - 3 Then
                If Not ValueCheckWithError(MyApp.Reports(sReportName).Controls.Item(iReportIndex).TopMargin, 45, 2) Then
                    Q1 = False
                End If

                If Not ValueCheckWithError(MyApp.Reports(sReportName).Controls.Item(iReportIndex).RightMargin, 45, 2) Then
                    Q1 = False
                End If

                If Not ValueCheckWithError(MyApp.Reports(sReportName).Controls.Item(iReportIndex).BottomMargin, 45, 2) Then
                    Q1 = False
                End If

                If Not ValueCheckWithError(MyApp.Reports(sReportName).Controls.Item(iReportIndex).LeftMargin, 45, 2) Then
                    Q1 = False
                End If

                If Not ValueCheckWithError(MyApp.Reports(sReportName).Controls.Item(iReportIndex).TopPadding, 30, 2) Then
                    Q1 = False
                End If

                If Not ValueCheckWithError(MyApp.Reports(sReportName).Controls.Item(iReportIndex).RightPadding, 30, 2) Then
                    Q1 = False
                End If

                If Not ValueCheckWithError(MyApp.Reports(sReportName).Controls.Item(iReportIndex).BottomPadding, 30, 2) Then
                    Q1 = False
                End If

                If Not ValueCheckWithError(MyApp.Reports(sReportName).Controls.Item(iReportIndex).LeftPadding, 30, 2) Then
                    Q1 = False
                End If
            Else
                ' In this branch only margins are tested; padding is not read.
                If Not ValueCheckWithError(MyApp.Reports(sReportName).Controls.Item(iReportIndex).TopMargin, 0, 2) Then
                    Q1 = False
                End If

                If Not ValueCheckWithError(MyApp.Reports(sReportName).Controls.Item(iReportIndex).RightMargin, 0, 2) Then
                    Q1 = False
                End If

                If Not ValueCheckWithError(MyApp.Reports(sReportName).Controls.Item(iReportIndex).BottomMargin, 0, 2) Then
                    Q1 = False
                End If

                If Not ValueCheckWithError(MyApp.Reports(sReportName).Controls.Item(iReportIndex).LeftMargin, 0, 2) Then
                    Q1 = False
                End If
            End If
        Next

        If MyApp.Reports(sReportName).Controls.Count <> 13 Then
            Q1 = False
        End If
    End Function
    ''' <summary>
    ''' Query 個人別成績 must be open in datasheet view and compute 合計 as 筆記+実技 in its sixth column. It
    ''' must also use no filtering, grouping or aggregates.
    ''' </summary>
    Private Function CheckQ419() As Boolean
        On Error Resume Next
        Q1 = True

        Dim sQueryName As String = "個人別成績"
        If Not MyApp.CurrentData.AllQueries.Item(sQueryName).IsLoaded Then
            Q1 = False
        Else
            If MyApp.CurrentData.AllQueries.Item(sQueryName).CurrentView <> Access.AcCurrentView.acCurViewDatasheet Then
                Q1 = False
            Else
                Dim sSQL As String = MyApp.CurrentDb().QueryDefs(sQueryName).SQL
                ' After brackets are removed, [筆記]+[実技] AS [合計] becomes the searched text.
                ' Parentheses are not stripped here, so (筆記+実技) AS 合計 does not match.
                sSQL = sSQL.ToUpper.Replace("[", "").Replace("]", "")
                If sSQL.IndexOf("筆記+実技 AS 合計") < 0 Then
                    Q1 = False
                End If
                If MyApp.CurrentDb().QueryDefs(sQueryName).Fields.Count <> 6 Then
                    Q1 = False
                End If
                If MyApp.CurrentDb().QueryDefs(sQueryName).Fields(5).Name <> "合計" Then
                    Q1 = False
                End If
                ' Each keyword test fails on any occurrence after the first character, including
                ' one inside a name or alias.
                If sSQL.IndexOf("WHERE") > 0 Then
                    Q1 = False
                End If
                If sSQL.IndexOf("GROUP") > 0 Then
                    Q1 = False
                End If
                If sSQL.IndexOf("SUM") > 0 Then
                    Q1 = False
                End If
                If sSQL.IndexOf("COUNT") > 0 Then
                    Q1 = False
                End If
                CloseCurrentDb()
            End If
        End If
    End Function
    Private Function CheckQ420() As Boolean
        On Error Resume Next
        Q1 = True

        ' On form 会員名簿入力, 会員コード must have IME mode off, and the four name and address controls
        ' must have any mode other than off.
        Dim sFormName As String = "会員名簿入力"
        If Not MyApp.CurrentProject.AllForms(sFormName).IsLoaded Then
            MyApp.DoCmd.OpenForm(sFormName, Access.AcFormView.acLayout)
            MyApp.Forms(sFormName).Visible = False
        End If
        If MyApp.Forms(sFormName).Controls.Item("会員コード").IMEMode <> Access.AcImeMode.acImeModeOff Then
            Q1 = False
        End If
        ' These tests reject only acImeModeOff, so any other mode passes for these controls.
        If MyApp.Forms(sFormName).Controls.Item("氏名").IMEMode = Access.AcImeMode.acImeModeOff Then
            Q1 = False
        End If
        If MyApp.Forms(sFormName).Controls.Item("シメイ").IMEMode = Access.AcImeMode.acImeModeOff Then
            Q1 = False
        End If
        If MyApp.Forms(sFormName).Controls.Item("都道府県").IMEMode = Access.AcImeMode.acImeModeOff Then
            Q1 = False
        End If
        If MyApp.Forms(sFormName).Controls.Item("住所").IMEMode = Access.AcImeMode.acImeModeOff Then
            Q1 = False
        End If


    End Function

    ''' <summary>
    ''' Both 取扱商品 and 分類 must be local tables holding two known rows each and a fixed row count. The
    ''' database must have 19 tables, no saved import/export specifications, and two each of
    ''' queries, reports and forms.
    ''' </summary>
    Private Function CheckQ421() As Boolean
        On Error Resume Next
        Q1 = True

        Dim sTableMoveTo As String = "取扱商品"
        Dim sTableCopyTo As String = "分類"
        Dim db As Microsoft.Office.Interop.Access.Dao.Database
        Dim rs As Microsoft.Office.Interop.Access.Dao.Recordset
        Dim i As Integer
        Dim bFirstExist As Boolean
        Dim bSecondExist As Boolean

        If MyApp.CurrentData.AllTables.Count <> 19 Then
            Q1 = False
        ElseIf MyApp.CurrentData.AllTables.Item(sTableMoveTo).Name <> sTableMoveTo Then
            Q1 = False
        ElseIf MyApp.CurrentData.AllTables.Item(sTableCopyTo).Name <> sTableCopyTo Then
            ' A non-empty Connect string on either table fails the check, so linked tables do not
            ' pass.
            Q1 = False
        ElseIf MyApp.CurrentDb().TableDefs(sTableMoveTo).Connect <> "" Or _
            MyApp.CurrentDb().TableDefs(sTableCopyTo).Connect <> "" Then
            Q1 = False
        Else
            db = MyApp.CurrentDb()
            rs = db.OpenRecordset(sTableMoveTo, Dao.RecordsetTypeEnum.dbOpenSnapshot, Dao.RecordsetOptionEnum.dbReadOnly)
            bFirstExist = False
            bSecondExist = False
            rs.MoveFirst()
            ' EOF turns True only after MoveNext passes the last row, so the loop exits with i
            ' equal to the row count: 22 rows leave i at 22. The bound of 100 caps the walk,
            ' leaving i at 101 if EOF is never reached.
            For i = 0 To 100
                ' A row matches only when all six fields equal the listed values, so a matching
                ' code with a different price does not count.
                If rs.Fields.Item("商品コード").Value = "A001" And _
                   rs.Fields.Item("商品名").Value = "アニシード" And _
                   rs.Fields.Item("分類コード").Value = "01" And _
                   rs.Fields.Item("フレグランスノート").Value = "トップノート" And _
                   rs.Fields.Item("抽出部位").Value = "種子" And _
                   rs.Fields.Item("価格").Value = 500 Then
                    bFirstExist = True
                ElseIf rs.Fields.Item("商品コード").Value = "A022" And _
                      rs.Fields.Item("商品名").Value = "ゼラニウム" And _
                      rs.Fields.Item("分類コード").Value = "08" And _
                      rs.Fields.Item("フレグランスノート").Value = "ミドルノート" And _
                      rs.Fields.Item("抽出部位").Value = "葉" And _
                      rs.Fields.Item("価格").Value = 800 Then
                    bSecondExist = True
                End If

                If rs.EOF Then
                    Exit For
                Else
                    rs.MoveNext()
                End If
            Next
            If Not bFirstExist Or Not bSecondExist Then
                Q1 = False
            End If
            If i <> 22 Then
                Q1 = False
            End If
            rs.Close()
            db.Connection.Close()

            rs = db.OpenRecordset(sTableCopyTo, Dao.RecordsetTypeEnum.dbOpenSnapshot, Dao.RecordsetOptionEnum.dbReadOnly)
            bFirstExist = False
            bSecondExist = False
            rs.MoveFirst()
            ' The 分類 walk follows the same pattern: 12 rows leave i at 12, and the rows for codes
            ' 01 and 12, with their names, must both appear.
            For i = 0 To 100
                If rs.Fields.Item("分類コード").Value = "01" And _
                   rs.Fields.Item("分類名").Value = "セリ科" Then
                    bFirstExist = True
                ElseIf rs.Fields.Item("分類コード").Value = "12" And _
                      rs.Fields.Item("分類名").Value = "キク科" Then
                    bSecondExist = True
                End If

                If rs.EOF Then
                    Exit For
                Else
                    rs.MoveNext()
                End If
            Next
            If Not bFirstExist Or Not bSecondExist Then
                Q1 = False
            End If
            If i <> 12 Then
                Q1 = False
            End If
            ' These object counts are checked after the row walks and apply regardless of the row
            ' results.
            If MyApp.CurrentProject.ImportExportSpecifications.Count <> 0 Then
                Q1 = False
            End If

            If MyApp.CurrentData.AllQueries.Count <> 2 Then
                Q1 = False
            End If
            If MyApp.CurrentProject.AllReports.Count <> 2 Then
                Q1 = False
            End If
            If MyApp.CurrentProject.AllForms.Count <> 2 Then
                Q1 = False
            End If

            rs.Close()
            db.Connection.Close()
            rs = Nothing
            db = Nothing
        End If

        CloseCurrentDb()
    End Function

    ''' <summary>
    ''' There must be exactly two queries. 受付中講座 must list 講座名, 単価 and 日数 in that order and filter
    ''' on 講座.申込受付中 being Yes.
    ''' </summary>
    Private Function CheckQ422() As Boolean
        On Error Resume Next
        Q1 = True

        Dim sQueryName As String = "受付中講座"

        If MyApp.CurrentData.AllQueries.Count <> 2 Then
            Q1 = False
        Else
            If MyApp.CurrentDb().QueryDefs(sQueryName).Fields.Count <> 3 Then
                Q1 = False
            Else
                If MyApp.CurrentDb().QueryDefs(sQueryName).Fields.Item("講座名").OrdinalPosition <> 0 Then
                    Q1 = False
                End If
                If MyApp.CurrentDb().QueryDefs(sQueryName).Fields.Item("単価").OrdinalPosition <> 1 Then
                    Q1 = False
                End If
                If MyApp.CurrentDb().QueryDefs(sQueryName).Fields.Item("日数").OrdinalPosition <> 2 Then
                    Q1 = False
                End If

                Dim sSQL As String = MyApp.CurrentDb().QueryDefs(sQueryName).SQL
                sSQL = sSQL.ToUpper.Replace("(", "").Replace(")", "")
                ' After uppercasing and removing parentheses, WHERE ((講座.申込受付中)=Yes) becomes WHERE
                ' 講座.申込受付中=YES, and the quoted form is accepted too. Because of the And, the check
                ' fails only when neither form is present.
                If sSQL.IndexOf("WHERE 講座.申込受付中=YES") < 0 And sSQL.IndexOf("WHERE 講座.申込受付中=""YES""") < 0 Then
                    Q1 = False
                End If
            End If

            CloseCurrentDb()

        End If
    End Function

    ''' <summary>
    ''' Report 売上一覧表 is reopened as in CheckQ414. It must print landscape on A4 paper, hide page
    ''' margins, and hold 13 controls.
    ''' </summary>
    Private Function CheckQ423() As Boolean
        On Error Resume Next
        Q1 = True

        Dim sReportName As String = "売上一覧表"

        If MyApp.CurrentProject.AllReports(sReportName).IsLoaded Then
            Dim iView As Integer = MyApp.CurrentProject.AllReports(sReportName).CurrentView
            MyApp.DoCmd.Close(Access.AcObjectType.acReport, sReportName, Access.AcCloseSave.acSaveNo)
            If iView = Access.AcCurrentView.acCurViewLayout Then
                MyApp.DoCmd.OpenReport(sReportName, Access.AcView.acViewLayout)
            Else
                MyApp.DoCmd.OpenReport(sReportName, Access.AcView.acViewDesign)
            End If
        Else
            MyApp.DoCmd.OpenReport(sReportName, Access.AcView.acViewLayout)
            MyApp.Reports(sReportName).Visible = False
        End If

        If MyApp.Reports(sReportName).Printer.Orientation <> Access.AcPrintOrientation.acPRORLandscape Then
            Q1 = False
        End If

        ' ShowPageMargins is read by name from the Properties collection and must be False.
        If MyApp.Reports(sReportName).Properties.Item("ShowPageMargins").Value <> False Then
            Q1 = False
        End If

        If MyApp.Reports(sReportName).Printer.PaperSize <> Access.AcPrintPaperSize.acPRPSA4 Then
            Q1 = False
        End If

        If MyApp.Reports(sReportName).Controls.Count <> 13 Then
            Q1 = False
        End If
    End Function

    ''' <summary>
    ''' Only object counts are checked: no forms, two reports, 19 tables and two queries. Nothing is
    ''' opened, and CloseCurrentDb is not called.
    ''' </summary>
    Private Function CheckQ424() As Boolean
        On Error Resume Next
        Q1 = True

        If MyApp.CurrentProject.AllForms.Count <> 0 Then
            Q1 = False
        End If

        If MyApp.CurrentProject.AllReports.Count <> 2 Then
            Q1 = False
        End If

        If MyApp.CurrentData.AllTables.Count <> 19 Then
            Q1 = False
        End If

        If MyApp.CurrentData.AllQueries.Count <> 2 Then
            Q1 = False
        End If
    End Function

    Private Function CheckQ425() As Boolean
        On Error Resume Next
        Q1 = True

        Dim sReportName As String = "ツアーリスト"

        If MyApp.CurrentProject.AllReports(sReportName).IsLoaded Then
            Dim iView As Integer = MyApp.CurrentProject.AllReports(sReportName).CurrentView
            MyApp.DoCmd.Close(Access.AcObjectType.acReport, sReportName, Access.AcCloseSave.acSaveNo)
            If iView = Access.AcCurrentView.acCurViewLayout Then
                MyApp.DoCmd.OpenReport(sReportName, Access.AcView.acViewLayout)
            Else
                MyApp.DoCmd.OpenReport(sReportName, Access.AcView.acViewDesign)
            End If
        Else
            MyApp.DoCmd.OpenReport(sReportName, Access.AcView.acViewLayout)
            MyApp.Reports(sReportName).Visible = False
        End If

        ' The first group level of report ツアーリスト must group on 出発日.
        If MyApp.Reports(sReportName).GroupLevel(0).ControlSource <> "出発日" Then
            Q1 = False
        End If

        ' SortOrder is False for ascending in Access, so a descending group fails.
        If MyApp.Reports(sReportName).GroupLevel(0).SortOrder Then
            Q1 = False
        End If
    End Function

    ''' <summary>
    ''' Relation 会員売上 must join 会員コード to a foreign field of the same name, and the database must
    ''' have five relations.
    ''' </summary>
    Private Function CheckQ426() As Boolean
        On Error Resume Next
        Q1 = True

        If MyApp.CurrentDb().Relations.Item("会員売上").Fields.Item(0).Name <> "会員コード" Then
            Q1 = False
        End If
        If MyApp.CurrentDb().Relations.Item("会員売上").Fields.Item(0).ForeignName <> "会員コード" Then
            Q1 = False
        End If

        If MyApp.CurrentDb().Relations.Count <> 5 Then
            Q1 = False
        End If

        ' Here 会員売上 must be unenforced, which is the opposite of what CheckQ412 requires.
        If MyApp.CurrentDb().Relations.Item("会員売上").Attributes <> Access.Dao.RelationAttributeEnum.dbRelationDontEnforce Then
            Q1 = False
        End If

        CloseCurrentDb()
    End Function

    ''' <summary>
    ''' Runs the same color and font tests as CheckQ416, but on form 商品入力 with different color
    ''' values. The form is reopened here instead of being required to be open in layout view.
    ''' </summary>
    Private Function CheckQ427() As Boolean
        On Error Resume Next
        Q1 = True

        Dim sFormName As String = "商品入力"
        Dim iRow As Integer

        If MyApp.CurrentProject.AllForms(sFormName).IsLoaded Then
            Dim iView As Integer = MyApp.CurrentProject.AllForms(sFormName).CurrentView
            MyApp.DoCmd.Close(Access.AcObjectType.acForm, sFormName, Access.AcCloseSave.acSaveNo)
            If iView = Access.AcCurrentView.acCurViewLayout Then
                MyApp.DoCmd.OpenForm(sFormName, Access.AcFormView.acLayout)
            Else
                MyApp.DoCmd.OpenForm(sFormName, Access.AcFormView.acDesign)
            End If
        Else
            MyApp.DoCmd.OpenForm(sFormName, Access.AcFormView.acLayout)
            MyApp.Forms(sFormName).Visible = False
        End If

        If MyApp.Forms(sFormName).Section(1).BackColor <> 8965045 Then
            Q1 = False
        End If

        If MyApp.Forms(sFormName).Controls.Item(1).ForeColor <> 8210719 Then
            Q1 = False
        End If

        For iRow = 1 To MyApp.Forms(sFormName).Controls.Count - 1
            If MyApp.Forms(sFormName).Controls.Item(iRow).FontName <> "ＭＳ Ｐゴシック" Then
                Q1 = False
            End If
        Next
    End Function

    Private Function CheckQ428() As Boolean
        On Error Resume Next
        Q1 = True

        Dim sQueryName As String = "売上リスト"

        ' A closed query, or one open in another view, fails without its columns or SQL being
        ' inspected.
        If Not MyApp.CurrentData.AllQueries.Item(sQueryName).IsLoaded Then
            Q1 = False
        Else
            If MyApp.CurrentData.AllQueries.Item(sQueryName).CurrentView <> Access.AcCurrentView.acCurViewDatasheet Then
                Q1 = False
            Else
                If MyApp.CurrentDb().QueryDefs(sQueryName).Fields.Count <> 5 Then
                    Q1 = False
                Else
                    ' Fields is zero-based, so item 4 is the fifth column. The other four columns
                    ' are checked by name below.
                    If MyApp.CurrentDb().QueryDefs(sQueryName).Fields.Item(4).Name <> "割引金額" Then
                        Q1 = False
                    End If

                    Dim sSQL As String = MyApp.CurrentDb().QueryDefs(sQueryName).SQL
                    sSQL = sSQL.ToUpper.Replace("[", "").Replace("]", "")

                    ' Both operand orders are accepted after brackets are removed; for example,
                    ' [価格]*0.8 AS 割引金額 becomes 価格*0.8 AS 割引金額. The check fails only when neither
                    ' form appears.
                    If sSQL.IndexOf("価格*0.8 AS 割引金額") < 0 And sSQL.IndexOf("0.8*価格 AS 割引金額") < 0 Then
                        Q1 = False
                    End If

                    If MyApp.CurrentDb().QueryDefs(sQueryName).Fields.Item(0).Name <> "売上コード" Then
                        Q1 = False
                    End If
                    If MyApp.CurrentDb().QueryDefs(sQueryName).Fields.Item(1).Name <> "会員名" Then
                        Q1 = False
                    End If
                    If MyApp.CurrentDb().QueryDefs(sQueryName).Fields.Item(2).Name <> "商品名" Then
                        Q1 = False
                    End If
                    If MyApp.CurrentDb().QueryDefs(sQueryName).Fields.Item(3).Name <> "価格" Then
                        Q1 = False
                    End If
                End If
            End If
        End If

        CloseCurrentDb()
    End Function

    ''' <summary>
    ''' Table ツアー must be open as the active datasheet, with a filter on 出発日 written in one of the
    ''' accepted forms.
    ''' </summary>
    Private Function CheckQ429() As Boolean
        On Error Resume Next
        Q1 = True

        Dim sTableName As String = "ツアー"

        If Not MyApp.CurrentData.AllTables.Item(sTableName).IsLoaded Then
            Q1 = False
        Else
            ' Screen.ActiveDatasheet refers to the datasheet that has the focus, so the table must
            ' be the active window, not merely open.
            If MyApp.Screen.ActiveDatasheet.Name <> sTableName Then
                Q1 = False
            End If

            If Not MyApp.Screen.ActiveDatasheet.FilterOn Then
                Q1 = False
            Else
                ' Q1 is reset to False here and set back to True only by a matching pattern below.
                Q1 = False
                Dim sFilter As String = MyApp.Screen.ActiveDatasheet.Filter

                ' Brackets and parentheses are removed, so a saved filter such as ([ツアー].[出発日])
                ' Between … reduces to the plain text searched for below.
                sFilter = sFilter.ToUpper.Replace("[", "").ToUpper.Replace("]", "")
                sFilter = sFilter.Replace("(", "").ToUpper.Replace(")", "")
                If sFilter.IndexOf("ツアー.出発日 BETWEEN #8/1/2011# AND #8/31/2011#") >= 0 Then
                    Q1 = True
                End If
                If sFilter.IndexOf("ツアー.出発日 IN #8/1/2011#,#8/3/2011#") >= 0 Then
                    Q1 = True
                End If
                If sFilter.IndexOf("ツアー.出発日 IN #8/3/2011#,#8/1/2011#") >= 0 Then
                    Q1 = True
                End If
                ' This test runs last, so an IN filter that also contains the text tested here
                ' fails even if an accepted pattern matched above.
                If sFilter.IndexOf("ツアー.出発日 IN") >= 0 And sFilter.IndexOf("#7/") >= 0 Then
                    Q1 = False
                End If
            End If
        End If

        CloseCurrentDb()
    End Function

    ''' <summary>
    ''' On form 商品入力, every text box must be a tab stop, and their TabIndex values must rise
    ''' strictly in Controls order. The form must have 14 controls.
    ''' </summary>
    Private Function CheckQ430() As Boolean
        On Error Resume Next
        Q1 = True

        Dim sFormName As String = "商品入力"
        Dim iControlType As Integer
        Dim iTabOrder As Integer
        Dim iRowControl As Integer

        If MyApp.CurrentProject.AllForms(sFormName).IsLoaded Then
            Dim iView As Integer = MyApp.CurrentProject.AllForms(sFormName).CurrentView
            MyApp.DoCmd.Close(Access.AcObjectType.acForm, sFormName, Access.AcCloseSave.acSaveNo)
            If iView = Access.AcCurrentView.acCurViewLayout Then
                MyApp.DoCmd.OpenForm(sFormName, Access.AcFormView.acLayout)
            Else
                MyApp.DoCmd.OpenForm(sFormName, Access.AcFormView.acDesign)
            End If
        Else
            ' A closed form is opened in design view here, unlike the layout view used by
            ' CheckQ413 and CheckQ427.
            MyApp.DoCmd.OpenForm(sFormName, Access.AcFormView.acDesign)
            MyApp.Forms(sFormName).Visible = False
        End If

        ' Starting at -1 lets a first TabIndex of 0 pass. Text boxes with TabIndex 0, 1, 2 pass,
        ' while 0, 2, 1 fails at the third because 2 >= 1. Non-text controls are skipped and do
        ' not update iTabOrder.
        iTabOrder = -1
        For iRowControl = 0 To MyApp.Forms(sFormName).Controls.Count - 1
            iControlType = MyApp.Forms(sFormName).Controls.Item(iRowControl).ControlType
            If iControlType = Access.AcControlType.acTextBox Then
                If MyApp.Forms(sFormName).Controls.Item(iRowControl).TabStop <> True Then
                    Q1 = False
                End If

                If iTabOrder >= MyApp.Forms(sFormName).Controls.Item(iRowControl).TabIndex Then
                    Q1 = False
                End If
                iTabOrder = MyApp.Forms(sFormName).Controls.Item(iRowControl).TabIndex
            End If
        Next

        If MyApp.Forms(sFormName).Controls.Count <> 14 Then
            Q1 = False
        End If
    End Function

    Private Function CheckQ431() As Boolean
        On Error Resume Next
        Q1 = True

        Dim sTableName As String = "ツアー"
        Dim sFieldName As String = "ツアー内容"
        Dim iRow As Integer

        ' In table ツアー, ツアー内容 must be a memo field, and no other field may be one.
        If MyApp.CurrentDb().TableDefs.Item(sTableName).Fields.Item(sFieldName).Type <> Dao.DataTypeEnum.dbMemo Then
            Q1 = False
        End If

        For iRow = 0 To MyApp.CurrentDb().TableDefs.Item(sTableName).Fields.Count - 1
            If MyApp.CurrentDb().TableDefs.Item(sTableName).Fields.Item(iRow).Name = sFieldName Then
                ' Continue For skips the target field, so it is not tested by the rule for the
                ' other fields.
                Continue For
            End If
            If MyApp.CurrentDb().TableDefs.Item(sTableName).Fields.Item(iRow).Type = Dao.DataTypeEnum.dbMemo Then
                Q1 = False
            End If
        Next

        CloseCurrentDb()
    End Function

    Private Function CheckQ432() As Boolean
        On Error Resume Next
        Q1 = True

        Dim sTableName As String = "売上"
        Dim sFieldName As String = "購入日"

        ' Table 売上 must have five fields. 購入日 must be a date field with Attributes 1, the Medium
        ' Date format and a current-date default.
        If MyApp.CurrentDb().TableDefs.Item(sTableName).Fields.Count <> 5 Then
            Q1 = False
        Else
            ' Positions are zero-based, so 3 and 4 place 数量 and 購入日 as the fourth and fifth of the
            ' five fields, with 購入日 last.
            If MyApp.CurrentDb().TableDefs.Item(sTableName).Fields.Item("数量").OrdinalPosition <> 3 Then
                Q1 = False
            End If

            If MyApp.CurrentDb().TableDefs.Item(sTableName).Fields.Item(sFieldName).OrdinalPosition <> 4 Then
                Q1 = False
            End If

            If MyApp.CurrentDb().TableDefs.Item(sTableName).Fields.Item(sFieldName).Type <> Dao.DataTypeEnum.dbDate Then
                Q1 = False
            End If

            If MyApp.CurrentDb().TableDefs.Item(sTableName).Fields.Item(sFieldName).Attributes <> 1 Then
                Q1 = False
            End If

            If MyApp.CurrentDb().TableDefs.Item(sTableName).Fields.Item(sFieldName).Properties.Item("Format").Value <> "Medium Date" Then
                Q1 = False
            End If

            ' DefaultValue is read as text. Now() and Date() are accepted with or without a
            ' leading equals sign, and any other expression fails.
            Dim sValue As String = MyApp.CurrentDb().TableDefs.Item(sTableName).Fields.Item(sFieldName).Properties.Item("DefaultValue").Value

            If sValue <> "=Now()" And sValue <> "=Date()" And sValue <> "Now()" And sValue <> "Date()" Then
                Q1 = False
            End If
        End If

        CloseCurrentDb()
    End Function

    Private Function CheckQ433() As Boolean
        On Error Resume Next
        Q1 = True

        Dim sFormName As String = "講座入力"

        ' Needs four forms. 講座入力, opened in normal view, must have 11 controls, ten of them named
        ' with the listed prefixes, and none starting with 申込受付中.
        If MyApp.CurrentProject.AllForms.Count <> 4 Then
            Q1 = False
        ElseIf MyApp.CurrentProject.AllForms(sFormName).Name <> sFormName Then
            Q1 = False
        Else
            If Not MyApp.CurrentProject.AllForms(sFormName).IsLoaded Then
                MyApp.DoCmd.OpenForm(sFormName, Access.AcFormView.acNormal)
                MyApp.Forms(sFormName).Visible = False
            End If

            Dim iRowControls As Integer = 0
            ' The second IsLoaded test catches a form that still could not be opened.
            If Not MyApp.CurrentProject.AllForms(sFormName).IsLoaded Then
                Q1 = False
            ElseIf MyApp.Forms(sFormName).Controls.Count <> 11 Then
                Q1 = False
            Else
                Dim iRowControl As Integer
                Dim sControlName As String
                ' IndexOf(...) = 0 means the name starts with the prefix, and the ElseIf chain
                ' counts each control only once. A name starting with 申込受付中 is still counted, but
                ' it fails the check outright.
                For iRowControl = 0 To MyApp.Forms(sFormName).Controls.Count - 1
                    sControlName = MyApp.Forms(sFormName).Controls.Item(iRowControl).Name
                    If sControlName.IndexOf("講座コード") = 0 Then
                        iRowControls += 1
                    ElseIf sControlName.IndexOf("講座名") = 0 Then
                        iRowControls += 1
                    ElseIf sControlName.IndexOf("単価") = 0 Then
                        iRowControls += 1
                    ElseIf sControlName.IndexOf("日数") = 0 Then
                        iRowControls += 1
                    ElseIf sControlName.IndexOf("区分名") = 0 Then
                        iRowControls += 1
                    ElseIf sControlName.IndexOf("申込受付中") = 0 Then
                        iRowControls += 1
                        Q1 = False
                    End If
                Next

                ' Ten of the 11 controls must carry a listed prefix, which leaves exactly one
                ' other control.
                If iRowControls <> 10 Then
                    Q1 = False
                End If

                ' The Top values of 講座コード and 講座名 are passed with 20 to ValueCheckWithError.
                If Not ValueCheckWithError(MyApp.Forms(sFormName).Controls.Item("講座コード").Top, MyApp.Forms(sFormName).Controls.Item("講座名").Top, 20) Then
                    Q1 = False
                End If
            End If
        End If
    End Function

    Private Function CheckQ434() As Boolean
        On Error Resume Next
        Q1 = True

        Dim sReportName As String = "ツアーリスト"
        ' Every control of report ツアーリスト must have this BackColor, and the report must have
        ' exactly 13 controls.
        Const BackColor As Integer = 967423
        Dim i As Integer

        If MyApp.CurrentProject.AllReports(sReportName).IsLoaded Then
            Dim iView As Integer = MyApp.CurrentProject.AllReports(sReportName).CurrentView
            MyApp.DoCmd.Close(Access.AcObjectType.acReport, sReportName, Access.AcCloseSave.acSaveNo)
            If iView = Access.AcCurrentView.acCurViewLayout Then
                MyApp.DoCmd.OpenReport(sReportName, Access.AcView.acViewLayout)
            Else
                MyApp.DoCmd.OpenReport(sReportName, Access.AcView.acViewDesign)
            End If
        Else
            MyApp.DoCmd.OpenReport(sReportName, Access.AcView.acViewLayout)
            MyApp.Reports(sReportName).Visible = False
        End If

        ' The loop runs over the report's whole Controls collection regardless of section, so
        ' every control takes part in the color test.
        For i = 0 To MyApp.Reports(sReportName).Controls.Count - 1
            If MyApp.Reports(sReportName).Controls.Item(i).BackColor <> BackColor Then
                Q1 = False
            End If
        Next

        If MyApp.Reports(sReportName).Controls.Count <> 13 Then
            Q1 = False
        End If
    End Function

End Module
