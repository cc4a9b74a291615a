' Stand-in for Microsoft.VisualBasic.FileSystem.ChDrive, compiled into both VB programs, where the
' forms' unqualified ChDrive call finds it first. Under Mono a path has no drive letter, and the
' runtime's ChDrive throws for it: such a path is left alone, any other is handed on.
Module ChDriveStandIn
    Public Sub ChDrive(ByVal Drive As String)
        If Drive Is Nothing OrElse Drive.Length < 2 OrElse Drive.Chars(1) <> ":"c Then Return
        Microsoft.VisualBasic.FileSystem.ChDrive(Drive)
    End Sub
End Module
