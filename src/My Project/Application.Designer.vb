Namespace My
    ''' <summary>
    ''' The application framework's start: the main form is the Form1 default instance, the one
    ''' that frmNewVersion brings back with Form1.Show().
    ''' </summary>
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.GalneTro.Form1
        End Sub
    End Class
End Namespace
