''' <summary>
''' Displays the licensing agreement, loaded at form load from an RTF file in the program's folder,
''' and closes when OK is pressed.
''' </summary>
Public Class frmAgreement
    Private Sub RichTextBox1_TextChanged(sender As Object, e As EventArgs) Handles RichTextBox1.TextChanged

    End Sub
    Protected Overrides Sub OnLoad(e As EventArgs)

        Dim objScreen As Screen
        For Each objScreen In Screen.AllScreens()
            If objScreen.Primary Then
                Exit For
            End If
        Next

        Me.Left = 1
        Me.Top = 1
        Try
            RichTextBox1.Text = ""
            ' A missing or unreadable file shows a message and closes the form instead of leaving
            ' an empty box.
            RichTextBox1.LoadFile(My.Application.Info.DirectoryPath + "\licencing.rtf")
        Catch ex As Exception
            MsgBox("Cannot load the Licencing file")
            Me.Close()
        End Try


    End Sub
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub frmAgreement_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
