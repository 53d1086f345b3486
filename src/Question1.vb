''' <summary>
''' This module holds the first practice set. SetQuestion1 writes only into ShikenInfo and reads
''' SourceDir and GetFolderPath(MyDocuments) to build the file paths.
''' </summary>
Module Question1

    ''' <summary>
    ''' Fills row 0 of ShikenInfo with 34 single-part tasks, one per column from 0 to 33, each tied
    ''' to a practice file from a01-01.accdb to a01-34.accdb. It reads nothing back from ShikenInfo,
    ''' and it indexes straight into it. Before the call, ShikenInfo must accept index (0, 33), and
    ''' each entry's QuestionInfo must accept index 0. Fields it leaves unassigned for an entry keep
    ''' whatever they held before, because the method resets nothing.
    ''' </summary>
    Sub SetQuestion1()
        ' i picks the row and is never changed, so every task in this set lands in row 0.
        Dim i As Short = 0
        ' j is the column of the current task. It starts at 0 and moves up once after each block,
        ' so the number in QuestionFile is j + 1. For example, a01-01 sits at j = 0, a01-17 at j =
        ' 16 and a01-34 at j = 33. A Short holds the final value 33 with room to spare.
        Dim j As Short = 0

        ' QuestionFile holds a bare file name with no folder. The CopyFile paths further down are
        ' different: they are full paths built from SourceDir or the documents folder.
        ShikenInfo(i, j).QuestionFile = "a01-01.accdb"
        ' All 34 entries carry this same header text; what differs per task goes into
        ' QuestionInfo(0).Question.
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ' SetsumonCount is 1 in every entry, and this method fills only QuestionInfo(0), so a
        ' higher count here would describe parts this method never sets.
        ShikenInfo(i, j).SetsumonCount = 1
        ' The full-width space and bullet at the start belong to the stored text, and every task
        ' line in this set begins with them. Keep that prefix when adding or editing a task so the
        ' lines stay uniform.
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・「顧客」フォームの詳細セクションのラベルの左側に列を挿入し、フォームを保存して閉じます。"
        ' Both keywords are Nothing and both ContextIDs are 0 in every entry of this set, so these
        ' four lines carry no task-specific data here.
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ' Skill is a string, not a number, so it must be compared as text. Across the set, "1"
        ' appears 4 times, "2" 9 times, and "3", "4" and "5" 7 times each, which adds up to 34.
        ShikenInfo(i, j).QuestionInfo(0).Skill = "3"
        ' Rank "A", SyouTask 1 and Point1 1 repeat unchanged in all 34 entries, so changing one of
        ' them for the whole set means editing every block.
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        ' This increment closes the block. If it were dropped, the next block would overwrite this
        ' entry's assigned fields and inherit any fields it does not assign itself, such as this
        ' task's values.
        j = j + 1

        ' Second task, stored at ShikenInfo(0, 1). It is one of only two entries, with a01-17,
        ' that assign BeforeQuestion.
        ShikenInfo(i, j).QuestionFile = "a01-02.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ' The workbook name in this instruction matches the 商品.xlsx used in the CopyFile and
        ' DelFile paths below, so renaming the file means editing the text and all three paths
        ' together.
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・［ドキュメント］フォルダーのExcelブック「商品」へのリンクを設定します。その際、先頭行をフィールド名として使用します（注意：指示された設定を除いて、既定の設定をそのまま使用します）。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "2"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        ' Only a01-02 and a01-17 set BeforeQuestion here. BeforePara1 is built from SourceDir and
        ' BeforePara2 from GetFolderPath(MyDocuments), each with the same file name, so both must
        ' name the same file.
        ShikenInfo(i, j).QuestionInfo(0).BeforeQuestion = BeforeQuestion.CopyFile
        ' SourceDir is joined to the file name with no separator, so it must already end with a
        ' path separator. GetFolderPath(MyDocuments) below gets "\" added before the file name, so
        ' its result must not end with one, or the path gets a doubled separator.
        ShikenInfo(i, j).QuestionInfo(0).BeforePara1 = SourceDir & "商品.xlsx"
        ' The documents folder is looked up when SetQuestion1 runs, and the result is stored as a
        ' plain string. If that folder moves after the call, the stored path does not follow.
        ShikenInfo(i, j).QuestionInfo(0).BeforePara2 = GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\商品.xlsx"
        ' DelFile gets its file path through AfterPara1. Tasks without an AfterQuestion line
        ' leave that field unassigned by this method.
        ShikenInfo(i, j).QuestionInfo(0).AfterQuestion = AfterQuestion.DelFile
        ' AfterPara1 repeats the exact path built for BeforePara2, so the step after the task
        ' deletes the same file that the preparation step copied. If one of the two changes, the
        ' other must change with it.
        ShikenInfo(i, j).QuestionInfo(0).AfterPara1 = GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\商品.xlsx"
        j = j + 1

        ' Third task, at ShikenInfo(0, 2). It assigns an AfterQuestion but no BeforeQuestion, so
        ' its preparation field keeps the value it had before this call.
        ShikenInfo(i, j).QuestionFile = "a01-03.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・データベースを開いたときに「予約状況」フォームが表示されるように設定します。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "1"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        ' RestoreLabelErrorCheck gets no AfterPara1; only the step is assigned.
        ShikenInfo(i, j).QuestionInfo(0).AfterQuestion = AfterQuestion.RestoreLabelErrorCheck
        j = j + 1

        ' Fourth task, at ShikenInfo(0, 3). From here to a01-09, the entries assign only the
        ' common fields, with no before or after step.
        ShikenInfo(i, j).QuestionFile = "a01-04.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・「顧客入力」フォームの「顧客区分」フィールドを「顧客ID」フィールドの右側に移動し、フォームを保存して閉じます。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "3"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        j = j + 1

        ' a01-05 sits at ShikenInfo(0, 4). Its instruction names both a form and a query called
        ' 予約状況, and it stores them only as text.
        ShikenInfo(i, j).QuestionFile = "a01-05.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・「予約状況」フォームの「都道府県」フィールドの下に「予約状況」クエリの「住所」フィールドを追加します。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "3"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        j = j + 1

        ' a01-06 at ShikenInfo(0, 5) is the first entry in the set with Skill "5".
        ShikenInfo(i, j).QuestionFile = "a01-06.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・「会員住所録」レポートのページヘッダーの右側に現在のページのページ番号を追加し、レポートを保存して閉じます。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "5"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        j = j + 1

        ' a01-07 at ShikenInfo(0, 6) has Skill "1", one of the four entries with that value
        ' (a01-03, 07, 18 and 28).
        ShikenInfo(i, j).QuestionFile = "a01-07.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・アプリケーションパーツのクイックスタートの［ユーザー］を基にしてテーブルとフォームを追加します。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "1"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        j = j + 1

        ' a01-08 at ShikenInfo(0, 7). Apart from the file name, instruction and Skill, its
        ' assignments are the same as a01-06.
        ShikenInfo(i, j).QuestionFile = "a01-08.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・「ツアー一覧」レポート内のすべての要素の間隔を「狭い」に設定し、レポートを保存して閉じます。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "5"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        j = j + 1

        ' a01-09 at ShikenInfo(0, 8). The field name 金額 and the multiplication it asks for exist
        ' only in the instruction text; no expected value is stored with the entry.
        ShikenInfo(i, j).QuestionFile = "a01-09.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・「受注リスト」クエリの「数量」フィールドの右側に、単価と数量を乗算する「金額」という名前の演算フィールドを追加し、クエリを保存して閉じます。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "4"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        j = j + 1

        ' a01-10 at ShikenInfo(0, 9) is one of six entries that assign an AfterQuestion: a01-02,
        ' 03, 10, 17, 21 and 29.
        ShikenInfo(i, j).QuestionFile = "a01-10.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ' This text asks that the report stay open, and the AfterQuestion below receives the same
        ' report name as its parameter.
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・レイアウトビューを使用して、「ツアー」レポートを「単価」フィールドを基準にして降順に並べ替えます。レポートは開いたままにします。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "5"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        ' ClosePropertyWindowForReport gets the report name as its only parameter. "ツアー" must stay
        ' identical to the report named in the instruction text above and in a01-10.accdb, so
        ' renaming the report in either place means changing this value too.
        ShikenInfo(i, j).QuestionInfo(0).AfterQuestion = AfterQuestion.ClosePropertyWindowForReport
        ShikenInfo(i, j).QuestionInfo(0).AfterPara1 = "ツアー"
        j = j + 1

        ' a01-11 at ShikenInfo(0, 10) names the 商品 table. It shares that name with the workbook in
        ' a01-02 but has no file-copy step.
        ShikenInfo(i, j).QuestionFile = "a01-11.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・「商品」テーブルの「単価」フィールドの下にメモ型で「説明」という名前のフィールドを追加し、テーブルを保存して閉じます。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "2"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        j = j + 1

        ' a01-12 at ShikenInfo(0, 11). The four field names, the filter value and the query name
        ' appear only inside the instruction string.
        ShikenInfo(i, j).QuestionFile = "a01-12.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・「顧客」テーブルの「都道府県」フィールドが「東京都」のレコードのみ、「氏名」、「郵便番号」、「都道府県」、「住所」フィールドを表示するクエリを作成し、「東京都顧客」という名前で保存して閉じます。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "4"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        j = j + 1

        ' a01-13 at ShikenInfo(0, 12) uses Skill "2", the most frequent value in the set with 9
        ' entries.
        ShikenInfo(i, j).QuestionFile = "a01-13.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・デザインビューで新しいテーブルを作成し、オートナンバー型の「コード」フィールド、テキスト型の「氏名」フィールドを追加します。「コード」フィールドに主キーを設定し、「添乗員」という名前で保存して閉じます。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "2"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        j = j + 1

        ' a01-14 at ShikenInfo(0, 13). Its instruction closes the relationships window itself, and
        ' no after step is assigned here.
        ShikenInfo(i, j).QuestionFile = "a01-14.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・「商品」テーブルと「受注」テーブルとの間に参照整合性を設定します。設定後、リレーションシップウィンドウは閉じます。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "2"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        j = j + 1

        ' a01-15 at ShikenInfo(0, 14) uses the same Skill "3" as the other form tasks a01-01, 04,
        ' 05 and 16.
        ShikenInfo(i, j).QuestionFile = "a01-15.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・「予約状況」フォームの「住所」テキストボックスの余白を「広い」に設定し、フォームを保存して閉じます。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "3"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        j = j + 1

        ' a01-16 at ShikenInfo(0, 15). The new form name メインフォーム is held only in the text.
        ShikenInfo(i, j).QuestionFile = "a01-16.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・「ツアー」フォームと「顧客」フォームを水平タブで切り替えるナビゲーションフォームを作成し、「メインフォーム」という名前で保存して閉じます。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "3"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        j = j + 1

        ' a01-17 at ShikenInfo(0, 16) is the second of the two entries that assign BeforeQuestion.
        ShikenInfo(i, j).QuestionFile = "a01-17.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ' The text file named here is the one staged by the CopyFile fields below. Its name must
        ' match the .txt name used in BeforePara1, BeforePara2 and AfterPara1.
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・［ドキュメント］フォルダーのテキストファイル「会員名簿追加分」をインポートし、「会員名簿」テーブルに追加します（注意：指示された設定を除いて、既定の設定をそのまま使用します）。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "2"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        ' This task uses the same CopyFile preparation and DelFile step as a01-02, but with a
        ' text file instead of a workbook. The paths follow the same SourceDir and
        ' GetFolderPath(MyDocuments) pattern, so the separator rules noted there apply here too.
        ShikenInfo(i, j).QuestionInfo(0).BeforeQuestion = BeforeQuestion.CopyFile
        ShikenInfo(i, j).QuestionInfo(0).BeforePara1 = SourceDir & "会員名簿追加分.txt"
        ShikenInfo(i, j).QuestionInfo(0).BeforePara2 = GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\会員名簿追加分.txt"
        ShikenInfo(i, j).QuestionInfo(0).AfterQuestion = AfterQuestion.DelFile
        ' As in a01-02, this is the same path as BeforePara2, so the preparation and the step
        ' refer to one file.
        ShikenInfo(i, j).QuestionInfo(0).AfterPara1 = GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\会員名簿追加分.txt"
        j = j + 1

        ' a01-18 at ShikenInfo(0, 17). Skill "1" appears here for the third time in the set.
        ShikenInfo(i, j).QuestionFile = "a01-18.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・「受注」テーブルのテーブル名を「注文」に変更します。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "1"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        j = j + 1

        ' a01-19 at ShikenInfo(0, 18). The new label text is given in the instruction and is not
        ' stored separately.
        ShikenInfo(i, j).QuestionFile = "a01-19.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・「受付中リスト」レポートのレポートヘッダーのラベルを「予約受付中リスト」に変更し、レポートを保存して閉じます。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "5"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        j = j + 1

        ' a01-20 at ShikenInfo(0, 19) leaves the target data type to the reader of the text; no
        ' type value is stored.
        ShikenInfo(i, j).QuestionFile = "a01-20.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・「予約」テーブルの「人数」フィールドを計算に使用するために適切なデータ型に変更し、テーブルを保存して閉じます。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "2"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        j = j + 1

        ' a01-21 at ShikenInfo(0, 20) is the last report task in the set that assigns an after
        ' step with a report name.
        ShikenInfo(i, j).QuestionFile = "a01-21.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・「顧客連絡先」レポートの「顧客名」フィールドの右側に、「顧客」テーブルの「顧客区分」フィールドを追加し、レポートを保存して閉じます。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "5"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        ' CloseGroupingPaneForReport gets the report name "顧客連絡先", the same name the instruction
        ' text uses. Renaming the report in the practice file or in the text means updating this
        ' parameter too.
        ShikenInfo(i, j).QuestionInfo(0).AfterQuestion = AfterQuestion.CloseGroupingPaneForReport
        ShikenInfo(i, j).QuestionInfo(0).AfterPara1 = "顧客連絡先"
        j = j + 1

        ' a01-22 at ShikenInfo(0, 21). It has only the common fields, as do the entries through
        ' a01-28.
        ShikenInfo(i, j).QuestionFile = "a01-22.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・「顧客区分対応表」クエリの「郵便番号」フィールドを削除します。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "4"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        j = j + 1

        ' a01-23 at ShikenInfo(0, 22). The length 50 in the text is not copied into any numeric
        ' field.
        ShikenInfo(i, j).QuestionFile = "a01-23.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・「顧客」テーブルの「住所」フィールドに文字列が50文字まで入力できるように設定します。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "2"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        j = j + 1

        ' a01-24 at ShikenInfo(0, 23) names both the source table and the target table in its
        ' text.
        ShikenInfo(i, j).QuestionFile = "a01-24.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・「ツアー」テーブルの「添乗員」フィールドの値が「Yes」のレコードを「添乗員付きツアー」テーブルに追加するためのクエリを作成し、「添乗員付きツアー追加」という名前で保存して閉じます。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "4"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        j = j + 1

        ' a01-25 at ShikenInfo(0, 24). Its text ends by running the query rather than saving and
        ' closing it.
        ShikenInfo(i, j).QuestionFile = "a01-25.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・「講座別申込人数」クエリを「講座コード」フィールドごとに「会員コード」フィールドをカウントするように設定し、クエリを実行します。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "4"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        j = j + 1

        ' a01-26 at ShikenInfo(0, 25) is a form task with Skill "3".
        ShikenInfo(i, j).QuestionFile = "a01-26.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・「ユーザー詳細」フォームの［保存して閉じる］ボタンにクイックスタイル「光沢-青、アクセント1」を設定します。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "3"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        j = j + 1

        ' a01-27 at ShikenInfo(0, 26). The page size appears only in the instruction.
        ShikenInfo(i, j).QuestionFile = "a01-27.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・「商品一覧」レポートのページサイズを「B5」に変更し、レポートを保存して閉じます。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "5"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        j = j + 1

        ' a01-28 at ShikenInfo(0, 27) is the last Skill "1" entry, which brings that value's count
        ' to 4.
        ShikenInfo(i, j).QuestionFile = "a01-28.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・データベースを最適化します。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "1"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        j = j + 1

        ' a01-29 at ShikenInfo(0, 28). Its text asks that the code stay visible, and its after
        ' step, unlike the others, targets a window class rather than a report.
        ShikenInfo(i, j).QuestionFile = "a01-29.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・「顧客入力」フォームに設定されているマクロのコードを表示します。コードは表示されたままにします。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "3"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        ' For TerminateWindow, AfterPara1 holds the window class wndclass_desked_gsk rather than
        ' the name of a form, report or table, unlike the report steps in this set. Keep the
        ' string exactly as written.
        ShikenInfo(i, j).QuestionInfo(0).AfterQuestion = AfterQuestion.TerminateWindow
        ShikenInfo(i, j).QuestionInfo(0).AfterPara1 = "wndclass_desked_gsk"
        j = j + 1

        ' a01-30 at ShikenInfo(0, 29). The report it creates is not given a name in the text, and
        ' no after step is assigned.
        ShikenInfo(i, j).QuestionFile = "a01-30.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・レポートツールを使用して、「ツアー」テーブルを基にレポートを自動作成します。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "5"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        j = j + 1

        ' a01-31 at ShikenInfo(0, 30). Its text combines two changes within the single
        ' QuestionInfo(0) part, so SetsumonCount stays 1.
        ShikenInfo(i, j).QuestionFile = "a01-31.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・「売上リスト」クエリの「割引率」フィールドを「会員割引」という名前で表示されるように設定します。また、「数量」フィールドで昇順に並べ替えるように設定し、クエリを実行します。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "4"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        j = j + 1

        ' a01-32 at ShikenInfo(0, 31) names the 顧客ID field, which also appears in the a01-04
        ' instruction.
        ShikenInfo(i, j).QuestionFile = "a01-32.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・「顧客」テーブルの「顧客ID」フィールドに主キーを設定し、テーブルを保存して閉じます。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "2"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        j = j + 1

        ' a01-33 at ShikenInfo(0, 32). Its text leaves the table open, but no AfterQuestion is
        ' assigned, so that field keeps its prior value.
        ShikenInfo(i, j).QuestionFile = "a01-33.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・データシートビューを使用して、「顧客」テーブルを「フリガナ」フィールドを基準に昇順に並べ替えます。テーブルは開いたままにします。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "2"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
        j = j + 1

        ' Last task, a01-34, at ShikenInfo(0, 33). Its query is also left open without an assigned
        ' after step.
        ShikenInfo(i, j).QuestionFile = "a01-34.accdb"
        ShikenInfo(i, j).Question = "次の操作を実行してください。"
        ShikenInfo(i, j).SetsumonCount = 1
        ShikenInfo(i, j).QuestionInfo(0).Question = "　・「講座受付」クエリに「講座区分」テーブルを追加します。クエリは開いたままにします。"
        ShikenInfo(i, j).QuestionInfo(0).Keyword1 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).Keyword2 = Nothing
        ShikenInfo(i, j).QuestionInfo(0).ContextID1 = 0
        ShikenInfo(i, j).QuestionInfo(0).ContextID2 = 0
        ShikenInfo(i, j).QuestionInfo(0).Skill = "4"
        ShikenInfo(i, j).QuestionInfo(0).Rank = "A"
        ShikenInfo(i, j).QuestionInfo(0).SyouTask = 1
        ' No increment follows this final block, so j ends at 33. A task added after it needs j =
        ' j + 1 first, and ShikenInfo must then accept column 34.
        ShikenInfo(i, j).QuestionInfo(0).Point1 = 1
    End Sub
End Module
