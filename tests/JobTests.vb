Imports Fractal

Public Class JobTests
    <Fact>
    Public Sub StartListsTheDefaultFractal()
        Main().NewImage()
        Assert.Equal(1, Main.Fractals.Count)
        Assert.Equal("Mandelbrot", Properties.lstObjects.Text)
        Assert.True(Properties.Visible)
        Assert.Equal(Main.Fractals(0).ClassInstance.GetType.GetFields.Length + 1, Properties.dataProperties.RowCount)
    End Sub

    <Fact>
    Public Sub GenerateImageDrawsTheMandelbrotSet()
        Main().NewImage()
        Main.GenerateImage(Image)
        Dim Shown As Bitmap = Image.picPreview.Image
        Assert.Equal(New Size(Fractal.My.Settings.Width, Fractal.My.Settings.Height), Shown.Size)
        ' The view's centre lies in the set (black), its corner outside it.
        Assert.Equal(Color.Black.ToArgb, Shown.GetPixel(Shown.Width \ 2, Shown.Height \ 2).ToArgb)
        Assert.NotEqual(Color.Black.ToArgb, Shown.GetPixel(0, 0).ToArgb)
        Assert.StartsWith("Time: ", Main.lblGeneration.Text)
    End Sub

End Class
