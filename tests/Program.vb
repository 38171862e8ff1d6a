Imports Fractal

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Reaches the program's default form instances, as its own code does, and answers the modal
''' dialogs that the program opens.
''' </summary>
Friend Module Program
    ''' <summary>The main window, shown once; its Load runs New image.</summary>
    Function Main() As frmMain
        If Not Fractal.My.Forms.frmMain.Visible Then
            PlaceShippedFiles()
            Fractal.My.Forms.frmMain.Show()
        End If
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

    ''' <summary>Runs Answer on the next dialog of that type name once its modal loop shows it, within ten seconds.</summary>
    Sub OnDialog(ByVal TypeName As String, ByVal Answer As Action(Of Form))
        Dim Poll As New Timer With {.Interval = 50}
        Dim Ticks As Integer
        AddHandler Poll.Tick, Sub()
                                  Dim Found As Form = Nothing
                                  For Each Open As Form In Application.OpenForms
                                      If Open.GetType.Name = TypeName AndAlso Open.Visible Then Found = Open
                                  Next
                                  Ticks += 1
                                  If Found Is Nothing And Ticks < 200 Then Exit Sub
                                  Poll.Dispose()
                                  If Found IsNot Nothing Then Answer(Found)
                              End Sub
        Poll.Start()
    End Sub

    ''' <summary>
    ''' The program reads Data/Filters.xml and Readme.txt beside Application.ExecutablePath, which here
    ''' is the test host's; they are put there for the run, as they ship beside the program.
    ''' </summary>
    Private Sub PlaceShippedFiles()
        Dim Placed As New List(Of String)
        For Each Name As String In New String() {Path.Combine("Data", "Filters.xml"), "Readme.txt"}
            Dim Target As String = Path.Combine(Application.StartupPath, Name)
            If File.Exists(Target) Then Continue For
            If Not Directory.Exists(Path.GetDirectoryName(Target)) Then Placed.Add(Directory.CreateDirectory(Path.GetDirectoryName(Target)).FullName)
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Name), Target)
            Placed.Insert(0, Target)
        Next
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub()
                                                             For Each Item As String In Placed
                                                                 If File.Exists(Item) Then File.Delete(Item) Else Directory.Delete(Item, True)
                                                             Next
                                                         End Sub
    End Sub

    ''' <summary>Records the text of the next message box shown, and closes it.</summary>
    Function Messages() As List(Of String)
        Dim Said As New List(Of String)
        OnDialog("MessageBoxForm", Sub(Box)
                                       Said.Add(Box.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Box))
                                       Box.Close()
                                   End Sub)
        Return Said
    End Function

    ''' <summary>Types Name into Mono's file dialog when it opens and presses Open or Save.</summary>
    Sub OnFileDialog(ByVal Dialog As FileDialog, ByVal Name As String)
        OnDialog("DialogForm", Sub()
                                   Dim Flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                                   CType(GetType(FileDialog).GetField("fileNameComboBox", Flags).GetValue(Dialog), ComboBox).Text = Name
                                   CType(GetType(FileDialog).GetField("openSaveButton", Flags).GetValue(Dialog), Button).PerformClick()
                               End Sub)
    End Sub

    ''' <summary>A click on the value cell of the Properties window's last row, "Filters".</summary>
    Sub ClickFilters()
        Raise(Properties.dataProperties, "OnCellClick", New DataGridViewCellEventArgs(1, Properties.dataProperties.RowCount - 1))
    End Sub

    ''' <summary>Raises a protected event method of a control, such as OnMouseDown, as a user's action does.</summary>
    Sub Raise(ByVal Target As Control, ByVal Method As String, ByVal e As EventArgs)
        Target.GetType.GetMethod(Method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, New Object() {e})
    End Sub

    ''' <summary>The value cell of the Properties window's row for a field of the selected object.</summary>
    Function ValueCell(ByVal Field As String) As DataGridViewCell
        For Each Row As DataGridViewRow In Properties.dataProperties.Rows
            If Row.Cells(0).Value = Field Then Return Row.Cells(1)
        Next
        Return Nothing
    End Function

    ''' <summary>The value shown in the Properties window for a field of the selected object.</summary>
    Function Shown(ByVal Field As String) As String
        Return ValueCell(Field).Value
    End Function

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
