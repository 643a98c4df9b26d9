''' <summary>
''' Checks the key helpers: how a 12-digit key is shown, the date it carries, the trial check with
''' and without a warning, the first run that saves a key and writes the desktop shortcut, and the
''' value the frmRegistration dialog returns.
''' </summary>
Public Class RegistrationTests

    <Theory>
    <InlineData("123456789012", "S469E08J007R26L232")>
    <InlineData("000000000000", "S400X00P000Z00T000")>
    Public Sub DisplayKeyWeavesLettersIntoTheDigits(ByVal strKey As String, ByVal strExpected As String)
        Assert.Equal(strExpected, Convert_Registration_Key_For_Display(strKey))
    End Sub

    <Fact>
    Public Sub KeyCarriesTheDateItWasMadeOn()
        ' The expected 781234 takes year 78 from the seventh and eighth digits, month 12 from the
        ' last two, and day 34 from the third and fourth. These are the places where the pattern
        ' ssddmmyyHHMM, used below, puts yy, MM and dd.
        Assert.Equal("781234", Extract_Date_from_Reg_Key("123456789012"))
        Assert.Equal(Format(Now, "yyMMdd"), Extract_Date_from_Reg_Key(Calculate_Registration_Key()))
    End Sub

    <Fact>
    Public Sub FreshKeyInsideTheTrialPassesWithoutAPrompt()
        Assert.Empty(Answering(Sub() Check_Registration_Required(Calculate_Registration_Key(), "", 30)))
    End Sub

    <Fact>
    Public Sub KeyInTheTrialsLastDaysWarns()
        Dim strKey As String = Format(DateAdd(DateInterval.Day, -25, Now), "ssddmmyyHHMM")
        Dim seen = Answering(Sub() Check_Registration_Required(strKey, "", 30), ClickOn("OK"))
        ' Made 25 days ago on a 30-day trial, the key leaves 30 - 25 = 5 days.
        Assert.Equal({"Registration is required in the next 5 days"}, seen)
    End Sub

    <Fact>
    Public Sub FirstRunCreatesTheShortcutAndSavesAKeyOfToday()
        ClearRegistration()
        Dim strShortcut As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), "SimpleGame4.lnk")
        If File.Exists(strShortcut) Then File.Delete(strShortcut)

        Dim seen = Answering(AddressOf RegistrationRoutines, ClickOn("Yes"))

        Assert.Single(seen)
        ' The shortcut's Save writes plain text with a Target= line, so the file can be read back
        ' as text.
        Assert.Contains("Target=" & My.Application.Info.DirectoryPath & "\SimpleGame4.exe", File.ReadAllText(strShortcut))
        Assert.Equal(Format(Now, "yyMMdd"), Extract_Date_from_Reg_Key(Get_Settings_Registration_Key()))
    End Sub

    <Fact>
    Public Sub RegistrationScreenShowsTheKeyAndGivesBackTheAccessKeyTyped()
        Dim frm As New frmRegistration("S469E08J007R26L232")
        Dim strAccess As String = Nothing
        Answering(Sub() strAccess = frm.ShowDialog(), Sub(f)
                                                          Assert.Equal("S469E08J007R26L232", frm.txtRegistrationKey.Text)
                                                          frm.txtAccessKey.Text = "4711"
                                                          frm.btnOK.PerformClick()
                                                      End Sub)
        Assert.Equal("4711", strAccess)

        ' Closing a form shown with ShowDialog hides it without disposing it, so the same form can
        ' be shown again. Cancel then returns the empty string.
        Answering(Sub() strAccess = frm.ShowDialog(), ClickOn("Cancel"))
        Assert.Equal("", strAccess)
    End Sub

End Class
