Imports System.Threading
Imports System.Xml
Imports Microsoft.VisualBasic.FileIO
Imports System.IO

''' <summary>
''' A license activation window that registers a serial key with a license server and re-checks the
''' saved registration on every start. The constructor runs Licensing.checkLicense() and branches on
''' Licensing.lic_status: 601 keeps the form invisible, starts BackgroundWorker2 and shows
''' FrmSplash, while other codes show the form for key entry. Activation starts from Button2 or
''' Label7 and runs on BackgroundWorker1, which sends the form fields to the server, stores the
''' encrypted XML reply in the roaming AppData folder and sets Licensing.lic_status.
''' BackgroundWorker2 decrypts that stored reply, sends its license_key to the server again,
''' rewrites the file and decides whether this form must reappear. Both workers pass their result
''' through the shared Licensing.lic_status instead of e.Result.
''' </summary>
Public Class frmLicense
    ''' <summary>
    ''' Both workers set this from the server status: True on 601, False on 602 to 604 or on any
    ''' exception inside their Try blocks.
    ''' </summary>
    Dim license_verified As Boolean = False
    Private Sub Button1_Click(sender As Object, e As EventArgs)
        System.Diagnostics.Process.Start("https://www.evmeza.com/")
    End Sub

    ''' <summary>
    ''' The fields are checked in a fixed order: company, phone, email, country, place, then key.
    ''' The first empty field gets a warning and focus, and the method stops there. A value made
    ''' only of spaces is not empty here, so it passes this check even though the Validating
    ''' handlers flag it.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            If company_name.Text = "" Then
                MessageBox.Show("Please enter Company Name", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                company_name.Focus()
                Return
            End If
            If phone_number.Text = "" Then
                MessageBox.Show("Please enter Phone Number", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                phone_number.Focus()
                Return
            End If
            If email.Text = "" Then
                MessageBox.Show("Please enter Email ID", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                email.Focus()
                Return
            End If
            If country.Text = "" Then
                MessageBox.Show("Please enter Country", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                country.Focus()
                Return
            End If
            If place.Text = "" Then
                MessageBox.Show("Please enter State Province", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                place.Focus()
                Return
            End If
            If txtkey.Text = "" Then
                MessageBox.Show("Please enter Licence Key", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtkey.Focus()
                Return
            End If
            ' The IsBusy guard skips a second click while activation is running, because
            ' RunWorkerAsync throws InvalidOperationException on a busy worker.
            If BackgroundWorker1.IsBusy <> True Then
                BackgroundWorker1.RunWorkerAsync()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a worker thread. It can touch Button2 and read the text boxes only because
    ''' frmLicense_Load turns off the cross-thread check. Exceptions inside the Try are shown here
    ''' and never reach RunWorkerCompleted as e.Error.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Button2.Text = "Activating..."
        Button2.Enabled = False

        Dim sn As String = ""
        ' Each user field is percent-escaped so a value cannot break the query. For example, the
        ' company "A&B" is sent as "A%26B" and the key "AB 12" as "AB%2012".
        Dim url As String = Licensing.license_server & "?product_id=" & Licensing.product_id & "&sn=" & Uri.EscapeDataString(txtkey.Text) & "&hid=" & Licensing.hid & "&company_name=" & Uri.EscapeDataString(company_name.Text) & "&country=" & Uri.EscapeDataString(country.Text) & "&phone_number=" & Uri.EscapeDataString(phone_number.Text) & "&place=" & Uri.EscapeDataString(place.Text) & "&email=" & Uri.EscapeDataString(email.Text)

        Try

            Dim reg_info As New DataSet
            ' ReadXml fetches the URL and fills the DataSet from the XML reply. The code expects
            ' an activationInfo table with at least one row.
            reg_info.ReadXml(url)

            ' The string is converted to Integer implicitly. "601" becomes 601, and non-numeric
            ' text throws, which the Catch below handles. A missing table or row also throws
            ' there.
            Dim lic_status As Integer = reg_info.Tables("activationInfo").Rows(0).Item("as_status").ToString
            ' Only 601 sets Licensing.lic_expiry. A code outside 601 to 604 leaves
            ' license_verified unchanged and shows no message.
            If lic_status = 601 Then 'check for VALID STATUS
                license_verified = True

                Dim date_registered As Date = reg_info.Tables("activationInfo").Rows(0).Item("date_registered").ToString
                Dim license_expiry As Date = reg_info.Tables("activationInfo").Rows(0).Item("license_expiry").ToString
                Licensing.lic_expiry = license_expiry
            ElseIf lic_status = 602 Then
                license_verified = False
                MsgBox("Invalid Serial Number!")
            ElseIf lic_status = 603 Then
                license_verified = False
                MsgBox("Serial Number Blocked or Not Activated!")
            ElseIf lic_status = 604 Then
                license_verified = False
                MsgBox("License Expired!")
            End If

            ' The code is stored whatever its value, and RunWorkerCompleted reads it from here.
            Licensing.lic_status = lic_status

            Dim appDataPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData).ToString, "Licensing\bws108.dat")

            ' Encrypts streams to files. 
            Dim toEncrypt = Licensing.createRegInfoStream(reg_info)
            ' Every reply that gets this far is saved, including 602 to 604, so the next start
            ' re-checks whatever the server last returned. BackgroundWorker2 must decrypt this
            ' file with the same key string.
            Licensing.EncryptDecryptStreamToFile(toEncrypt, "<ENCRYPTION_KEY>", appDataPath, Licensing.CryptoAction.ActionEncrypt, Nothing)

        Catch ex As Exception
            MsgBox(ex.Message)
            license_verified = False
        End Try

    End Sub

    ''' <summary>
    ''' e.Error is set only by exceptions raised outside DoWork's Try, such as while building the
    ''' URL. After a caught failure, the branch taken depends on the Licensing.lic_status left over
    ''' from the constructor or an earlier attempt.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        If Not (e.Error Is Nothing) Then
            Button2.Text = "ACTIVATE LICENSE"
            Button2.Enabled = True
            MsgBox("An error occured check your internet connection and server.")
        ElseIf e.Cancelled Then
            Button2.Text = "ACTIVATE LICENSE"
            Button2.Enabled = True
            MsgBox("Aborted!")
        Else
            If Licensing.lic_status = 601 Then


                ' Starts a second check against the file that was just written. If that check
                ' returns something other than 601, its completion handler shows this form again.
                BackgroundWorker2.RunWorkerAsync()
                Button2.Text = "ACTIVATE LICENSE"
                Button2.Enabled = True

                Dim splashForm As FrmSplash = New FrmSplash
                splashForm.Show()
                ' Hide keeps this form alive, which its BackgroundWorker2 completion handler needs
                ' to run.
                Me.Hide()

            Else
                Button2.Text = "ACTIVATE LICENSE"
                Button2.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The branch depends on Licensing.lic_status as it stands after Licensing.checkLicense().
    ''' Codes 0 and 602 show the form for a first entry, 603 warns before showing it, 604 asks the
    ''' user first, and 601 stays hidden. Any other code simply shows the form.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Licensing.checkLicense()
        If Licensing.lic_status = 0 Or Licensing.lic_status = 602 Then 'check license for the first time
            Licensing.closeAllOpenForms()
            Me.Opacity = 100
            Me.ShowInTaskbar = True

        ElseIf Licensing.lic_status = 603 Then 'check for INVALID or NOT ACTIVATED LICENSE STATUS
            Licensing.closeAllOpenForms()
            MsgBox("License is blocked!, Please contact your software provider or provide new license key thank you.", MsgBoxStyle.Critical)
            Me.Opacity = 100
            Me.ShowInTaskbar = True
        ElseIf Licensing.lic_status = 604 Then 'check for EXPIRED LICENSE STATUS
            ' If the user declines, nothing runs, and the form keeps the opacity and taskbar
            ' settings that InitializeComponent gave it.
            If Licensing.confirmWarning("License Expired!, Do you want to renew your subscription by re-entering your new license key?", "My Files") <> True Then
            Else
                Licensing.closeAllOpenForms()
                Me.Opacity = 100
                Me.ShowInTaskbar = True
            End If
        ElseIf Licensing.lic_status = 601 Then 'check for VALID STATUS >> RUN BACKGROUND THREAD
            ' A zero opacity, no taskbar entry and the splash form keep the license window out of
            ' sight while the stored license is re-checked.
            BackgroundWorker2.RunWorkerAsync()
            Me.Opacity = 0
            Me.ShowInTaskbar = False
            ' This uses the default FrmSplash instance, whereas the activation path creates a new
            ' one.
            My.Forms.FrmSplash.Show()
        Else
            Me.Opacity = 100
            Me.ShowInTaskbar = True
        End If

    End Sub


    Private Sub frmLicense_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Disables WinForms' cross-thread check for the whole process, so both DoWork handlers can
        ' set control properties and read text boxes from their worker threads without
        ' InvalidOperationException.
        Control.CheckForIllegalCrossThreadCalls = False
    End Sub

    Private Sub frmLicense_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Zero opacity alone still leaves the window shown. Setting Visible to False once Shown
        ' fires fully hides it for a valid license.
        If Licensing.lic_status = 601 Then
            Me.Visible = False
        Else
        End If
    End Sub
    ''' <summary>
    ''' Re-validates the saved registration. With no saved file, nothing changes, and the completion
    ''' handler decides based on the existing Licensing.lic_status.
    ''' </summary>
    Private Sub BackgroundWorker2_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork

        Dim appDataPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData).ToString, "Licensing\bws108.dat")

        If (File.Exists(appDataPath) = True) Then
            Try
                Dim reg_info As New DataSet
                Dim fsin = Licensing.convertFileToMemoryStream(appDataPath)
                ' Decrypts with the same key string used for writing. A different key or a damaged
                ' file throws, and the Catch below handles it.
                Dim streamToBeReturn = Licensing.DecryptKeyStreamToStream(fsin, "<ENCRYPTION_KEY>", Licensing.CryptoAction.ActionDecrypt, Nothing)
                ' The stream is rewound because ReadXml reads from the current position, and the
                ' decrypted stream may be left at its end.
                streamToBeReturn.Position = 0
                reg_info.ReadXml(streamToBeReturn)
                streamToBeReturn.Close()
                Licensing.license_key = reg_info.Tables("activationInfo").Rows(0).Item("license_key").ToString


                ' This query differs from the activation query: it sends the stored key, and fn,
                ' mn and ln carry the company, country and phone boxes. At startup those boxes
                ' hold whatever they contain when the worker runs.
                Dim url As String = Licensing.license_server & "?product_id=" & Licensing.product_id & "&sn=" & Uri.EscapeDataString(Licensing.license_key) & "&hid=" & Licensing.hid & "&fn=" & Uri.EscapeDataString(company_name.Text) & "&mn=" & Uri.EscapeDataString(country.Text) & "&ln=" & Uri.EscapeDataString(phone_number.Text)

                Dim ds As New DataSet
                ds.ReadXml(url)

                Dim lic_status As Integer = ds.Tables("activationInfo").Rows(0).Item("as_status").ToString
                If lic_status = 601 Then 'check for VALID STATUS
                    license_verified = True

                    Dim date_registered As Date = ds.Tables("activationInfo").Rows(0).Item("date_registered").ToString
                    Dim license_expiry As Date = ds.Tables("activationInfo").Rows(0).Item("license_expiry").ToString
                ElseIf lic_status = 602 Then
                    license_verified = False
                ElseIf lic_status = 603 Then
                    license_verified = False
                ElseIf lic_status = 604 Then
                    license_verified = False
                End If
                ' Written for any code, so the completion handler acts on the server's latest
                ' answer.
                Licensing.lic_status = lic_status

                Dim appDataPath2 As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData).ToString, "Licensing\bws108.dat")

                ' Encrypts streams to files. 
                Dim toEncrypt = Licensing.createRegInfoStream(ds)
                ' The saved file is replaced with the new reply, so a status change such as 601 to
                ' 604 persists to the next start.
                Licensing.EncryptDecryptStreamToFile(toEncrypt, "<ENCRYPTION_KEY>", appDataPath2, Licensing.CryptoAction.ActionEncrypt, Nothing)

            Catch ex As Exception
                ' Failures are silent here. Licensing.lic_status then keeps its earlier value, and
                ' the completion handler acts on that.
                license_verified = False
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Empty branches mean an uncaught error or a cancellation leaves the form as it is. On
    ''' success, every status except 601 brings this form back into view.
    ''' </summary>
    Private Sub BackgroundWorker2_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        If Not (e.Error Is Nothing) Then
        ElseIf e.Cancelled Then
        Else
            If Licensing.lic_status = 0 Or Licensing.lic_status = 602 Then 'check license for the first time
                Licensing.closeAllOpenForms()
                Me.Opacity = 100
                Me.ShowInTaskbar = True
                Me.Visible = True
            ElseIf Licensing.lic_status = 603 Then 'check for INVALID or NOT ACTIVATED LICENSE STATUS
                MsgBox("License is blocked!, Please contact your software provider or provide new license key thank you.", MsgBoxStyle.Critical)
                Licensing.closeAllOpenForms()
                Me.Opacity = 100
                Me.ShowInTaskbar = True
                Me.Visible = True
            ElseIf Licensing.lic_status = 604 Then 'check for EXPIRED LICENSE STATUS
                ' Declining leaves the form hidden and the other forms open.
                If Licensing.confirmWarning("License Expired!, Do you want to renew your subscription by re-entering your new license key?", "My Files") <> True Then
                Else
                    Licensing.closeAllOpenForms()
                    Me.Opacity = 100
                    Me.ShowInTaskbar = True
                    Me.Visible = True
                End If
            ElseIf Licensing.lic_status = 601 Then 'check for VALID STATUS >> RUN BACKGROUND THREAD
            Else
                Licensing.closeAllOpenForms()
                Me.Opacity = 100
                Me.ShowInTaskbar = True
                Me.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws a one-pixel solid border in the same color on all four sides of e.ClipRectangle, which
    ''' is the area being repainted, so a full repaint outlines the whole panel. Panel2 to Panel6
    ''' repeat this exactly.
    ''' </summary>
    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint
        MyBase.OnPaint(e)
        Const thickness As Integer = 1
        Dim borderColor As Color = Color.FromArgb(87, 113, 127)
        ControlPaint.DrawBorder(e.Graphics, e.ClipRectangle, borderColor, thickness, ButtonBorderStyle.Solid, borderColor, thickness, ButtonBorderStyle.Solid, borderColor, thickness, ButtonBorderStyle.Solid, borderColor, thickness, ButtonBorderStyle.Solid)
    End Sub

    Private Sub Panel2_Paint(sender As Object, e As PaintEventArgs) Handles Panel2.Paint
        MyBase.OnPaint(e)
        Const thickness As Integer = 1
        Dim borderColor As Color = Color.FromArgb(87, 113, 127)
        ControlPaint.DrawBorder(e.Graphics, e.ClipRectangle, borderColor, thickness, ButtonBorderStyle.Solid, borderColor, thickness, ButtonBorderStyle.Solid, borderColor, thickness, ButtonBorderStyle.Solid, borderColor, thickness, ButtonBorderStyle.Solid)
    End Sub

    Private Sub Panel3_Paint(sender As Object, e As PaintEventArgs) Handles Panel3.Paint
        MyBase.OnPaint(e)
        Const thickness As Integer = 1
        Dim borderColor As Color = Color.FromArgb(87, 113, 127)
        ControlPaint.DrawBorder(e.Graphics, e.ClipRectangle, borderColor, thickness, ButtonBorderStyle.Solid, borderColor, thickness, ButtonBorderStyle.Solid, borderColor, thickness, ButtonBorderStyle.Solid, borderColor, thickness, ButtonBorderStyle.Solid)
    End Sub

    Private Sub Panel4_Paint(sender As Object, e As PaintEventArgs) Handles Panel4.Paint
        MyBase.OnPaint(e)
        Const thickness As Integer = 1
        Dim borderColor As Color = Color.FromArgb(87, 113, 127)
        ControlPaint.DrawBorder(e.Graphics, e.ClipRectangle, borderColor, thickness, ButtonBorderStyle.Solid, borderColor, thickness, ButtonBorderStyle.Solid, borderColor, thickness, ButtonBorderStyle.Solid, borderColor, thickness, ButtonBorderStyle.Solid)
    End Sub

    Private Sub Panel5_Paint(sender As Object, e As PaintEventArgs) Handles Panel5.Paint
        MyBase.OnPaint(e)
        Const thickness As Integer = 1
        Dim borderColor As Color = Color.FromArgb(87, 113, 127)
        ControlPaint.DrawBorder(e.Graphics, e.ClipRectangle, borderColor, thickness, ButtonBorderStyle.Solid, borderColor, thickness, ButtonBorderStyle.Solid, borderColor, thickness, ButtonBorderStyle.Solid, borderColor, thickness, ButtonBorderStyle.Solid)
    End Sub

    Private Sub Panel6_Paint(sender As Object, e As PaintEventArgs) Handles Panel6.Paint
        MyBase.OnPaint(e)
        Const thickness As Integer = 1
        Dim borderColor As Color = Color.FromArgb(87, 113, 127)
        ControlPaint.DrawBorder(e.Graphics, e.ClipRectangle, borderColor, thickness, ButtonBorderStyle.Solid, borderColor, thickness, ButtonBorderStyle.Solid, borderColor, thickness, ButtonBorderStyle.Solid, borderColor, thickness, ButtonBorderStyle.Solid)
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        System.Diagnostics.Process.Start("https://www.product-site.example/")

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        System.Diagnostics.Process.Start("https://www.product-site.example/termsandconditions/")
    End Sub

    Private Sub phone_number_TextChanged(sender As Object, e As EventArgs) Handles phone_number.TextChanged

    End Sub

    Private Sub email_TextChanged(sender As Object, e As EventArgs) Handles email.TextChanged

    End Sub

    Private Sub country_TextChanged(sender As Object, e As EventArgs) Handles country.TextChanged

    End Sub


    Private Sub place_TextChanged(sender As Object, e As EventArgs) Handles place.TextChanged

    End Sub


    Private Sub Button2_MouseClick(sender As Object, e As MouseEventArgs) Handles Button2.MouseClick

    End Sub

    Private Sub Button2_MouseHover(sender As Object, e As EventArgs) Handles Button2.MouseHover

    End Sub

    ''' <summary>
    ''' This only shows an ErrorProvider icon. e.Cancel is never set, so focus can still leave the
    ''' empty box.
    ''' </summary>
    Private Sub company_name_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles company_name.Validating
        If String.IsNullOrEmpty(company_name.Text.Trim()) Then
            ErrorProvider1.SetError(company_name, "Company Name is required.")
        Else
            ErrorProvider1.SetError(company_name, String.Empty)
        End If
    End Sub

    Private Sub phone_number_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles phone_number.Validating
        If String.IsNullOrEmpty(phone_number.Text.Trim()) Then
            ErrorProvider1.SetError(phone_number, "Phone Number is required.")
        Else
            ErrorProvider1.SetError(phone_number, String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Swallows every key that is neither a digit nor a control character. Typing "+" or "-" is
    ''' ignored, while Backspace still works.
    ''' </summary>
    Private Sub phone_number_KeyPress(sender As Object, e As KeyPressEventArgs) Handles phone_number.KeyPress
        If Not Char.IsNumber(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub


    Private Sub LinkLabel2_LinkClicked_1(sender As Object, e As LinkLabelLinkClickedEventArgs)
        System.Diagnostics.Process.Start("")
    End Sub

    ''' <summary>
    ''' Opens the product website in the default browser.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        System.Diagnostics.Process.Start("https://evmeza.com/")
    End Sub

    Private Sub LinkLabel2_LinkClicked_2(sender As Object, e As LinkLabelLinkClickedEventArgs)
        System.Diagnostics.Process.Start("https://evmeza.com/")
    End Sub

    Private Sub LinkLabel2_LinkClicked_3(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        System.Diagnostics.Process.Start("https://evmeza.com/")
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        System.Diagnostics.Process.Start("https://evmeza.com/")
    End Sub

    Private Sub LinkLabel1_LinkClicked_1(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Opens a video channel page in the default browser.
        System.Diagnostics.Process.Start("https://www.youtube.com/c/EVMEZA")
    End Sub

    ''' <summary>
    ''' Repeats Button2_Click's checks and worker start, so clicking this label also starts
    ''' activation under the same IsBusy guard.
    ''' </summary>
    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click
        Try
            If company_name.Text = "" Then
                MessageBox.Show("Please enter Company Name", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                company_name.Focus()
                Return
            End If
            If phone_number.Text = "" Then
                MessageBox.Show("Please enter Phone Number", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                phone_number.Focus()
                Return
            End If
            If email.Text = "" Then
                MessageBox.Show("Please enter Email ID", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                email.Focus()
                Return
            End If
            If country.Text = "" Then
                MessageBox.Show("Please enter Country", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                country.Focus()
                Return
            End If
            If place.Text = "" Then
                MessageBox.Show("Please enter State Province", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                place.Focus()
                Return
            End If
            If txtkey.Text = "" Then
                MessageBox.Show("Please enter Licence Key", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtkey.Focus()
                Return
            End If
            If BackgroundWorker1.IsBusy <> True Then
                BackgroundWorker1.RunWorkerAsync()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Label8_Click(sender As Object, e As EventArgs) Handles Label8.Click
        System.Diagnostics.Process.Start("https://evmeza.com/")
    End Sub
End Class
