''' <summary>
''' Handles mouse input on the selected fractal's preview. A click recentres the zoom window on the
''' clicked point and scales it by the ZoomFactor setting: left multiplies, right divides. It then
''' refreshes the property grid and regenerates the image. Moving reports the pointer's coordinates
''' and its distance from the window centre; leaving resets these to zero.
''' </summary>
Public Class frmImage
    Private Sub picPreview_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPreview.MouseDown
        With frmMain.SelectedFractal.ClassInstance
            ' These read the old zoom values, so they must run before the Select Case; e.g. width
            ' 4, left -2, picture 400 wide and X 100 give rX = -1.
            Dim rX As Double = (.ZoomWidth / Me.picPreview.Width * e.X) + .ZoomLeft
            Dim rY As Double = (.ZoomHeight / Me.picPreview.Height * e.Y) + .ZoomTop
            ' Other buttons, such as the middle button, keep the size and only recentre.
            Select Case e.Button
                Case Windows.Forms.MouseButtons.Left
                    .ZoomWidth *= My.Settings.ZoomFactor
                    .ZoomHeight *= My.Settings.ZoomFactor
                Case Windows.Forms.MouseButtons.Right
                    .ZoomWidth /= My.Settings.ZoomFactor
                    .ZoomHeight /= My.Settings.ZoomFactor
            End Select
            ' Centring uses the new width; e.g. new width 2 around rX -1 gives left -2.
            .ZoomLeft = rX - (.ZoomWidth / 2)
            .ZoomTop = rY - (.ZoomHeight / 2)
            frmProperties.dataProperties.Refresh()
        End With
        frmMain.GenerateImage(Me, True)
    End Sub
    Private Sub picPreview_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPreview.MouseLeave
        frmMain.SetStatusBar(0, 0, 0)
    End Sub
    Private Sub picPreview_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPreview.MouseMove
        With frmMain.SelectedFractal.ClassInstance
            Dim Left As Single = .ZoomLeft, Top As Single = .ZoomTop, Width As Single = .ZoomWidth, _
            Height As Single = .ZoomHeight, rX As Double = Width / Me.picPreview.Width * e.X + Left, rY As Double = Height / Me.picPreview.Height * e.Y + Top
            ' The third value is the straight-line distance from the pointer to the window centre,
            ' so a pointer at the centre shows 0.
            frmMain.SetStatusBar(rX, rY, (((((Width / 2) + Left) - rX) ^ 2) + ((((Height / 2) + Top) - rY) ^ 2)) ^ 0.5)
        End With
    End Sub
End Class
