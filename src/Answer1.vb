' Checks whether the Access database that MyApp has open is in an expected state for a numbered
' task. CheckQ1 turns a zero-based index into a call to one of 34 private checks. Each check sets
' Q1 to True (CheckQ126 sets it to False) and then changes Q1 as it tests each rule against forms
' and reports opened hidden, DAO TableDefs, QueryDefs, Relations, recordsets, saved SQL text,
' printer settings or window handles. Every function runs under On Error Resume Next, so a missing
' object or property does not raise an exception. Many checks finish with CloseCurrentDb, while
' the forms and reports they open are not closed here.
Imports Microsoft.Office.Interop.Access
Imports DAO = Microsoft.Office.Interop.Access.Dao

Module Answer1
    ''' <summary>
    ''' Takes a zero-based task index and adds 1 before dispatch, so 0 selects CheckQ101 and 33
    ''' selects CheckQ134. An index outside 0 to 33 matches no case and nothing is called. The
    ''' check leaves its verdict in Q1, which is returned.
    ''' </summary>
    Public Function CheckQ1(ByVal QuestionIndex As Short) As Boolean
        ' With errors resumed, a check that fails partway still returns, and the caller reads Q1
        ' instead of catching an exception.
        On Error Resume Next
        QuestionIndex = QuestionIndex + 1
        Select Case QuestionIndex
            Case 1
                CheckQ1 = CheckQ101()
            Case 2
                CheckQ1 = CheckQ102()
            Case 3
                CheckQ1 = CheckQ103()
            Case 4
                CheckQ1 = CheckQ104()
            Case 5
                CheckQ1 = CheckQ105()
            Case 6
                CheckQ1 = CheckQ106()
            Case 7
                CheckQ1 = CheckQ107()
            Case 8
                CheckQ1 = CheckQ108()
            Case 9
                CheckQ1 = CheckQ109()
            Case 10
                CheckQ1 = CheckQ110()
            Case 11
                CheckQ1 = CheckQ111()
            Case 12
                CheckQ1 = CheckQ112()
            Case 13
                CheckQ1 = CheckQ113()
            Case 14
                CheckQ1 = CheckQ114()
            Case 15
                CheckQ1 = CheckQ115()
            Case 16
                CheckQ1 = CheckQ116()
            Case 17
                CheckQ1 = CheckQ117()
            Case 18
                CheckQ1 = CheckQ118()
            Case 19
                CheckQ1 = CheckQ119()
            Case 20
                CheckQ1 = CheckQ120()
            Case 21
                CheckQ1 = CheckQ121()
            Case 22
                CheckQ1 = CheckQ122()
            Case 23
                CheckQ1 = CheckQ123()
            Case 24
                CheckQ1 = CheckQ124()
            Case 25
                CheckQ1 = CheckQ125()
            Case 26
                CheckQ1 = CheckQ126()
            Case 27
                CheckQ1 = CheckQ127()
            Case 28
                CheckQ1 = CheckQ128()
            Case 29
                CheckQ1 = CheckQ129()
            Case 30
                CheckQ1 = CheckQ130()
            Case 31
                CheckQ1 = CheckQ131()
            Case 32
                CheckQ1 = CheckQ132()
            Case 33
                CheckQ1 = CheckQ133()
            Case 34
                CheckQ1 = CheckQ134()
        End Select
        CheckQ1 = Q1
    End Function


    ''' <summary>
    ''' Opens the 顧客 form hidden in layout view and requires at least 20 controls. A form that is
    ''' already open clears Q1 at once and is not inspected.
    ''' </summary>
    Private Function CheckQ101() As Boolean
        On Error Resume Next
        Dim FrmName As String
        Dim i As Integer
        Q1 = True

        FrmName = "顧客"
        If MyApp.CurrentProject.AllForms(FrmName).IsLoaded = True Then Q1 = False : Exit Function
        ' The layout view gives the control positions that the loop reads, and hiding the form
        ' keeps it off screen while they are checked.
        MyApp.DoCmd.OpenForm(FrmName, View:=AcFormView.acLayout)
        MyApp.Forms(FrmName).Visible = False

        If MyApp.Forms(FrmName).Controls.Count < 20 Then
            Q1 = False
        End If

        ' Indexes 0 and 1 are not checked. Every label must start at 1000 twips or more. Every text
        ' box must start at or right of control 3's right edge, e.g. Left 1000 plus Width 1200
        ' gives 2200.
        For i = 2 To MyApp.Forms(FrmName).Controls.Count - 1
            If MyApp.Forms(FrmName).Controls(i).ControlType = AcControlType.acLabel Then
                ' ラベル
                If MyApp.Forms(FrmName).Controls(i).Left < 1000 Then
                    Q1 = False
                End If
            ElseIf MyApp.Forms(FrmName).Controls(i).ControlType = AcControlType.acTextBox Then
                ' テキストボックス
                If MyApp.Forms(FrmName).Controls(i).Left < MyApp.Forms(FrmName).Controls(3).Left + MyApp.Forms(FrmName).Controls(3).Width Then
                    Q1 = False
                End If
            ElseIf MyApp.Forms(FrmName).Controls(i).ControlType = AcControlType.acEmptyCell Then
                ' 空のセル
            End If
        Next
    End Function


    ''' <summary>
    ''' Requires more than 16 entries in AllTables and a 商品 table with exactly three fields, 商品ID,
    ''' 商品名 and 単価 in that order, whose Connect string names 商品.xlsx.
    ''' </summary>
    Private Function CheckQ102() As Boolean
        On Error Resume Next
        Dim TblName As String
        Q1 = True

        TblName = "商品"

        ' If there are 16 or fewer tables, or the field count is not 3, the code jumps to CloseMe
        ' and skips the remaining rules, but CloseCurrentDb still runs.
        If MyApp.CurrentData.AllTables.Count <= 16 Then
            Q1 = False
            GoTo CloseMe
        End If
        If MyApp.CurrentDb.TableDefs(TblName).Fields.Count <> 3 Then
            Q1 = False
            GoTo CloseMe
        End If
        If MyApp.CurrentDb.TableDefs(TblName).Fields("商品ID").OrdinalPosition <> 0 Then
            Q1 = False
        End If
        If MyApp.CurrentDb.TableDefs(TblName).Fields("商品名").OrdinalPosition <> 1 Then
            Q1 = False
        End If
        If MyApp.CurrentDb.TableDefs(TblName).Fields("単価").OrdinalPosition <> 2 Then
            Q1 = False
        End If
        ' The Connect string is lower-cased first, so a file name written as 商品.XLSX still
        ' matches.
        If MyApp.CurrentDb.TableDefs(TblName).Connect.ToLower.IndexOf("商品.xlsx") < 0 Then
            Q1 = False
        End If

CloseMe:
        CloseCurrentDb()
    End Function


    ''' <summary>
    ''' Passes only when the database property StartUpForm equals 予約状況.
    ''' </summary>
    Private Function CheckQ103() As Boolean
        On Error Resume Next
        Dim FormName As String
        Q1 = True
        FormName = "予約状況"
        If MyApp.CurrentDb.Properties("StartUpForm").Value <> FormName Then
            Q1 = False
        End If
        CloseCurrentDb()
    End Function


    ''' <summary>
    ''' Opens 顧客入力 hidden in layout view and checks that the 顧客ID label, the 顧客ID text box, the 顧客区分
    ''' label and the 顧客区分 text box run left to right on one row. Labels are found by Caption and
    ''' text boxes by Name.
    ''' </summary>
    Private Function CheckQ104() As Boolean
        On Error Resume Next
        Dim FormName As String, i As Integer
        Dim ID_Label_Current_No As Integer, ID_Text_Current_No As Integer
        Dim K_Label_Current_No As Integer, K_Text_Current_No As Integer

        Q1 = True

        FormName = "顧客入力"

        If MyApp.CurrentProject.AllForms(FormName).IsLoaded = True Then Q1 = False : Exit Function
        MyApp.DoCmd.OpenForm(FormName, View:=AcFormView.acLayout)
        MyApp.Forms(FormName).Visible = False

        ' The scan starts at index 1, so a control at index 0 is never recorded. An index that
        ' stays 0 makes the checks below read control 0.
        For i = 1 To MyApp.Forms(FormName).Controls.Count - 1
            If MyApp.Forms(FormName).Controls(i).ControlType = AcControlType.acLabel Then
                If MyApp.Forms(FormName).Controls(i).Caption = "顧客ID" Then
                    ID_Label_Current_No = i
                ElseIf MyApp.Forms(FormName).Controls(i).Caption = "顧客区分" Then
                    K_Label_Current_No = i
                End If
            End If

            If MyApp.Forms(FormName).Controls(i).ControlType = AcControlType.acTextBox Then
                If MyApp.Forms(FormName).Controls(i).Name = "顧客ID" Then
                    ID_Text_Current_No = i
                ElseIf MyApp.Forms(FormName).Controls(i).Name = "顧客区分" Then
                    K_Text_Current_No = i
                End If
            End If
        Next

        ' Each control must begin at or right of the previous control's right edge. For example,
        ' an ID label with Left 500 and Width 1000 requires the ID text box Left to be 1500 or
        ' more.
        If MyApp.Forms(FormName).Controls(ID_Text_Current_No).Left < _
           MyApp.Forms(FormName).Controls(ID_Label_Current_No).Left + _
           MyApp.Forms(FormName).Controls(ID_Label_Current_No).Width Then

            Q1 = False
        End If

        If MyApp.Forms(FormName).Controls(K_Label_Current_No).Left < _
           MyApp.Forms(FormName).Controls(ID_Text_Current_No).Left + _
           MyApp.Forms(FormName).Controls(ID_Text_Current_No).Width Then

            Q1 = False
        End If

        If MyApp.Forms(FormName).Controls(K_Text_Current_No).Left < _
           MyApp.Forms(FormName).Controls(K_Label_Current_No).Left + _
           MyApp.Forms(FormName).Controls(K_Label_Current_No).Width Then

            Q1 = False
        End If

        ' The Top of each 顧客区分 control is compared with the Top of the ID label, using one fifth
        ' of that label's Height as the third argument. A Height of 315 gives 63.
        If ValueCheckWithError(MyApp.Forms(FormName).Controls(K_Label_Current_No).Top, MyApp.Forms(FormName).Controls(ID_Label_Current_No).Top, (MyApp.Forms(FormName).Controls(ID_Label_Current_No).Height) / 5) = False Then
            Q1 = False
        End If

        If ValueCheckWithError(MyApp.Forms(FormName).Controls(K_Text_Current_No).Top, MyApp.Forms(FormName).Controls(ID_Label_Current_No).Top, (MyApp.Forms(FormName).Controls(ID_Label_Current_No).Height) / 5) = False Then
            Q1 = False
        End If
    End Function


    ''' <summary>
    ''' Unlike CheckQ104, this check accepts a 予約状況 form that is already open and opens it hidden
    ''' only when needed. It requires exactly 16 controls and checks that 住所 sits directly below
    ''' 都道府県.
    ''' </summary>
    Private Function CheckQ105() As Boolean
        On Error Resume Next
        Dim FormName As String, i As Integer
        Dim P_Label_Current_No As Integer, P_Text_Current_No As Integer
        Dim A_Label_Current_No As Integer, A_Text_Current_No As Integer

        Q1 = True

        FormName = "予約状況"

        If MyApp.CurrentProject.AllForms(FormName).IsLoaded = False Then
            MyApp.DoCmd.OpenForm(FormName, View:=AcFormView.acLayout)
            MyApp.Forms(FormName).Visible = False
        End If

        If MyApp.Forms(FormName).Controls.Count <> 16 Then
            Q1 = False
            GoTo CloseMe
        End If

        For i = 1 To MyApp.Forms(FormName).Controls.Count - 1
            If MyApp.Forms(FormName).Controls(i).ControlType = AcControlType.acLabel Then
                If MyApp.Forms(FormName).Controls(i).Caption = "都道府県" Then
                    P_Label_Current_No = i
                ElseIf MyApp.Forms(FormName).Controls(i).Caption = "住所" Then
                    A_Label_Current_No = i
                End If
            End If

            If MyApp.Forms(FormName).Controls(i).ControlType = AcControlType.acTextBox Then
                If MyApp.Forms(FormName).Controls(i).Name = "都道府県" Then
                    P_Text_Current_No = i
                ElseIf MyApp.Forms(FormName).Controls(i).Name = "住所" Then
                    A_Text_Current_No = i
                End If
            End If
        Next

        ' The vertical step from the 都道府県 controls to the 住所 controls is compared with 1.4 times
        ' the 都道府県 text box Height, with one third of that Height as the third argument. A Height
        ' of 300 gives a target of 420 and 100.
        If ValueCheckWithError((MyApp.Forms(FormName).Controls(A_Label_Current_No).Top - MyApp.Forms(FormName).Controls(P_Label_Current_No).Top), ((1.4) * MyApp.Forms(FormName).Controls(P_Text_Current_No).Height), (MyApp.Forms(FormName).Controls(P_Text_Current_No).Height) / 3) = False Then
            Q1 = False
        End If

        If ValueCheckWithError((MyApp.Forms(FormName).Controls(A_Text_Current_No).Top - MyApp.Forms(FormName).Controls(P_Text_Current_No).Top), ((1.4) * MyApp.Forms(FormName).Controls(P_Text_Current_No).Height), (MyApp.Forms(FormName).Controls(P_Text_Current_No).Height) / 3) = False Then
            Q1 = False
        End If

        ' The Left of the two labels, and in the next rule the Left of the two text boxes, are
        ' compared using one fifth of the 都道府県 label Height.
        If ValueCheckWithError(MyApp.Forms(FormName).Controls(A_Label_Current_No).Left, MyApp.Forms(FormName).Controls(P_Label_Current_No).Left, (MyApp.Forms(FormName).Controls(P_Label_Current_No).Height) / 5) = False Then
            Q1 = False
        End If

        If ValueCheckWithError(MyApp.Forms(FormName).Controls(A_Text_Current_No).Left, MyApp.Forms(FormName).Controls(P_Text_Current_No).Left, (MyApp.Forms(FormName).Controls(P_Label_Current_No).Height) / 5) = False Then
            Q1 = False
        End If

CloseMe:
    End Function


    ''' <summary>
    ''' Opens 会員住所録 in design view and requires exactly 12 controls. It locates the 住所 label and the
    ''' text box whose ControlSource contains =[Page], then checks the position of that text box.
    ''' </summary>
    Private Function CheckQ106() As Boolean
        On Error Resume Next

        Dim RepName As String, i As Integer
        Dim A_Label_Current_No As Integer, A_Text_Current_No As Integer
        Q1 = True

        RepName = "会員住所録"
        If MyApp.CurrentProject.AllReports(RepName).IsLoaded = True Then Q1 = False : Exit Function

        MyApp.DoCmd.OpenReport(RepName, View:=AcView.acViewDesign)
        MyApp.Reports(RepName).Visible = False

        If MyApp.Reports(RepName).Controls.Count <> 12 Then
            Q1 = False : Exit Function
        End If

        For i = 0 To MyApp.Reports(RepName).Controls.Count - 1
            If MyApp.Reports(RepName).Controls(i).ControlType = AcControlType.acLabel Then
                ' ラベルの場合
                If MyApp.Reports(RepName).Controls(i).Caption = "住所" Then
                    A_Label_Current_No = i
                End If
            End If

            If MyApp.Reports(RepName).Controls(i).ControlType = AcControlType.acTextBox Then
                ' テキストボックスの場合
                If MyApp.Reports(RepName).Controls(i).ControlSource.IndexOf("=[Page]") >= 0 Then
                    A_Text_Current_No = i
                End If
            End If
        Next

        ' The page text box must have an index from 2 to 6. An index that stays 0 because no such
        ' box was found also fails here.
        If A_Text_Current_No > 6 Or A_Text_Current_No < 2 Then Q1 = False

        ' The page text box must not start left of the 住所 label.
        If MyApp.Reports(RepName).Controls(A_Text_Current_No).Left < MyApp.Reports(RepName).Controls(A_Label_Current_No).Left Then
            Q1 = False
        End If
    End Function


    ''' <summary>
    ''' Checks the names of the four fields of ユーザー by position, and the names of the first two
    ''' entries in AllForms.
    ''' </summary>
    Private Function CheckQ107() As Boolean
        On Error Resume Next
        Dim TblName As String
        Q1 = True

        TblName = "ユーザー"
        ' A field count other than 4 leaves the function before CloseCurrentDb is reached.
        If MyApp.CurrentDb.TableDefs(TblName).Fields.Count <> 4 Then
            Q1 = False
            Exit Function
        End If

        If MyApp.CurrentDb.TableDefs(TblName).Fields(0).Name <> "ID" Then
            Q1 = False
        End If
        If MyApp.CurrentDb.TableDefs(TblName).Fields(1).Name <> "電子メール" Then
            Q1 = False
        End If
        If MyApp.CurrentDb.TableDefs(TblName).Fields(2).Name <> "名前" Then
            Q1 = False
        End If
        If MyApp.CurrentDb.TableDefs(TblName).Fields(3).Name <> "ログイン" Then
            Q1 = False
        End If
        If MyApp.CurrentProject.AllForms(0).Name <> "ユーザー_メイン" Then
            Q1 = False
        End If
        If MyApp.CurrentProject.AllForms(1).Name <> "ユーザー詳細" Then
            Q1 = False
        End If

        CloseCurrentDb()
    End Function


    ''' <summary>
    ''' Opens ツアー一覧 hidden in layout view. Controls 1 to 6 and 7 to 12 form two rows whose Top
    ''' values are compared with 60 and 90, and the spacing inside each row is compared with 60.
    ''' Each comparison uses 10 as the third argument.
    ''' </summary>
    Private Function CheckQ108() As Boolean
        On Error Resume Next
        Dim RepName As String
        Dim j As Integer
        Dim Gap As Integer
        Q1 = True

        RepName = "ツアー一覧"

        If MyApp.CurrentProject.AllReports(RepName).IsLoaded = True Then Q1 = False : Exit Function

        MyApp.DoCmd.OpenReport(RepName, View:=AcView.acViewLayout)
        MyApp.Reports(RepName).Visible = False

        For j = 7 To 12
            If ValueCheckWithError(MyApp.Reports(RepName).Controls(j).top, 90, 10) = False Then
                Q1 = False
            End If
        Next

        For j = 1 To 6
            If ValueCheckWithError(MyApp.Reports(RepName).Controls(j).top, 60, 10) = False Then
                Q1 = False
            End If
        Next

        ' Each control lies right of the next index. Gap is its Left minus the right edge of the
        ' next control: Left 3000, next Left 1800 and next Width 1140 give 60.
        For j = 1 To 5
            Gap = MyApp.Reports(RepName).Controls(j).Left - MyApp.Reports(RepName).Controls(j + 1).Left - MyApp.Reports(RepName).Controls(j + 1).Width
            If ValueCheckWithError(Gap, 60, 10) = False Then
                Q1 = False
            End If
        Next

        ' The second row, controls 7 to 12, is checked in the same way.
        For j = 7 To 11
            Gap = MyApp.Reports(RepName).Controls(j).Left - MyApp.Reports(RepName).Controls(j + 1).Left - MyApp.Reports(RepName).Controls(j + 1).Width
            If ValueCheckWithError(Gap, 60, 10) = False Then
                Q1 = False
            End If
        Next

    End Function


    ''' <summary>
    ''' Checks 受注リスト: it must have six fields, and the sixth must be a double named 金額 that is
    ''' computed as the product of 単価 and 数量.
    ''' </summary>
    Private Function CheckQ109() As Boolean
        On Error Resume Next
        Dim QueName As String

        Q1 = True

        QueName = "受注リスト"

        ' The ElseIf chain stops at the first failing rule. 金額 must be a double and the sixth
        ' field. Either operand order of the product is accepted.
        If MyApp.CurrentDb.QueryDefs(QueName).Fields.Count <> 6 Then
            Q1 = False
        ElseIf MyApp.CurrentDb.QueryDefs(QueName).Fields("金額").Type <> DAO.DataTypeEnum.dbDouble Then
            Q1 = False
        ElseIf MyApp.CurrentDb.QueryDefs(QueName).Fields("金額").OrdinalPosition <> 5 Then
            Q1 = False
        ElseIf MyApp.CurrentDb.QueryDefs(QueName).SQL.IndexOf("[単価]*[数量] AS 金額") < 0 And _
           MyApp.CurrentDb.QueryDefs(QueName).SQL.IndexOf("[数量]*[単価] AS 金額") < 0 Then

            Q1 = False
        End If

        ' The query must also not be open, and this rule is applied even after an earlier rule has
        ' failed.
        If MyApp.CurrentData.AllQueries(QueName).IsLoaded Then
            Q1 = False
        End If

        CloseCurrentDb()
    End Function


    ''' <summary>
    ''' Requires the ツアー report to be open in layout view, grouped first on 単価. A report that is not
    ''' open clears Q1 and leaves at once.
    ''' </summary>
    Private Function CheckQ110() As Boolean
        On Error Resume Next
        Dim RepName As String

        Q1 = True

        RepName = "ツアー"
        If MyApp.CurrentProject.AllReports(RepName).IsLoaded = False Then Q1 = False : Exit Function
        If MyApp.CurrentProject.AllReports(RepName).CurrentView <> AcCurrentView.acCurViewLayout Then Q1 = False
        If MyApp.Reports(RepName).GroupLevel(0).ControlSource <> "単価" Then Q1 = False
        ' In Access a GroupLevel SortOrder of False means ascending, so only a descending first
        ' grouping passes.
        If MyApp.Reports(RepName).GroupLevel(0).SortOrder = False Then Q1 = False
    End Function


    ''' <summary>
    ''' Reads 商品 through a read-only snapshot. It requires four fields, 単価 at position 2 and 説明 as a
    ''' Memo field at position 3, and a table that is not open.
    ''' </summary>
    Private Function CheckQ111() As Boolean
        On Error Resume Next
        Dim TblName As String
        Dim db As DAO.Database
        Dim rs As DAO.Recordset

        Q1 = True

        TblName = "商品"
        db = MyApp.CurrentDb
        rs = db.OpenRecordset(TblName, DAO.RecordsetTypeEnum.dbOpenSnapshot, DAO.RecordsetOptionEnum.dbReadOnly)

        If rs.Fields.Count <> 4 Then Q1 = False
        If rs.Fields("単価").OrdinalPosition <> 2 Then Q1 = False
        If rs.Fields("説明").OrdinalPosition <> 3 Then Q1 = False
        If rs.Fields("説明").Type <> DAO.DataTypeEnum.dbMemo Then Q1 = False
        If MyApp.CurrentData.AllTables(TblName).IsLoaded Then Q1 = False

        rs.Close()
        db.Connection.Close()
        rs = Nothing
        db = Nothing
        CloseCurrentDb()
    End Function


    ''' <summary>
    ''' Checks that the query 東京都顧客 returns exactly the fields 氏名, 郵便番号, 都道府県 and 住所 and filters on
    ''' 東京都.
    ''' </summary>
    Private Function CheckQ112() As Boolean
        On Error Resume Next
        Dim QueName As String
        Dim i As Integer
        Dim j As Integer
        Dim temp As String

        Q1 = True

        QueName = "東京都顧客"

        ' A field count other than 4 skips to CloseMe, so the name and SQL rules are not applied.
        If MyApp.CurrentDb.QueryDefs(QueName).Fields.Count <> 4 Then Q1 = False : GoTo CloseMe

        ' j counts the fields whose name is one of the four required names. With exactly four
        ' fields, j = 4 means each field matched one of them.
        For i = 0 To MyApp.CurrentDb.QueryDefs(QueName).Fields.Count - 1
            If MyApp.CurrentDb.QueryDefs(QueName).Fields(i).Name = "氏名" Then
                j = j + 1
            ElseIf MyApp.CurrentDb.QueryDefs(QueName).Fields(i).Name = "郵便番号" Then
                j = j + 1
            ElseIf MyApp.CurrentDb.QueryDefs(QueName).Fields(i).Name = "都道府県" Then
                j = j + 1
            ElseIf MyApp.CurrentDb.QueryDefs(QueName).Fields(i).Name = "住所" Then
                j = j + 1
            End If
        Next

        If j <> 4 Then Q1 = False

        ' Removing parentheses turns WHERE (((顧客.都道府県)="東京都")) into the searched text WHERE
        ' 顧客.都道府県="東京都", however deeply the criterion is nested.
        temp = MyApp.CurrentDb.QueryDefs(QueName).SQL
        temp = temp.Replace("(", "")
        temp = temp.Replace(")", "")

        If temp.IndexOf("WHERE 顧客.都道府県=""東京都""") < 0 Then Q1 = False

        If MyApp.CurrentData.AllQueries(QueName).IsLoaded Then Q1 = False

CloseMe:
        CloseCurrentDb()
    End Function


    ''' <summary>
    ''' Requires 添乗員 to have exactly two fields: コード as Long first and 氏名 as Text second. The table
    ''' must not be open.
    ''' </summary>
    Private Function CheckQ113() As Boolean
        On Error Resume Next
        Dim TblName As String, i As Integer

        Q1 = True

        TblName = "添乗員"
        i = MyApp.CurrentDb.TableDefs.Count - 1

        ' The first index must be the primary key.
        If MyApp.CurrentDb.TableDefs(TblName).Fields.Count <> 2 Then Q1 = False : GoTo CloseMe
        If MyApp.CurrentDb.TableDefs(TblName).Fields(0).Name <> "コード" Then Q1 = False
        If MyApp.CurrentDb.TableDefs(TblName).Fields(0).Type <> DAO.DataTypeEnum.dbLong Then Q1 = False
        If MyApp.CurrentDb.TableDefs(TblName).Fields(1).Name <> "氏名" Then Q1 = False
        If MyApp.CurrentDb.TableDefs(TblName).Fields(1).Type <> DAO.DataTypeEnum.dbText Then Q1 = False
        If MyApp.CurrentDb.TableDefs(TblName).Indexes(0).Primary = False Then Q1 = False
        If MyApp.CurrentData.AllTables(TblName).IsLoaded Then Q1 = False

CloseMe:
        CloseCurrentDb()
    End Function


    ''' <summary>
    ''' Checks the referential-integrity settings of three relations by name.
    ''' </summary>
    Private Function CheckQ114() As Boolean
        On Error Resume Next
        Const RelationName3 = "商品受注"
        Const RelationName4 = "顧客区分顧客"
        Const RelationName5 = "顧客受注"

        Q1 = True

        ' Relation attribute 0 enforces referential integrity with no cascade options.
        If MyApp.CurrentDb.Relations(RelationName3).Attributes <> 0 Then Q1 = False
        If MyApp.CurrentDb.Relations(RelationName3).Fields(0).Name <> "商品ID" Then Q1 = False
        ' Q1 is also cleared while the name of the active object contains リレーションシップ.
        If MyApp.CurrentObjectName.IndexOf("リレーションシップ") >= 0 Then Q1 = False

        ' The other two relations must carry exactly dbRelationDontEnforce, with no other
        ' attribute flag added to it.
        If MyApp.CurrentDb.Relations(RelationName4).Attributes <> DAO.RelationAttributeEnum.dbRelationDontEnforce Then Q1 = False
        If MyApp.CurrentDb.Relations(RelationName5).Attributes <> DAO.RelationAttributeEnum.dbRelationDontEnforce Then Q1 = False

        CloseCurrentDb()
    End Function


    ''' <summary>
    ''' Opens 予約状況 hidden in layout view. The 住所 text box needs margins near 90, and every other
    ''' control from index 2 onward needs margins of 22 top and bottom and 44 left and right. All of
    ''' them need paddings of 30 and line spacing 0, each with 5 as the tolerance argument.
    ''' </summary>
    Private Function CheckQ115() As Boolean
        On Error Resume Next
        Dim FormName As String, i As Integer
        Dim A_Text_Current_No As Integer

        Q1 = True

        FormName = "予約状況"

        If MyApp.CurrentProject.AllForms(FormName).IsLoaded = True Then Q1 = False : Exit Function
        MyApp.DoCmd.OpenForm(FormName, View:=AcFormView.acLayout)
        MyApp.Forms(FormName).Visible = False

        ' If no text box is named 住所, A_Text_Current_No stays 0, so control 0 gets the 住所 rules
        ' and the loop below still checks every control from index 2.
        For i = 1 To MyApp.Forms(FormName).Controls.Count - 1
            If MyApp.Forms(FormName).Controls(i).ControlType = AcControlType.acTextBox Then
                If MyApp.Forms(FormName).Controls(i).Name = "住所" Then
                    A_Text_Current_No = i
                End If
            End If
        Next

        If ValueCheckWithError(MyApp.Forms(FormName).Controls(A_Text_Current_No).TopMargin, 90, 5) = False Then
            Q1 = False
        End If

        If ValueCheckWithError(MyApp.Forms(FormName).Controls(A_Text_Current_No).RightMargin, 90, 5) = False Then
            Q1 = False
        End If

        If ValueCheckWithError(MyApp.Forms(FormName).Controls(A_Text_Current_No).BottomMargin, 90, 5) = False Then
            Q1 = False
        End If

        If ValueCheckWithError(MyApp.Forms(FormName).Controls(A_Text_Current_No).LeftMargin, 90, 5) = False Then
            Q1 = False
        End If

        If ValueCheckWithError(MyApp.Forms(FormName).Controls(A_Text_Current_No).TopPadding, 30, 5) = False Then
            Q1 = False
        End If

        If ValueCheckWithError(MyApp.Forms(FormName).Controls(A_Text_Current_No).LeftPadding, 30, 5) = False Then
            Q1 = False
        End If

        If ValueCheckWithError(MyApp.Forms(FormName).Controls(A_Text_Current_No).LineSpacing, 0, 5) = False Then
            Q1 = False
        End If

        ' Now Check Other Controls

        For i = 2 To MyApp.Forms(FormName).Controls.Count - 1
            If i = A_Text_Current_No Then Continue For

            If ValueCheckWithError(MyApp.Forms(FormName).Controls(i).TopMargin, 22, 5) = False Then
                Q1 = False
            End If

            If ValueCheckWithError(MyApp.Forms(FormName).Controls(i).RightMargin, 44, 5) = False Then
                Q1 = False
            End If

            If ValueCheckWithError(MyApp.Forms(FormName).Controls(i).BottomMargin, 22, 5) = False Then
                Q1 = False
            End If

            If ValueCheckWithError(MyApp.Forms(FormName).Controls(i).LeftMargin, 44, 5) = False Then
                Q1 = False
            End If

            If ValueCheckWithError(MyApp.Forms(FormName).Controls(i).TopPadding, 30, 5) = False Then
                Q1 = False
            End If

            If ValueCheckWithError(MyApp.Forms(FormName).Controls(i).LeftPadding, 30, 5) = False Then
                Q1 = False
            End If

            If ValueCheckWithError(MyApp.Forms(FormName).Controls(i).LineSpacing, 0, 5) = False Then
                Q1 = False
            End If
        Next
    End Function


    ''' <summary>
    ''' Requires exactly three forms in the project. メインフォーム must not be open yet, its last control
    ''' must be a subform, and its navigation targets must reach the 顧客 and ツアー forms.
    ''' </summary>
    Private Function CheckQ116() As Boolean
        On Error Resume Next
        Dim FormName As String, i As Integer, j As Short
        Q1 = True

        FormName = "メインフォーム"

        If MyApp.CurrentProject.AllForms.Count <> 3 Then
            Q1 = False
            Exit Function
        End If

        If MyApp.CurrentProject.AllForms(FormName).IsLoaded = True Then
            Q1 = False
            Exit Function
        End If

        MyApp.DoCmd.OpenForm(FormName, View:=AcFormView.acLayout)
        MyApp.Forms(FormName).Visible = False

        ' The last control must be a subform.
        If MyApp.Forms(FormName).Controls(MyApp.Forms(FormName).Controls.Count - 1).ControlType <> AcControlType.acSubform Then
            Q1 = False
        End If


        j = 0
        ' The loop stops before the last control, which is checked above. Among controls of type
        ' 130 it adds one for each NavigationTargetName containing フォーム.顧客 or フォーム.ツアー, so one of
        ' each gives 2 and a duplicate target gives 3 and fails.
        For i = 0 To MyApp.Forms(FormName).Controls.Count - 2
            If MyApp.Forms(FormName).Controls(i).ControlType = 130 Then
                ' ナビゲーションボタン
                If MyApp.Forms(FormName).Controls(i).NavigationTargetName.IndexOf("フォーム.顧客") >= 0 Then
                    j = j + 1
                End If

                If MyApp.Forms(FormName).Controls(i).NavigationTargetName.IndexOf("フォーム.ツアー") >= 0 Then
                    j = j + 1
                End If
            End If
        Next

        If j <> 2 Then
            Q1 = False
        End If
    End Function


    ''' <summary>
    ''' Reads 会員名簿 through a read-only snapshot. It requires records 006 and 030 with every listed
    ''' field value, exactly 30 records, and no saved import or export specification.
    ''' </summary>
    Private Function CheckQ117() As Boolean
        On Error Resume Next
        Dim db As DAO.Database
        Dim rs As DAO.Recordset
        Dim i As Integer

        Dim T6 As Boolean, T30 As Boolean
        Q1 = True
        db = MyApp.CurrentDb
        rs = db.OpenRecordset("会員名簿", DAO.RecordsetTypeEnum.dbOpenSnapshot, DAO.RecordsetOptionEnum.dbReadOnly)

        T6 = False : T30 = False
        rs.MoveFirst()

        ' The loop leaves with i equal to the number of records. With one record, i = 0 reads it
        ' and MoveNext reaches EOF, so the loop exits at i = 1. Therefore i = 30 means exactly 30
        ' records.
        For i = 0 To 100
            ' Each of the two records must match on all seven fields at once, so a single
            ' differing value leaves its flag False.
            If rs.Fields("会員コード").Value = "006" And rs.Fields("氏名").Value = "鈴木和恵" And _
                rs.Fields("シメイ").Value = "ｽｽﾞｷｶｽﾞｴ" And rs.Fields("郵便番号").Value = "211-0051" And _
                rs.Fields("都道府県").Value = "神奈川県" And rs.Fields("住所").Value = "川崎市中原区宮内X-X-X" And _
                rs.Fields("電話番号").Value = "044-733-XXXX" Then
                T6 = True
            End If

            If rs.Fields("会員コード").Value = "030" And rs.Fields("氏名").Value = "田島清之" And _
                rs.Fields("シメイ").Value = "ﾀｼﾞﾏｷﾖﾕｷ" And rs.Fields("郵便番号").Value = "230-0015" And _
                rs.Fields("都道府県").Value = "神奈川県" And rs.Fields("住所").Value = "横浜市鶴見区寺谷X-XX-XX" And _
                rs.Fields("電話番号").Value = "045-585-XXXX" Then
                T30 = True
            End If

            If rs.EOF Then Exit For
            rs.MoveNext()
        Next

        If Not (T6 And T30) Then
            Q1 = False
        End If
        If i <> 30 Then
            Q1 = False
        End If

        If MyApp.CurrentProject.ImportExportSpecifications.Count <> 0 Then
            Q1 = False
        End If

        rs.Close()
        db.Connection.Close()
        rs = Nothing
        db = Nothing
        CloseCurrentDb()
    End Function


    ''' <summary>
    ''' Compares the Name read back from TableDefs lookups of 注文, 顧客, 顧客区分 and 商品. It also requires
    ''' exactly 17 TableDefs and a first report named 顧客住所録.
    ''' </summary>
    Private Function CheckQ118() As Boolean
        On Error Resume Next
        Q1 = True

        If MyApp.CurrentDb.TableDefs("注文").Name <> "注文" Then Q1 = False
        If MyApp.CurrentDb.TableDefs.Count <> 17 Then Q1 = False
        If MyApp.CurrentProject.AllReports(0).Name <> "顧客住所録" Then Q1 = False
        If MyApp.CurrentDb.TableDefs("顧客").Name <> "顧客" Then Q1 = False
        If MyApp.CurrentDb.TableDefs("顧客区分").Name <> "顧客区分" Then Q1 = False
        If MyApp.CurrentDb.TableDefs("商品").Name <> "商品" Then Q1 = False

        CloseCurrentDb()
    End Function


    ''' <summary>
    ''' Opens 受付中リスト hidden in design view. Control 0 must have the caption 予約受付中リスト, the report
    ''' caption must be 受付中リスト, and the report must have 13 controls.
    ''' </summary>
    Private Function CheckQ119() As Boolean
        On Error Resume Next
        Dim RepName As String
        Q1 = True

        RepName = "受付中リスト"
        If MyApp.CurrentProject.AllReports(RepName).IsLoaded = True Then Q1 = False : Exit Function

        MyApp.DoCmd.OpenReport(RepName, View:=AcView.acViewDesign)
        MyApp.Reports(RepName).Visible = False

        If MyApp.Reports(RepName).Controls(0).Caption <> "予約受付中リスト" Then Q1 = False
        If MyApp.Reports(RepName).Caption <> "受付中リスト" Then Q1 = False
        If MyApp.Reports(RepName).Controls.Count <> 13 Then Q1 = False

    End Function


    ''' <summary>
    ''' An open 予約 table fails at once. Otherwise 人数 must be a Long Integer.
    ''' </summary>
    Private Function CheckQ120() As Boolean
        On Error Resume Next
        Dim TblName As String, i As Integer

        Q1 = True

        TblName = "予約"

        If MyApp.CurrentData.AllTables(TblName).IsLoaded Then Q1 = False : Exit Function

        If MyApp.CurrentDb.TableDefs(TblName).Fields("人数").Type <> DAO.DataTypeEnum.dbLong Then Q1 = False

        ' Starting at index 1 skips field 0, so among the later fields only 人数 may be a Long
        ' Integer, while field 0 may be any type.
        For i = 1 To MyApp.CurrentDb.TableDefs(TblName).Fields.Count - 1
            If MyApp.CurrentDb.TableDefs(TblName).Fields(i).Name = "人数" Then Continue For
            If MyApp.CurrentDb.TableDefs(TblName).Fields(i).Type = DAO.DataTypeEnum.dbLong Then Q1 = False
        Next

        CloseCurrentDb()
    End Function


    ''' <summary>
    ''' Opens 顧客連絡先 hidden in design view with exactly 8 controls. Both the labels and the text
    ''' boxes must run left to right in the order 顧客名, 顧客区分, TEL, each starting at or right of the
    ''' previous one's right edge.
    ''' </summary>
    Private Function CheckQ121() As Boolean
        On Error Resume Next
        Dim RepName As String, i As Integer

        Dim K_Label_Current_No As Integer, K_Text_Current_No As Integer
        Dim T_Label_Current_No As Integer, T_Text_Current_No As Integer
        Dim A_Label_Current_No As Integer, A_Text_Current_No As Integer

        Q1 = True

        RepName = "顧客連絡先"

        If MyApp.CurrentProject.AllReports(RepName).IsLoaded = True Then Q1 = False : Exit Function

        MyApp.DoCmd.OpenReport(RepName, View:=AcView.acViewDesign)
        MyApp.Reports(RepName).Visible = False

        If MyApp.Reports(RepName).Controls.Count <> 8 Then Q1 = False : Exit Function

        For i = 0 To MyApp.Reports(RepName).Controls.Count - 1

            If MyApp.Reports(RepName).Controls(i).ControlType = AcControlType.acLabel Then
                If MyApp.Reports(RepName).Controls(i).Caption = "顧客名" Then
                    K_Label_Current_No = i
                ElseIf MyApp.Reports(RepName).Controls(i).Caption = "顧客区分" Then
                    T_Label_Current_No = i
                ElseIf MyApp.Reports(RepName).Controls(i).Caption = "TEL" Then
                    A_Label_Current_No = i
                End If
            End If

            If MyApp.Reports(RepName).Controls(i).ControlType = AcControlType.acTextBox Then
                If MyApp.Reports(RepName).Controls(i).Name = "顧客名" Then
                    K_Text_Current_No = i
                ElseIf MyApp.Reports(RepName).Controls(i).Name = "顧客区分" Then
                    T_Text_Current_No = i
                ElseIf MyApp.Reports(RepName).Controls(i).Name = "TEL" Then
                    A_Text_Current_No = i
                End If
            End If
        Next

        If MyApp.Reports(RepName).Controls(T_Label_Current_No).Left < _
           MyApp.Reports(RepName).Controls(K_Label_Current_No).Left + _
           MyApp.Reports(RepName).Controls(K_Label_Current_No).Width Then

            Q1 = False
        End If

        If MyApp.Reports(RepName).Controls(A_Label_Current_No).Left < _
           MyApp.Reports(RepName).Controls(T_Label_Current_No).Left + _
           MyApp.Reports(RepName).Controls(T_Label_Current_No).Width Then

            Q1 = False
        End If

        If MyApp.Reports(RepName).Controls(T_Text_Current_No).Left < _
           MyApp.Reports(RepName).Controls(K_Text_Current_No).Left + _
           MyApp.Reports(RepName).Controls(K_Text_Current_No).Width Then

            Q1 = False
        End If

        If MyApp.Reports(RepName).Controls(A_Text_Current_No).Left < _
           MyApp.Reports(RepName).Controls(T_Text_Current_No).Left + _
           MyApp.Reports(RepName).Controls(T_Text_Current_No).Width Then

            Q1 = False
        End If
    End Function


    Private Function CheckQ122() As Boolean
        On Error Resume Next
        Dim QueName As String
        Q1 = True

        QueName = "顧客区分対応表"

        ' An open query is saved first, so that the QueryDefs read below reflect its current
        ' design.
        If MyApp.CurrentData.AllQueries(QueName).IsLoaded Then MyApp.DoCmd.Save(AcObjectType.acQuery, QueName)
        ' The ElseIf chain stops at the first failure. It requires four fields in the order 顧客ID,
        ' 顧客名, 顧客区分, 割引率.
        If MyApp.CurrentDb.QueryDefs(QueName).Fields.Count <> 4 Then
            Q1 = False
        ElseIf MyApp.CurrentDb.QueryDefs(QueName).Fields("顧客ID").OrdinalPosition <> 0 Then
            Q1 = False
        ElseIf MyApp.CurrentDb.QueryDefs(QueName).Fields("顧客名").OrdinalPosition <> 1 Then
            Q1 = False
        ElseIf MyApp.CurrentDb.QueryDefs(QueName).Fields("顧客区分").OrdinalPosition <> 2 Then
            Q1 = False
        ElseIf MyApp.CurrentDb.QueryDefs(QueName).Fields("割引率").OrdinalPosition <> 3 Then
            Q1 = False
        End If

        CloseCurrentDb()
    End Function


    ''' <summary>
    ''' Closes 顧客 with saving if it is open, then compares the Size of text fields in 顧客, 顧客区分, 受注
    ''' and 商品 with exact values.
    ''' </summary>
    Private Function CheckQ123() As Boolean
        On Error Resume Next
        Dim TblName As String
        Q1 = True
        TblName = "顧客"

        If MyApp.CurrentData.AllTables(TblName).IsLoaded Then
            MyApp.DoCmd.Close(AcObjectType.acTable, TblName, AcCloseSave.acSaveYes)
        End If
        If MyApp.CurrentDb.TableDefs(TblName).Fields("住所").Size <> 50 Then Q1 = False
        If MyApp.CurrentDb.TableDefs(TblName).Fields("顧客ID").Size <> 4 Then Q1 = False
        If MyApp.CurrentDb.TableDefs(TblName).Fields("顧客名").Size <> 30 Then Q1 = False
        If MyApp.CurrentDb.TableDefs(TblName).Fields("郵便番号").Size <> 10 Then Q1 = False
        If MyApp.CurrentDb.TableDefs(TblName).Fields("TEL").Size <> 20 Then Q1 = False
        If MyApp.CurrentDb.TableDefs(TblName).Fields("顧客区分").Size <> 1 Then Q1 = False
        If MyApp.CurrentDb.TableDefs("顧客区分").Fields("顧客区分").Size <> 1 Then Q1 = False
        If MyApp.CurrentDb.TableDefs("受注").Fields("顧客ID").Size <> 4 Then Q1 = False
        If MyApp.CurrentDb.TableDefs("商品").Fields("商品名").Size <> 255 Then Q1 = False

        CloseCurrentDb()
    End Function


    ''' <summary>
    ''' Fails at once if 添乗員付きツアー追加 is open. Otherwise its SQL must append rows from ツアー into
    ''' 添乗員付きツアー, filtered on 添乗員 = Yes.
    ''' </summary>
    Private Function CheckQ124() As Boolean
        On Error Resume Next
        Dim QueName As String, temp As String
        Q1 = True

        QueName = "添乗員付きツアー追加"
        If MyApp.CurrentData.AllQueries(QueName).IsLoaded Then Q1 = False : Exit Function

        temp = MyApp.CurrentDb.QueryDefs(QueName).SQL
        ' Removing brackets and parentheses turns ((([ツアー].[添乗員])=Yes)) into ツアー.添乗員=Yes, which is
        ' the form searched for below.
        temp = temp.Replace("[", "").Replace("]", "").Replace("(", "").Replace(")", "")

        If temp.IndexOf("INSERT INTO 添乗員付きツアー") < 0 Then Q1 = False
        If temp.IndexOf("FROM ツアー") < 0 Then Q1 = False
        If temp.IndexOf("ツアー.添乗員=Yes") < 0 Then Q1 = False

        ' After spaces are removed, the nine field names must appear as one comma-separated run in
        ' this exact order.
        temp = temp.Replace(" ", "")
        If temp.IndexOf("コースID,コース名,日数,単価,食事付,添乗員,添乗員ID,最少催行人数,出発日") < 0 Then Q1 = False

        CloseCurrentDb()
    End Function


    Private Function CheckQ125() As Boolean
        On Error Resume Next
        Dim QueName As String, temp As String
        Q1 = True

        QueName = "講座別申込人数"
        ' An open query is closed with saving before its SQL is read.
        If MyApp.CurrentData.AllQueries(QueName).IsLoaded Then MyApp.DoCmd.Close(AcObjectType.acQuery, QueName, AcCloseSave.acSaveYes)

        ' Lower-casing lets COUNT and GROUP BY written in any case match the searched lower-case
        ' text.
        temp = MyApp.CurrentDb.QueryDefs(QueName).SQL.ToLower
        If temp.IndexOf(" count(申込.会員コード)") < 0 Then Q1 = False
        If temp.IndexOf("group by 申込.講座コード") < 0 Then Q1 = False

        CloseCurrentDb()
    End Function


    ''' <summary>
    ''' Q1 starts False, so a form without command buttons fails. Each command button sets Q1 to
    ''' True and then applies its rules, so the verdict reflects only the last button in control
    ''' order.
    ''' </summary>
    Private Function CheckQ126() As Boolean
        On Error Resume Next
        Dim FormName As String, i As Integer

        Q1 = False

        FormName = "ユーザー詳細"

        If MyApp.CurrentProject.AllForms(FormName).IsLoaded = False Then
            MyApp.DoCmd.OpenForm(FormName, View:=AcFormView.acLayout)
            MyApp.Forms(FormName).Visible = False
        End If

        For i = 0 To MyApp.Forms(FormName).Controls.Count - 1
            If MyApp.Forms(FormName).Controls(i).ControlType = AcControlType.acCommandButton Then
                ' コマンドボタンの場合
                Q1 = True
                If MyApp.Forms(FormName).Controls(i).QuickStyle <> 37 Then Q1 = False
                If MyApp.Forms(FormName).Controls(i).HoverTint <> 80 Then Q1 = False
                If MyApp.Forms(FormName).Controls(i).HoverThemeColorIndex <> 4 Then Q1 = False
                If MyApp.Forms(FormName).Controls(i).Caption <> "保存して閉じる" Then Q1 = False
                ' The count of 25 controls is tested only inside the button branch.
                If MyApp.Forms(FormName).Controls.Count <> 25 Then Q1 = False
            End If
        Next
    End Function


    ''' <summary>
    ''' Opens 商品一覧 hidden in design view and checks its paper size or width, portrait orientation
    ''' and a count of 7 controls.
    ''' </summary>
    Private Function CheckQ127() As Boolean
        On Error Resume Next
        Dim RepName As String, iWidth As Integer, iItemSizeWidth As Integer
        Q1 = True
        RepName = "商品一覧"

        If MyApp.CurrentProject.AllReports(RepName).IsLoaded Then Q1 = False : Exit Function

        MyApp.DoCmd.OpenReport(RepName, View:=AcView.acViewDesign)
        MyApp.Reports(RepName).Visible = False

        iWidth = MyApp.Reports(RepName).Width
        iItemSizeWidth = MyApp.Reports(RepName).Printer.ItemSizeWidth

        ' B5 paper passes outright. Otherwise the report width and the printer item width must
        ' agree within 407.25 twips, 5 percent of 8145, and one of them must be that near 8145.
        Q1 = False
        If MyApp.Reports(RepName).Printer.PaperSize = AcPrintPaperSize.acPRPSB5 Then
            Q1 = True
        ElseIf ValueCheckWithError(iWidth, iItemSizeWidth, 407.25) = True Then
            If ValueCheckWithError(iWidth, 8145, 407.25) Then
                Q1 = True
            ElseIf ValueCheckWithError(iItemSizeWidth, 8145, 407.25) Then
                Q1 = True
            End If
        End If

        ' Orientation and the control count are checked after the paper rules and can still clear
        ' a Q1 that passed them.
        If MyApp.Reports(RepName).Printer.Orientation <> AcPrintOrientation.acPRORPortrait Then Q1 = False

        If MyApp.Reports(RepName).Controls.Count <> 7 Then Q1 = False

    End Function


    ''' <summary>
    ''' Requires 17 tables and 1 report, then checks the size of the saved question file.
    ''' </summary>
    Private Function CheckQ128() As Boolean
        On Error Resume Next
        Q1 = True

        If MyApp.CurrentData.AllTables.Count <> 17 Then
            Q1 = False
        End If

        If MyApp.CurrentProject.AllReports.Count <> 1 Then
            Q1 = False
        End If

        ' Closes the active object with saving before the file size is measured.
        MyApp.DoCmd.Close(AcObjectType.acDefault, "", AcCloseSave.acSaveYes)

        Dim k As Integer

        ' k must lie strictly between 460000 and 650000. For example, 500000 passes, while exactly
        ' 460000 or 650000 fails.
        k = Get_File_Size(GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & QuestionFileName)

        If (k >= 650000) Then
            Q1 = False

        End If

        If (k <= 460000) Then
            Q1 = False

        End If

    End Function


    ''' <summary>
    ''' Passes only if 顧客入力 is open and Win32 FindWindow and FindWindowEx find a nested window
    ''' chain.
    ''' </summary>
    Private Function CheckQ129() As Boolean
        On Error Resume Next
        Dim FormName As String

        Dim R As Integer
        Dim ClassName1 As String, ClassName2 As String, ClassName3 As String
        Q1 = True

        FormName = "顧客入力"
        ClassName1 = "wndclass_desked_gsk"
        ClassName2 = "MDIClient"
        ClassName3 = "VbaWindow"

        If MyApp.CurrentProject.AllForms(FormName).IsLoaded = False Then
            Q1 = False : Exit Function
        End If

        ' FindWindow returns 0 when no top-level window of the class exists. Each later
        ' FindWindowEx searches only inside the handle found before, so R stays nonzero only if
        ' all three classes are found in that nesting.
        R = FindWindow(ClassName1, vbNullString)

        If R <> 0 Then
            R = FindWindowEx(R, 0, ClassName2, vbNullString)
            If R <> 0 Then
                R = FindWindowEx(R, 0, ClassName3, vbNullString)
            End If
        End If

        If R = 0 Then
            Q1 = False
        End If
    End Function


    ''' <summary>
    ''' Checks the ツアー report: it must be the only report and have 32 controls, with nine captioned
    ''' labels followed by nine matching named controls.
    ''' </summary>
    Private Function CheckQ130() As Boolean
        On Error Resume Next
        Dim RepName As String, i As Short

        Dim lItems() As String
        ReDim lItems(0 To 8)
        lItems(0) = "コースID" : lItems(1) = "コース名" : lItems(2) = "日数" : lItems(3) = "単価" : lItems(4) = "食事付"
        lItems(5) = "添乗員" : lItems(6) = "添乗員ID" : lItems(7) = "最少催行人数" : lItems(8) = "出発日"

        Q1 = True

        RepName = "ツアー"

        ' AcObjectType value 3 is acReport. When a report is active and the report count is not 1,
        ' ツアー is saved before the count is checked.
        If MyApp.CurrentObjectType = 3 And MyApp.CurrentProject.AllReports.Count <> 1 Then MyApp.DoCmd.Save(AcObjectType.acReport, RepName)

        If MyApp.CurrentProject.AllReports.Count <> 1 Then
            Q1 = False
            Exit Function
        End If

        If MyApp.CurrentProject.AllReports(RepName).IsLoaded = False Then
            MyApp.DoCmd.OpenReport(RepName, View:=AcView.acViewDesign)
            MyApp.Reports(RepName).Visible = False
        End If

        If MyApp.Reports(RepName).Controls.Count <> 32 Then Q1 = False

        ' For i from 0 to 8, control 4+i must be captioned lItems(i) and control 13+i must be
        ' named lItems(i). For example, control 4 is captioned コースID and control 13 is named
        ' コースID.
        For i = 0 To lItems.Length - 1
            If MyApp.Reports(RepName).Controls(4 + i).Caption <> lItems(i) Then Q1 = False
            If MyApp.Reports(RepName).Controls(4 + lItems.Length + i).Name <> lItems(i) Then Q1 = False
        Next

    End Function


    ''' <summary>
    ''' Requires 売上リスト open in datasheet view, a sixth column named 会員割引, and rows whose 数量 values
    ''' never decrease.
    ''' </summary>
    Private Function CheckQ131() As Boolean
        On Error Resume Next
        Dim i As Integer
        Dim QueName As String
        Dim db As DAO.Database
        Dim rs As DAO.Recordset

        Dim iFirst As Integer, iSecond As Integer

        Q1 = True
        QueName = "売上リスト"

        ' These failures jump to CloseDb, past the recordset cleanup, because rs and db have not
        ' been assigned yet.
        If MyApp.CurrentData.AllQueries(QueName).IsLoaded = False Then Q1 = False : GoTo CloseDb
        If MyApp.CurrentData.AllQueries(QueName).CurrentView <> AcCurrentView.acCurViewDatasheet Then Q1 = False : GoTo CloseDb

        ' The query is saved before it is opened as a recordset.
        MyApp.DoCmd.Save(AcObjectType.acQuery, QueName)

        db = MyApp.CurrentDb
        rs = db.OpenRecordset(QueName)

        If rs Is Nothing Then Q1 = False : GoTo CloseMe
        ' The sixth column must be 会員割引, read from the recordset or else from the Name property of
        ' field 5 of the query's QueryDef.
        If rs.Fields.Item(5).Name <> "会員割引" Then
            If MyApp.CurrentDb.QueryDefs(QueName).Fields(5).Properties("Name") Is Nothing Then
                Q1 = False : GoTo CloseMe
            Else
                If MyApp.CurrentDb.QueryDefs(QueName).Fields(5).Properties("Name").Value <> "会員割引" Then
                    Q1 = False : GoTo CloseMe
                End If
            End If
        End If

        ' Each 数量 value is compared with the one after it. For example, 3, 5, 5, 8 passes, but 5
        ' followed by 3 fails. The loop reads at most 1001 rows.
        If Q1 = True Then
            rs.MoveFirst()
            For i = 0 To 1000
                iFirst = rs.Fields("数量").Value
                rs.MoveNext()
                ' After the last row MoveNext reaches EOF, and the loop ends before reading.
                If rs.EOF Then Exit For
                iSecond = rs.Fields("数量").Value
                If iSecond < iFirst Then
                    Q1 = False : Exit For
                End If
            Next
        End If

CloseMe:
        rs.Close()
        db.Connection.Close()
        rs = Nothing
        db = Nothing
CloseDb:
        CloseCurrentDb()

    End Function


    ''' <summary>
    ''' Fails at once if 顧客 is open. Otherwise the PrimaryKey index must contain only the field
    ''' 顧客ID.
    ''' </summary>
    Private Function CheckQ132() As Boolean
        On Error Resume Next
        Dim TblName As String
        Q1 = True

        TblName = "顧客"

        If MyApp.CurrentData.AllTables(TblName).IsLoaded Then Q1 = False : Exit Function

        If MyApp.CurrentDb.TableDefs(TblName).Indexes("PrimaryKey").Fields.Count <> 1 Then Q1 = False
        If MyApp.CurrentDb.TableDefs(TblName).Indexes("PrimaryKey").Fields(0).Name <> "顧客ID" Then Q1 = False

        CloseCurrentDb()
    End Function


    ''' <summary>
    ''' Requires 顧客 open in datasheet view as the active datasheet, sorted by [顧客].[フリガナ] with the
    ''' sort turned on.
    ''' </summary>
    Private Function CheckQ133() As Boolean
        On Error Resume Next

        Dim TblName As String
        Q1 = True

        TblName = "顧客"

        If MyApp.CurrentData.AllTables(TblName).IsLoaded = False Then
            Q1 = False
        ElseIf MyApp.CurrentData.AllTables(TblName).CurrentView <> AcCurrentView.acCurViewDatasheet Then
            Q1 = False
        End If
        ' These rules read Screen.ActiveDatasheet even when the view rules above have already
        ' failed.
        If MyApp.Screen.ActiveDatasheet.Name <> TblName Then Q1 = False
        If MyApp.Screen.ActiveDatasheet.OrderBy <> "[顧客].[フリガナ]" Then Q1 = False
        If MyApp.Screen.ActiveDatasheet.OrderByOn = False Then Q1 = False

    End Function


    ''' <summary>
    ''' Requires 講座受付 to be open, then saves it and checks its SQL text and its six fields.
    ''' </summary>
    Private Function CheckQ134() As Boolean
        On Error Resume Next

        Dim QueName As String, temp As String
        Q1 = True

        QueName = "講座受付"
        If MyApp.CurrentData.AllQueries(QueName).IsLoaded = False Then Q1 = False : GoTo CloseMe
        MyApp.DoCmd.Save(AcObjectType.acQuery, QueName)

        temp = MyApp.CurrentDb.QueryDefs(QueName).SQL
        ' The SQL must mention 講座区分. A later match of 会員名簿, 申込., 講座区分_ or 講座_ in the SQL text
        ' clears Q1.
        If temp.IndexOf("講座区分") < 0 Then Q1 = False
        If temp.IndexOf("会員名簿") > 0 Then Q1 = False
        If temp.IndexOf("申込.") > 0 Then Q1 = False
        If temp.IndexOf("講座区分_") > 0 Then Q1 = False
        If temp.IndexOf("講座_") > 0 Then Q1 = False

        If MyApp.CurrentDb.QueryDefs(QueName).Fields.Count <> 6 Then Q1 = False
        ' Looking up 区分ID by name requires that field to be among the six fields of the query.
        If MyApp.CurrentDb.QueryDefs(QueName).Fields("区分ID").Name <> "区分ID" Then Q1 = False

CloseMe:
        CloseCurrentDb()
    End Function

End Module
