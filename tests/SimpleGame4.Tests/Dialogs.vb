Imports System.Reflection

''' <summary>
''' Runs code that opens modal dialogs (MsgBox, InputBox, ShowDialog) and answers each one from a timer,
''' and makes the folders and settings that a test starts from.
''' </summary>
Module Dialogs

    ''' <summary>
    ''' Runs act; each modal dialog that opens meanwhile is handed, in order, to the next answer (with none
    ''' left it is closed). Returns the text of each dialog, a message box's message for a message box.
    ''' </summary>
    Function Answering(ByVal act As Action, ByVal ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim queue As New Queue(Of Action(Of Form))(answers)
        Dim seen As New List(Of String)
        Dim handled As New HashSet(Of Form)
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms.Cast(Of Form).Reverse().ToList()
                                     If f.Modal AndAlso f.Visible AndAlso handled.Add(f) Then
                                         Dim fld As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                         seen.Add(If(fld Is Nothing, f.Text, CStr(fld.GetValue(f))))
                                         Dim answer As Action(Of Form) = If(queue.Count > 0, queue.Dequeue(), Sub(frm) frm.Close())
                                         f.BeginInvoke(answer, f)
                                         Exit For
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        Try
            act()
        Finally
            tmr.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>An answer that clicks the dialog's button with this text.</summary>
    Function ClickOn(ByVal strText As String) As Action(Of Form)
        Return Sub(f) f.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = strText).PerformClick()
    End Function

    ''' <summary>A new, empty storage folder with its Data and Pictures folders, set as glbStorageFolder.</summary>
    Function NewStorageFolder() As String
        glbStorageFolder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Path.Combine(glbStorageFolder, "Data"))
        Directory.CreateDirectory(Path.Combine(glbStorageFolder, "Pictures"))
        Return glbStorageFolder
    End Function

    ''' <summary>Writes a setup line of these first six fields and 15 rows of small buttons into the storage folder.</summary>
    Sub WriteSetupLine(ByVal strFirstFields As String)
        File.WriteAllText(glbStorageFolder & "/Data/SAG4_Setup.txt", strFirstFields & "," & String.Concat(Enumerable.Repeat("1;-65536;S;60;5;5;1;1:", 15)) & ",")
    End Sub

    ''' <summary>The settings of a computer that has never run the program.</summary>
    Sub ClearRegistration()
        SaveSetting("SimpleGame4", "Rego", "RegoKey", "")
        SaveSetting("SimpleGame4", "Rego", "AccessKey", "")
    End Sub

End Module
