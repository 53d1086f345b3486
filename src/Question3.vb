''' <summary>
''' Fills the third row of the shared ShikenInfo table with thirty-four single-step exercises, one
''' per column index C from 0 to 33. Each entry gets a data file name, a common heading, one
''' instruction in QuestionInfo(0) and a fixed set of scoring fields. The blocks must run in
''' sequence, because C moves only through the increment at the head of each block after the first;
''' inserting, removing or reordering a block shifts the index of every later entry. Eight blocks
''' also record an after-step kind from AfterQuestion, and four of those a before-step kind from
''' BeforeQuestion, with paths or object names in the BeforePara and AfterPara fields; the other
''' blocks leave those fields as they stood before this routine ran. Paths are built from the shared
''' SourceDir value and from GetFolderPath on special folders, so these must be usable when
''' SetQuestion3 is called, and ShikenInfo must accept indices up to (2, 33).
''' </summary>
Module Question3
	''' <summary>
	''' Writes every field it touches by plain assignment. The only fields it reads back are
	''' BeforePara1 and BeforePara3 in the a03_12 block. A second call therefore rewrites the same
	''' 34 entries, using whatever SourceDir and the special folders give at that moment, and leaves
	''' untouched any field it never sets.
	''' </summary>
	Public Sub SetQuestion3()
		'第3問
		Dim P As Short
		' C is the zero-based column within row P. Block a03_N ends at C = N − 1, so a03_1 sits at
		' 0 and a03_34 at 33, well inside the Short range.
		Dim C As Short

		' P is set once and never changed, so every block below writes into row 2. Under
		' zero-based indexing that is the third row, which matches the 第3問 heading.
		P = 2

		'/////a03_1/////////////////////////////////////////////
		C = 0
		' QuestionFile follows the block label: a03_N uses a03-NN.accdb with N padded to two
		' digits. So C = 0 gives a03-01.accdb and C = 9 gives a03-10.accdb. When a block is moved,
		' its file name has to move with it to keep this pairing.
		ShikenInfo(P, C).QuestionFile = "a03-01.accdb"
		' Every block stores this same heading string. The text that differs from task to task
		' goes in QuestionInfo(0).Question instead.
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		' SetsumonCount is 1 in every block of this set, and only QuestionInfo(0) is filled, which
		' matches a count of one. Higher QuestionInfo slots are never written here.
		ShikenInfo(P, C).SetsumonCount = 1
		' Each instruction string opens with a full-width space and a bullet. Object names in its
		' Japanese brackets are repeated in the after-step parameters of some blocks, such as
		' 生徒リスト in a03_3, so the two must be edited together.
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・デザインビューで新しいテーブルを作成し、数値型の「教員ID」フィールド、テキスト型の「教員名」フィールドを追加します。「教員ID」フィールドに主キーを設定し、「教員名簿」という名前で保存して閉じます。"			'設問
		' Both keywords are Nothing and both ContextID values are 0 in all 34 blocks, so these
		' four fields set no entry apart from another.
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		' Skill is stored as a string, not a number. In this set it follows the kind of object the
		' instruction works on: 1 for database-wide tasks (encryption, deleting an object,
		' templates, application parts), 2 for tables, 3 for forms and the macro, 4 for queries
		' and 5 for reports. The new table here therefore gets 2.
		ShikenInfo(P, C).QuestionInfo(0).Skill = "2"		'スキル
		' Rank, SyouTask and Point1 take the same values, A, 1 and 1, in all 34 blocks. Only the
		' file, the instruction, Skill and the optional before and after steps distinguish one
		' entry from another.
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		'/////////////////////////////////////////////////////////

		'/////a03_2/////////////////////////////////////////////
		C = C + 1
		' a03_2 is the first block that sets before-step and after-step fields. The blocks above
		' it leave them as they stood before this routine ran.
		ShikenInfo(P, C).QuestionFile = "a03-02.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・［ドキュメント］フォルダーのAccessデータベース「ギフト」に任意のパスワードを設定して暗号化します。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "1"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		' CopyFile takes a source path in BeforePara1 and a destination path in BeforePara2. a03_17
		' uses the same shape.
		ShikenInfo(P, C).QuestionInfo(0).BeforeQuestion = BeforeQuestion.CopyFile			'操作前処理問題番号
		' SourceDir is joined to the file name with no separator, while the special-folder path
		' below gets a leading backslash. SourceDir must therefore end in a path separator for
		' this to form a valid path, and the same holds in a03_12, a03_17 and a03_23.
		ShikenInfo(P, C).QuestionInfo(0).BeforePara1 = SourceDir & "ギフト.accdb" '複製元ファイル
		' The destination is the Documents folder that the instruction sends the user to. The file
		' name, ギフト, is the database the instruction asks them to encrypt.
		ShikenInfo(P, C).QuestionInfo(0).BeforePara2 = GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\ギフト.accdb" '複製元ファイル
		' CloseDelFile also appears in a03_12 and a03_27, each time with file paths in its
		' parameters.
		ShikenInfo(P, C).QuestionInfo(0).AfterQuestion = AfterQuestion.CloseDelFile			'操作後処理問題番号
		' AfterPara1 repeats BeforePara2 exactly, so the after-step is given the same file that
		' the before-step was given as its destination. Any change to one string must be made to
		' both.
		ShikenInfo(P, C).QuestionInfo(0).AfterPara1 = GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\ギフト.accdb" '複製後ファイル
		'/////////////////////////////////////////////////////////

		'/////a03_3/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-03.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		' The instruction names the new report 生徒リスト, and the after-step below takes that same
		' name as its parameter.
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・空白のレポートを作成し、「生徒名簿」テーブルの「生徒ID」、「氏名」、「クラス」フィールドを追加します。作成したレポートを「生徒リスト」という名前で保存します。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "5"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		' AfterPara1 is the report name that the instruction asks the user to save under, not a
		' path. If the 生徒リスト text in the instruction changes, this value has to change with it;
		' a03_7 follows the same rule for a form.
		ShikenInfo(P, C).QuestionInfo(0).AfterQuestion = AfterQuestion.ClosePropertyWindowForReport			'操作後処理問題番号
		ShikenInfo(P, C).QuestionInfo(0).AfterPara1 = "生徒リスト"
		'/////////////////////////////////////////////////////////

		'/////a03_4/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-04.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		' a03_4 through a03_6 set no before or after step. Only the file name, the instruction and
		' Skill differ from one to the next.
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・「ツアー」テーブルの中でYes/No型に最も適したフィールドを選択してデータ型を変更し、テーブルを保存して閉じます。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "2"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		'/////////////////////////////////////////////////////////

		'/////a03_5/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-05.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・「ギフト」テーブルと「月別売上」テーブルとの間にリレーションシップを作成します。リレーションシップのレイアウトの変更を保存し、リレーションシップウィンドウを閉じます。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "2"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		'/////////////////////////////////////////////////////////

		'/////a03_6/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-06.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		' The instruction works on a query, so Skill is 4, the value used for query tasks
		' throughout this set.
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・「申込一覧」クエリの「申込ID」フィールドの右側に、「申込」テーブルの「申込日」フィールドを追加し、クエリを保存して閉じます。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "4"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		'/////////////////////////////////////////////////////////

		'/////a03_7/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-07.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・「申込フォーム」フォームのフォームヘッダーの背景色を「緑2」に設定します。また、フォームヘッダーのラベルの文字の色を「緑5」、サイズを「22」に変更し、フォームを保存して閉じます。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "3"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		' In this set the ForForm kind is paired with a form name and the ForReport kind, in
		' a03_3, with a report name. The parameter below is the form named in the instruction
		' above.
		ShikenInfo(P, C).QuestionInfo(0).AfterQuestion = AfterQuestion.ClosePropertyWindowForForm			'操作後処理問題番号
		ShikenInfo(P, C).QuestionInfo(0).AfterPara1 = "申込フォーム"
		'/////////////////////////////////////////////////////////

		'/////a03_8/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-08.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		' Deleting a form is grouped with the database-wide Skill 1 tasks here, not with the form
		' tasks at 3.
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・「顧客入力」フォームを削除します。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "1"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		'/////////////////////////////////////////////////////////

		'/////a03_9/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-09.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		' The instruction asks for a change to a report layout, so Skill is 5, the value used for
		' report tasks.
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・「個人成績一覧」レポートの詳細セクションの集合形式のレイアウトに含まれるすべてのコントロールの余白を「普通」に設定し、レポートを保存して閉じます。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "5"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		'/////////////////////////////////////////////////////////

		'/////a03_10/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-10.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		' A join made inside a query is scored under queries at 4, whereas the relationship-window
		' task in a03_5 is scored under tables at 2.
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・「申込一覧」クエリで「申込」テーブルの「講座コード」フィールドと「講座」テーブルの「講座コード」フィールドの間にリレーションシップを作成し、クエリを保存して閉じます。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "4"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		'/////////////////////////////////////////////////////////

		'/////a03_11/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-11.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・「申込人数集計」レポートのレポートフッターに「申込人数」フィールドの値を合計する「合計人数」というラベル付きの演算コントロールを追加し、レポートを保存して閉じます。コントロールはレポートフッター内の任意の位置に追加します。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "5"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		'/////////////////////////////////////////////////////////

		'/////a03_12/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-12.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		' Creating a database from a template is a database-wide task, so Skill is 1. This block
		' is the only one whose before-step takes three parameters.
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・マイテンプレートに登録されている「ツアー」テンプレートを基にデータベースを作成します。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "1"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		' Unlike the CopyFile blocks, this before-step takes three values, BeforePara1 to
		' BeforePara3. Its CloseDelFile takes two, AfterPara1 and AfterPara2.
		ShikenInfo(P, C).QuestionInfo(0).BeforeQuestion = BeforeQuestion.MakeDirCopyFile			'操作前処理問題番号
		' BeforePara1 is a folder, not a file, and it ends in a backslash. BeforePara3 appends the
		' template file name to it directly, giving the roaming application-data folder followed
		' by \Microsoft\Templates\Access\ツアー.accdt.
		ShikenInfo(P, C).QuestionInfo(0).BeforePara1 = GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Microsoft\Templates\Access\" 'テンプレートフォルダ
		ShikenInfo(P, C).QuestionInfo(0).BeforePara2 = SourceDir & "ツアー.accdt" '複製元ファイル
		' This line reads BeforePara1 back, so the two assignments must stay in this order;
		' otherwise BeforePara3 would be built from whatever the field held before.
		ShikenInfo(P, C).QuestionInfo(0).BeforePara3 = ShikenInfo(P, C).QuestionInfo(0).BeforePara1 & "ツアー.accdt" '複製元ファイル
		ShikenInfo(P, C).QuestionInfo(0).AfterQuestion = AfterQuestion.CloseDelFile			'操作後処理問題番号
		' AfterPara1 copies BeforePara3, so it depends on the same ordering. It always names the
		' exact template path that the before-step received.
		ShikenInfo(P, C).QuestionInfo(0).AfterPara1 = ShikenInfo(P, C).QuestionInfo(0).BeforePara3 '複製後ファイル
		' This names ツアー.accdb under GetFolderPath(MyDocuments), the template's base name with
		' .accdb in place of .accdt.
		ShikenInfo(P, C).QuestionInfo(0).AfterPara2 = GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\ツアー.accdb" '複製後ファイル
		'/////////////////////////////////////////////////////////

		'/////a03_13/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-13.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		' a03_13 through a03_16 set no before or after step, and their Skill values follow the
		' object type: form 3, report 5, table 2, query 4.
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・「個人別成績登録」フォームの「教員名」テキストボックスに右下のアンカーを設定し、フォームを保存して閉じます。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "3"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		'/////////////////////////////////////////////////////////

		'/////a03_14/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-14.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・「売上一覧」レポートの印刷の向きを「横」に変更し、レポートを保存して閉じます。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "5"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		'/////////////////////////////////////////////////////////

		'/////a03_15/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-15.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・「会員名簿」テーブルの「氏名」フィールドには必ず文字列を入力しなければならないように設定し、テーブルを保存して閉じます。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "2"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		'/////////////////////////////////////////////////////////

		'/////a03_16/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-16.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・「申込一覧」クエリの「単価」フィールドを「日数」フィールドの左側に移動します。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "4"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		'/////////////////////////////////////////////////////////

		'/////a03_17/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-17.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		' The instruction points the user at a CSV file named 顧客 in the Documents folder. The
		' before-step below names that exact path as its destination.
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・［ドキュメント］フォルダーのCSVファイル「顧客」をインポートし、「顧客」テーブルを追加します。取り込むデータの先頭行をフィールド名とし、主キーは「顧客ID」フィールドを使用します（注意：指示された設定を除いて、既定の設定をそのまま使用します）。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "2"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		ShikenInfo(P, C).QuestionInfo(0).BeforeQuestion = BeforeQuestion.CopyFile			'操作前処理問題番号
		' The source is taken from SourceDir under the same name that the destination keeps,
		' 顧客.csv, so only the folder part differs between the two parameters.
		ShikenInfo(P, C).QuestionInfo(0).BeforePara1 = SourceDir & "顧客.csv" '複製元ファイル
		' This is the same pairing as in a03_2: BeforePara2 and AfterPara1 name one path. Here the
		' after-step is DelFile, where a03_2 uses CloseDelFile.
		ShikenInfo(P, C).QuestionInfo(0).BeforePara2 = GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\顧客.csv" '複製元ファイル
		ShikenInfo(P, C).QuestionInfo(0).AfterQuestion = AfterQuestion.DelFile			'操作後処理問題番号
		ShikenInfo(P, C).QuestionInfo(0).AfterPara1 = GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\顧客.csv" '複製後ファイル
		'/////////////////////////////////////////////////////////

		'/////a03_18/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-18.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		' a03_18 through a03_22 set no before or after step.
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・「顧客」テーブルの「顧客ID」フィールドと「氏名」フィールドの表示を固定し、テーブルを保存して閉じます。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "2"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		'/////////////////////////////////////////////////////////

		'/////a03_19/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-19.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・「ギフト一覧」レポートでフィールド間のカーソルの移動を「商品番号」、「商品名」、「金額」、「期限（日数）」、「限定商品」の順になるように設定し、レポートを保存して閉じます。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "5"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		'/////////////////////////////////////////////////////////

		'/////a03_20/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-20.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・「申込」テーブルの「申込日」フィールドのフィールド名を「受付日」に変更し、テーブルを保存して閉じます。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "2"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		'/////////////////////////////////////////////////////////

		'/////a03_21/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-21.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		' This instruction, like those of a03_26 and a03_34, asks for the object to be left open,
		' and none of the three blocks sets an after-step.
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・「個人成績一覧」レポートをレポートビューで表示します。レポートビューは表示したままにします。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "5"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		'/////////////////////////////////////////////////////////

		'/////a03_22/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-22.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		' The calculated field adds the 筆記 and 実技 fields inside a query, so Skill is 4 as for the
		' other query tasks.
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・「個人成績」クエリの「実技」フィールドの右側に、筆記と実技を加算する「合計」という名前の演算フィールドを追加し、クエリを実行します。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "4"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		'/////////////////////////////////////////////////////////

		'/////a03_23/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-23.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・「ツアーリスト」レポートに［ピクチャ］フォルダーに保存されている画像ファイル「Sea」を背景として設定します。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "5"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		' This is the only block in the set that uses CopySourceFilesToMyPictDir, and the only one
		' whose after-step path is built on the Pictures folder.
		ShikenInfo(P, C).QuestionInfo(0).BeforeQuestion = BeforeQuestion.CopySourceFilesToMyPictDir			'操作前処理問題番号
		ShikenInfo(P, C).QuestionInfo(0).BeforePara1 = "" '複製元ファイル
		' This is a bare file name, not joined to SourceDir as in the CopyFile blocks. It must match
		' the file name in AfterPara1 below.
		ShikenInfo(P, C).QuestionInfo(0).BeforePara2 = "Sea.JPG" '複製元ファイル
		' DelFile is the after-step here, as in a03_17. Neither of these two blocks uses
		' CloseDelFile.
		ShikenInfo(P, C).QuestionInfo(0).AfterQuestion = AfterQuestion.DelFile			'操作後処理問題番号
		' This uses the same file name as BeforePara2, under GetFolderPath(MyPictures) rather than
		' GetFolderPath(MyDocuments).
		ShikenInfo(P, C).QuestionInfo(0).AfterPara1 = GetFolderPath(Environment.SpecialFolder.MyPictures) & "\Sea.JPG" '複製後ファイル
		'/////////////////////////////////////////////////////////

		'/////a03_24/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-24.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		' A report built with the wizard is grouped with the other report tasks at Skill 5. No
		' before or after step is set for it.
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・レポートウィザードを使用して、「会員名簿」テーブルを基に「シメイ」フィールド以外のすべてのフィールドを配置した表形式のレポートを作成します。印刷の向きは「横」に設定し、「会員リスト」という名前で保存します（注意：指示された設定を除いて、既定の設定をそのまま使用します）。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "5"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		'/////////////////////////////////////////////////////////

		'/////a03_25/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-25.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		' A crosstab query built from the 申込一覧 query is scored with the query tasks at 4.
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・「申込一覧」クエリを基にクロス集計クエリを作成します。行見出しには「氏名」フィールド、列見出しには「講座名」フィールドを設定し、単価の合計を集計します（注意：指示された設定を除いて、既定の設定をそのまま使用します）。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "4"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		'/////////////////////////////////////////////////////////

		'/////a03_26/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-26.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・「顧客区分対応表」レポートの「顧客区分」フィールドが「A」のレコードのみを表示します。レポートは開いたままにします。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "5"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		'/////////////////////////////////////////////////////////

		'/////a03_27/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-27.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		' Building a form with the wizard is scored at 3, the value for form tasks.
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・フォームウィザードを使用して、「個人成績」クエリを基に「生徒ID」フィールド以外のすべてのフィールドを配置したデータシート形式のフォームを作成します。フォームは「個人成績一覧」という名前で保存します（注意：指示された設定を除いて、既定の設定をそのまま使用します）。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "3"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		' This after-step has no before-step in its block. Its path reuses this entry's own
		' QuestionFile name, a03-27.accdb, placed under Documents, rather than a name taken from
		' the instruction.
		ShikenInfo(P, C).QuestionInfo(0).AfterQuestion = AfterQuestion.CloseDelFile			'操作後処理問題番号
		ShikenInfo(P, C).QuestionInfo(0).AfterPara1 = GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\a03-27.accdb" '複製後ファイル
		'/////////////////////////////////////////////////////////

		'/////a03_28/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-28.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・「講座テーブルを開く」マクロをVisual Basicに変換します（注意：指示された設定を除いて、既定の設定をそのまま使用します）。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		' Converting a macro is grouped with the form tasks at Skill 3 in this set.
		ShikenInfo(P, C).QuestionInfo(0).Skill = "3"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		' TerminateWindow is used only in this block of the set, and the parameter it receives is
		' explained below.
		ShikenInfo(P, C).QuestionInfo(0).AfterQuestion = AfterQuestion.TerminateWindow			'操作後処理問題番号
		' This is passed unchanged to TerminateWindow. Unlike the other AfterPara1 values in this
		' set, it is neither a path nor an object name from the instruction.
		ShikenInfo(P, C).QuestionInfo(0).AfterPara1 = "wndclass_desked_gsk"
		'/////////////////////////////////////////////////////////

		'/////a03_29/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-29.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		' Creating a form from application parts counts as a database-wide task here, so Skill is
		' 1, not 3.
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・アプリケーションパーツの空白のフォームの「メッセージボックス」を作成します。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "1"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		'/////////////////////////////////////////////////////////

		'/////a03_30/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-30.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		' a03_30 through a03_33 set no before or after step. Their Skill values follow the object
		' type: query 4, table 2, report 5, form 3.
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・「クラス別成績集計」クエリを「クラス」フィールドごとに「筆記」フィールドと「実技」フィールドの最大値を求めるように設定し、クエリを実行します。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "4"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		'/////////////////////////////////////////////////////////

		'/////a03_31/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-31.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		' Filtering records in a table is scored at 2, with the other table tasks.
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・「ギフト」テーブルの「限定商品」フィールドの値が「True」のレコードのみを表示します。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "2"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		'/////////////////////////////////////////////////////////

		'/////a03_32/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-32.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・「ツアーリスト」レポートのレポートヘッダーの「グリーントラベル」ラベルをページヘッダーに移動します。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "5"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		'/////////////////////////////////////////////////////////

		'/////a03_33/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-33.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		' Changing a form's font is scored at 3, with the other form tasks.
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・「予約入力」フォームのフォントを「アングル」に設定します。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "3"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		'/////////////////////////////////////////////////////////

		'/////a03_34/////////////////////////////////////////////
		C = C + 1
		ShikenInfo(P, C).QuestionFile = "a03-34.accdb"
		ShikenInfo(P, C).Question = "次の操作を実行してください。"
		ShikenInfo(P, C).SetsumonCount = 1
		' This is the last block: C reaches 33 here, the highest column this routine writes. A
		' block appended after it would take column 34 and file a03-35.accdb under the same
		' pattern.
		ShikenInfo(P, C).QuestionInfo(0).Question = "　・「ギフト」テーブルを基に分割フォームを作成します。フォームは開いたままにします（注意：指示された設定を除いて、既定の設定をそのまま使用します）。"			'設問
		ShikenInfo(P, C).QuestionInfo(0).Keyword1 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Keyword2 = Nothing				'キーワード(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID1 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).ContextID2 = 0		'Accessコンテキストヘルプ番号(ヘルプ検索用)
		ShikenInfo(P, C).QuestionInfo(0).Skill = "3"		'スキル
		ShikenInfo(P, C).QuestionInfo(0).Rank = "A"			'ランク
		ShikenInfo(P, C).QuestionInfo(0).SyouTask = 1		'小タスク番号
		ShikenInfo(P, C).QuestionInfo(0).Point1 = 1			'正答ステップ数
		'/////////////////////////////////////////////////////////

	End Sub
End Module
