Imports Fractal

Public Class FileTests
    Private Function TempName(ByVal Extension As String) As String
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & Extension)
    End Function

    <Fact>
    Public Sub AFrcBringsBackEveryObjectWithItsFiltersAndValues()
        Main().NewImage()
        Main.CreateClass(Fractal.My.Resources.DefaultCode)
        Dim Second As VBCode = Main.Fractals(1)
        Second.FilterProcess = "If X < Size.Width \ 2 Then"
        Second.FilterProcessEnd = "End If"
        Main.EditClass(Second, Second.ClassCode)
        Second.ClassInstance.Name = "Second"
        Second.ClassInstance.ZoomLeft = -1.25
        Second.ClassInstance.Iterations = 50
        Second.ClassInstance.Visible = True
        Main.GenerateImage(Image)
        Dim Saved() As Integer = ShownPixels()
        Dim Name As String = TempName(".frc")
        OnFileDialog(Main.SaveFileDialog, Name)
        Main.SaveFile(True)

        Main.NewImage()
        OnFileDialog(Main.OpenFileDialog, Name)
        Main.OpenFile()
        Assert.Equal(Name, Main.FilePath)
        Assert.Equal(2, Main.Fractals.Count)
        Assert.Equal("Mandelbrot", Main.Fractals(0).ClassInstance.Name)
        With Main.Fractals(1)
            Assert.Equal("Second", .ClassInstance.Name)
            Assert.Equal(-1.25, .ClassInstance.ZoomLeft)
            Assert.Equal(50, .ClassInstance.Iterations)
            Assert.Equal("If X < Size.Width \ 2 Then", .FilterProcess)
            Assert.Equal("End If", .FilterProcessEnd)
            Assert.Equal(Second.ClassCode, .ClassCode)
        End With
        ' GenWhenOpening draws it again: the filter is compiled in, as when it was saved.
        Assert.Equal(Saved, ShownPixels())
    End Sub

    <Fact>
    Public Sub LicenceShowsTheReadmeReadOnly()
        Main()
        Dim Shown As String = Nothing, Locked As Boolean
        OnDialog("frmEdit", Sub(Dialog As frmEdit)
                                Shown = Dialog.txtCode.Text
                                Locked = Dialog.txtCode.ReadOnly
                                Dialog.cmdCancel.PerformClick()
                            End Sub)
        Main.mnuShowLicence.PerformClick()
        Assert.Equal(File.ReadAllText(Path.Combine(Application.StartupPath, "Readme.txt")), Shown)
        Assert.StartsWith("Fractal", Shown)
        Assert.True(Locked)
    End Sub
End Class
