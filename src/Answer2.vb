''' <summary>
''' Grades a set of Microsoft Access exercises by inspecting the database, forms, reports and
''' settings open in the Access application MyApp. CheckQ2 turns a zero-based question index into
''' one of 34 checker functions and returns Q1 after that checker runs. Each checker sets Q1 to True
''' and sets it to False when a criterion fails. The criteria cover DAO table, query and relation
''' definitions, object counts, view states, control properties, application options and a backup
''' file. Many checkers close an open form or report and reopen it before reading it, and many end
''' with AccessControl.CloseCurrentDb.
''' </summary>
Module Answer2

#Region "講座詳細モジュール"
    ''' <summary>
    ''' QuestionIndex is passed ByVal, so adding 1 changes only the local copy. When an index
    ''' matches no Case, no checker runs and the function returns whatever Q1 already held.
    ''' </summary>
    Function CheckQ2(ByVal QuestionIndex As Short) As Boolean
        '-----------------------------
        ' Input: インデックス（0〜） 
        ' Output: True(正解) False(不正解)
        ' 説明: 回答をチェックするのはここ
        '-----------------------------
        On Error Resume Next

        ' The caller passes a zero-based index, so index 0 runs CheckQ201 and index 33 runs
        ' CheckQ234. Any other value matches no Case. The verdict the check leaves in Q1 is returned.
        QuestionIndex = QuestionIndex + 1

        Select Case QuestionIndex
            ' Cases 1 to 10 call the checkers in the first chapter region below, and cases 11 to
            ' 34 call those in the second.
            Case 1
                CheckQ2 = CheckQ201()
            Case 2
                CheckQ2 = CheckQ202()
            Case 3
                CheckQ2 = CheckQ203()
            Case 4
                CheckQ2 = CheckQ204()
            Case 5
                CheckQ2 = CheckQ205()
            Case 6
                CheckQ2 = CheckQ206()
            Case 7
                CheckQ2 = CheckQ207()
            Case 8
                CheckQ2 = CheckQ208()
            Case 9
                CheckQ2 = CheckQ209()
            Case 10
                CheckQ2 = CheckQ210()
            Case 11
                CheckQ2 = CheckQ211()
            Case 12
                CheckQ2 = CheckQ212()
            Case 13
                CheckQ2 = CheckQ213()
            Case 14
                CheckQ2 = CheckQ214()
            Case 15
                CheckQ2 = CheckQ215()
            Case 16
                CheckQ2 = CheckQ216()
            Case 17
                CheckQ2 = CheckQ217()
            Case 18
                CheckQ2 = CheckQ218()
            Case 19
                CheckQ2 = CheckQ219()
            Case 20
                CheckQ2 = CheckQ220()
            Case 21
                CheckQ2 = CheckQ221()
            Case 22
                CheckQ2 = CheckQ222()
            Case 23
                CheckQ2 = CheckQ223()
            Case 24
                CheckQ2 = CheckQ224()
            Case 25
                CheckQ2 = CheckQ225()
            Case 26
                CheckQ2 = CheckQ226()
            Case 27
                CheckQ2 = CheckQ227()
            Case 28
                CheckQ2 = CheckQ228()
            Case 29
                CheckQ2 = CheckQ229()
            Case 30
                CheckQ2 = CheckQ230()
            Case 31
                CheckQ2 = CheckQ231()
            Case 32
                CheckQ2 = CheckQ232()
            Case 33
                CheckQ2 = CheckQ233()
            Case 34
                CheckQ2 = CheckQ234()

        End Select
        ' Q1 is read only after the checker has returned. A step a checker runs after its last Q1
        ' assignment, such as closing the database, cannot change the result unless that step
        ' writes Q1 itself.
        CheckQ2 = Q1

    End Function

#Region "Question 1章"

    ''' <summary>
    ''' Requires 教員名簿 to be a table stored in this file rather than a linked one, with exactly 10
    ''' rows that include two specific teacher rows. The file must also hold exact counts of tables,
    ''' queries, reports, forms and import/export specifications.
    ''' </summary>
    Private Function CheckQ201() As Boolean
        ' With Resume Next, a statement that fails, such as looking up a missing table or field,
        ' is skipped and the next statement runs. A broken file therefore never stops the grading
        ' run.
        On Error Resume Next

        ' Q1 starts True, and every criterion below can only set it False. Nothing here sets it
        ' back to True, so one failed criterion decides the result.
        Q1 = True
        Dim sTableName As String = "教員名簿"
        Dim db As Microsoft.Office.Interop.Access.Dao.Database                 'Databaseオブジェクト（DAO）を作成
        Dim bTeacher1, bTeacher10 As Boolean

        'データベース（A01／Q01.accdb）に、[教員] テーブルがない
        If MyApp.CurrentData.AllTables.Count <> 19 Then      'すべてのテーブルの数
            ' The total table count is compared as a whole, so adding or removing any table in the
            ' file fails the check before the table itself is examined.
            Q1 = False
            'ファイル上は存在するが、アプリケーション上存在しない
        ElseIf MyApp.CurrentData.AllTables(sTableName).Name <> sTableName Then      'アプリケーションが認識しているテーブルの名前
            ' The table is looked up by name and its Name is compared back. This confirms that the
            ' application lists a table under exactly that name.
            Q1 = False
        ElseIf MyApp.CurrentDb.TableDefs(sTableName).Connect <> "" Then       'テーブルの接続情報
            ' A linked table's TableDef has a non-empty Connect string, so only a table stored
            ' inside this file reaches the row checks.
            Q1 = False
        Else
            ' db holds the CurrentDb reference. Both the recordset and the final connection close
            ' go through it.
            db = MyApp.CurrentDb

            Dim i As Integer
            ' The rows are only read, so a read-only snapshot is used. Its rows stay fixed while
            ' the loop walks them.
            Dim rs As Microsoft.Office.Interop.Access.Dao.Recordset = db.OpenRecordset("教員名簿", Microsoft.Office.Interop.Access.Dao.RecordsetTypeEnum.dbOpenSnapshot, Microsoft.Office.Interop.Access.Dao.RecordsetOptionEnum.dbReadOnly)                'Recordsetオブジェクト（DAO）を作成

            ' bTeacher10 is not assigned here and relies on the Boolean default of False from its
            ' Dim.
            bTeacher1 = False

            ' A recordset with no rows opens with EOF already True. The loop then exits on its
            ' first pass with i = 0, and that fails the row-count check below.
            rs.MoveFirst()
            ' Each pass stops at EOF, or reads the current row and then advances, so the loop leaves
            ' i equal to the row count. With 10 rows, MoveNext after row 10 reaches EOF, and the
            ' next pass exits with i = 10 before reading. Tables over 100 rows stop at i = 101.
            For i = 0 To 100
                If rs.EOF = True Then
                    Exit For
                End If

                ' The ID and the name must match on the same row. A row with ID 1 and any other
                ' name sets neither flag.
                If rs.Fields("教員ID").Value = "1" And rs.Fields("教員名").Value = "山田一郎" Then
                    bTeacher1 = True
                ElseIf rs.Fields("教員ID").Value = "10" And rs.Fields("教員名").Value = "鈴木二郎" Then
                    bTeacher10 = True
                End If
                rs.MoveNext()
            Next

            ' Missing either required row fails the check, even when the table has exactly 10
            ' rows.
            If bTeacher1 = False Or bTeacher10 = False Then
                Q1 = False
            End If

            ' i equals the number of rows read. For example, 9 rows leave i = 9 and 11 rows leave
            ' i = 11, and both fail here.
            If i <> 10 Then
                'レコード数が異なる
                Q1 = False
            End If

            'その他のオブジェクトが存在する
            If MyApp.CurrentProject.ImportExportSpecifications.Count <> 0 Then       '前のステップルールで作成されたすべてのオブジェクトを確認
                ' ImportExportSpecifications holds saved import and export steps. The expected
                ' file has none, so any saved step fails.
                Q1 = False
            End If

            ' This count and the next two require exactly 2 queries, 1 report and 2 forms, the
            ' totals of the expected file.
            If MyApp.CurrentData.AllQueries.Count <> 2 Then       '前のステップルールで作成されたすべてのオブジェクトを確認
                Q1 = False
            End If

            If MyApp.CurrentProject.AllReports.Count <> 1 Then       '前のステップルールで作成されたすべてのオブジェクトを確認
                Q1 = False
            End If

            If MyApp.CurrentProject.AllForms.Count <> 2 Then       '前のステップルールで作成されたすべてのオブジェクトを確認
                Q1 = False
            End If

            ' The recordset is closed before the connection of the database that owns it.
            rs.Close()
            db.Connection.Close()

            rs = Nothing
            db = Nothing
        End If

        ' This call sits outside the If, so it runs on every path, including the branches where
        ' the table checks failed early.
        AccessControl.CloseCurrentDb()
    End Function

    ''' <summary>
    ''' Requires the query 個人別成績 to be open in datasheet view with six columns in a fixed order, and
    ''' its 教員名 column to come from 教員名簿. The ElseIf chain stops at the first failure, so a query
    ''' that is not open is never examined further.
    ''' </summary>
    Private Function CheckQ202() As Boolean
        On Error Resume Next
        Q1 = True
        Dim vQueryName As String = "個人別成績"

        '指定された名前の、照会ヘ作成されてい
        If MyApp.CurrentData.AllQueries(vQueryName).IsLoaded = False Then
            ' A query that exists but is not open fails here, because IsLoaded only reports
            ' whether the object is open.
            Q1 = False
            '指定された照会が、データシートビューで表示されていること
        ElseIf MyApp.CurrentData.AllQueries(vQueryName).CurrentView <> Microsoft.Office.Interop.Access.AcCurrentView.acCurViewDatasheet Then
            ' A query open in design or SQL view fails here, even when its definition is correct.
            Q1 = False
            '[生徒ID]→[クラス]→[氏名］→［筆記］→［実技］→［教員名］の順に表示されている。
        ElseIf MyApp.CurrentDb.QueryDefs(vQueryName).Fields.Count <> 6 Then
            ' Six columns are required before any column position is read. A query with an extra
            ' or a missing column fails without the per-column checks.
            Q1 = False
        Else
            ' Columns must be in exactly the stated order, from ordinal 0 to 5.
            If MyApp.CurrentDb.QueryDefs(vQueryName).Fields("生徒ID").OrdinalPosition <> 0 Then
                ' Each column is found by its name, so a column that has been renamed cannot
                ' satisfy its position.
                Q1 = False
            End If
            If MyApp.CurrentDb.QueryDefs(vQueryName).Fields("クラス").OrdinalPosition <> 1 Then
                Q1 = False
            End If
            If MyApp.CurrentDb.QueryDefs(vQueryName).Fields("氏名").OrdinalPosition <> 2 Then
                Q1 = False
            End If
            If MyApp.CurrentDb.QueryDefs(vQueryName).Fields("筆記").OrdinalPosition <> 3 Then
                Q1 = False
            End If
            If MyApp.CurrentDb.QueryDefs(vQueryName).Fields("実技").OrdinalPosition <> 4 Then
                Q1 = False
            End If
            If MyApp.CurrentDb.QueryDefs(vQueryName).Fields("教員名").OrdinalPosition <> 5 Then
                Q1 = False
            End If
            ' The 教員名 column must come from 教員名簿, not from another table with the same field name.
            If MyApp.CurrentDb.QueryDefs(vQueryName).SQL.IndexOf("教員名簿.教員名") < 0 Then 'A01/q02-02
                Q1 = False
            End If
        End If

        ' This call is outside the If chain, so it runs whether or not the query passed.
        AccessControl.CloseCurrentDb()
    End Function

    ''' <summary>
    ''' Requires the report ツアー to be open in layout view, checks the colors and font of its header
    ''' section and the colors of the label captioned ツアー, and requires exactly 17 controls. This
    ''' checker does not close the database.
    ''' </summary>
    Private Function CheckQ203() As Boolean
        On Error Resume Next
        Q1 = True
        Dim vReportName As String = "ツアー"
        Dim i As Int16
        Dim iCount As Integer = 0

        '指定されたレポートが作成されている
        If MyApp.CurrentProject.AllReports(vReportName).IsLoaded = False Then
            ' A report that is not open fails here, and none of the other checks in this method
            ' run.
            Q1 = False
        Else

            '指定されたレポートがレイアウトビューで表示されている
            If MyApp.CurrentProject.AllReports(vReportName).CurrentView <> Microsoft.Office.Interop.Access.AcCurrentView.acCurViewLayout Then
                ' Unlike the open check, a wrong view does not stop the checks below. Every
                ' remaining criterion is still evaluated.
                Q1 = False
            End If

            'レポートヘッダーに「ツアー」の文字が書式設定に指定された通りに設定されている 
            'レポートヘッダーセクションの背景色がテーマ→色→白、白、背景 2に設定されている
            If MyApp.Reports(vReportName).Section(1).BackColor <> 13688029 Then
                ' BackColor is compared as one exact number with no allowance. A color that looks
                ' the same but is stored as another value fails.
                Q1 = False
            End If

            ' Only the first control in the header section is checked for the font. Its font name
            ' must equal this text exactly, including the full-width characters and the space.
            If MyApp.Reports(vReportName).Section(1).Controls(0).FontName <> "ＭＳ ゴシック" Then
                Q1 = False
            End If

            ' BackThemeColorIndex is compared separately from BackColor, so the section must match
            ' both the stored color and the theme index.
            If MyApp.Reports(vReportName).Section(1).BackThemeColorIndex <> 2 Then
                Q1 = False
            End If

            'ラベルの枠線の色がテーマの色→自動、背景の色がテーマの色→白、背景/テキスト1に設定されている
            For i = 0 To MyApp.Reports(vReportName).Controls.Count - 1
                ' Only labels are considered. A text box that shows the same caption text is
                ' skipped.
                If MyApp.Reports(vReportName).Controls(i).ControlType = Microsoft.Office.Interop.Access.AcControlType.acLabel Then
                    If MyApp.Reports(vReportName).Controls(i).Caption = "ツアー" Then
                        ' These three color checks use exact numbers with no allowance, as the
                        ' header checks above do.
                        If MyApp.Reports(vReportName).Controls(i).BorderColor <> 8355711 Then
                            Q1 = False
                        End If
                        If MyApp.Reports(vReportName).Controls(i).BackColor <> 16777215 Then
                            Q1 = False
                        End If
                        If MyApp.Reports(vReportName).Controls(i).BackThemeColorIndex <> 1 Then
                            Q1 = False
                        End If
                        ' Exit For stops at the first label captioned ツアー. If no such label
                        ' exists, the loop ends without checking any colors and without failing.
                        Exit For
                    End If
                End If
            Next

            'その他のコントロールが存在しない【ラベル：ツアー、四角形】
            If MyApp.Reports(vReportName).Controls.Count <> 17 Then
                ' Controls counts every control in all sections of the report. Adding or deleting
                ' any control fails, even if the header still looks right.
                Q1 = False
            End If
        End If

    End Function

    ''' <summary>
    ''' Checks the width of the 予約ID text box on the form 予約入力 and requires at least 16 controls.
    ''' The form is reopened in a known view before it is read.
    ''' </summary>
    Private Function CheckQ204() As Boolean
        On Error Resume Next

        Q1 = True
        Dim strFormName As String = "予約入力"
        Dim vCurrentView As Integer   'フォームの最初のビューの種類を示す「カレントビュー第一なあるかどうか確認するために
        Dim i As Integer

        '「予約入力」フォームが保存されている
        If MyApp.CurrentProject.AllForms(strFormName).IsLoaded = True Then
            ' The view is read before the form is closed, because after Close the form is no
            ' longer loaded and has no current view to read.
            vCurrentView = MyApp.CurrentProject.AllForms(strFormName).CurrentView
            ' Closing with acSaveNo drops unsaved edits, so the reopened form shows only what the
            ' learner saved. Reopening in the same view (layout or design) keeps the learner's
            ' view type.
            MyApp.DoCmd.Close(Microsoft.Office.Interop.Access.AcObjectType.acForm, strFormName, Microsoft.Office.Interop.Access.AcCloseSave.acSaveNo)
            'フォームのビューの種類「レイアウトビュー」の場合→レイアウトビューで表示
            If vCurrentView = Microsoft.Office.Interop.Access.AcCurrentView.acCurViewLayout Then
                MyApp.DoCmd.OpenForm(strFormName, Microsoft.Office.Interop.Access.AcFormView.acLayout, , , , Microsoft.Office.Interop.Access.AcWindowMode.acWindowNormal)
                'フォームのビューの種類「レイアウトビュー」以外の場合→デザインビューで表示　
            Else
                ' Every view other than layout view, including form view, reopens in design view.
                MyApp.DoCmd.OpenForm(strFormName, Microsoft.Office.Interop.Access.AcFormView.acDesign, , , , Microsoft.Office.Interop.Access.AcWindowMode.acWindowNormal)
            End If
        Else
            ' If the form was not open, it is opened in layout view and hidden, so the checks can
            ' read its controls without showing a window.
            MyApp.DoCmd.OpenForm(strFormName, Microsoft.Office.Interop.Access.AcFormView.acLayout, , , , Microsoft.Office.Interop.Access.AcWindowMode.acWindowNormal)
            MyApp.Forms(strFormName).Visible = False
        End If

        ' The loop looks for the text box named 予約ID. Only the first match is tested, and if none
        ' exists, the loop ends without changing Q1.
        For i = 0 To MyApp.Forms(strFormName).Controls.Count - 1        'すべてのコントロール
            If MyApp.Forms(strFormName).Controls(i).ControlType = Microsoft.Office.Interop.Access.AcControlType.acTextBox Then
                If MyApp.Forms(strFormName).Controls(i).Name = "予約ID" Then
                    ' Width is in twips, so 4440 is about 3.08 inches (4440 / 1440). The third
                    ' argument is the allowance passed to ValueCheckWithError.
                    If ValueCheckWithError(MyApp.Forms(strFormName).Controls(i).Width, 4440, 200) = False Then
                        Q1 = False
                    End If
                    Exit For
                End If
            End If
        Next

        'その他のオブジェクトが存在する
        If MyApp.Forms(strFormName).Controls.Count < 16 Then
            ' This is a lower bound. Extra controls pass, unlike the exact counts used in most
            ' other checkers.
            Q1 = False
        End If
    End Function

    ''' <summary>
    ''' Requires three forms in the project and checks the form 顧客入力: exactly 17 controls, each
    ''' listed field present, no フリガナ control, a default view of 2, and the 顧客ID and 氏名 controls
    ''' aligned on their left edges.
    ''' </summary>
    Private Function CheckQ205() As Boolean
        On Error Resume Next

        Q1 = True
        Dim vFormName As String = "顧客入力"
        Dim iCounter As Integer = 0

        If MyApp.CurrentProject.AllForms.Count <> 3 Then
            ' The form total is checked first. Any count other than 3 skips every check on the
            ' form itself.
            Q1 = False
        Else

            If MyApp.CurrentProject.AllForms(vFormName).IsLoaded = False Then
                ' Unlike most checkers, this one opens the form in normal form view before hiding
                ' it.
                MyApp.DoCmd.OpenForm(vFormName, Microsoft.Office.Interop.Access.AcFormView.acNormal, , , , Microsoft.Office.Interop.Access.AcWindowMode.acWindowNormal)
                MyApp.Forms(vFormName).Visible = False
            End If

            '「顧客ID」「氏名」「郵便番号」「都道府県」「住所」「電話番号」「性別」「生年月日」の入力項目がある　
            If MyApp.CurrentProject.AllForms(vFormName).IsLoaded = False Then
                ' IsLoaded is tested again after the open attempt, so a form that could not be
                ' opened fails here.
                Q1 = False
            Else
                If MyApp.Forms(vFormName).Controls.Count <> 17 Then
                    ' Exactly 17 controls are required before the names are counted. A form with
                    ' an added or deleted control fails without the name checks.
                    Q1 = False
                Else
                    Dim i As Integer = 0
                    Dim strTemp As String
                    For i = 0 To MyApp.Forms(vFormName).Controls.Count - 1
                        strTemp = MyApp.Forms(vFormName).Controls(i).Name

                        ' The ElseIf chain counts each control at most once, under the first field
                        ' name in the chain that its name starts with.
                        If strTemp.IndexOf("顧客ID") = 0 Then
                            iCounter = iCounter + 1
                        ElseIf strTemp.IndexOf("氏名") = 0 Then
                            iCounter = iCounter + 1
                        ElseIf strTemp.IndexOf("郵便番号") = 0 Then
                            iCounter = iCounter + 1
                        ElseIf strTemp.IndexOf("都道府県") = 0 Then
                            iCounter = iCounter + 1
                        ElseIf strTemp.IndexOf("住所") = 0 Then
                            iCounter = iCounter + 1
                        ElseIf strTemp.IndexOf("電話番号") = 0 Then
                            iCounter = iCounter + 1
                        ElseIf strTemp.IndexOf("性別") = 0 Then
                            iCounter = iCounter + 1
                        ElseIf strTemp.IndexOf("生年月日") = 0 Then
                            iCounter = iCounter + 1
                        ElseIf strTemp.IndexOf("フリガナ") = 0 Then
                            iCounter = iCounter + 1
                            Q1 = False
                        End If
                    Next
                    ' Each of the 8 field names is expected on two controls whose names start with
                    ' it, for example a text box and its label: 8 × 2 = 16. IndexOf = 0 means the
                    ' name starts with the field name. A フリガナ control adds to the count but fails
                    ' the answer on its own.
                    If iCounter <> 16 Then
                        Q1 = False
                    End If

                    If MyApp.Forms(vFormName).DefaultView <> 2 Then
                        ' DefaultView must equal the raw value 2. Any other setting of the form's
                        ' default view fails.
                        Q1 = False
                    End If

                    ' The 顧客ID and 氏名 controls must share their left edge within 20 twips.
                    If ValueCheckWithError(MyApp.Forms(vFormName).Controls("顧客ID").left, MyApp.Forms(vFormName).Controls("氏名").left, 20) = False Then
                        Q1 = False
                    End If

                End If

            End If
        End If

    End Function

    ''' <summary>
    ''' Checks that the file holds exactly 20 TableDefs, that the table 教員名簿 exists in the file,
    ''' that position 16 is not a table named 教員, and that the query, report and form counts are 2,
    ''' 1 and 2.
    ''' </summary>
    Private Function CheckQ206() As Boolean
        On Error Resume Next
        Q1 = True

        'A07／Q06.accdb のデータベース上にテーブルが　ひとつ存在している
        If MyApp.CurrentDb.TableDefs.Count <> 20 Then
            ' This check counts TableDefs, while CheckQ201 counts AllTables. The two totals come
            ' from different collections and are not interchangeable.
            Q1 = False
        End If

        'A07／Q06.accdb のデータベース上に [教員名簿] テーブルが存在している【ファイル上にテーブルが存在している】
        If MyApp.CurrentDb.TableDefs("教員名簿").Name <> "教員名簿" Then
            ' The table is looked up in this file's own TableDefs, so 教員名簿 must exist in the
            ' database file itself.
            Q1 = False
        End If

        'リンクは解除されており、[教員] テーブルは存在しない【ファイル上にテーブルが存在していない】
        If MyApp.CurrentDb.TableDefs(16).Name = "教員" Then             'リンクだったら名前が"教員"、不明だと Is Nothing
            ' Only the TableDef at index 16 is compared with the name 教員. A table of that name at
            ' any other position does not affect this test.
            Q1 = False
        End If

        'その他のオブジェクトが存在する
        If MyApp.CurrentData.AllQueries.Count <> 2 Then       '前のステップルールで作成されたすべてのオブジェクトを確認
            ' These three counts are the same totals as in CheckQ201: 2 queries, 1 report and 2
            ' forms.
            Q1 = False
        End If

        If MyApp.CurrentProject.AllReports.Count <> 1 Then       '前のステップルールで作成されたすべてのオブジェクトを確認
            Q1 = False
        End If

        If MyApp.CurrentProject.AllForms.Count <> 2 Then       '前のステップルールで作成されたすべてのオブジェクトを確認
            Q1 = False
        End If

        AccessControl.CloseCurrentDb()
    End Function

    ''' <summary>
    ''' Requires the query コース別予約人数 to be open in datasheet view with two columns. Its SQL must
    ''' count 予約.顧客ID under an alias and group by ツアー.コース名.
    ''' </summary>
    Private Function CheckQ207() As Boolean
        On Error Resume Next

        Q1 = True
        Dim vQueryName As String = "コース別予約人数"
        Dim sql As String

        'A07／Q07.accdb のデータベース上に指定された名前の、照会が作成されている
        If MyApp.CurrentData.AllQueries(vQueryName).IsLoaded = False Then
            Q1 = False
            'A07/Q07 指定された照会が、データシートビューで表示されている
        ElseIf MyApp.CurrentData.AllQueries(vQueryName).CurrentView <> Microsoft.Office.Interop.Access.AcCurrentView.acCurViewDatasheet Then
            Q1 = False
        Else

            ' The SQL is read once into a local string, which is then normalized and searched. The
            ' QueryDef is not changed.
            sql = MyApp.CurrentDb.QueryDefs(vQueryName).SQL
            ' Brackets are removed so the text matches whether or not Access wrote the names with
            ' brackets.
            sql = sql.Replace("[", "")
            sql = sql.Replace("]", "")

            '作成されている照会に「コース名」「人数」が表示されている
            If MyApp.CurrentDb.QueryDefs(vQueryName).Fields.Count <> 2 Then      'フィールドの数（2コース名、人数）人数の部分"Count(顧客ID) As"
                ' Exactly two output columns are required: the course name and the count.
                Q1 = False
            End If

            '照会のデザイングリッドで、照会に「レコードのカウント」と「集計方法のグループ化」を設定している 
            If sql.IndexOf("Count(予約.顧客ID) AS") < 0 Then
                ' String.IndexOf is case-sensitive, and the match needs the table-qualified field
                ' and the AS keyword. A count without an alias or over another table fails.
                Q1 = False
            End If

            If sql.IndexOf("GROUP BY ツアー.コース名") < 0 Then 'A01/q02-04
                ' With the brackets removed, the grouping must name ツアー.コース名 qualified by its
                ' table. Grouping by the field name alone does not match.
                Q1 = False
            End If

            ' This call is inside the Else, so it runs only when the query was open in datasheet
            ' view.
            AccessControl.CloseCurrentDb()
        End If
    End Function

    ''' <summary>
    ''' Requires the フリガナ field of the table 顧客 to be hidden while every other field is shown. It
    ''' also requires exactly nine fields, no queries or forms and one report.
    ''' </summary>
    Private Function CheckQ208() As Boolean
        On Error Resume Next
        Q1 = True
        Dim vTableName As String = "顧客"
        Dim vFldName As String = "フリガナ"

        '教員名簿同様、フィールドは追加されたままDesignerを閉じないとカウントされない
        If MyApp.CurrentData.AllTables(vTableName).IsLoaded Then
            ' Saving the open table design first makes the TableDefs fields reflect the learner's
            ' changes.
            MyApp.DoCmd.Save(Microsoft.Office.Interop.Access.AcObjectType.acTable, vTableName)
        End If

        ' Only フリガナ may be hidden. Every other field must have ColumnHidden set to False.
        If MyApp.CurrentDb.TableDefs(vTableName).Fields(vFldName).Properties("ColumnHidden").Value <> True Then
            ' A フリガナ field that is not hidden fails at once, and the remaining checks in this
            ' method are skipped.
            Q1 = False
        Else

            '[フリガナ] フィールド以外のフィールドのプロパティが表示されている【表示する】
            Dim i As Integer
            ' The loop tests every field except フリガナ, and each one must read ColumnHidden as
            ' False.
            For i = 0 To MyApp.CurrentDb.TableDefs(vTableName).Fields.Count - 1
                If MyApp.CurrentDb.TableDefs(vTableName).Fields(i).Name <> vFldName Then
                    If MyApp.CurrentDb.TableDefs(vTableName).Fields(i).Properties("ColumnHidden").Value <> False Then
                        Q1 = False
                    End If
                End If
            Next

            'もとからあるフィールドが9つある
            If MyApp.CurrentDb.TableDefs(vTableName).Fields.Count <> 9 Then
                ' The count includes フリガナ, so the table must have exactly nine fields in total.
                Q1 = False
            End If

            ' The field is looked up by name and its Name is compared back, which confirms that a
            ' field named フリガナ exists.
            If MyApp.CurrentDb.TableDefs(vTableName).Fields(vFldName).Name <> vFldName Then
                Q1 = False
            End If

            'その他のオブジェクトが存在する
            If MyApp.CurrentData.AllQueries.Count <> 0 Then       '前のステップルールで作成されたすべてのオブジェクトを確認
                ' This file expects no queries, no forms and one report. These totals differ from
                ' the 2, 1 and 2 checked in CheckQ201 and CheckQ206.
                Q1 = False
            End If

            If MyApp.CurrentProject.AllReports.Count <> 1 Then       '前のステップルールで作成されたすべてのオブジェクトを確認
                Q1 = False
            End If

            If MyApp.CurrentProject.AllForms.Count <> 0 Then       '前のステップルールで作成されたすべてのオブジェクトを確認
                Q1 = False
            End If

        End If

        ' This call is outside the If, so it runs whether or not the ColumnHidden checks passed.
        AccessControl.CloseCurrentDb()
    End Function

    ''' <summary>
    ''' Requires the report ツアーリスト to be set to portrait orientation with A4 paper, with page
    ''' margins not shown, and with exactly 13 controls. The report is reopened as in CheckQ204
    ''' before it is read.
    ''' </summary>
    Private Function CheckQ209() As Boolean
        On Error Resume Next

        Q1 = True
        Dim vReportName As String = "ツアーリスト"
        Dim vCurrentView As Integer
        ' vCurrentView is reset to 0 explicitly. When the report is not loaded, this value is
        ' never compared.
        vCurrentView = 0

        '作成されたレポートは印刷の向きが緯第二縦【ページ設定→印刷オプション→縦】      'YES(PageOrientation)
        If MyApp.CurrentProject.AllReports(vReportName).IsLoaded = True Then
            vCurrentView = MyApp.CurrentProject.AllReports(vReportName).CurrentView
            ' The report is closed without saving, so only the page settings the learner saved are
            ' read after it reopens.
            MyApp.DoCmd.Close(Microsoft.Office.Interop.Access.AcObjectType.acReport, vReportName, Microsoft.Office.Interop.Access.AcCloseSave.acSaveNo)
            If vCurrentView = Microsoft.Office.Interop.Access.AcCurrentView.acCurViewLayout Then
                MyApp.DoCmd.OpenReport(vReportName, Microsoft.Office.Interop.Access.AcView.acViewLayout, , , Microsoft.Office.Interop.Access.AcWindowMode.acWindowNormal)
            Else
                ' Every view other than layout view reopens in design view, as in CheckQ204.
                MyApp.DoCmd.OpenReport(vReportName, Microsoft.Office.Interop.Access.AcView.acViewDesign, , , Microsoft.Office.Interop.Access.AcWindowMode.acWindowNormal)
            End If
        Else
            MyApp.DoCmd.OpenReport(vReportName, Microsoft.Office.Interop.Access.AcView.acViewLayout, , , Microsoft.Office.Interop.Access.AcWindowMode.acWindowNormal)
            ' A report that was not open is opened in layout view and hidden, so its settings can
            ' be read without showing a window.
            MyApp.Reports(vReportName).Visible = False
        End If

        ' The orientation, margin display and paper size all come from the reopened report.
        If MyApp.Reports(vReportName).Printer.Orientation <> Microsoft.Office.Interop.Access.AcPrintOrientation.acPRORPortrait Then
            Q1 = False
        End If
        'ページ設定→印刷オプション→余白部分-表示する
        If MyApp.Reports(vReportName).Properties("ShowPageMargins").Value <> False Then
            ' ShowPageMargins is read through the Properties collection and must be False.
            Q1 = False
        End If
        'ページ設定→用紙サイズ　A４【ページ設定→印刷オプション→用紙サイズ】
        If MyApp.Reports(vReportName).Printer.PaperSize <> Microsoft.Office.Interop.Access.AcPrintPaperSize.acPRPSA4 Then
            ' PaperSize is compared with the library's A4 constant. Any other paper size, even one
            ' close to A4, fails.
            Q1 = False
        End If


        '別のコントロールが存在しない (ラベル 再度追加し直し4、四角形 13、ラベル cnt 5)
        If MyApp.Reports(vReportName).Controls.Count <> 13 Then
            ' The control count is exact. Adding or removing any control anywhere in the report
            ' fails.
            Q1 = False
        End If

    End Function

    ''' <summary>
    ''' Checks the navigation form 切替フォーム: three forms in the project, at least seven controls, a
    ''' title caption, the captions of the navigation control's first two children, the name
    ''' prefixes of the navigation control and button group, and the alignment of the navigation
    ''' buttons.
    ''' </summary>
    Private Function CheckQ210() As Boolean
        On Error Resume Next
        Q1 = True

        Dim vFormName As String = "切替フォーム"
        Dim vFormName2 As String = "個人別成績登録"
        Dim vFormName3 As String = "個人成績一覧"

        'A07／Q10.accdb は、前のステップルールで作成されたすべてのオブジェクトを確認する
        If MyApp.CurrentProject.AllForms.Count <> 3 Then
            ' Any form total other than 3 skips every check on 切替フォーム.
            Q1 = False
        Else

            '指定された名前のフォームが存在する
            If MyApp.CurrentProject.AllForms(vFormName).IsLoaded = False Then
                MyApp.DoCmd.OpenForm(vFormName, Microsoft.Office.Interop.Access.AcFormView.acLayout, , , , Microsoft.Office.Interop.Access.AcWindowMode.acWindowNormal)
                ' A form that was not open is opened in layout view and hidden, so its controls
                ' can be read without showing a window.
                MyApp.Forms(vFormName).Visible = False
            End If

            If MyApp.CurrentProject.AllForms(vFormName).IsLoaded = False Then
                ' IsLoaded is tested again after the open attempt, so a form that could not be
                ' opened fails here.
                Q1 = False
            Else
                'フォームの既定ビューは[フォームビュー]に設定【曖昧】
                '既定ビュー以外のプロパティが指示通り設定されている
                '移動ボタングループ、移動コントロールグループで設定すべきコントロールのプロパティが
                'すべて設定されている

                '移動コントロール＝グループに、入力するコースを選択するオプショングループを含める
                '移動コントロール＝オプショングループは、[ナビゲーション ボタンを作成する] オプションが選択されている
                '移動コントロールオプショングループにラベル「個人別成績、個人成績一覧」のオプションボタンが作成されている

                '移動ボタン＝グループに「印刷」ボタン作成されている

                'フォームのフォームヘッダーセクションとフォームフッタセクションが非表示に設定されている

                'フォームのレイアウトが指示通り設定されている


                If MyApp.Forms(vFormName).Controls.Count < 7 Then
                    ' At least seven controls are required. The positional lookups below reach
                    ' index 3 on the form.
                    Q1 = False
                End If


                ' Controls are checked by position: 1 must be the title label, 2 the navigation
                ' control and 3 the navigation button group.
                If MyApp.Forms(vFormName).Controls(1).Caption <> "ナビゲーション フォーム" Then   'checked
                    Q1 = False
                End If

                ' IndexOf must return 0, so the control name must begin with 移動コントロール. Any text
                ' may follow that prefix.
                If MyApp.Forms(vFormName).Controls(2).Name.IndexOf("移動コントロール") <> 0 Then
                    Q1 = False
                End If
                ' The first two child controls of the navigation control must carry the names of
                ' the two target forms as captions, in this order.
                If MyApp.Forms(vFormName).Controls(2).Controls(0).Caption <> vFormName2 Then
                    Q1 = False
                End If
                If MyApp.Forms(vFormName).Controls(2).Controls(1).Caption <> vFormName3 Then
                    Q1 = False
                End If

                ' Like the navigation control, the control at index 3 passes when its name begins
                ' with 移動ボタン.
                If MyApp.Forms(vFormName).Controls(3).Name.IndexOf("移動ボタン") <> 0 Then
                    Q1 = False
                End If

                ' The two navigation buttons must share their left edge within 50 twips and sit
                ' within 1000 twips of the left side.
                If ValueCheckWithError(MyApp.Forms(vFormName).Controls(2).Controls(1).Left, MyApp.Forms(vFormName).Controls(2).Controls(2).Left, 50) = False Then
                    Q1 = False
                End If

                If MyApp.Forms(vFormName).Controls(2).Controls(1).Left > 1000 Then
                    Q1 = False
                End If

            End If
        End If

    End Function

#End Region

#Region "Question 2章"

    ''' <summary>
    ''' Requires four queries in the file, and the query 顧客区分Ａ must have three columns in order. Its
    ''' SQL must filter on 顧客.顧客区分 equal to A.
    ''' </summary>
    Private Function CheckQ211() As Boolean
        On Error Resume Next
        Q1 = True

        Dim vQueryName As String = "顧客区分Ａ"
        Dim sql As String

        'A07／Q11.accdb は、前のステップルールで作成されたすべてのオブジェクトを以下含む
        If MyApp.CurrentData.AllQueries.Count <> 4 Then
            ' Any query total other than 4 skips every check on 顧客区分Ａ, including the database
            ' close at the end of the Else.
            Q1 = False
        Else
            '顧客テーブルの[顧客名]、[郵便番号]、[住所]の３項目が表示されている
            If MyApp.CurrentDb.QueryDefs(vQueryName).Fields.Count <> 3 Then
                ' Exactly three columns are required before their positions are read.
                Q1 = False
            Else
                If MyApp.CurrentDb.QueryDefs(vQueryName).Fields("顧客名").OrdinalPosition <> 0 Then
                    Q1 = False
                End If
                If MyApp.CurrentDb.QueryDefs(vQueryName).Fields("郵便番号").OrdinalPosition <> 1 Then
                    Q1 = False
                End If
                If MyApp.CurrentDb.QueryDefs(vQueryName).Fields("住所").OrdinalPosition <> 2 Then
                    Q1 = False
                End If

                ' Unlike in CheckQ207, brackets are kept here. A criterion written as [顧客].[顧客区分]
                ' would not match the text searched for below.
                sql = MyApp.CurrentDb.QueryDefs(vQueryName).SQL
                sql = sql.Replace("(", "")
                sql = sql.Replace(")", "")

                ' Either the full-width Ａ or the ASCII A is accepted as the criterion value.
                ' Parentheses were removed so that grouped WHERE clauses match too.
                If sql.IndexOf("WHERE 顧客.顧客区分=""Ａ""") < 0 And sql.IndexOf("WHERE 顧客.顧客区分=""A""") < 0 Then
                    Q1 = False
                End If

            End If

            ' This call is inside the Else, so it runs only when the file has exactly four
            ' queries.
            AccessControl.CloseCurrentDb()
        End If
    End Function

    ''' <summary>
    ''' Requires every text box on the form 顧客入力 to be a tab stop, with TabIndex rising in the order
    ''' the controls appear. The form must also have exactly 14 controls.
    ''' </summary>
    Private Function CheckQ212() As Boolean
        On Error Resume Next

        Q1 = True

        Dim vFormName As String = "顧客入力"
        Dim intType As Integer
        Dim i As Integer = -1
        Dim j As Integer
        Dim vCurrentView As Integer

        '指定されたフォームが、レイアウトビューで表示されちえたい場合【最初のウィンドウ】
        If MyApp.CurrentProject.AllForms(vFormName).IsLoaded Then
            'フォームの最初のビューの種類が取得できる
            vCurrentView = MyApp.CurrentProject.AllForms(vFormName).CurrentView

            'フォームを閉じる
            MyApp.DoCmd.Close(Microsoft.Office.Interop.Access.AcObjectType.acForm, vFormName, Microsoft.Office.Interop.Access.AcCloseSave.acSaveNo)

            ' フォームのビューの種類が「レイアウト ビュー」の時に
            If vCurrentView = Microsoft.Office.Interop.Access.AcCurrentView.acCurViewLayout Then
                '「レイアウト ビュー」（acLayout）でフォームを開く
                MyApp.DoCmd.OpenForm(vFormName, Microsoft.Office.Interop.Access.AcFormView.acLayout, , , , Microsoft.Office.Interop.Access.AcWindowMode.acWindowNormal)
            Else
                '「デザイン ビュー」（acDesign）でフォームを開く
                MyApp.DoCmd.OpenForm(vFormName, Microsoft.Office.Interop.Access.AcFormView.acDesign, , , , Microsoft.Office.Interop.Access.AcWindowMode.acWindowNormal)
            End If
        Else
            '【２番目指示：隠されたフォーム】非表示状態で開く
            MyApp.DoCmd.OpenForm(vFormName, Microsoft.Office.Interop.Access.AcFormView.acDesign, , , , Microsoft.Office.Interop.Access.AcWindowMode.acWindowNormal)
            ' A form that was not open is opened in design view here, not in layout view as in
            ' CheckQ204.
            MyApp.Forms(vFormName).Visible = False

        End If

        ' Controls are visited in collection order, not tab order. The test therefore checks that
        ' the two orders agree for text boxes.
        For j = 0 To (MyApp.Forms(vFormName).Controls.Count - 1)

            intType = MyApp.Forms(vFormName).Controls(j).ControlType
            If intType = Microsoft.Office.Interop.Access.AcControlType.acTextBox Then

                If MyApp.Forms(vFormName).Controls(j).TabStop <> True Then
                    ' A text box that is skipped by the Tab key fails on its own, whatever its
                    ' TabIndex.
                    Q1 = False
                End If

                ' i starts at -1, so the first text box may have TabIndex 0. Text boxes, in
                ' collection order, must then have strictly rising TabIndex values. For example,
                ' 0,1,2 passes and 0,2,1 fails.
                If i >= MyApp.Forms(vFormName).Controls(j).TabIndex Then
                    Q1 = False
                End If
                ' i keeps the previous text box's TabIndex. Other controls never update it, so a
                ' label between two text boxes does not affect the order check.
                i = MyApp.Forms(vFormName).Controls(j).TabIndex

            End If
        Next

        'その他のコントロールが存在する
        If MyApp.Forms(vFormName).Controls.Count <> 14 Then
            ' The count is exact, and it includes labels and every other control on the form.
            Q1 = False
        End If

    End Function

    ''' <summary>
    ''' Requires the report 予約状況 to have a group header control named グループ: コース名, followed directly
    ''' by the controls 氏名, 郵便番号 and 都道府県.
    ''' </summary>
    Private Function CheckQ213() As Boolean
        On Error Resume Next

        Q1 = True
        Dim vReportName As String = "予約状況"
        Dim j As Integer

        '指定されたレポートが作成されている
        If MyApp.CurrentProject.AllReports(vReportName).IsLoaded = False Then
            ' A report that is not open fails here, and the report is neither closed nor reopened.
            Q1 = False
        Else
            ' The answer starts as wrong and only turns right once the group header control is
            ' found. If no control has that name, j ends past the last control, the lookups below
            ' fail, and the answer stays wrong.
            Q1 = False
            ' Unlike the other report checks, this one saves the report on close, so the reopened
            ' report keeps the learner's current, possibly unsaved, layout.
            MyApp.DoCmd.Close(Microsoft.Office.Interop.Access.AcObjectType.acReport, vReportName, Microsoft.Office.Interop.Access.AcCloseSave.acSaveYes)
            ' After saving, the report is always reopened in layout view, whatever view it was in
            ' before.
            MyApp.DoCmd.OpenReport(vReportName, Microsoft.Office.Interop.Access.AcView.acViewLayout, , , Microsoft.Office.Interop.Access.AcWindowMode.acWindowNormal)
            For j = 0 To (MyApp.Reports(vReportName).Controls.Count - 1)
                ' The name must match exactly, including the colon and the space after it.
                If MyApp.Reports(vReportName).Controls(j).Name = "グループ: コース名" Then
                    Q1 = True
                    Exit For
                End If
            Next

            '指定されたレポートが適切なグループでグループ化されている
            If MyApp.Reports(vReportName).Controls(j + 1).Name <> "氏名" Then
                ' j is the index of the group control. The next three indexes must hold these
                ' names in this order. For example, with the group control at 4, controls 5, 6 and
                ' 7 are checked.
                Q1 = False
            End If
            If MyApp.Reports(vReportName).Controls(j + 2).Name <> "郵便番号" Then
                Q1 = False
            End If
            If MyApp.Reports(vReportName).Controls(j + 3).Name <> "都道府県" Then
                Q1 = False
            End If

        End If

    End Function

    ''' <summary>
    ''' Requires every text box on the report 顧客連絡先 to have the given margins and padding, and the
    ''' report to have exactly seven controls. The report is reopened as in CheckQ204 before it is
    ''' read.
    ''' </summary>
    Private Function CheckQ214() As Boolean
        On Error Resume Next

        Q1 = True
        Dim vReportName As String = "顧客連絡先"
        Dim vCurrentView As Integer
        Dim i As Integer

        'A02_Q14
        If MyApp.CurrentProject.AllReports(vReportName).IsLoaded = True Then
            vCurrentView = MyApp.CurrentProject.AllReports(vReportName).CurrentView
            MyApp.DoCmd.Close(Microsoft.Office.Interop.Access.AcObjectType.acReport, vReportName, Microsoft.Office.Interop.Access.AcCloseSave.acSaveNo)
            If vCurrentView = Microsoft.Office.Interop.Access.AcCurrentView.acCurViewLayout Then
                MyApp.DoCmd.OpenReport(vReportName, Microsoft.Office.Interop.Access.AcView.acViewLayout, , , Microsoft.Office.Interop.Access.AcWindowMode.acWindowNormal)
            Else
                MyApp.DoCmd.OpenReport(vReportName, Microsoft.Office.Interop.Access.AcView.acViewDesign, , , Microsoft.Office.Interop.Access.AcWindowMode.acWindowNormal)
            End If
        Else
            MyApp.DoCmd.OpenReport(vReportName, Microsoft.Office.Interop.Access.AcView.acViewLayout, , , Microsoft.Office.Interop.Access.AcWindowMode.acWindowNormal)
            MyApp.Reports(vReportName).Visible = False
        End If

        ' Only text boxes are tested. Labels and other controls may have any margins and padding.
        For i = 0 To MyApp.Reports(vReportName).Controls.Count - 1
            If MyApp.Reports(vReportName).Controls(i).ControlType = Microsoft.Office.Interop.Access.AcControlType.acTextBox Then

                ' Every text box must have margins of 90 twips and padding of 30 twips, each
                ' within 2 twips.
                If Not ValueCheckWithError(MyApp.Reports(vReportName).Controls(i).TopMargin, 90, 2) Then
                    Q1 = False
                End If
                If Not ValueCheckWithError(MyApp.Reports(vReportName).Controls(i).RightMargin, 90, 2) Then
                    Q1 = False
                End If
                If Not ValueCheckWithError(MyApp.Reports(vReportName).Controls(i).BottomMargin, 90, 2) Then
                    Q1 = False
                End If
                If Not ValueCheckWithError(MyApp.Reports(vReportName).Controls(i).LeftMargin, 90, 2) Then
                    Q1 = False
                End If
                If Not ValueCheckWithError(MyApp.Reports(vReportName).Controls(i).TopPadding, 30, 2) Then
                    Q1 = False
                End If
                If Not ValueCheckWithError(MyApp.Reports(vReportName).Controls(i).RightPadding, 30, 2) Then
                    Q1 = False
                End If
                If Not ValueCheckWithError(MyApp.Reports(vReportName).Controls(i).BottomPadding, 30, 2) Then
                    Q1 = False
                End If
                If Not ValueCheckWithError(MyApp.Reports(vReportName).Controls(i).LeftPadding, 30, 2) Then
                    Q1 = False
                End If
            End If
        Next

        'その他のコントロールが存在する
        If MyApp.Reports(vReportName).Controls.Count <> 7 Then
            ' The control count is exact and covers every section of the report.
            Q1 = False
        End If

    End Function

    ''' <summary>
    ''' Checks the back colors of the detail, header and footer sections of the form 顧客入力. The form
    ''' is reopened as in CheckQ204 before it is read.
    ''' </summary>
    Private Function CheckQ215() As Boolean
        On Error Resume Next

        Q1 = True
        Dim vFormName As String = "顧客入力"
        Dim vCurrentView As Integer

        'A02_Q15
        If MyApp.CurrentProject.AllForms(vFormName).IsLoaded = True Then
            vCurrentView = MyApp.CurrentProject.AllForms(vFormName).CurrentView
            MyApp.DoCmd.Close(Microsoft.Office.Interop.Access.AcObjectType.acForm, vFormName, Microsoft.Office.Interop.Access.AcCloseSave.acSaveNo)
            If vCurrentView = Microsoft.Office.Interop.Access.AcCurrentView.acCurViewLayout Then
                MyApp.DoCmd.OpenForm(vFormName, Microsoft.Office.Interop.Access.AcFormView.acLayout, , , , Microsoft.Office.Interop.Access.AcWindowMode.acWindowNormal)
            Else
                MyApp.DoCmd.OpenForm(vFormName, Microsoft.Office.Interop.Access.AcFormView.acDesign, , , , Microsoft.Office.Interop.Access.AcWindowMode.acWindowNormal)
            End If
        Else
            ' A form that was not open is opened in design view and hidden, so its sections can be
            ' read without showing a window.
            MyApp.DoCmd.OpenForm(vFormName, Microsoft.Office.Interop.Access.AcFormView.acDesign, , , , Microsoft.Office.Interop.Access.AcWindowMode.acWindowNormal)
            MyApp.Forms(vFormName).Visible = False
        End If


        ' All three section colors must match exactly. The footer must stay at 16777215.
        If MyApp.Forms(vFormName).Section(Microsoft.Office.Interop.Access.AcSection.acDetail).BackColor <> 13017476 Then
            Q1 = False
        End If
        If MyApp.Forms(vFormName).Section(Microsoft.Office.Interop.Access.AcSection.acHeader).BackColor <> 15849926 Then
            Q1 = False
        End If
        If MyApp.Forms(vFormName).Section(Microsoft.Office.Interop.Access.AcSection.acFooter).BackColor <> 16777215 Then
            Q1 = False
        End If

    End Function

    ''' <summary>
    ''' Requires the query 申込確認 to be open in datasheet view with six columns. The fourth to sixth
    ''' columns must have the given names, and the last must be calculated from 出発日.
    ''' </summary>
    Private Function CheckQ216() As Boolean
        On Error Resume Next

        Q1 = True
        Dim vqryName As String = "申込確認"
        Dim sql As String


        If MyApp.CurrentData.AllQueries(vqryName).IsLoaded = False Then
            ' A query that is not open fails here, and nothing else about it is examined.
            Q1 = False
        ElseIf MyApp.CurrentData.AllQueries(vqryName).CurrentView <> Microsoft.Office.Interop.Access.AcCurrentView.acCurViewDatasheet Then
            Q1 = False
        ElseIf MyApp.CurrentDb.QueryDefs(vqryName).Fields.Count <> 6 Then
            ' Exactly six columns are required before any column is read by position.
            Q1 = False
        Else

            '「入金締切日」フィールドは、計算式「[出発日]-20」で求められている
            If MyApp.CurrentDb.QueryDefs(vqryName).Fields(5).Name <> "入金締切日" Then  'advice
                ' Fields(5) is the sixth and last column, so the calculated field must come last.
                Q1 = False
            End If

            sql = MyApp.CurrentDb.QueryDefs(vqryName).SQL

            ' Brackets are not removed here, so the calculated column must appear exactly as
            ' "[出発日]-20 AS 入金締切日" in the SQL.
            If sql.IndexOf("[出発日]-20 AS 入金締切日") < 0 Then
                Q1 = False
            End If

            '人数
            If MyApp.CurrentDb.QueryDefs(vqryName).Fields(3).Name <> "人数" Then
                ' The fourth column must be 人数 and the fifth 出発日. The first three columns are not
                ' checked by name.
                Q1 = False
            End If

            '出発
            If MyApp.CurrentDb.QueryDefs(vqryName).Fields(4).Name <> "出発日" Then
                Q1 = False
            End If

        End If
        ' This call is outside the If chain, so it runs whether or not the query passed.
        AccessControl.CloseCurrentDb()
    End Function

    ''' <summary>
    ''' Requires the 単価 control on the form 講座入力 to have exactly one conditional format, a
    ''' field-value rule of at most 30000 with a set back color. The control's own back color must
    ''' stay unchanged.
    ''' </summary>
    Private Function CheckQ217() As Boolean
        On Error Resume Next

        Q1 = True
        Dim vFormName As String = "講座入力"
        Dim vCtrlName As String = "単価"

        If MyApp.CurrentProject.AllForms(vFormName).IsLoaded = False Then
            ' A form that was not open is opened in layout view and hidden, so its conditional
            ' formats can be read without showing a window.
            MyApp.DoCmd.OpenForm(vFormName, Microsoft.Office.Interop.Access.AcFormView.acLayout, , , , Microsoft.Office.Interop.Access.AcWindowMode.acWindowNormal)
            MyApp.Forms(vFormName).Visible = False
        End If

        ' Exactly one conditional format is allowed on 単価. Its threshold is compared as the stored
        ' text "30000".
        If MyApp.Forms(vFormName).Controls(vCtrlName).FormatConditions.Count <> 1 Then
            Q1 = False
        Else
            If MyApp.Forms(vFormName).Controls(vCtrlName).BackColor <> 16777215 Then
                ' The control's own BackColor must keep this exact value, so the color may only
                ' change through the conditional format.
                Q1 = False
            End If
            If MyApp.Forms(vFormName).Controls(vCtrlName).FormatConditions(0).BackColor <> 13952764 Then
                ' The rule's back color is compared as one exact number, with no allowance.
                Q1 = False
            End If
            If MyApp.Forms(vFormName).Controls(vCtrlName).FormatConditions(0).Type <> Microsoft.Office.Interop.Access.AcFormatConditionType.acFieldValue Then
                Q1 = False
            End If
            If MyApp.Forms(vFormName).Controls(vCtrlName).FormatConditions(0).Operator <> Microsoft.Office.Interop.Access.AcFormatConditionOperator.acLessThanOrEqual Then
                ' With less-than-or-equal, a value of 30000 gets the format and a value of 30001
                ' does not.
                Q1 = False
            End If

            If MyApp.Forms(vFormName).Controls(vCtrlName).FormatConditions(0).Expression1 <> "30000" Then
                Q1 = False
            End If
        End If

    End Function

    ''' <summary>
    ''' Requires the active object in Access to be the report 顧客住所録, shown in print preview. Nothing
    ''' is opened, closed or saved, so it reads the state the learner left.
    ''' </summary>
    Private Function CheckQ218() As Boolean
        On Error Resume Next

        Q1 = True
        Dim vReportName As String = "顧客住所録"

        'A02_Q18
        If MyApp.CurrentObjectName <> vReportName Then          'Obj Name
            ' CurrentObjectName and CurrentObjectType describe the object that is active in
            ' Access. Another window in front fails both tests.
            Q1 = False
        End If
        If MyApp.CurrentObjectType <> Microsoft.Office.Interop.Access.AcObjectType.acReport Then
            Q1 = False
        End If
        If MyApp.CurrentProject.AllReports(vReportName).CurrentView <> Microsoft.Office.Interop.Access.AcCurrentView.acCurViewPreview Then
            ' Only print preview passes. Report view and layout view fail.
            Q1 = False
        End If

    End Function

    ''' <summary>
    ''' Requires exactly 17 tables and a closed table 商品 with three fields in a fixed order, with
    ''' set types and attributes. The first index must be the primary key.
    ''' </summary>
    Private Function CheckQ219() As Boolean
        On Error Resume Next
        Q1 = True
        Dim vTnm As String = "商品"


        If MyApp.CurrentData.AllTables.Count <> 17 Then
            ' Any table total other than 17 skips every check on 商品, including the database close.
            Q1 = False
        Else
            ' A table still open in design view fails, because its changes may not yet be saved.
            If MyApp.CurrentData.AllTables(vTnm).IsLoaded = True Then
                Q1 = False
            Else


                '商品テーブルを開き、「商品ID」「商品名」「単価」の３つのフィールドを作成する
                If MyApp.CurrentDb.TableDefs(vTnm).Fields.Count <> 3 Then
                    ' Exactly three fields are required before their positions and types are read.
                    Q1 = False
                Else

                    If MyApp.CurrentDb.TableDefs(vTnm).Fields("商品ID").OrdinalPosition <> 0 Then
                        Q1 = False
                    End If

                    ' Field types and attributes are compared as raw DAO numbers. Field 0 is 商品ID,
                    ' field 1 is 商品名 and field 2 is 単価, which the ordinal checks above require.
                    If MyApp.CurrentDb.TableDefs(vTnm).Fields(0).Type <> Microsoft.Office.Interop.Access.Dao.DataTypeEnum.dbLong Then
                        Q1 = False
                    End If
                    ' Attributes is compared with the raw value 17, so the field must carry
                    ' exactly that combination of DAO attribute flags.
                    If MyApp.CurrentDb.TableDefs(vTnm).Fields(0).Attributes <> 17 Then
                        Q1 = False
                    End If

                    If MyApp.CurrentDb.TableDefs(vTnm).Fields("商品名").OrdinalPosition <> 1 Then
                        Q1 = False
                    End If
                    If MyApp.CurrentDb.TableDefs(vTnm).Fields(1).Type <> Microsoft.Office.Interop.Access.Dao.DataTypeEnum.dbText Then
                        Q1 = False
                    End If

                    If MyApp.CurrentDb.TableDefs(vTnm).Fields("単価").OrdinalPosition <> 2 Then
                        Q1 = False
                    End If

                    If MyApp.CurrentDb.TableDefs(vTnm).Fields(2).Type <> Microsoft.Office.Interop.Access.Dao.DataTypeEnum.dbLong Then
                        Q1 = False
                    End If

                    '参照先テーブルは同じテーブル内にあり、この項目（商品ID)目は主キー
                    If MyApp.CurrentDb.TableDefs(vTnm).Indexes(0).Primary <> True Then
                        ' Only the first index is tested, and it must be the primary key.
                        Q1 = False
                    End If

                End If

                ' This call is inside both Else branches, so it runs only when the table total is
                ' right and 商品 is not open.
                AccessControl.CloseCurrentDb()
            End If
        End If

    End Function

    ''' <summary>
    ''' Requires the 出発日 control on the report ツアー一覧 to have exactly one conditional format, with a
    ''' set text color and two date bounds. The control's own text color must stay unchanged.
    ''' </summary>
    Private Function CheckQ220() As Boolean
        On Error Resume Next
        Q1 = True

        Dim vRptName As String = "ツアー一覧"
        Dim vSectionBandName As String = "出発日"

        If MyApp.CurrentProject.AllReports(vRptName).IsLoaded = False Then
            ' A report that was not open is opened in layout view and hidden, so its conditional
            ' formats can be read without showing a window.
            MyApp.DoCmd.OpenReport(vRptName, Microsoft.Office.Interop.Access.AcView.acViewLayout, , , Microsoft.Office.Interop.Access.AcWindowMode.acWindowNormal)
            MyApp.Reports(vRptName).Visible = False
        End If

        ' Exactly one conditional format is allowed on the 出発日 control.
        If MyApp.Reports(vRptName).Controls(vSectionBandName).FormatConditions.Count <> 1 Then
            Q1 = False
        Else
            ' The control's own ForeColor must keep this exact value, so the color may only change
            ' through the conditional format.
            If MyApp.Reports(vRptName).Controls(vSectionBandName).ForeColor <> 4210752 Then
                Q1 = False
            End If
            If MyApp.Reports(vRptName).Controls(vSectionBandName).FormatConditions(0).ForeColor <> 12349952 Then
                Q1 = False
            End If

            ' The rule's Type and Operator are compared with the raw value 0, not with named
            ' constants.
            If MyApp.Reports(vRptName).Controls(vSectionBandName).FormatConditions(0).Type <> 0 Then
                Q1 = False
            End If

            If MyApp.Reports(vRptName).Controls(vSectionBandName).FormatConditions(0).Operator <> 0 Then
                Q1 = False
            End If

            ' The condition's bounds are compared as the stored date literals, including the #
            ' delimiters and month/day order.
            If MyApp.Reports(vRptName).Controls(vSectionBandName).FormatConditions(0).Expression1 <> "#7/10/2011#" Then
                Q1 = False

            End If

            ' Both bounds are tested, so the rule must use a first and a second expression, and
            ' each must equal its literal exactly.
            If MyApp.Reports(vRptName).Controls(vSectionBandName).FormatConditions(0).Expression2 <> "#7/15/2011#" Then
                Q1 = False
            End If

        End If

    End Function

    ''' <summary>
    ''' Requires a backup file named 顧客バックアップ.accdb in the Documents folder, a size close to a
    ''' reference size, and a current project named a02-21.accdb.
    ''' </summary>
    Private Function CheckQ221() As Boolean
        On Error Resume Next

        Q1 = True
        ' The backup is looked for under one fixed name directly in the Documents folder, not in
        ' any subfolder.
        Dim vBakFileName As String = GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & "顧客バックアップ.accdb"
        Dim vFileSize0 As Integer
        Dim intFileSize As Integer

        '“顧客バックアップ.accdb”というデータベースファイルが指定されたフォルダに存在し、  MyDocuments
        'バックアップを作成したときのファイルサイズ（約678KB)と大きく異なっていない.exact size 692224
        If FileExist(vBakFileName) = False Then
            ' A missing file fails here, but the name and size checks below still run.
            Q1 = False
        End If

        'データベース(タスク管理.accdb) もともと開いているデータベースをバックアップして,データベースは開かれた状態である
        If MyApp.CurrentProject.Name.ToLower <> "a02-21.accdb" Then
            ' The name is lowered before the comparison, so A02-21.ACCDB also passes.
            Q1 = False
        End If

        vFileSize0 = Get_File_Size(vBakFileName)
        ' 692224 bytes is the reference size. 20 percent of it is 138444.8 bytes, which sets the
        ' two bounds below.
        intFileSize = 692224
        ' The backup must fall within ±20% of 692224 bytes, so it must be strictly between
        ' 553779.2 and 830668.8 bytes.
        If vFileSize0 >= 1.2 * intFileSize Then
            Q1 = False
        End If
        If vFileSize0 <= 0.8 * intFileSize Then
            Q1 = False
        End If
    End Function

    ''' <summary>
    ''' Requires the datasheet that has focus to have its filter on, with a filter that keeps 顧客区分
    ''' values A and B.
    ''' </summary>
    Private Function CheckQ222() As Boolean
        On Error Resume Next

        Q1 = True
        Dim vFilter As String

        If MyApp.Screen.ActiveDatasheet.FilterOn = False Then
            ' A datasheet whose filter is off fails at once, whatever text its Filter property
            ' holds.
            Q1 = False
        Else

            ' The filter text is read even when no string check is done. Q1 is then set False, so
            ' only a matching string passes.
            vFilter = MyApp.Screen.ActiveDatasheet.Filter

            '[顧客]テーブル上で、さらに絞り込まれてフィルタが適用されている 
            Q1 = False


            ' The exact string Access writes for the filter is accepted as is. Any other form is
            ' normalized before being compared.
            If vFilter = "([顧客].[顧客区分] In (""A"",""B""))" Then
                Q1 = True
            Else

                ' Lowercasing and removing brackets, parentheses and double quotes turn
                ' "([顧客].[顧客区分] In (""A"",""B""))" into "顧客.顧客区分 in a,b". Spacing is kept, so "In
                ' ("A", "B")" becomes "in a, b" and does not match.
                vFilter = vFilter.ToLower
                vFilter = vFilter.Replace("]", "")
                vFilter = vFilter.Replace("[", "")
                vFilter = vFilter.Replace("(", "")
                vFilter = vFilter.Replace(")", "")
                vFilter = vFilter.Replace(ChrW(34), "")
                If vFilter = "顧客.顧客区分 in a,b" Then
                    Q1 = True
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Requires the 備考 field of the table 取扱商品 to be a memo field, and no other field of that table
    ''' to be one.
    ''' </summary>
    Private Function CheckQ223() As Boolean
        On Error Resume Next

        Q1 = True
        Dim vTableName As String = "取扱商品"
        Dim i As Integer


        '[備考]フィールドのデータ型はメモ型である
        If MyApp.CurrentDb.TableDefs(vTableName).Fields("備考").Type <> Microsoft.Office.Interop.Access.Dao.DataTypeEnum.dbMemo Then
            ' dbMemo is the DAO type for long text. A short text 備考 field fails here.
            Q1 = False
        End If

        '[備考]フィールド以外のフィールドの[データ型]が、メモ型ではなくなっている
        For i = 0 To MyApp.CurrentDb.TableDefs(vTableName).Fields.Count - 1
            If MyApp.CurrentDb.TableDefs(vTableName).Fields(i).Name <> "備考" Then
                ' Any other memo field fails, and the loop keeps going, so every field is tested.
                If MyApp.CurrentDb.TableDefs(vTableName).Fields(i).Type = Microsoft.Office.Interop.Access.Dao.DataTypeEnum.dbMemo Then
                    Q1 = False
                End If
            End If
        Next

        ' This call runs after the checks, whether or not they passed.
        AccessControl.CloseCurrentDb()

    End Function

    ''' <summary>
    ''' Requires the query 商品情報 to have five columns, with 商品コード as a text field in first place and
    ''' 商品名 and 分類名 next. Its SQL must still name 取扱商品.商品コード.
    ''' </summary>
    Private Function CheckQ224() As Boolean
        On Error Resume Next
        Q1 = True

        Dim vqryName As String = "商品情報"
        Dim sql As String

        If MyApp.CurrentDb.QueryDefs(vqryName).Fields.Count <> 5 Then
            ' Any column total other than 5 skips every column and SQL check.
            Q1 = False
        Else
            '照会が実行された場合の[商品コード]フィールドのデータシート上の列幅が標準幅(1inch)より広く表示されない
            If MyApp.CurrentDb.QueryDefs(vqryName).Fields("商品コード").Type <> Microsoft.Office.Interop.Access.Dao.DataTypeEnum.dbText Then
                ' 商品コード must be a text field in the query's output.
                Q1 = False
            End If
            '[商品コード]フィールドは左から一番目の列に表示されている。
            If MyApp.CurrentDb.QueryDefs(vqryName).Fields("商品コード").OrdinalPosition <> 0 Then
                Q1 = False
            End If

            sql = MyApp.CurrentDb.QueryDefs(vqryName).SQL

            ' Removing the brackets lets the match below succeed whether or not Access wrote the
            ' names in brackets.
            sql = sql.Replace("]", "")
            sql = sql.Replace("[", "")

            ' The SQL must still name 取扱商品.商品コード after brackets are removed.
            If sql.IndexOf("取扱商品.商品コード") < 0 Then   '取扱商品.商品コードを消せば正
                Q1 = False
            End If

            '[商品名]フィールドは左から二番目の列に表示されている
            '[分類名]フィールドは左から３番目の列に表示されている
            If MyApp.CurrentDb.QueryDefs(vqryName).Fields("商品名").OrdinalPosition <> 1 Then
                Q1 = False
            End If
            If MyApp.CurrentDb.QueryDefs(vqryName).Fields("分類名").OrdinalPosition <> 2 Then
                Q1 = False
            End If
        End If
        ' This call is outside the If, so it runs whether or not the column checks passed.
        AccessControl.CloseCurrentDb()
    End Function

    ''' <summary>
    ''' Reads one Access application option and compares it. No object is opened or closed, and the
    ''' database is left open.
    ''' </summary>
    Private Function CheckQ225() As Boolean
        On Error Resume Next
        Q1 = True

        ' The database option must read exactly 1 after conversion to an integer.
        If CInt(MyApp.GetOption("Picture Property Storage Format")) <> 1 Then
            Q1 = False
        End If
    End Function

    ''' <summary>
    ''' Requires the report 売上一覧表 to have one page-number text box in its page footer, near a set
    ''' left position, and a fixed number of controls in each section. The report is reopened as in
    ''' CheckQ204 before it is read.
    ''' </summary>
    Private Function CheckQ226() As Boolean
        On Error Resume Next
        Q1 = True
        Dim vRptName As String = "売上一覧表"
        Dim vCurrentView As Integer

        'A02_Q26
        If MyApp.CurrentProject.AllReports(vRptName).IsLoaded = True Then
            vCurrentView = MyApp.CurrentProject.AllReports(vRptName).CurrentView
            MyApp.DoCmd.Close(Microsoft.Office.Interop.Access.AcObjectType.acReport, vRptName, Microsoft.Office.Interop.Access.AcCloseSave.acSaveNo)
            If vCurrentView = Microsoft.Office.Interop.Access.AcCurrentView.acCurViewLayout Then
                MyApp.DoCmd.OpenReport(vRptName, Microsoft.Office.Interop.Access.AcView.acViewLayout, , , Microsoft.Office.Interop.Access.AcWindowMode.acWindowNormal)
            Else
                MyApp.DoCmd.OpenReport(vRptName, Microsoft.Office.Interop.Access.AcView.acViewDesign, , , Microsoft.Office.Interop.Access.AcWindowMode.acWindowNormal)
            End If
        Else
            MyApp.DoCmd.OpenReport(vRptName, Microsoft.Office.Interop.Access.AcView.acViewLayout, , , Microsoft.Office.Interop.Access.AcWindowMode.acWindowNormal)
            MyApp.Reports(vRptName).Visible = False
        End If


        '書式設定をする
        If MyApp.Reports(vRptName).Section(Microsoft.Office.Interop.Access.AcSection.acPageFooter).Controls.Count <> 1 Then
            ' The page footer must hold exactly one control, and the position, type and expression
            ' checks read that control.
            Q1 = False
        Else

            ' Left is in twips, so 3792 is about 2.63 inches (3792 / 1440). The allowance of 500
            ' is passed to ValueCheckWithError.
            If ValueCheckWithError(MyApp.Reports(vRptName).Section(Microsoft.Office.Interop.Access.AcSection.acPageFooter).Controls(0).Left, 3792, 500) = False Then
                Q1 = False
            End If
            If MyApp.Reports(vRptName).Section(Microsoft.Office.Interop.Access.AcSection.acPageFooter).Controls(0).ControlType <> Microsoft.Office.Interop.Access.AcControlType.acTextBox Then
                ' A label with the same text fails, because only a text box can hold the
                ' expression.
                Q1 = False
            End If
            ' The expression only needs to contain these fragments, so any page/pages expression
            ' that includes them and ページ passes.
            If MyApp.Reports(vRptName).Section(Microsoft.Office.Interop.Access.AcSection.acPageFooter).Controls(0).ControlSource.IndexOf("=[Page] & ""/""") < 0 Then
                Q1 = False
            End If

            If MyApp.Reports(vRptName).Section(Microsoft.Office.Interop.Access.AcSection.acPageFooter).Controls(0).ControlSource.IndexOf("[Pages]") < 0 Then
                Q1 = False
            End If

            If MyApp.Reports(vRptName).Section(Microsoft.Office.Interop.Access.AcSection.acPageFooter).Controls(0).ControlSource.IndexOf("ページ") < 0 Then
                Q1 = False
            End If

        End If

        'その他のコントロールが存在する
        If MyApp.Reports(vRptName).Controls.Count <> 14 Then
            ' The total is exact. The section counts below must add up to it.
            Q1 = False
        End If

        '各セクションのコントロールの数を確認する
        If MyApp.Reports(vRptName).Section(Microsoft.Office.Interop.Access.AcSection.acDetail).Controls.Count <> 6 Then
            ' The section totals add up to the overall count: detail 6, report header 1, report
            ' footer 0, page header 6 and page footer 1 make 14.
            Q1 = False
        End If

        If MyApp.Reports(vRptName).Section(Microsoft.Office.Interop.Access.AcSection.acHeader).Controls.Count <> 1 Then
            Q1 = False
        End If

        If MyApp.Reports(vRptName).Section(Microsoft.Office.Interop.Access.AcSection.acFooter).Controls.Count <> 0 Then
            Q1 = False
        End If

        If MyApp.Reports(vRptName).Section(Microsoft.Office.Interop.Access.AcSection.acPageHeader).Controls.Count <> 6 Then
            Q1 = False
        End If

    End Function

    ''' <summary>
    ''' Requires the report 顧客住所録 to have, in fixed positions, four labels and then four matching
    ''' controls for 氏名, 都道府県, 住所 and 電話番号.
    ''' </summary>
    Private Function CheckQ227() As Boolean
        On Error Resume Next
        Q1 = True

        Dim vReportName As String = "顧客住所録"

        'A02_Q27
        If MyApp.CurrentProject.AllReports(vReportName).Name <> vReportName Then
            ' The report is looked up by name and its Name is compared back, which confirms that
            ' the report exists.
            Q1 = False
        Else

            If MyApp.CurrentProject.AllReports(vReportName).IsLoaded = False Then
                ' The report is opened in report view and hidden so its controls can be read.
                MyApp.DoCmd.OpenReport(vReportName, Microsoft.Office.Interop.Access.AcView.acViewReport, , , Microsoft.Office.Interop.Access.AcWindowMode.acWindowNormal)
                MyApp.Reports(vReportName).Visible = False
            End If

            '指定されたコントロール（顧客住所録.rpt）が存在する
            If MyApp.Reports(vReportName).Controls.Count < 9 Then
                ' The loop reads indexes up to 1 + 4 + 3 = 8, so at least nine controls are
                ' required.
                Q1 = False
            Else

                ' The order of this array sets the order the controls must have, and its length
                ' sets the offset from each label to its matching control.
                Dim vName() As String = {"氏名", "都道府県", "住所", "電話番号"}
                Dim i As Short
                For i = 0 To vName.Length - 1
                    ' Controls 1 to 4 must be the labels and controls 5 to 8 the bound controls
                    ' for the same fields. For example, i = 0 checks the caption of Controls(1)
                    ' and the name of Controls(5), both 氏名.
                    If MyApp.Reports(vReportName).Controls(1 + i).Caption <> vName(i) Then
                        Q1 = False
                    End If
                    If MyApp.Reports(vReportName).Controls(1 + vName.Length + i).Name <> vName(i) Then
                        Q1 = False
                    End If
                Next

            End If
        End If

    End Function

    ''' <summary>
    ''' Requires the table 申込 to have four fields, with 会員コード third and 申込日 fourth. 申込日 must be a
    ''' date field with raw attributes 1 and the short date format.
    ''' </summary>
    Private Function CheckQ228() As Boolean
        On Error Resume Next

        Q1 = True
        Dim vTableName As String = "申込"
        Dim vFieldName As String = "申込日"

        If MyApp.CurrentDb.TableDefs(vTableName).Fields.Count <> 4 Then
            ' Any field total other than 4 skips every field check.
            Q1 = False
        Else

            ' 会員コード must be third and 申込日 fourth among exactly four fields.
            If MyApp.CurrentDb.TableDefs(vTableName).Fields("会員コード").OrdinalPosition <> 2 Then
                Q1 = False
            End If

            '４番目のフィールドは[申込日]である
            If MyApp.CurrentDb.TableDefs(vTableName).Fields(vFieldName).OrdinalPosition <> 3 Then
                Q1 = False
            End If

            If MyApp.CurrentDb.TableDefs(vTableName).Fields(vFieldName).Type <> Microsoft.Office.Interop.Access.Dao.DataTypeEnum.dbDate Then
                ' dbDate is the DAO type for date and time fields. A text field holding dates
                ' fails.
                Q1 = False
            End If

            '[申込日]フィールドは短い日付形式である
            If MyApp.CurrentDb.TableDefs(vTableName).Fields(vFieldName).Attributes <> 1 Then
                ' Attributes is compared with the raw value 1, so the field must carry exactly
                ' that flag combination.
                Q1 = False
            End If

            ' The Format property is compared as the stored text "Short Date".
            If MyApp.CurrentDb.TableDefs(vTableName).Fields(vFieldName).Properties("Format").Value <> "Short Date" Then
                Q1 = False
            End If

        End If

        ' This call is outside the If, so it runs whether or not the field checks passed.
        AccessControl.CloseCurrentDb()
    End Function

    ''' <summary>
    ''' Compares only the totals of reports, forms, tables and queries in the file. Every comparison
    ''' runs, and nothing is opened or closed.
    ''' </summary>
    Private Function CheckQ229() As Boolean
        On Error Resume Next

        Q1 = True

        ' The counts describe the expected file: no reports, 3 forms, 17 tables and 2 queries.
        If MyApp.CurrentProject.AllReports.Count <> 0 Then
            Q1 = False
        End If

        '３つのフォーム（ボタン./1/2）が存在する(navigation form)
        If MyApp.CurrentProject.AllForms.Count <> 3 Then
            Q1 = False
        End If

        If MyApp.CurrentData.AllTables.Count <> 17 Then
            ' The table total here is taken from AllTables, the same collection CheckQ201 counts.
            Q1 = False
        End If

        '２つのクエリ
        If MyApp.CurrentData.AllQueries.Count <> 2 Then
            Q1 = False
        End If

    End Function

    ''' <summary>
    ''' Requires 18 tables and a table タスク whose fields match a fixed list in order, plus two named
    ''' forms and three relations. The third relation must link 講座 to タスク, and the 講座 lookup must
    ''' have its row source set. One report and two queries are also required.
    ''' </summary>
    Private Function CheckQ230() As Boolean
        On Error Resume Next
        Q1 = True

        Dim vTableName As String = "タスク"
        ' The array order is the required field order. Its length, 11, is the required field
        ' count.
        Dim FieldArray() As String = New String() {"ID", "講座", "タスクのタイトル", "優先度", "状況", "説明", "開始日", "期限", "添付ファイル", "達成率", "未完了"}
        Dim i As Integer


        '「タスク」テーブル上に以下に指定されたフィールドがある
        'タスク	タスクタイトル	優先度	状況	説明	開始日	期限	添付にフォイル	達成率 	未完了

        If MyApp.CurrentData.AllTables.Count <> 18 Then
            ' Any table total other than 18 skips every other check, but the close and the wait at
            ' the end still run.
            Q1 = False
        ElseIf MyApp.CurrentData.AllTables(vTableName) Is Nothing Then
            Q1 = False
        Else

            If MyApp.CurrentDb.TableDefs(vTableName).Fields.Count <> FieldArray.Length Then
                ' The field total must equal the array length before the names are compared by
                ' position.
                Q1 = False
            Else
                For i = 0 To FieldArray.Length - 1
                    ' Field names must appear in exactly this order. The count is checked first,
                    ' so a missing or extra field fails before the loop runs.
                    If MyApp.CurrentDb.TableDefs(vTableName).Fields(i).Name <> FieldArray(i) Then
                        Q1 = False
                    End If
                Next
            End If

            '指定されたフォームが作成されている
            'タスク／タスク詳細フォーム
            If MyApp.CurrentProject.AllForms.Count <> 2 Then
                Q1 = False
            Else
                ' Each form is looked up by name and its Name is compared back, which confirms
                ' that both forms exist.
                If MyApp.CurrentProject.AllForms("タスクデータシート").Name <> "タスクデータシート" Then
                    Q1 = False
                End If
                If MyApp.CurrentProject.AllForms("タスク詳細").Name <> "タスク詳細" Then
                    Q1 = False
                End If
            End If

            '指定されたリレーションシップが設定されている
            '顧客テーブル１対多　申込テーブル…会員コード

            If MyApp.CurrentDb.Relations.Count <> 3 Then
                ' Exactly three relations are required before the third one, at index 2, is read.
                Q1 = False
            Else
                ' The relationship is picked by position. The third relationship must run from 講座
                ' to タスク.
                If MyApp.CurrentDb.Relations(2).Table = "講座" And MyApp.CurrentDb.Relations(2).ForeignTable = "タスク" Then

                Else
                    Q1 = False
                End If

                ' Fields(0) is the first field pair of the relation. Name is the field on the 講座
                ' side and ForeignName the field on the タスク side.
                If MyApp.CurrentDb.Relations(2).Fields(0).Name <> "講座コード" Then
                    Q1 = False
                End If
                If MyApp.CurrentDb.Relations(2).Fields(0).ForeignName <> "講座" Then    'Source Table Name
                    Q1 = False
                End If

                ' The 講座 lookup field must take its values from a row source that selects [講座コード].
                If MyApp.CurrentDb.TableDefs("タスク").Fields("講座").Properties("RowSource").Value.indexOf("[講座コード] FROM") < 0 Then
                    Q1 = False
                End If
            End If

            'その他のオブジェクトが存在する【ラベル： 講座詳細】
            If MyApp.CurrentProject.AllReports.Count <> 1 Then
                ' Exactly one report and two queries are required, in addition to the forms and
                ' the table.
                Q1 = False
            End If

            'Q1を２つ【クエリ：コース経由、講座経由】
            If MyApp.CurrentData.AllQueries.Count <> 2 Then
                Q1 = False
            End If

        End If

        ' This call is outside the If chain, so it runs on every path before the pause.
        AccessControl.CloseCurrentDb()

        ' The check pauses two seconds after closing the database.
        WaitSecond(2)
    End Function

    ''' <summary>
    ''' Requires four relations in the file and checks three of them by name, comparing the
    ''' Attributes of each with a required value.
    ''' </summary>
    Private Function CheckQ231() As Boolean
        On Error Resume Next
        Q1 = True

        If MyApp.CurrentDb.Relations.Count <> 4 Then
            ' Any relation total other than 4 skips the checks of the three named relations.
            Q1 = False
        Else
            '[教員名簿]テーブルのフィールドと[担当クラス]テーブルのフィールドの間に、一対多（多対一）のリレーションシップが設定されている
            '「参照整合性」が設定されていない

            If MyApp.CurrentDb.Relations("教員名簿担当クラス").Attributes <> Microsoft.Office.Interop.Access.Dao.RelationAttributeEnum.dbRelationDontEnforce Then
                ' Attributes must equal this flag alone. Adding any other relation flag makes the
                ' value differ, and the check fails.
                Q1 = False
            End If

            '[生徒名簿]テーブルのフィールドと[試験結果]テーブルのフィールドの間に、一対多（多対一）のリレーションシップが設定されている

            If MyApp.CurrentDb.Relations("生徒名簿試験結果").Attributes <> 3 Then
                ' Unlike the other two relations, this one is compared with the raw value 3, not
                ' with a named constant.
                Q1 = False
            End If

            '[担当クラス]テーブルのフィールドと[生徒名簿]テーブルのフィールドの間に、一対多（多対一）のリレーションシップが設定されている
            '「参照整合性」が設定されていない
            If MyApp.CurrentDb.Relations("担当クラス生徒名簿").Attributes <> Microsoft.Office.Interop.Access.Dao.RelationAttributeEnum.dbRelationDontEnforce Then
                Q1 = False
            End If

        End If

        ' This call is outside the If, so it runs whether or not the relation checks passed.
        AccessControl.CloseCurrentDb()
    End Function

    ''' <summary>
    ''' Requires every control on the report 商品一覧表 to use one text color, and the report to have
    ''' exactly 13 controls. The report is reopened as in CheckQ204 before it is read.
    ''' </summary>
    Private Function CheckQ232() As Boolean
        On Error Resume Next
        Q1 = True

        Dim vReportName As String = "商品一覧表"
        ' vColor holds the single text color every control is compared with, as an exact number.
        Dim vColor As Integer
        Dim vCurrentView As Integer
        Dim i As Integer

        'A08_Q22_01(レポート「商品一覧表」のテキストボックスの文字色が指示通り変更されている)

        vColor = 12349952

        If MyApp.CurrentProject.AllReports(vReportName).IsLoaded = True Then
            vCurrentView = MyApp.CurrentProject.AllReports(vReportName).CurrentView
            MyApp.DoCmd.Close(Microsoft.Office.Interop.Access.AcObjectType.acReport, vReportName, Microsoft.Office.Interop.Access.AcCloseSave.acSaveNo)
            If vCurrentView = Microsoft.Office.Interop.Access.AcCurrentView.acCurViewLayout Then
                MyApp.DoCmd.OpenReport(vReportName, Microsoft.Office.Interop.Access.AcView.acViewLayout, , , Microsoft.Office.Interop.Access.AcWindowMode.acWindowNormal)
            Else
                MyApp.DoCmd.OpenReport(vReportName, Microsoft.Office.Interop.Access.AcView.acViewDesign, , , Microsoft.Office.Interop.Access.AcWindowMode.acWindowNormal)
            End If
        Else
            ' A report that was not open is opened in design view and hidden, not in layout view
            ' as in most report checkers.
            MyApp.DoCmd.OpenReport(vReportName, Microsoft.Office.Interop.Access.AcView.acViewDesign, , , Microsoft.Office.Interop.Access.AcWindowMode.acWindowNormal)
            MyApp.Reports(vReportName).Visible = False
        End If

        ' Every control, labels included, must use the same text color.
        For i = 0 To MyApp.Reports(vReportName).Controls.Count - 1
            If MyApp.Reports(vReportName).Controls(i).ForeColor <> vColor Then
                Q1 = False
            End If
        Next

        'その他のコントロールが存在する
        If MyApp.Reports(vReportName).Controls.Count <> 13 Then
            ' The count is exact and covers every section, so an added control fails even when its
            ' color is right.
            Q1 = False
        End If

    End Function

    ''' <summary>
    ''' Requires the first group level of the report 個人成績一覧 to use 合計 and to sort in descending
    ''' order. The report is reopened as in CheckQ204 before it is read.
    ''' </summary>
    Private Function CheckQ233() As Boolean
        On Error Resume Next
        Q1 = True
        Dim vReportName As String = "個人成績一覧"
        Dim vCurrentView As Integer

        'A08_Q22_02
        If MyApp.CurrentProject.AllReports(vReportName).IsLoaded = True Then
            vCurrentView = MyApp.CurrentProject.AllReports(vReportName).CurrentView
            MyApp.DoCmd.Close(Microsoft.Office.Interop.Access.AcObjectType.acReport, vReportName, Microsoft.Office.Interop.Access.AcCloseSave.acSaveNo)
            If vCurrentView = Microsoft.Office.Interop.Access.AcCurrentView.acCurViewLayout Then
                MyApp.DoCmd.OpenReport(vReportName, Microsoft.Office.Interop.Access.AcView.acViewLayout, , , Microsoft.Office.Interop.Access.AcWindowMode.acWindowNormal)
            Else
                MyApp.DoCmd.OpenReport(vReportName, Microsoft.Office.Interop.Access.AcView.acViewDesign, , , Microsoft.Office.Interop.Access.AcWindowMode.acWindowNormal)
            End If
        Else
            MyApp.DoCmd.OpenReport(vReportName, Microsoft.Office.Interop.Access.AcView.acViewLayout, , , Microsoft.Office.Interop.Access.AcWindowMode.acWindowNormal)
            MyApp.Reports(vReportName).Visible = False
        End If

        If MyApp.Reports(vReportName).GroupLevel(0).ControlSource <> "合計" Then
            ' Only the first group level is tested, and its ControlSource must be exactly 合計.
            Q1 = False
        End If
        ' In Access, a GroupLevel SortOrder of True means descending, so the grouping on 合計 must
        ' sort from high to low.
        If MyApp.Reports(vReportName).GroupLevel(0).SortOrder <> True Then
            Q1 = False
        End If

    End Function

    ''' <summary>
    ''' Requires the query 商品情報 to return a fixed list of columns in order and to end with ORDER BY
    ''' 取扱商品.価格. It also requires exact totals of tables, queries, forms and reports.
    ''' </summary>
    Private Function CheckQ234() As Boolean
        On Error Resume Next

        Q1 = True

        Dim vqName As String = "商品情報"
        ' The array order is the required column order. Its length, 5, is the required column
        ' count.
        Dim FieldArray() As String = New String() {"商品コード", "商品名", "分類名", "フレグランスノート", "抽出部位"}
        Dim i As Integer
        Dim sql As String

        'A08_Q23(照会「商品情報」の設定が指示通り行われている)

        '照会ビューに以下のフィールドが含まれている
        '商品コード	商品名	分類名	フレグランスノート	部位抽出
        '照会ビューに含まれているフィールドはこのフィールドと同じであり、余分なフィールドはない
        If MyApp.CurrentDb.QueryDefs(vqName).Fields.Count <> FieldArray.Length Then
            ' Any column total other than 5 skips the name, SQL and object checks, but the
            ' database is still closed.
            Q1 = False
        Else
            For i = 0 To FieldArray.Length - 1
                ' Columns are compared by position, so the right names in another order fail.
                If MyApp.CurrentDb.QueryDefs(vqName).Fields(i).Name <> FieldArray(i) Then
                    Q1 = False
                End If
            Next

            '照会が実行されると[取扱商品]テーブルに含まれるレコードすべてが作成される
            sql = MyApp.CurrentDb.QueryDefs(vqName).SQL
            ' Uppercasing affects only the SQL keywords and Latin letters. The Japanese table and
            ' field names compare the same either way.
            sql = sql.ToUpper            'V05.0　大文字小文字
            ' Parentheses are removed after uppercasing. Access may wrap clauses in parentheses,
            ' and this way the text matches with or without them.
            sql = sql.Replace("(", "")
            sql = sql.Replace(")", "")

            ' The trailing semicolon is part of the match, so ORDER BY 取扱商品.価格 must be the last
            ' clause.
            If sql.IndexOf("ORDER BY 取扱商品.価格;") < 0 Then
                Q1 = False
            End If

            'ほかのテーブル、照会が存在しない
            If MyApp.CurrentData.AllTables.Count <> 19 Then
                ' The file must hold exactly 19 tables and 2 queries, so adding any table or query
                ' fails.
                Q1 = False
            End If

            If MyApp.CurrentData.AllQueries.Count <> 2 Then
                Q1 = False
            End If

            'すでに作成されたオブジェクトに追加して、次の２つのオブジェクトが存在する
            '【コース経由（フォーム）】【講座経由（レポート）】
            If MyApp.CurrentProject.AllForms.Count <> 2 Then
                ' The file must hold exactly two forms and two reports.
                Q1 = False
            End If

            If MyApp.CurrentProject.AllReports.Count <> 2 Then
                Q1 = False
            End If
        End If

        ' This call is outside the If, so it runs whether or not the column checks passed.
        AccessControl.CloseCurrentDb()
    End Function

#End Region

#End Region

End Module
