Namespace My
    ' The application framework (MyType WindowsForms) starts the program on the main screen.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.SimpleGame4.frmMain
        End Sub
    End Class
End Namespace
