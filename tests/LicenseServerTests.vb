Imports System.IO

Public Class LicenseServerTests
    Inherits FormTest

    ''' <summary>
    ''' Fills every field the window checks, so that activation can start.
    ''' </summary>
    Private Shared Function FilledWindow() As frmLicense
        Dim window As New frmLicense
        window.Show()
        For Each field In {window.company_name, window.phone_number, window.email, window.country, window.place}
            field.Text = "1"
        Next
        window.txtkey.Text = "KEY TYPED"
        Return window
    End Function

    <Fact>
    Public Sub RefusedActivationIsStoredAndLeavesTheWindowUsable()
        Dim window = FilledWindow()
        ' With all fields filled, the click reaches the local server, which refuses the key. The
        ' resulting box is closed.
        Assert.True(AnswerMessageBox(Sub() window.Button2.PerformClick()))
        ' The worker finishing and the button being enabled again show that the click's handling
        ' has completed.
        Assert.True(WaitFor(Function() Not window.BackgroundWorker1.IsBusy AndAlso window.Button2.Enabled))
        Assert.Equal(602, Licensing.lic_status)
        ' Reading the file again proves that the refusal and the typed key were stored, not only
        ' held in memory.
        Licensing.checkLicense()
        Assert.Equal(602, Licensing.lic_status)
        Assert.Equal("KEY TYPED", Licensing.license_key)
        Assert.Equal("ACTIVATE LICENSE", window.Button2.Text)
        Assert.Equal(0, OpenSplashWindows())
    End Sub

    <Fact>
    Public Sub UnreachableServerStoresNothing()
        ' With the server unreachable, activation fails before any answer arrives.
        PointServerAtClosedPort()
        Dim window = FilledWindow()
        Assert.True(AnswerMessageBox(Sub() window.Button2.PerformClick()))
        Assert.True(WaitFor(Function() Not window.BackgroundWorker1.IsBusy AndAlso window.Button2.Enabled))
        Assert.Equal("ACTIVATE LICENSE", window.Button2.Text)
        Assert.False(File.Exists(LicenceFile))
    End Sub

    <Fact>
    Public Sub BackgroundCheckTakesBackAValidLicence()
        ' A valid stored licence is rechecked against the local server. That server refuses every
        ' key, so the window shows at full opacity with no splash window, and the file now holds
        ' 602.
        StoreLicence(601, "KEY-RECHECK", #2027-01-31#)
        Dim window As New frmLicense
        window.Show()
        Assert.True(WaitFor(Function() window.Visible AndAlso OpenSplashWindows() = 0))
        Assert.Equal(602, Licensing.lic_status)
        Assert.Equal(1.0, window.Opacity)
        Licensing.checkLicense()
        Assert.Equal(602, Licensing.lic_status)
        Assert.Equal("KEY-RECHECK", Licensing.license_key)
    End Sub
End Class
