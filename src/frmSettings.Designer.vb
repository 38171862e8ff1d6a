<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Me.lblWidth = New System.Windows.Forms.Label
        Me.txtWidth = New System.Windows.Forms.TextBox
        Me.lblHeight = New System.Windows.Forms.Label
        Me.txtHeight = New System.Windows.Forms.TextBox
        Me.lblZoomFactor = New System.Windows.Forms.Label
        Me.txtZoomFactor = New System.Windows.Forms.TextBox
        Me.chkAutoAsk = New System.Windows.Forms.CheckBox
        Me.tblLayout = New System.Windows.Forms.TableLayoutPanel
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.tblLayout.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblWidth
        '
        Me.lblWidth.AutoSize = True
        Me.lblWidth.Location = New System.Drawing.Point(12, 15)
        Me.lblWidth.Name = "lblWidth"
        Me.lblWidth.Text = "Width:"
        '
        'txtWidth
        '
        Me.txtWidth.Location = New System.Drawing.Point(100, 12)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(120, 20)
        Me.txtWidth.TabIndex = 0
        '
        'lblHeight
        '
        Me.lblHeight.AutoSize = True
        Me.lblHeight.Location = New System.Drawing.Point(12, 41)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Text = "Height:"
        '
        'txtHeight
        '
        Me.txtHeight.Location = New System.Drawing.Point(100, 38)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(120, 20)
        Me.txtHeight.TabIndex = 1
        '
        'lblZoomFactor
        '
        Me.lblZoomFactor.AutoSize = True
        Me.lblZoomFactor.Location = New System.Drawing.Point(12, 67)
        Me.lblZoomFactor.Name = "lblZoomFactor"
        Me.lblZoomFactor.Text = "Zoom factor:"
        '
        'txtZoomFactor
        '
        Me.txtZoomFactor.Location = New System.Drawing.Point(100, 64)
        Me.txtZoomFactor.Name = "txtZoomFactor"
        Me.txtZoomFactor.Size = New System.Drawing.Size(120, 20)
        Me.txtZoomFactor.TabIndex = 2
        '
        'chkAutoAsk
        '
        Me.chkAutoAsk.AutoSize = True
        Me.chkAutoAsk.Location = New System.Drawing.Point(15, 92)
        Me.chkAutoAsk.Name = "chkAutoAsk"
        Me.chkAutoAsk.TabIndex = 3
        Me.chkAutoAsk.Text = "Ask before generating"
        '
        'tblLayout
        '
        Me.tblLayout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblLayout.ColumnCount = 2
        Me.tblLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblLayout.Controls.Add(Me.cmdOK, 0, 0)
        Me.tblLayout.Controls.Add(Me.cmdCancel, 1, 0)
        Me.tblLayout.Location = New System.Drawing.Point(80, 120)
        Me.tblLayout.Name = "tblLayout"
        Me.tblLayout.RowCount = 1
        Me.tblLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblLayout.Size = New System.Drawing.Size(152, 29)
        Me.tblLayout.TabIndex = 4
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdOK.Location = New System.Drawing.Point(4, 3)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(67, 23)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "OK"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(80, 3)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(67, 23)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        '
        'frmSettings
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(240, 158)
        Me.Controls.Add(Me.tblLayout)
        Me.Controls.Add(Me.chkAutoAsk)
        Me.Controls.Add(Me.txtZoomFactor)
        Me.Controls.Add(Me.lblZoomFactor)
        Me.Controls.Add(Me.txtHeight)
        Me.Controls.Add(Me.lblHeight)
        Me.Controls.Add(Me.txtWidth)
        Me.Controls.Add(Me.lblWidth)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        Me.tblLayout.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblWidth As System.Windows.Forms.Label
    Friend WithEvents txtWidth As System.Windows.Forms.TextBox
    Friend WithEvents lblHeight As System.Windows.Forms.Label
    Friend WithEvents txtHeight As System.Windows.Forms.TextBox
    Friend WithEvents lblZoomFactor As System.Windows.Forms.Label
    Friend WithEvents txtZoomFactor As System.Windows.Forms.TextBox
    Friend WithEvents chkAutoAsk As System.Windows.Forms.CheckBox
    Friend WithEvents tblLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class
