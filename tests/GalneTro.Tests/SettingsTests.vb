''' <summary>
''' The folder setup, (Change), Reset, "New Version?" and everything that is kept in the settings file.
''' </summary>
Public Class SettingsTests
    Inherits LauncherTest

    ''' <summary>
    ''' Writes both paths, then an empty [GTA_V_MODDED_LAUNCHER_TOPMOST] header, so any lines passed
    ''' in more, such as MAIN_TOPMOST=TRUE, fall under that section.
    ''' </summary>
    Private Sub Registered(original As String, modded As String, ParamArray more() As String)
        WriteSettings({"[" & Paths & "]", "NORMAL=" & original, "MODDED=" & modded, "[" & TopMost & "]"}.Concat(more).ToArray())
    End Sub

    <Fact>
    Sub FirstRunRegistersTheOriginalThenTheModdedFolder()
        Dim original = GameFolder("original", False)
        Dim modded = GameFolder("modded", True)
        ' Answers in order: a folder lacking x64k.rpf, which is refused and asked for again, then
        ' original, then modded. That gives three prompts, with the original one asked twice, and
        ' two Information boxes along the way.
        Dim shown = Start(GameFolder("incomplete", False, "x64k.rpf"), original, modded)
        Assert.Equal({AskOriginal, AskOriginal, AskModded}, shown.Prompts)
        Assert.Equal({"Information", "Information"}, shown.Messages)
        Assert.Equal(original, Setting(Paths, "NORMAL"))
        Assert.Equal(modded, Setting(Paths, "MODDED"))
        Assert.Equal(original, Main.lblNormal.Text)
        Assert.Equal(Green, Main.lblModded.ForeColor)
        Assert.True(Main.rbNormal.Enabled AndAlso Main.rbModded.Enabled)
        ' After a completed setup the main and instructions windows are hidden, and only the
        ' new-version window shows.
        Assert.False(Main.Visible OrElse Instructions.Visible)
        Assert.True(NewVersion.Visible)
    End Sub

    <Fact>
    Sub CancelOnTheOriginalFolderGoesOnToTheModdedOneAndCancelThereEnds()
        Dim modded = GameFolder("modded", False)
        ' Cancel on the original folder still goes on to ask for the modded one. Only MODDED is
        ' written, and rbNormal stays disabled.
        Dim shown = Start(Cancel, modded)
        Assert.Equal({AskOriginal, AskModded}, shown.Prompts)
        Assert.Equal("", Setting(Paths, "NORMAL"))
        Assert.Equal(modded, Setting(Paths, "MODDED"))
        Assert.False(Main.rbNormal.Enabled)
        ' Called directly with Cancel first, Modded asks once and stops, so the second answer,
        ' modded, is never taken.
        Dim cancelled = Dialogs.During(AddressOf Main.Modded, Cancel, modded)
        Assert.Equal({AskModded}, cancelled.Prompts)
    End Sub

    <Fact>
    Sub EveryDialogRefusesAFolderThatLacksAnyOneOfThe24Files()
        ' The names are GTAVLauncher.exe plus x64a.rpf through x64w.rpf, 1 + 23 letters = 24, and
        ' one folder is made lacking each of them.
        Dim files = {"GTAVLauncher.exe"}.Concat("abcdefghijklmnopqrstuvw".Select(Function(letter) "x64" & letter & ".rpf"))
        Dim folders = files.Select(Function(name) GameFolder("without " & name, False, name)).ToArray()
        ' Each dialog gets only the incomplete folder, then Cancel once the answers run out.
        ' Normal refuses the folder, asks again, takes Cancel and goes on to the modded prompt,
        ' which is cancelled too. The other three ask twice and stop.
        Dim checks = {New With {.Run = CType(AddressOf Main.Normal, Action), .Asks = {AskOriginal, AskOriginal, AskModded}},
                      New With {.Run = CType(AddressOf Main.Modded, Action), .Asks = {AskModded, AskModded}},
                      New With {.Run = CType(AddressOf Main.ChangeNormal, Action), .Asks = {AskOriginal, AskOriginal}},
                      New With {.Run = CType(AddressOf Main.ChangeModded, Action), .Asks = {AskModded, AskModded}}}
        For Each check In checks
            For Each folder In folders
                Dim shown = Dialogs.During(check.Run, folder)
                Assert.Equal(check.Asks, shown.Prompts)
                Assert.Empty(shown.Messages)
                ' No refusal may show a message box or create the settings file. The folder is
                ' passed as the failure message, so a failure names the missing file that slipped
                ' through.
                Assert.False(File.Exists(SettingsFile), folder)
            Next
        Next
        Assert.Equal("Not selected", Main.lblNormal.Text)
        Assert.False(Main.rbNormal.Enabled OrElse Main.rbModded.Enabled)
    End Sub

    <Fact>
    Sub StartRestoresBothFoldersAndBothAlwaysOnTopChoices()
        Dim original = GameFolder("original", False)
        Dim modded = GameFolder("modded", False)
        ' INSTRUCTIONS_TOPMOST=yes is not TRUE, so that check box stays clear and the value is
        ' rewritten as FALSE. MAIN_TOPMOST=TRUE checks the main box and sets TopMost, all without
        ' any prompt.
        Registered(original, modded, "MAIN_TOPMOST=TRUE", "INSTRUCTIONS_TOPMOST=yes")
        Dim shown = Start()
        Assert.Empty(shown.Prompts)
        Assert.Equal(original, Field("_Normal"))
        Assert.Equal(modded, Field("_Modded"))
        Assert.Equal(modded, Main.lblModded.Text)
        Assert.Equal(Green, Main.lblNormal.ForeColor)
        Assert.True(Main.rbNormal.Enabled AndAlso Main.rbModded.Enabled)
        Assert.True(Main.cbAllwaysOnTop.Checked AndAlso Main.TopMost)
        Assert.False(Instructions.cbAllwaysOnTop.Checked)
        Assert.Equal("FALSE", Setting(TopMost, "INSTRUCTIONS_TOPMOST"))
        Assert.False(Main.Visible)
        Assert.True(NewVersion.Visible)
    End Sub

    <Fact>
    Sub AnyOtherMainChoiceIsWrittenBackAsFalse()
        ' MAIN_TOPMOST=1 counts as not TRUE, like yes above, and is rewritten as FALSE.
        Registered(GameFolder("original", False), GameFolder("modded", False), "MAIN_TOPMOST=1", "INSTRUCTIONS_TOPMOST=TRUE")
        Start()
        Assert.False(Main.cbAllwaysOnTop.Checked)
        Assert.Equal("FALSE", Setting(TopMost, "MAIN_TOPMOST"))
        Assert.True(Instructions.cbAllwaysOnTop.Checked AndAlso Instructions.TopMost)
    End Sub

    <Fact>
    Sub AFileWithOnlyOnePathRunsTheSetupAgain()
        ' A file with NORMAL alone counts as no setup: both prompts come again, and after two
        ' Cancels _Normal is Nothing although the file named a folder.
        WriteSettings("[" & Paths & "]", "NORMAL=" & GameFolder("original", False))
        Dim shown = Start(Cancel, Cancel)
        Assert.Equal({AskOriginal, AskModded}, shown.Prompts)
        Assert.Null(Field("_Normal"))
        Assert.True(NewVersion.Visible)
    End Sub

    <Fact>
    Sub TheNewVersionWindowsXShowsTheMainWindowAgain()
        Registered(GameFolder("original", False), GameFolder("modded", False))
        Start()
        ' The new-version window's X must close that window, not just hide it, and bring the main
        ' window back.
        Click(NewVersion.lblClose)
        Assert.True(Main.Visible)
        Assert.False(Application.OpenForms.Cast(Of Form).Any(Function(open) TypeOf open Is GalneTro.frmNewVersion))
    End Sub

    <Fact>
    Sub EachAlwaysOnTopChoiceIsSavedAtOnceAndComesBack()
        Registered(GameFolder("original", False), GameFolder("modded", False), "MAIN_TOPMOST=FALSE", "INSTRUCTIONS_TOPMOST=FALSE")
        Start()
        ' Each check writes TRUE at once. CloseForms then drops the default instances, so the
        ' second Start builds new windows that must restore both choices from the file alone.
        Main.cbAllwaysOnTop.Checked = True
        Instructions.cbAllwaysOnTop.Checked = True
        Assert.True(Main.TopMost AndAlso Instructions.TopMost)
        Assert.Equal("TRUE", Setting(TopMost, "MAIN_TOPMOST"))
        Assert.Equal("TRUE", Setting(TopMost, "INSTRUCTIONS_TOPMOST"))
        CloseForms()
        Start()
        Assert.True(Main.cbAllwaysOnTop.Checked AndAlso Main.TopMost)
        Assert.True(Instructions.cbAllwaysOnTop.Checked AndAlso Instructions.TopMost)
        ' Clearing the box must also drop TopMost and write FALSE straight away.
        Instructions.cbAllwaysOnTop.Checked = False
        Assert.False(Instructions.TopMost)
        Assert.Equal("FALSE", Setting(TopMost, "INSTRUCTIONS_TOPMOST"))
    End Sub

    <Fact>
    Sub ChangeReplacesTheSavedFolderAndCancelKeepsIt()
        Dim original = GameFolder("original", False)
        Dim modded = GameFolder("modded", False)
        Registered(original, modded)
        Start()
        Dim other = GameFolder("other", False)
        ' The folder lacking x64w.rpf is refused, so the original prompt shows twice before other
        ' is saved to the file, the field and the label.
        Dim changed = Dialogs.During(Sub() Click(Main.lblChangeNormal), GameFolder("incomplete", False, "x64w.rpf"), other)
        Assert.Equal({AskOriginal, AskOriginal}, changed.Prompts)
        Assert.Equal(other, Setting(Paths, "NORMAL"))
        Assert.Equal(other, Field("_Normal"))
        Assert.Equal(other, Main.lblNormal.Text)
        ' Cancel on Change keeps the saved modded folder, both in the file and in _Modded.
        Dialogs.During(Sub() Click(Main.lblChangeModded), Cancel)
        Assert.Equal(modded, Setting(Paths, "MODDED"))
        Assert.Equal(modded, Field("_Modded"))
        Assert.Equal(Color.Firebrick, Main.lblChangeModded.ForeColor)
    End Sub

    <Fact>
    Sub ResetReturnsToTheFirstRun()
        Registered(GameFolder("original", False), GameFolder("modded", False), "MAIN_TOPMOST=TRUE", "INSTRUCTIONS_TOPMOST=TRUE")
        Start()
        Click(NewVersion.lblClose)
        ' Reset deletes the settings file and reruns the first-run setup. Its two Cancels leave
        ' both folders unset, both radio buttons disabled and both always-on-top boxes clear,
        ' although the file had said TRUE.
        Dim shown = Dialogs.During(Sub() Click(Main.lblReset), Cancel, Cancel)
        Assert.Equal({AskOriginal, AskModded}, shown.Prompts)
        Assert.False(File.Exists(SettingsFile))
        Assert.True(Instructions.Visible)
        Assert.Null(Field("_Normal"))
        Assert.Equal("Not Selected", Main.lblModded.Text)
        Assert.Equal(Color.Firebrick, Main.lblNormal.ForeColor)
        Assert.False(Main.rbNormal.Enabled OrElse Main.rbModded.Enabled)
        Assert.False(Main.cbAllwaysOnTop.Checked OrElse Instructions.cbAllwaysOnTop.Checked)
    End Sub
End Class
