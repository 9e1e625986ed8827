' Joins the command-line arguments into one folder path and asks the desktop control panel,
' through rundll32, to open the theme file beneath that folder.
Option Strict Off
Option Explicit On 
Module Module1
    Public Sub Main(ByVal CmdArgs() As String)
        Dim CmdLine As String
        Dim ArgIndex As Integer
        CmdLine = ""
        For ArgIndex = 0 To UBound(CmdArgs)
            CmdLine = CmdLine & CmdArgs(ArgIndex) & " "
        Next ArgIndex
        CmdLine = CmdLine.Trim(" ")
        ' Quotes are stripped so the path is wrapped in exactly one pair below; it must end with a
        ' backslash.
        CmdLine = CmdLine.Replace(Chr(34), "")
        ' Change themes
        Shell("rundll32.exe shell32.dll , Control_RunDLL desk.cpl desk,@Themes /Action:OpenTheme /file:" & Chr(34) & CmdLine & "LDN Theme\ldn.theme" & Chr(34), AppWinStyle.MinimizedFocus)
    End Sub

End Module
