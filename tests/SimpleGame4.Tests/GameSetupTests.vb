''' <summary>
''' Drives frmGameConfiguration through its boxes, grid and OK button, and checks several things:
''' the line it writes to Data\SAG4_Setup.txt, how ReadSetupFile and a reopened setup screen load
''' that line back, how bad input is reported, and how a picture path holding a comma survives the
''' comma-split line.
''' </summary>
Public Class GameSetupTests

    <Fact>
    Public Sub OkSavesTheSetupLineThatIsLoadedBack()
        Dim strFolder As String = NewStorageFolder()
        ' A picture left by an earlier test would fill the sixth field; with it empty, the
        ' expected setup line has nothing between its two commas after -1.
        strAlternateImageFileName = ""
        Dim frm As New frmGameConfiguration
        frm.Show()
        frm.txtNoOfButtons.Text = "3"
        frm.txtGameTime.Text = "2"
        frm.txtSpeed.Text = "4"
        frm.chkUseColor.Checked = True
        ' Color.White.ToArgb() is -1, which is the fifth field the saved line is expected to hold.
        frm.btnColor.BackColor = Color.White
        frm.dgv2.Rows(2).Cells(1).Style.BackColor = Color.Green
        For intCol As Integer = 2 To 7
            ' Columns 2 to 7 hold the size, timer interval, ticks before the change, ticks of the
            ' change, and direction X and Y, in that order. The lower-case l is expected back as
            ' L.
            frm.dgv2.Rows(2).Cells(intCol).Value = {"l", "70", "60", "20", "5", "1"}(intCol - 2)
        Next
        frm.btnOK.PerformClick()

        Dim strLine As String = File.ReadAllText(strFolder & "/Data/SAG4_Setup.txt")
        Assert.StartsWith("3,2,4,True,-1,,1;", strLine)
        ' Each row begins with its number counted from 1, and ReadSetupFile skips that field by
        ' starting at the row's second field.
        Assert.Contains(":3;" & Color.Green.ToArgb() & ";L;70;60;20;5;1:", strLine)

        buttons(2).st_Size = "S"
        intNoOfButtons = 1
        ReadSetupFile()
        Assert.Equal(3, intNoOfButtons)
        Assert.Equal(2, intTimeOfGame)
        Assert.Equal(4, intSpeed)
        Assert.Equal("L", buttons(2).st_Size)
        Assert.Equal(70, buttons(2).st_TmrInterval)
        Assert.Equal(New Point(5, 1), buttons(2).st_direction)

        frm = New frmGameConfiguration
        frm.Show()
        Assert.Equal("L", frm.dgv2.Rows(2).Cells(2).Value)
        Assert.Equal("3", frm.txtNoOfButtons.Text)
        frm.Close()
    End Sub

    <Fact>
    Public Sub OkReportsEveryBadRowAndSavesNothing()
        Dim strFolder As String = NewStorageFolder()
        Dim frm As New frmGameConfiguration
        frm.Show()
        frm.dgv2.Rows(0).Cells(2).Value = "Q"
        frm.dgv2.Rows(4).Cells(3).Value = "0"
        frm.txtSpeed.Text = "fast"

        Dim seen = Answering(Sub() frm.btnOK.PerformClick(), ClickOn("OK"))

        ' All three problems are expected in the first dialog's text, so a single message lists
        ' every bad entry, with rows counted from 1.
        Assert.Contains("Row 1 Button size is incorrect", seen(0))
        Assert.Contains("Row 5 Timer interval must not be zero", seen(0))
        Assert.Contains("Speed must be numeric", seen(0))
        Assert.False(File.Exists(strFolder & "/Data/SAG4_Setup.txt"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub ATypedBadSizeIsReportedAndKeepsTheCursorInItsCell()
        NewStorageFolder()
        Dim frm As New frmGameConfiguration
        frm.Show()
        frm.dgv2.CurrentCell = frm.dgv2.Rows(0).Cells(2)
        frm.dgv2.BeginEdit(True)
        frm.dgv2.EditingControl.Text = "x"

        Dim seen = Answering(Sub() frm.dgv2.CurrentCell = frm.dgv2.Rows(1).Cells(2), ClickOn("OK"))

        Assert.Equal({"if changing then button size can only be S, M or L"}, seen)
        Assert.Equal(0, frm.dgv2.CurrentCell.RowIndex)
        frm.Close()
    End Sub

    <Fact>
    Public Sub ALineOfAnotherFormIsLeftAloneByTheReaderAndDeletedBySetup()
        Dim strFolder As String = NewStorageFolder()
        File.WriteAllText(strFolder & "/Data/SAG4_Setup.txt", "3,2,4")
        intNoOfButtons = 5
        ' Split on commas, this line gives three fields, not eight, so ReadSetupFile returns
        ' before it changes intNoOfButtons.
        ReadSetupFile()
        Assert.Equal(5, intNoOfButtons)

        Dim frm As New frmGameConfiguration
        Dim seen = Answering(Sub() frm.Show(), ClickOn("OK"))
        Assert.Equal({"Setup Screen File invalid format - file deleted"}, seen)
        Assert.False(File.Exists(strFolder & "/Data/SAG4_Setup.txt"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub APictureSavedInTheSetupShowsInThePreviewAndInLookFor()
        Dim strFolder As String = NewStorageFolder()
        Dim strPicture As String = strFolder & "\Pictures\look, 2.jpg"
        Using bmp As New Bitmap(30, 20)
            bmp.Save(strFolder & "/Pictures/look, 2.jpg", Imaging.ImageFormat.Jpeg)
        End Using
        ' The comma in the file name makes nine fields. SplitSetupLine keeps the first five, joins
        ' the sixth and seventh back into the path, and keeps the last two: the rows and the empty
        ' field after the trailing comma.
        WriteSetupLine("1,1,1,False,-1," & strPicture)

        ReadSetupFile()
        Dim setup As New frmGameConfiguration
        Assert.Empty(Answering(Sub() setup.Show()))
        Assert.Equal(strPicture, setup.pbImage.Tag)
        Assert.Equal(New Size(50, 50), setup.pbImage.Image.Size)
        setup.Close()

        Dim lookFor As New frmLookFor
        lookFor.Show()
        Assert.Equal(New Size(30, 20), lookFor.RoundButton1.Image.Size)
        lookFor.Close()
    End Sub

End Class
