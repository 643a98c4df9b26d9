Imports SimpleGame4.GeneralModule
Module RegoFunctions

    '--------------------------------------------------------------
    ' Version: V3.2 July 2016


    '---------------------------------------------------------------------------------------------------------------------------
    ' Instructions:
    ' 1. Need to set the glbProductCode in ModuleHeader procedure before any other call is made
    '    Usually set in MenuScreen load form
    ' 2. Use DecodeProductCode to decode the full product name from the code
    '      Returns appplication name, if known, or empty string if unknown
    ' 3. Add to Form RegistrationRoutines() procedure in the load section of form
    ' 

    '******************************************************************************************


    '**************************************************************************************************************
    ' Registration Routines
    '

    '---------------------------------------------------------------------
    ' Set Registration keys in both System variables (Global) and in settings


    Public glbRegistrationKey As String = "" 'saved on local computer in settings. Used to access program
    Public glbRegistrationAccessKey As String = "" ' given by vendor to unlock code and saved in settings, 

    Sub RegistrationRoutines()

        ' Code is stored in settings for unlocking the program
        ' Attempt to get it set in settings
        ' If nothing set in settings then calculate it and save it back to settings

        glbRegistrationKey = Get_Settings_Registration_Key()
        Dim foldername As String = My.Application.Info.DirectoryPath

        If glbRegistrationKey = "" Then

            If MsgBox("This is the first time this program has been run on this computer" & vbNewLine &
            "Do you want to create a desktop shortcut?", vbYesNo) = vbYes Then
                CreateShortcutWithDefaultFolder()
            Else
                MsgBox("By answering 'no' the desktop shortcut will not be created." & vbNewLine &
               "If you need one later you can create it using the 'Create Desktop Shortcut' at top of page ")
            End If

            glbRegistrationKey = Calculate_Registration_Key()
            Save_Settings_Registration_Key(glbRegistrationKey)

        End If

        If glbRegistrationKey = "" Then
            MsgBox("Cannot calculate the Registration key. Something is very wrong on this computer. Contact support")
            End
        End If

        '---------------------------------------------------------------------
        ' Get Registration Access Key from Settings to unlock the code
        glbRegistrationAccessKey = Get_Settings_Registration_Access_Key()

        ' Check for registration if required
        Check_Registration_Required(glbRegistrationKey, glbRegistrationAccessKey, 30)


    End Sub

    Sub CreateShortcutWithDefaultFolder()
        ' Helper procedure to create a shortcut on the desktop
        Dim exefilename As String
        Dim foldername As String = My.Application.Info.DirectoryPath

        exefilename = foldername & "\SimpleGame4.exe"
        CreateShortcut("SimpleGame4", exefilename, foldername, "SimpleGame4.ico")

    End Sub


    Public Function CreateShortcut(ByVal PassShortcutName As String, ByVal PassExecName As String, ByVal PassStartupFolderName As String, Optional PassIconfilename As String = "") As Boolean
        ' Helper routine to create shortcut on desktop
        ' Also requires Ixwshortcuts (under VB/COM reference) to be IWshRuntimeLibrary
        ' returns False if shortcut could not be made
        Try
            Dim wsh As New IWshRuntimeLibrary.WshShellClass
            Dim link As IWshRuntimeLibrary.IWshShortcut
            Dim deskfoldername As String = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

            link = wsh.CreateShortcut(deskfoldername & "\" & PassShortcutName & ".lnk")

            link.TargetPath = PassExecName
            link.WorkingDirectory = PassStartupFolderName

            If Len(PassIconfilename) > 0 Then
                link.IconLocation = PassStartupFolderName + "\" + PassIconfilename + ",0"
            End If

            link.Save()

        Catch ex As Exception
            MsgBox("Shortcut could not be created")
            Return False
        End Try


        Return True

    End Function

    Function Get_Settings_Registration_Key() As String
        ' Register code is saved with reg details
        Dim strregkey As String = GetSetting(DecodeProductCode(GeneralModule.glbProductCode), "Rego", "RegoKey", "*")
        If strregkey = "*" Then
            strregkey = ""
        End If
        Return strregkey

    End Function

    Function Get_Settings_Registration_Access_Key() As String
        ' Register access key is saved in user settings as passed by the vendor 
        Dim straccesskey As String = GetSetting(DecodeProductCode(GeneralModule.glbProductCode), "Rego", "AccessKey", "*")
        If straccesskey = "*" Then
            straccesskey = ""
        End If
        Return straccesskey
    End Function

    Sub Save_Settings_Registration_Key(ByVal PassRegKey As String)
        SaveSetting(DecodeProductCode(GeneralModule.glbProductCode), "Rego", "RegoKey", PassRegKey)
    End Sub

    Sub Save_Settings_Access_Key(ByVal PassAccessKey As String)
        SaveSetting(DecodeProductCode(GeneralModule.glbProductCode), "Rego", "AccessKey", PassAccessKey)
    End Sub


    Public Function Calculate_Registration_Key() As String
        ' Use the current date and time to get a unique number

        Return Format(Now(), "ssddmmyyHHMM")

    End Function

    Function Convert_Registration_Key_For_Display(ByVal passRegKey As String) As String
        ' Procedure interweaves alpha characters with digit to reduce possibility of error

        Dim strRegDisplayKey As String = ""
        Dim arrAlpha(0 To 10) As String
        arrAlpha(0) = "A"
        arrAlpha(1) = "B"
        arrAlpha(2) = "C"
        arrAlpha(3) = "D"
        arrAlpha(4) = "E"
        arrAlpha(5) = "F"
        arrAlpha(6) = "G"
        arrAlpha(7) = "H"
        arrAlpha(8) = "I"
        arrAlpha(9) = "J"
        arrAlpha(10) = "K"

        Dim arrdisplaykey(0 To 18) As String
        Dim intCntr As Integer = 0
        Dim intCntr2 As Integer = 0
        Dim strChar As String = ""
        Dim numprev As Integer = 0

        ' use clever algorithm to produce something that can be read easily by end user (not obvious)

        For intCntr = 0 To 11
            strChar = Mid(passRegKey, intCntr + 1, 1)
            ' Insert a letter based on a digit of the key
            Select Case intCntr
                Case 2
                    numprev = Mid(passRegKey, 2, 1)
                    If numprev = "0" Then
                        arrdisplaykey(intCntr2) = "X"
                    Else
                        arrdisplaykey(intCntr2) = arrAlpha(numprev - 1)
                    End If
                    intCntr2 += 1
                    arrdisplaykey(intCntr2) = strChar
                    intCntr2 += 1
                Case 3
                    arrdisplaykey(intCntr2) = strChar
                    intCntr2 += 1
                    numprev = Mid(passRegKey, 4, 1)
                    If numprev = "0" Then
                        arrdisplaykey(intCntr2) = "P"
                    Else
                        arrdisplaykey(intCntr2) = arrAlpha(numprev - 1)
                    End If
                    intCntr2 += 1
                Case 6
                    arrdisplaykey(intCntr2) = strChar
                    intCntr2 += 1
                    numprev = Mid(passRegKey, 9, 1)
                    If numprev = "0" Then
                        arrdisplaykey(intCntr2) = "Z"
                    Else
                        arrdisplaykey(intCntr2) = arrAlpha(numprev - 1)
                    End If
                    intCntr2 += 1
                Case 9
                    numprev = Mid(passRegKey, 12, 1)
                    If numprev = "0" Then
                        arrdisplaykey(intCntr2) = "T"
                    Else
                        arrdisplaykey(intCntr2) = arrAlpha(numprev - 1)
                    End If
                    intCntr2 += 1
                    arrdisplaykey(intCntr2) = strChar
                    intCntr2 += 1
                Case Else
                    arrdisplaykey(intCntr2) = strChar
                    intCntr2 += 1
            End Select
        Next
        strRegDisplayKey = glbProductCode

        For intCntr = 0 To 18
            If Not IsNothing(arrdisplaykey(intCntr)) Then
                strRegDisplayKey = strRegDisplayKey & arrdisplaykey(intCntr)
            End If
        Next

        Return strRegDisplayKey

    End Function


    Function Calculate_Registration_Access_Key(ByVal passRegKeyDisplayed As String) As String
        ' Take the registration key and reformat it so it is not easy to fake using the word as input to a math fomula
        ' unique for all programs and computers.
        ' Use numbers from the date

        Dim strStep3 As String = ""
        Dim strStep2 As String = ""
        Dim decStep1 As Decimal = 0
        Dim strappname As String = ""

        Dim intCntr As Integer = 0

        'get just the numbers
        For intCntr = 1 To 18
            If IsNumeric(Mid(passRegKeyDisplayed, intCntr, 1)) Then
                strStep2 = strStep2 & Mid(passRegKeyDisplayed, intCntr, 1)
            End If
        Next

        ' Pick up the 2nd,4th,6th,9th and 11th digit into a unique number
        For intCntr = 1 To 12
            If intCntr = 2 Or intCntr = 4 Or intCntr = 6 Or intCntr = 9 Or intCntr = 11 Then
                strStep3 = strStep3 & Mid(strStep2, intCntr, 1)
            End If
        Next
        decStep1 = CType(strStep3, Decimal)

        ' Square to make the number bigger for computer
        decStep1 = decStep1 * decStep1

        If decStep1 < 10000 Then
            decStep1 = decStep1 + 10000
        End If

        strappname = UCase(Mid(passRegKeyDisplayed, 1, 2))
        Select Case strappname
            Case "SB"
                decStep1 = decStep1 - 256
            Case "S3"
                decStep1 = decStep1 - 28
            Case "S4"
                decStep1 = decStep1 - 119
            Case "SS"
                decStep1 = decStep1 - 1024
            Case "SU"
                decStep1 = decStep1 - 1296
            Case "ST"
                decStep1 = decStep1 - 18
        End Select


        strStep3 = decStep1.ToString()   ' create a string of the number

        If IsNumeric(Right(strStep3, 1)) = False Then
            strStep3 = Left(strStep3, Len(strStep3) - 1)    ' Delete last character if not a number
        End If

        Return strStep3

    End Function


    Function Extract_Date_from_Reg_Key(ByVal passRegKey As String) As String
        ' use key digits to encode yyMMdd
        Return Mid(passRegKey, 7, 2) & Mid(passRegKey, 11, 2) & Mid(passRegKey, 3, 2)
    End Function
    Sub Check_Registration_Required(ByVal passRegKey As String, ByVal PassAccessCode As String, ByVal PassNoOfDays As Integer)
        ' Check the date in the registration key is within bounds
        ' If not ask to either register the software
        ' Stop if the registration is not valid
        ' Passed number of days change before registration is required

        Dim strRegAccessCodeCalculated As String = ""  'assigned access code access is correct
        Dim strRegKeyDisplayed As String = Convert_Registration_Key_For_Display(passRegKey)
        Dim strDate As String = Extract_Date_from_Reg_Key(passRegKey)  'get the date out of the key as yymmdd

        If PassAccessCode = "" Then
            If Format(DateAdd(DateInterval.Day, PassNoOfDays * -1, Now()), "yyMMdd") >= strDate Then
                If MsgBox("Trial period is over. Registration is required" & vbNewLine &
                  "Do you want to register now?", vbYesNo) = vbNo Then
                    End
                    Exit Sub
                End If
                Dim objnewfrm As New frmRegistration(strRegKeyDisplayed)
                Dim strAccess As String
                strAccess = objnewfrm.ShowDialog()
                strRegAccessCodeCalculated = Calculate_Registration_Access_Key(strRegKeyDisplayed)

                If strAccess = strRegAccessCodeCalculated Then
                    Save_Settings_Access_Key(strAccess)
                Else
                    MsgBox("Access key was incorrect. Program is closing")
                    End
                End If
            Else
                ' App has started before, so is ok, but check if need to force registration as within Passed days
                Dim intCntr As Integer = 0
                For intCntr = 1 To PassNoOfDays
                    If Format(DateAdd(DateInterval.Day, intCntr * -1, Now()), "yyMMdd") <= strDate Then
                        Exit For
                    End If
                Next
                If intCntr >= 20 Then
                    MsgBox("Registration is required in the next " & (PassNoOfDays - intCntr).ToString() & " days")
                End If

            End If
        Else
            strRegAccessCodeCalculated = Calculate_Registration_Access_Key(strRegKeyDisplayed)
            If strRegAccessCodeCalculated <> PassAccessCode Then
                MsgBox("System access code is incorrect. Possible hacking. Contact supplier ")
                End
            End If
        End If

    End Sub


    Public Function DecodeProductCode(ByVal PassProductCode As String) As String
        ' Given the 2 letter code return the full product name or "" if unknown

        Select Case PassProductCode
            Case "SB"
                DecodeProductCode = "SimpleBudget"
            Case "S2"
                DecodeProductCode = "SimpleGame2"
            Case "S3"
                DecodeProductCode = "SimpleGame3"
            Case "S4"
                DecodeProductCode = "SimpleGame4"
            Case "SS"
                DecodeProductCode = "SimpleScreens"
            Case "SU"
                DecodeProductCode = "SimpleSupport"
            Case "ST"
                DecodeProductCode = "SimpleTyping"
            Case Else
                DecodeProductCode = ""
        End Select
        Return DecodeProductCode
    End Function


End Module
