Public Class IconFrameTests
    Private Shared Function Red() As Bitmap
        Dim picture As New Bitmap(32, 32)
        Using g As Graphics = Graphics.FromImage(picture)
            g.Clear(Color.FromArgb(255, 200, 30, 30))
        End Using
        Return picture
    End Function

    <Fact>
    Public Sub ButtonIconsPutThePictureInsideTheirFrames()
        Dim button As Bitmap = CType(SYVERELExtensibleBlizzardWarcraftTFTExtensions.CreateBtn(Red()), Bitmap)
        Assert.Equal(New Size(64, 64), button.Size)
        Assert.Equal(Color.FromArgb(255, 200, 30, 30).ToArgb, button.GetPixel(32, 32).ToArgb)
        Assert.Equal(Color.FromArgb(255, 200, 30, 30).ToArgb, button.GetPixel(5, 5).ToArgb)
        Assert.Equal(Color.FromArgb(255, 90, 90, 90).ToArgb, button.GetPixel(1, 1).ToArgb)

        Dim attack As Bitmap = CType(SYVERELExtensibleBlizzardWarcraftTFTExtensions.CreateATCBtn(Red()), Bitmap)
        Assert.Equal(New Size(64, 64), attack.Size)
        Assert.Equal(Color.FromArgb(255, 200, 30, 30).ToArgb, attack.GetPixel(9, 9).ToArgb)
        Assert.Equal(Color.FromArgb(255, 40, 90, 40).ToArgb, attack.GetPixel(5, 5).ToArgb)
    End Sub

    <Fact>
    Public Sub DisabledIconIsTheDarkenedPictureInABlackRim()
        Dim plain As Bitmap = CType(SYVERELExtensibleBlizzardWarcraftTFTExtensions.CreateBtn(Red()), Bitmap)
        Dim disabled As Bitmap = CType(SYVERELExtensibleBlizzardWarcraftTFTExtensions.CreateDisBtn(Red()), Bitmap)
        Assert.Equal(New Size(64, 64), disabled.Size)
        Assert.True(disabled.GetPixel(32, 32).GetBrightness < plain.GetPixel(32, 32).GetBrightness)
        Assert.True(disabled.GetPixel(32, 32).R > disabled.GetPixel(32, 32).G, "the picture still shows through")
        Assert.Equal(Color.Black.ToArgb, disabled.GetPixel(1, 32).ToArgb)
    End Sub
End Class
