Imports System.Net

''' <summary>
''' Main launcher window. It registers an original and a modded install folder, persists them and
''' the always-on-top choices in an INI-style file, and starts the applied folder directly, through
''' the store client, or through the plugin loader.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Registered original folder. It is Nothing until a folder passes the 24-file check or is read
    ''' from the settings file, and `= Nothing` checks also treat "" as unset.
    ''' </summary>
    Dim _Normal As String
    ''' <summary>
    ''' Registered modded folder, under the same rules as _Normal.
    ''' </summary>
    Dim _Modded As String
    ''' <summary>
    ''' Gate for lblStart_Click. Only lblApply_Click sets it True and only lblReset_Click sets it
    ''' False.
    ''' </summary>
    Dim _AllowStart As Boolean = False
    ''' <summary>
    ''' 0 means nothing applied, 1 the original folder and 2 the modded folder. Only lblApply_Click
    ''' sets 1 or 2, and lblStart_Click ignores any other value.
    ''' </summary>
    Dim _Mode As Integer = 0
    ''' <summary>
    ''' Same colour as the designer uses for PictureBox3 and the file-check labels. Keep the two in
    ''' step.
    ''' </summary>
    Dim _greenColor As Color = Color.FromArgb(35, 168, 109)

    Private WithEvents HTTPCLIENT As System.Net.WebClient


    ''' <summary>
    ''' The ANSI entry points convert paths and values through the system code page in both
    ''' directions.
    ''' </summary>
    Declare Function GetPrivateProfileString Lib "kernel32.dll" _
       Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String,
      ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString _
      As String, ByVal nSize As Int32, ByVal lpFileName As String) As Int32

    ''' <summary>
    ''' Every call in this class passes a section, a key and a value, so each write adds or replaces
    ''' exactly one key. No call passes Nothing, which the API would read as a request to delete a
    ''' key or a whole section.
    ''' </summary>
    Declare Function WritePrivateProfileString Lib "kernel32.dll" _
       Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String,
      ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As _
      Int32

    ''' <summary>
    ''' Reads one key from an INI-style file. It returns strDefault when the file, section or key is
    ''' missing, and the value cut to 1023 characters when it is longer.
    ''' </summary>
    Function INI_ReadValueFromFile(ByVal strSection As String, ByVal strKey As String, _
   ByVal strDefault As String, ByVal strFile As String) As String
        ' The API writes into this preallocated buffer, so its length caps the value read back.
        ' With 1024 characters the longest value returned is 1023; anything longer comes back cut
        ' to that length.
        Dim strTemp As String = Strings.Space(1024)
        ' Receives the count of characters the API copied. With the 1024-character buffer this is
        ' at most 1023, so the Substring below never reaches past the end of strTemp.
        Dim plLength As Integer
        ' strTemp.Length is passed as nSize, the buffer size in characters including room for the
        ' terminating null. Every caller in this class passes an empty default, so a missing key
        ' and a key stored with no value both come back as an empty string, and a caller cannot
        ' tell them apart.
        plLength = GetPrivateProfileString(strSection, strKey, strDefault, strTemp, strTemp.Length, strFile)
        ' GetPrivateProfileString returns the number of characters copied, not counting the
        ' terminating null, so only that prefix of the padded buffer is kept. A missing key yields
        ' the default and a length of 0, so the result is "".
        INI_ReadValueFromFile = strTemp.Substring(0, plLength)
    End Function

    ''' <summary>
    ''' WritePrivateProfileString creates the file when it does not exist and replaces an existing
    ''' key's value.
    ''' </summary>
    Function INI_WriteValueToFile(ByVal strSection As String, ByVal strKey As String, _
       ByVal strValue As String, ByVal strFile As String) As Boolean
        ' The Int32 result converts to Boolean: non-zero (success) becomes True and zero (failure)
        ' becomes False.
        Return WritePrivateProfileString(strSection, strKey, strValue, strFile)
    End Function
    ''' <summary>
    ''' Runs after the form is first displayed, so the folder dialogs open over a visible window. It
    ''' restores both paths and both always-on-top settings from the settings file. If either path
    ''' is missing, it shows the instructions and starts the folder setup.
    ''' </summary>
    Private Sub Form1_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' A Transparent BackColor shows the parent's background, so these controls are moved onto
        ' the picture box for the image to show through. Location is kept relative to the new
        ' parent, and pbBackground sits at (0, 5). A control placed at (530, 9) in the designer
        ' therefore draws at (530, 14) on the form.
        lblHeader.Parent = pbBackground
        ' Shown is raised only the first time the form is displayed, so these controls are moved
        ' onto pbBackground once per run. Controls that are not moved here keep the form as their
        ' parent and draw over the form's own background instead of the image.
        lblClose.Parent = pbBackground
        lblMin.Parent = pbBackground
        lblReset.Parent = pbBackground
        lblHowToUse.Parent = pbBackground
        ' The checkbox is moved like the labels. Its CheckedChanged handler is wired through the
        ' Handles clause, so moving it changes only where it draws, not which code runs when it
        ' changes.
        cbAllwaysOnTop.Parent = pbBackground
        lblVersion.Parent = pbBackground
        ' The settings file is ModdedLauncher.Launcher in the user's ApplicationData folder. Every
        ' read and write in this class uses that same path and section names, so they must stay in
        ' sync.
        If My.Computer.FileSystem.FileExists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\ModdedLauncher.Launcher") = True Then
            ' Comparing a String with Nothing in VB treats Nothing as an empty string, so this
            ' passes only when the key exists and is non-empty. A missing file, section or key
            ' therefore falls through to the first-run branch below.
            If INI_ReadValueFromFile("GTA_V_MODDED_LAUNCHER_PATHS", "NORMAL", "", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\ModdedLauncher.Launcher") <> Nothing Then
                ' Both keys must be non-empty. A file with only one path is treated like a first
                ' run.
                If INI_ReadValueFromFile("GTA_V_MODDED_LAUNCHER_PATHS", "MODDED", "", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\ModdedLauncher.Launcher") <> Nothing Then
                    ' The value is read from the file again instead of reusing the test above. No
                    ' file check runs on a path read back here, so the folder counts as registered
                    ' as long as the key is non-empty. Later, lblApply_Click and
                    ' cbRage_CheckedChanged each test a single file inside it.
                    _Normal = INI_ReadValueFromFile("GTA_V_MODDED_LAUNCHER_PATHS", "NORMAL", "", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\ModdedLauncher.Launcher")
                    ' Enabling the radio button here lets a direct click or lblNormalClick_Click
                    ' pick the original folder for Apply without running the folder setup again.
                    rbNormal.Enabled = True
                    ' Read the same way as NORMAL. Both keys are known to be non-empty on this
                    ' path, so neither field is left Nothing here.
                    _Modded = INI_ReadValueFromFile("GTA_V_MODDED_LAUNCHER_PATHS", "MODDED", "", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\ModdedLauncher.Launcher")
                    ' The modded radio button is enabled on the same condition as rbNormal, so
                    ' after a start with both keys present both folders can be chosen.
                    rbModded.Enabled = True
                    ' Only the exact texts "TRUE" and "FALSE" are recognised. Any other value,
                    ' including a missing key, leaves the box unchecked and writes "FALSE" back,
                    ' so the next start finds a valid value.
                    If INI_ReadValueFromFile("GTA_V_MODDED_LAUNCHER_TOPMOST", "MAIN_TOPMOST", "", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\ModdedLauncher.Launcher") = "TRUE" Then
                        ' Setting Checked to True raises cbAllwaysOnTop_CheckedChanged, which also
                        ' sets TopMost and writes "TRUE" again.
                        cbAllwaysOnTop.Checked = True
                        ' TopMost is also set directly. If the box is already checked, setting
                        ' Checked again raises no CheckedChanged event, and the handler would not
                        ' run.
                        Me.TopMost = True
                    ElseIf INI_ReadValueFromFile("GTA_V_MODDED_LAUNCHER_TOPMOST", "MAIN_TOPMOST", "", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\ModdedLauncher.Launcher") = "FALSE" Then
                        ' If the box was checked, this raises cbAllwaysOnTop_CheckedChanged, which
                        ' clears TopMost and writes FALSE again. If it was already unchecked, no
                        ' event fires, and the next line alone clears TopMost.
                        cbAllwaysOnTop.Checked = False
                        Me.TopMost = False
                    Else
                        ' The same event rule applies: the handler runs only if the box was
                        ' checked before. This branch does not set TopMost itself.
                        cbAllwaysOnTop.Checked = False
                        ' After this write, the next start reads FALSE and takes the ElseIf
                        ' branch. The file already exists at this point, because both paths were
                        ' just read from it.
                        INI_WriteValueToFile("GTA_V_MODDED_LAUNCHER_TOPMOST", "MAIN_TOPMOST", "FALSE", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\ModdedLauncher.Launcher")
                    End If

                    ' Same rule for the Instructions form's own checkbox and TopMost, stored under
                    ' the INSTRUCTIONS_TOPMOST key.
                    If INI_ReadValueFromFile("GTA_V_MODDED_LAUNCHER_TOPMOST", "INSTRUCTIONS_TOPMOST", "", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\ModdedLauncher.Launcher") = "TRUE" Then
                        ' Instructions is the project's default instance of that form. It is the
                        ' same object that Instructions.Show() displays elsewhere in this class,
                        ' so these settings apply to the window the user actually sees.
                        Instructions.cbAllwaysOnTop.Checked = True
                        ' TopMost is set directly as well, so the value holds whatever changing
                        ' the checkbox does on that form.
                        Instructions.TopMost = True
                    ElseIf INI_ReadValueFromFile("GTA_V_MODDED_LAUNCHER_TOPMOST", "INSTRUCTIONS_TOPMOST", "", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\ModdedLauncher.Launcher") = "FALSE" Then
                        ' For FALSE, both the checkbox and TopMost are cleared, mirroring the
                        ' MAIN_TOPMOST branch above.
                        Instructions.cbAllwaysOnTop.Checked = False
                        Instructions.TopMost = False
                    Else
                        ' For an unrecognised value, only the checkbox is cleared here, and FALSE
                        ' is written on the next line.
                        Instructions.cbAllwaysOnTop.Checked = False
                        ' Rewrites the INSTRUCTIONS_TOPMOST key so that the next start reads FALSE
                        ' and takes the ElseIf branch.
                        INI_WriteValueToFile("GTA_V_MODDED_LAUNCHER_TOPMOST", "INSTRUCTIONS_TOPMOST", "FALSE", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\ModdedLauncher.Launcher")
                    End If
                    ' The labels are filled only when both paths were read. Otherwise they keep
                    ' their designer text until the setup succeeds.
                    lblNormal.Text = _Normal
                    ' _greenColor marks a registered path. lblReset_Click turns these labels back
                    ' to Firebrick with the text Not Selected. Normal(), Modded(), ChangeNormal()
                    ' and ChangeModded() turn them green again when a folder passes the check.
                    lblNormal.ForeColor = _greenColor
                    ' The label shows the path exactly as stored. lblModded_Click opens the same
                    ' string, held in _Modded.
                    lblModded.Text = _Modded
                    lblModded.ForeColor = _greenColor

                Else
                    ' Missing MODDED key: the setup is run again from the original folder, not
                    ' just for the modded one.
                    Instructions.Show()
                    ' Normal() opens its folder dialogs modally while this Shown handler is still
                    ' running, and it continues into Modded(). The FileExists check at the end of
                    ' this handler therefore runs only after that whole chain has returned.
                    Normal()
                End If

            Else
                ' NORMAL is missing or empty, so the setup starts over whatever MODDED holds.
                Instructions.Show()
                ' This is the same first-run chain. Normal() writes the file on success, so a key
                ' already present is replaced rather than added a second time.
                Normal()
            End If
        Else
            ' No settings file yet: first run.
            Instructions.Show()
            ' Instructions is shown before Normal() runs, so it is already on screen when the
            ' first folder dialog appears.
            Normal()
        End If
        ' Normal() and Modded() write the settings file when a folder passes the check. So this
        ' also fires right after a first-time registration, not only when the file existed at
        ' start.
        If My.Computer.FileSystem.FileExists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\ModdedLauncher.Launcher") = True Then
            ' Hide keeps the form and all its fields alive. Hiding does not raise Form1_Closing,
            ' so the process does not end here.
            Me.Hide()
            ' The Instructions window, opened by the first-run branches or left open from earlier,
            ' is hidden together with the main window.
            Instructions.Hide()
            ' Show returns at once, unlike ShowDialog, so this handler ends and the message loop
            ' keeps running with frmNewVersion on screen.
            frmNewVersion.Show()
        End If
    End Sub


    ''' <summary>
    ''' First-run selection of the original folder. The folder is saved only when all 24 files are
    ''' found. A failed check asks again, and the method always ends by handing over to Modded()
    ''' unless a retry is still pending.
    ''' </summary>
    Sub Normal()
        ' Clearing the path first means an earlier selection never counts as the new one.
        SearchForNormal.SelectedPath = Nothing
        ' Each retry starts again at the top of this method, so the cleared path and this
        ' description are set before every dialog.
        SearchForNormal.Description = "Select the Original GTA V Folder!"
        ' Cancel on the original-folder dialog does not stop the setup. It skips straight to the
        ' modded-folder dialog in the Else branch below.
        If Not SearchForNormal.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            ' OK with no folder selected leaves SelectedPath empty and opens the dialog again.
            If Not SearchForNormal.SelectedPath = Nothing Then
                ' Both progress labels appear before the first file test. Every failure branch
                ' hides them again and resets the counter, so each new attempt starts from 0/24.
                lblCheckNormal.Visible = True
                lblFilecheckNormal.Visible = True
                ' Any missing file hides the counter, resets it to "0/24" and opens the dialog
                ' again by calling this method. Nothing is saved until all 24 files are found, and
                ' the check stops at the first missing one.
                If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\GTAVLauncher.exe") = True Then
                    ' GTAVLauncher.exe is the first file. If it is missing, the counter has not
                    ' been advanced in this attempt, and the reset below only restores the hidden
                    ' state.
                    lblFilecheckNormal.Visible = False
                    lblCheckNormal.Visible = False
                    lblCheckNormal.Text = "0/24"
                    ' The recursive call runs the whole prompt again. When it returns, nothing
                    ' else in this frame executes, because every later step sits in an Else
                    ' branch.
                    Normal()
                Else

                    ' Each passed file waits 50 ms on the UI thread before the next check. A
                    ' folder with all 24 files therefore takes about 24 × 50 = 1200 ms before it
                    ' is saved.
                    System.Threading.Thread.Sleep(50)
                    ' The counter shows how many files have passed so far. It is set after the
                    ' previous file was found and before the next one is tested.
                    lblCheckNormal.Text = "1/24"
                    ' The files checked are GTAVLauncher.exe plus x64a.rpf through x64w.rpf, which
                    ' is 1 + 23 = 24. That sum is the 24 in every counter label. Adding or
                    ' removing a file means changing every "/24" text and the success message.
                    If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64a.rpf") = True Then
                        ' x64a.rpf is missing. Only GTAVLauncher.exe passed, so the counter showed
                        ' 1/24 just before this reset.
                        lblFilecheckNormal.Visible = False
                        lblCheckNormal.Visible = False
                        lblCheckNormal.Text = "0/24"
                        ' The retry is a recursive call. Each rejected folder adds one more level
                        ' of Normal() on the call stack, and those levels unwind only after a
                        ' later dialog succeeds or is cancelled.
                        Normal()
                    Else
                        ' Reached once GTAVLauncher.exe and x64a.rpf have both passed. The sleep
                        ' runs on the UI thread, so the window takes no input while it lasts.
                        System.Threading.Thread.Sleep(50)
                        ' Two files have passed at this point: GTAVLauncher.exe and x64a.rpf.
                        lblCheckNormal.Text = "2/24"
                        ' x64b.rpf is the third of the 24 files. A folder rejected here has had
                        ' two files pass and about 2 × 50 = 100 ms of sleeping.
                        If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64b.rpf") = True Then
                            lblFilecheckNormal.Visible = False
                            lblCheckNormal.Visible = False
                            lblCheckNormal.Text = "0/24"
                            Normal()
                        Else
                            System.Threading.Thread.Sleep(50)
                            lblCheckNormal.Text = "3/24"
                            If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64c.rpf") = True Then
                                lblFilecheckNormal.Visible = False
                                lblCheckNormal.Visible = False
                                lblCheckNormal.Text = "0/24"
                                Normal()
                            Else
                                System.Threading.Thread.Sleep(50)
                                lblCheckNormal.Text = "4/24"
                                ' x64d.rpf is the fifth file. When it passes, the sleep on the
                                ' next line brings the total wait to 5 × 50 = 250 ms and the
                                ' counter to 5/24.
                                If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64d.rpf") = True Then
                                    lblFilecheckNormal.Visible = False
                                    lblCheckNormal.Visible = False
                                    lblCheckNormal.Text = "0/24"
                                    Normal()
                                Else
                                    System.Threading.Thread.Sleep(50)
                                    lblCheckNormal.Text = "5/24"
                                    ' x64e.rpf is file 6. Each later test sits one Else level
                                    ' deeper, so adding a file means adding another level and
                                    ' shifting every counter text after it.
                                    If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64e.rpf") = True Then
                                        lblFilecheckNormal.Visible = False
                                        lblCheckNormal.Visible = False
                                        lblCheckNormal.Text = "0/24"
                                        Normal()
                                    Else
                                        System.Threading.Thread.Sleep(50)
                                        lblCheckNormal.Text = "6/24"
                                        If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64f.rpf") = True Then
                                            lblFilecheckNormal.Visible = False
                                            lblCheckNormal.Visible = False
                                            lblCheckNormal.Text = "0/24"
                                            Normal()
                                        Else
                                            System.Threading.Thread.Sleep(50)
                                            lblCheckNormal.Text = "7/24"
                                            ' This is the eighth file. A folder missing only
                                            ' x64g.rpf shows 7/24 just before the labels are
                                            ' hidden and the dialog reopens.
                                            If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64g.rpf") = True Then
                                                lblFilecheckNormal.Visible = False
                                                lblCheckNormal.Visible = False
                                                lblCheckNormal.Text = "0/24"
                                                Normal()
                                            Else
                                                System.Threading.Thread.Sleep(50)
                                                lblCheckNormal.Text = "8/24"
                                                If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64h.rpf") = True Then
                                                    lblFilecheckNormal.Visible = False
                                                    lblCheckNormal.Visible = False
                                                    lblCheckNormal.Text = "0/24"
                                                    Normal()
                                                Else
                                                    System.Threading.Thread.Sleep(50)
                                                    lblCheckNormal.Text = "9/24"
                                                    If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64i.rpf") = True Then
                                                        lblFilecheckNormal.Visible = False
                                                        lblCheckNormal.Visible = False
                                                        lblCheckNormal.Text = "0/24"
                                                        Normal()
                                                    Else
                                                        System.Threading.Thread.Sleep(50)
                                                        lblCheckNormal.Text = "10/24"
                                                        ' x64j.rpf is the eleventh file. The check stops at
                                                        ' the first missing name, so when this one fails,
                                                        ' x64k.rpf and the files after it are not tested.
                                                        If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64j.rpf") = True Then
                                                            lblFilecheckNormal.Visible = False
                                                            lblCheckNormal.Visible = False
                                                            lblCheckNormal.Text = "0/24"
                                                            Normal()
                                                        Else
                                                            System.Threading.Thread.Sleep(50)
                                                            lblCheckNormal.Text = "11/24"
                                                            If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64k.rpf") = True Then
                                                                lblFilecheckNormal.Visible = False
                                                                lblCheckNormal.Visible = False
                                                                lblCheckNormal.Text = "0/24"
                                                                Normal()
                                                            Else
                                                                System.Threading.Thread.Sleep(50)
                                                                lblCheckNormal.Text = "12/24"
                                                                If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64l.rpf") = True Then
                                                                    lblFilecheckNormal.Visible = False
                                                                    lblCheckNormal.Visible = False
                                                                    lblCheckNormal.Text = "0/24"
                                                                    Normal()
                                                                Else
                                                                    System.Threading.Thread.Sleep(50)
                                                                    lblCheckNormal.Text = "13/24"
                                                                    ' This is the fourteenth file. If x64m.rpf is
                                                                    ' missing, the attempt ends with 13/24 shown and 13
                                                                    ' × 50 = 650 ms spent sleeping, and the next folder
                                                                    ' starts over from the first file.
                                                                    If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64m.rpf") = True Then
                                                                        lblFilecheckNormal.Visible = False
                                                                        lblCheckNormal.Visible = False
                                                                        lblCheckNormal.Text = "0/24"
                                                                        Normal()
                                                                    Else
                                                                        System.Threading.Thread.Sleep(50)
                                                                        lblCheckNormal.Text = "14/24"
                                                                        ' x64n.rpf is file 15. With 14 files passed, the
                                                                        ' counter shows 14/24 during this test.
                                                                        If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64n.rpf") = True Then
                                                                            lblFilecheckNormal.Visible = False
                                                                            lblCheckNormal.Visible = False
                                                                            lblCheckNormal.Text = "0/24"
                                                                            Normal()
                                                                        Else
                                                                            System.Threading.Thread.Sleep(50)
                                                                            lblCheckNormal.Text = "15/24"
                                                                            If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64o.rpf") = True Then
                                                                                lblFilecheckNormal.Visible = False
                                                                                lblCheckNormal.Visible = False
                                                                                lblCheckNormal.Text = "0/24"
                                                                                Normal()
                                                                            Else
                                                                                System.Threading.Thread.Sleep(50)
                                                                                lblCheckNormal.Text = "16/24"
                                                                                ' x64p.rpf is file 17 of 24. Reaching this test
                                                                                ' means GTAVLauncher.exe and x64a.rpf through
                                                                                ' x64o.rpf were all found.
                                                                                If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64p.rpf") = True Then
                                                                                    lblFilecheckNormal.Visible = False
                                                                                    lblCheckNormal.Visible = False
                                                                                    lblCheckNormal.Text = "0/24"
                                                                                    Normal()
                                                                                Else
                                                                                    System.Threading.Thread.Sleep(50)
                                                                                    lblCheckNormal.Text = "17/24"
                                                                                    If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64q.rpf") = True Then
                                                                                        lblFilecheckNormal.Visible = False
                                                                                        lblCheckNormal.Visible = False
                                                                                        lblCheckNormal.Text = "0/24"
                                                                                        Normal()
                                                                                    Else
                                                                                        System.Threading.Thread.Sleep(50)
                                                                                        lblCheckNormal.Text = "18/24"
                                                                                        If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64r.rpf") = True Then
                                                                                            lblFilecheckNormal.Visible = False
                                                                                            lblCheckNormal.Visible = False
                                                                                            lblCheckNormal.Text = "0/24"
                                                                                            Normal()
                                                                                        Else
                                                                                            System.Threading.Thread.Sleep(50)
                                                                                            lblCheckNormal.Text = "19/24"
                                                                                            ' This is the twentieth file. Passing it advances
                                                                                            ' the counter to 20/24 after another 50 ms, 1000 ms
                                                                                            ' in total so far.
                                                                                            If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64s.rpf") = True Then
                                                                                                lblFilecheckNormal.Visible = False
                                                                                                lblCheckNormal.Visible = False
                                                                                                lblCheckNormal.Text = "0/24"
                                                                                                Normal()
                                                                                            Else
                                                                                                System.Threading.Thread.Sleep(50)
                                                                                                lblCheckNormal.Text = "20/24"
                                                                                                ' This is file 21. After it, three files remain:
                                                                                                ' x64u.rpf, x64v.rpf and x64w.rpf.
                                                                                                If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64t.rpf") = True Then
                                                                                                    lblFilecheckNormal.Visible = False
                                                                                                    lblCheckNormal.Visible = False
                                                                                                    lblCheckNormal.Text = "0/24"
                                                                                                    Normal()
                                                                                                Else
                                                                                                    System.Threading.Thread.Sleep(50)
                                                                                                    lblCheckNormal.Text = "21/24"
                                                                                                    If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64u.rpf") = True Then
                                                                                                        lblFilecheckNormal.Visible = False
                                                                                                        lblCheckNormal.Visible = False
                                                                                                        lblCheckNormal.Text = "0/24"
                                                                                                        Normal()
                                                                                                    Else
                                                                                                        System.Threading.Thread.Sleep(50)
                                                                                                        lblCheckNormal.Text = "22/24"
                                                                                                        ' x64v.rpf is file 23. After it passes, the counter
                                                                                                        ' reads 23/24, and only x64w.rpf is left.
                                                                                                        If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64v.rpf") = True Then
                                                                                                            lblFilecheckNormal.Visible = False
                                                                                                            lblCheckNormal.Visible = False
                                                                                                            lblCheckNormal.Text = "0/24"
                                                                                                            Normal()
                                                                                                        Else
                                                                                                            System.Threading.Thread.Sleep(50)
                                                                                                            lblCheckNormal.Text = "23/24"
                                                                                                            ' This is the last of the 24 files. A rejection here
                                                                                                            ' is the costliest: 23 files passed and 23 × 50 =
                                                                                                            ' 1150 ms were slept before the dialog opens again.
                                                                                                            If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64w.rpf") = True Then
                                                                                                                lblFilecheckNormal.Visible = False
                                                                                                                lblCheckNormal.Visible = False
                                                                                                                lblCheckNormal.Text = "0/24"
                                                                                                                Normal()
                                                                                                            Else
                                                                                                                ' After this final sleep, no test remains that could
                                                                                                                ' reject the folder, and the steps below register
                                                                                                                ' it.
                                                                                                                System.Threading.Thread.Sleep(50)
                                                                                                                ' All 24 files were found. Only now are the label,
                                                                                                                ' the settings file, the radio button and _Normal
                                                                                                                ' updated.
                                                                                                                lblCheckNormal.Text = "24/24"
                                                                                                                ' The label, the settings file and _Normal all
                                                                                                                ' receive the same SelectedPath string, so what is
                                                                                                                ' shown, what is saved and what is started stay
                                                                                                                ' identical.
                                                                                                                lblNormal.Text = SearchForNormal.SelectedPath
                                                                                                                lblNormal.ForeColor = _greenColor
                                                                                                                ' NORMAL is the key Form1_Shown reads back. A first
                                                                                                                ' success here also creates the settings file.
                                                                                                                INI_WriteValueToFile("GTA_V_MODDED_LAUNCHER_PATHS", "NORMAL", SearchForNormal.SelectedPath, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\ModdedLauncher.Launcher")
                                                                                                                ' The radio button is enabled only on success. A
                                                                                                                ' cancelled first dialog leaves it disabled, so the
                                                                                                                ' original folder cannot be applied until
                                                                                                                ' ChangeNormal registers one.
                                                                                                                rbNormal.Enabled = True
                                                                                                                ' From here on, lblApply_Click, lblStart_Click,
                                                                                                                ' cbRage_CheckedChanged and lblNormal_Click use this
                                                                                                                ' path.
                                                                                                                _Normal = SearchForNormal.SelectedPath
                                                                                                                ' The message box is modal, so the counter keeps
                                                                                                                ' showing 24/24 until the user dismisses it. Only
                                                                                                                ' then are the labels hidden and reset.
                                                                                                                MessageBox.Show("24/24 Files scanned. The Folder '" & _Normal & "' was successfully added.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                                                                                                lblFilecheckNormal.Visible = False
                                                                                                                lblCheckNormal.Visible = False
                                                                                                                ' The counter goes back to 0/24, so the next check
                                                                                                                ' by ChangeNormal, or after a reset, starts from
                                                                                                                ' zero.
                                                                                                                lblCheckNormal.Text = "0/24"
                                                                                                                ' A successful original folder always continues to
                                                                                                                ' the modded-folder dialog. This makes the first-run
                                                                                                                ' setup a two-step chain.
                                                                                                                Modded()
                                                                                                            End If
                                                                                                        End If
                                                                                                    End If
                                                                                                End If
                                                                                            End If
                                                                                        End If
                                                                                    End If
                                                                                End If
                                                                            End If
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Else
                ' OK with no folder selected asks again instead of moving on.
                Normal()
            End If
        Else
            ' Reached only on Cancel, so the user can register the modded folder without an
            ' original one.
            Modded()
        End If
    End Sub
    ''' <summary>
    ''' First-run selection of the modded folder, under the same 24-file rule as Normal(). It ends
    ''' the setup chain, whether by success or by Cancel.
    ''' </summary>
    Sub Modded()
        ' Cleared for the same reason as in Normal(): a cancelled or empty dialog must not reuse
        ' the last path. Each retry clears it again.
        SearchForModded.SelectedPath = Nothing
        ' Set again on every retry, as in Normal(). This method uses its own dialog component, so
        ' the state of the original-folder dialog is not touched.
        SearchForModded.Description = "Select the Modded GTA V Folder!"
        ' Cancel here ends the chain, because the Else branch below is empty. Nothing is saved for
        ' the modded folder.
        If Not SearchForModded.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            ' OK with an empty selection asks again, like Normal().
            If Not SearchForModded.SelectedPath = Nothing Then
                ' The modded counters are separate labels from the original-folder ones, so each
                ' progress display is shown and reset on its own.
                lblFilecheckModded.Visible = True
                lblCheckModded.Visible = True
                ' The list and order are the same as in Normal(): GTAVLauncher.exe first, then
                ' x64a.rpf through x64w.rpf. Changing one list without the other would make the
                ' two folders pass different checks.
                If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\GTAVLauncher.exe") = True Then
                    lblFilecheckModded.Visible = False
                    lblCheckModded.Visible = False
                    lblCheckModded.Text = "0/24"
                    ' As in Normal(), each rejection nests one more call. Cancel on any later
                    ' dialog ends the chain at once, because this method's Cancel branch does
                    ' nothing.
                    Modded()
                Else
                    ' The first sleep, after GTAVLauncher.exe passed. The counter then moves to
                    ' 1/24.
                    System.Threading.Thread.Sleep(50)
                    lblCheckModded.Text = "1/24"
                    ' x64a.rpf is the second file of 24.
                    If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64a.rpf") = True Then
                        lblFilecheckModded.Visible = False
                        lblCheckModded.Visible = False
                        lblCheckModded.Text = "0/24"
                        Modded()
                    Else
                        System.Threading.Thread.Sleep(50)
                        lblCheckModded.Text = "2/24"
                        If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64b.rpf") = True Then
                            lblFilecheckModded.Visible = False
                            lblCheckModded.Visible = False
                            lblCheckModded.Text = "0/24"
                            Modded()
                        Else
                            System.Threading.Thread.Sleep(50)
                            lblCheckModded.Text = "3/24"
                            If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64c.rpf") = True Then
                                lblFilecheckModded.Visible = False
                                lblCheckModded.Visible = False
                                lblCheckModded.Text = "0/24"
                                Modded()
                            Else
                                System.Threading.Thread.Sleep(50)
                                lblCheckModded.Text = "4/24"
                                ' This is the fifth file. A folder missing x64d.rpf is rejected
                                ' after 4 files and 200 ms.
                                If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64d.rpf") = True Then
                                    lblFilecheckModded.Visible = False
                                    lblCheckModded.Visible = False
                                    lblCheckModded.Text = "0/24"
                                    Modded()
                                Else
                                    System.Threading.Thread.Sleep(50)
                                    lblCheckModded.Text = "5/24"
                                    If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64e.rpf") = True Then
                                        lblFilecheckModded.Visible = False
                                        lblCheckModded.Visible = False
                                        lblCheckModded.Text = "0/24"
                                        Modded()
                                    Else
                                        System.Threading.Thread.Sleep(50)
                                        lblCheckModded.Text = "6/24"
                                        If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64f.rpf") = True Then
                                            lblFilecheckModded.Visible = False
                                            lblCheckModded.Visible = False
                                            lblCheckModded.Text = "0/24"
                                            Modded()
                                        Else
                                            System.Threading.Thread.Sleep(50)
                                            lblCheckModded.Text = "7/24"
                                            If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64g.rpf") = True Then
                                                lblFilecheckModded.Visible = False
                                                lblCheckModded.Visible = False
                                                lblCheckModded.Text = "0/24"
                                                Modded()
                                            Else
                                                System.Threading.Thread.Sleep(50)
                                                lblCheckModded.Text = "8/24"
                                                ' x64h.rpf is file 9. Passing it brings the total
                                                ' wait to 9 × 50 = 450 ms.
                                                If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64h.rpf") = True Then
                                                    lblFilecheckModded.Visible = False
                                                    lblCheckModded.Visible = False
                                                    lblCheckModded.Text = "0/24"
                                                    Modded()
                                                Else
                                                    System.Threading.Thread.Sleep(50)
                                                    lblCheckModded.Text = "9/24"
                                                    If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64i.rpf") = True Then
                                                        lblFilecheckModded.Visible = False
                                                        lblCheckModded.Visible = False
                                                        lblCheckModded.Text = "0/24"
                                                        Modded()
                                                    Else
                                                        System.Threading.Thread.Sleep(50)
                                                        lblCheckModded.Text = "10/24"
                                                        If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64j.rpf") = True Then
                                                            lblFilecheckModded.Visible = False
                                                            lblCheckModded.Visible = False
                                                            lblCheckModded.Text = "0/24"
                                                            Modded()
                                                        Else
                                                            System.Threading.Thread.Sleep(50)
                                                            lblCheckModded.Text = "11/24"
                                                            If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64k.rpf") = True Then
                                                                lblFilecheckModded.Visible = False
                                                                lblCheckModded.Visible = False
                                                                lblCheckModded.Text = "0/24"
                                                                Modded()
                                                            Else
                                                                System.Threading.Thread.Sleep(50)
                                                                lblCheckModded.Text = "12/24"
                                                                ' This is the thirteenth file. Once it passes, more
                                                                ' than half of the 24 files have been found.
                                                                If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64l.rpf") = True Then
                                                                    lblFilecheckModded.Visible = False
                                                                    lblCheckModded.Visible = False
                                                                    lblCheckModded.Text = "0/24"
                                                                    Modded()
                                                                Else
                                                                    System.Threading.Thread.Sleep(50)
                                                                    lblCheckModded.Text = "13/24"
                                                                    If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64m.rpf") = True Then
                                                                        lblFilecheckModded.Visible = False
                                                                        lblCheckModded.Visible = False
                                                                        lblCheckModded.Text = "0/24"
                                                                        Modded()
                                                                    Else
                                                                        System.Threading.Thread.Sleep(50)
                                                                        lblCheckModded.Text = "14/24"
                                                                        ' x64n.rpf is file 15. The counter shows 14/24 while
                                                                        ' it is tested.
                                                                        If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64n.rpf") = True Then
                                                                            lblFilecheckModded.Visible = False
                                                                            lblCheckModded.Visible = False
                                                                            lblCheckModded.Text = "0/24"
                                                                            Modded()
                                                                        Else
                                                                            System.Threading.Thread.Sleep(50)
                                                                            lblCheckModded.Text = "15/24"
                                                                            If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64o.rpf") = True Then
                                                                                lblFilecheckModded.Visible = False
                                                                                lblCheckModded.Visible = False
                                                                                lblCheckModded.Text = "0/24"
                                                                                Modded()
                                                                            Else
                                                                                System.Threading.Thread.Sleep(50)
                                                                                lblCheckModded.Text = "16/24"
                                                                                ' x64p.rpf is file 17. The counter shows 16/24
                                                                                ' during this test.
                                                                                If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64p.rpf") = True Then
                                                                                    lblFilecheckModded.Visible = False
                                                                                    lblCheckModded.Visible = False
                                                                                    lblCheckModded.Text = "0/24"
                                                                                    Modded()
                                                                                Else
                                                                                    System.Threading.Thread.Sleep(50)
                                                                                    lblCheckModded.Text = "17/24"
                                                                                    If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64q.rpf") = True Then
                                                                                        lblFilecheckModded.Visible = False
                                                                                        lblCheckModded.Visible = False
                                                                                        lblCheckModded.Text = "0/24"
                                                                                        Modded()
                                                                                    Else
                                                                                        System.Threading.Thread.Sleep(50)
                                                                                        lblCheckModded.Text = "18/24"
                                                                                        ' x64r.rpf is file 19. A rejection here costs 18 ×
                                                                                        ' 50 = 900 ms.
                                                                                        If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64r.rpf") = True Then
                                                                                            lblFilecheckModded.Visible = False
                                                                                            lblCheckModded.Visible = False
                                                                                            lblCheckModded.Text = "0/24"
                                                                                            Modded()
                                                                                        Else
                                                                                            System.Threading.Thread.Sleep(50)
                                                                                            lblCheckModded.Text = "19/24"
                                                                                            If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64s.rpf") = True Then
                                                                                                lblFilecheckModded.Visible = False
                                                                                                lblCheckModded.Visible = False
                                                                                                lblCheckModded.Text = "0/24"
                                                                                                Modded()
                                                                                            Else
                                                                                                System.Threading.Thread.Sleep(50)
                                                                                                lblCheckModded.Text = "20/24"
                                                                                                ' x64t.rpf is file 21. A failure here costs 20 × 50
                                                                                                ' = 1000 ms before the dialog reopens.
                                                                                                If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64t.rpf") = True Then
                                                                                                    lblFilecheckModded.Visible = False
                                                                                                    lblCheckModded.Visible = False
                                                                                                    lblCheckModded.Text = "0/24"
                                                                                                    Modded()
                                                                                                Else
                                                                                                    System.Threading.Thread.Sleep(50)
                                                                                                    lblCheckModded.Text = "21/24"
                                                                                                    If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64u.rpf") = True Then
                                                                                                        lblFilecheckModded.Visible = False
                                                                                                        lblCheckModded.Visible = False
                                                                                                        lblCheckModded.Text = "0/24"
                                                                                                        Modded()
                                                                                                    Else
                                                                                                        System.Threading.Thread.Sleep(50)
                                                                                                        lblCheckModded.Text = "22/24"
                                                                                                        If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64v.rpf") = True Then
                                                                                                            lblFilecheckModded.Visible = False
                                                                                                            lblCheckModded.Visible = False
                                                                                                            lblCheckModded.Text = "0/24"
                                                                                                            Modded()
                                                                                                        Else
                                                                                                            System.Threading.Thread.Sleep(50)
                                                                                                            lblCheckModded.Text = "23/24"
                                                                                                            ' This is the final file of the modded check. Its
                                                                                                            ' success branch is the only place in Modded() that
                                                                                                            ' writes the settings file.
                                                                                                            If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64w.rpf") = True Then
                                                                                                                lblFilecheckModded.Visible = False
                                                                                                                lblCheckModded.Visible = False
                                                                                                                lblCheckModded.Text = "0/24"
                                                                                                                Modded()
                                                                                                            Else
                                                                                                                ' The last 50 ms sleep, which gives the same 1200 ms
                                                                                                                ' total as Normal().
                                                                                                                System.Threading.Thread.Sleep(50)
                                                                                                                lblCheckModded.Text = "24/24"
                                                                                                                ' The label, the MODDED key and _Modded all receive
                                                                                                                ' the same SelectedPath, as in Normal().
                                                                                                                lblModded.Text = SearchForModded.SelectedPath
                                                                                                                lblModded.ForeColor = _greenColor
                                                                                                                ' MODDED is the key Form1_Shown reads back.
                                                                                                                INI_WriteValueToFile("GTA_V_MODDED_LAUNCHER_PATHS", "MODDED", SearchForModded.SelectedPath, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\ModdedLauncher.Launcher")
                                                                                                                ' Enabling rbModded lets lblModddedClick_Click
                                                                                                                ' select the modded folder. If the original-folder
                                                                                                                ' dialog was cancelled earlier, this is the only
                                                                                                                ' radio button enabled after setup.
                                                                                                                rbModded.Enabled = True
                                                                                                                ' Assigned after the write call has run, so _Modded
                                                                                                                ' holds a new path only once the settings key has
                                                                                                                ' been written.
                                                                                                                _Modded = SearchForModded.SelectedPath
                                                                                                                ' This ends the setup chain on success. Control
                                                                                                                ' returns through Modded(), then through Normal() if
                                                                                                                ' Normal() called it, and finally back to the caller
                                                                                                                ' of the chain.
                                                                                                                MessageBox.Show("24/24 Files scanned. The Folder '" & _Modded & "' was successfully added.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                                                                                                lblFilecheckModded.Visible = False
                                                                                                                lblCheckModded.Visible = False
                                                                                                                ' The counter is reset for the next check by
                                                                                                                ' ChangeModded or after a reset.
                                                                                                                lblCheckModded.Text = "0/24"
                                                                                                            End If
                                                                                                        End If
                                                                                                    End If
                                                                                                End If
                                                                                            End If
                                                                                        End If
                                                                                    End If
                                                                                End If
                                                                            End If
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Else
                ' OK with no folder selected asks again. Only Cancel leaves the chain without
                ' saving a modded path.
                Modded()
            End If
        Else

        End If
    End Sub
    ''' <summary>
    ''' End exits the process at once. Form1_Closing and the closing events of other forms are not
    ''' raised.
    ''' </summary>
    Private Sub lblClose_Click(sender As Object, e As EventArgs) Handles lblClose.Click
        End
    End Sub

    ''' <summary>
    ''' The window has no border, so this label stands in for the minimize button.
    ''' </summary>
    Private Sub lblMin_Click(sender As Object, e As EventArgs) Handles lblMin.Click
        ' Only the window state changes here. The settings, both paths and the applied mode are
        ' untouched.
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Every path that starts something ends the process with End. Failures show a message, and
    ''' the window stays open for another try.
    ''' </summary>
    Private Sub lblStart_Click(sender As Object, e As EventArgs) Handles lblStart.Click
        ' _AllowStart becomes True only in lblApply_Click and False only in lblReset_Click. Until
        ' Apply succeeds, clicking Start does nothing.
        If _AllowStart = True Then
            ' Mode 1 starts the original folder and mode 2 the modded one. Within each mode,
            ' cbSteam and cbRage choose among four paths, and the plugin loader takes precedence
            ' when both boxes are checked.
            If _Mode = 1 Then

                ' With cbSteam checked, the game is started through the store client. If cbRage is
                ' also checked, the plugin-loader branch below runs instead.
                If cbSteam.Checked = True Then

                    ' The plugin loader is tested first, so with both boxes checked this branch is
                    ' taken and the store URL is never used.
                    If cbRage.Checked = True Then
                        ' The Try covers the start, both waits and the process checks. Any
                        ' exception inside it shows the message in the Catch and leaves the
                        ' launcher open with _AllowStart still True, so Start can be clicked
                        ' again.
                        Try
                            ' The plugin loader is started through cmd.exe with the install folder
                            ' as the working directory. That directory is how the bare name
                            ' RAGEPluginHook.exe in the arguments is found.
                            Dim cmdStartInfo As New ProcessStartInfo
                            ' cmd.exe is started by full path. The plugin loader itself is named
                            ' only in the arguments.
                            cmdStartInfo.FileName = "C:\\Windows\\System32\\cmd.exe"
                            ' _Normal is the original folder. The mode 2 branches use _Modded
                            ' here, and that is the only difference between the two modes'
                            ' plugin-loader paths.
                            cmdStartInfo.WorkingDirectory = _Normal
                            ' /C makes cmd carry out the one command and then terminate.
                            cmdStartInfo.Arguments = "/C RAGEPluginHook.exe"
                            cmdStartInfo.Verb = "runas"
                            ' With UseShellExecute False, the process is created directly from
                            ' FileName, so the full cmd.exe path is what gets run.
                            cmdStartInfo.UseShellExecute = False
                            cmdStartInfo.WindowStyle = ProcessWindowStyle.Hidden
                            ' The returned Process is kept so the kill loop below can pick out
                            ' this exact cmd instance by Id among any other cmd processes on the
                            ' machine.
                            Dim cmdProcess As Process = Process.Start(cmdStartInfo)
                            ' Gives the loader 5 seconds to appear before the check below. A
                            ' loader that takes longer to start is reported as missing.
                            System.Threading.Thread.Sleep(5000)
                            ' Writes the name of every running process to the console output. The
                            ' branch chosen below does not depend on this loop.
                            For Each P As Process In Process.GetProcesses()
                                Console.WriteLine(P.ProcessName)
                            Next
                            ' GetProcessesByName takes the name without ".exe". A count of 0 means
                            ' no process of that name was running after the wait.
                            If Process.GetProcessesByName("RAGEPluginHook").Length = 0 Then
                                ' The check failed. The message is shown, nothing is killed, and
                                ' the method returns with the launcher still open.
                                MessageBox.Show("Rage Version was checked but the launcher didn't find RAGEPluginHook.exe, please restart the launcher !", "Oops, what are you trying to do ?", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Else
                                ' A second 5-second wait before the cmd process is closed. A
                                ' successful plugin-loader start therefore keeps the launcher busy
                                ' for about 10 seconds before it exits.
                                System.Threading.Thread.Sleep(5000)
                                ' This inner Try keeps a failure while closing cmd from reaching
                                ' the outer Catch and its message. End below still runs.
                                Try
                                    ' GetProcessesByName matches by name alone, so the loop
                                    ' closes only the cmd process whose id is the one started
                                    ' above. Any exception leaves the loop and is ignored.
                                    For Each proc As Process In System.Diagnostics.Process.GetProcessesByName("cmd")
                                        ' Kill ends only the matched cmd process. The plugin
                                        ' loader it started is a separate process and is not
                                        ' targeted by this call.
                                        If proc.Id = cmdProcess.Id Then proc.Kill()
                                    Next
                                Catch ex As Exception

                                End Try
                                End
                            End If
                        Catch ex As Exception
                            ' The Catch shows this fixed text whatever the exception was. The
                            ' exception object itself is not displayed.
                            MessageBox.Show("Please make sure that you're connected to the Internet and Reset the Client", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    Else
                        ' The store-client start, reached only with cbSteam checked and cbRage
                        ' unchecked.
                        Try
                            ' Both modes start the game through the store client's URL protocol
                            ' with the same id. The selected folder is not passed here, so the
                            ' client starts its own install whichever folder was applied.
                            System.Diagnostics.Process.Start("steam://rungameid/271590")
                            End
                        Catch ex As Exception
                            ' Unlike the plugin-loader branches, this Catch shows the exception's
                            ' own message. End is skipped, so the launcher stays open.
                            MessageBox.Show(ex.Message, "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try

                    End If
                Else
                    ' With cbSteam unchecked, cbRage again chooses the plugin loader. Otherwise
                    ' PlayGTAV.exe in the applied folder is started directly.
                    If cbRage.Checked = True Then
                        Try
                            Dim cmdStartInfo As New ProcessStartInfo
                            cmdStartInfo.FileName = "C:\\Windows\\System32\\cmd.exe"
                            ' This block is identical to the cbSteam plugin-loader block above. So
                            ' with cbRage checked, the state of cbSteam makes no difference to
                            ' what is run in mode 1.
                            cmdStartInfo.WorkingDirectory = _Normal
                            cmdStartInfo.Arguments = "/C RAGEPluginHook.exe"
                            cmdStartInfo.Verb = "runas"
                            cmdStartInfo.UseShellExecute = False
                            cmdStartInfo.WindowStyle = ProcessWindowStyle.Hidden
                            Dim cmdProcess As Process = Process.Start(cmdStartInfo)
                            ' The first 5-second wait. Thread.Sleep blocks the UI thread, so the
                            ' window neither repaints nor responds until the check below.
                            System.Threading.Thread.Sleep(5000)
                            For Each P As Process In Process.GetProcesses()
                                Console.WriteLine(P.ProcessName)
                            Next
                            ' This is the same check as in the cbSteam branch, and it decides
                            ' between the error message and the exit path.
                            If Process.GetProcessesByName("RAGEPluginHook").Length = 0 Then
                                MessageBox.Show("Rage Version was checked but the launcher didn't find RAGEPluginHook.exe, please restart the launcher !", "Oops, what are you trying to do ?", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Else
                                System.Threading.Thread.Sleep(5000)
                                Try
                                    For Each proc As Process In System.Diagnostics.Process.GetProcessesByName("cmd")
                                        ' Matches by Id against the cmd process started in this
                                        ' branch, as in the block above.
                                        If proc.Id = cmdProcess.Id Then proc.Kill()
                                    Next
                                Catch ex As Exception

                                End Try
                                End
                            End If
                        Catch ex As Exception
                            ' The same fixed message as in the other plugin-loader branches.
                            MessageBox.Show("Please make sure that you're connected to the Internet and Reset the Client", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    Else
                        ' The direct start, reached with both cbSteam and cbRage unchecked.
                        Try
                            ' Starts PlayGTAV.exe from the applied folder. If Start throws, the
                            ' error is shown and the launcher stays open; End is reached
                            ' only when Start returns.
                            Process.Start(_Normal & "\PlayGTAV.exe")
                            End
                        Catch ex As Exception
                            ' A PlayGTAV.exe that cannot be started lands here. Its exception text
                            ' is shown, and the launcher stays open.
                            MessageBox.Show(ex.Message, "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    End If
                End If
            ElseIf _Mode = 2 Then
                ' Mode 2 repeats mode 1's four-way choice, using _Modded in place of _Normal for
                ' the working directory and for the direct start.
                If cbSteam.Checked = True Then
                    ' The plugin loader takes precedence over the store client here as well.
                    If cbRage.Checked = True Then
                        Try
                            Dim cmdStartInfo As New ProcessStartInfo
                            cmdStartInfo.FileName = "C:\\Windows\\System32\\cmd.exe"
                            ' The modded folder becomes cmd's working directory, so the
                            ' RAGEPluginHook.exe that runs is the one in that folder.
                            cmdStartInfo.WorkingDirectory = _Modded
                            cmdStartInfo.Arguments = "/C RAGEPluginHook.exe"
                            cmdStartInfo.Verb = "runas"
                            cmdStartInfo.UseShellExecute = False
                            cmdStartInfo.WindowStyle = ProcessWindowStyle.Hidden
                            ' Kept, as above, for the Id match in the kill loop.
                            Dim cmdProcess As Process = Process.Start(cmdStartInfo)
                            System.Threading.Thread.Sleep(5000)
                            For Each P As Process In Process.GetProcesses()
                                Console.WriteLine(P.ProcessName)
                            Next
                            ' The same 5-second existence check as in mode 1.
                            If Process.GetProcessesByName("RAGEPluginHook").Length = 0 Then
                                MessageBox.Show("Rage Version was checked but the launcher didn't find RAGEPluginHook.exe, please restart the launcher !", "Oops, what are you trying to do ?", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Else
                                System.Threading.Thread.Sleep(5000)
                                Try
                                    For Each proc As Process In System.Diagnostics.Process.GetProcessesByName("cmd")
                                        ' Only the cmd process with this Id is killed. Other cmd
                                        ' windows are left alone.
                                        If proc.Id = cmdProcess.Id Then proc.Kill()
                                    Next
                                Catch ex As Exception

                                End Try
                                End
                            End If
                        Catch ex As Exception
                            ' The same fixed error text as in mode 1.
                            MessageBox.Show("Please make sure that you're connected to the Internet and Reset the Client", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    Else
                        Try
                            ' On success, End exits at once and leaves the store client to start
                            ' the game.
                            System.Diagnostics.Process.Start("steam://rungameid/271590")
                            End
                        Catch ex As Exception
                            ' Shows the exception's own message and keeps the launcher open.
                            MessageBox.Show(ex.Message, "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try

                    End If
                Else
                    ' Mode 2 without cbSteam: the plugin loader starts from the modded folder if
                    ' cbRage is checked.
                    If cbRage.Checked = True Then
                        ' Declared before the Try, unlike in the other three plugin-loader
                        ' branches, so the Catch below can see it. It stays Nothing if
                        ' Process.Start throws before returning.
                        Dim cmdProcess As Process = Nothing
                        Try
                            Dim cmdStartInfo As New ProcessStartInfo
                            cmdStartInfo.FileName = "C:\\Windows\\System32\\cmd.exe"
                            cmdStartInfo.WorkingDirectory = _Modded
                            cmdStartInfo.Arguments = "/C RAGEPluginHook.exe"
                            cmdStartInfo.Verb = "runas"
                            cmdStartInfo.UseShellExecute = False
                            cmdStartInfo.WindowStyle = ProcessWindowStyle.Hidden
                            ' Assigned inside the Try. From here on, the Catch can close this
                            ' process by its Id.
                            cmdProcess = Process.Start(cmdStartInfo)
                            System.Threading.Thread.Sleep(5000)
                            For Each P As Process In Process.GetProcesses()
                                Console.WriteLine(P.ProcessName)
                            Next
                            ' The same name-based existence check after the 5-second wait.
                            If Process.GetProcessesByName("RAGEPluginHook").Length = 0 Then
                                MessageBox.Show("Rage Version was checked but the launcher didn't find RAGEPluginHook.exe, please restart the launcher !", "Oops, what are you trying to do ?", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Else
                                System.Threading.Thread.Sleep(5000)
                                Try
                                    For Each proc As Process In System.Diagnostics.Process.GetProcessesByName("cmd")
                                        ' Kills the cmd process started above. End then exits the
                                        ' launcher.
                                        If proc.Id = cmdProcess.Id Then proc.Kill()
                                    Next
                                Catch ex As Exception

                                End Try
                                End
                            End If
                        Catch ex As Exception
                            ' On this path only, a failure also closes the cmd process started
                            ' above, if it started, before the message is shown.
                            Try
                                ' Runs only after a failure in the Try. The loop looks for the cmd
                                ' process started above among all cmd processes.
                                For Each proc As Process In System.Diagnostics.Process.GetProcessesByName("cmd")
                                    ' AndAlso short-circuits, so when Process.Start threw and
                                    ' cmdProcess is Nothing, its Id is never read and nothing is
                                    ' killed.
                                    If cmdProcess IsNot Nothing AndAlso proc.Id = cmdProcess.Id Then proc.Kill()
                                Next
                            Catch ex2 As Exception

                            End Try
                            ' Shown after the cleanup attempt. That cleanup has its own Try, so a
                            ' failure there cannot stop this message.
                            MessageBox.Show("Please make sure that you're connected to the Internet and Reset the Client", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    Else
                        Try
                            ' Same as the mode 1 direct start, using the modded folder.
                            Process.Start(_Modded & "\PlayGTAV.exe")
                            End
                        Catch ex As Exception
                            ' Shows the exception text, for example when PlayGTAV.exe cannot be
                            ' started from the modded folder.
                            MessageBox.Show(ex.Message, "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every change is written to the settings file at once, so the choice survives a restart. It
    ''' is read back in Form1_Shown.
    ''' </summary>
    Private Sub cbAllwaysOnTop_CheckedChanged(sender As Object, e As EventArgs) Handles cbAllwaysOnTop.CheckedChanged
        ' Runs for changes made in code too. Form1_Shown and lblReset_Click set Checked, and each
        ' real change writes the key again.
        If cbAllwaysOnTop.Checked = True Then
            ' TopMost and the stored value change together, so the window and the file agree after
            ' every change.
            Me.TopMost = True
            ' WritePrivateProfileString creates the file if needed. Checking the box while no
            ' settings file exists leaves a file that holds only this key.
            INI_WriteValueToFile("GTA_V_MODDED_LAUNCHER_TOPMOST", "MAIN_TOPMOST", "TRUE", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\ModdedLauncher.Launcher")
        Else
            Me.TopMost = False
            ' FALSE is one of the only two values Form1_Shown recognises, so the next start takes
            ' its FALSE branch.
            INI_WriteValueToFile("GTA_V_MODDED_LAUNCHER_TOPMOST", "MAIN_TOPMOST", "FALSE", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\ModdedLauncher.Launcher")
        End If
    End Sub

    ''' <summary>
    ''' Returns the launcher to its first-run state. It clears the applied mode and both paths,
    ''' locks both radio buttons, and sets every status label back to Firebrick.
    ''' </summary>
    Private Sub lblReset_Click(sender As Object, e As EventArgs) Handles lblReset.Click
        ' On Error Resume Next lets the reset go on past any failing step. For example, DeleteFile
        ' throws when the settings file is already gone, and the reset still ends by opening the
        ' Instructions form and starting the folder setup.
        On Error Resume Next
        lblApply.Enabled = False
        lblApply.Visible = False
        lblApplyStrikeOut.Enabled = True
        lblApplyStrikeOut.Visible = True
        ' Start reads Not Selected until lblApply_Click sets its text back to Start.
        lblStart.Text = "Not Selected"
        ' With _Mode 0, cbRage_CheckedChanged unchecks itself, and lblStart_Click matches neither
        ' mode.
        _Mode = 0
        ' The paths are cleared in memory before the file is deleted. lblNormal_Click and
        ' lblModded_Click then do nothing until a folder is registered again.
        _Normal = Nothing
        _Modded = Nothing
        ' Start is blocked from here until Apply succeeds again.
        _AllowStart = False
        ' Unchecking raises cbAllwaysOnTop_CheckedChanged, which writes FALSE to the settings
        ' file. The file is deleted further down, after that write, so no stale key is left
        ' behind.
        cbAllwaysOnTop.Checked = False
        ' Clears the checkbox on the Instructions default instance, matching the FALSE default
        ' that Form1_Shown applies.
        Instructions.cbAllwaysOnTop.Checked = False
        ' cbSteam is cleared, so after the next Apply, Start uses the direct or plugin-loader path
        ' unless the box is checked again.
        cbSteam.Checked = False
        ' If rbNormal was checked, this raises rbNormal_CheckedChanged, which shows and enables
        ' lblApply again and hides the strike-out set above. The same holds for rbModded two lines
        ' down.
        rbNormal.Checked = False
        ' Stays disabled until Normal() or ChangeNormal() registers a folder and enables it.
        rbNormal.Enabled = False
        rbModded.Checked = False
        ' The same rule for the modded radio button, which Modded() or ChangeModded() re-enables.
        rbModded.Enabled = False
        ' The text and the Firebrick colour together mark the path as unset.
        lblNormal.Text = "Not Selected"
        lblNormal.ForeColor = Color.Firebrick
        lblModded.Text = "Not Selected"
        lblModded.ForeColor = Color.Firebrick
        ' Both file-status labels return to their not-found state. lblApply_Click, and for lblRage
        ' also cbRage_CheckedChanged, turn them green again.
        lblGTAVLauncher.Text = "GTAVLauncher.exe not found"
        lblGTAVLauncher.ForeColor = Color.Firebrick
        lblRage.Text = "RAGEPluginHook.exe not found"
        lblRage.ForeColor = Color.Firebrick
        ' The delete comes after every control change above that could write to the settings file.
        My.Computer.FileSystem.DeleteFile(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\ModdedLauncher.Launcher")
        ' Show, not ShowDialog, so the instructions stay open beside the folder dialogs that
        ' Normal() opens next.
        Instructions.Show()
        ' A reset restarts the same two-step folder setup as a first run.
        Normal()
    End Sub

    ''' <summary>
    ''' Applies the checked folder. It sets _Mode to 1 or 2, enables Start, and shows the applied
    ''' state on the status labels.
    ''' </summary>
    Private Sub lblApply_Click(sender As Object, e As EventArgs) Handles lblApply.Click
        ' The radio buttons exclude each other, so at most one of the two tests can be true. With
        ' neither checked, control reaches the final Else.
        If rbNormal.Checked = True Then
            ' Apply needs GTAVLauncher.exe in the selected folder. If the file is gone, nothing
            ' changes and no message is shown.
            If My.Computer.FileSystem.FileExists(_Normal & "\GTAVLauncher.exe") = True Then
                ' This handler only ever turns the plugin-loader label green. Setting it back to
                ' "not found" happens only in lblReset_Click.
                If My.Computer.FileSystem.FileExists(_Normal & "\RAGEPluginHook.exe") = True Then
                    ' Only the label turns green here. The cbRage box itself is left as it is.
                    lblRage.Text = "RAGEPluginHook.exe found"
                    lblRage.ForeColor = _greenColor
                End If
                ' Reached only after the GTAVLauncher.exe test above passed, so this label is
                ' green only for an applied folder.
                lblGTAVLauncher.Text = "GTAVLauncher.exe found"
                lblGTAVLauncher.ForeColor = _greenColor
                ' Apply is replaced by its struck-out version, so the same choice cannot be
                ' applied twice without checking a radio button again.
                lblApply.Visible = False
                lblApply.Enabled = False
                lblApplyStrikeOut.Visible = True
                lblApplyStrikeOut.Enabled = True
                ' Mode 1 makes lblStart_Click and cbRage_CheckedChanged use _Normal.
                _Mode = 1
                ' Both radio buttons are disabled once a folder is applied. The choice stays
                ' locked until lblReset_Click re-enables them.
                rbNormal.Enabled = False
                ' Both buttons are disabled, not just the one left unchosen, so neither can be
                ' clicked to bring Apply back.
                rbModded.Enabled = False
                lblStart.Text = "Start"
                ' This is the only place that sets True. lblStart_Click tests it before anything
                ' else.
                _AllowStart = True
                ' pbBar and the strike-out turn Firebrick to show that the choice is locked. The
                ' radio-button handlers turn pbBar green again.
                pbBar.BackColor = Color.Firebrick
                lblApplyStrikeOut.BackColor = Color.Firebrick
            End If
        Else
            ' Reached only when rbNormal is unchecked.
            If rbModded.Checked = True Then
                ' The same GTAVLauncher.exe requirement, tested in the modded folder.
                If My.Computer.FileSystem.FileExists(_Modded & "\GTAVLauncher.exe") = True Then
                    If My.Computer.FileSystem.FileExists(_Modded & "\RAGEPluginHook.exe") = True Then
                        lblRage.Text = "RAGEPluginHook.exe found"
                        lblRage.ForeColor = _greenColor
                    End If
                    lblGTAVLauncher.Text = "GTAVLauncher.exe found"
                    lblGTAVLauncher.ForeColor = _greenColor
                    lblApply.Visible = False
                    lblApply.Enabled = False
                    lblApplyStrikeOut.Visible = True
                    lblApplyStrikeOut.Enabled = True
                    ' Mode 2 points lblStart_Click and cbRage_CheckedChanged at _Modded.
                    _Mode = 2
                    rbNormal.Enabled = False
                    rbModded.Enabled = False
                    lblStart.Text = "Start"
                    ' The same Start gate as in mode 1.
                    _AllowStart = True
                    pbBar.BackColor = Color.Firebrick
                    lblApplyStrikeOut.BackColor = Color.Firebrick
                End If
            Else
                ' With neither radio button checked, Apply only sets the mode to 0 and leaves
                ' _AllowStart as it was.
                _Mode = 0
            End If

        End If

    End Sub

    ''' <summary>
    ''' The box stays checked only when the applied folder holds RAGEPluginHook.exe. With no folder
    ''' applied (_Mode 0) it always unchecks itself.
    ''' </summary>
    Private Sub cbRage_CheckedChanged(sender As Object, e As EventArgs) Handles cbRage.CheckedChanged
        ' Only checking is handled. Unchecking does nothing, and lblRage keeps whatever text it
        ' had.
        If cbRage.Checked = True Then
            ' The test uses the folder of the applied mode, so checking the box before Apply
            ' always ends in the final Else and clears it.
            If _Mode = 1 Then
                ' RAGEPluginHook.exe in the original folder lets the box stay checked and turns
                ' the label green.
                If My.Computer.FileSystem.FileExists(_Normal & "\RAGEPluginHook.exe") = True Then
                    lblRage.Text = "RAGEPluginHook.exe found"
                    lblRage.ForeColor = _greenColor
                Else
                    ' Unchecking raises this handler again, but with Checked False it does
                    ' nothing, so there is no loop.
                    cbRage.Checked = False
                End If
            ElseIf _Mode = 2 Then
                ' The same test against the modded folder.
                If My.Computer.FileSystem.FileExists(_Modded & "\RAGEPluginHook.exe") = True Then
                    lblRage.Text = "RAGEPluginHook.exe found"
                    lblRage.ForeColor = _greenColor
                Else
                    ' The file is missing from the modded folder, so the box is cleared.
                    cbRage.Checked = False
                End If
            Else
                ' With _Mode 0 nothing is applied yet, so the box is cleared at once.
                cbRage.Checked = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both check and uncheck. Checking one radio button unchecks the
    ''' other, so both handlers run, and they do the same thing.
    ''' </summary>
    Private Sub rbNormal_CheckedChanged(sender As Object, e As EventArgs) Handles rbNormal.CheckedChanged
        lblApply.Visible = True
        lblApply.Enabled = True
        lblApplyStrikeOut.Visible = False
        lblApplyStrikeOut.Enabled = False
        ' A green Apply and a green pbBar mark a pending choice. lblApply_Click turns pbBar
        ' Firebrick once the choice is applied.
        lblApply.BackColor = _greenColor
        pbBar.BackColor = _greenColor
    End Sub

    ''' <summary>
    ''' Mirrors rbNormal_CheckedChanged with the same six assignments.
    ''' </summary>
    Private Sub rbModded_CheckedChanged(sender As Object, e As EventArgs) Handles rbModded.CheckedChanged
        lblApply.Visible = True
        lblApply.Enabled = True
        lblApplyStrikeOut.Visible = False
        lblApplyStrikeOut.Enabled = False
        lblApply.BackColor = _greenColor
        pbBar.BackColor = _greenColor
    End Sub

    Private Sub lblHowToUse_Click(sender As Object, e As EventArgs) Handles lblHowToUse.Click
        ' Shows the default instance whose settings Form1_Shown restores.
        Instructions.Show()
    End Sub

    ''' <summary>
    ''' Opens the registered folder through the shell, which shows it in a file window.
    ''' </summary>
    Private Sub lblNormal_Click(sender As Object, e As EventArgs) Handles lblNormal.Click
        ' An empty path also counts as Nothing here, so the click does nothing until a folder is
        ' registered.
        If Not _Normal = Nothing Then
            ' Opens whatever path was registered last, so after ChangeNormal this opens the new
            ' folder.
            Process.Start(_Normal)
        End If
    End Sub

    Private Sub lblModded_Click(sender As Object, e As EventArgs) Handles lblModded.Click
        If Not _Modded = Nothing Then
            ' The same for the modded folder, using the path ChangeModded or Modded() stored last.
            Process.Start(_Modded)
        End If
    End Sub

    ''' <summary>
    ''' Clicking the caption selects the radio button only once a folder is registered, because
    ''' rbNormal starts disabled.
    ''' </summary>
    Private Sub lblNormalClick_Click(sender As Object, e As EventArgs) Handles lblNormalClick.Click
        If rbNormal.Enabled = True Then
            ' Setting Checked raises rbNormal_CheckedChanged, which shows Apply in green.
            rbNormal.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Same as lblNormalClick_Click, for the modded folder.
    ''' </summary>
    Private Sub lblModdedClick_Click(sender As Object, e As EventArgs) Handles lblModdedClick.Click
        If rbModded.Enabled = True Then
            ' Raises rbModded_CheckedChanged in the same way.
            rbModded.Checked = True
        End If
    End Sub

    Private Sub lblChangeNormal_Click(sender As Object, e As EventArgs) Handles lblChangeNormal.Click
        ' The folder dialog is modal, so this click handler returns only after ChangeNormal and
        ' all its retries have finished.
        ChangeNormal()
    End Sub

    Private Sub lblChangeModded_Click(sender As Object, e As EventArgs) Handles lblChangeModded.Click
        ' The same for the modded folder.
        ChangeModded()
    End Sub

    ''' <summary>
    ''' Re-selects and re-checks the original folder only. Unlike Normal(), it does not continue to
    ''' the modded folder, and Cancel just ends it.
    ''' </summary>
    Sub ChangeNormal()
        ' Set before the dialog, so the label stays green through every retry. Only success or the
        ' final Else turns it back.
        lblChangeNormal.ForeColor = _greenColor
        ' Clearing the path first is what makes Cancel detectable below. ShowDialog's result is
        ' ignored, and a cancelled dialog leaves SelectedPath as Nothing.
        SearchForNormal.SelectedPath = Nothing
        ' The same description as in Normal(), so both flows show the same prompt.
        SearchForNormal.Description = "Select the Original GTA V Folder!"
        ' The dialog result is not checked. Cancel and an empty OK both land in the Else branch at
        ' the end, which only resets the label colour.
        SearchForNormal.ShowDialog()
        ' Also true when the user picks the current folder again. That folder is then checked and
        ' saved once more.
        If Not SearchForNormal.SelectedPath = Nothing Then
            ' The progress labels are shared with Normal(), since both methods use lblCheckNormal.
            lblCheckNormal.Visible = True
            lblFilecheckNormal.Visible = True
            ' The same 24-file list and order as in Normal().
            If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\GTAVLauncher.exe") = True Then
                lblFilecheckNormal.Visible = False
                lblCheckNormal.Visible = False
                lblCheckNormal.Text = "0/24"
                ' A rejected folder reopens the dialog with the label still green. The previous
                ' registration is untouched, because only the success branch writes anything.
                ChangeNormal()
            Else

                ' The first 50 ms wait, after GTAVLauncher.exe passed.
                System.Threading.Thread.Sleep(50)
                lblCheckNormal.Text = "1/24"
                If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64a.rpf") = True Then
                    lblFilecheckNormal.Visible = False
                    lblCheckNormal.Visible = False
                    lblCheckNormal.Text = "0/24"
                    ChangeNormal()
                Else
                    System.Threading.Thread.Sleep(50)
                    lblCheckNormal.Text = "2/24"
                    ' x64b.rpf is file 3. A rejection here comes after 2 files passed and 100 ms.
                    If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64b.rpf") = True Then
                        lblFilecheckNormal.Visible = False
                        lblCheckNormal.Visible = False
                        lblCheckNormal.Text = "0/24"
                        ChangeNormal()
                    Else
                        System.Threading.Thread.Sleep(50)
                        lblCheckNormal.Text = "3/24"
                        If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64c.rpf") = True Then
                            lblFilecheckNormal.Visible = False
                            lblCheckNormal.Visible = False
                            lblCheckNormal.Text = "0/24"
                            ChangeNormal()
                        Else
                            System.Threading.Thread.Sleep(50)
                            lblCheckNormal.Text = "4/24"
                            If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64d.rpf") = True Then
                                lblFilecheckNormal.Visible = False
                                lblCheckNormal.Visible = False
                                lblCheckNormal.Text = "0/24"
                                ChangeNormal()
                            Else
                                System.Threading.Thread.Sleep(50)
                                lblCheckNormal.Text = "5/24"
                                If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64e.rpf") = True Then
                                    lblFilecheckNormal.Visible = False
                                    lblCheckNormal.Visible = False
                                    lblCheckNormal.Text = "0/24"
                                    ChangeNormal()
                                Else
                                    System.Threading.Thread.Sleep(50)
                                    lblCheckNormal.Text = "6/24"
                                    ' x64f.rpf is file 7. Passing it brings the counter to 7/24
                                    ' and the wait to 350 ms.
                                    If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64f.rpf") = True Then
                                        lblFilecheckNormal.Visible = False
                                        lblCheckNormal.Visible = False
                                        lblCheckNormal.Text = "0/24"
                                        ChangeNormal()
                                    Else
                                        System.Threading.Thread.Sleep(50)
                                        lblCheckNormal.Text = "7/24"
                                        If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64g.rpf") = True Then
                                            lblFilecheckNormal.Visible = False
                                            lblCheckNormal.Visible = False
                                            lblCheckNormal.Text = "0/24"
                                            ChangeNormal()
                                        Else
                                            System.Threading.Thread.Sleep(50)
                                            lblCheckNormal.Text = "8/24"
                                            If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64h.rpf") = True Then
                                                lblFilecheckNormal.Visible = False
                                                lblCheckNormal.Visible = False
                                                lblCheckNormal.Text = "0/24"
                                                ChangeNormal()
                                            Else
                                                System.Threading.Thread.Sleep(50)
                                                lblCheckNormal.Text = "9/24"
                                                If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64i.rpf") = True Then
                                                    lblFilecheckNormal.Visible = False
                                                    lblCheckNormal.Visible = False
                                                    lblCheckNormal.Text = "0/24"
                                                    ChangeNormal()
                                                Else
                                                    System.Threading.Thread.Sleep(50)
                                                    lblCheckNormal.Text = "10/24"
                                                    ' x64j.rpf is the eleventh file. Half of the 24
                                                    ' files have passed once the next one, x64k.rpf,
                                                    ' succeeds.
                                                    If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64j.rpf") = True Then
                                                        lblFilecheckNormal.Visible = False
                                                        lblCheckNormal.Visible = False
                                                        lblCheckNormal.Text = "0/24"
                                                        ChangeNormal()
                                                    Else
                                                        System.Threading.Thread.Sleep(50)
                                                        lblCheckNormal.Text = "11/24"
                                                        If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64k.rpf") = True Then
                                                            lblFilecheckNormal.Visible = False
                                                            lblCheckNormal.Visible = False
                                                            lblCheckNormal.Text = "0/24"
                                                            ChangeNormal()
                                                        Else
                                                            System.Threading.Thread.Sleep(50)
                                                            lblCheckNormal.Text = "12/24"
                                                            If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64l.rpf") = True Then
                                                                lblFilecheckNormal.Visible = False
                                                                lblCheckNormal.Visible = False
                                                                lblCheckNormal.Text = "0/24"
                                                                ChangeNormal()
                                                            Else
                                                                System.Threading.Thread.Sleep(50)
                                                                lblCheckNormal.Text = "13/24"
                                                                If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64m.rpf") = True Then
                                                                    lblFilecheckNormal.Visible = False
                                                                    lblCheckNormal.Visible = False
                                                                    lblCheckNormal.Text = "0/24"
                                                                    ChangeNormal()
                                                                Else
                                                                    System.Threading.Thread.Sleep(50)
                                                                    lblCheckNormal.Text = "14/24"
                                                                    ' This is file 15. A folder missing only x64n.rpf is
                                                                    ' rejected after 14 × 50 = 700 ms.
                                                                    If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64n.rpf") = True Then
                                                                        lblFilecheckNormal.Visible = False
                                                                        lblCheckNormal.Visible = False
                                                                        lblCheckNormal.Text = "0/24"
                                                                        ChangeNormal()
                                                                    Else
                                                                        System.Threading.Thread.Sleep(50)
                                                                        lblCheckNormal.Text = "15/24"
                                                                        If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64o.rpf") = True Then
                                                                            lblFilecheckNormal.Visible = False
                                                                            lblCheckNormal.Visible = False
                                                                            lblCheckNormal.Text = "0/24"
                                                                            ChangeNormal()
                                                                        Else
                                                                            System.Threading.Thread.Sleep(50)
                                                                            lblCheckNormal.Text = "16/24"
                                                                            If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64p.rpf") = True Then
                                                                                lblFilecheckNormal.Visible = False
                                                                                lblCheckNormal.Visible = False
                                                                                lblCheckNormal.Text = "0/24"
                                                                                ChangeNormal()
                                                                            Else
                                                                                System.Threading.Thread.Sleep(50)
                                                                                lblCheckNormal.Text = "17/24"
                                                                                If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64q.rpf") = True Then
                                                                                    lblFilecheckNormal.Visible = False
                                                                                    lblCheckNormal.Visible = False
                                                                                    lblCheckNormal.Text = "0/24"
                                                                                    ChangeNormal()
                                                                                Else
                                                                                    System.Threading.Thread.Sleep(50)
                                                                                    lblCheckNormal.Text = "18/24"
                                                                                    ' x64r.rpf is file 19. The counter shows 18/24
                                                                                    ' during this test.
                                                                                    If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64r.rpf") = True Then
                                                                                        lblFilecheckNormal.Visible = False
                                                                                        lblCheckNormal.Visible = False
                                                                                        lblCheckNormal.Text = "0/24"
                                                                                        ChangeNormal()
                                                                                    Else
                                                                                        System.Threading.Thread.Sleep(50)
                                                                                        lblCheckNormal.Text = "19/24"
                                                                                        If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64s.rpf") = True Then
                                                                                            lblFilecheckNormal.Visible = False
                                                                                            lblCheckNormal.Visible = False
                                                                                            lblCheckNormal.Text = "0/24"
                                                                                            ChangeNormal()
                                                                                        Else
                                                                                            System.Threading.Thread.Sleep(50)
                                                                                            lblCheckNormal.Text = "20/24"
                                                                                            If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64t.rpf") = True Then
                                                                                                lblFilecheckNormal.Visible = False
                                                                                                lblCheckNormal.Visible = False
                                                                                                lblCheckNormal.Text = "0/24"
                                                                                                ChangeNormal()
                                                                                            Else
                                                                                                System.Threading.Thread.Sleep(50)
                                                                                                lblCheckNormal.Text = "21/24"
                                                                                                If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64u.rpf") = True Then
                                                                                                    lblFilecheckNormal.Visible = False
                                                                                                    lblCheckNormal.Visible = False
                                                                                                    lblCheckNormal.Text = "0/24"
                                                                                                    ChangeNormal()
                                                                                                Else
                                                                                                    System.Threading.Thread.Sleep(50)
                                                                                                    lblCheckNormal.Text = "22/24"
                                                                                                    ' This is file 23, and only x64w.rpf follows.
                                                                                                    If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64v.rpf") = True Then
                                                                                                        lblFilecheckNormal.Visible = False
                                                                                                        lblCheckNormal.Visible = False
                                                                                                        lblCheckNormal.Text = "0/24"
                                                                                                        ChangeNormal()
                                                                                                    Else
                                                                                                        System.Threading.Thread.Sleep(50)
                                                                                                        lblCheckNormal.Text = "23/24"
                                                                                                        ' The last file. Its success branch is the only
                                                                                                        ' place in ChangeNormal that writes the settings
                                                                                                        ' file.
                                                                                                        If Not My.Computer.FileSystem.FileExists(SearchForNormal.SelectedPath & "\x64w.rpf") = True Then
                                                                                                            lblFilecheckNormal.Visible = False
                                                                                                            lblCheckNormal.Visible = False
                                                                                                            lblCheckNormal.Text = "0/24"
                                                                                                            ChangeNormal()
                                                                                                        Else
                                                                                                            ' The 24th sleep, which completes the 1200 ms total.
                                                                                                            System.Threading.Thread.Sleep(50)
                                                                                                            lblCheckNormal.Text = "24/24"
                                                                                                            ' The label changes only after the full check, so a
                                                                                                            ' rejected folder never appears in it.
                                                                                                            lblNormal.Text = SearchForNormal.SelectedPath
                                                                                                            lblNormal.ForeColor = _greenColor
                                                                                                            ' Writes the same NORMAL key as Normal(), replacing
                                                                                                            ' the earlier path.
                                                                                                            INI_WriteValueToFile("GTA_V_MODDED_LAUNCHER_PATHS", "NORMAL", SearchForNormal.SelectedPath, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\ModdedLauncher.Launcher")
                                                                                                            ' This also re-enables rbNormal after lblApply_Click
                                                                                                            ' disabled it, so the original folder can be checked
                                                                                                            ' again while the applied mode stays as it is.
                                                                                                            rbNormal.Enabled = True
                                                                                                            ' lblStart_Click reads _Normal when it is clicked. A
                                                                                                            ' folder changed after Apply is therefore the one
                                                                                                            ' started, without pressing Apply again.
                                                                                                            _Normal = SearchForNormal.SelectedPath
                                                                                                            ' The (Change) label turns green while its dialog is
                                                                                                            ' open and goes back to Firebrick when a folder is
                                                                                                            ' accepted or the dialog is cancelled.
                                                                                                            lblChangeNormal.ForeColor = Color.Firebrick
                                                                                                            ' The same success message as in Normal(). The
                                                                                                            ' counter shows 24/24 until the message is
                                                                                                            ' dismissed.
                                                                                                            MessageBox.Show("24/24 Files scanned. The Folder '" & _Normal & "' was successfully added.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                                                                                            lblFilecheckNormal.Visible = False
                                                                                                            lblCheckNormal.Visible = False
                                                                                                            ' The counter is reset for the next check.
                                                                                                            lblCheckNormal.Text = "0/24"
                                                                                                        End If
                                                                                                    End If
                                                                                                End If
                                                                                            End If
                                                                                        End If
                                                                                    End If
                                                                                End If
                                                                            End If
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Else
            ' Reached on Cancel or an empty selection. The saved path and _Normal stay as they
            ' were.
            lblChangeNormal.ForeColor = Color.Firebrick
        End If
    End Sub
    ''' <summary>
    ''' Same flow as ChangeNormal for the modded folder. It writes the MODDED key and sets _Modded,
    ''' and Cancel only resets the label colour.
    ''' </summary>
    Sub ChangeModded()
        ' The label is green for the whole dialog and its retries, as in ChangeNormal.
        lblChangeModded.ForeColor = _greenColor
        SearchForModded.SelectedPath = Nothing
        ' Uses SearchForModded, so the original-folder dialog keeps its own state.
        SearchForModded.Description = "Select the Modded GTA V Folder!"
        ' As in ChangeNormal, the result is ignored, and a cleared SelectedPath stands for Cancel.
        SearchForModded.ShowDialog()
        ' Empty after Cancel, because the path was cleared before the dialog opened.
        If Not SearchForModded.SelectedPath = Nothing Then
            lblFilecheckModded.Visible = True
            lblCheckModded.Visible = True
            ' The first of the 24 files, checked in the same order as in Modded().
            If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\GTAVLauncher.exe") = True Then
                lblFilecheckModded.Visible = False
                lblCheckModded.Visible = False
                lblCheckModded.Text = "0/24"
                ' A rejection reopens the dialog. The old MODDED key and _Modded stay as they
                ' were.
                ChangeModded()
            Else
                System.Threading.Thread.Sleep(50)
                lblCheckModded.Text = "1/24"
                ' x64a.rpf is file 2. The counter shows 1/24 while it is tested.
                If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64a.rpf") = True Then
                    lblFilecheckModded.Visible = False
                    lblCheckModded.Visible = False
                    lblCheckModded.Text = "0/24"
                    ChangeModded()
                Else
                    System.Threading.Thread.Sleep(50)
                    lblCheckModded.Text = "2/24"
                    If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64b.rpf") = True Then
                        lblFilecheckModded.Visible = False
                        lblCheckModded.Visible = False
                        lblCheckModded.Text = "0/24"
                        ChangeModded()
                    Else
                        System.Threading.Thread.Sleep(50)
                        lblCheckModded.Text = "3/24"
                        ' x64c.rpf is file 4. A rejection here comes after 150 ms.
                        If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64c.rpf") = True Then
                            lblFilecheckModded.Visible = False
                            lblCheckModded.Visible = False
                            lblCheckModded.Text = "0/24"
                            ChangeModded()
                        Else
                            System.Threading.Thread.Sleep(50)
                            lblCheckModded.Text = "4/24"
                            If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64d.rpf") = True Then
                                lblFilecheckModded.Visible = False
                                lblCheckModded.Visible = False
                                lblCheckModded.Text = "0/24"
                                ChangeModded()
                            Else
                                System.Threading.Thread.Sleep(50)
                                lblCheckModded.Text = "5/24"
                                ' x64e.rpf is file 6. Passing it brings the wait to 300 ms.
                                If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64e.rpf") = True Then
                                    lblFilecheckModded.Visible = False
                                    lblCheckModded.Visible = False
                                    lblCheckModded.Text = "0/24"
                                    ChangeModded()
                                Else
                                    System.Threading.Thread.Sleep(50)
                                    lblCheckModded.Text = "6/24"
                                    If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64f.rpf") = True Then
                                        lblFilecheckModded.Visible = False
                                        lblCheckModded.Visible = False
                                        lblCheckModded.Text = "0/24"
                                        ChangeModded()
                                    Else
                                        System.Threading.Thread.Sleep(50)
                                        lblCheckModded.Text = "7/24"
                                        If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64g.rpf") = True Then
                                            lblFilecheckModded.Visible = False
                                            lblCheckModded.Visible = False
                                            lblCheckModded.Text = "0/24"
                                            ChangeModded()
                                        Else
                                            System.Threading.Thread.Sleep(50)
                                            lblCheckModded.Text = "8/24"
                                            If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64h.rpf") = True Then
                                                lblFilecheckModded.Visible = False
                                                lblCheckModded.Visible = False
                                                lblCheckModded.Text = "0/24"
                                                ChangeModded()
                                            Else
                                                System.Threading.Thread.Sleep(50)
                                                lblCheckModded.Text = "9/24"
                                                ' This is file 10. A failure here shows 9/24 before
                                                ' the reset.
                                                If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64i.rpf") = True Then
                                                    lblFilecheckModded.Visible = False
                                                    lblCheckModded.Visible = False
                                                    lblCheckModded.Text = "0/24"
                                                    ChangeModded()
                                                Else
                                                    System.Threading.Thread.Sleep(50)
                                                    lblCheckModded.Text = "10/24"
                                                    If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64j.rpf") = True Then
                                                        lblFilecheckModded.Visible = False
                                                        lblCheckModded.Visible = False
                                                        lblCheckModded.Text = "0/24"
                                                        ChangeModded()
                                                    Else
                                                        System.Threading.Thread.Sleep(50)
                                                        lblCheckModded.Text = "11/24"
                                                        If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64k.rpf") = True Then
                                                            lblFilecheckModded.Visible = False
                                                            lblCheckModded.Visible = False
                                                            lblCheckModded.Text = "0/24"
                                                            ChangeModded()
                                                        Else
                                                            System.Threading.Thread.Sleep(50)
                                                            lblCheckModded.Text = "12/24"
                                                            If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64l.rpf") = True Then
                                                                lblFilecheckModded.Visible = False
                                                                lblCheckModded.Visible = False
                                                                lblCheckModded.Text = "0/24"
                                                                ChangeModded()
                                                            Else
                                                                System.Threading.Thread.Sleep(50)
                                                                lblCheckModded.Text = "13/24"
                                                                ' x64m.rpf is file 14. Thirteen files have passed
                                                                ' when it is tested.
                                                                If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64m.rpf") = True Then
                                                                    lblFilecheckModded.Visible = False
                                                                    lblCheckModded.Visible = False
                                                                    lblCheckModded.Text = "0/24"
                                                                    ChangeModded()
                                                                Else
                                                                    System.Threading.Thread.Sleep(50)
                                                                    lblCheckModded.Text = "14/24"
                                                                    If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64n.rpf") = True Then
                                                                        lblFilecheckModded.Visible = False
                                                                        lblCheckModded.Visible = False
                                                                        lblCheckModded.Text = "0/24"
                                                                        ChangeModded()
                                                                    Else
                                                                        System.Threading.Thread.Sleep(50)
                                                                        lblCheckModded.Text = "15/24"
                                                                        If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64o.rpf") = True Then
                                                                            lblFilecheckModded.Visible = False
                                                                            lblCheckModded.Visible = False
                                                                            lblCheckModded.Text = "0/24"
                                                                            ChangeModded()
                                                                        Else
                                                                            System.Threading.Thread.Sleep(50)
                                                                            lblCheckModded.Text = "16/24"
                                                                            If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64p.rpf") = True Then
                                                                                lblFilecheckModded.Visible = False
                                                                                lblCheckModded.Visible = False
                                                                                lblCheckModded.Text = "0/24"
                                                                                ChangeModded()
                                                                            Else
                                                                                System.Threading.Thread.Sleep(50)
                                                                                lblCheckModded.Text = "17/24"
                                                                                ' This is file 18. By the time this test runs, 17 ×
                                                                                ' 50 = 850 ms have passed.
                                                                                If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64q.rpf") = True Then
                                                                                    lblFilecheckModded.Visible = False
                                                                                    lblCheckModded.Visible = False
                                                                                    lblCheckModded.Text = "0/24"
                                                                                    ChangeModded()
                                                                                Else
                                                                                    System.Threading.Thread.Sleep(50)
                                                                                    lblCheckModded.Text = "18/24"
                                                                                    If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64r.rpf") = True Then
                                                                                        lblFilecheckModded.Visible = False
                                                                                        lblCheckModded.Visible = False
                                                                                        lblCheckModded.Text = "0/24"
                                                                                        ChangeModded()
                                                                                    Else
                                                                                        System.Threading.Thread.Sleep(50)
                                                                                        lblCheckModded.Text = "19/24"
                                                                                        ' x64s.rpf is file 20. Passing it advances the
                                                                                        ' counter to 20/24.
                                                                                        If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64s.rpf") = True Then
                                                                                            lblFilecheckModded.Visible = False
                                                                                            lblCheckModded.Visible = False
                                                                                            lblCheckModded.Text = "0/24"
                                                                                            ChangeModded()
                                                                                        Else
                                                                                            System.Threading.Thread.Sleep(50)
                                                                                            lblCheckModded.Text = "20/24"
                                                                                            If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64t.rpf") = True Then
                                                                                                lblFilecheckModded.Visible = False
                                                                                                lblCheckModded.Visible = False
                                                                                                lblCheckModded.Text = "0/24"
                                                                                                ChangeModded()
                                                                                            Else
                                                                                                System.Threading.Thread.Sleep(50)
                                                                                                lblCheckModded.Text = "21/24"
                                                                                                ' x64u.rpf is file 22, and two files remain after
                                                                                                ' it.
                                                                                                If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64u.rpf") = True Then
                                                                                                    lblFilecheckModded.Visible = False
                                                                                                    lblCheckModded.Visible = False
                                                                                                    lblCheckModded.Text = "0/24"
                                                                                                    ChangeModded()
                                                                                                Else
                                                                                                    System.Threading.Thread.Sleep(50)
                                                                                                    lblCheckModded.Text = "22/24"
                                                                                                    If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64v.rpf") = True Then
                                                                                                        lblFilecheckModded.Visible = False
                                                                                                        lblCheckModded.Visible = False
                                                                                                        lblCheckModded.Text = "0/24"
                                                                                                        ChangeModded()
                                                                                                    Else
                                                                                                        System.Threading.Thread.Sleep(50)
                                                                                                        lblCheckModded.Text = "23/24"
                                                                                                        ' The last file. Success writes the MODDED key
                                                                                                        ' below.
                                                                                                        If Not My.Computer.FileSystem.FileExists(SearchForModded.SelectedPath & "\x64w.rpf") = True Then
                                                                                                            lblFilecheckModded.Visible = False
                                                                                                            lblCheckModded.Visible = False
                                                                                                            lblCheckModded.Text = "0/24"
                                                                                                            ChangeModded()
                                                                                                        Else
                                                                                                            ' The 24th sleep, 1200 ms in total.
                                                                                                            System.Threading.Thread.Sleep(50)
                                                                                                            lblCheckModded.Text = "24/24"
                                                                                                            lblModded.Text = SearchForModded.SelectedPath
                                                                                                            lblModded.ForeColor = _greenColor
                                                                                                            ' Replaces the MODDED key that Modded() or an
                                                                                                            ' earlier ChangeModded wrote.
                                                                                                            INI_WriteValueToFile("GTA_V_MODDED_LAUNCHER_PATHS", "MODDED", SearchForModded.SelectedPath, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\ModdedLauncher.Launcher")
                                                                                                            ' Re-enables rbModded even after Apply disabled it,
                                                                                                            ' as ChangeNormal does for rbNormal.
                                                                                                            rbModded.Enabled = True
                                                                                                            ' Like _Normal, the new path is used by the next
                                                                                                            ' Start click without another Apply.
                                                                                                            _Modded = SearchForModded.SelectedPath
                                                                                                            ' The label goes back to Firebrick once the folder
                                                                                                            ' is accepted, before the message appears.
                                                                                                            lblChangeModded.ForeColor = Color.Firebrick
                                                                                                            ' A modal message. The counter stays at 24/24 until
                                                                                                            ' it is dismissed.
                                                                                                            MessageBox.Show("24/24 Files scanned. The Folder '" & _Modded & "' was successfully added.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                                                                                            lblFilecheckModded.Visible = False
                                                                                                            lblCheckModded.Visible = False
                                                                                                            ' The counter is reset for the next check.
                                                                                                            lblCheckModded.Text = "0/24"
                                                                                                        End If
                                                                                                    End If
                                                                                                End If
                                                                                            End If
                                                                                        End If
                                                                                    End If
                                                                                End If
                                                                            End If
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Else
            ' Reached on Cancel or an empty selection. The saved path and _Modded stay as they
            ' were.
            lblChangeModded.ForeColor = Color.Firebrick
        End If
    End Sub

    ''' <summary>
    ''' Closing the main window ends the whole process, including any other forms still open, such
    ''' as Instructions.
    ''' </summary>
    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        End
    End Sub
End Class
