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
        Assert.Equal(GetFolderPath(FolderType.MosDefaultDocuments) & "\", path)
        Dim created As String = FullLocation
        RestoreAllOptions()
        Assert.Equal("", FullLocation)
        Assert.NotEqual(0, RegOpenQueryValue(HKEY_CURRENT_USER, created, "Path", path))
    End Sub
End Class
