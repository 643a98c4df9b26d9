''' <summary>
''' Clips a standard button to an ellipse by rebuilding its region on each paint, before the base
''' drawing runs.
''' </summary>
Public Class RoundButton
    Inherits Button

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim grPath As New System.Drawing.Drawing2D.GraphicsPath()
        ' Insets five pixels per side; for example, a 100x40 client area yields a 90x30 ellipse at
        ' (5,5).
        grPath.AddEllipse(5, 5, ClientSize.Width - 10, ClientSize.Height - 10)
        Me.Region = New Region(grPath)
        MyBase.OnPaint(e)
    End Sub

End Class
