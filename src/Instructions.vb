''' <summary>
''' How-to-use window. Form1 shows and hides its default instance and restores its always-on-top
''' choice from the settings file.
''' </summary>
Public Class Instructions
    ''' <summary>
    ''' Hides rather than closes, so the default instance that Form1 shows again is kept.
    ''' </summary>
    Private Sub lblClose_Click(sender As Object, e As EventArgs) Handles lblClose.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Like Form1's own check box, every change is written to the settings file at once, under the
    ''' INSTRUCTIONS_TOPMOST key that Form1_Shown reads back.
    ''' </summary>
    Private Sub cbAllwaysOnTop_CheckedChanged(sender As Object, e As EventArgs) Handles cbAllwaysOnTop.CheckedChanged
        If cbAllwaysOnTop.Checked = True Then
            Me.TopMost = True
            Form1.INI_WriteValueToFile("GTA_V_MODDED_LAUNCHER_TOPMOST", "INSTRUCTIONS_TOPMOST", "TRUE", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\ModdedLauncher.Launcher")
        Else
            Me.TopMost = False
            Form1.INI_WriteValueToFile("GTA_V_MODDED_LAUNCHER_TOPMOST", "INSTRUCTIONS_TOPMOST", "FALSE", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\ModdedLauncher.Launcher")
        End If
    End Sub
End Class
