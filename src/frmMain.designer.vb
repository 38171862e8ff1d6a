<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNew = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLine1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSaveAs = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLine9 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExportImage = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLine2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuViewToolbar = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuViewStatusbar = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLine6 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuProperties = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLine4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuGenerateImage = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEditImage = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLine5 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLine7 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuImportObject = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRemoveObject = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNewObject = New System.Windows.Forms.ToolStripMenuItem
        Me.WindowsMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCascade = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTileVertical = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTileHorizontal = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCloseAll = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuArrangeIcons = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLine8 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuShowLicence = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.toolNew = New System.Windows.Forms.ToolStripButton
        Me.toolOpen = New System.Windows.Forms.ToolStripButton
        Me.toolSave = New System.Windows.Forms.ToolStripButton
        Me.toolSeperator1 = New System.Windows.Forms.ToolStripSeparator
        Me.toolGenerate = New System.Windows.Forms.ToolStripButton
        Me.toolEdit = New System.Windows.Forms.ToolStripButton
        Me.toolSeperator2 = New System.Windows.Forms.ToolStripSeparator
        Me.cmdCopy = New System.Windows.Forms.ToolStripButton
        Me.toolSeperator3 = New System.Windows.Forms.ToolStripSeparator
        Me.cmdImportObject = New System.Windows.Forms.ToolStripButton
        Me.cmdRemoveObject = New System.Windows.Forms.ToolStripButton
        Me.cmdNewObject = New System.Windows.Forms.ToolStripButton
        Me.toolSeperator4 = New System.Windows.Forms.ToolStripSeparator
        Me.cmdOptions = New System.Windows.Forms.ToolStripButton
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.lblPositionX = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblPositionY = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblPositionD = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblGeneration = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.SaveImageDialog = New System.Windows.Forms.SaveFileDialog
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuView, Me.mnuTools, Me.WindowsMenu, Me.mnuHelp})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(680, 24)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNew, Me.mnuOpen, Me.mnuLine1, Me.mnuSave, Me.mnuSaveAs, Me.mnuLine9, Me.mnuExportImage, Me.mnuLine2, Me.mnuExit})
        Me.mnuFile.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(35, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuNew
        '
        Me.mnuNew.Image = CType(resources.GetObject("mnuNew.Image"), System.Drawing.Image)
        Me.mnuNew.ImageTransparentColor = System.Drawing.Color.Black
        Me.mnuNew.Name = "mnuNew"
        Me.mnuNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuNew.Size = New System.Drawing.Size(152, 22)
        Me.mnuNew.Text = "&New"
        '
        'mnuOpen
        '
        Me.mnuOpen.Image = CType(resources.GetObject("mnuOpen.Image"), System.Drawing.Image)
        Me.mnuOpen.ImageTransparentColor = System.Drawing.Color.Black
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuOpen.Size = New System.Drawing.Size(152, 22)
        Me.mnuOpen.Text = "&Open"
        '
        'mnuLine1
        '
        Me.mnuLine1.Name = "mnuLine1"
        Me.mnuLine1.Size = New System.Drawing.Size(149, 6)
        '
        'mnuSave
        '
        Me.mnuSave.Image = CType(resources.GetObject("mnuSave.Image"), System.Drawing.Image)
        Me.mnuSave.ImageTransparentColor = System.Drawing.Color.Black
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuSave.Size = New System.Drawing.Size(152, 22)
        Me.mnuSave.Text = "&Save"
        '
        'mnuSaveAs
        '
        Me.mnuSaveAs.Name = "mnuSaveAs"
        Me.mnuSaveAs.Size = New System.Drawing.Size(152, 22)
        Me.mnuSaveAs.Text = "Save &As"
        Me.mnuSaveAs.ToolTipText = "Saves the current fractals(s), either as a text-file or binary file. Note that on" & _
            "ly the latter supports saving of multiple fratals and their settings."
        '
        'mnuLine9
        '
        Me.mnuLine9.Name = "mnuLine9"
        Me.mnuLine9.Size = New System.Drawing.Size(149, 6)
        '
        'mnuExportImage
        '
        Me.mnuExportImage.Name = "mnuExportImage"
        Me.mnuExportImage.Size = New System.Drawing.Size(152, 22)
        Me.mnuExportImage.Text = "Export image"
        '
        'mnuLine2
        '
        Me.mnuLine2.Name = "mnuLine2"
        Me.mnuLine2.Size = New System.Drawing.Size(149, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(152, 22)
        Me.mnuExit.Text = "E&xit"
        '
        'mnuView
        '
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuViewToolbar, Me.mnuViewStatusbar, Me.mnuLine6, Me.mnuProperties})
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Size = New System.Drawing.Size(41, 20)
        Me.mnuView.Text = "&View"
        '
        'mnuViewToolbar
        '
        Me.mnuViewToolbar.Checked = True
        Me.mnuViewToolbar.CheckOnClick = True
        Me.mnuViewToolbar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuViewToolbar.Name = "mnuViewToolbar"
        Me.mnuViewToolbar.Size = New System.Drawing.Size(135, 22)
        Me.mnuViewToolbar.Text = "&Toolbar"
        '
        'mnuViewStatusbar
        '
        Me.mnuViewStatusbar.Checked = True
        Me.mnuViewStatusbar.CheckOnClick = True
        Me.mnuViewStatusbar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuViewStatusbar.Name = "mnuViewStatusbar"
        Me.mnuViewStatusbar.Size = New System.Drawing.Size(135, 22)
        Me.mnuViewStatusbar.Text = "&Status Bar"
        '
        'mnuLine6
        '
        Me.mnuLine6.Name = "mnuLine6"
        Me.mnuLine6.Size = New System.Drawing.Size(132, 6)
        '
        'mnuProperties
        '
        Me.mnuProperties.Checked = True
        Me.mnuProperties.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuProperties.Name = "mnuProperties"
        Me.mnuProperties.Size = New System.Drawing.Size(135, 22)
        Me.mnuProperties.Text = "Properties"
        '
        'mnuTools
        '
        Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions, Me.mnuLine4, Me.mnuGenerateImage, Me.mnuEditImage, Me.mnuLine5, Me.mnuCopy, Me.mnuLine7, Me.mnuImportObject, Me.mnuRemoveObject, Me.mnuNewObject})
        Me.mnuTools.Name = "mnuTools"
        Me.mnuTools.Size = New System.Drawing.Size(44, 20)
        Me.mnuTools.Text = "&Tools"
        '
        'mnuOptions
        '
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(161, 22)
        Me.mnuOptions.Text = "&Options"
        '
        'mnuLine4
        '
        Me.mnuLine4.Name = "mnuLine4"
        Me.mnuLine4.Size = New System.Drawing.Size(158, 6)
        '
        'mnuGenerateImage
        '
        Me.mnuGenerateImage.Name = "mnuGenerateImage"
        Me.mnuGenerateImage.Size = New System.Drawing.Size(161, 22)
        Me.mnuGenerateImage.Text = "&Generate image"
        Me.mnuGenerateImage.ToolTipText = "Rerenders the fractal using the current settings."
        '
        'mnuEditImage
        '
        Me.mnuEditImage.Name = "mnuEditImage"
        Me.mnuEditImage.Size = New System.Drawing.Size(161, 22)
        Me.mnuEditImage.Text = "Edit image"
        Me.mnuEditImage.ToolTipText = "Starts the code editing console for the current selected fractal."
        '
        'mnuLine5
        '
        Me.mnuLine5.Name = "mnuLine5"
        Me.mnuLine5.Size = New System.Drawing.Size(158, 6)
        '
        'mnuCopy
        '
        Me.mnuCopy.Name = "mnuCopy"
        Me.mnuCopy.Size = New System.Drawing.Size(161, 22)
        Me.mnuCopy.Text = "Copy image"
        Me.mnuCopy.ToolTipText = "Copies the current fractal rendered picture to the clipboard."
        '
        'mnuLine7
        '
        Me.mnuLine7.Name = "mnuLine7"
        Me.mnuLine7.Size = New System.Drawing.Size(158, 6)
        '
        'mnuImportObject
        '
        Me.mnuImportObject.Name = "mnuImportObject"
        Me.mnuImportObject.Size = New System.Drawing.Size(161, 22)
        Me.mnuImportObject.Text = "Import object"
        Me.mnuImportObject.ToolTipText = "Imports a new fractal in the collection of objects."
        '
        'mnuRemoveObject
        '
        Me.mnuRemoveObject.Name = "mnuRemoveObject"
        Me.mnuRemoveObject.Size = New System.Drawing.Size(161, 22)
        Me.mnuRemoveObject.Text = "Remove object"
        Me.mnuRemoveObject.ToolTipText = resources.GetString("mnuRemoveObject.ToolTipText")
        '
        'mnuNewObject
        '
        Me.mnuNewObject.Name = "mnuNewObject"
        Me.mnuNewObject.Size = New System.Drawing.Size(161, 22)
        Me.mnuNewObject.Text = "New object"
        Me.mnuNewObject.ToolTipText = "Creates a new, default fractal and adds it to the collection of fractals."
        '
        'WindowsMenu
        '
        Me.WindowsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCascade, Me.mnuTileVertical, Me.mnuTileHorizontal, Me.mnuCloseAll, Me.mnuArrangeIcons})
        Me.WindowsMenu.Name = "WindowsMenu"
        Me.WindowsMenu.Size = New System.Drawing.Size(62, 20)
        Me.WindowsMenu.Text = "&Windows"
        '
        'mnuCascade
        '
        Me.mnuCascade.Name = "mnuCascade"
        Me.mnuCascade.Size = New System.Drawing.Size(153, 22)
        Me.mnuCascade.Text = "&Cascade"
        '
        'mnuTileVertical
        '
        Me.mnuTileVertical.Name = "mnuTileVertical"
        Me.mnuTileVertical.Size = New System.Drawing.Size(153, 22)
        Me.mnuTileVertical.Text = "Tile &Vertical"
        '
        'mnuTileHorizontal
        '
        Me.mnuTileHorizontal.Name = "mnuTileHorizontal"
        Me.mnuTileHorizontal.Size = New System.Drawing.Size(153, 22)
        Me.mnuTileHorizontal.Text = "Tile &Horizontal"
        '
        'mnuCloseAll
        '
        Me.mnuCloseAll.Name = "mnuCloseAll"
        Me.mnuCloseAll.Size = New System.Drawing.Size(153, 22)
        Me.mnuCloseAll.Text = "C&lose All"
        '
        'mnuArrangeIcons
        '
        Me.mnuArrangeIcons.Name = "mnuArrangeIcons"
        Me.mnuArrangeIcons.Size = New System.Drawing.Size(153, 22)
        Me.mnuArrangeIcons.Text = "&Arrange Icons"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAbout, Me.mnuLine8, Me.mnuShowLicence})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(40, 20)
        Me.mnuHelp.Text = "&Help"
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(129, 22)
        Me.mnuAbout.Text = "&About ..."
        '
        'mnuLine8
        '
        Me.mnuLine8.Name = "mnuLine8"
        Me.mnuLine8.Size = New System.Drawing.Size(126, 6)
        '
        'mnuShowLicence
        '
        Me.mnuShowLicence.Name = "mnuShowLicence"
        Me.mnuShowLicence.Size = New System.Drawing.Size(129, 22)
        Me.mnuShowLicence.Text = "Licence"
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolNew, Me.toolOpen, Me.toolSave, Me.toolSeperator1, Me.toolGenerate, Me.toolEdit, Me.toolSeperator2, Me.cmdCopy, Me.toolSeperator3, Me.cmdImportObject, Me.cmdRemoveObject, Me.cmdNewObject, Me.toolSeperator4, Me.cmdOptions})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(680, 25)
        Me.ToolStrip.TabIndex = 6
        Me.ToolStrip.Text = "ToolStrip"
        '
        'toolNew
        '
        Me.toolNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolNew.Image = CType(resources.GetObject("toolNew.Image"), System.Drawing.Image)
        Me.toolNew.ImageTransparentColor = System.Drawing.Color.Black
        Me.toolNew.Name = "toolNew"
        Me.toolNew.Size = New System.Drawing.Size(23, 22)
        Me.toolNew.Text = "New"
        '
        'toolOpen
        '
        Me.toolOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolOpen.Image = CType(resources.GetObject("toolOpen.Image"), System.Drawing.Image)
        Me.toolOpen.ImageTransparentColor = System.Drawing.Color.Black
        Me.toolOpen.Name = "toolOpen"
        Me.toolOpen.Size = New System.Drawing.Size(23, 22)
        Me.toolOpen.Text = "Open"
        '
        'toolSave
        '
        Me.toolSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolSave.Image = CType(resources.GetObject("toolSave.Image"), System.Drawing.Image)
        Me.toolSave.ImageTransparentColor = System.Drawing.Color.Black
        Me.toolSave.Name = "toolSave"
        Me.toolSave.Size = New System.Drawing.Size(23, 22)
        Me.toolSave.Text = "Save"
        '
        'toolSeperator1
        '
        Me.toolSeperator1.Name = "toolSeperator1"
        Me.toolSeperator1.Size = New System.Drawing.Size(6, 25)
        '
        'toolGenerate
        '
        Me.toolGenerate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolGenerate.Image = CType(resources.GetObject("toolGenerate.Image"), System.Drawing.Image)
        Me.toolGenerate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolGenerate.Name = "toolGenerate"
        Me.toolGenerate.Size = New System.Drawing.Size(23, 22)
        Me.toolGenerate.Text = "Generate image"
        '
        'toolEdit
        '
        Me.toolEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolEdit.Image = CType(resources.GetObject("toolEdit.Image"), System.Drawing.Image)
        Me.toolEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolEdit.Name = "toolEdit"
        Me.toolEdit.Size = New System.Drawing.Size(23, 22)
        Me.toolEdit.Text = "Edit image"
        '
        'toolSeperator2
        '
        Me.toolSeperator2.Name = "toolSeperator2"
        Me.toolSeperator2.Size = New System.Drawing.Size(6, 25)
        '
        'cmdCopy
        '
        Me.cmdCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdCopy.Image = CType(resources.GetObject("cmdCopy.Image"), System.Drawing.Image)
        Me.cmdCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCopy.Name = "cmdCopy"
        Me.cmdCopy.Size = New System.Drawing.Size(23, 22)
        Me.cmdCopy.Text = "Copy object"
        '
        'toolSeperator3
        '
        Me.toolSeperator3.Name = "toolSeperator3"
        Me.toolSeperator3.Size = New System.Drawing.Size(6, 25)
        '
        'cmdImportObject
        '
        Me.cmdImportObject.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdImportObject.Image = CType(resources.GetObject("cmdImportObject.Image"), System.Drawing.Image)
        Me.cmdImportObject.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdImportObject.Name = "cmdImportObject"
        Me.cmdImportObject.Size = New System.Drawing.Size(23, 22)
        Me.cmdImportObject.Text = "Import object"
        '
        'cmdRemoveObject
        '
        Me.cmdRemoveObject.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdRemoveObject.Image = CType(resources.GetObject("cmdRemoveObject.Image"), System.Drawing.Image)
        Me.cmdRemoveObject.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdRemoveObject.Name = "cmdRemoveObject"
        Me.cmdRemoveObject.Size = New System.Drawing.Size(23, 22)
        Me.cmdRemoveObject.Text = "Remove object"
        '
        'cmdNewObject
        '
        Me.cmdNewObject.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdNewObject.Image = CType(resources.GetObject("cmdNewObject.Image"), System.Drawing.Image)
        Me.cmdNewObject.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdNewObject.Name = "cmdNewObject"
        Me.cmdNewObject.Size = New System.Drawing.Size(23, 22)
        Me.cmdNewObject.Text = "New object"
        '
        'toolSeperator4
        '
        Me.toolSeperator4.Name = "toolSeperator4"
        Me.toolSeperator4.Size = New System.Drawing.Size(6, 25)
        '
        'cmdOptions
        '
        Me.cmdOptions.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdOptions.Image = CType(resources.GetObject("cmdOptions.Image"), System.Drawing.Image)
        Me.cmdOptions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdOptions.Name = "cmdOptions"
        Me.cmdOptions.Size = New System.Drawing.Size(23, 22)
        Me.cmdOptions.Text = "Options"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblPositionX, Me.lblPositionY, Me.lblPositionD, Me.lblGeneration})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 585)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(680, 22)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'lblPositionX
        '
        Me.lblPositionX.BackColor = System.Drawing.SystemColors.Control
        Me.lblPositionX.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.lblPositionX.Name = "lblPositionX"
        Me.lblPositionX.Size = New System.Drawing.Size(166, 17)
        Me.lblPositionX.Spring = True
        Me.lblPositionX.Text = "X: 0"
        '
        'lblPositionY
        '
        Me.lblPositionY.BackColor = System.Drawing.SystemColors.Control
        Me.lblPositionY.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.lblPositionY.Name = "lblPositionY"
        Me.lblPositionY.Size = New System.Drawing.Size(166, 17)
        Me.lblPositionY.Spring = True
        Me.lblPositionY.Text = "Y: 0"
        '
        'lblPositionD
        '
        Me.lblPositionD.BackColor = System.Drawing.SystemColors.Control
        Me.lblPositionD.Name = "lblPositionD"
        Me.lblPositionD.Size = New System.Drawing.Size(166, 17)
        Me.lblPositionD.Spring = True
        Me.lblPositionD.Text = "Distance: 0"
        '
        'lblGeneration
        '
        Me.lblGeneration.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneration.Name = "lblGeneration"
        Me.lblGeneration.Size = New System.Drawing.Size(166, 17)
        Me.lblGeneration.Spring = True
        Me.lblGeneration.Text = "Time: 0 ms"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        Me.OpenFileDialog.Filter = "Fractal (*.frc)|*.frc|VB (*.vb)|*.vb|All files (*.*)|*.*"
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.Filter = "Fractal (*.frc)|*.frc|VB (*.vb)|*.vb|All files (*.*)|*.*"
        '
        'SaveImageDialog
        '
        Me.SaveImageDialog.Filter = "Windows Bitmap (.bmp)|*.bmp|Compuserve GIF (.gif)|*.gif|Windows Icon (.ico)|*.ico|Por" & _
            "table Network Graphics (.png)|*.png|JPEG File (.jpg)|*.jpg|Tagged Image File Forma" & _
            "t (.tiff)|*.tif"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.ClientSize = New System.Drawing.Size(680, 607)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "frmMain"
        Me.Text = "Fractal"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lblPositionX As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents toolNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents toolOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolSeperator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuLine2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLine1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewToolbar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewStatusbar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolGenerate As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblPositionY As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblPositionD As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents toolEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuLine4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuGenerateImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEditImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents mnuLine5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblGeneration As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuLine6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuProperties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCascade As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTileVertical As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTileHorizontal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCloseAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuArrangeIcons As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLine7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuImportObject As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRemoveObject As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNewObject As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolSeperator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdCopy As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolSeperator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdImportObject As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdRemoveObject As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdNewObject As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuLine8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuShowLicence As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolSeperator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdOptions As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuExportImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveImageDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents mnuLine9 As System.Windows.Forms.ToolStripSeparator

End Class
