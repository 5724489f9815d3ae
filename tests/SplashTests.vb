''' <summary>
''' With a valid stored licence and an unreachable server, constructing the licence window opens one
''' splash window and hides itself, and its background check leaves status 601.
''' </summary>
Public Class SplashTests
    Inherits FormTest

    <Fact>
    Public Sub ValidLicenceShowsTheSplashWindowAndHidesTheLicenceWindow()
        PointServerAtClosedPort()
        StoreLicence(601, "KEY-VALID", #2027-01-31#)
        Dim window As New frmLicense
        Assert.Equal(1, OpenSplashWindows())
        Assert.Equal(0.0, window.Opacity)
        Assert.False(window.ShowInTaskbar)
        window.Show()
        Assert.True(WaitFor(Function() Not window.Visible AndAlso Not window.BackgroundWorker2.IsBusy))
        Assert.Equal(601, Licensing.lic_status)
    End Sub
End Class
