Imports System.ComponentModel

Public Class LicenseWindowTests
    Inherits FormTest

    <Fact>
    Public Sub WithoutStoredLicenceTheWindowAsksForOne()
        ' With no licence file, constructing the window leaves status 0 and keeps the window
        ' visible and in the taskbar.
        Dim window As New frmLicense
        Assert.Equal(0, Licensing.lic_status)
        Assert.Equal(1.0, window.Opacity)
        Assert.True(window.ShowInTaskbar)
        window.Show()
        Assert.True(window.Visible)
    End Sub

    <Fact>
    Public Sub EachEmptyFieldIsAskedForInOrderAndNoActivationStarts()
        Dim window As New frmLicense
        window.Show()
        Dim fields = {window.company_name, window.phone_number, window.email, window.country, window.place, window.txtkey}
        ' Activation is started two ways: by the button, and by Label7's click, raised through
        ' OnClick.
        Dim clicks As Action() = {Sub() window.Button2.PerformClick(), Sub() Raise(window.Label7, "OnClick", EventArgs.Empty)}
        For Each click In clicks
            For Each emptyField In fields
                For Each field In fields
                    ' Each pass leaves exactly one field empty, giving 2 clicks times 6 fields, so
                    ' 12 passes.
                    field.Text = If(field Is emptyField, "", "1")
                Next
                ' Clearing focus lets the next assertion prove that the click moved focus to the
                ' empty field.
                window.ActiveControl = Nothing
                Assert.True(AnswerMessageBox(click))
                Assert.Same(emptyField, window.ActiveControl)
                ' No activation runs while any field is empty.
                Assert.False(window.BackgroundWorker1.IsBusy)
            Next
        Next
        Assert.False(IO.File.Exists(LicenceFile))
    End Sub

    <Fact>
    Public Sub PhoneNumberTakesDigitsAndRequiredFieldsAreMarked()
        Dim window As New frmLicense
        ' Handled set to True drops the key, so a digit is accepted and a letter is rejected.
        Dim digit As New KeyPressEventArgs("7"c), letter As New KeyPressEventArgs("a"c)
        Raise(window.phone_number, "OnKeyPress", digit)
        Raise(window.phone_number, "OnKeyPress", letter)
        Assert.False(digit.Handled)
        Assert.True(letter.Handled)

        For Each field In {window.company_name, window.phone_number}
            ' A single space counts as empty and sets an error. "12" clears the error.
            field.Text = " "
            Raise(field, "OnValidating", New CancelEventArgs)
            Assert.NotEqual("", window.ErrorProvider1.GetError(field))
            field.Text = "12"
            Raise(field, "OnValidating", New CancelEventArgs)
            Assert.Equal("", window.ErrorProvider1.GetError(field))
        Next
    End Sub
End Class
