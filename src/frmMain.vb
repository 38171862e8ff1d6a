Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Reflection

Public Class frmMain
    Dim aLibraries() As String = New String() {"System", "System.Drawing", "System.Drawing.Imaging", "System.Math", "Microsoft.VisualBasic.Information", "Microsoft.VisualBasic.Interaction"}
    Public Fractals As List(Of VBCode)
    Public FilePath As String
    Dim IgnoreClose As Integer
    
#Region "Menu functions"
    ''' <summary>
    ''' Exits the program
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Either shows or hides the toolbar
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mnuViewToolbar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewToolbar.Click
        My.Settings.ViewToolbar = mnuViewToolbar.Checked
        ToolStrip.Visible = mnuViewToolbar.Checked
    End Sub

    ''' <summary>
    ''' Either shows or hides the statusbar
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mnuViewStatusbar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewStatusbar.Click
        My.Settings.ViewStatusbar = mnuViewStatusbar.Checked
        StatusStrip.Visible = mnuViewStatusbar.Checked
    End Sub

    ''' <summary>
    ''' Either shows or hides the properties-dialog.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mnuProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProperties.Click
        If mnuProperties.Checked = False Then
            frmProperties.Show()
        Else
            frmProperties.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Creates a new image
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mnuNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNew.Click
        NewImage()
    End Sub

    ''' <summary>
    ''' Prompts the user to open a file
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        OpenFile()
    End Sub

    ''' <summary>
    ''' Creates a new image
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub toolNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolNew.Click
        NewImage()
    End Sub

    ''' <summary>
    ''' Prompts the user to open a file
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub toolOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolOpen.Click
        OpenFile()
    End Sub

    ''' <summary>
    ''' Saves the current fractal to file
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub toolSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolSave.Click
        SaveFile()
    End Sub

    ''' <summary>
    ''' Saves the current fractal to file
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        SaveFile()
    End Sub

    ''' <summary>
    ''' Saves the current fractal to file
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mnuSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveAs.Click
        SaveFile(True)
    End Sub

    ''' <summary>
    ''' Starts the code editing console for the current fractal
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub toolEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolEdit.Click
        EditCode()
    End Sub

    ''' <summary>
    ''' Starts the code editing console for the current fractal
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mnuEditImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditImage.Click
        EditCode()
    End Sub

    ''' <summary>
    ''' Regenerates the image
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub toolGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolGenerate.Click
        GenerateImage(frmImage)
    End Sub

    ''' <summary>
    ''' Regenerates the image
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mnuGenerateImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGenerateImage.Click
        GenerateImage(frmImage)
    End Sub

    ''' <summary>
    ''' Copy's the current fractal to the clipboard
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopy.Click
        mnuCopy_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Shows the options dialog.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mnuOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions.Click
        ShowOptions(New frmSettings)
    End Sub

    ''' <summary>
    ''' Cascades the windows
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mnuCascade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCascade.Click
        LayoutMdi(MdiLayout.Cascade)
    End Sub

    ''' <summary>
    ''' Tiles the windows (vertical)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mnuTileVertical_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTileVertical.Click
        LayoutMdi(MdiLayout.TileVertical)
    End Sub

    ''' <summary>
    ''' Tiles the windows (horizontal)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mnuTileHorizontal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTileHorizontal.Click
        LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    ''' <summary>
    ''' Arrranges the icons
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mnuArrangeIcons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuArrangeIcons.Click
        LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    ''' <summary>
    ''' Closes all sub-windows
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mnuCloseAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCloseAll.Click
        CloseAll()
    End Sub

    ''' <summary>
    ''' Imports an object into the collection
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdImportObject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportObject.Click
        mnuImportObject_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Removes the selected object from the collection
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdRemoveObject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveObject.Click
        mnuRemoveObject_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Adds a new default object to the collection
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdNewObject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewObject.Click
        mnuNewObject_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Starts the settings dialog
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOptions.Click
        mnuOptions_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Intercepts the close-signal.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case IgnoreClose
            Case 0
                frmProperties.AllowClose = True
                frmProperties.Close()
                frmImage.Close()
                IgnoreClose = 1
                Me.Close()
            Case 1
                IgnoreClose = 2
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Close all MDI child windows
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub CloseAll()
        For Each item As Form In Me.MdiChildren
            item.Close()
        Next
    End Sub
#End Region

#Region "Functions"
    ''' <summary>
    ''' Updates the lstObject in the properties dialog and Fractals-list
    ''' </summary>
    ''' <param name="Dialog">The source form</param>
    ''' <remarks></remarks>
    Public Sub UpdateProperties(ByVal Dialog As frmProperties)
        Dialog.DataObjects = Fractals
        Dialog.UpdateList()
        Dialog.UpdateRows()
        Dialog.Show()
    End Sub

    ''' <summary>
    ''' Gets the currently selected Fractal-object from the properties lstObjects-index
    ''' </summary>
    ''' <value>VBCode</value>
    ''' <returns>VBCode</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property SelectedFractal() As VBCode
        Get
            Return Fractals.Item(frmProperties.lstObjects.SelectedIndex)
        End Get
    End Property

    ''' <summary>
    ''' Sets the source of the Image to a new bitmap image
    ''' </summary>
    ''' <param name="Source">The source form</param>
    ''' <param name="Image">The new image that the box should show</param>
    ''' <remarks></remarks>
    Public Sub SetImage(ByVal Source As frmImage, ByVal Image As Bitmap)
        With Source.picPreview
            If .Image IsNot Nothing Then
                .Image.Dispose()
            End If
            .Visible = True
            .Image = Image
        End With
    End Sub

    ''' <summary>
    ''' Handles the reading of "new" fractal file. The image is stored with gzip.
    ''' </summary>
    ''' <param name="File">The source file</param>
    ''' <returns>Boolean on status;
    ''' - On failure: False
    ''' - On success: True</returns>
    ''' <remarks></remarks>
    Private Function OpenFractals(ByVal File As FileStream) As Boolean
        Dim Stream As BinaryReader
        Dim Value As Object
        Dim NumObjects As Integer
        Dim GzStream As Compression.GZipStream
        Try
            'Set up stream
            GzStream = New Compression.GZipStream(File, Compression.CompressionMode.Decompress)
            Stream = New BinaryReader(GzStream)

            OpenFractals = True
            NumObjects = Stream.ReadInt32()
            'Read number of objects
            For i As Integer = 1 To NumObjects
                OpenFractals = OpenFractals AndAlso CreateClass(Stream.ReadString()) 'Load each object source code
                If Not OpenFractals Then Exit For 'The fields of an object that did not compile cannot be read, nor any object after them
                With Fractals.Item(Fractals.Count - 1)
                    .FilterProcess = Stream.ReadString()
                    .FilterProcessEnd = Stream.ReadString()
                    .FilterSetPixel = Stream.ReadString()
                    .FilterEndPixel = Stream.ReadString()
                    OpenFractals = EditClass(Fractals.Item(Fractals.Count - 1), .ClassCode) 'Compile again with the filters
                    If OpenFractals Then
                        'Read all the members on a per-line basis
                        For Each Member As FieldInfo In .ClassInstance.GetType.GetFields
                            Select Case Member.FieldType.Name
                                Case "Decimal"
                                    Value = Stream.ReadDecimal()
                                Case "Boolean"
                                    Value = Stream.ReadBoolean()
                                Case "Double"
                                    Value = Stream.ReadDouble()
                                Case "Single"
                                    Value = Stream.ReadSingle()
                                Case "Long", "Int64"
                                    Value = Stream.ReadInt64()
                                Case "Integer", "Int32"
                                    Value = Stream.ReadInt32()
                                Case "Short", "Int16"
                                    Value = Stream.ReadInt16()
                                Case "Byte"
                                    Value = Stream.ReadByte()
                                Case Else
                                    Value = Stream.ReadString()
                            End Select
                            'Set the value in the fractal object
                            Member.SetValue(.ClassInstance, Value)
                        Next
                    End If
                End With
            Next
        Catch ex As Exception
            OpenFractals = False
            MessageBox.Show("Cannot open file:" & Environment.NewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Stream.Close()
        End Try
    End Function

    ''' <summary>
    ''' Prompts the user to open a file and parses the population of the backbone-file.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub OpenFile(Optional ByVal ResetList As Boolean = True)
        Dim Result As Boolean
        Dim Reader As StreamReader
        Dim Stream As FileStream
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                Stream = New FileStream(OpenFileDialog.FileName, FileMode.Open, FileAccess.Read) 'Open the file
                ' Do house-cleaning
                If ResetList Then
                    CloseAll()
                    Fractals = New List(Of VBCode)
                End If
                Select Case Path.GetExtension(OpenFileDialog.FileName)
                    Case ".frc"
                        Result = OpenFractals(Stream)
                    Case Else
                        'Load the code into the class and add it to the list of objects
                        Reader = New StreamReader(Stream)
                        Result = CreateClass(Reader.ReadToEnd())
                End Select
                If Result Then
                    FilePath = OpenFileDialog.FileName
                    'Should the image be regenerated upon open?
                    If My.Settings.GenWhenOpening Then
                        GenerateImage(frmImage)
                        frmImage.ClientSize = New Size(My.Settings.Width, My.Settings.Height)
                    End If
                End If
            Catch ex As Exception
                ' Show message is error was caught
                MessageBox.Show("Cannot open file:" & Environment.NewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                'Close file
                If Reader IsNot Nothing Then
                    Reader.Dispose()
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Prompts the user to save a file and writes the current content to it.
    ''' </summary>
    ''' <param name="newFile">Optional. Looks for old File-setting. If no old file-setting, it asks anyway. If true, it asks for the file, even with old file-setting.</param>
    ''' <remarks></remarks>
    Public Sub SaveFile(Optional ByVal newFile As Boolean = False)
        Dim Location As String
        Dim Writer As StreamWriter
        Dim Zipper As BinaryWriter
        Dim gz As Compression.GZipStream
        Dim Stream As FileStream

        'Either ask for address or use old address
        If (newFile Or FilePath.Length = 0) Then
            If SaveFileDialog.ShowDialog <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            Location = SaveFileDialog.FileName
        Else
            Location = FilePath
        End If

        Try
            'Open a stream for file-writing
            Stream = New FileStream(Location, FileMode.Create)

            Select Case Path.GetExtension(Location)
                Case ".frc"
                    gz = New Compression.GZipStream(Stream, Compression.CompressionMode.Compress)
                    Zipper = New BinaryWriter(gz)

                    Zipper.Write(Fractals.Count)
                    For Each Item As VBCode In Fractals
                        Zipper.Write(Item.ClassCode)
                        Zipper.Write(Item.FilterProcess)
                        Zipper.Write(Item.FilterProcessEnd)
                        Zipper.Write(Item.FilterSetPixel)
                        Zipper.Write(Item.FilterEndPixel)

                        For Each Member As FieldInfo In Item.ClassInstance.GetType.GetFields
                            Zipper.Write(Member.GetValue(Item.ClassInstance))
                        Next
                    Next
                Case Else
                    Writer = New StreamWriter(Stream)
                    Writer.Write(frmProperties.SelectedItem.ClassCode)
            End Select

            FilePath = Location
        Catch ex As Exception
            ' Show message is error was caught
            MessageBox.Show("Cannot save file:" & Environment.NewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            'Write and close file
            If Zipper IsNot Nothing Then
                Zipper.Close()
            End If
            If Writer IsNot Nothing Then
                Writer.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Inserts the special filters into the object on compilation
    ''' </summary>
    ''' <param name="Code">The source code</param>
    ''' <param name="Fractal">The fractal object</param>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Function InsertFilters(ByVal Code As String, ByVal Fractal As VBCode) As String
        ' We must set the filters in a predefined form:
        ' - 'Pixel-start': if-statements / other blocks in start of each pixel
        ' - 'Pixel-end': if-statement / other blocks in end of each pixel
        ' - 'Assign-set': Variables settings in start
        ' - 'Assign-end': Variables settings in end
        Code = Replace(Code, "'Pixel-start'", Fractal.FilterProcess)
        Code = Replace(Code, "'Pixel-end'", Fractal.FilterProcessEnd)
        Code = Replace(Code, "'Assign-set'", Fractal.FilterSetPixel)
        Code = Replace(Code, "'Assign-end'", Fractal.FilterEndPixel)
        Return Code
    End Function

    ''' <summary>
    ''' Creates a new class-object and adds it to the objectlist
    ''' </summary>
    ''' <param name="Code">The source code as string</param>
    ''' <returns>Boolean: True on success</returns>
    ''' <remarks></remarks>
    Public Function CreateClass(ByVal Code As String) As Boolean
        Try
            'Create new object
            Dim c As New VBCode(aLibraries, InsertFilters(Code, New VBCode()))
            c.ClassCode = Code
            Fractals.Add(c)

            'Update the properties
            frmProperties.MdiParent = Me
            UpdateProperties(frmProperties)
            Return True
        Catch ex As Exception
            MessageBox.Show("Cannot compile:" & Environment.NewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Edits an existing class
    ''' </summary>
    ''' <param name="refCode">The reference to the fractal source object</param>
    ''' <param name="Code">The new code to insert</param>
    ''' <returns>Boolean on status</returns>
    ''' <remarks></remarks>
    Public Function EditClass(ByVal refCode As VBCode, ByVal Code As String) As Boolean
        Try
            refCode.ClassCode = Code
            refCode.Compile(InsertFilters(Code, refCode))

            'Update the properties
            UpdateProperties(frmProperties)
            Return True
        Catch ex As Exception
            MessageBox.Show("Cannot compile:" & Environment.NewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Edits the currently selected fractal object
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub EditCode()
        Dim Dialog As frmEdit
        Dialog = New frmEdit(frmProperties.SelectedItem.ClassCode)
        If Dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            EditClass(frmProperties.SelectedItem, Dialog.txtCode.Text)
        End If
    End Sub

    ''' <summary>
    ''' Creates a new image
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub NewImage()
        FilePath = ""
        CloseAll()
        Fractals = New List(Of VBCode)
        CreateClass(My.Resources.DefaultCode)
    End Sub

    ''' <summary>
    ''' Performs the image generation based on the values of Fractal
    ''' </summary>
    ''' <param name="Source">The source form</param>
    ''' <param name="IgnoreDialog">Ignores the settings dialog regardless of the settings</param>
    ''' <remarks></remarks>
    Public Sub GenerateImage(ByVal Source As frmImage, Optional ByVal IgnoreDialog As Boolean = False)
        If (My.Settings.AutoAsk And Not IgnoreDialog) Then
            If ShowOptions(New frmSettings) = False Then
                Exit Sub
            End If
        End If
        Source.Show()
        Source.MdiParent = Me

        Dim StartTime As Integer
        Dim Pixels() As Integer
        Dim bmpImage As Bitmap
        Dim bData As Imaging.BitmapData
        Dim PixelWidth, PixelHeight As Integer
        StartTime = Environment.TickCount() 'Save clock ticks for performance analysis

        'Get parameters
        PixelWidth = My.Settings.Width
        PixelHeight = My.Settings.Height
        ReDim Pixels(0)

        bmpImage = New Bitmap(PixelWidth, PixelHeight, Imaging.PixelFormat.Format32bppRgb) 'Create a new image
        bData = bmpImage.LockBits(New Rectangle(0, 0, PixelWidth, PixelHeight), Imaging.ImageLockMode.WriteOnly, bmpImage.PixelFormat) 'Gain direct access to memory

        Try
            ReDim Pixels(bData.Stride / 4 * bData.Height) 'Create buffer for pixel-data
            For Each Item As VBCode In Fractals
                If CBool(Item.ClassInstance.Visible) Then
                    Item.Run("Fractal", New Object() {bmpImage.Size, Pixels})
                End If
            Next
            Runtime.InteropServices.Marshal.Copy(Pixels, 0, bData.Scan0, Pixels.Length - 1) 'Copy the pixel-data to memory
            bmpImage.UnlockBits(bData) 'Unlock the bitmap for memory access
            SetImage(Source, bmpImage) 'Show the image
            lblGeneration.Text = "Time: " & Environment.TickCount() - StartTime & " ms"
        Catch ex As Exception
            bmpImage.UnlockBits(bData) 'Unlock the bitmap for memory access
            bmpImage.Dispose()
            ' Error in canvas:
            Dim Information As String
            If ex.InnerException Is Nothing Then
                Information = ex.Message
            Else
                Information = ex.InnerException.Message
            End If
            ' Show message is error was caught
            MessageBox.Show("Cannot generate image:" & Environment.NewLine & Information, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Pixels = Nothing
    End Sub

    ''' <summary>
    ''' Shows the options dialog
    ''' </summary>
    ''' <param name="Dialog">The source form</param>
    ''' <returns>Boolean: True on Success</returns>
    ''' <remarks></remarks>
    Public Function ShowOptions(ByVal Dialog As frmSettings) As Boolean
        With Dialog
            .txtWidth.Text = My.Settings.Width
            .txtHeight.Text = My.Settings.Height
            .txtZoomFactor.Text = My.Settings.ZoomFactor
            .chkAutoAsk.Checked = My.Settings.AutoAsk
        End With

        If Dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                With Dialog
                    My.Settings.Width = .txtWidth.Text
                    My.Settings.Height = .txtHeight.Text
                    My.Settings.ZoomFactor = .txtZoomFactor.Text
                    My.Settings.AutoAsk = .chkAutoAsk.Checked
                End With
            Catch ex As Exception
                MessageBox.Show("Cannot set options:" & Environment.NewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End Try
            Return True 'Success
        End If
    End Function
#End Region

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Mandelbrot
        cmdCopy.ToolTipText = mnuCopy.ToolTipText
        cmdImportObject.ToolTipText = mnuImportObject.ToolTipText
        cmdRemoveObject.ToolTipText = mnuRemoveObject.ToolTipText
        cmdNewObject.ToolTipText = mnuNewObject.ToolTipText

        mnuViewStatusbar.Checked = My.Settings.ViewStatusbar
        mnuViewToolbar.Checked = My.Settings.ViewToolbar
        StatusStrip.Visible = My.Settings.ViewStatusbar
        ToolStrip.Visible = My.Settings.ViewToolbar

        OpenFileDialog.InitialDirectory = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "Images")
        SaveFileDialog.InitialDirectory = OpenFileDialog.InitialDirectory

        Me.NewImage()
    End Sub

    ''' <summary>
    ''' Sets the current pixel in the image as the status
    ''' </summary>
    ''' <param name="X">The pixel X index</param>
    ''' <param name="Y">The pixel Y index</param>
    ''' <param name="D">The total distance of the current pixel (deviation from origin)</param>
    ''' <remarks></remarks>
    Public Sub SetStatusBar(ByVal X As Single, ByVal Y As Single, ByVal D As Single)
        lblPositionX.Text = "X: " & X
        lblPositionY.Text = "Y: " & Y
        lblPositionD.Text = "D: " & D
    End Sub

    ''' <summary>
    ''' Shows about dialog
    ''' </summary>
    ''' <param name="sender">Invoking object</param>
    ''' <param name="e">Event parameters</param>
    ''' <remarks></remarks>
    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        MessageBox.Show("Made by Jane Doe (jane.doe@example.com)", "Author", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Copy to clipboard
    ''' </summary>
    ''' <param name="sender">Invoking object</param>
    ''' <param name="e">Event parameters</param>
    ''' <remarks></remarks>
    Private Sub mnuCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopy.Click
        Clipboard.Clear()
        Clipboard.SetData(DataFormats.Bitmap, frmImage.picPreview.Image)
    End Sub

    Private Sub mnuRemoveObject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRemoveObject.Click
        Fractals.RemoveAt(frmProperties.lstObjects.SelectedIndex)
        UpdateProperties(frmProperties)
    End Sub

    Private Sub mnuImportObject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImportObject.Click
        OpenFile(False)
    End Sub

    Private Sub mnuNewObject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewObject.Click
        CreateClass(My.Resources.DefaultCode)
        UpdateProperties(frmProperties)
    End Sub

    Private Sub mnuShowLicence_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuShowLicence.Click
        Dim Dialog As frmEdit
        Dim Stream As FileStream
        Dim Reader As StreamReader
        Try
            Stream = New FileStream(Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "Readme.txt"), FileMode.Open, FileAccess.Read) 'Open the file
            Reader = New StreamReader(Stream)
            'Show the text in a read-only editor
            Dialog = New frmEdit(Reader.ReadToEnd())
            Dialog.Text = "Licence"
            Dialog.txtCode.ReadOnly = True
            Dialog.ShowDialog()
        Catch ex As Exception
            ' Show message is error was caught
            MessageBox.Show("Error opening licence: " & Environment.NewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Reader IsNot Nothing Then
                Reader.Close()
            End If
            If Dialog IsNot Nothing Then
                Dialog.Close()
            End If
        End Try
    End Sub

    Public Sub SaveImage(ByVal Image As Drawing.Bitmap)
        If SaveImageDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                'Determine image format
                Dim Format As Imaging.ImageFormat
                Select Case Path.GetExtension(SaveImageDialog.FileName).ToLower()
                    Case ".bmp"
                        Format = Drawing.Imaging.ImageFormat.Bmp
                    Case ".gif"
                        Format = Drawing.Imaging.ImageFormat.Gif
                    Case ".ico"
                        Format = Drawing.Imaging.ImageFormat.Icon
                    Case ".png"
                        Format = Drawing.Imaging.ImageFormat.Png
                    Case ".jpg", ".jpeg"
                        Format = Drawing.Imaging.ImageFormat.Jpeg
                    Case ".tif", ".tiff"
                        Format = Drawing.Imaging.ImageFormat.Tiff
                    Case Else
                        Throw New Exception("Image format not recognized.")
                End Select

                Image.Save(SaveImageDialog.FileName, Format)
            Catch ex As Exception
                ' Show message is error was caught
                MessageBox.Show("Cannot save image: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub mnuExportImage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuExportImage.Click
        If frmImage.picPreview.Image Is Nothing Then
            MessageBox.Show("Error: Image is empty. Cannot save.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Me.SaveImage(frmImage.picPreview.Image)
        End If
    End Sub
End Class
