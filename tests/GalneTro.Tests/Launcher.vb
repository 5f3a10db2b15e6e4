''' <summary>
''' The child process for the tests whose success ends the process with End (direct and
''' plugin-loader starts): it shows the launcher's main window on the settings file that
''' XDG_CONFIG_HOME points at, then clicks the controls named in its arguments in turn
''' ("name=folder" answers the folder dialog it opens) and writes the caption of each message box to
''' the file "messages" in its working folder. End ends it with code 0; once the last click has
''' returned with the launcher still open, it ends with code 3.
''' </summary>
Module Launcher
    Function Main(args As String()) As Integer
        Dim launcher = GalneTro.My.MyProject.Forms.Form1
        Dialogs.During(Sub() launcher.Show())
        For Each arg In args
            Dim parts = arg.Split("="c)
            Dim shown = Dialogs.During(Sub() LauncherTest.Click(launcher.Controls.Find(parts(0), True)(0)), parts.Skip(1).ToArray())
            File.AppendAllLines("messages", shown.Messages)
        Next
        Return 3
    End Function
End Module
