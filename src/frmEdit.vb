''' <summary>
''' Modal dialog that shows the given text in txtCode and closes with an OK or Cancel DialogResult,
''' letting a ShowDialog caller tell acceptance from cancellation.
''' </summary>
Public Class frmEdit

    Sub New(ByVal Text As String)
        InitializeComponent()
        Me.txtCode.Text = Text
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
