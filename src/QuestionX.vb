''' <summary>
''' Assigns fixed exercise data to thirty-four entries of the shared ShikenInfo table through
''' SetQuestionX, all of them under first index 9998. Each entry is written by its own With block,
''' which sets the file name, the common instruction, a sub-question count of 1 and the fields of
''' sub-question 0. No block reads anything, so the result depends only on the literals here, and a
''' second call stores identical values. The method creates neither the table nor any QuestionInfo
''' array, so both must already exist with room for these indices before it is called. The entries
''' hold these values only after it has run.
''' </summary>
Module QuestionX
    Public Sub SetQuestion5()

    End Sub
    ''' <summary>
    ''' Fills the thirty-four entries of ShikenInfo that share the first index 9998, using second
    ''' indices 0 through 33. Each With block writes only its own entry, so blocks can be reordered,
    ''' or removed one at a time, without affecting the others. Calling this again writes the same
    ''' values again.
    ''' </summary>
    Public Sub SetQuestionX()
        ' The first index is 9998 in every block, and the second index is the task's position in
        ' the set. VB evaluates the With target once when the block starts, so every dotted
        ' assignment inside goes to that one entry.
        With ShikenInfo(9998, 0)
            ' The file number is the second index plus one, padded to two digits. Index 0 gives
            ' a0X-01.accdb and index 33 gives a0X-34.accdb. Keeping this offset lets an entry be
            ' matched to its exercise file by counting.
            .QuestionFile = "a0X-01.accdb"
            ' Every task carries this same instruction sentence. The task-specific wording belongs
            ' in QuestionInfo(0).Question.
            .Question = "次の操作を実行してください。"
            ' Each task has exactly one sub-question, and QuestionInfo(0) is the only sub-question
            ' entry assigned below. If this count is raised, fill QuestionInfo(1) onward in the
            ' same block so the count and the filled entries stay in step.
            .SetsumonCount = 1
            ' The text is a full-width space followed by a middle dot, not ASCII characters. An
            ' editor that normalises character width would change the stored string.
            .QuestionInfo(0).Question = "　・"
            ' Both keywords are Nothing and both context IDs are 0 in every entry, so none of
            ' these tasks has a keyword or context ID attached.
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            ' Skill is set to a zero-length string, whereas the two keywords above are set to
            ' Nothing. Code that tells the two apart would treat these fields differently, so keep
            ' each one as it is when editing a block.
            .QuestionInfo(0).Skill = ""
            ' Rank is the difficulty, SyouTask the task number and Point1 the score. Every entry
            ' has rank A, task number 1 and one point, so the full set of thirty-four tasks is
            ' worth 34 points.
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            ' Point1 belongs to the sub-question, not to the entry, so a task's score sits in
            ' QuestionInfo(0). Only index 0 is filled by this method, so it is the only score the
            ' entry receives here.
            .QuestionInfo(0).Point1 = 1
        End With
        ' From here on, each block repeats the layout above. Only the second index and the file
        ' number change, always by one together.
        With ShikenInfo(9998, 1)
            ' As a worked example of the naming rule, second index 1 plus one gives 2, padded to
            ' 02, hence a0X-02.accdb.
            .QuestionFile = "a0X-02.accdb"
            .Question = "次の操作を実行してください。"
            ' The method never clears old sub-question data. Raising this count without also
            ' filling QuestionInfo(1) would leave that slot holding whatever it held before the
            ' call.
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        ' Every block names its index as a literal. If a copied block kept the wrong index, for
        ' example 1 left in place of 2, it would overwrite the earlier entry and leave this one
        ' unset, with no error at compile or run time.
        With ShikenInfo(9998, 2)
            .QuestionFile = "a0X-03.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            ' The sub-question text is the same placeholder in every block, so giving each task
            ' its own wording means editing each block separately.
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        With ShikenInfo(9998, 3)
            ' QuestionFile holds a bare file name with the .accdb extension and no folder part.
            ' Here index 3 plus one is 4, padded to 04.
            .QuestionFile = "a0X-04.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        ' Blocks run top to bottom, yet none depends on another. Their order would matter only if
        ' the same index were written twice, and then the later block's values would be the ones
        ' kept.
        With ShikenInfo(9998, 4)
            .QuestionFile = "a0X-05.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        ' Only first index 9998 is touched here. Entries stored under any other first index are
        ' left as they were.
        With ShikenInfo(9998, 5)
            .QuestionFile = "a0X-06.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        ' After this block, indices 0 through 6 are filled: seven entries, files a0X-01 to a0X-07,
        ' and 7 points in all.
        With ShikenInfo(9998, 6)
            .QuestionFile = "a0X-07.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        With ShikenInfo(9998, 7)
            .QuestionFile = "a0X-08.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        ' Removing one block, say this one at index 8, leaves ShikenInfo(9998, 8) holding whatever
        ' it had before the call, while its neighbours at 7 and 9 are unaffected.
        With ShikenInfo(9998, 8)
            .QuestionFile = "a0X-09.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        With ShikenInfo(9998, 9)
            ' Index 9 is the first where padding adds nothing. 9 + 1 = 10 already has two digits,
            ' so from here to index 33 the file digits are just the index plus one.
            .QuestionFile = "a0X-10.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        ' The first index stays 9998 here too. Moving these entries to another first index would
        ' mean editing all thirty-four With lines, since no shared constant holds it.
        With ShikenInfo(9998, 10)
            .QuestionFile = "a0X-11.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        With ShikenInfo(9998, 11)
            .QuestionFile = "a0X-12.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            ' The keywords are assigned Nothing and the context IDs 0 explicitly rather than left
            ' alone. So any value other code stored in these fields earlier is overwritten when
            ' this method runs.
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        With ShikenInfo(9998, 12)
            .QuestionFile = "a0X-13.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        With ShikenInfo(9998, 13)
            .QuestionFile = "a0X-14.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        ' The instruction sentence is a literal repeated in every block rather than read from one
        ' constant. Rewording it means changing all thirty-four copies, or the entries will
        ' disagree.
        With ShikenInfo(9998, 14)
            .QuestionFile = "a0X-15.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        ' Index 15 plus one is 16, which is also the number of entries filled from index 0 up to
        ' here.
        With ShikenInfo(9998, 15)
            .QuestionFile = "a0X-16.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        ' Index 16 is the midpoint of the set. Entries 0 through 16 are seventeen of the
        ' thirty-four, worth 17 of the 34 points.
        With ShikenInfo(9998, 16)
            .QuestionFile = "a0X-17.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        With ShikenInfo(9998, 17)
            .QuestionFile = "a0X-18.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        With ShikenInfo(9998, 18)
            .QuestionFile = "a0X-19.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        With ShikenInfo(9998, 19)
            ' Index 19 plus one gives 20, so this entry names a0X-20.accdb.
            .QuestionFile = "a0X-20.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        ' Index 20 is the twenty-first entry. 20 + 1 = 21, so its file is a0X-21.accdb.
        With ShikenInfo(9998, 20)
            .QuestionFile = "a0X-21.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        ' Only the fields listed in a block are assigned. Any other field of ShikenInfo(9998, 21)
        ' keeps the value it had before the call.
        With ShikenInfo(9998, 21)
            .QuestionFile = "a0X-22.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        With ShikenInfo(9998, 22)
            .QuestionFile = "a0X-23.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        With ShikenInfo(9998, 23)
            ' 23 + 1 = 24, so this entry's file is a0X-24.accdb.
            .QuestionFile = "a0X-24.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        ' Index 24 plus one is 25, giving the file a0X-25.accdb, and entries 0 through 24 make
        ' twenty-five of the thirty-four.
        With ShikenInfo(9998, 24)
            .QuestionFile = "a0X-25.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        With ShikenInfo(9998, 25)
            .QuestionFile = "a0X-26.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        ' Seven entries follow this one: indices 27 through 33, which map to files a0X-28 through
        ' a0X-34.
        With ShikenInfo(9998, 26)
            .QuestionFile = "a0X-27.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        With ShikenInfo(9998, 27)
            .QuestionFile = "a0X-28.accdb"
            .Question = "次の操作を実行してください。"
            ' SetsumonCount is 1 here as in every block, so the set describes exactly thirty-four
            ' sub-questions, one per entry.
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        With ShikenInfo(9998, 28)
            ' 28 + 1 = 29 gives a0X-29.accdb.
            .QuestionFile = "a0X-29.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        With ShikenInfo(9998, 29)
            .QuestionFile = "a0X-30.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        ' Index 30 maps to a0X-31.accdb, and from here the last four entries use files 31 through
        ' 34.
        With ShikenInfo(9998, 30)
            .QuestionFile = "a0X-31.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        With ShikenInfo(9998, 31)
            .QuestionFile = "a0X-32.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        With ShikenInfo(9998, 32)
            ' Index 32 plus one gives 33, the last file before the closing entry.
            .QuestionFile = "a0X-33.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            .QuestionInfo(0).Point1 = 1
        End With
        ' This is the last entry, index 33 with file a0X-34.accdb, and it closes the block of
        ' thirty-four. Another task would take index 34 and file a0X-35.accdb.
        With ShikenInfo(9998, 33)
            .QuestionFile = "a0X-34.accdb"
            .Question = "次の操作を実行してください。"
            .SetsumonCount = 1
            .QuestionInfo(0).Question = "　・"
            .QuestionInfo(0).Keyword1 = Nothing
            .QuestionInfo(0).Keyword2 = Nothing
            .QuestionInfo(0).ContextID1 = 0
            .QuestionInfo(0).ContextID2 = 0
            .QuestionInfo(0).Skill = ""
            .QuestionInfo(0).Rank = "A"
            .QuestionInfo(0).SyouTask = 1
            ' After this assignment all thirty-four Point1 values are 1, so changing any single
            ' entry's score shifts the set's total by exactly the change made.
            .QuestionInfo(0).Point1 = 1
        End With
    End Sub
End Module
