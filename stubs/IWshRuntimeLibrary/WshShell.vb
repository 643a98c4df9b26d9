' Stand-in for Windows Script Host's shortcut object (the COM library IWshRuntimeLibrary),
' which can't be had off Windows. It holds only what RegoFunctions.CreateShortcut calls:
' Save writes a small text file at the shortcut's path naming the target, working folder and icon.
Imports System.IO

Public Interface IWshShortcut
    Property TargetPath As String
    Property WorkingDirectory As String
    Property IconLocation As String
    Sub Save()
End Interface

Public Class WshShellClass
    Public Function CreateShortcut(ByVal PathLink As String) As IWshShortcut
        Return New WshShortcut(PathLink)
    End Function

    Private Class WshShortcut
        Implements IWshShortcut
        Private ReadOnly strPath As String
        Public Property TargetPath As String = "" Implements IWshShortcut.TargetPath
        Public Property WorkingDirectory As String = "" Implements IWshShortcut.WorkingDirectory
        Public Property IconLocation As String = "" Implements IWshShortcut.IconLocation

        Public Sub New(ByVal PathLink As String)
            strPath = PathLink
        End Sub

        Public Sub Save() Implements IWshShortcut.Save
            Dim strFile As String = strPath.Replace("\"c, Path.DirectorySeparatorChar)
            Directory.CreateDirectory(Path.GetDirectoryName(strFile))
            File.WriteAllText(strFile, "[Shortcut]" & vbCrLf & "Target=" & TargetPath & vbCrLf &
                              "WorkingDirectory=" & WorkingDirectory & vbCrLf & "Icon=" & IconLocation & vbCrLf)
        End Sub
    End Class
End Class
