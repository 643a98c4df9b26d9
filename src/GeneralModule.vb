Imports System.IO

''' <summary>
''' Values shared by the forms and the game, and the helpers that they call.
''' </summary>
Module GeneralModule

    Public glbProductCode As String = "S4"
    Public glbStorageFolder As String = ""

    Public Structure ButtonDetails
        Dim st_BackColor As Color
        Dim st_Size As String
        Dim st_TmrInterval As Integer
        Dim st_ChangeColor As Integer
        Dim st_ChangeColorFor As Integer
        Dim st_direction As Point
        Dim st_NoOfColorChanges As Integer
        Dim st_SuccessfullClicks As Integer
    End Structure

    ' The 15 buttons start with these values until Game Setup has saved Data\SAG4_Setup.txt
    Public buttons() As ButtonDetails = StartButtons()

    Public intNoOfButtons As Integer = 1
    Public intSpeed As Integer = 1
    Public intTimeOfGame As Integer = 1
    Public blnUseColor As Boolean = True
    Public clrBackColor As Color = Color.White
    Public strAlternateImageFileName As String = ""
    Public imgAlternateImage(1) As Image
    Public strButtonSize As String = "S"

    Private Function StartButtons() As ButtonDetails()
        Dim arrColors() As Color = {Color.Red, Color.Blue, Color.Green, Color.Orange, Color.Purple}
        Dim arrButtons(14) As ButtonDetails
        For intCtr As Integer = 0 To 14
            arrButtons(intCtr).st_BackColor = arrColors(intCtr Mod 5)
            arrButtons(intCtr).st_Size = "M"
            arrButtons(intCtr).st_TmrInterval = 50
            arrButtons(intCtr).st_ChangeColor = 40 + intCtr * 10
            arrButtons(intCtr).st_ChangeColorFor = 20
            arrButtons(intCtr).st_direction = New Point(intCtr Mod 3 + 1, (intCtr + 1) Mod 3 + 1)
        Next
        Return arrButtons
    End Function

    ''' <summary>
    ''' Sets the game's values from the line that Game Setup saves in Data\SAG4_Setup.txt.
    ''' With no file, or a line that is not of that form, the values stay as they are.
    ''' </summary>
    Sub ReadSetupFile()
        Dim strFileName As String = glbStorageFolder & "\Data\SAG4_Setup.txt"
        If Not File.Exists(strFileName) Then Exit Sub

        Dim fileReader As New StreamReader(strFileName)
        Dim strFields() As String = SplitSetupLine(fileReader.ReadLine())
        fileReader.Close()
        If strFields.Length <> 8 Then Exit Sub

        intNoOfButtons = strFields(0)
        intTimeOfGame = strFields(1)
        intSpeed = strFields(2)
        blnUseColor = strFields(3)
        clrBackColor = Color.FromArgb(strFields(4))
        If File.Exists(strFields(5)) Then
            strAlternateImageFileName = strFields(5)
            imgAlternateImage(1) = ReadImage(strFields(5))
        Else
            strAlternateImageFileName = ""
            imgAlternateImage(1) = Nothing
        End If

        Dim strRows() As String = Split(strFields(6), ":")
        For intCtr As Integer = 0 To 14
            Dim strRowFields() As String = Split(strRows(intCtr), ";")
            buttons(intCtr).st_BackColor = Color.FromArgb(strRowFields(1))
            buttons(intCtr).st_Size = strRowFields(2)
            buttons(intCtr).st_TmrInterval = strRowFields(3)
            buttons(intCtr).st_ChangeColor = strRowFields(4)
            buttons(intCtr).st_ChangeColorFor = strRowFields(5)
            buttons(intCtr).st_direction = New Point(strRowFields(6), strRowFields(7))
        Next
    End Sub

    ''' <summary>
    ''' Splits the setup line on its commas into its 8 fields; the commas of a picture path (field 5)
    ''' stay in that field.
    ''' </summary>
    Function SplitSetupLine(ByVal s As String) As String()
        Dim strFields() As String = Split(s, ",")
        If strFields.Length <= 8 Then Return strFields
        Return strFields.Take(5).Concat({Join(strFields.Skip(5).Take(strFields.Length - 7).ToArray(), ",")}).Concat(strFields.Skip(strFields.Length - 2)).ToArray()
    End Function

    ''' <summary>
    ''' Reads a picture through a stream, which opens a path written with backslashes under Mono too.
    ''' </summary>
    Function ReadImage(ByVal strFileName As String) As Image
        Using objStream As New FileStream(strFileName, FileMode.Open, FileAccess.Read), img As Image = Image.FromStream(objStream)
            Return New Bitmap(img)
        End Using
    End Function

    Function ResizeImage(ByVal img As Image, ByVal intWidth As Integer, ByVal intHeight As Integer) As Image
        Return New Bitmap(img, intWidth, intHeight)
    End Function

    ''' <summary>
    ''' A colour dialog; on OK it sets the BackColor ("B") of the Button or DataGridViewCellStyle passed.
    ''' </summary>
    Sub ChangeColor(ByVal obj As Object, ByVal strWhich As String)
        Dim objDialog As New ColorDialog
        objDialog.Color = obj.BackColor
        If objDialog.ShowDialog() = DialogResult.OK And strWhich = "B" Then
            obj.BackColor = objDialog.Color
        End If
    End Sub

    ''' <summary>
    ''' Copies each file of strFromFolder that matches strPattern into strToFolder, overwriting.
    ''' </summary>
    Sub CopyFilesOnlyWithWildCard(ByVal strFromFolder As String, ByVal strPattern As String, ByVal strToFolder As String)
        If Not Directory.Exists(strFromFolder) Then Exit Sub
        For Each strFile As String In Directory.GetFiles(strFromFolder, strPattern)
            File.Copy(strFile, strToFolder & "\" & Path.GetFileName(strFile), True)
        Next
    End Sub

End Module
