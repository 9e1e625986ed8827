''' <summary>
''' Shows one informational OK-only message box at startup; the program ends once it is closed.
''' </summary>
Module Module1

    ''' <summary>
    ''' The message box is UI, which expects a single-threaded apartment thread.
    ''' </summary>
    <STAThread()> _
    Sub Main()
        MsgBox("If the Egyptian Theme is the current active theme, please change it and switch back to continue uninstalling the theme.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Uninstall Egyptian Themes")
    End Sub

End Module
