Imports System.Configuration
Imports System.IO
Imports System.Net.NetworkInformation
Imports System.Security.Cryptography
Imports System.Text

Public Module Licensing
    ''' <summary>
    ''' Kept apart from the file name bws108.dat in checkLicense, so changing one does not change
    ''' the other.
    ''' </summary>
    Public product_id As Integer = 108
    ''' <summary>
    ''' Read from the license_server application setting when the module is first used. FormTest
    ''' takes its port from this value and writes it back after every test.
    ''' </summary>
    Public license_server As String = ConfigurationManager.AppSettings("license_server")
    ''' <summary>
    ''' Stays 0 until checkLicense reads a stored licence, then holds that licence's as_status.
    ''' FrmSplash compares it with 601 when it closes.
    ''' </summary>
    Public lic_status As Integer = 0
    Public lic_expiry As Date
    Public license_key As String = ""

    Public Enum CryptoAction
        ActionEncrypt
        ActionDecrypt
    End Enum

    'This computer's id: a hash of its network adapters' physical addresses.
    Public ReadOnly Property hid As String
        Get
            ' Sorting the non-loopback physical addresses makes the hash independent of the order
            ' in which adapters are listed. For example, adapters listed as B then A still join as
            ' "A-B".
            Dim addresses = NetworkInterface.GetAllNetworkInterfaces().Where(Function(n) n.NetworkInterfaceType <> NetworkInterfaceType.Loopback).Select(Function(n) n.GetPhysicalAddress().ToString()).OrderBy(Function(a) a)
            Using sha As SHA256 = SHA256.Create()
                ' BitConverter gives upper-case hex pairs separated by dashes, so removing the
                ' dashes leaves 64 hex characters for the 32-byte hash.
                Return BitConverter.ToString(sha.ComputeHash(Encoding.UTF8.GetBytes(String.Join("-", addresses)))).Replace("-", "")
            End Using
        End Get
    End Property

    ''' <summary>
    ''' Rewinding to position 0 lets the encrypt step read the XML from its start. StoreLicence in
    ''' the tests relies on this.
    ''' </summary>
    Public Function createRegInfoStream(ds As DataSet) As MemoryStream
        Dim stream As New MemoryStream
        ds.WriteXml(stream)
        stream.Position = 0
        Return stream
    End Function

    Public Sub EncryptDecryptStreamToFile(input As Stream, key As String, filePath As String, action As CryptoAction, iv As Byte())
        ' Creating the folder first lets the write succeed on a profile where the Licensing folder
        ' does not exist yet. Any existing file is overwritten.
        Directory.CreateDirectory(Path.GetDirectoryName(filePath))
        File.WriteAllBytes(filePath, DecryptKeyStreamToStream(input, key, action, iv).ToArray())
    End Sub

    Public Function convertFileToMemoryStream(filePath As String) As MemoryStream
        Return New MemoryStream(File.ReadAllBytes(filePath))
    End Function

    'Encrypted data starts with the random salt that the key is derived with; the IV is derived too unless one is given.
    Public Function DecryptKeyStreamToStream(input As Stream, key As String, action As CryptoAction, iv As Byte()) As MemoryStream
        ' Sixteen bytes of salt, kept unencrypted at the front of the encrypted data.
        Dim salt(15) As Byte
        Dim output As New MemoryStream
        If action = CryptoAction.ActionEncrypt Then
            Using rng As New RNGCryptoServiceProvider()
                rng.GetBytes(salt)
            End Using
            ' The salt goes out before any ciphertext, so the decrypt branch can read it back
            ' first.
            output.Write(salt, 0, salt.Length)
        Else
            ' The input must be positioned at its start so that these bytes are the salt written
            ' at encryption.
            input.Read(salt, 0, salt.Length)
        End If
        ' With the same key, the same salt and 10000 iterations, both directions derive the same
        ' bytes.
        Using derived As New Rfc2898DeriveBytes(key, salt, 10000), cipher As Aes = Aes.Create()
            ' The key takes the first 32 derived bytes and a derived IV takes the next 16. Both
            ' directions must draw them in this order.
            cipher.Key = derived.GetBytes(32)
            ' An IV passed in is not stored with the data, so decryption must be given the same
            ' one.
            cipher.IV = If(iv, derived.GetBytes(16))
            Dim crypto As New CryptoStream(output, If(action = CryptoAction.ActionEncrypt, cipher.CreateEncryptor(), cipher.CreateDecryptor()), CryptoStreamMode.Write)
            input.CopyTo(crypto)
            ' This writes the final padded block. When decrypting with a wrong key or damaged
            ' data, it commonly throws a padding error, which checkLicense catches.
            crypto.FlushFinalBlock()
        End Using
        ' The stream is returned positioned at its end, so readers must rewind it first, as
        ' checkLicense does.
        Return output
    End Function

    Public Sub checkLicense()
        ' Resetting first means a missing or unreadable file leaves 0 rather than an earlier
        ' status.
        lic_status = 0
        Dim appDataPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData).ToString, "Licensing\bws108.dat")
        If Not File.Exists(appDataPath) Then Return
        Try
            Dim reg_info As New DataSet
            ' This must be the same key that was used when the file was written.
            Dim stored = DecryptKeyStreamToStream(convertFileToMemoryStream(appDataPath), "<ENCRYPTION_KEY>", CryptoAction.ActionDecrypt, Nothing)
            ' Rewinding is needed because the decrypted stream comes back positioned at its end.
            stored.Position = 0
            reg_info.ReadXml(stored)
            ' Only the first row is read. A missing table or row throws and is caught below.
            Dim row = reg_info.Tables("activationInfo").Rows(0)
            ' The strings are converted implicitly to Integer and Date. Fields are set in order,
            ' so a failure in a later field leaves the earlier ones set.
            lic_status = row.Item("as_status").ToString
            license_key = row.Item("license_key").ToString
            lic_expiry = row.Item("license_expiry").ToString
        Catch ex As Exception
        End Try
    End Sub

    Public Sub closeAllOpenForms()
        ' The list is a snapshot, because closing a form removes it from OpenForms during the
        ' loop.
        For Each openForm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not TypeOf openForm Is frmLicense Then openForm.Close()
        Next
    End Sub

    ''' <summary>
    ''' Returns True only when Yes is chosen.
    ''' </summary>
    Public Function confirmWarning(message As String, title As String) As Boolean
        Return MessageBox.Show(message, title, MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes
    End Function
End Module
