''' <summary>
''' Apply, Rage Version and Start, on stand-in game folders. The starts
''' that end the launcher run in a child process (see Launcher).
''' </summary>
Public Class LaunchTests
    Inherits LauncherTest

    ''' <summary>
    ''' Only the modded folder is made with --rage, so only it starts out holding the
    ''' RAGEPluginHook.exe that the Rage Version tests copy and look for.
    ''' </summary>
    Private ReadOnly original As String = GameFolder("original", False)
    Private ReadOnly modded As String = GameFolder("modded", True)

    ''' <summary>
    ''' Both folders are registered before any window is made, so Start() asks for nothing. Every
    ''' running process named RAGEPluginHook is killed, so none is running when a test begins.
    ''' </summary>
    Sub New()
        WriteSettings("[" & Paths & "]", "NORMAL=" & original, "MODDED=" & modded)
        For Each loader In Process.GetProcessesByName("RAGEPluginHook")
            loader.Kill()
        Next
    End Sub

    ''' <summary>Runs the launcher in a child process, with stubs/bin (cmd.exe) on PATH; returns its exit code.</summary>
    Private Function Launch(ParamArray clicks() As String) As Integer
        ' The child is this test program itself, run by mono with one argument per click. Each
        ' argument is wrapped in double quotes, so a "name=folder" answer whose folder holds
        ' spaces stays one argument.
        Dim arguments = {Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "GalneTro.Tests.exe")}.Concat(clicks)
        Dim start As New ProcessStartInfo("mono", String.Join(" ", arguments.Select(Function(argument) """" & argument & """"))) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = Temp}
        ' The stubs/bin folder is joined with ':', the Unix separator, ahead of the inherited
        ' PATH, so commands in stubs/bin are found before the system's.
        start.EnvironmentVariables("PATH") = Path.Combine(Repository, "stubs", "bin") & ":" & start.EnvironmentVariables("PATH")
        ' The child inherits this process's environment, including XDG_CONFIG_HOME, so it reads
        ' the settings file the constructor wrote. With Temp as its working folder, its "messages"
        ' file is Temp/messages.
        Using child = Process.Start(start)
            child.WaitForExit()
            Return child.ExitCode
        End Using
    End Function

    ''' <summary>
    ''' Returns the lines of folder/program.log, one "started in &lt;folder&gt;" line per start. It
    ''' returns an empty array when no log exists, so Assert.Empty means the program was never
    ''' started in that folder.
    ''' </summary>
    Private Function Started(folder As String, program As String) As String()
        Dim log = Path.Combine(folder, program & ".log")
        Return If(File.Exists(log), File.ReadAllLines(log), {})
    End Function

    ''' <summary>
    ''' Start before any Apply runs nothing. Apply on the modded choice then sets _Mode to 2,
    ''' reports both programs found, arms Start and disables both radio buttons.
    ''' </summary>
    <Fact>
    Sub ApplyNeedsGTAVLauncherThereAndLocksTheChoice()
        Start()
        Click(Main.lblStart)
        Assert.Empty(Started(original, "PlayGTAV"))
        Click(Main.lblModdedClick)
        Assert.True(Main.rbModded.Checked)
        Click(Main.lblApply)
        Assert.Equal(2, Field("_Mode"))
        Assert.Equal("GTAVLauncher.exe found", Main.lblGTAVLauncher.Text)
        Assert.Equal("RAGEPluginHook.exe found", Main.lblRage.Text)
        Assert.Equal("Start", Main.lblStart.Text)
        Assert.False(Main.rbNormal.Enabled OrElse Main.rbModded.Enabled)
    End Sub

    <Fact>
    Sub ApplyWithoutGTAVLauncherChangesNothing()
        ' With GTAVLauncher.exe gone from the original folder, Apply on Normal must leave _Mode at
        ' 0, the caption at "Not Applied" and the choice still open.
        File.Delete(Path.Combine(original, "GTAVLauncher.exe"))
        Start()
        Click(Main.lblNormalClick)
        Click(Main.lblApply)
        Assert.Equal(0, Field("_Mode"))
        Assert.Equal("Not Applied", Main.lblStart.Text)
        Assert.Equal("GTAVLauncher.exe not found", Main.lblGTAVLauncher.Text)
        Assert.True(Main.rbNormal.Enabled)
    End Sub

    <Fact>
    Sub ApplyWithNothingChosenOnlyClearsTheMode()
        Start()
        Click(Main.lblNormalClick)
        Click(Main.lblApply)
        ' Setting Checked directly raises no click, so after a successful Apply on Normal nothing
        ' is chosen. The second Apply must zero _Mode, yet keep the _AllowStart and the "Start"
        ' caption from the first.
        Main.rbNormal.Checked = False
        Click(Main.lblApply)
        Assert.Equal(0, Field("_Mode"))
        Assert.True(Field("_AllowStart"))
        Assert.Equal("Start", Main.lblStart.Text)
    End Sub

    <Fact>
    Sub RageVersionStaysCheckedOnlyWhenTheAppliedFolderHoldsTheLoader()
        Start()
        ' Each direct check is expected to be undone at once: first with nothing applied, then
        ' with Normal applied while the original folder lacks the loader.
        Main.cbRage.Checked = True
        Assert.False(Main.cbRage.Checked)
        Click(Main.lblNormalClick)
        Click(Main.lblApply)
        Main.cbRage.Checked = True
        Assert.False(Main.cbRage.Checked)
        ' Only the modded folder holds the loader, so copying it into the original folder is what
        ' lets the third check stay.
        File.Copy(Path.Combine(modded, "RAGEPluginHook.exe"), Path.Combine(original, "RAGEPluginHook.exe"))
        Main.cbRage.Checked = True
        Assert.True(Main.cbRage.Checked)
        Assert.Equal("RAGEPluginHook.exe found", Main.lblRage.Text)
    End Sub

    <Fact>
    Sub StartRunsTheOriginalGameAndEnds()
        ' Exit code 0 means End ran in the child, so the launcher closed after starting PlayGTAV
        ' once, in the original folder only.
        Assert.Equal(0, Launch("lblNormalClick", "lblApply", "lblStart"))
        Assert.Equal({"started in " & original}, Started(original, "PlayGTAV"))
        Assert.Empty(Started(modded, "PlayGTAV"))
    End Sub

    <Fact>
    Sub StartRunsAChangedModdedFolderWithoutAnotherApply()
        Dim other = GameFolder("other", False)
        ' lblChangeModded answers its folder dialog with other after Apply. Start must then use
        ' other, not the folder Apply checked.
        Assert.Equal(0, Launch("lblModdedClick", "lblApply", "lblChangeModded=" & other, "lblStart"))
        Assert.Equal({"started in " & other}, Started(other, "PlayGTAV"))
        Assert.Empty(Started(modded, "PlayGTAV"))
    End Sub

    <Fact>
    Sub TheLauncherStaysOpenWhenTheGameCannotBeStarted()
        ' Without PlayGTAV.exe the start fails and the child reaches its final Return 3, meaning
        ' the launcher stayed open.
        File.Delete(Path.Combine(original, "PlayGTAV.exe"))
        Assert.Equal(3, Launch("lblNormalClick", "lblApply", "lblStart"))
    End Sub

    <Fact>
    Sub RageVersionStartsThePluginLoaderThroughCmdAndEnds()
        ' A command window of the user's own, which the launcher leaves open.
        Dim cmd = Path.Combine(Repository, "stubs", "bin", "C:", "Windows", "System32", "cmd.exe")
        ' Working folder "/" makes bin/sleep resolve to /bin/sleep, which keeps this cmd alive for
        ' 60 seconds while the launch runs. HasExited still being False afterwards shows the
        ' launcher left it running, and Kill ends it before Using disposes it.
        Using other = Process.Start(New ProcessStartInfo(cmd, "/C bin/sleep 60") With {.UseShellExecute = False, .WorkingDirectory = "/"})
            ' The cbRage argument clicks the check box, which toggles it. The loader must then
            ' start in the modded folder, and PlayGTAV must not start.
            Assert.Equal(0, Launch("lblModdedClick", "lblApply", "cbRage", "lblStart"))
            Assert.Equal({"started in " & modded}, Started(modded, "RAGEPluginHook"))
            Assert.Empty(Started(modded, "PlayGTAV"))
            Assert.False(other.HasExited)
            other.Kill()
        End Using
    End Sub

    <Fact>
    Sub WhenTheLoaderDoesNotRunTheLauncherSaysSoAndStaysOpen()
        ' The check box finds RAGEPluginHook.exe, but it is no program.
        File.WriteAllText(Path.Combine(original, "RAGEPluginHook.exe"), "")
        ' An empty RAGEPluginHook.exe passes the check box's file test but cannot run, so the
        ' child ends with 3 and exactly one message box caption is recorded.
        Assert.Equal(3, Launch("lblNormalClick", "lblApply", "cbRage", "lblStart"))
        Assert.Equal({"Oops, what are you trying to do ?"}, File.ReadAllLines(Path.Combine(Temp, "messages")))
    End Sub
End Class
