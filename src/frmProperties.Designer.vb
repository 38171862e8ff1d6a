<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProperties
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
        Me.dataProperties = New System.Windows.Forms.DataGridView()
        Me.clmName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lstObjects = New System.Windows.Forms.ComboBox()
        CType(Me.dataProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dataProperties
        '
        Me.dataProperties.AllowUserToAddRows = False
        Me.dataProperties.AllowUserToDeleteRows = False
        Me.dataProperties.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dataProperties.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dataProperties.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataProperties.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmName, Me.clmValue})
        Me.dataProperties.Location = New System.Drawing.Point(0, 25)
        Me.dataProperties.Name = "dataProperties"
        Me.dataProperties.RowHeadersVisible = False
        Me.dataProperties.Size = New System.Drawing.Size(194, 634)
        Me.dataProperties.TabIndex = 0
        Me.dataProperties.VirtualMode = True
        '
        'clmName
        '
        Me.clmName.HeaderText = "Name:"
        Me.clmName.Name = "clmName"
        Me.clmName.Width = 90
        '
        'clmValue
        '
        Me.clmValue.HeaderText = "Value:"
        Me.clmValue.Name = "clmValue"
        '
        'lstObjects
        '
        Me.lstObjects.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstObjects.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstObjects.FormattingEnabled = True
        Me.lstObjects.Location = New System.Drawing.Point(0, 1)
        Me.lstObjects.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lstObjects.Name = "lstObjects"
        Me.lstObjects.Size = New System.Drawing.Size(194, 21)
        Me.lstObjects.TabIndex = 1
        '
        'frmProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(194, 661)
        Me.Controls.Add(Me.lstObjects)
        Me.Controls.Add(Me.dataProperties)
        Me.MaximumSize = New System.Drawing.Size(262, 2048)
        Me.Name = "frmProperties"
        Me.Text = "Properties"
        Me.TopMost = True
        CType(Me.dataProperties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dataProperties As System.Windows.Forms.DataGridView
    Friend WithEvents lstObjects As System.Windows.Forms.ComboBox
    Friend WithEvents clmName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmValue As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
