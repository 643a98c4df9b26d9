' Lets the user choose and check the folder where the program stores its files, held in the shared
' glbStorageFolder. Each check writes a test.txt file into the folder to prove it can be written.
' On OK, a changed folder becomes the new glbStorageFolder, files in the old Data subfolder are
' copied across, and the path is saved with SaveSetting. Closing the form, however it happens,
' rechecks the folder in use.
Imports System.IO


Public Class frmConfiguration
    ''' <summary>
    ''' Captured when the form is created, before any edit, so OK can still copy Data files from the
    ''' previous folder.
    ''' </summary>
    Private strOriginalStorageFolder As String = glbStorageFolder
    Dim blnPassword As Boolean = True ' set to true if passwords setup

    Private Sub frmConfiguration_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        txtStorageFolder.Text = glbStorageFolder

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        ' do not allow cancel unless the folder exists

        If Not Directory.Exists(txtStorageFolder.Text) Then
            MsgBox("File storage folder must exist. Folder " + txtStorageFolder.Text + " does not exist")
            Try
                Dim objStreamWriter As StreamWriter
                objStreamWriter = New StreamWriter(txtStorageFolder.Text + "\test.txt", False)
                objStreamWriter.Close()
            Catch ex As Exception
                MsgBox("Nominated storage folder does not have write permissions." + vbCrLf + "Select another folder or correct by changing the permissions")
                Exit Sub
            End Try
        End If


        Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        ' Both checks must pass before anything changes, and a failure leaves the form open for
        ' another choice.
        If Not Directory.Exists(txtStorageFolder.Text) Then
            MsgBox("File storage folder must exist. Folder " + txtStorageFolder.Text + " does not exist")
            Exit Sub
        End If

        Try
            Dim objStreamWriter As StreamWriter
            objStreamWriter = New StreamWriter(txtStorageFolder.Text + "\test.txt", False)
            objStreamWriter.Close()
        Catch ex As Exception
            MsgBox("Nominated storage folder does not have write permissions." + vbCrLf + "Select another folder or correct by changing the permissions")
            Exit Sub
        End Try
        ' Case is ignored and only the box's text is trimmed, so 'D:\Store' and 'd:\store ' count
        ' as the same folder and nothing is copied.
        If LCase(glbStorageFolder) <> LCase(txtStorageFolder.Text.Trim()) Then
            glbStorageFolder = txtStorageFolder.Text

            'move the data folders
            Dim strDataFolder As String = glbStorageFolder + "\Data"
            If Not Directory.Exists(strDataFolder) Then
                Directory.CreateDirectory(strDataFolder)
            End If
            ' Copies from the folder captured when the form opened into the new Data folder, which
            ' is created first if missing.
            CopyFilesOnlyWithWildCard(strOriginalStorageFolder + "\Data\", "*.*", glbStorageFolder + "\Data")

            Try
                Dim objStreamWriter As StreamWriter
                objStreamWriter = New StreamWriter(txtStorageFolder.Text + "\test.txt", False)
                objStreamWriter.Close()
            Catch ex As Exception
                MsgBox("This folder does not have write permissions. Select another")
                txtStorageFolder.Text = ""
            End Try
        End If

        ' Saved even when the folder is unchanged, and DoEvents lets pending messages run before
        ' the form closes.
        SaveSetting(DecodeProductCode(glbProductCode), "Config", "Folder", glbStorageFolder)
        Application.DoEvents()

        Close()

    End Sub

    ''' <summary>
    ''' Runs however the form closes, Cancel included; it checks the storage folder in use, not a
    ''' discarded one in the box, and an unwritable folder ends the whole program.
    ''' </summary>
    Private Sub frmConfiguration_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        If blnPassword Then
            If Not Directory.Exists(glbStorageFolder) Then
                MsgBox("File storage folder must exist. Folder " + glbStorageFolder + " does not exist")
                ' A missing folder only warns and returns here, so the program keeps running.
                Return
            End If

            Try
                Dim objStreamWriter As StreamWriter
                objStreamWriter = New StreamWriter(glbStorageFolder + "\test.txt", False)
                objStreamWriter.Close()
            Catch ex As Exception
                MsgBox("Nominated storage folder does not have write permissions." + vbCrLf + "Select another folder or correct by changing the permissions")
                MsgBox("Program is closing")
                End
            End Try
        End If

    End Sub

    Private Sub btnLookup_Click(sender As Object, e As EventArgs) Handles btnLookup.Click

        Dim intAnswer As Integer
        intAnswer = FBD1.ShowDialog()
        ' Any result other than Cancel takes the selected path, and the write test that follows
        ' clears the box if the folder cannot be written.
        If intAnswer <> DialogResult.Cancel Then
            txtStorageFolder.Text = FBD1.SelectedPath
            Try
                Dim objStreamWriter As StreamWriter
                objStreamWriter = New StreamWriter(txtStorageFolder.Text + "\test.txt", False)
                objStreamWriter.Close()
            Catch ex As Exception
                MsgBox("This folder does not have write permissions. Select another")
                txtStorageFolder.Text = ""
            End Try


        End If


    End Sub
End Class
