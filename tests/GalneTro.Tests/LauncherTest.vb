Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Base of the launcher tests. Each test gets its own folder, which the settings file and the game
''' folders live in: XDG_CONFIG_HOME points ApplicationData at it (Mono reads HOME only once), and the
''' launcher's default form instances are thrown away after the test.
''' </summary>
Public MustInherit Class LauncherTest
    Implements IDisposable

    Protected ReadOnly Temp As String = Path.Combine(Path.GetTempPath(), "galnetro-" & Guid.NewGuid().ToString("N"))
    Protected ReadOnly SettingsFile As String = Path.Combine(Temp, ".config", "ModdedLauncher.Launcher")
    Protected Const Paths As String = "GTA_V_MODDED_LAUNCHER_PATHS"
    Protected Const TopMost As String = "GTA_V_MODDED_LAUNCHER_TOPMOST"
    Protected Const AskOriginal As String = "Select the Original GTA V Folder!"
    Protected Const AskModded As String = "Select the Modded GTA V Folder!"
    Protected Shared ReadOnly Green As Color = Color.FromArgb(35, 168, 109)
    ''' <summary>The answer that cancels a folder dialog.</summary>
    Protected Const Cancel As String = Nothing

    Sub New()
        Directory.CreateDirectory(Path.Combine(Temp, ".config"))
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(Temp, ".config"))
    End Sub

    Protected Shared ReadOnly Property Main As GalneTro.Form1
        Get
            Return GalneTro.My.MyProject.Forms.Form1
        End Get
    End Property

    Protected Shared ReadOnly Property Instructions As GalneTro.Instructions
        Get
            Return GalneTro.My.MyProject.Forms.Instructions
        End Get
    End Property

    Protected Shared ReadOnly Property NewVersion As GalneTro.frmNewVersion
        Get
            Return GalneTro.My.MyProject.Forms.frmNewVersion
        End Get
    End Property

    ''' <summary>
    ''' Shows the main window as the start does and lets its Shown handler run, with its dialogs
    ''' answered in turn (a folder, or Nothing for Cancel).
    ''' </summary>
    Protected Shared Function Start(ParamArray answers() As String) As Dialogs
        Return Dialogs.During(Sub() Main.Show(), answers)
    End Function

    Protected Function Setting(section As String, key As String) As String
        Return Main.INI_ReadValueFromFile(section, key, "", SettingsFile)
    End Function

    Protected Sub WriteSettings(ParamArray lines() As String)
        File.WriteAllLines(SettingsFile, lines)
    End Sub

    ''' <summary>A stand-in game folder made by stubs/make-game-folder, less the files named.</summary>
    Protected Function GameFolder(name As String, rage As Boolean, ParamArray missing() As String) As String
        Dim folder = Path.Combine(Temp, name)
        Process.Start("bash", String.Format("""{0}"" ""{1}"" {2}", Path.Combine(Repository, "stubs", "make-game-folder"), folder, If(rage, "--rage", ""))).WaitForExit()
        For Each name In missing
            File.Delete(Path.Combine(folder, name))
        Next
        Return folder
    End Function

    Protected Shared ReadOnly Property Repository As String
        Get
            Dim folder = AppDomain.CurrentDomain.BaseDirectory
            Do Until File.Exists(Path.Combine(folder, "stubs", "make-game-folder"))
                folder = Path.GetDirectoryName(folder)
            Loop
            Return folder
        End Get
    End Property

    ''' <summary>Raises a control's Click as a mouse click does.</summary>
    Friend Shared Sub Click(control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>A private field of the main window, such as _Normal or _Mode.</summary>
    Protected Shared Function Field(name As String) As Object
        Return GetType(GalneTro.Form1).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Main)
    End Function

    ''' <summary>Throws the default form instances away, so that the next use starts anew.</summary>
    Protected Shared Sub CloseForms()
        GalneTro.My.MyProject.Forms.Form1 = Nothing
        GalneTro.My.MyProject.Forms.Instructions = Nothing
        GalneTro.My.MyProject.Forms.frmNewVersion = Nothing
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseForms()
        Directory.Delete(Temp, True)
    End Sub
End Class

''' <summary>
''' Answers the launcher's modal windows from a timer, which ticks inside their modal loops: each
''' folder dialog takes the next answer (a folder, or Nothing for Cancel; Cancel once they run out),
''' each message box is closed. Prompts and Messages keep what was shown, in order.
''' </summary>
Public Class Dialogs
    Public ReadOnly Prompts As New List(Of String)
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly answers As Queue(Of String)
    Private WithEvents Ticker As New Timer With {.Interval = 20}

    Private Sub New(answers As String())
        Me.answers = New Queue(Of String)(answers)
    End Sub

    ''' <summary>Runs the action with its dialogs answered, and the window messages it leaves.</summary>
    Shared Function During(action As Action, ParamArray answers() As String) As Dialogs
        Dim dialogs As New Dialogs(answers)
        dialogs.Ticker.Start()
        Try
            action()
            Dim until = DateTime.Now.AddMilliseconds(100)
            Do While DateTime.Now < until
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            Loop
        Finally
            dialogs.Ticker.Dispose()
        End Try
        Return dialogs
    End Function

    Private Sub Ticker_Tick(sender As Object, e As EventArgs) Handles Ticker.Tick
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If Not open.Visible Then Continue For
            If open.GetType().Name = "MessageBoxForm" Then
                Messages.Add(open.Text)
                open.Close()
            ElseIf open.GetType().Name = "DialogForm" Then
                Dim dialog = CType(open.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(open), FolderBrowserDialog)
                Prompts.Add(dialog.Description)
                Dim answer = If(answers.Count > 0, answers.Dequeue(), Nothing)
                ' Mono keeps the last result on a dialog that is shown again, and setting the same
                ' result again would not end it.
                open.DialogResult = DialogResult.None
                If answer Is Nothing Then
                    open.DialogResult = DialogResult.Cancel
                Else
                    dialog.SelectedPath = answer
                    open.DialogResult = DialogResult.OK
                End If
            End If
        Next
    End Sub
End Class
