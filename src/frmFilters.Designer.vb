<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFilters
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFilters))
        Me.tblControl = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.tblFilters = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdProcessEnd = New System.Windows.Forms.ComboBox()
        Me.cmdPixelEnd = New System.Windows.Forms.ComboBox()
        Me.lblPixelEnd = New System.Windows.Forms.Label()
        Me.cmdPixelSet = New System.Windows.Forms.ComboBox()
        Me.lblPixelStart = New System.Windows.Forms.Label()
        Me.lblProcessEnd = New System.Windows.Forms.Label()
        Me.lblProcess = New System.Windows.Forms.Label()
        Me.cmdProcess = New System.Windows.Forms.ComboBox()
        Me.toolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.tblControl.SuspendLayout()
        Me.tblFilters.SuspendLayout()
        Me.SuspendLayout()
        '
        'tblControl
        '
        Me.tblControl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblControl.ColumnCount = 2
        Me.tblControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblControl.Controls.Add(Me.cmdOk, 0, 0)
        Me.tblControl.Controls.Add(Me.cmdCancel, 1, 0)
        Me.tblControl.Location = New System.Drawing.Point(315, 155)
        Me.tblControl.Name = "tblControl"
        Me.tblControl.RowCount = 1
        Me.tblControl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblControl.Size = New System.Drawing.Size(146, 29)
        Me.tblControl.TabIndex = 0
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdOk.Location = New System.Drawing.Point(3, 3)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(67, 23)
        Me.cmdOk.TabIndex = 0
        Me.cmdOk.Text = "OK"
        Me.toolTip.SetToolTip(Me.cmdOk, "Accepts the new filters you've added and recompiles the fractal. Be aware that al" & _
                "l settings related to the fractal will be lost in the process.")
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(76, 3)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(67, 23)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        Me.toolTip.SetToolTip(Me.cmdCancel, "Cancels the dialog.")
        '
        'tblFilters
        '
        Me.tblFilters.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblFilters.ColumnCount = 2
        Me.tblFilters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.14851!))
        Me.tblFilters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 64.85149!))
        Me.tblFilters.Controls.Add(Me.cmdProcessEnd, 1, 1)
        Me.tblFilters.Controls.Add(Me.cmdPixelEnd, 1, 3)
        Me.tblFilters.Controls.Add(Me.lblPixelEnd, 0, 3)
        Me.tblFilters.Controls.Add(Me.cmdPixelSet, 1, 2)
        Me.tblFilters.Controls.Add(Me.lblPixelStart, 0, 2)
        Me.tblFilters.Controls.Add(Me.lblProcessEnd, 0, 1)
        Me.tblFilters.Controls.Add(Me.lblProcess, 0, 0)
        Me.tblFilters.Controls.Add(Me.cmdProcess, 1, 0)
        Me.tblFilters.Location = New System.Drawing.Point(26, 31)
        Me.tblFilters.Name = "tblFilters"
        Me.tblFilters.RowCount = 4
        Me.tblFilters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblFilters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblFilters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblFilters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblFilters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblFilters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblFilters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblFilters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblFilters.Size = New System.Drawing.Size(438, 107)
        Me.tblFilters.TabIndex = 1
        '
        'cmdProcessEnd
        '
        Me.cmdProcessEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdProcessEnd.FormattingEnabled = True
        Me.cmdProcessEnd.Location = New System.Drawing.Point(156, 29)
        Me.cmdProcessEnd.Name = "cmdProcessEnd"
        Me.cmdProcessEnd.Size = New System.Drawing.Size(279, 21)
        Me.cmdProcessEnd.TabIndex = 20
        Me.toolTip.SetToolTip(Me.cmdProcessEnd, "If needed, specify the end line (which will be appeneded at the end of the FOR-lo" & _
                "op) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of the filter above. This will simply be 'End If' if" & _
                " you're using an IF-sentence.")
        '
        'cmdPixelEnd
        '
        Me.cmdPixelEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPixelEnd.FormattingEnabled = True
        Me.cmdPixelEnd.Location = New System.Drawing.Point(156, 82)
        Me.cmdPixelEnd.Name = "cmdPixelEnd"
        Me.cmdPixelEnd.Size = New System.Drawing.Size(279, 21)
        Me.cmdPixelEnd.TabIndex = 17
        Me.toolTip.SetToolTip(Me.cmdPixelEnd, resources.GetString("cmdPixelEnd.ToolTip"))
        '
        'lblPixelEnd
        '
        Me.lblPixelEnd.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPixelEnd.AutoSize = True
        Me.lblPixelEnd.Location = New System.Drawing.Point(3, 86)
        Me.lblPixelEnd.Name = "lblPixelEnd"
        Me.lblPixelEnd.Size = New System.Drawing.Size(77, 13)
        Me.lblPixelEnd.TabIndex = 14
        Me.lblPixelEnd.Text = "Pixel-end pixel:"
        '
        'cmdPixelSet
        '
        Me.cmdPixelSet.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPixelSet.FormattingEnabled = True
        Me.cmdPixelSet.Location = New System.Drawing.Point(156, 55)
        Me.cmdPixelSet.Name = "cmdPixelSet"
        Me.cmdPixelSet.Size = New System.Drawing.Size(279, 21)
        Me.cmdPixelSet.TabIndex = 16
        Me.toolTip.SetToolTip(Me.cmdPixelSet, resources.GetString("cmdPixelSet.ToolTip"))
        '
        'lblPixelStart
        '
        Me.lblPixelStart.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPixelStart.AutoSize = True
        Me.lblPixelStart.Location = New System.Drawing.Point(3, 58)
        Me.lblPixelStart.Name = "lblPixelStart"
        Me.lblPixelStart.Size = New System.Drawing.Size(72, 13)
        Me.lblPixelStart.TabIndex = 1
        Me.lblPixelStart.Text = "Pixel-set start:"
        '
        'lblProcessEnd
        '
        Me.lblProcessEnd.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblProcessEnd.AutoSize = True
        Me.lblProcessEnd.Location = New System.Drawing.Point(3, 32)
        Me.lblProcessEnd.Name = "lblProcessEnd"
        Me.lblProcessEnd.Size = New System.Drawing.Size(69, 13)
        Me.lblProcessEnd.TabIndex = 0
        Me.lblProcessEnd.Text = "Process end:"
        '
        'lblProcess
        '
        Me.lblProcess.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblProcess.AutoSize = True
        Me.lblProcess.Location = New System.Drawing.Point(3, 6)
        Me.lblProcess.Name = "lblProcess"
        Me.lblProcess.Size = New System.Drawing.Size(70, 13)
        Me.lblProcess.TabIndex = 18
        Me.lblProcess.Text = "Process filter:"
        '
        'cmdProcess
        '
        Me.cmdProcess.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdProcess.FormattingEnabled = True
        Me.cmdProcess.Location = New System.Drawing.Point(156, 3)
        Me.cmdProcess.Name = "cmdProcess"
        Me.cmdProcess.Size = New System.Drawing.Size(279, 21)
        Me.cmdProcess.TabIndex = 15
        Me.toolTip.SetToolTip(Me.cmdProcess, resources.GetString("cmdProcess.ToolTip"))
        '
        'frmFilters
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(492, 196)
        Me.Controls.Add(Me.tblFilters)
        Me.Controls.Add(Me.tblControl)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(500, 230)
        Me.Name = "frmFilters"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Filters"
        Me.tblControl.ResumeLayout(False)
        Me.tblFilters.ResumeLayout(False)
        Me.tblFilters.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tblControl As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents tblFilters As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblProcessEnd As System.Windows.Forms.Label
    Friend WithEvents lblPixelStart As System.Windows.Forms.Label
    Friend WithEvents lblPixelEnd As System.Windows.Forms.Label
    Friend WithEvents cmdProcess As System.Windows.Forms.ComboBox
    Friend WithEvents cmdPixelSet As System.Windows.Forms.ComboBox
    Friend WithEvents cmdPixelEnd As System.Windows.Forms.ComboBox
    Friend WithEvents lblProcess As System.Windows.Forms.Label
    Friend WithEvents cmdProcessEnd As System.Windows.Forms.ComboBox
    Friend WithEvents toolTip As System.Windows.Forms.ToolTip
End Class
