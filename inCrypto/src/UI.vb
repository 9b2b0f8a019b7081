''' <summary>
''' A Windows Forms window with three tabs: file checksums, Base64 conversion of text, and key-based
''' text encryption. Each button handler reads a chosen file or a text box, passes it through
''' helpers on the shared util object or CryptographyFunctions, and writes the result back, so
''' Base64 and encryption work in place on a single box. The encryption handlers show a modal key
''' dialog first, which leaves the key in AESKEY. Changing tabs rewrites txtTitle with a short
''' description of the active tab.
''' </summary>
Public Class UI
    ''' <summary>
    ''' Created once with the form and reused by every hashing call.
    ''' </summary>
    Dim util As New System.Ninja.Utilities.UtilFunctions()
#Region "Hash generation"
    Private Sub btnLoadFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadFile.Click
        ' The wait cursor is set before the file dialog opens and is reset at the end whether or
        ' not a file was picked.
        MyBase.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim dialog As New OpenFileDialog()
        dialog.Filter = "All Files| *.*"
        dialog.InitialDirectory = True
        If (dialog.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            Dim filePath As String = dialog.FileName
            Me.txtFilePath.Text = filePath
            Me.txtMD5.Text = util.GetMD5(filePath)
            ' The file is read into memory once and those bytes feed both SHA-1 and SHA-256, while
            ' the MD5 and CRC32 helpers take the path and read the file themselves.
            Dim bytes As Byte() = IO.File.ReadAllBytes(filePath)
            Me.txtShA1.Text = util.ByteArrayToString(New Security.Cryptography.SHA1CryptoServiceProvider().ComputeHash(bytes))
            ' Only this digest is uppercased here; the case of the other three depends on their
            ' helpers.
            Me.txtSHA256.Text = util.ByteArrayToString(New Security.Cryptography.SHA256Managed().ComputeHash(bytes)).ToUpper
            Me.txtCRC32.Text = util.GetCRC32(filePath)
        End If
        MyBase.Cursor = Cursors.Default
    End Sub
#End Region
#Region "Base64 Encoding"
    Private Sub txtEncode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEncode.Click
        Try
            ' UTF-8 bytes are encoded, so non-ASCII text survives a round trip. For example, "Hi"
            ' gives bytes 0x48 0x69, which split into the 6-bit groups 18, 6 and 36 plus padding,
            ' producing "SGk=".
            Dim encoding As Byte() = System.Text.Encoding.UTF8.GetBytes(txtBase64.Text)
            txtBase64.Text = (Convert.ToBase64String(encoding))
        Catch ex As Exception
            DevComponents.DotNetBar.MessageBoxEx.Show("There are invalid characters in the text entry area.")
        End Try
    End Sub

    Private Sub txtDecode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDecode.Click
        Try
            ' Input that is not valid Base64 makes FromBase64String throw a FormatException, which
            ' is caught here, so the text box keeps its old contents.
            Dim decoding As Byte() = Convert.FromBase64String(txtBase64.Text)
            txtBase64.Text = System.Text.Encoding.UTF8.GetString(decoding)
        Catch ex As Exception
            DevComponents.DotNetBar.MessageBoxEx.Show("There are invalid characters in the text entry area.")
        End Try
    End Sub

    Private Sub txtHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHelp.Click
        System.Diagnostics.Process.Start("http://callemex.com")
    End Sub

    Private Sub txtBase64Import_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBase64Import.Click
        ' Uses the same read_file routine as the AES import button, with this tab's box as the
        ' target.
        read_file(txtBase64)
    End Sub
#End Region
#Region "AES encryption"
    Dim myDes As New DES 'Defines a new DES object.
    Friend AESKEY As String
    Private Sub encodeAES_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles encodeAES.Click
        ' ShowDialog blocks until the key dialog closes, so AESKEY is read only afterwards. AESKEY
        ' is Friend, so code outside this class can set it. Encryption runs only when the key is
        ' confirmed with OK.
        If (EnterKey.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            ' The returned text replaces the input in txtAES.
            txtAES.Text = CryptographyFunctions.AES_Encrypt(txtAES.Text, AESKEY)
        End If
    End Sub

    Private Sub decodeAES_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles decodeAES.Click
        ' As with encryption, the key is read only after the modal dialog returns with OK.
        If (EnterKey.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            txtAES.Text = CryptographyFunctions.AES_Decrypt(txtAES.Text, AESKEY)
        End If
    End Sub

    Private Sub txtBase64Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBase64Export.Click
        write_file(txtBase64)
    End Sub

    Private Sub importAES_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles importAES.Click
        read_file(txtAES)
    End Sub

    Private Sub exportAES_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exportAES.Click
        write_file(txtAES)
    End Sub
#End Region
#Region "Tab Navigation"
    Private Sub ctrlUITAB_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles ctrlUITAB.SelectedTabChanged
        ' The branches are checked in order. If none of the three tabs reports being selected,
        ' txtTitle keeps its previous text.
        If tabAES.IsSelected Then
            txtTitle.Text = "AES encrypts text with a 'key' that is required to reverse the encryption."
        ElseIf tabHashes.IsSelected Then
            txtTitle.Text = "Checksums (or hashes) are unique fixed length identifiers for files and strings."
        ElseIf tabBase64.IsSelected Then
            txtTitle.Text = "Base64 is used to encode text for transmission to prevent unwanted modification."
        End If
    End Sub
#End Region

#Region "Cryptographic Goodness"
    'FILE CRYPTO
    Dim outputLength As Int32
    Dim desProv As New Security.Cryptography.DESCryptoServiceProvider
    Dim des3Prov As New Security.Cryptography.TripleDESCryptoServiceProvider
    ''' <summary>
    ''' VB array bounds are inclusive, so iv(7) holds eight bytes. That matches the 8-byte block
    ''' size of DES and Triple DES.
    ''' </summary>
    Dim iv(7) As Byte
    Dim key8() As Byte
    Dim key16() As Byte
    Dim input() As Byte
    Dim output() As Byte
#End Region

#Region "UI Related"

    ''' <summary>
    ''' Nothing runs on load; the fields above are already initialized when the form is constructed.
    ''' </summary>
    Private Sub UI_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

#End Region
End Class
