Imports Fractal

Public Class FilterTests
    ''' <summary>The shipped filters, as the dialog reads them beside the program.</summary>
    Private ReadOnly FilePath As String = Path.Combine(Application.StartupPath, "Data", "Filters.xml")

    ''' <summary>
    ''' Answers the filters dialog that a click on the Filters row opens: it picks the Process entry
    ''' by index and the first ProcessEnd entry, then confirms or cancels. The answer is queued
    ''' before the click, which blocks until the dialog closes.
    ''' </summary>
    Private Sub Choose(ByVal Process As Integer, ByVal Ok As Boolean)
        OnDialog("frmFilters", Sub(Dialog As frmFilters)
                                   Dialog.cmdProcess.SelectedIndex = Process
                                   Dialog.cmdProcessEnd.SelectedIndex = 0
                                   If Ok Then Dialog.cmdOk.PerformClick() Else Dialog.cmdCancel.PerformClick()
                               End Sub)
        ClickFilters()
    End Sub

    <Fact>
    Public Sub ChosenFiltersGoIntoTheMarksAndChangeThePicture()
        Main().NewImage()
        Main.GenerateImage(Image)
        Dim Plain() As Integer = ShownPixels()
        Choose(0, True)
        With Main.SelectedFractal
            Assert.Equal("If X < Size.Width \ 2 Then", .FilterProcess)
            Assert.Equal("End If", .FilterProcessEnd)
        End With
        Main.GenerateImage(Image)
        Dim Filtered() As Integer = ShownPixels()
        Dim Width As Integer = Image.picPreview.Image.Width
        ' The left half is drawn as before; the right half is left black.
        Assert.Equal(Plain(Width \ 4), Filtered(Width \ 4))
        Assert.NotEqual(Plain(Width - 1), Filtered(Width - 1))
        Assert.Equal(Color.Black.ToArgb, Filtered(Width - 1))
    End Sub

    <Fact>
    Public Sub CancelLeavesTheFiltersAsTheyWere()
        Main().NewImage()
        ' Index 1 is picked and then cancelled, so no choice made in the dialog may reach the
        ' object.
        Choose(1, False)
        Assert.Equal("", Main.SelectedFractal.FilterProcess)
        Assert.Equal("", Main.SelectedFractal.FilterProcessEnd)
    End Sub

    <Theory>
    <InlineData(Nothing)>
    <InlineData("<ArrayOfFilter><Filter>")>
    Public Sub AMissingOrBadFileLeavesTheListsEmpty(ByVal Content As String)
        Main()
        ' The shipped text is kept and written back in Finally, so later tests still find the
        ' filters.
        Dim Kept As String = File.ReadAllText(FilePath)
        Try
            If Content Is Nothing Then File.Delete(FilePath) Else File.WriteAllText(FilePath, Content)
            ' Armed before New, because the filters load while the dialog is constructed and the
            ' error box is modal.
            Dim Said As List(Of String) = Messages()
            Dim Dialog As New frmFilters
            Assert.StartsWith("Cannot load filters", Said.Single)
            Assert.Equal(0, Dialog.cmdProcess.Items.Count + Dialog.cmdProcessEnd.Items.Count + Dialog.cmdPixelSet.Items.Count + Dialog.cmdPixelEnd.Items.Count)
        Finally
            File.WriteAllText(FilePath, Kept)
        End Try
    End Sub

    <Fact>
    Public Sub FiltersLoadFromAFileThatMayOnlyBeRead()
        Main()
        Dim Said As List(Of String) = Messages()
        ' FileShare.Read lets others only read while this stream is open, so the dialog's load
        ' succeeds only if it asks for read access alone.
        Using Reader As New FileStream(FilePath, FileMode.Open, FileAccess.Read, FileShare.Read)
            Assert.Equal(2, New frmFilters().cmdProcess.Items.Count)
            ' Only the missing file below is reported.
            Assert.False(New frmFilters().LoadFilters(FilePath & ".missing"))
        End Using
        Assert.StartsWith("Cannot load filters", Said.Single)
    End Sub

    ''' <summary>
    ''' Puts each shipped filter at its own mark, leaves a do-nothing If True / End If pair at the
    ''' other marks, and requires the default code to still compile with them inserted.
    ''' </summary>
    <Fact>
    Public Sub EveryShippedFilterCompilesAtItsMark()
        Main()
        Dim Shipped As New frmFilters
        For Each Item As Filter In Shipped.Filters
            ' The default Process and ProcessEnd texts form a matching block, so replacing either
            ' one with its shipped filter keeps the If balanced.
            Dim Sample As New VBCode With {.FilterProcess = "If True Then", .FilterProcessEnd = "End If"}
            Select Case Item.FilterType
                Case Filter.FilterTypes.Process : Sample.FilterProcess = Item.Code
                Case Filter.FilterTypes.ProcessEnd : Sample.FilterProcessEnd = Item.Code
                Case Filter.FilterTypes.PixelSet : Sample.FilterSetPixel = Item.Code
                Case Filter.FilterTypes.PixelEnd : Sample.FilterEndPixel = Item.Code
            End Select
            ' Passing Item.Code as the message makes a failure name the filter that broke; the
            ' test treats a ClassInstance that is not Nothing as a successful compile.
            Assert.True(New VBCode(New String() {"System", "System.Drawing"}, Main.InsertFilters(Fractal.My.Resources.DefaultCode, Sample)).ClassInstance IsNot Nothing, Item.Code)
        Next
        ' Four distinct types means the file holds a filter for each of the four marks handled
        ' above.
        Assert.Equal(4, Shipped.Filters.Select(Function(Item) Item.FilterType).Distinct.Count)
    End Sub
End Class
