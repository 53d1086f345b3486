''' <summary>
''' Loads the practice tasks for test 1 into the shared ShikenInfo table, one problem slot per task,
''' writing slots 0 through 33 in order. Each slot gets the database file its task opens, a heading
''' line shared by all tasks, and one sub-question record. That record holds the task text, a Skill
''' digit, and Rank, SyouTask and Point1 values that are the same for every task. Four tasks also
''' set a before or after step with its parameters. The method returns nothing, so SetQuestion2 must
''' run before any code reads these slots for test 1.
''' </summary>
Module Question2
    '模擬実験問題２用の設問文をセットする
    Public Sub SetQuestion2()
        ' First index into ShikenInfo. It is set once to 1 and never changed, so every record this
        ' method writes lands under test 1. Short is wide enough for any index used here.
        Dim intTmpTestCnt As Short
        ' Second index into ShikenInfo. It starts at 0 for the first task, and each later block
        ' adds 1 before writing. The task headed 実習問題N therefore lands in slot N-1; for example,
        ' the thirteenth block writes slot 12. The last block leaves it at 33, so ShikenInfo must
        ' allow index 33 in that dimension.
        Dim intTmpProblemCnt As Short

        ' No other line sets the first index, so changing this one value moves all 34 records to a
        ' different test at once.
        intTmpTestCnt = 1
        ' The first task is written before any increment, and every later block increments first
        ' and then writes. A block inserted in the middle therefore pushes every following task
        ' one slot further on.
        intTmpProblemCnt = 0

        '実習問題1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-01.accdb"
        ' All 34 tasks use this same heading line, which asks the student to carry out the
        ' operation below. The instruction that differs from task to task is in
        ' QuestionInfo(0).Question.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ' SetsumonCount is 1 here and in every other task, and only QuestionInfo(0) is filled. If
        ' the count is raised, entries from index 1 upward must be filled to match, or the count
        ' and the filled entries will disagree.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' Each task text starts with a full-width space and a bullet, so the texts line up when
        ' shown. This one has the student import a table from a database in the Documents folder.
        ' That database is put there by the before step set below, not by the task's QuestionFile.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・［ドキュメント］フォルダーのAccessデータベース「教員」から、「教員名簿」テーブルをインポートします（注意：指示された設定を除いて、既定の設定をそのまま使用します）。"
        ' Keyword1, Keyword2, ContextID1 and ContextID2 are set to Nothing in every task here.
        ' This overwrites anything the slot held before instead of leaving it in place.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ' Skill is stored as a one-character string, so code reading it compares text, not
        ' numbers; values in this method run from "1" to "5". In this list, Skill "2" is on
        ' exactly the seven tasks whose text works on a table's data, design, import or
        ' relationship: 1, 8, 19, 22, 23, 28 and 31.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "2"
        ' Rank is "A", SyouTask is 1 and Point1 is 1 in all 34 tasks, so these three fields never
        ' tell one task here from another.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1
        ' Only tasks 1, 13, 21 and 33 set any before or after step. Task 1 is the only one that
        ' sets a step to run before the task. CopyFile gets two paths: the source file in
        ' BeforePara1 and the place it goes in BeforePara2.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).BeforeQuestion = BeforeQuestion.CopyFile
        ' SourceDir is joined straight to the file name with no separator, so it must already end
        ' with a backslash. Without one, the last folder name and the file name would run together
        ' into one wrong path.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).BeforePara1 = SourceDir & "教員.accdb"
        ' A backslash is added after GetFolderPath(MyDocuments), so its result must not already end
        ' with one. The task text tells the student to import from the Documents folder, so this
        ' path and that text must name the same place.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).BeforePara2 = GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\教員.accdb"
        ' Task 1 is the only task here that sets both a before and an after step. The others with
        ' a step (13, 21 and 33) set only an after step.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).AfterQuestion = AfterQuestion.DelFile
        ' This path is built exactly as BeforePara2 is, so the file the before step copied into
        ' Documents is the one named here. If either path is edited, the other must be edited to
        ' match.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).AfterPara1 = GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\教員.accdb"

        '実習問題2
        intTmpProblemCnt = intTmpProblemCnt + 1
        ' The file name is a02-NN, where NN is the task number, one more than the slot index: slot
        ' 1 here gets a02-02. Each name is typed out, not computed, so the number and the slot
        ' stay in step only while blocks keep their order.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-02.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' Two edits to one query: move one field and add a field from another table as the last
        ' column, then run and save. This record sets no before or after step.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・「個人別成績」クエリの「氏名」フィールドを「クラス」フィールドの右側に移動し、最終列に「教員名簿」テーブルの「教員名」フィールドを追加して、クエリを実行して保存します。"
        ' Tasks with no step never assign BeforeQuestion, AfterQuestion or their parameters. Those
        ' fields keep whatever the slot already held, which for a newly created array is the
        ' type's default.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ' In this list, Skill "4" is on exactly the six tasks whose text works on a query: 2, 7,
        ' 11, 16, 24 and 34.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "4"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1

        '実習問題3
        intTmpProblemCnt = intTmpProblemCnt + 1
        ' Like task 13, this text tells the student to leave the report open. Unlike task 13, this
        ' record sets no after step to act on the open report.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-03.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・レイアウトビューを使用して、「ツアー」レポートにテーマ「オースティン」を適用します。レポートは開いたままにします。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ' In this list, every Skill "5" task works on a report: 3, 9, 13, 14, 18, 20, 26, 27, 32
        ' and 33. Not every report task has Skill "5", though; task 29 deletes a report and
        ' carries Skill "1".
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "5"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1

        '実習問題4
        intTmpProblemCnt = intTmpProblemCnt + 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-04.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' This task resizes one form field to match the widest field and saves the form.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・「予約入力」フォームの「予約ID」フィールドを最も幅の広いフィールドのサイズに変更し、フォームを保存します。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ' In this list, Skill "3" is on exactly the six tasks whose text works on a form: 4, 5,
        ' 10, 12, 15 and 17.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "3"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1

        '実習問題5
        intTmpProblemCnt = intTmpProblemCnt + 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-05.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' The bracketed note telling the student to keep default settings except where told
        ' otherwise appears only in tasks 1, 5, 21, 27 and 30. In this task it covers the form
        ' wizard's choices apart from the excluded field, the datasheet layout and the name 顧客入力.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・フォームウィザードを使用して、「顧客」テーブルを基に「フリガナ」フィールド以外のすべてのフィールドを配置したデータシート形式のフォームを作成します。フォームは「顧客入力」という名前で保存します（注意：指示された設定を除いて、既定の設定をそのまま使用します）。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "3"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1

        '実習問題6
        intTmpProblemCnt = intTmpProblemCnt + 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-06.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' This task renames 教員 to 教員名簿, the name task 1 imports and task 31 refers to. Each of
        ' those tasks names its own QuestionFile, so the table each one works on comes from that
        ' task's file.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・「教員」テーブルのテーブル名を「教員名簿」に変更します。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ' In this list, Skill "1" is on tasks 6, 21, 25, 29 and 30, which rename, back up, set
        ' options, delete a report or build from application parts.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "1"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1

        '実習問題7
        intTmpProblemCnt = intTmpProblemCnt + 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-07.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' This query task asks for a count of one field grouped by another, then a run and a save;
        ' it has no before or after step.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・「コース別予約人数」クエリを「コース名」フィールドごとに「顧客ID」フィールドをカウントするように設定し、クエリを実行して保存します。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "4"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1

        '実習問題8
        intTmpProblemCnt = intTmpProblemCnt + 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-08.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' The only change is hiding one field in the table's datasheet, and the text gives no
        ' instruction to save.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・「顧客」テーブルの「フリガナ」フィールドを非表示にします。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "2"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1

        '実習問題9
        intTmpProblemCnt = intTmpProblemCnt + 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-09.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' Two page settings are changed on one report, orientation and margins, and the report is
        ' then saved.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・「ツアーリスト」レポートの印刷の向きを「縦」、余白を非表示に設定し、レポートを保存します。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "5"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1

        '実習問題10
        intTmpProblemCnt = intTmpProblemCnt + 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-10.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' The layout, the form and report to add, and the saved name 切替フォーム all come only from
        ' this text. Nothing else in the record names them.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・［垂直タブ（左）］のレイアウトのナビゲーションフォームを作成して、「個人別成績登録」フォームと「個人成績一覧」レポートを追加し、「切替フォーム」という名前で保存します。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "3"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1

        '実習問題11
        intTmpProblemCnt = intTmpProblemCnt + 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-11.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' The filter value A, the three shown fields, the hidden criteria field and the saved name
        ' 顧客区分A are given only in the text. Task 22 uses the same 顧客区分 field with a different
        ' task.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・「顧客」テーブルの「顧客区分」フィールドが「A」のレコードのみ、「顧客名」、「郵便番号」、「住所」フィールドを表示するクエリを作成します。ただし、「顧客区分」フィールドは非表示にし、「顧客区分A」という名前で保存します。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "4"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1

        '実習問題12
        intTmpProblemCnt = intTmpProblemCnt + 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-12.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' The form name 顧客入力 is also used by tasks 5 and 15. Each of these tasks opens its own
        ' QuestionFile, so this task works on the form inside a02-12.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・「顧客入力」フォームのフィールドが既定の順序で表示されるように、タブオーダーを自動に設定し、フォームを保存します。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "3"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1

        '実習問題13
        intTmpProblemCnt = intTmpProblemCnt + 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-13.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' The grouping field is named only in this text. The report named here is the one the
        ' after step below receives by name.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・「予約状況」レポートが「コース名」ごとにグループ化して表示されるように設定します。レポートは開いたままにします。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "5"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1
        ' CloseGroupingPaneForReport gets a report name, not a path. The name must match the report
        ' named in the task text character for character, including the full-width brackets being
        ' absent. The task text tells the student to leave the report open, so the after step sees
        ' it still open.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).AfterQuestion = AfterQuestion.CloseGroupingPaneForReport
        ' Only AfterPara1 is given for this step, and no second parameter is set. In task 1 and
        ' task 21 the same field holds a full file path instead.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).AfterPara1 = "予約状況"

        '実習問題14
        intTmpProblemCnt = intTmpProblemCnt + 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-14.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' Three named fields of one report get the padding setting 広い, and the report is then
        ' saved.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・「顧客連絡先」レポートの「顧客ID」、「顧客名」、「TEL」フィールドの余白を「広い」に設定し、レポートを保存します。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "5"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1

        '実習問題15
        intTmpProblemCnt = intTmpProblemCnt + 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-15.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' The colour name 薄い青4 is only in the text; nothing in this record holds a colour value.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・「顧客入力」フォームの詳細セクションの背景色を「薄い青4」に設定し、フォームを保存します。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "3"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1

        '実習問題16
        intTmpProblemCnt = intTmpProblemCnt + 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-16.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' The column position 6 and the 20-day offset from 出発日 appear only in the text. For
        ' example, a 出発日 value 20 days after another date shows that earlier date in 入金締切日.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・「申込確認」クエリの6列目に、「出発日」フィールドから20日を引いた値を表示する「入金締切日」という名前の演算フィールドを追加し、クエリを実行して保存します。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "4"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1

        '実習問題17
        intTmpProblemCnt = intTmpProblemCnt + 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-17.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' The condition is at or below 30000 in 単価, shown as the colour 茶2. Both the number and
        ' the colour are only in this text, and the text gives no instruction to save.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・「講座入力」フォームの「単価」フィールドの値が「30000」以下の場合は背景色が「茶2」になるように設定します。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "3"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1

        '実習問題18
        intTmpProblemCnt = intTmpProblemCnt + 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-18.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' This task leaves a report in print preview, as task 3 leaves one open, and like task 3
        ' it sets no after step.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・「顧客住所録」レポートを印刷プレビューで表示します。印刷プレビューは表示したままにします。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "5"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1

        '実習問題19
        intTmpProblemCnt = intTmpProblemCnt + 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-19.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' The new table's three field types, its primary key and the name 商品 come only from this
        ' text, which also tells the student to close the table.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・新しいテーブルを作成し、オートナンバー型の「商品ID」フィールド、テキスト型の「商品名」フィールド、数値型の「単価」フィールドを追加します。「商品ID」フィールドに主キーを設定し、「商品」という名前で保存して閉じます。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "2"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1

        '実習問題20
        intTmpProblemCnt = intTmpProblemCnt + 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-20.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' The date range and the colour 青 are given only in the text; this record holds no date
        ' values of its own.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・「ツアー一覧」レポートの出発日が「2011/7/10」から「2011/7/15」までの場合はフォントの色が「青」になるように条件付き書式を設定します。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "5"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1

        '実習問題21
        intTmpProblemCnt = intTmpProblemCnt + 1
        ' This task's database file is a02-21, but the backup is written to Documents under a
        ' different name, and only the after step below refers to that name.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-21.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・データベースを［ドキュメント］フォルダーに「顧客バックアップ」という名前でバックアップします（注意：指示された設定を除いて、既定の設定をそのまま使用します）。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "1"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1
        ' DelFile gets a file path here, as it did for task 1. This task has no setup step, so only
        ' this path ties it to the Documents folder. The file name is the backup name from the task
        ' text with .accdb added. If the text's backup name changes, this name must change with it.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).AfterQuestion = AfterQuestion.DelFile
        ' As in task 1, a backslash is added after GetFolderPath(MyDocuments), so its result must
        ' not already end with one.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).AfterPara1 = GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\顧客バックアップ.accdb"

        '実習問題22
        intTmpProblemCnt = intTmpProblemCnt + 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-22.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' Only the values A and B of 顧客区分 are to remain shown; the text gives no instruction to
        ' save.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・「顧客」テーブルの「顧客区分」フィールドの値が「A」と「B」のレコードのみを表示します。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "2"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1

        '実習問題23
        intTmpProblemCnt = intTmpProblemCnt + 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-23.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' The 255-character limit appears only in the text, which asks for a data type that allows
        ' longer entries.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・「取扱商品」テーブルの「備考」フィールドを255文字を超えて入力できるようにデータ型を変更し、テーブルを保存します。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "2"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1

        '実習問題24
        intTmpProblemCnt = intTmpProblemCnt + 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-24.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' The new field goes immediately to the left of 商品名, and the query is saved without being
        ' run. Task 34 opens a query with the same name from its own file.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・「商品情報」クエリの「商品名」フィールドの左側に、「取扱商品」テーブルの「商品コード」フィールドを追加し、クエリを保存します。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "4"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1

        '実習問題25
        intTmpProblemCnt = intTmpProblemCnt + 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-25.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' This task changes an Access option rather than an object in the database, and it sets no
        ' step to restore the option afterward.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・すべての画像データをビットマップに変換するように、Accessのオプションを変更します。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "1"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1

        '実習問題26
        intTmpProblemCnt = intTmpProblemCnt + 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-26.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' The page number goes in the centre of every page footer in the current/total format, and
        ' the report is then saved.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・「売上一覧表」レポートのすべてのページフッターの中央に「現在/合計ページ」の書式でページ番号を追加し、レポートを保存します。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "5"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1

        '実習問題27
        intTmpProblemCnt = intTmpProblemCnt + 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-27.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' The text is built from five pieces joined with vbCrLf, so it shows as five lines: the
        ' instruction, then the four field names, each indented with full-width spaces. Whatever
        ' displays it must keep the line breaks.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・「顧客」テーブルを基に次のフィールドを含むレポートを作成し、「顧客住所録」という名前で保存します（注意：指示された設定を除いて、既定の設定をそのまま使用します）。" & vbCrLf & _
                                        "　　　　・「氏名」" & vbCrLf & _
                                        "　　　　・「都道府県」" & vbCrLf & _
                                        "　　　　・「住所」" & vbCrLf & _
                                        "　　　　・「電話番号」"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "5"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1

        '実習問題28
        intTmpProblemCnt = intTmpProblemCnt + 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-28.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' The new date field goes below 会員コード, and its display format 日付（S） is part of the task
        ' text.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・「申込」テーブルの「会員コード」フィールドの下に日付/時刻型で「申込日」という名前のフィールドを追加します。「申込日」フィールドは「日付（S）」形式で表示するように設定して、テーブルを保存します。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "2"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1

        '実習問題29
        intTmpProblemCnt = intTmpProblemCnt + 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-29.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' A report is deleted here, yet Skill is "1" rather than the "5" most report tasks carry;
        ' Skill follows what each block assigns, not the object type.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・「申込人数集計」レポートを削除します。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "1"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1

        '実習問題30
        intTmpProblemCnt = intTmpProblemCnt + 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-30.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' This is the longest single-line task text. It combines creating a table from an
        ' application part, a one-to-many relationship, and a lookup column named 講座.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・アプリケーションパーツのクイックスタートの［タスク］を基にしてテーブルを作成し、「講座」テーブルから「タスク」テーブルへの一対多のリレーションシップを設定します。「講座コード」フィールドをルックアップ列に選択し、ルックアップ列の名前に「講座」と指定します（注意：指示された設定を除いて、既定の設定をそのまま使用します）。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "1"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1

        '実習問題31
        intTmpProblemCnt = intTmpProblemCnt + 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-31.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' This task removes the referential integrity between two tables. It uses Skill "2" like
        ' the other table tasks, and task 6 works with the table named 教員名簿 in its own file.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・「担当クラス」テーブルと「教員名簿」テーブルとの間の参照整合性を削除します。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "2"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1

        '実習問題32
        intTmpProblemCnt = intTmpProblemCnt + 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-32.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' Every element of the report is to have its font colour changed to 青, and the report is
        ' then saved.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・「商品一覧表」レポート内のすべての要素のフォントの色を「青」に変更し、レポートを保存します。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "5"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1

        '実習問題33
        intTmpProblemCnt = intTmpProblemCnt + 1
        ' This is the last task with a step; its after step gets the report name below, in the
        ' same way as task 13.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-33.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・「個人成績一覧」レポートを「合計」フィールドを基準にして降順に並べ替え、レポートを保存します。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "5"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1
        ' CloseGroupingPaneForReport is used again with a report name. The name must match the
        ' report the task text names exactly. Unlike task 13, the text here tells the student to
        ' save the report rather than leave it open.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).AfterQuestion = AfterQuestion.CloseGroupingPaneForReport
        ' As in task 13, AfterPara1 holds a bare report name with no full-width brackets, and no
        ' second parameter is set.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).AfterPara1 = "個人成績一覧"

        '実習問題34
        intTmpProblemCnt = intTmpProblemCnt + 1
        ' This is the final block. It writes slot 33 and leaves 34 problems filled for test 1, the
        ' same count as the a02-01 to a02-34 file names.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionFile = "a02-34.accdb"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).SetsumonCount = 1
        ' 価格 is both hidden and used as the ascending sort key, and the query is saved; like task
        ' 24, it opens a query named 商品情報 from its own file.
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Question = "　・「商品情報」クエリの「価格」フィールドを非表示にし、「価格」フィールドの昇順に並べ替えるように設定して、クエリを保存します。"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID1 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).ContextID2 = Nothing
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Skill = "4"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Rank = "A"
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).SyouTask = 1
        ShikenInfo(intTmpTestCnt, intTmpProblemCnt).QuestionInfo(0).Point1 = 1

    End Sub
End Module
