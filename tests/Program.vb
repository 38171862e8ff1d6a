Imports Fractal

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Reaches the program's default form instances, as its own code does, and answers the modal
''' dialogs that the jobs open.
''' </summary>
Friend Module Program
    ''' <summary>The main window, shown once; its Load runs New image.</summary>
    Function Main() As frmMain
        If Not Fractal.My.Forms.frmMain.Visible Then Fractal.My.Forms.frmMain.Show()
        Return Fractal.My.Forms.frmMain
    End Function

    ReadOnly Property Properties As frmProperties
        Get
            Return Fractal.My.Forms.frmProperties
        End Get
    End Property

    ReadOnly Property Image As frmImage
        Get
            Return Fractal.My.Forms.frmImage
        End Get
    End Property

    ''' <summary>Runs Answer on the next dialog of that type name as soon as its modal loop shows it.</summary>
    Sub OnDialog(ByVal TypeName As String, ByVal Answer As Action(Of Form))
        Dim Poll As New Timer With {.Interval = 50}
        AddHandler Poll.Tick, Sub()
                                  Dim Found As Form = Nothing
                                  For Each Open As Form In Application.OpenForms
                                      If Open.GetType.Name = TypeName AndAlso Open.Visible Then Found = Open
                                  Next
                                  If Found Is Nothing Then Exit Sub
                                  Poll.Stop()
                                  Answer(Found)
                              End Sub
        Poll.Start()
    End Sub

    ''' <summary>The pixels of the shown image.</summary>
    Function ShownPixels() As Integer()
        Dim Shown As Bitmap = Image.picPreview.Image
        Dim Colours(Shown.Width * Shown.Height - 1) As Integer
        For Y As Integer = 0 To Shown.Height - 1
            For X As Integer = 0 To Shown.Width - 1
                Colours(Y * Shown.Width + X) = Shown.GetPixel(X, Y).ToArgb()
            Next
        Next
        Return Colours
    End Function
End Module
