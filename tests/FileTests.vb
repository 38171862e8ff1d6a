Imports Fractal

Public Class FileTests
    ''' <summary>
    ''' Builds a unique path in the temp folder from a new GUID plus Extension. An empty Extension
    ''' gives a bare name that can serve as a directory that does not exist.
    ''' </summary>
    Private Function TempName(ByVal Extension As String) As String
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & Extension)
    End Function

    ''' <summary>
    ''' Saves two objects to a .frc file and opens it into a fresh image. It then checks that names,
    ''' field values, filter marks and code come back, and that the redraw on opening matches the
    ''' picture drawn before saving.
    ''' </summary>
    <Fact>
    Public Sub AFrcBringsBackEveryObjectWithItsFiltersAndValues()
        ' NewImage leaves only the default Mandelbrot object, so the class created next sits at
        ' index 1.
        Main().NewImage()
        Main.CreateClass(Fractal.My.Resources.DefaultCode)
        Dim Second As VBCode = Main.Fractals(1)
        ' The marks are set before EditClass so that the filter text is compiled into the instance
        ' before it draws.
        Second.FilterProcess = "If X < Size.Width \ 2 Then"
        Second.FilterProcessEnd = "End If"
        Main.EditClass(Second, Second.ClassCode)
        Second.ClassInstance.Name = "Second"
        Second.ClassInstance.ZoomLeft = -1.25
        Second.ClassInstance.Iterations = 50
        Second.ClassInstance.Visible = True
        Main.GenerateImage(Image)
        ' Holds the pixels drawn with both objects, for comparison with the redraw done on
        ' opening.
        Dim Saved() As Integer = ShownPixels()
        Dim Name As String = TempName(".frc")
        ' The answer is queued before SaveFile because the modal dialog blocks the call until it
        ' closes; the polling timer types the name in and presses Save.
        OnFileDialog(Main.SaveFileDialog, Name)
        Main.SaveFile(True)

        Main.NewImage()
        OnFileDialog(Main.OpenFileDialog, Name)
        Main.OpenFile()
        ' Opening records the chosen path, so the later SaveFile with no dialog queued writes back
        ' to this same file.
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

        ' A failed edit keeps its text, and is saved so. Opening stops at that object and loads no
        ' part of it into the one before.
        Dim Said As List(Of String) = Messages()
        ' Messages is armed before EditClass because the compile error appears in a modal box that
        ' would otherwise block the test.
        Main.EditClass(Main.Fractals(1), "Public Sub Broken(")
        Assert.StartsWith("Cannot compile", Said.Single)
        ' No dialog is queued: FilePath is still the file opened above.
        Main.SaveFile()
        Main.NewImage()
        Said = Messages()
        OnFileDialog(Main.OpenFileDialog, Name)
        Main.OpenFile()
        ' Fractals.Single also proves that the object which failed to compile was not added to the
        ' list.
        Assert.StartsWith("Cannot compile", Said.Single)
        Assert.Equal("", Main.Fractals.Single.FilterProcess)
    End Sub

    ''' <summary>
    ''' Creates an object with one field of each handled type, sets the fields by reflection, saves
    ''' and reopens the file, and compares every value.
    ''' </summary>
    <Fact>
    Public Sub AFrcKeepsAFieldOfEveryTypeItHandles()
        Main().NewImage()
        ' Visible is declared False and never set, so the later check shows that a False value
        ' also survives the round trip.
        Main.CreateClass(String.Join(vbCrLf, "Public Name As String = ""Types""", "Public Visible As Boolean = False", "Public Amount As Decimal",
                                     "Public Scale As Double", "Public Ratio As Single", "Public Big As Long", "Public Count As Integer",
                                     "Public Small As Short", "Public Tiny As Byte"))
        ' The literals are typed (D, F, L, CShort, CByte) so that Assert.Equal on the boxed values
        ' also checks each type. 1L << 40 lies beyond Integer range, so a Long must be kept whole.
        Dim Values As New Dictionary(Of String, Object) From {{"Name", "Kept"}, {"Amount", 12.5D}, {"Scale", -1.5}, {"Ratio", 0.25F},
            {"Big", 1L << 40}, {"Count", -7}, {"Small", CShort(300)}, {"Tiny", CByte(200)}}
        For Each Pair In Values
            Main.Fractals(1).ClassInstance.GetType.GetField(Pair.Key).SetValue(Main.Fractals(1).ClassInstance, Pair.Value)
        Next
        ' Save reuses the file name it has, without asking.
        Main.FilePath = TempName(".frc")
        ' The name is copied before saving because NewImage clears FilePath.
        Dim Name As String = Main.FilePath
        Main.SaveFile()

        Main.NewImage()
        OnFileDialog(Main.OpenFileDialog, Name)
        Main.OpenFile()
        Assert.Equal(2, Main.Fractals.Count)
        For Each Pair In Values
            Assert.Equal(Pair.Value, Main.Fractals(1).ClassInstance.GetType.GetField(Pair.Key).GetValue(Main.Fractals(1).ClassInstance))
        Next
        Assert.False(Main.Fractals(1).ClassInstance.Visible)
    End Sub

    ''' <summary>
    ''' A name ending in .vb makes save write only the selected object's code as text, and makes
    ''' open compile such a file as the only object.
    ''' </summary>
    <Fact>
    Public Sub OtherExtensionsSaveAndOpenTheSelectedCodeAsText()
        Main().NewImage()
        Dim Name As String = TempName(".vb")
        OnFileDialog(Main.SaveFileDialog, Name)
        ' FilePath is empty after NewImage, so the queued dialog supplies the name; the file must
        ' hold the default code exactly.
        Main.mnuSave.PerformClick()
        Assert.Equal(Fractal.My.Resources.DefaultCode, File.ReadAllText(Name))
        Main.EditClass(Main.SelectedFractal, Main.SelectedFractal.ClassCode.Replace("""Mandelbrot""", """Text"""))
        ' No dialog is queued, so this save reuses the name chosen above, and the file shows the
        ' edited name.
        Main.toolSave.PerformClick()
        Assert.Contains("""Text""", File.ReadAllText(Name))

        Main.NewImage()
        OnFileDialog(Main.OpenFileDialog, Name)
        Main.toolOpen.PerformClick()
        Assert.Equal("Text", Main.Fractals.Single.ClassInstance.Name)
        Assert.Equal(Name, Main.FilePath)
    End Sub

    ''' <summary>
    ''' A failed save, a source that does not compile and a file that is missing must each raise
    ''' exactly one message box.
    ''' </summary>
    <Fact>
    Public Sub SaveAndOpenFailuresAreReported()
        Main().NewImage()
        Dim Said As List(Of String) = Messages()
        ' The directory part is a fresh temp name that is never created, so writing into it fails.
        Main.FilePath = Path.Combine(TempName(""), "missing.frc")
        Main.SaveFile()
        Assert.StartsWith("Cannot save file", Said.Single)

        Dim Broken As String = TempName(".vb")
        ' A truncated Sub header, so compiling the opened file fails.
        File.WriteAllText(Broken, "Public Sub Broken(")
        Said = Messages()
        OnFileDialog(Main.OpenFileDialog, Broken)
        Main.OpenFile(False)
        Assert.StartsWith("Cannot compile", Said.Single)

        ' The dialog normally refuses a name that does not exist. Turning the check off lets the
        ' missing file reach OpenFile; Finally restores the check, since later tests share this
        ' same dialog instance.
        Main.OpenFileDialog.CheckFileExists = False
        Try
            Said = Messages()
            OnFileDialog(Main.OpenFileDialog, TempName(".frc"))
            Main.OpenFile(False)
            Assert.StartsWith("Cannot open file", Said.Single)
        Finally
            Main.OpenFileDialog.CheckFileExists = True
        End Try
    End Sub

    ''' <summary>
    ''' Exports the generated image under each extension and reads it back to check the encoded
    ''' format and that its size matches the preview.
    ''' </summary>
    <Theory>
    <InlineData(".bmp")>
    <InlineData(".gif")>
    <InlineData(".ico")>
    <InlineData(".png")>
    <InlineData(".jpg")>
    <InlineData(".jpeg")>
    <InlineData(".tif")>
    <InlineData(".TIFF")>
    Public Sub ExportSavesTheImageInTheFormatOfItsExtension(ByVal Extension As String)
        Main().NewImage()
        Main.GenerateImage(Image)
        Dim Name As String = TempName(Extension)
        OnFileDialog(Main.SaveImageDialog, Name)
        Main.mnuExportImage.PerformClick()
        ' GDI+ has no icon encoder: an .ico is written with PNG data.
        Dim Formats As New Dictionary(Of String, Imaging.ImageFormat) From {{".bmp", Imaging.ImageFormat.Bmp}, {".gif", Imaging.ImageFormat.Gif},
            {".ico", Imaging.ImageFormat.Png}, {".png", Imaging.ImageFormat.Png}, {".jpg", Imaging.ImageFormat.Jpeg},
            {".jpeg", Imaging.ImageFormat.Jpeg}, {".tif", Imaging.ImageFormat.Tiff}, {".tiff", Imaging.ImageFormat.Tiff}}
        Using Saved As Drawing.Image = Drawing.Image.FromFile(Name)
            ' RawFormat.Guid identifies the format GDI+ detected when reading the file back.
            Assert.Equal(Formats(Extension.ToLower()).Guid, Saved.RawFormat.Guid)
            Assert.Equal(Image.picPreview.Image.Size, Saved.Size)
        End Using
        ' Mono's file dialog hangs when answered while it draws thumbnails of the images it lists.
        File.Delete(Name)
    End Sub

    ''' <summary>
    ''' Export must refuse when nothing has been drawn, then refuse an extension it has no format
    ''' for, and write no file.
    ''' </summary>
    <Fact>
    Public Sub ExportRefusesAnUnknownExtensionAndAnEmptyImage()
        Main().NewImage()
        Dim Said As List(Of String) = Messages()
        ' No file dialog is queued, so the export must stop before showing one; an unanswered
        ' modal dialog would hang the test.
        Main.mnuExportImage.PerformClick()
        Assert.StartsWith("Error: Image is empty. Cannot save.", Said.Single)

        Main.GenerateImage(Image)
        Dim Name As String = TempName(".xyz")
        Said = Messages()
        OnFileDialog(Main.SaveImageDialog, Name)
        Main.mnuExportImage.PerformClick()
        Assert.Contains("Image format not recognized", Said.Single)
        Assert.False(File.Exists(Name))
    End Sub

    ''' <summary>
    ''' Moves Readme.txt aside so the licence cannot be read, and moves it back in Finally so the
    ''' other licence test still finds it.
    ''' </summary>
    <Fact>
    Public Sub LicenceWithoutTheFileSaysSo()
        Main()
        Dim Readme As String = Path.Combine(Application.StartupPath, "Readme.txt")
        File.Move(Readme, Readme & ".away")
        Try
            Dim Said As List(Of String) = Messages()
            Main.mnuShowLicence.PerformClick()
            Assert.StartsWith("Error opening licence", Said.Single)
        Finally
            File.Move(Readme & ".away", Readme)
        End Try
    End Sub

    ''' <summary>
    ''' The licence opens in the code editor dialog; the answer reads the text box and its ReadOnly
    ''' flag before cancelling.
    ''' </summary>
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
        ' Checks that the shipped Readme was shown, not an empty text.
        Assert.StartsWith("Fractal", Shown)
        Assert.True(Locked)
    End Sub
End Class
