''' <summary>
''' Shows the registration key to send to the supplier and takes the access key given back.
''' </summary>
Public Class frmRegistration

    Public Sub New(ByVal PassRegKeyDisplayed As String)
        InitializeComponent()
        txtRegistrationKey.Text = PassRegKeyDisplayed
    End Sub

    ''' <summary>
    ''' Returns the access key typed on OK, or an empty string on Cancel.
    ''' </summary>
    Public Shadows Function ShowDialog() As String
        If MyBase.ShowDialog() = DialogResult.OK Then
            Return txtAccessKey.Text
        End If
        Return ""
    End Function

End Class
