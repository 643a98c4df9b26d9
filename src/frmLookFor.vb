Public Class frmLookFor
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        'This is what the user has to do to acknowledge the image to look for.
        'Once that is done click Start to begin the game
        Me.Close()
    End Sub
    ''' <summary>
    ''' The colour flag, the colour and the image are shared values read only here, so they must be
    ''' set before this form loads.
    ''' </summary>
    Private Sub frmLookFor_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Ensure the roundbutton is no visible yet so any changes to the image 
        'are not shown
        RoundButton1.Visible = False
        'Decide wether to show RGB colours or one of the Images
        If blnUseColor = True Then
            RoundButton1.BackColor = clrBackColor
        Else
            RoundButton1.Image = imgAlternateImage(1)
        End If
        ' Turn it visible again as required
        RoundButton1.Visible = True

    End Sub
End Class
