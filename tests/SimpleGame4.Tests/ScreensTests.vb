''' <summary>
''' Checks the smaller screens one at a time: the storage-folder screen's OK and Cancel, Look For's
''' colour, Past Results without a results file, and the agreement text.
''' </summary>
Public Class ScreensTests

    <Fact>
    Public Sub StorageFolderOkCopiesTheDataFilesAndSavesTheSetting()
        Dim strOld As String = NewStorageFolder()
        File.WriteAllText(strOld & "\Data\SAG4_Results.txt", "Ann,1,1,1,0,0,50,1,2," & vbCrLf)
        Dim strNew As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(strNew)

        Dim frm As New frmConfiguration
        frm.Show()
        frm.txtStorageFolder.Text = strNew
        ' OK is expected to move glbStorageFolder, copy the Data files across and save the Folder
        ' setting.
        frm.btnOK.PerformClick()

        Assert.Equal(strNew, glbStorageFolder)
        Assert.True(File.Exists(strNew & "/Data/SAG4_Results.txt"))
        Assert.Equal(strNew, GetSetting("SimpleGame4", "Config", "Folder"))

        ' Cancel drops a typed folder that can't be written to, and the program goes on.
        frm = New frmConfiguration
        frm.Show()
        frm.txtStorageFolder.Text = "/proc"
        ' /proc can't be written to, yet Cancel shows no dialog and leaves the folder chosen above
        ' in place.
        Assert.Empty(Answering(Sub() frm.btnCancel.PerformClick()))
        Assert.Equal(strNew, glbStorageFolder)
    End Sub

    <Fact>
    Public Sub LookForShowsTheColour()
        blnUseColor = True
        clrBackColor = Color.Yellow
        Dim frm As New frmLookFor
        frm.Show()
        Assert.Equal(Color.Yellow, frm.RoundButton1.BackColor)
        frm.Close()
    End Sub

    <Fact>
    Public Sub PastResultsWithoutAFileSaysSo()
        NewStorageFolder()
        ' Two answers are queued, but only the first dialog's message is checked.
        Dim seen = Answering(Sub() Call New frmPastResults().ShowDialog(), ClickOn("OK"), ClickOn("OK"))
        Assert.Equal("No past results file exists", seen(0))
    End Sub

    <Fact>
    Public Sub AgreementShowsTheLicenceFile()
        Dim frm As New frmAgreement
        frm.Show()
        Assert.Contains("30 days", frm.RichTextBox1.Text)
        frm.Close()
    End Sub

End Class
