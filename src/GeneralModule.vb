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
        Dim foo() As String = SplitSetupLine(fileReader.ReadLine())
        fileReader.Close()
        If foo.Length <> 8 Then Exit Sub

        intNoOfButtons = foo(0)
        intTimeOfGame = foo(1)
        intSpeed = foo(2)
        blnUseColor = foo(3)
        clrBackColor = Color.FromArgb(foo(4))
        If File.Exists(foo(5)) Then
            strAlternateImageFileName = foo(5)
            imgAlternateImage(1) = ReadImage(foo(5))
        Else
            strAlternateImageFileName = ""
            imgAlternateImage(1) = Nothing
        End If

        Dim bar() As String = Split(foo(6), ":")
        For intCtr As Integer = 0 To 14
            Dim baz() As String = Split(bar(intCtr), ";")
            buttons(intCtr).st_BackColor = Color.FromArgb(baz(1))
            buttons(intCtr).st_Size = baz(2)
            buttons(intCtr).st_TmrInterval = baz(3)
            buttons(intCtr).st_ChangeColor = baz(4)
            buttons(intCtr).st_ChangeColorFor = baz(5)
            buttons(intCtr).st_direction = New Point(baz(6), baz(7))
        Next
    End Sub

    ''' <summary>
    ''' Splits the setup line on its commas into its 8 fields; the commas of a picture path (field 5)
    ''' stay in that field.
    ''' </summary>
    Function SplitSetupLine(ByVal s As String) As String()
        Dim foo() As String = Split(s, ",")
        If foo.Length <= 8 Then Return foo
        Return foo.Take(5).Concat({Join(foo.Skip(5).Take(foo.Length - 7).ToArray(), ",")}).Concat(foo.Skip(foo.Length - 2)).ToArray()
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
