''' <summary>
''' A form that draws its labels over a background image, opens a web page from one label, and
''' returns to Form1 when closed.
''' </summary>
Public Class frmNewVersion
    Private Sub frmNewVersion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Parenting the labels to the picture box lets any transparent label background show the
        ' image rather than the form.
        lblHeader.Parent = pbBackground
        lblClose.Parent = pbBackground
        lblVersion.Parent = pbBackground
    End Sub
    Private Sub lblUpdates_Click(sender As Object, e As EventArgs) Handles lblUpdates.Click
        Process.Start("https://www.gta5-mods.com/tools/example-launcher/")
    End Sub

    Private Sub lblClose_Click(sender As Object, e As EventArgs) Handles lblClose.Click
        Close()
        Form1.Show()
    End Sub
End Class
