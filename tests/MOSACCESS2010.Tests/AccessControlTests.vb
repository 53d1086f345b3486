''' <summary>
''' Checks the program's Access handling against the stubs: starting Access at version 14.0,
''' ResetAllOptions writing a Documents trusted location under the current user and
''' RestoreAllOptions deleting it, and setup actions 107 and 108 copying a file into a folder named
''' by the question.
''' </summary>
Public Class AccessControlTests
    <Fact>
    Public Sub AccessStartsReadyUnderMono()
        Assert.False(CheckOfficeApp())
        Assert.Equal("14.0", MyApp.Version)
        QuitApp()
        RestoreAllOptions()
    End Sub

    <Fact>
    Public Sub TrustedLocationIsWrittenThenRemoved()
        Dim path As Object = Nothing
        For i As Integer = 0 To 7 ' what an earlier start of Access wrote
            RegDeleteKey(HKEY_CURRENT_USER, "Software\Microsoft\Office\14.0\Access\Security\Trusted Locations\Location" & i)
        Next
        ResetAllOptions()
        Assert.Equal("Software\Microsoft\Office\14.0\Access\Security\Trusted Locations\Location0", FullLocation)
        Assert.Equal(0, RegOpenQueryValue(HKEY_CURRENT_USER, FullLocation, "Path", path))
        Assert.Equal(GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\", path)
        ' The name is kept because RestoreAllOptions empties FullLocation, and it is still needed
        ' to show the key was deleted.
        Dim created As String = FullLocation
        RestoreAllOptions()
        Assert.Equal("", FullLocation)
        Assert.NotEqual(0, RegOpenQueryValue(HKEY_CURRENT_USER, created, "Path", path))
    End Sub

    ''' <summary>Setup 107 and 108 make the task's folder under Pictures or Documents and copy its file into it.</summary>
    <Fact>
    Public Sub SetupCopiesIntoTheNamedFolder()
        Ship("Sea.JPG", <Picture/>)
        IO.Directory.CreateDirectory(GetFolderPath(Environment.SpecialFolder.MyPictures))
        For Each Action As Short In {107, 108}
            ShikenInfo(2, 22).QuestionInfo(0).BeforeQuestion = Action
            ShikenInfo(2, 22).QuestionInfo(0).BeforePara1 = "海"
            Grade(2, 22, <Database/>)
            Assert.True(IO.File.Exists(GetFolderPath(If(Action = 107, Environment.SpecialFolder.MyPictures, Environment.SpecialFolder.MyDocuments)) & "/海/Sea.JPG"))
        Next
        ' The loop left action 108 and a folder name in this shared entry; these lines set it to
        ' action 107 with an empty parameter.
        ShikenInfo(2, 22).QuestionInfo(0).BeforeQuestion = 107
        ShikenInfo(2, 22).QuestionInfo(0).BeforePara1 = ""
    End Sub
End Class
