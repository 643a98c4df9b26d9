Imports System.IO

''' <summary>
''' The main screen: the registration check, the storage folder and the setup at the start, a menu to
''' every screen, and the game, whose round buttons move about pnlPlay.
''' </summary>
Public Class frmMain

    Private rbButtons() As RoundButton  ' the round buttons of the game under way, one for each of buttons()
    Private tmrButtons() As Timer       ' each round button's own timer
    Private intTicks() As Integer       ' the ticks since each round button last took its own colour

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RegistrationRoutines()
        glbStorageFolder = GetSetting(DecodeProductCode(glbProductCode), "Config", "Folder", My.Application.Info.DirectoryPath)
        If Not Directory.Exists(glbStorageFolder) Then
            Call New frmConfiguration().ShowDialog()
        End If
        OpenStorageFolder()
    End Sub

    ''' <summary>
    ''' Makes the Data and Pictures folders under the storage folder when missing, and reads the setup.
    ''' </summary>
    Private Sub OpenStorageFolder()
        Directory.CreateDirectory(glbStorageFolder & "\Data")
        Directory.CreateDirectory(glbStorageFolder & "\Pictures")
        ReadSetupFile()
    End Sub

    Private Sub frmMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Call New frmLookFor().ShowDialog()
    End Sub

    Private Sub mnuCreateShortcut_Click(sender As Object, e As EventArgs) Handles mnuCreateShortcut.Click
        CreateShortcutWithDefaultFolder()
    End Sub

    Private Sub mnuStorageFolder_Click(sender As Object, e As EventArgs) Handles mnuStorageFolder.Click
        Call New frmConfiguration().ShowDialog()
        OpenStorageFolder()
    End Sub

    Private Sub mnuGameSetup_Click(sender As Object, e As EventArgs) Handles mnuGameSetup.Click
        Call New frmGameConfiguration().ShowDialog()
        ReadSetupFile()
    End Sub

    Private Sub mnuLookFor_Click(sender As Object, e As EventArgs) Handles mnuLookFor.Click
        Call New frmLookFor().ShowDialog()
    End Sub

    Private Sub mnuPastResults_Click(sender As Object, e As EventArgs) Handles mnuPastResults.Click
        Call New frmPastResults().ShowDialog()
    End Sub

    Private Sub mnuAgreement_Click(sender As Object, e As EventArgs) Handles mnuAgreement.Click
        Call New frmAgreement().ShowDialog()
    End Sub

    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        Dim objRandom As New Random
        Dim intDiameter As Integer

        ReadSetupFile()
        btnStart.Enabled = False
        ReDim rbButtons(intNoOfButtons - 1), tmrButtons(intNoOfButtons - 1), intTicks(intNoOfButtons - 1)

        For intCtr As Integer = 0 To intNoOfButtons - 1
            Dim intButton As Integer = intCtr
            buttons(intCtr).st_NoOfColorChanges = 0
            buttons(intCtr).st_SuccessfullClicks = 0

            Select Case buttons(intCtr).st_Size
                Case "S"
                    intDiameter = 40
                Case "M"
                    intDiameter = 60
                Case Else
                    intDiameter = 80
            End Select
            rbButtons(intCtr) = New RoundButton
            rbButtons(intCtr).BackColor = buttons(intCtr).st_BackColor
            rbButtons(intCtr).BackgroundImageLayout = ImageLayout.Stretch
            rbButtons(intCtr).Size = New Size(intDiameter, intDiameter)
            rbButtons(intCtr).Location = New Point(objRandom.Next(pnlPlay.ClientSize.Width - intDiameter), objRandom.Next(pnlPlay.ClientSize.Height - intDiameter))
            AddHandler rbButtons(intCtr).Click, AddressOf RoundButton_Click
            pnlPlay.Controls.Add(rbButtons(intCtr))

            tmrButtons(intCtr) = New Timer With {.Interval = buttons(intCtr).st_TmrInterval}
            AddHandler tmrButtons(intCtr).Tick, Sub() ButtonTick(intButton)
            tmrButtons(intCtr).Start()
        Next

        tmrGame.Interval = intTimeOfGame * 60000
        tmrGame.Start()
    End Sub

    ''' <summary>
    ''' One tick of a round button's timer: it moves, bouncing off the edges of the play area, and after
    ''' st_ChangeColor ticks takes the look-for background for st_ChangeColorFor ticks.
    ''' </summary>
    Friend Sub ButtonTick(ByVal intButton As Integer)
        Dim rb As RoundButton = rbButtons(intButton)
        Dim intDX As Integer = buttons(intButton).st_direction.X * intSpeed
        Dim intDY As Integer = buttons(intButton).st_direction.Y * intSpeed

        rb.Location = New Point(rb.Left + intDX, rb.Top + intDY)
        If (rb.Left <= 0 And intDX < 0) Or (rb.Right >= pnlPlay.ClientSize.Width And intDX > 0) Then
            buttons(intButton).st_direction.X = -buttons(intButton).st_direction.X
        End If
        If (rb.Top <= 0 And intDY < 0) Or (rb.Bottom >= pnlPlay.ClientSize.Height And intDY > 0) Then
            buttons(intButton).st_direction.Y = -buttons(intButton).st_direction.Y
        End If

        intTicks(intButton) += 1
        If intTicks(intButton) = buttons(intButton).st_ChangeColor Then
            If blnUseColor Then
                rb.BackColor = clrBackColor
            Else
                rb.BackgroundImage = imgAlternateImage(1)
            End If
            buttons(intButton).st_NoOfColorChanges += 1
        ElseIf intTicks(intButton) = buttons(intButton).st_ChangeColor + buttons(intButton).st_ChangeColorFor Then
            ShowOwnColour(intButton)
        End If
    End Sub

    Private Sub ShowOwnColour(ByVal intButton As Integer)
        rbButtons(intButton).BackColor = buttons(intButton).st_BackColor
        rbButtons(intButton).BackgroundImage = Nothing
        intTicks(intButton) = 0
    End Sub

    ''' <summary>
    ''' Only a click while the button shows the look-for background counts.
    ''' </summary>
    Private Sub RoundButton_Click(sender As Object, e As EventArgs)
        Dim intButton As Integer = Array.IndexOf(rbButtons, sender)
        If intTicks(intButton) >= buttons(intButton).st_ChangeColor Then
            buttons(intButton).st_SuccessfullClicks += 1
            ShowOwnColour(intButton)
        End If
    End Sub

    ''' <summary>
    ''' The game time is up: every timer stops, the round buttons go and the results show.
    ''' </summary>
    Friend Sub tmrGame_Tick(sender As Object, e As EventArgs) Handles tmrGame.Tick
        tmrGame.Stop()
        For intCtr As Integer = 0 To rbButtons.Length - 1
            tmrButtons(intCtr).Dispose()
            rbButtons(intCtr).Dispose()
        Next
        btnStart.Enabled = True
        Call New frmGameResults().ShowDialog()
    End Sub

End Class
