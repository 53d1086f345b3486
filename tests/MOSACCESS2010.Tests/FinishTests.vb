Imports System.Drawing
Imports System.Reflection
Imports MOSACCESS2010.My

Public Class FinishTests
    ''' <summary>
    ''' Four distinct colours, one per image index, so a pixel read back tells which image is shown.
    ''' </summary>
    Private Shared ReadOnly Colors As Color() = {Color.Red, Color.Lime, Color.Blue, Color.Yellow}

    ''' <summary>Gives each image of the list a colour of its own, so that the image shown tells its index.</summary>
    Private Shared Sub Colour(ByVal list As ImageList, ByVal shade As Integer)
        list.Images.Clear()
        For Each c As Color In Colors
            Dim image As New Bitmap(list.ImageSize.Width, list.ImageSize.Height)
            Using g As Graphics = Graphics.FromImage(image)
                ' Integer division by shade dims each channel: shade 2 turns Red 255,0,0 into
                ' 127,0,0, so the hover images differ from the normal ones.
                g.Clear(Color.FromArgb(c.R \ shade, c.G \ shade, c.B \ shade))
            End Using
            list.Images.Add(image)
        Next
    End Sub

    Private Shared Function Shown(ByVal finish As frmFinish) As Color
        ' Pixel 1,1 of the button's image tells which coloured image the button holds.
        Return CType(finish.cmdScore.Image, Bitmap).GetPixel(1, 1)
    End Function

    Private Shared Sub Raise(ByVal target As Control, ByVal method As String)
        ' The event methods are protected, so they are invoked by reflection to stand in for mouse
        ' moves.
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub FinishScreenOpensWithTheButtonImageOfEachMode()
        Dim finish As frmFinish = MyProject.Forms.frmFinish
        Assert.Equal(4, finish.ButtonImage.Images.Count)
        Assert.Equal(4, finish.ButtonImageOver.Images.Count)
        Assert.Equal(New Size(151, 36), finish.ButtonImage.ImageSize)
        Assert.NotNull(finish.cmdScore.Image)
        ' The normal images keep full colours and the hover images get half.
        Colour(finish.ButtonImage, 1)
        Colour(finish.ButtonImageOver, 2)
        finish.Show()
        ' Each mode is paired with the image index it should show; RETRY and SKILL share index 2.
        For Each pair In {({HintModeList.HONBAN, 0}), ({HintModeList.HINT, 1}), ({HintModeList.RETRY, 2}), ({HintModeList.SKILL, 2})}
            HintMode = pair(0)
            ' OnActivated is raised so the form picks its image for the HintMode just set.
            GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(finish, {EventArgs.Empty})
            Assert.Equal(Colors(pair(1)).ToArgb, Shown(finish).ToArgb)
            ' Entering shows the halved hover image of the same index, and leaving restores the
            ' normal one.
            Raise(finish.cmdScore, "OnMouseEnter")
            Assert.Equal(Color.FromArgb(Colors(pair(1)).R \ 2, Colors(pair(1)).G \ 2, Colors(pair(1)).B \ 2).ToArgb, Shown(finish).ToArgb)
            Raise(finish.cmdScore, "OnMouseLeave")
            Assert.Equal(Colors(pair(1)).ToArgb, Shown(finish).ToArgb)
        Next
        finish.Hide()
    End Sub
End Class
