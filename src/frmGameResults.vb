''' <summary>
''' Shows per-button statistics for the finished game and can append a one-line summary to a results
''' file. On load, the settings text boxes and a grid with one row per button are filled from shared
''' game values. Save reads the grid back, then totals and averages its numeric columns. It writes
''' those figures, together with the settings text boxes, as one comma-separated line. OK closes the
''' form without saving.
''' </summary>
Public Class frmGameResults
    ''' <summary>
    ''' Always True here, so the early close in Setup_Initial_State is taken only if this value is
    ''' changed.
    ''' </summary>
    Dim blnPassword As Boolean = True

    Private Sub frmGameResults_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Setup_Initial_State()
        btnOK.Focus()
    End Sub
    Private Sub Setup_Initial_State()

        Dim intLoop As Integer = 0
        Dim intNegVal As Integer = 0

        If blnPassword = False Then
            Me.Close()
            Exit Sub
        End If

        ' Load values onto form
        txtNoOfButtons.Text = intNoOfButtons.ToString
        txtButtonSize.Text = strButtonSize
        txtSpeed.Text = intSpeed
        txtGameTime.Text = intTimeOfGame


        ' Setup results datagrid for display
        dgv2.Rows.Clear()
        ' All rows are added first so that the next loop can index them directly. Row i holds
        ' buttons(i), and column 0 shows i + 1.
        For intLoop = 0 To intNoOfButtons - 1
            dgv2.Rows.Add()
        Next

        For intLoop = 0 To intNoOfButtons - 1
            dgv2.Rows(intLoop).Cells(0).Value = (intLoop + 1).ToString
            ' Column 1 carries the button's colour only as the cell background. It holds no value.
            dgv2.Rows(intLoop).Cells(1).Style.BackColor = buttons(intLoop).st_BackColor

            dgv2.Rows(intLoop).Cells(2).Value = buttons(intLoop).st_NoOfColorChanges
            dgv2.Rows(intLoop).Cells(3).Value = buttons(intLoop).st_SuccessfullClicks
            dgv2.Rows(intLoop).Cells(4).Value = buttons(intLoop).st_TmrInterval

            ' Direction components are shown as magnitudes, so an X of -3 is shown as 3. The saved
            ' averages therefore ignore the sign of the direction.
            intNegVal = buttons(intLoop).st_direction.X
            If intNegVal < 0 Then
                intNegVal = intNegVal * -1
            End If
            dgv2.Rows(intLoop).Cells(5).Value = intNegVal.ToString

            intNegVal = buttons(intLoop).st_direction.Y
            If intNegVal < 0 Then
                intNegVal = intNegVal * -1
            End If
            dgv2.Rows(intLoop).Cells(6).Value = intNegVal.ToString
        Next
    End Sub
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        Dim intLoop As Integer = 0
        ' The rows that the grid was filled with, whatever the box now says.
        Dim intNoButtons As Integer = intNoOfButtons
        Dim intAvgInterval As Integer = 0
        Dim intAvgDirX As Integer = 0
        Dim intAvgDirY As Integer = 0
        Dim intTotalClicks As Integer = 0
        Dim intTotalChanges As Integer = 0
        Dim strPlayer As String = "Not Given"

        strPlayer = InputBox("Nominate a name or leave blank", "Players name", "Not Given")
        ' A comma would end the name field of the comma-separated line.
        strPlayer = Replace(strPlayer, ",", " ")


        ' Calculate total of fields
        For intLoop = 0 To intNoButtons - 1
            ' The cells hold the numbers written in Setup_Initial_State, and they are converted
            ' implicitly when added.
            intTotalChanges += dgv2.Rows(intLoop).Cells(2).Value
            intTotalClicks += dgv2.Rows(intLoop).Cells(3).Value
            intAvgInterval += dgv2.Rows(intLoop).Cells(4).Value
            intAvgDirX += dgv2.Rows(intLoop).Cells(5).Value
            intAvgDirY += dgv2.Rows(intLoop).Cells(6).Value
        Next intLoop

        ' calculate averages
        intAvgInterval /= intNoButtons
        ' Each division gives a Double that is rounded back to Integer. For example, 250 over 4
        ' buttons gives 62.5, which is stored as 62 because VB rounds halves to even.
        intAvgDirX /= intNoButtons
        intAvgDirY /= intNoButtons

        ' Ok we have totals so now write them to a text file
        Try
            ' Passing true indicates you wish to append to file
            Using outputFile As New System.IO.StreamWriter(glbStorageFolder & "\Data\SAG4_Results.txt", True)
                ' Field order: player, buttons, game time, speed, total changes, total clicks,
                ' average interval, average X, average Y, then a trailing comma before the line
                ' break.
                Dim strTmp As String

                ' Build data line for file
                strTmp = strPlayer & "," & txtNoOfButtons.Text & "," & txtGameTime.Text & "," & txtSpeed.Text & "," & intTotalChanges & "," & intTotalClicks & "," & intAvgInterval & "," & intAvgDirX & "," & intAvgDirY & "," & vbCrLf

                ' Save line to file
                outputFile.Write(strTmp)
            End Using
            ' The form closes only after the line is written. On an exception the message is shown
            ' and the form stays open, so Save can be tried again.
            Me.Close()
        Catch myErr As Exception
            MsgBox("Error detected saving results file. Error = " & myErr.Message)
        End Try

    End Sub
End Class
