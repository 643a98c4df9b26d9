''' <summary>
''' Opens frmMain with its start-up dialogs answered, then plays by calling ButtonTick and
''' tmrGame_Tick directly, and checks the results line that is saved and listed. Each storage folder
''' is new and has no setup file, so btnStart_Click's ReadSetupFile returns at once and the globals
''' set beforehand are the ones the game uses.
''' </summary>
Public Class MainScreenTests

    ''' <summary>The main screen opened on a trial started today, with a new storage folder.</summary>
    Private Function OpenMainScreen() As frmMain
        ' A key made now lies inside the trial, so the one answer given goes to Look For.
        SaveSetting("SimpleGame4", "Rego", "RegoKey", Calculate_Registration_Key())
        SaveSetting("SimpleGame4", "Config", "Folder", NewStorageFolder())
        Dim frm As New frmMain
        ShowMainScreen(frm, ClickOn("Ok"))
        Return frm
    End Function

    ''' <summary>Shows the main screen until its start, Look For included, is over.</summary>
    Private Function ShowMainScreen(ByVal frm As frmMain, ByVal ParamArray answers() As Action(Of Form)) As List(Of String)
        Return Answering(Sub()
                             frm.Show()
                             ' DoEvents runs the messages still waiting after Show, so the Look
                             ' For dialog opened from Shown comes up while Answering's timer is
                             ' still live.
                             Application.DoEvents()
                         End Sub, answers)
    End Function

    ''' <summary>Starts a game of one button that changes after 2 ticks for 3, standing still.</summary>
    Private Function StartOneButton(ByVal frm As frmMain) As RoundButton
        intNoOfButtons = 1
        blnUseColor = True
        clrBackColor = Color.White
        buttons(0).st_BackColor = Color.Red
        buttons(0).st_ChangeColor = 2
        buttons(0).st_ChangeColorFor = 3
        ' With direction (0, 0), each ButtonTick leaves the location as it is. The colour turns
        ' white on the second tick and back to red on the fifth, since 2 + 3 = 5.
        buttons(0).st_direction = New Point(0, 0)
        frm.btnStart.PerformClick()
        Return frm.pnlPlay.Controls.OfType(Of RoundButton).Single()
    End Function

    <Fact>
    Public Sub FirstStartOpensTheMainScreenWithTheFolderAndSetupRead()
        ClearRegistration()
        Dim strFolder As String = NewStorageFolder()
        WriteSetupLine("4,3,2,True,-1,")
        SaveSetting("SimpleGame4", "Config", "Folder", strFolder)
        Directory.Delete(strFolder & "/Pictures")
        ' Cleared here, with Pictures removed above, so the assertions show that Load took the
        ' folder from the saved setting and made Pictures again.
        glbStorageFolder = ""

        Dim frm As New frmMain
        ' The folder exists, so no folder screen opens. The first two dialogs come from the
        ' first-run registration check, and the third is Look For.
        Dim seen = ShowMainScreen(frm, ClickOn("No"), ClickOn("OK"), ClickOn("Ok"))

        Assert.Equal(3, seen.Count)
        Assert.Equal("frmLookFor", seen(2))
        Assert.True(frm.Visible)
        Assert.Equal(strFolder, glbStorageFolder)
        Assert.True(Directory.Exists(strFolder & "/Pictures"))
        Assert.Equal(4, intNoOfButtons)
        Assert.Equal("S", buttons(14).st_Size)
        frm.Close()
    End Sub

    <Fact>
    Public Sub GameSetupFromTheMenuIsReadBackWhenItCloses()
        Dim main As frmMain = OpenMainScreen()
        buttons(0).st_Size = "M"
        Answering(Sub() main.mnuGameSetup.PerformClick(), Sub(f)
                                                             Dim setup = DirectCast(f, frmGameConfiguration)
                                                             setup.dgv2.Rows(0).Cells(2).Value = "L"
                                                             setup.btnOK.PerformClick()
                                                         End Sub)
        Assert.Equal("L", buttons(0).st_Size)
        main.Close()
    End Sub

    <Fact>
    Public Sub ButtonsMoveByDirectionTimesSpeedAndBounceOffTheEdges()
        Dim frm As frmMain = OpenMainScreen()
        Dim rb As RoundButton = StartOneButton(frm)
        intSpeed = 2
        buttons(0).st_direction = New Point(3, -1)

        rb.Location = New Point(10, 1)
        frm.ButtonTick(0)
        ' dx = 3 * 2 = 6 and dy = -1 * 2 = -2 take (10, 1) to (16, -1). Top is then below zero
        ' while the button moves up, so Y flips and X stays.
        Assert.Equal(New Point(16, -1), rb.Location)
        Assert.Equal(New Point(3, 1), buttons(0).st_direction)

        rb.Left = frm.pnlPlay.ClientSize.Width - rb.Width - 2
        ' Starting two pixels from the right edge, a step of 6 to the right flips X. The next step
        ' moves left, and the edge test needs a step toward the edge, so X does not flip back.
        frm.ButtonTick(0)
        Assert.Equal(New Point(-3, 1), buttons(0).st_direction)
        frm.ButtonTick(0)
        Assert.Equal(New Point(-3, 1), buttons(0).st_direction)

        Answering(Sub() frm.tmrGame_Tick(Nothing, Nothing), ClickOn("OK"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub ButtonChangesAndChangesBackAndOnlyClicksWhileChangedCount()
        Dim frm As frmMain = OpenMainScreen()
        Assert.True(frm.btnStart.Enabled)
        Dim rb As RoundButton = StartOneButton(frm)
        Assert.False(frm.btnStart.Enabled)

        frm.ButtonTick(0)
        ' After one tick intTicks is 1, below st_ChangeColor 2, so the click does not count and
        ' the button stays red.
        rb.PerformClick()
        Assert.Equal(Color.Red, rb.BackColor)
        frm.ButtonTick(0)
        Assert.Equal(Color.White, rb.BackColor)
        frm.ButtonTick(0)
        frm.ButtonTick(0)
        Assert.Equal(Color.White, rb.BackColor)
        frm.ButtonTick(0)
        Assert.Equal(Color.Red, rb.BackColor)
        frm.ButtonTick(0)
        frm.ButtonTick(0)
        Assert.Equal(Color.White, rb.BackColor)
        ' The count reached 2 again on the seventh tick, so this click counts, and ShowOwnColour
        ' restores red and resets the count.
        rb.PerformClick()
        Assert.Equal(Color.Red, rb.BackColor)
        frm.ButtonTick(0)
        frm.ButtonTick(0)
        Assert.Equal(Color.White, rb.BackColor)

        Dim arrShown(1) As Object
        Answering(Sub() frm.tmrGame_Tick(Nothing, Nothing), Sub(f)
                                                                Dim results = DirectCast(f, frmGameResults)
                                                                arrShown = {results.dgv2.Rows(0).Cells(2).Value, results.dgv2.Rows(0).Cells(3).Value}
                                                                results.btnOK.PerformClick()
                                                            End Sub)
        ' Three changes (on the second, seventh and ninth ticks) and one counted click are
        ' expected. Disposing each round button also takes it out of pnlPlay.
        Assert.Equal({CObj(3), CObj(1)}, arrShown)
        Assert.Empty(frm.pnlPlay.Controls)
        Assert.True(frm.btnStart.Enabled)
        frm.Close()
    End Sub

    <Fact>
    Public Sub SavedResultsAreAppendedAndListed()
        Dim strFolder As String = NewStorageFolder()
        intNoOfButtons = 2
        intTimeOfGame = 1
        intSpeed = 1
        buttons(0).st_NoOfColorChanges = 4
        buttons(0).st_SuccessfullClicks = 2
        buttons(0).st_TmrInterval = 50
        buttons(0).st_direction = New Point(3, 1)
        buttons(1).st_NoOfColorChanges = 5
        buttons(1).st_SuccessfullClicks = 1
        buttons(1).st_TmrInterval = 75
        buttons(1).st_direction = New Point(-4, 2)

        For Each strName In {"Ann", "Bob"}
            ' Save Results opens a second dialog holding one TextBox for the name. Once both
            ' answers are used, the results screen itself is closed.
            Answering(Sub() Call New frmGameResults().ShowDialog(), ClickOn("Save Results"), Sub(f)
                                                                                              f.Controls.OfType(Of TextBox).Single().Text = strName
                                                                                              ClickOn("OK")(f)
                                                                                          End Sub)
        Next

        ' 9 and 3 are the sums of the two buttons' colour changes, 4 + 5, and successful clicks, 2
        ' + 1. Each save appends a line ending in a comma.
        Assert.Equal("Ann,2,1,1,9,3,62,4,2," & vbCrLf & "Bob,2,1,1,9,3,62,4,2," & vbCrLf, File.ReadAllText(strFolder & "/Data/SAG4_Results.txt"))
        Dim past As New frmPastResults
        past.Show()
        Assert.Equal({"Ann", "Bob"}, past.dgv2.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(0).Value)))
        past.Close()
    End Sub

    <Fact>
    Public Sub SaveSumsTheGridsRowsWhateverTheButtonCountBoxSays()
        Dim strFolder As String = NewStorageFolder()
        intNoOfButtons = 1
        buttons(0).st_NoOfColorChanges = 4
        buttons(0).st_SuccessfullClicks = 2
        buttons(0).st_TmrInterval = 50
        buttons(0).st_direction = New Point(3, 1)
        Dim frm As New frmGameResults
        frm.Show()
        frm.txtNoOfButtons.Text = "5"

        Answering(Sub() frm.btnSave.PerformClick(), ClickOn("OK"))

        ' With one grid row, the expected 50 is that button's own interval, unchanged by the 5
        ' typed in the box.
        Assert.EndsWith(",4,2,50,3,1," & vbCrLf, File.ReadAllText(strFolder & "/Data/SAG4_Results.txt"))
    End Sub

End Class
