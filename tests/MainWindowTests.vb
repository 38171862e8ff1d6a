Imports Fractal

Public Class MainWindowTests
    ''' <summary>
    ''' After NewImage the Properties window lists the single default object, with one grid row per
    ''' public field plus the Filters row.
    ''' </summary>
    <Fact>
    Public Sub StartListsTheDefaultFractal()
        Main().NewImage()
        Assert.Equal(1, Main.Fractals.Count)
        Assert.Equal("Mandelbrot", Properties.lstObjects.Text)
        Assert.True(Properties.Visible)
        Assert.Equal(Main.Fractals(0).ClassInstance.GetType.GetFields.Length + 1, Properties.dataProperties.RowCount)
        ' Grid cells hold text, so the Integer 100 is shown as "100".
        Assert.Equal("100", Shown("Iterations"))
    End Sub

    ''' <summary>
    ''' New must undo an added object, a drawn image and a set path, leaving one object, no path and
    ''' no image window.
    ''' </summary>
    <Fact>
    Public Sub NewImageStartsAFreshList()
        Main().NewImage()
        Main.mnuNewObject.PerformClick()
        Main.GenerateImage(Image)
        Main.FilePath = "old.frc"
        Main.mnuNew.PerformClick()
        Assert.Equal(1, Main.Fractals.Count)
        Assert.Equal("", Main.FilePath)
        Assert.DoesNotContain(Main.MdiChildren, Function(Child) TypeOf Child Is frmImage)
    End Sub

    <Fact>
    Public Sub GenerateImageDrawsTheMandelbrotSet()
        Main().NewImage()
        Main.mnuGenerateImage.PerformClick()
        Dim Drawn As Bitmap = Image.picPreview.Image
        ' The bitmap takes its size from the stored Width and Height settings.
        Assert.Equal(New Size(Fractal.My.Settings.Width, Fractal.My.Settings.Height), Drawn.Size)
        ' The view's centre lies in the set (black), its corner outside it.
        Assert.Equal(Color.Black.ToArgb, Drawn.GetPixel(Drawn.Width \ 2, Drawn.Height \ 2).ToArgb)
        Assert.NotEqual(Color.Black.ToArgb, Drawn.GetPixel(0, 0).ToArgb)
        ' The status bar shows the elapsed time once drawing finishes.
        Assert.StartsWith("Time: ", Main.lblGeneration.Text)
    End Sub

    <Fact>
    Public Sub AScriptThatFailsAtRunTimeCannotGenerate()
        Main().NewImage()
        ' 'Assign-set' is text in the default code. Swapping in a read at index -1 still compiles
        ' with no message, so the failure shows only when the image is generated.
        Main.EditClass(Main.SelectedFractal, Main.SelectedFractal.ClassCode.Replace("'Assign-set'", "Value = Pixels(-1)"))
        Dim Said As List(Of String) = Messages()
        Main.GenerateImage(Image)
        Assert.StartsWith("Cannot generate image", Said.Single)
    End Sub

    <Fact>
    Public Sub ClicksZoomAroundThePointAndMovesShowThePosition()
        Main().NewImage()
        Main.GenerateImage(Image)
        Dim Box As PictureBox = Image.picPreview
        ' A left click a quarter of the way across halves the view around -1.5 + 0i.
        Raise(Box, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, Box.Width \ 4, Box.Height \ 2, 0))
        ' Before the click the view is 4 wide and 3 high from left -2.5 and top -1.5. A quarter
        ' across is -2.5 + 4 / 4 = -1.5 and half down is -1.5 + 3 / 2 = 0. Halving gives width 2
        ' and height 1.5, so left = -1.5 - 1 = -2.5 and top = 0 - 0.75 = -0.75.
        With Main.SelectedFractal.ClassInstance
            Assert.Equal(2.0, .ZoomWidth)
            Assert.Equal(1.5, .ZoomHeight)
            Assert.Equal(-2.5, .ZoomLeft)
            Assert.Equal(-0.75, .ZoomTop)
        End With
        Assert.Equal("2", Shown("ZoomWidth"))
        ' -1.5 + 0i lies in the set, so the pixel at the new centre is black.
        Assert.Equal(Color.Black.ToArgb, CType(Box.Image, Bitmap).GetPixel(Box.Width \ 2, Box.Height \ 2).ToArgb)
        ' A right click at the centre zooms out, doubling the width from 2 back to 4 around -1.5 +
        ' 0i.
        Raise(Box, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, Box.Width \ 2, Box.Height \ 2, 0))
        Assert.Equal(4.0, Main.SelectedFractal.ClassInstance.ZoomWidth)

        ' The corner pixel maps to the view's left and top: centred on -1.5 + 0i with width 4 and
        ' height 3, left is -1.5 - 2 = -3.5 and top is 0 - 1.5 = -1.5.
        Raise(Box, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 0, 0, 0))
        Assert.Equal("X: -3.5", Main.lblPositionX.Text)
        Assert.Equal("Y: -1.5", Main.lblPositionY.Text)
        Assert.Equal("D: 2.5", Main.lblPositionD.Text)
        ' Leaving the picture resets the readouts to zero.
        Raise(Box, "OnMouseLeave", EventArgs.Empty)
        Assert.Equal("X: 0", Main.lblPositionX.Text)
    End Sub

    ''' <summary>
    ''' Queues an answer for the code editor that toolEdit opens: it rewrites the text with Change,
    ''' then presses OK or Cancel.
    ''' </summary>
    Private Sub Edit(ByVal Change As Func(Of String, String), ByVal Ok As Boolean)
        OnDialog("frmEdit", Sub(Dialog As frmEdit)
                                Dialog.txtCode.Text = Change(Dialog.txtCode.Text)
                                If Ok Then Dialog.cmdOK.PerformClick() Else Dialog.cmdCancel.PerformClick()
                            End Sub)
        Main.toolEdit.PerformClick()
    End Sub

    <Fact>
    Public Sub EditCodeCompilesTheChangedCode()
        Main().NewImage()
        Edit(Function(Code) Code.Replace("Iterations As Integer = 100", "Iterations As Integer = 7"), True)
        Assert.Equal(7, Main.SelectedFractal.ClassInstance.Iterations)
        Assert.Contains("= 7", Main.SelectedFractal.ClassCode)
    End Sub

    <Fact>
    Public Sub EditCodeThatDoesNotCompileSaysWhy()
        Main().NewImage()
        Dim Said As List(Of String) = Messages()
        ' The appended Sub calls an undeclared name, so the VB compiler's error BC30451 must
        ' appear in the message.
        Edit(Function(Code) Code & "Sub Broken()" & vbCrLf & "Undeclared()" & vbCrLf & "End Sub", True)
        Assert.StartsWith("Cannot compile", Said.Single)
        Assert.Contains("BC30451", Said.Single)
    End Sub

    <Fact>
    Public Sub EditCodeCancelChangesNothing()
        Main().NewImage()
        Dim Before As String = Main.SelectedFractal.ClassCode
        ' Emptying the text and cancelling must keep both the old code and the compiled instance's
        ' values.
        Edit(Function(Code) "", False)
        Assert.Equal(Before, Main.SelectedFractal.ClassCode)
        Assert.Equal(100, Main.SelectedFractal.ClassInstance.Iterations)
    End Sub

    ''' <summary>
    ''' The expected values are typed (Double, Integer, Boolean, String), so Assert.Equal also
    ''' checks that the cell text was converted to the field's declared type; "20" must become
    ''' Integer 20, not a string.
    ''' </summary>
    <Theory>
    <InlineData("ZoomWidth", "1.5", 1.5)>
    <InlineData("Iterations", "20", 20)>
    <InlineData("Visible", "False", False)>
    <InlineData("Name", "Mine", "Mine")>
    Public Sub PropertiesStoreTheValueParsedToTheFieldsType(ByVal Field As String, ByVal Text As String, ByVal Expected As Object)
        Main().NewImage()
        ValueCell(Field).Value = Text
        Assert.Equal(Expected, Main.SelectedFractal.ClassInstance.GetType.GetField(Field).GetValue(Main.SelectedFractal.ClassInstance))
    End Sub

    ''' <summary>
    ''' Each text fails to parse for its field's type, including "1.5" for an Integer. One message
    ''' must appear and the field must keep its old value.
    ''' </summary>
    <Theory>
    <InlineData("ZoomWidth", "wide")>
    <InlineData("Iterations", "1.5")>
    <InlineData("Visible", "yes")>
    Public Sub PropertiesRefuseAValueThatDoesNotParse(ByVal Field As String, ByVal Text As String)
        Main().NewImage()
        Dim Before As Object = Main.SelectedFractal.ClassInstance.GetType.GetField(Field).GetValue(Main.SelectedFractal.ClassInstance)
        Dim Said As List(Of String) = Messages()
        ValueCell(Field).Value = Text
        Assert.StartsWith("Error, cannot set field", Said.Single)
        Assert.Equal(Before, Main.SelectedFractal.ClassInstance.GetType.GetField(Field).GetValue(Main.SelectedFractal.ClassInstance))
    End Sub

    <Fact>
    Public Sub ViewPropertiesHidesAndShowsTheWindow()
        Main().NewImage()
        ' Each click toggles both the window and the menu item's check mark.
        Main.mnuProperties.PerformClick()
        Assert.False(Properties.Visible)
        Assert.False(Main.mnuProperties.Checked)
        Main.mnuProperties.PerformClick()
        Assert.True(Properties.Visible)
        Assert.True(Main.mnuProperties.Checked)
    End Sub

    <Fact>
    Public Sub ObjectsAreAddedImportedAndRemoved()
        Main().NewImage()
        Main.cmdNewObject.PerformClick()
        Assert.Equal(2, Main.Fractals.Count)
        Dim Name As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".vb")
        File.WriteAllText(Name, Fractal.My.Resources.DefaultCode.Replace("""Mandelbrot""", """Imported"""))
        OnFileDialog(Main.OpenFileDialog, Name)
        Main.cmdImportObject.PerformClick()
        Assert.Equal(3, Main.Fractals.Count)
        Assert.Equal("Imported", Main.Fractals(2).ClassInstance.Name)
        ' Selecting the second entry makes it the one Remove deletes, and the imported object
        ' moves down to index 1.
        Properties.lstObjects.SelectedIndex = 1
        Main.cmdRemoveObject.PerformClick()
        Assert.Equal(New String() {"Mandelbrot", "Imported"}, Main.Fractals.Select(Function(Item) CStr(Item.ClassInstance.Name)))
        Assert.Equal(2, Properties.lstObjects.Items.Count)
    End Sub

    <Fact>
    Public Sub OptionsAreStoredAndUsedByGenerate()
        Main().NewImage()
        ' The settings are shared by every later test, so they are kept here and restored in
        ' Finally.
        Dim Kept() As Object = {Fractal.My.Settings.Width, Fractal.My.Settings.Height, Fractal.My.Settings.ZoomFactor, Fractal.My.Settings.AutoAsk}
        Try
            OnDialog("frmSettings", Sub(Dialog As frmSettings)
                                        Dialog.txtWidth.Text = "120"
                                        Dialog.txtHeight.Text = "90"
                                        Dialog.txtZoomFactor.Text = "0.25"
                                        ' AutoAsk makes generating show the options dialog first,
                                        ' which the answers below rely on.
                                        Dialog.chkAutoAsk.Checked = True
                                        Dialog.cmdOK.PerformClick()
                                    End Sub)
            Main.cmdOptions.PerformClick()
            Assert.Equal(0.25, Fractal.My.Settings.ZoomFactor)
            ' Asked first: OK generates at the new size, Cancel stops.
            OnDialog("frmSettings", Sub(Dialog As frmSettings) Dialog.cmdOK.PerformClick())
            Main.toolGenerate.PerformClick()
            Assert.Equal(New Size(120, 90), Image.picPreview.Image.Size)
            Dim Before As Drawing.Image = Image.picPreview.Image
            OnDialog("frmSettings", Sub(Dialog As frmSettings) Dialog.cmdCancel.PerformClick())
            Main.toolGenerate.PerformClick()
            ' Assert.Same shows the preview still holds the very same Image object, so nothing was
            ' drawn.
            Assert.Same(Before, Image.picPreview.Image)
            ' Text that is no number is refused, and nothing is drawn.
            Dim Said As List(Of String) = Messages()
            OnDialog("frmSettings", Sub(Dialog As frmSettings)
                                        Dialog.txtWidth.Text = "abc"
                                        Dialog.cmdOK.PerformClick()
                                    End Sub)
            Main.toolGenerate.PerformClick()
            Assert.StartsWith("Cannot set options", Said.Single)
            ' Width stays at the 120 stored earlier, so a failed parse stores nothing.
            Assert.Equal(120, Fractal.My.Settings.Width)
            Assert.Same(Before, Image.picPreview.Image)
        Finally
            Fractal.My.Settings.Width = Kept(0)
            Fractal.My.Settings.Height = Kept(1)
            Fractal.My.Settings.ZoomFactor = Kept(2)
            Fractal.My.Settings.AutoAsk = Kept(3)
        End Try
    End Sub

    <Fact>
    Public Sub CopyImagePutsTheImageOnTheClipboard()
        Main().NewImage()
        Main.GenerateImage(Image)
        ' Cleared first, so an image found afterwards must come from Copy.
        Clipboard.Clear()
        Main.cmdCopy.PerformClick()
        Assert.True(Clipboard.ContainsImage())
    End Sub

    <Fact>
    Public Sub ViewMenuShowsAndHidesTheBarsAndKeepsTheChoice()
        Main().NewImage()
        Try
            ' Each click toggles its bar and the stored setting; Finally clicks again so both bars
            ' are visible for later tests.
            Main.mnuViewToolbar.PerformClick()
            Main.mnuViewStatusbar.PerformClick()
            Assert.False(Main.ToolStrip.Visible Or Main.StatusStrip.Visible)
            Assert.False(Fractal.My.Settings.ViewToolbar Or Fractal.My.Settings.ViewStatusbar)
        Finally
            Main.mnuViewToolbar.PerformClick()
            Main.mnuViewStatusbar.PerformClick()
        End Try
        Assert.True(Main.ToolStrip.Visible And Main.StatusStrip.Visible)
        Assert.True(Fractal.My.Settings.ViewToolbar And Fractal.My.Settings.ViewStatusbar)
    End Sub

    <Fact>
    Public Sub WindowsMenuArrangesAndClosesTheChildren()
        Main().NewImage()
        Main.GenerateImage(Image)
        Main.mnuTileVertical.PerformClick()
        ' Vertical tiling puts the two windows side by side with the same top; horizontal tiling
        ' puts them one above the other with the same left.
        Assert.Equal(Image.Top, Properties.Top)
        Assert.NotEqual(Image.Left, Properties.Left)
        Main.mnuTileHorizontal.PerformClick()
        Assert.Equal(Image.Left, Properties.Left)
        Assert.NotEqual(Image.Top, Properties.Top)
        Main.mnuCascade.PerformClick()
        ' Cascade and Arrange Icons are run only to check that they complete.
        Main.mnuArrangeIcons.PerformClick()
        Main.mnuCloseAll.PerformClick()
        ' Only visible children are counted, so a child that is hidden rather than disposed also
        ' passes.
        Assert.Empty(Main.MdiChildren.Where(Function(Child) Child.Visible))
    End Sub

    <Fact>
    Public Sub AboutShowsTheAuthor()
        Main()
        Dim Said As List(Of String) = Messages()
        Main.mnuAbout.PerformClick()
        Assert.StartsWith("Made by", Said.Single)
    End Sub

    <Fact>
    Public Sub ExitClosesThePropertiesAndImageWindows()
        Main().NewImage()
        Main.GenerateImage(Image)
        ' The forms are captured first, because after disposal the default instances would be
        ' recreated on the next access.
        Dim Closing As frmMain = Main(), Tools As frmProperties = Properties, Picture As frmImage = Image
        Closing.mnuExit.PerformClick()
        Assert.True(Closing.IsDisposed And Tools.IsDisposed And Picture.IsDisposed)
    End Sub
End Class
