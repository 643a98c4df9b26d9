Imports System.IO
Public Class frmGameConfiguration

    Private blnPassword As Boolean = True


    Private Sub frmGameConfiguration_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        LoadConfigFile()

        btnOK.Focus()

    End Sub

    Private Sub LoadConfigFile()

        Dim strFields() As String
        Dim strRows() As String
        Dim strRowFields() As String
        Dim intCtr As Integer
        Dim s As String
        Dim img As Image

        ' An empty tag means no picture. The OK check then requires the background colour to be
        ' used.
        pbImage.Tag = ""

        If File.Exists(glbStorageFolder & "\Data\SAG4_Setup.txt") Then

            Dim fileReader As System.IO.StreamReader

            fileReader = New System.IO.StreamReader(glbStorageFolder & "\Data\SAG4_Setup.txt")
            'Read the contents of the file into a string.
            s = fileReader.ReadLine()
            ' Only the first line of the file is read.
            fileReader.Close()


            If s IsNot Nothing Then
                strFields = SplitSetupLine(s)


                ' The saved line ends with a comma, so a valid file always splits into 8 fields
                ' with the last one empty. For example "3,2,1,True,-1,,<buttons>," gives 8.
                If strFields.Length <> 8 Then
                    MsgBox("Setup Screen File invalid format - file deleted")
                    ' Deleting the file makes the next load use Setup_Initial_State.
                    File.Delete(glbStorageFolder & "\Data\SAG4_Setup.txt")
                Else
                    'Update the screen
                    Me.txtNoOfButtons.Text = strFields(0)
                    Me.txtGameTime.Text = strFields(1)
                    Me.txtSpeed.Text = strFields(2)
                    ' The saved "True" or "False" text converts straight to the Boolean.
                    Me.chkUseColor.Checked = strFields(3)
                    ' The stored signed ARGB value is turned back into a colour.
                    Me.btnColor.BackColor = Color.FromArgb(strFields(4))

                    ' The path is restored only if the file still exists. Otherwise the tag stays
                    ' empty.
                    If File.Exists(strFields(5)) Then
                        img = ReadImage(strFields(5))
                        ' The picture is shrunk to the 50x50 preview size.
                        pbImage.Image = ResizeImage(img, 50, 50)
                        img.Dispose()
                        pbImage.Tag = strFields(5)
                    End If

                    'LOAD THE DATAGRID WITH EACH ROW

                    dgv2.Rows.Clear()
                    ' The grid always has exactly 15 button rows. Every loop over 0 To 14 in this
                    ' form depends on that count.
                    For intCtr = 0 To 14
                        dgv2.Rows.Add()
                    Next intCtr

                    'Decode info for each button 
                    strRows = Split(strFields(6), ":")
                    For intCtr = 0 To 14
                        strRowFields = Split(strRows(intCtr), ";")
                        ' strRowFields(0) holds the saved row number but is not read. The number is rebuilt
                        ' from the loop counter instead.
                        dgv2.Rows(intCtr).Cells(0).Value = (intCtr + 1).ToString
                        dgv2.Rows(intCtr).Cells(1).Style.BackColor = Color.FromArgb(strRowFields(1))
                        dgv2.Rows(intCtr).Cells(2).Value = strRowFields(2)
                        dgv2.Rows(intCtr).Cells(3).Value = strRowFields(3)
                        dgv2.Rows(intCtr).Cells(4).Value = strRowFields(4)
                        dgv2.Rows(intCtr).Cells(5).Value = strRowFields(5)
                        dgv2.Rows(intCtr).Cells(6).Value = strRowFields(6)
                        dgv2.Rows(intCtr).Cells(7).Value = strRowFields(7)
                    Next intCtr

                End If
                strFields = Nothing
            End If
        Else
            ' With no saved file, the screen is filled from the current global settings.
            Call Setup_Initial_State()
        End If

    End Sub
    Private Sub Setup_Initial_State()

        Dim intDirection As Integer = 0

        'This initial form load assumes no setup text file in data folder

        If blnPassword = False Then
            Me.Close()
            Exit Sub
        End If

        Dim intCounter As Integer = 0

        'As first time in - no config file so read current setup
        dgv2.Rows.Clear()

        ' LOAD THE DATAGRID WITH EACH ROW
        For intCounter = 0 To 14
            dgv2.Rows.Add()
        Next intCounter

        For intCounter = 0 To 14
            dgv2.Rows(intCounter).Cells(0).Value = (intCounter + 1).ToString
            dgv2.Rows(intCounter).Cells(1).Style.BackColor = buttons(intCounter).st_BackColor
            dgv2.Rows(intCounter).Cells(2).Value = buttons(intCounter).st_Size
            dgv2.Rows(intCounter).Cells(3).Value = buttons(intCounter).st_TmrInterval
            dgv2.Rows(intCounter).Cells(4).Value = buttons(intCounter).st_ChangeColor
            dgv2.Rows(intCounter).Cells(5).Value = buttons(intCounter).st_ChangeColorFor
            intDirection = buttons(intCounter).st_direction.X
            ' The grid shows only the size of each direction. For example, -3 is shown as 3.
            If intDirection < 0 Then
                intDirection = intDirection * -1
            End If
            dgv2.Rows(intCounter).Cells(6).Value = intDirection.ToString

            intDirection = buttons(intCounter).st_direction.Y
            If intDirection < 0 Then
                intDirection = intDirection * -1
            End If
            dgv2.Rows(intCounter).Cells(7).Value = intDirection.ToString
        Next intCounter

        btnColor.BackColor = clrBackColor

        txtNoOfButtons.Text = intNoOfButtons.ToString

        txtSpeed.Text = intSpeed

        txtGameTime.Text = intTimeOfGame

        chkUseColor.Checked = blnUseColor

        pbImage.Tag = strAlternateImageFileName

        If pbImage.Tag <> "" Then
            Dim img As Image = ReadImage(strAlternateImageFileName)
            pbImage.Image = ResizeImage(img, 50, 50)
            img.Dispose()
        End If

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        Dim intCtr As Integer = 0
        Dim strErrs As String = ""
        Dim chrSize As String = ""
        Dim intChk As Integer

        ' All rows are checked before anything is reported, so every error is shown in one
        ' message.
        For intCtr = 0 To 14
            ' make it Upper case

            dgv2.Rows(intCtr).Cells(2).Value = UCase(dgv2.Rows(intCtr).Cells(2).Value)

            chrSize = dgv2.Rows(intCtr).Cells(2).Value


            If chrSize = "S" Or chrSize = "M" Or chrSize = "L" Then
            Else
                strErrs = strErrs & "Row " & (intCtr + 1).ToString & " Button size is incorrect" & vbNewLine
            End If

            ' -------------
            ' GET TIMER VALUE
            ' check for numeric entry and if zero


            If IsNumeric(dgv2.Rows(intCtr).Cells(3).Value) = True Then
                ' Assigning to an Integer rounds fractions, so "0.4" passes IsNumeric, becomes 0
                ' and is reported as zero.
                intChk = dgv2.Rows(intCtr).Cells(3).Value
                If intChk = 0 Then
                    strErrs = strErrs & "Row " & (intCtr + 1).ToString & " Timer interval must not be zero" & vbNewLine
                End If
            Else
                strErrs = strErrs & "Row " & (intCtr + 1).ToString & " Timer interval must be numeric" & vbNewLine
            End If

            ' -------------
            ' GET COLOR CHANGE VALUE
            ' check for numeric entry and if zero


            If IsNumeric(dgv2.Rows(intCtr).Cells(4).Value) = True Then
                intChk = dgv2.Rows(intCtr).Cells(4).Value
                If intChk = 0 Then
                    strErrs = strErrs & "Row " & (intCtr + 1).ToString & " Change color interval must not be zero" & vbNewLine
                End If
            Else
                strErrs = strErrs & "Row " & (intCtr + 1).ToString & " Change color interval must be numeric" & vbNewLine
            End If

            ' -------------
            ' GET COLOR CHANGE Different VALUE
            ' check for numeric entry and if zero


            If IsNumeric(dgv2.Rows(intCtr).Cells(5).Value) = True Then
                intChk = dgv2.Rows(intCtr).Cells(5).Value
                If intChk = 0 Then
                    strErrs = strErrs & "Row " & (intCtr + 1).ToString & " Different color interval must not be zero" & vbNewLine
                End If
            Else
                strErrs = strErrs & "Row " & (intCtr + 1).ToString & " Different color interval must be numeric" & vbNewLine
            End If
            '------------------
            ' Direction X and Y must be numeric
            If IsNumeric(dgv2.Rows(intCtr).Cells(6).Value) = False Then
                strErrs = strErrs & "Row " & (intCtr + 1).ToString & " Direction X must be numeric" & vbNewLine
            End If

            If IsNumeric(dgv2.Rows(intCtr).Cells(7).Value) = False Then
                strErrs = strErrs & "Row " & (intCtr + 1).ToString & " Direction Y must be numeric" & vbNewLine
            End If

        Next intCtr

        ' The game values are checked too, so that nothing is saved or set when one is not a number.
        If IsNumeric(txtNoOfButtons.Text) = False Then
            strErrs = strErrs & "Number of buttons must be numeric" & vbNewLine
        End If

        If IsNumeric(txtGameTime.Text) = False Then
            strErrs = strErrs & "Time of game must be numeric" & vbNewLine
        End If

        If IsNumeric(txtSpeed.Text) = False Then
            strErrs = strErrs & "Speed must be numeric" & vbNewLine
        End If

        ' At least one background is needed, either the colour or a picture.
        If chkUseColor.Checked = False And pbImage.Tag = "" Then
            strErrs = strErrs & "If use color unchecked then an image must be selected" & vbNewLine
        End If

        If Len(strErrs) <> 0 Then
            MsgBox("Errors detected - Correct and try again" & vbNewLine & strErrs)
            Exit Sub
        End If

        ' ----------------------------------------------
        ' If OK Then save setup information to config file

        Try
            Dim fileWriter As System.IO.StreamWriter

            'Pass the filepath and filename to the StreamWriter Constructor.
            fileWriter = New System.IO.StreamWriter(glbStorageFolder & "\Data\SAG4_Setup.txt", False)

            ' The field order here must match the indices read back in LoadConfigFile. The colour
            ' is stored as a signed ARGB integer, so White is saved as -1.
            Dim strSetupLine As String = txtNoOfButtons.Text & "," & txtGameTime.Text & "," & txtSpeed.Text & "," & chkUseColor.Checked.ToString & "," & btnColor.BackColor.ToArgb().ToString & "," & pbImage.Tag & ","


            'Loop through each row on the grid combine each columns values with ; and add ":" after the last column then after finsihed ADD "," to signify end of data

            For intCtr = 0 To 14

                ' Each row is number;argb;size;interval;change;changeFor;dirX;dirY followed by
                ' ":". Fifteen rows give 16 pieces when split on ":", and only the first 15 are
                ' read.
                strSetupLine = strSetupLine & (dgv2.Rows(intCtr).Cells(0).Value.ToString & ";" & dgv2.Rows(intCtr).Cells(1).Style.BackColor.ToArgb.ToString & ";" & dgv2.Rows(intCtr).Cells(2).Value & ";" & dgv2.Rows(intCtr).Cells(3).Value & ";" & dgv2.Rows(intCtr).Cells(4).Value & ";" & dgv2.Rows(intCtr).Cells(5).Value & ";" & dgv2.Rows(intCtr).Cells(6).Value & ";" & dgv2.Rows(intCtr).Cells(7).Value & ":")
            Next intCtr
            ' This trailing comma supplies the empty eighth field that the loader's length check
            ' expects.
            strSetupLine = strSetupLine & ","

            'Write a line of text.
            fileWriter.Write(strSetupLine)
            'Close the file.
            fileWriter.Close()

            fileWriter = Nothing

            ' SET GLOBAL VALUES

            intNoOfButtons = txtNoOfButtons.Text
            intSpeed = txtSpeed.Text
            intTimeOfGame = txtGameTime.Text
            blnUseColor = chkUseColor.Checked

            ' The form closes only after a successful save.
            Close()

        Catch ex As Exception
            MsgBox("Error detected saving setup file. Error = " & ex.Message)
        End Try


    End Sub

    Private Sub dgv2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv2.CellContentClick

        'Get a screen input from the grid

        ' check if row is a value row not the header else exit

        If e.RowIndex >= 0 And e.RowIndex <= 14 Then
            ' get column
            Select Case e.ColumnIndex
                Case Is = 1
                    ChangeColor(Me.dgv2.Rows(e.RowIndex).Cells(1).Style, "B")
                    ' The current cell moves to another row (row 1 when row 0 was clicked), so the
                    ' clicked colour cell is no longer the selected one.
                    If e.RowIndex = 0 Then
                        dgv2.CurrentCell = Me.dgv2.Rows(1).Cells(0)
                    Else
                        dgv2.CurrentCell = Me.dgv2.Rows(0).Cells(0)
                    End If

                    Me.dgv2.BeginEdit(True)
                    Application.DoEvents()
                Case Else
                    Exit Sub
            End Select
        End If


    End Sub

    Private Sub dgv2_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles dgv2.CellValidating

        ' Leaving the grid for Cancel is not held up by the size check.
        If e.RowIndex >= 0 And e.RowIndex <= 14 And ActiveControl IsNot btnCancel Then
            Select Case e.ColumnIndex
                Case Is = 2

                    dgv2.Rows(e.RowIndex).Cells(2).Value = UCase(dgv2.Rows(e.RowIndex).Cells(2).Value)

                    ' The check reads the typed size, which is not yet in the cell.
                    Dim strSize As String = UCase(e.FormattedValue)
                    If strSize = "S" Or strSize = "M" Or strSize = "L" Then
                    Else
                        ' A blank size is accepted when leaving the cell, but OK still rejects it.
                        If Trim(strSize) <> "" Then
                            MsgBox("if changing then button size can only be S, M or L")
                            ' This keeps the cursor in the bad size cell.
                            e.Cancel = True
                        End If
                    End If

                    Me.dgv2.BeginEdit(True)
                    Application.DoEvents()
                Case Else
                    Exit Sub
            End Select
        End If


    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnSelectFile_Click(sender As Object, e As EventArgs) Handles btnSelectFile.Click

        Dim ofdResult As DialogResult
        Dim strFileNameOnly As String
        Dim img As Image

        Try

            strFileNameOnly = ""
            'set the path to pics folder 
            ofd1.Filter = "Pictures (.jpg)|*.jpg|Gif Files (.gif)|*.gif"
            ofd1.FileName = ""
            ofd1.InitialDirectory = glbStorageFolder & "\Pictures"

            ofdResult = ofd1.ShowDialog

            ' The tag is cleared before the result is checked, so cancelling the dialog also drops
            ' any earlier picture choice.
            pbImage.Tag = ""

            If ofdResult = DialogResult.OK Then

                ' Keep only the file name so the picture is stored under the Pictures folder.
                strFileNameOnly = Path.GetFileName(ofd1.FileName)

                ' If a file with the same name is already in Pictures, it is used as is and is not
                ' overwritten by the chosen file.
                If File.Exists(glbStorageFolder & "\Pictures\" & strFileNameOnly) Then
                Else
                    File.Copy(ofd1.FileName, glbStorageFolder & "\Pictures\" & strFileNameOnly)
                End If

                ' Save documents full path and filename in an invisible tag 
                pbImage.Tag = glbStorageFolder & "\Pictures\" & strFileNameOnly

                ' Create an image from file pictures shown in picturebox

                img = ReadImage(glbStorageFolder & "\Pictures\" & strFileNameOnly)

                ' Send image to picturebox resized

                pbImage.Image = ResizeImage(img, 50, 50)
                img.Dispose()

            Else
                pbImage.Image = Nothing
            End If


        Catch ex As System.Exception
            MsgBox("Error detected with this file. It has not been added." & vbNewLine & "Error = " & ex.Message)
        End Try

    End Sub

    Private Sub btnColor_Click(sender As Object, e As EventArgs) Handles btnColor.Click

        ChangeColor(Me.btnColor, "B")

    End Sub

End Class
