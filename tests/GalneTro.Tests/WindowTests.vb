''' <summary>The main window, How to use and minimise.</summary>
Public Class WindowTests
    Inherits LauncherTest

    <Fact>
    Sub FirstStartShowsTheInstructionsAndAsksForTheOriginalFolder()
        ' Reading Main creates the default instance, whose controls start as "Not selected" and
        ' disabled before Shown runs.
        Assert.Equal("Not selected", Main.lblNormal.Text)
        Assert.False(Main.rbNormal.Enabled)
        ' With no settings file, both prompts come. After two Cancels the instructions and main
        ' windows stay shown, and no file is written.
        Dim shown = Start(Cancel, Cancel)
        Assert.Equal({AskOriginal, AskModded}, shown.Prompts)
        Assert.True(Instructions.Visible)
        Assert.True(Main.Visible)
        Assert.False(File.Exists(SettingsFile))
    End Sub

    <Fact>
    Sub HowToUseShowsTheInstructions()
        Start(Cancel, Cancel)
        ' lblClose only hides the window, so lblHowToUse can show the same default instance again.
        Click(Instructions.lblClose)
        Assert.False(Instructions.Visible)
        Click(Main.lblHowToUse)
        Assert.True(Instructions.Visible)
    End Sub

    <Fact>
    Sub TheUnderscoreMinimisesTheWindow()
        Start(Cancel, Cancel)
        ' The click runs inside During, so window messages are pumped for 100 ms before
        ' WindowState is read.
        Dialogs.During(Sub() Click(Main.lblMin))
        Assert.Equal(FormWindowState.Minimized, Main.WindowState)
    End Sub
End Class
