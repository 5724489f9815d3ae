Imports System.IO
Imports System.Text

Public Class LicensingTests
    Inherits FormTest

    <Fact>
    Public Sub StoredLicenceReadsBackAndIsNotPlainText()
        ' The key must not appear as plain UTF-8 text in the file, yet it must decrypt back the
        ' same way checkLicense reads it.
        StoreLicence(601, "KEY-ROUND-TRIP", #2027-01-31#)
        Dim stored = Licensing.DecryptKeyStreamToStream(Licensing.convertFileToMemoryStream(LicenceFile), "<ENCRYPTION_KEY>", Licensing.CryptoAction.ActionDecrypt, Nothing)
        stored.Position = 0
        Dim reg_info As New DataSet
        reg_info.ReadXml(stored)
        Dim row = reg_info.Tables("activationInfo").Rows(0)
        ' The columns are untyped, so values come back as strings.
        Assert.Equal("601", row.Item("as_status"))
        Assert.Equal("KEY-ROUND-TRIP", row.Item("license_key"))
        Assert.DoesNotContain("KEY-ROUND-TRIP", Encoding.UTF8.GetString(File.ReadAllBytes(LicenceFile)))
    End Sub

    <Fact>
    Public Sub CheckLicenseReadsOnlyAReadableStoredLicence()
        ' With no file, the status stays 0.
        Licensing.checkLicense()
        Assert.Equal(0, Licensing.lic_status)

        ' Statuses other than 601 are still read, and the expiry date round-trips through its
        ' string form.
        StoreLicence(604, "KEY-EXPIRED", #2026-06-30#)
        Licensing.checkLicense()
        Assert.Equal(604, Licensing.lic_status)
        Assert.Equal("KEY-EXPIRED", Licensing.license_key)
        Assert.Equal(#2026-06-30#, Licensing.lic_expiry)

        ' Unencrypted XML fails to decrypt or parse, and the swallowed error leaves 0.
        File.WriteAllText(LicenceFile, "<activationInfo><as_status>601</as_status></activationInfo>")
        Licensing.checkLicense()
        Assert.Equal(0, Licensing.lic_status)
    End Sub

    <Fact>
    Public Sub StartUpFollowsTheStoredStatus()
        ' For each status, a splash window is open first and constructing frmLicense closes it.
        ' Status 602 shows no box. Statuses 603 and 604 show one, answered Yes only for 604.
        For Each status In {602, 603, 604}
            StoreLicence(status, "KEY-" & status, #2026-06-30#)
            Dim otherWindow As New FrmSplash
            otherWindow.Show()
            Dim window As frmLicense = Nothing
            If status = 602 Then
                window = New frmLicense
            Else
                Assert.True(AnswerMessageBox(Sub() window = New frmLicense, yes:=status = 604))
            End If
            Assert.Equal(status, Licensing.lic_status)
            Assert.True(otherWindow.IsDisposed)
            Assert.True(window.ShowInTaskbar)
            window.Show()
            Assert.True(window.Visible)
            ' Resets state and deletes the file, so the next status starts clean.
            Dispose()
        Next
    End Sub
End Class
