Imports MOSACCESS2010.My

Public Class MenuTests
    <Fact>
    Public Sub MenuStartsWithTheFourSetsLoaded()
        Candidate.Prepare()
        Assert.Equal("Access2010", MyProject.Forms.frmMenu.Text)
        ' The 1280x1024 screen of tests/run, in points
        Assert.Equal({0, 0, 960, 768}, {WorkRect.Left, WorkRect.Top, WorkRect.Right, WorkRect.Bottom})
        ' Question files are named from the one-based set and task numbers: set index 0, task 0 is
        ' a01-01, and set 3, task 33 is a04-34.
        Assert.Equal("a01-01.accdb", ShikenInfo(0, 0).QuestionFile)
        Assert.Equal("a04-34.accdb", ShikenInfo(3, 33).QuestionFile)
        ' Task 2 of set 1 is marked to copy a file before it starts.
        Assert.Equal(CShort(BeforeQuestion.CopyFile), ShikenInfo(0, 1).QuestionInfo(0).BeforeQuestion)
    End Sub
End Class
