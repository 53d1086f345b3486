''' <summary>
''' Loads 34 Access practice tasks into the shared ShikenInfo table in one straight pass, all under
''' first index 3 and at second indexes 0 to 33. Each entry gives a practice database file name, a
''' heading sentence shared by every task, and one sub-question in QuestionInfo(0). That
''' sub-question holds the instruction text, skill category, rank, task count and point. Seven
''' entries also set an AfterQuestion step with its parameter, and two set a BeforeQuestion step.
''' These steps either pair a file copy before a task with a deletion after it, or pass a report or
''' form name to a closing step. SetQuestion4 only writes into ShikenInfo and returns nothing, so
''' ShikenInfo must already accept index 3 and second indexes up to 33 before it is called.
''' </summary>
Module Question4
    ''' <summary>
    ''' Runs from top to bottom with no branch or loop. Every block after the first starts by adding
    ''' one to intCnt, so block n is written at second index n minus 1. Inserting, deleting or
    ''' moving a block shifts the index of every block below it. The a04-NN number in QuestionFile
    ''' stays one above its index only while the order holds, for example a04-05 at index 4 and
    ''' a04-34 at index 33.
    ''' </summary>
    Public Sub SetQuestion4()

        ' Never reassigned, so every write in this Sub goes to first index 3. Here it serves only
        ' as that index; it is never used as a loop bound or as a count.
        Dim intQuestionCnt As Short = 3                         '第4問の問題数（この行は削除しない）

        ' Second index into ShikenInfo. It is 0 for a04-01, goes up by one before each later
        ' block, and reaches 33 at a04-34, well inside the range of Short.
        Dim intCnt As Short = 0                                     '第4問の小問カウンター（この行は削除しない）


        ' Index 0 is written without an increment before it, so this is the only block that
        ' depends on the starting value of intCnt. QuestionFile holds a bare file name with no
        ' folder part.
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-01.accdb" '問題01が使用するファイル
        ' All 34 blocks assign this same heading sentence. Everything that differs between tasks
        ' is in QuestionInfo(0).Question.
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ' Every block sets this to 1 and writes only element 0 of QuestionInfo, so the count
        ' matches the elements that are filled. Giving a block a second sub-question means writing
        ' the next QuestionInfo element and raising this count together.
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' Every instruction string starts with a full-width space and a bullet, and new tasks
        ' should follow the same form. The note in parentheses about keeping default settings
        ' appears in seven tasks: 01, 03, 04, 11, 21, 26 and 33.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・データベースを［ドキュメント］フォルダーに「データコピー」という名前でバックアップします（注意：指示された設定を除いて、既定の設定をそのまま使用します）。"
        ' In every block of this Sub both keywords stay Nothing and both topic IDs stay 0, so no
        ' task here links a keyword to a topic.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ' Skill is stored as a string, not a number. Across this Sub, '1' appears five times, '2'
        ' eight times, '3' seven times, '4' six times and '5' eight times, 34 in all, one per
        ' task.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "1"                      '操作区分
        ' Every block uses rank 'A'; no other rank is written in this Sub.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ' SyouTask and Point1 are both 1 in all 34 blocks, so the Point1 values written here add
        ' up to 34, one point per task.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点
        ' Task 01 is one of three blocks that name DelFile as the after-step; the others are tasks
        ' 05 and 21. All three pass a full path under a user special folder in AfterPara1.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).AfterQuestion = AfterQuestion.DelFile              '操作後に使用する操作メソッドコマンド1（必要なものだけ設定する）
        ' The path is built once, when SetQuestion4 runs, not when the task ends, so it uses the
        ' Documents folder reported at setup. The folder and base name follow the instruction
        ' above, Documents and 「データコピー」, with .accdb added. Change the instruction and this path
        ' together.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).AfterPara1 = GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\データコピー.accdb" '必要なファイルパス

        ' Index 1. Like most blocks here, it sets no before-step or after-step. Only seven of the
        ' 34 blocks set an AfterQuestion, and only two set a BeforeQuestion.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-02.accdb" '問題02が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' The 「ギフト」 table and its 「保存」 field appear only in this text. No parameter repeats them,
        ' so rewording the task needs no matching change elsewhere in the entry.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・「ギフト」テーブルの「保存」フィールドを削除し、テーブルを保存します。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "2"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点

        ' Index 2, skill '4', the category shared with tasks 09, 17, 19, 22 and 28.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-03.accdb" '問題03が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' The cutoff 「2011/4/15」 and the new query name 「4月前半売上」 appear only in this string.
        ' 「売上リスト」 is also named in tasks 04, 09 and 28, each as its own literal with its own file.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・クエリウィザードを使用して、「売上リスト」クエリの「売上コード」フィールド以外のすべてのフィールドを含む選択クエリを「4月前半売上」という名前で作成します。作成したクエリを「購入日」が「2011/4/15」以前のレコードのみを表示するように編集して、クエリを保存します（注意：指示された設定を除いて、既定の設定をそのまま使用します）。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "4"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点

        ' Index 3. This block and task 15 are the only two that name ClosePropertyWindowForReport
        ' as the after-step.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-04.accdb" '問題04が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' The field list is joined with four vbCrLf breaks, giving five lines. The first holds the
        ' instruction, the next two each pair two fields, and the last two hold 「価格」 and 「数量」
        ' alone. The columns line up only through the spaces typed inside each piece, so keep
        ' those spaces when editing.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・「売上リスト」クエリを基に次のフィールドを含むレポートを作成し、「売上一覧表」という名前で保存します。印刷の向きは「横」、レイアウトは「帳票形式」に設定します（注意：指示された設定を除いて、既定の設定をそのまま使用します）。" & vbCrLf & "　　　・「会員名」          ・「金額」 " & vbCrLf & "　　　・「商品名」          ・「購入日」" & vbCrLf & "　　　・「価格」" & vbCrLf & "　　　・「数量」"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ' Skill '5', also used by tasks 05, 14, 15, 18, 23, 25 and 34.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "5"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点
        ' No BeforeQuestion is set here. The report name passed to the after-step is the report
        ' 「売上一覧表」 that this same instruction asks the learner to create and save.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).AfterQuestion = AfterQuestion.ClosePropertyWindowForReport             '操作後に使用する操作メソッドコマンド1（必要なものだけ設定する）
        ' With ClosePropertyWindowForReport, AfterPara1 holds the report name 「売上一覧表」 taken from the
        ' instruction, not a file path. It must stay identical to the name the learner is told to
        ' save under.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).AfterPara1 = "売上一覧表" '必要なファイルパス

        ' Index 4. With task 21, this is one of the only two blocks that set both a BeforeQuestion
        ' and an AfterQuestion.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-05.accdb" '問題05が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' The instruction names the image as 「Gift」 in the Pictures folder with no extension,
        ' while the before-step and after-step below both work on Gift.bmp.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・「ギフト一覧」レポートに［ピクチャ］フォルダーに保存されている画像ファイル「Gift」をロゴとして、レポートヘッダーの左端に追加します。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "5"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点
        ' CopySourceFilesToMyPictDir is set before this task and DelFile after it. The before-step
        ' gets only the bare file name in BeforePara2. The after-step gets the full path under
        ' GetFolderPath(MyPictures).
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).BeforeQuestion = BeforeQuestion.CopySourceFilesToMyPictDir             '操作実行前に使用する操作メソッドコマンド１（必要なものだけ設定する）
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).BeforePara1 = "" '必要なファイルパス
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).BeforePara2 = "Gift.bmp"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).AfterQuestion = AfterQuestion.DelFile             '操作後に使用する操作メソッドコマンド1（必要なものだけ設定する）
        ' Same file name as BeforePara2, joined to GetFolderPath(MyPictures) with a backslash. Keep
        ' the two in step.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).AfterPara1 = GetFolderPath(Environment.SpecialFolder.MyPictures) & "\Gift.bmp" '必要なファイルパス

        ' Index 5, skill '1'.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-06.accdb" '問題06が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' The change is to an Access option, not to a table, query, form or report. This entry
        ' sets no after-step.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・データベースを閉じるときに最適化されるようにAccessのオプションを変更します。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "1"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点

        ' Index 6, skill '2'.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-07.accdb" '問題07が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' The four fields and their data types, the primary key on 「会員ID」 and the table name
        ' 「会員名簿」 appear only in this string.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・新しいテーブルを作成し、オートナンバー型の「会員ID」フィールド、テキスト型の「会員名」フィールド、Yes/No型の「メールマガジン」フィールド、日付/時刻型の「入会日」フィールドを追加します。「会員ID」フィールドに主キーを設定し、「会員名簿」という名前で保存して閉じます。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "2"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点

        ' Index 7, skill '3', the category shared with tasks 13, 16, 20, 27, 30 and 33.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-08.accdb" '問題08が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' The form 「商品入力」 is also named in tasks 13, 27 and 30, and the report 「商品一覧表」 in task 18.
        ' Each is a separate literal, so a rename must be made in every string meant to follow it.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・［垂直タブ（左）］のレイアウトのナビゲーションフォームを作成して、「商品入力」フォームと「商品一覧表」レポートを追加し、「商品表示用フォーム」という名前で保存します。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "3"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点

        ' Index 8, skill '4'.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-09.accdb" '問題09が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' The column position, to the right of 「売上コード」, is given only in the text; no parameter
        ' encodes it.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・「売上リスト」クエリに「会員」テーブルを追加します。「売上コード」フィールドの右側に、「会員」テーブルの「会員名」フィールドを追加し、クエリを保存します。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "4"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点

        ' Index 9, skill '1'.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-10.accdb" '問題10が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' The form name 「申込入力」 created here is the same name used in task 16's instruction. The
        ' two strings are independent literals.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・オブジェクトに名前を付けて保存の機能を使用して、「申込一覧」クエリを「申込入力」という名前のフォームとして保存します。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "1"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点

        ' Index 10, skill '1'.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-11.accdb" '問題11が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' One of the seven instructions with the default-settings note. The lookup column name
        ' 「会社名」 appears nowhere else in this entry.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・アプリケーションパーツのクイックスタートの［ユーザー］を基にしてテーブルを作成し、「顧客」テーブルから「ユーザー」テーブルへの一対多のリレーションシップを設定します。「顧客名」フィールドをルックアップ列に選択し、ルックアップ列の名前に「会社名」と指定します（注意：指示された設定を除いて、既定の設定をそのまま使用します）。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "1"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点

        ' Index 11, skill '2'.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-12.accdb" '問題12が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' Tasks 12 and 26 both name the 「会員」 and 「売上」 tables, in separate strings tied to separate
        ' files.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・「会員」テーブルと「売上」テーブルとの間に参照整合性を設定します。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "2"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点

        ' Index 12, skill '3'.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-13.accdb" '問題13が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' The instruction is the only place this entry names the 「商品名」 field and the target size.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・「商品入力」フォームの「商品名」フィールドを最も幅の狭いフィールドのサイズに変更し、フォームを保存します。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "3"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点

        ' Index 13, skill '5'.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-14.accdb" '問題14が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' The page-number format 「現在/合計ページ」 and its position on the left of the page footer appear
        ' only inside the instruction text.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・「顧客住所録」レポートのすべてのページフッターの左に「現在/合計ページ」の書式でページ番号を追加し、レポートを保存します。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "5"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点

        ' Index 14, skill '5'.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-15.accdb" '問題15が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' The report named here, 「講座別申込一覧」, is repeated word for word as AfterPara1 further down.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・「講座別申込一覧」レポートに、「区分名」フィールドごとに改ページされるように設定します。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "5"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点
        ' As in task 4, ClosePropertyWindowForReport is given a report name, here 「講座別申込一覧」 from
        ' this task's instruction, not a file path.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).AfterQuestion = AfterQuestion.ClosePropertyWindowForReport             '操作後に使用する操作メソッドコマンド1（必要なものだけ設定する）
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).AfterPara1 = "講座別申込一覧" '必要なファイルパス

        ' Index 15, skill '3'.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-16.accdb" '問題16が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' The learner is told to leave the form open, and no after-step is attached to this entry.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・レイアウトビューを使用して、「申込入力」フォームにテーマ「エッセンシャル」を適用します。フォームは開いたままにします。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "3"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点

        ' Index 16, skill '4'.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-17.accdb" '問題17が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' The grouping by 「商品名」 and the sum of 「数量」 appear only in this string.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・「売上集計」クエリを「商品名」フィールドごとに「数量」フィールドの合計を求めるように設定し、クエリを実行して保存します。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "4"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点

        ' Index 17, skill '5'.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-18.accdb" '問題18が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' 「商品一覧表」 is the same report name used in task 08's instruction, written here as its own
        ' literal.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・「商品一覧表」レポートのすべてのフィールドの余白を「普通」に設定し、レポートを保存します。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "5"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点

        ' Index 18, skill '4'.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-19.accdb" '問題19が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' The sixth-column position, the field name 「合計」 and the sum of 「筆記」 and 「実技」 appear only
        ' in this text.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・「個人別成績」クエリの6列目に、「筆記」フィールドと「実技」フィールドを足した値を表示する「合計」という名前の演算フィールドを追加し、クエリを実行して保存します。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "4"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点

        ' Index 19. This is the only block in this Sub that names ClosePropertyWindowForForm.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-20.accdb" '問題20が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' The form 「会員名簿入力」 named here is passed again as AfterPara1 below, and the field 「会員コード」
        ' appears only in this text.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・「会員名簿入力」フォームの「会員コード」フィールドを選択したときに、入力モードがオフになるように設定します。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "3"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点
        ' ClosePropertyWindowForForm is given the form name 「会員名簿入力」 from this task's instruction,
        ' not a file path. Rename both together.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).AfterQuestion = AfterQuestion.ClosePropertyWindowForForm             '操作後に使用する操作メソッドコマンド1（必要なものだけ設定する）
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).AfterPara1 = "会員名簿入力" '必要なファイルパス

        ' Index 20. It pairs a CopyFile before-step with a DelFile after-step, and both name the
        ' same Documents path.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-21.accdb" '問題21が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' The instruction names the Documents database 「バックアップ」 and the two tables 「取扱商品」 and
        ' 「分類」. Of these, only the database name is repeated in the path parameters below.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・［ドキュメント］フォルダーのAccessデータベース「バックアップ」から、「取扱商品」テーブルと「分類」テーブルをインポートします（注意：指示された設定を除いて、既定の設定をそのまま使用します）。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "2"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点
        ' CopyFile is the only before-step in this set that takes two paths: the source under
        ' SourceDir in BeforePara1 and the destination in BeforePara2.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).BeforeQuestion = BeforeQuestion.CopyFile             '操作実行前に使用する操作メソッドコマンド１（必要なものだけ設定する）
        ' No separator is added between SourceDir and the file name, unlike the GetFolderPath
        ' joins, which add a backslash. The result points inside that folder only if SourceDir
        ' already ends with one.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).BeforePara1 = SourceDir & "バックアップ.accdb" '必要なファイルパス
        ' BeforePara2 here and AfterPara1 two lines below hold the identical path,
        ' GetFolderPath(MyDocuments) plus "\バックアップ.accdb". Change them together, and keep the file
        ' name in step with the database 「バックアップ」 named in this task's instruction.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).BeforePara2 = GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\バックアップ.accdb"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).AfterQuestion = AfterQuestion.DelFile             '操作後に使用する操作メソッドコマンド1（必要なものだけ設定する）
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).AfterPara1 = GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\バックアップ.accdb" '必要なファイルパス

        ' Index 21, skill '4'.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-22.accdb" '問題22が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' The 「講座」 table is also named in task 33, as a separate literal.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・「講座」テーブルの申込受付中のレコードのみ、「講座名」、「単価」、「日数」フィールドを表示するクエリを作成します。ただし、「申込受付中」フィールドは非表示にし、「受付中講座」という名前で保存します。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "4"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点

        ' Index 22, skill '5'.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-23.accdb" '問題23が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' 「売上一覧表」 is the same report name that task 04 creates and passes to its after-step, but
        ' this entry passes no parameter.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・「売上一覧表」レポートの印刷の向きを「横」、余白を非表示に設定し、レポートを保存します。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "5"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点

        ' Index 23, skill '1', the last of the five skill '1' tasks.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-24.accdb" '問題24が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' The instruction covers every form in the database and names none of them, so nothing
        ' else in the entry depends on form names.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・データベース内のすべてのフォームを削除します。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "1"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点

        ' Index 24. This is the only block that names CloseGroupingPaneForReport.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-25.accdb" '問題25が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' 「ツアーリスト」 is repeated as AfterPara1 below and is also named in task 34's text.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・「ツアーリスト」レポートを、出発日が早い順に並べ替え、レポートを保存します。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "5"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点
        ' CloseGroupingPaneForReport is given the report name 「ツアーリスト」 from this task's instruction,
        ' not a file path. Rename both together.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).AfterQuestion = AfterQuestion.CloseGroupingPaneForReport             '操作後に使用する操作メソッドコマンド1（必要なものだけ設定する）
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).AfterPara1 = "ツアーリスト" '必要なファイルパス

        ' Index 25, skill '2'.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-26.accdb" '問題26が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' The join field 「会員コード」 appears only in this text.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・「会員」テーブルと「売上」テーブルの間のリレーションシップを「会員コード」フィールドでテーブルが結合されるようにします（注意：指示された設定を除いて、既定の設定をそのまま使用します）。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "2"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点

        ' Index 26, skill '3'.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-27.accdb" '問題27が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' The colour 「緑4」 is given by name only in the instruction text.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・「商品入力」フォームのフォームヘッダーセクションの背景色を「緑4」に設定し、フォームを保存します。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "3"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点

        ' Index 27, skill '4', the last skill '4' task.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-28.accdb" '問題28が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' The 80% rate appears only in the text. For example, a 「価格」 of 1000 gives 1000 × 0.8 =
        ' 800 in 「割引金額」.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・「売上リスト」クエリの最終列に、「価格」フィールドの80%の値を表示する「割引金額」という名前の演算フィールドを追加し、クエリを実行して保存します。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "4"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点

        ' Index 28, skill '2'.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-29.accdb" '問題29が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' The month 「2011年8月」 and the 「出発日」 field appear only in this string.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・「ツアー」テーブルの「出発日」フィールドの値が「2011年8月」のレコードのみを表示します。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "2"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点

        ' Index 29, skill '3'.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-30.accdb" '問題30が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' Only the instruction names the form, and no after-step is attached.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・「商品入力」フォームのフィールドが既定の順序で表示されるようにタブオーダーを自動に設定し、フォームを保存します。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "3"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点

        ' Index 30, skill '2'.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-31.accdb" '問題31が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' The 255-character limit is only stated in the instruction; no field in the entry holds
        ' it.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・「ツアー」テーブルの「ツアー内容」フィールドが255文字を超えて入力できるようにデータ型を変更し、テーブルを保存します。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "2"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点

        ' Index 31, skill '2', the last of the eight skill '2' tasks.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-32.accdb" '問題32が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' The field name 「購入日」, the 「日付（M）」 format and the default of the current date appear only
        ' in this text.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・「売上」テーブルの「数量」フィールドの下に日付/時刻型で「購入日」という名前のフィールドを追加します。「購入日」フィールドは「日付（M）」形式で表示し、現在の日付を既定にするように設定して、テーブルを保存します。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "2"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点

        ' Index 32, skill '3'.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-33.accdb" '問題33が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' One of the seven instructions with the default-settings note. The form name 「講座入力」
        ' appears only here.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・フォームウィザードを使用して、「講座」テーブルを基に「申込受付中」フィールド以外のすべてのフィールドを配置した表形式のフォームを作成します。フォームは「講座入力」という名前で保存します（注意：指示された設定を除いて、既定の設定をそのまま使用します）。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "3"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点

        ' Index 33, the highest value intCnt reaches. After this block the Sub ends without
        ' writing any higher second index.
        intCnt = intCnt + 1
        ShikenInfo(intQuestionCnt, intCnt).QuestionFile = "a04-34.accdb" '問題34が使用するファイル
        ShikenInfo(intQuestionCnt, intCnt).Question = "次の操作を実行してください。"
        ShikenInfo(intQuestionCnt, intCnt).SetsumonCount = 1      '小問数
        ' 「ツアーリスト」 is the same report name used in task 25, but this entry sets no after-step.
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Question = "　・「ツアーリスト」レポート内のすべての要素の背景色を「オレンジ」に変更し、レポートを保存します。"
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword1 = Nothing               'キーワード１
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Keyword2 = Nothing               'キーワード２
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID1 = 0                  'キーワード１と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).ContextID2 = 0                  'キーワード２と関連するトピックID
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Skill = "5"                      '操作区分
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Rank = "A"                       'ランク
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).SyouTask = 1                  '当該小問のタスク数
        ShikenInfo(intQuestionCnt, intCnt).QuestionInfo(0).Point1 = 1                    '配点

    End Sub

End Module
