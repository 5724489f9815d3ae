Public Class FrmSplash
    Private Sub FrmSplash_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblTitle.Text = My.Application.Info.Title
        lblVersion.Text = "Version " & My.Application.Info.Version.ToString
    End Sub

    'The rest of the program starts here; closing the splash window with a valid licence ends the program.
    Private Sub FrmSplash_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Licensing.lic_status = 601 Then Application.Exit()
    End Sub
End Class
