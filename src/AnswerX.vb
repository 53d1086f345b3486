Option Strict Off
Option Explicit On

''' <summary>
''' Decides whether an answer counts as correct by turning a question index into a call to one of
''' thirty-four private checkers through CheckQX. The checkers pass their verdict through the shared
''' flag Q1 rather than through their return values, and CheckQX returns whatever Q1 holds after the
''' call. Every checker shown sets Q1 to True with no condition, so any index from 0 through 33
''' yields True.
''' </summary>
Module AnswerX
	
	''' <summary>
	''' Routes a zero-based question index to its checker. Index 0 runs CheckQX01 and index 33 runs
	''' CheckQX34. Any other value matches no case. The result is Q1, where the checker leaves its
	''' verdict.
	''' </summary>
	Public Function CheckQX(ByVal QuestionIndex As Short) As Boolean
		' With Resume Next, no error raised inside a checker reaches the caller.
		On Error Resume Next
		' QuestionIndex is passed ByVal, so this shift to one-based numbering does not change the
		' caller's variable.
		QuestionIndex = QuestionIndex + 1 'Index増加値:2013.12.16
		' To add a question, add a case here and a matching CheckQXnn. ShikenInfo and
		' History.ScoreInfo allow question indexes only up to 34.
		Select Case QuestionIndex
			' Worked example: QuestionIndex 5 becomes 6 and runs CheckQX06. An input of -1 becomes
			' 0, and 32767 overflows Short, so Resume Next skips that assignment and the index
			' stays 32767; both fall through every case and no checker runs.
			Case 1
				' The checker's own Boolean is stored here but replaced by Q1 after the Select, so
				' only its effect on Q1 reaches the caller.
				CheckQX = CheckQX01
			Case 2
				CheckQX = CheckQX02
			Case 3
				CheckQX = CheckQX03
			Case 4
				CheckQX = CheckQX04
			Case 5
				CheckQX = CheckQX05
			Case 6
				CheckQX = CheckQX06
			Case 7
				CheckQX = CheckQX07
			Case 8
				CheckQX = CheckQX08
			Case 9
				CheckQX = CheckQX09
			Case 10
				CheckQX = CheckQX10
			Case 11
				CheckQX = CheckQX11
			Case 12
				CheckQX = CheckQX12
			Case 13
				CheckQX = CheckQX13
			Case 14
				CheckQX = CheckQX14
			Case 15
				CheckQX = CheckQX15
			Case 16
				CheckQX = CheckQX16
			Case 17
				CheckQX = CheckQX17
			Case 18
				CheckQX = CheckQX18
			Case 19
				CheckQX = CheckQX19
			Case 20
				CheckQX = CheckQX20
			Case 21
				CheckQX = CheckQX21
			Case 22
				CheckQX = CheckQX22
			Case 23
				CheckQX = CheckQX23
			Case 24
				CheckQX = CheckQX24
			Case 25
				CheckQX = CheckQX25
			Case 26
				CheckQX = CheckQX26
			Case 27
				CheckQX = CheckQX27
			Case 28
				CheckQX = CheckQX28
			Case 29
				CheckQX = CheckQX29
			Case 30
				CheckQX = CheckQX30
			Case 31
				CheckQX = CheckQX31
			Case 32
				CheckQX = CheckQX32
			Case 33
				CheckQX = CheckQX33
			Case 34
				CheckQX = CheckQX34

		End Select
		' Q1 is not cleared before the Select, so an index that matched no case returns whatever
		' Q1 held when CheckQX was called.
		CheckQX = Q1
	End Function
	
	Public Function CheckQ5(ByVal QuestionIndex As Short) As Boolean
    End Function
	''' <summary>
	''' Each checker sets the shared flag Q1 in basCommon. Any error jumps to error_exit, which
	''' leaves the function without raising the error again.
	''' </summary>
	Private Function CheckQX01() As Boolean
		' This handler is local to the checker, so an error raised here stops at error_exit and
		' does not reach the Resume Next in CheckQX.
		On Error GoTo error_exit

		' Nothing is tested before this assignment, so question 1 scores as correct whatever was
		' answered.
		Q1 = True

		' Exit Function keeps the normal path from running into the handler label; the function
		' name is never assigned, so it returns False whichever way it ends.
		Exit Function
' Reached only after an error, and leaves Q1 as it stood before the failing statement.
error_exit: 

	End Function
	''' <summary>
	''' CheckQX02 through CheckQX34 have the same body as CheckQX01, so questions 2 to 34 also set
	''' Q1 to True unconditionally.
	''' </summary>
	Private Function CheckQX02() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 

	End Function
	Private Function CheckQX03() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 

	End Function
	Private Function CheckQX04() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 

	End Function
	Private Function CheckQX05() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 
	End Function
	Private Function CheckQX06() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 
	End Function
	Private Function CheckQX07() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 
	End Function
	Private Function CheckQX08() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 
	End Function
	Private Function CheckQX09() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 
	End Function
	Private Function CheckQX10() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 
	End Function
	Private Function CheckQX11() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 
	End Function
	Private Function CheckQX12() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 
	End Function
	Private Function CheckQX13() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 
	End Function
	Private Function CheckQX14() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 
	End Function
	Private Function CheckQX15() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 
	End Function
	Private Function CheckQX16() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 
	End Function
	Private Function CheckQX17() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 
	End Function
	Private Function CheckQX18() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 
	End Function
	Private Function CheckQX19() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 
	End Function
	Private Function CheckQX20() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 
	End Function
	Private Function CheckQX21() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 
	End Function
	Private Function CheckQX22() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 
	End Function
	Private Function CheckQX23() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 
	End Function
	Private Function CheckQX24() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 
	End Function
	Private Function CheckQX25() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 
	End Function
	Private Function CheckQX26() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 
	End Function
	Private Function CheckQX27() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 
	End Function
	Private Function CheckQX28() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 
	End Function
	Private Function CheckQX29() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 
	End Function
	Private Function CheckQX30() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 
	End Function
	Private Function CheckQX31() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 
	End Function
	Private Function CheckQX32() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 
	End Function
	Private Function CheckQX33() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 
	End Function
	''' <summary>
	''' CheckQX34 is the highest checker CheckQX can reach, through index 33; a CheckQX35 would also
	''' need its own Case in that Select.
	''' </summary>
	Private Function CheckQX34() As Boolean
		On Error GoTo error_exit

		Q1 = True

		Exit Function
error_exit: 
	End Function
End Module
