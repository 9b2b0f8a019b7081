#Region " Imports "

Imports System.IO
Imports System.Math
Imports Microsoft.Win32
Imports System.Text
Imports System.Security.Cryptography

#End Region


''' <summary>
''' Provides stateless helpers that a caller creates and uses: password-based AES text encryption,
''' MD5/SHA-1/SHA-256 and CRC-32 digests, product key formatting from registry bytes, registry key
''' and value checks and deletion, file size, lock and count queries, process lookup and
''' termination, and icon extraction. The registry helpers share one path format: a short hive
''' prefix such as "HKLM\" or "HKCU\", and a "|" before a value name. delete_key and delete_value
''' call RegKeyExists first. File lock checks come from FileInUse, and DeleteIfPermitted and
''' FileAccessible build on it. Most methods catch exceptions and return a fallback value instead of
''' throwing.
''' </summary>
Public Class UtilFunctions

#Region "API Calls"

    ''' <summary>
    ''' Checks to see if there is an active internet connection.
    ''' </summary>
    ''' <param name="lpszUrl"></param>
    ''' <param name="dwFlags"></param>
    ''' <param name="dwReserved"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Declare Function InternetCheckConnection Lib "wininet.dll" Alias "InternetCheckConnectionA" (ByVal lpszUrl As String, ByVal dwFlags As Integer, ByVal dwReserved As Integer) As Boolean
    ''' <summary>
    ''' Extracts an icon from a file.
    ''' </summary>
    ''' <param name="lpszFile"></param>
    ''' <param name="nIconIndex"></param>
    ''' <param name="phiconLarge"></param>
    ''' <param name="phiconSmall"></param>
    ''' <param name="nIcons"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Declare Function ExtractIcon Lib "shell32.dll" Alias "ExtractIconExA" (ByVal lpszFile As String, ByVal nIconIndex As Integer, ByRef phiconLarge As Integer, ByRef phiconSmall As Integer, ByVal nIcons As Integer) As Integer

#End Region


    ''' <summary>
    ''' Encrypts text with AES
    ''' </summary>
    ''' <param name="input"></param>
    ''' <param name="pass"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function AES_Encrypt(ByVal input As String, ByVal pass As String) As String
        ' The key derivation here must stay byte-for-byte identical to AES_Decrypt's, or text
        ' encrypted by one method can no longer be decrypted by the other.
        Dim AES As New RijndaelManaged
        Dim Hash_AES As New MD5CryptoServiceProvider

        Try
            ' MD5 of the ASCII password gives 16 bytes. They are spread over a 32-byte array,
            ' which makes a 256-bit AES key. ASCII encoding turns any non-ASCII character of the
            ' password into '?' before hashing.
            Dim fullKey(31) As Byte
            Dim keybytes() As Byte = Hash_AES.ComputeHash(System.Text.ASCIIEncoding.ASCII.GetBytes(pass))
            Array.Copy(keybytes, 0, fullKey, 0, 16)
            ' The second copy starts at offset 15, not 16. So it overwrites byte 15 with hash byte
            ' 0, fills bytes 15 through 30, and leaves byte 31 at its initial zero.
            Array.Copy(keybytes, 0, fullKey, 15, 16)
            AES.Key = fullKey
            ' ECB needs no IV, so the same input and password always give the same output. The
            ' default PKCS7 padding rounds the input up to whole 16-byte blocks: a 5-byte UTF-8
            ' input becomes 16 bytes, then 24 Base64 characters.
            AES.Mode = CipherMode.ECB
            Dim encryptor As ICryptoTransform = AES.CreateEncryptor
            Dim Buffer As Byte() = System.Text.Encoding.UTF8.GetBytes(input)
            Return Convert.ToBase64String(encryptor.TransformFinalBlock(Buffer, 0, Buffer.Length))
        Catch ex As Exception
            ' On any exception the plaintext is returned unchanged, so the return value alone does
            ' not show whether encryption happened.
            Return input
        End Try
    End Function
    ''' <summary>
    ''' Decrypts text with AES
    ''' </summary>
    ''' <param name="input"></param>
    ''' <param name="pass"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function AES_Decrypt(ByVal input As String, ByVal pass As String) As String
        ' Reverses AES_Encrypt: it derives the same 32-byte key from the password, decodes the
        ' Base64 input, decrypts in ECB mode and reads the bytes as UTF-8.
        Dim AES As New RijndaelManaged
        Dim Hash_AES As New MD5CryptoServiceProvider

        Try
            Dim fullKey(31) As Byte
            Dim keybytes() As Byte = Hash_AES.ComputeHash(System.Text.ASCIIEncoding.ASCII.GetBytes(pass))
            Array.Copy(keybytes, 0, fullKey, 0, 16)
            Array.Copy(keybytes, 0, fullKey, 15, 16)
            AES.Key = fullKey
            AES.Mode = CipherMode.ECB
            Dim decryptor As ICryptoTransform = AES.CreateDecryptor
            ' Input that is not valid Base64 throws here. A wrong password usually throws on
            ' padding during TransformFinalBlock. Both cases fall to the catch below.
            Dim Buffer As Byte() = Convert.FromBase64String(input)
            Return System.Text.Encoding.UTF8.GetString(decryptor.TransformFinalBlock(Buffer, 0, Buffer.Length))
        Catch ex As Exception
            ' Failure hands back the input text unchanged, so a wrong password yields the Base64
            ' ciphertext, not an error.
            Return input
        End Try
    End Function

    ''' <summary>
    ''' Returns an MD5 hash of the file.
    ''' </summary>
    ''' <param name="filepath"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetMD5(ByVal filepath As String) As String
        ' Streams the whole file through MD5, so memory use does not grow with file size, and
        ' returns 32 lowercase hex characters through ByteArrayToString. A missing or unreadable
        ' file throws to the caller.
        Using fs As New FileStream(filepath, FileMode.Open, FileAccess.Read)
            Using md5 As New MD5CryptoServiceProvider()
                Dim hash() As Byte = md5.ComputeHash(fs)
                Return ByteArrayToString(hash)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Returns an SHA-1 hash of the text.
    ''' </summary>
    ''' <param name="strToHash"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetSHA1(strToHash As String) As String
        Dim sha1Obj As New System.Security.Cryptography.SHA1CryptoServiceProvider
        Dim bytesToHash() As Byte
        ' Hashes the UTF-8 bytes of the text, so the same string always gives the same digest
        ' whatever the system code page.
        bytesToHash = System.Text.Encoding.UTF8.GetBytes(strToHash)
        bytesToHash = sha1Obj.ComputeHash(bytesToHash)
        Dim strResult As String = ""
        For Each b As Byte In bytesToHash
            ' "x2" gives two lowercase hex digits per byte, so the 20-byte digest becomes 40
            ' characters.
            strResult = strResult & b.ToString("x2")
        Next
        Return strResult
    End Function

    ''' <summary>
    ''' Returns SHA-256 Hash of the text.
    ''' </summary>
    ''' <param name="Txt"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetSHA256(ByVal Txt As String) As String
        Dim SHA256 As New SHA256Managed()
        Dim byteSourceText() As Byte
        Dim byteHash() As Byte
        Dim utf8 As New UTF8Encoding()
        byteSourceText = utf8.GetBytes(Txt)
        byteHash = SHA256.ComputeHash(byteSourceText)
        Dim result As New StringBuilder(byteHash.Length * 2)
        For I As Integer = 0 To byteHash.Length - 1
            ' Hex returns uppercase without leading zeros, so the "0" prefix and Right(...,2) pad
            ' each byte: 10 becomes "A", then "0A". The 64-character result is uppercase, unlike
            ' the lowercase output of GetMD5 and GetSHA1, so comparisons across these methods must
            ' ignore case.
            result.Append(Right("0" & Hex(byteHash(I)), 2))
        Next
        Return result.ToString()
    End Function

    ''' <summary>
    ''' Converts an byte array to a string.
    ''' </summary>
    ''' <param name="arrInput"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ByteArrayToString(ByVal arrInput() As Byte) As String
        ' Writes two uppercase hex digits per byte, then lowercases the whole string: {&HAB, &H05}
        ' gives "AB05" and then "ab05". An empty array returns an empty string.
        Dim sb As New StringBuilder(arrInput.Length * 2)
        For i As Integer = 0 To arrInput.Length - 1
            sb.Append(arrInput(i).ToString("X2"))
        Next
        Return sb.ToString().ToLower
    End Function

    ''' <summary>
    ''' Returns CRC-32 of the file. 2.0 or above.
    ''' </summary>
    ''' <param name="sFileName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetCRC32(ByVal sFileName As String) As String
        Try
            ' Computes the reflected CRC-32 by table lookup, reading the file in 4096-byte chunks.
            ' Any exception, including a missing file, returns an empty string.
            Dim FS As FileStream = New FileStream(sFileName, FileMode.Open, FileAccess.Read, FileShare.Read, 8192)
            Dim CRCTable(256) As Integer
            Dim lDWPolynomial As Integer
            Dim lDWCRC As Integer
            Dim lTableEntry As Integer
            Dim lCounter1 As Integer
            Dim lCounter2 As Integer
            Dim iLookup As Integer
            Dim iBuffer(4096) As Byte
            Dim iBytesRead As Integer
            Dim lBufferSize As Integer
            ' The register starts at all ones (-1 as Integer) and is inverted at the end, as the
            ' standard CRC-32 requires.
            lDWCRC = &HFFFFFFFF
            lBufferSize = &H1000
            iBytesRead = FS.Read(iBuffer, 0, lBufferSize)
            ' Builds the 256-entry table from the standard reflected polynomial by shifting each
            ' byte value right eight times and XORing the polynomial whenever the bit shifted out
            ' is 1.
            lDWPolynomial = &HEDB88320
            For lCounter1 = 0 To 255
                lTableEntry = lCounter1
                For lCounter2 = 8 To 1 Step -1
                    If (lTableEntry And 1) Then
                        ' VB has no logical right shift on Integer. Clearing bit 0 makes the
                        ' division by 2 exact, and masking with &H7FFFFFFF clears the sign bit
                        ' that integer division of a negative value keeps.
                        lTableEntry = ((lTableEntry And &HFFFFFFFE) \ 2) And &H7FFFFFFF
                        lTableEntry = lTableEntry Xor lDWPolynomial
                    Else
                        lTableEntry = ((lTableEntry And &HFFFFFFFE) \ 2) And &H7FFFFFFF
                    End If
                Next
                CRCTable(lCounter1) = lTableEntry
            Next
            Do While iBytesRead > 0
                For lCounter1 = 0 To iBytesRead - 1
                    ' The low byte of the register XOR the data byte picks the table entry. The
                    ' register is then shifted right by 8 with the same mask-divide-mask trick and
                    ' XORed with that entry.
                    iLookup = (lDWCRC And &HFF) Xor iBuffer(lCounter1)
                    lDWCRC = ((lDWCRC And &HFFFFFF00) \ &H100) And &HFFFFFF ' Nasty shr 8 with vb :/
                    lDWCRC = lDWCRC Xor CRCTable(iLookup)
                Next
                iBytesRead = FS.Read(iBuffer, 0, lBufferSize)
            Loop
            FS.Close()
            ' The final inversion gives the CRC. Hex drops leading zeros, so the string can be
            ' shorter than 8 digits: an empty file skips the loop, Not(-1) is 0, and the result is
            ' "0".
            Return Hex(Not (lDWCRC))
        Catch ex As Exception
            ' Because of this catch, callers get "" for any read failure, never an exception.
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Returns and formats the Serial Key. 2.0 or above.
    ''' </summary>
    ''' <param name="KeyPath"></param>
    ''' <param name="ValueName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetWindowsSerial(ByVal KeyPath As String, ByVal ValueName As String) As String
        Try

            'Variables
            Dim EndKey, StartKey, CurrentPos, iByte, iKeyChars As Integer
            ' The 24 symbols match the base-24 division below: each remainder from 0 to 23 indexes
            ' one of them.
            Dim Chars() As String = {"B", "C", "D", "F", "G", "H", "J", "K", "M", "P", "Q", "R", "T", "V", "W", "X", "Y", "2", "3", "4", "6", "7", "8", "9"}
            Dim Key() As String
            Dim Out() As String
            Dim hexdigitalPID, name, Temp As String
            Dim digitalPID As Object
            Dim Cur, i As Integer

            ' Registry.GetValue returns Nothing only when the key itself is missing. A missing
            ' value returns the default 0, and LBound on 0 then throws, so that case ends in
            ' "Error occurred" rather than "N/A".
            digitalPID = My.Computer.Registry.GetValue(KeyPath, ValueName, 0) 'Get registry values

            'Checks for empty registry key values
            If digitalPID Is Nothing Then
                Return "N/A"
            End If

            hexdigitalPID = ""
            For keyc = LBound(digitalPID) To UBound(digitalPID)
                hexdigitalPID = hexdigitalPID & " " & Hex(digitalPID(keyc))
            Next

            'Sets Variables
            StartKey = 52
            ' Bytes 52 through 67 of the binary value, 16 bytes in all, are copied into Key. Only
            ' the first 15 of them (iByte) take part in the division.
            EndKey = StartKey + 15
            iKeyChars = 29
            iByte = 15

            ' Key is a String array, so each byte is stored as text and converted back to a number
            ' when used in the arithmetic below.
            ReDim Key(EndKey - StartKey)
            ReDim Out(iKeyChars + 1)

            'Adds binary values together and converts to HEX #'s
            name = ""
            For c = StartKey To EndKey
                Key(c - StartKey) = digitalPID(c)
                name = name & " " & Hex(Key(c - StartKey))
            Next

            'Spaces out every 5 characters
            Temp = ""
            ' Builds 29 characters, from position 28 down to 0. Positions where (c + 1) Mod 6 = 0,
            ' namely 5, 11, 17 and 23, become dashes, which gives five groups of five symbols.
            For c = iKeyChars - 1 To 0 Step -1
                If (c + 1) Mod 6 = 0 Then
                    Out(c) = "-"
                    Temp = Temp & "-"
                Else
                    CurrentPos = 0
                    ' Long division of the 15-byte number by 24, from the most significant byte
                    ' (index 14) down. Each byte keeps its quotient, and the final remainder picks
                    ' the next symbol. Repeating it peels off one base-24 digit per position.
                    For i = iByte - 1 To 0 Step -1
                        Cur = CurrentPos * (2 ^ 8) Or Key(i)
                        Key(i) = Cur \ 24
                        CurrentPos = Cur Mod 24
                    Next
                    Out(c) = Chars(CurrentPos)
                    ' Symbols are added from the last position to the first, so StrReverse
                    ' afterwards restores left-to-right order.
                    Temp = Temp & Chars(CurrentPos)
                End If
            Next

            'Output
            Return StrReverse(Temp)

        Catch ex As Exception
            ' Any exception, such as a value shorter than 68 bytes, ends up here.
            Return "Error occurred"
        End Try
    End Function

    ''' <summary>
    ''' Deletes a registry key.
    ''' </summary>
    ''' <param name="key"></param>
    ''' <remarks></remarks>
    Public Sub delete_key(ByVal key As String)
        ' Expects a path such as "HKCU\Software\Foo\Bar". Only the HKLM, HKCR, HKCU and HKUS
        ' prefixes are handled, and all errors are swallowed.
        If RegKeyExists(key) = True Then
            Try
                ' Everything after the last backslash is the subkey to delete. For
                ' "HKCU\Software\Foo\Bar", KeyName is "Bar", and the parent path below becomes
                ' "Software\Foo".
                Dim KeyName As String = key.Remove(0, key.LastIndexOf("\"))
                KeyName = KeyName.Trim("\")
                Dim MasterKey As String = "NULL"
                Dim strKey As String = "NULL"
                If key.StartsWith("HKLM\") Then
                    MasterKey = "HKLM"
                    strKey = key.Replace("HKLM\", "")
                    strKey = strKey.Remove(strKey.Length - KeyName.Length)
                    strKey = strKey.Trim("\")
                End If
                If key.StartsWith("HKCR\") Then
                    MasterKey = "HKCR"
                    strKey = key.Replace("HKCR\", "")
                    strKey = strKey.Remove(strKey.Length - KeyName.Length)
                    strKey = strKey.Trim("\")
                End If
                If key.StartsWith("HKCU\") Then
                    MasterKey = "HKCU"
                    strKey = key.Replace("HKCU\", "")
                    strKey = strKey.Remove(strKey.Length - KeyName.Length)
                    strKey = strKey.Trim("\")
                End If
                If key.StartsWith("HKUS\") Then
                    MasterKey = "HKUS"
                    strKey = key.Replace("HKUS\", "")
                    strKey = strKey.Remove(strKey.Length - KeyName.Length)
                    strKey = strKey.Trim("\")
                End If
                ' This is the starting value of rk when no prefix matched. Opening a subkey
                ' literally named "NULL" normally returns Nothing, and the call on it below then
                ' throws into the outer catch.
                Dim rk As RegistryKey = Registry.LocalMachine.OpenSubKey("NULL", True)
                If MasterKey = "HKLM" Then
                    rk = Registry.LocalMachine.OpenSubKey(strKey, True)
                End If
                If MasterKey = "HKCR" Then
                    rk = Registry.ClassesRoot.OpenSubKey(strKey, True)
                End If
                If MasterKey = "HKCU" Then
                    rk = Registry.CurrentUser.OpenSubKey(strKey, True)
                End If
                If MasterKey = "HKUS" Then
                    rk = Registry.Users.OpenSubKey(strKey, True)
                End If
                Try
                    ' DeleteSubKey throws InvalidOperationException when the key has subkeys, so
                    ' only in that case the whole tree is removed.
                    rk.DeleteSubKey(KeyName, True)
                Catch ex As InvalidOperationException
                    rk.DeleteSubKeyTree(KeyName)
                End Try
                rk.Close()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Deletes a registry value.
    ''' </summary>
    ''' <param name="key"></param>
    ''' <remarks></remarks>
    Public Sub delete_value(ByVal key As String)
        ' Expects "hive\path|ValueName", for example "HKCU\Software\Foo|Size". RegKeyExists
        ' accepts that form, because it turns the "|" into a backslash.
        If RegKeyExists(key) = True Then
            Try
                ' The text after the last "|" is the value name. Trimming "\" and then "|" from
                ' what is left gives the parent key path "Software\Foo".
                Dim KeyName As String = key.Remove(0, key.LastIndexOf("|"))
                KeyName = KeyName.Trim("|")
                Dim MasterKey As String = "NULL"
                Dim strKey As String = "NULL"
                If key.StartsWith("HKLM\") Then
                    MasterKey = "HKLM"
                    strKey = key.Replace("HKLM\", "")
                    strKey = strKey.Remove(strKey.Length - KeyName.Length)
                    strKey = strKey.Trim("\")
                    strKey = strKey.Trim("|")
                End If
                If key.StartsWith("HKCR\") Then
                    MasterKey = "HKCR"
                    strKey = key.Replace("HKCR\", "")
                    strKey = strKey.Remove(strKey.Length - KeyName.Length)
                    strKey = strKey.Trim("\")
                    strKey = strKey.Trim("|")
                End If
                If key.StartsWith("HKCU\") Then
                    MasterKey = "HKCU"
                    strKey = key.Replace("HKCU\", "")
                    strKey = strKey.Remove(strKey.Length - KeyName.Length)
                    strKey = strKey.Trim("\")
                    strKey = strKey.Trim("|")
                End If
                If key.StartsWith("HKUS\") Then
                    MasterKey = "HKUS"
                    strKey = key.Replace("HKUS\", "")
                    strKey = strKey.Remove(strKey.Length - KeyName.Length)
                    strKey = strKey.Trim("\")
                    strKey = strKey.Trim("|")
                End If
                Dim rk As RegistryKey = Registry.LocalMachine.OpenSubKey("NULL", True)
                If MasterKey = "HKLM" Then
                    rk = Registry.LocalMachine.OpenSubKey(strKey, True)
                End If
                If MasterKey = "HKCR" Then
                    rk = Registry.ClassesRoot.OpenSubKey(strKey, True)
                End If
                If MasterKey = "HKCU" Then
                    rk = Registry.CurrentUser.OpenSubKey(strKey, True)
                End If
                If MasterKey = "HKUS" Then
                    rk = Registry.Users.OpenSubKey(strKey, True)
                End If
                Try
                    ' With True, DeleteValue throws when the value is missing. That exception is
                    ' ignored, so the key is still closed.
                    rk.DeleteValue(KeyName, True)
                Catch ex As Exception

                End Try
                rk.Close()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns true if a registry key exists.
    ''' </summary>
    ''' <param name="key"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function RegKeyExists(ByVal key As String) As Boolean
        ' Accepts "|" or "\" before the last segment and also allows HKCC. It returns True when
        ' the whole path opens as a key, or otherwise when its last segment exists as a value
        ' under the parent key.
        Dim k As String
        Try
            ' Converting "|" to "\" lets value paths from delete_value be tried first as a subkey,
            ' then as a value.
            If key.Contains("|") Then
                key = key.Replace("|", "\")
            End If
            If key.EndsWith("\") = True Then
                key = key.TrimEnd("\")
            End If
            k = key
            Dim value As Object
            Dim rk As RegistryKey
            ' Keys are opened writable, so a key that exists but cannot be opened for writing
            ' throws and returns False.
            If key.StartsWith("HKLM\") = True Then
                key = key.Replace("HKLM\", "")
                rk = Registry.LocalMachine.OpenSubKey(key, True)
            ElseIf key.StartsWith("HKCU\") = True Then
                key = key.Replace("HKCU\", "")
                rk = Registry.CurrentUser.OpenSubKey(key, True)
            ElseIf key.StartsWith("HKCR\") = True Then
                key = key.Replace("HKCR\", "")
                rk = Registry.ClassesRoot.OpenSubKey(key, True)
            ElseIf key.StartsWith("HKCC\") = True Then
                key = key.Replace("HKCC\", "")
                rk = Registry.CurrentConfig.OpenSubKey(key, True)
            ElseIf key.StartsWith("HKUS\") = True Then
                key = key.Replace("HKUS\", "")
                rk = Registry.Users.OpenSubKey(key, True)
            Else
                rk = Nothing
            End If
            ' Not a key (or an unknown prefix), so the path is expanded to a full hive name, which
            ' Registry.GetValue requires, and tried as a value.
            If rk Is Nothing = True Then
                If k.StartsWith("HKLM\") = True Then
                    k = k.Replace("HKLM\", "HKEY_LOCAL_MACHINE\")
                ElseIf k.StartsWith("HKCU\") = True Then
                    k = k.Replace("HKCU\", "HKEY_CURRENT_USER\")
                ElseIf k.StartsWith("HKCR\") = True Then
                    k = k.Replace("HKCR\", "HKEY_CLASSES_ROOT\")
                ElseIf k.StartsWith("HKUS\") = True Then
                    k = k.Replace("HKUS\", "HKEY_USERS\")
                ElseIf k.StartsWith("HKCC\") = True Then
                    k = k.Replace("HKCC\", "HKEY_CURRENT_CONFIG\")
                End If
                Dim realvaluename As String
                ' "HKEY_CURRENT_USER\Software\Foo\Size" splits into key
                ' "HKEY_CURRENT_USER\Software\Foo" and value name "Size". A value whose data is
                ' missing counts as absent.
                Dim lastindex As Integer = k.LastIndexOf("\")
                realvaluename = k.Remove(0, lastindex + 1)
                k = k.Remove(lastindex)
                value = Registry.GetValue(k, realvaluename, Nothing)
                If value Is Nothing = True Then
                    Return False
                End If
                Return True
            Else
                rk.Close()
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns true if connected to the internet.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function InternetConnectionAvailable() As Boolean
        ' Returns the Boolean from the wininet check against this fixed URL.
        Dim sWebsite As String = "http://www.google.com"
        Return InternetCheckConnection(sWebsite, 1, 0)
    End Function

    ''' <summary>
    ''' Returns the size of a file in bytes.
    ''' </summary>
    ''' <param name="filename"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetSize(ByVal filename As String) As Double
        ' A missing file makes Length throw FileNotFoundException, which reaches the caller.
        Dim fInfo As New FileInfo(filename)
        Return fInfo.Length
    End Function

    ''' <summary>
    ''' Returns the size of a file in kilobytes.
    ''' </summary>
    ''' <param name="filename"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetSizeKB(ByVal filename As String) As Long
        Dim fInfo As New FileInfo(filename)
        ' The Double quotient is converted to Long, rounding to nearest with ties to even: 1536
        ' bytes gives 1.5, which becomes 2, and 2560 bytes gives 2.5, which also becomes 2.
        Return fInfo.Length / 1024
    End Function
    ''' <summary>
    ''' Returns the size of a file in megabytes.
    ''' </summary>
    ''' <param name="filename"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetSizeMB(ByVal filename As String) As Double
        Dim fInfo As New FileInfo(filename)
        ' No rounding here, so 1572864 bytes gives exactly 1.5.
        Return fInfo.Length / 1024 / 1024
    End Function
    ''' <summary>
    ''' Returns the size of a file in gigabytes.
    ''' </summary>
    ''' <param name="filename"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetSizeGB(ByVal filename As String) As Double
        Dim fInfo As New FileInfo(filename)
        Return fInfo.Length / 1024 / 1024 / 1024
    End Function


    ''' <summary>
    ''' Returns true if file is in use. 2.0 or above.
    ''' </summary>
    ''' <param name="sFile"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function FileInUse(ByVal sFile As String) As Boolean
        ' A path that does not exist reports False, meaning not in use.
        If File.Exists(sFile) Then
            Dim ff As Short
            Try
                ff = FreeFile()
                ' Opening with an exclusive read-write lock fails if another handle has the file
                ' open or access is denied. Any such failure counts as in use.
                FileOpen(ff, sFile, OpenMode.Binary, OpenAccess.ReadWrite, OpenShare.LockReadWrite)
                FileClose(ff)
            Catch
                Return True
            End Try
        End If
        Return False
    End Function

    ''' <summary>
    ''' Deletes file if permitted. Requires a path.
    ''' </summary>
    ''' <param name="path"></param>
    ''' <remarks></remarks>
    Public Sub DeleteIfPermitted(ByVal path As String)
        Try
            ' Deletes only files that exist and are not locked. Any error during the deletion is
            ' silently ignored.
            If My.Computer.FileSystem.FileExists(path) = True Then
                If FileInUse(path) = True Then
                Else
                    My.Computer.FileSystem.DeleteFile(path)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns true if file is accessible. Requires a path.
    ''' </summary>
    ''' <param name="path"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function FileAccessible(ByVal path As String) As Boolean
        Try
            ' True only for an existing file that FileInUse can open exclusively.
            If My.Computer.FileSystem.FileExists(path) = True Then
                If FileInUse(path) = True Then
                    'in use
                    Return False
                Else
                    'true
                    Return True
                End If
            Else
                'doesnt exist
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns total size in kilobytes of files in a folder. Returns string.
    ''' </summary>
    ''' <param name="dirpath"></param>
    ''' <param name="recurse"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetContentsSize(ByVal dirpath As String, ByVal recurse As Boolean) As String
        ' The running total is kept as a string and goes through CDbl on each step. The final
        ' Double is implicitly converted back to String on return.
        Dim total_size As String = "0"
        Dim fils As String
        Try
            If recurse = True Then
                For Each fils In My.Computer.FileSystem.GetFiles(dirpath, FileIO.SearchOption.SearchAllSubDirectories)
                    ' Each file is rounded to whole kilobytes before adding, so 100 files of 100
                    ' bytes each add 0 each and the total is "0".
                    total_size = CDbl(total_size) + CDbl(GetSizeKB(fils))
                Next
            Else
                For Each fils In My.Computer.FileSystem.GetFiles(dirpath, FileIO.SearchOption.SearchTopLevelOnly)
                    total_size = CDbl(total_size) + CDbl(GetSizeKB(fils))
                Next
            End If

        Catch ex As Exception

        End Try
        ' If enumeration throws part way, the total gathered so far is returned.
        Return CDbl(total_size)
    End Function

    ''' <summary>
    ''' Returns the folder path of a file path.
    ''' </summary>
    ''' <param name="FileFullPath"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function FolderFromFileName(ByVal FileFullPath As String) As String
        ' The string is taken as a one-character array, so this finds the last backslash.
        ' "C:\a\b.txt" gives index 4, then 5, and the result is "C:\a\" with its trailing
        ' separator. A path with no backslash gives -1, then 0, and an empty string.
        Dim nLastBack As Integer = FileFullPath.LastIndexOfAny("\")
        nLastBack += 1
        Return FileFullPath.Substring(0, nLastBack)
    End Function

    ''' <summary>
    ''' Returns file count in a folder. Returns long.
    ''' </summary>
    ''' <param name="dirpath"></param>
    ''' <param name="recurse"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function FileCount(ByVal dirpath As String, ByVal recurse As Boolean) As Long
        ' Any failure, such as a missing folder, returns 0 rather than a partial count.
        Try
            Dim count As Long = 0
            Dim fils As String
            If recurse = True Then
                For Each fils In My.Computer.FileSystem.GetFiles(dirpath, FileIO.SearchOption.SearchAllSubDirectories)
                    count += 1
                Next
            Else
                For Each fils In My.Computer.FileSystem.GetFiles(dirpath, FileIO.SearchOption.SearchTopLevelOnly)
                    count += 1
                Next

            End If
            Return count
        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Returns the folder count in a specified folder. Returns long.
    ''' </summary>
    ''' <param name="dirpath"></param>
    ''' <param name="recurse"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function FolderCount(ByVal dirpath As String, ByVal recurse As Boolean) As Long
        ' Unlike FileCount, there is no catch here, so a missing or inaccessible folder throws to
        ' the caller.
        Dim count As Long = 0
        Dim direc As String
        If recurse = True Then
            For Each direc In My.Computer.FileSystem.GetDirectories(dirpath, FileIO.SearchOption.SearchAllSubDirectories)
                count += 1
            Next
        Else
            For Each direc In My.Computer.FileSystem.GetDirectories(dirpath, FileIO.SearchOption.SearchTopLevelOnly)
                count += 1
            Next
        End If
        Return count
    End Function

    ''' <summary>
    ''' Returns true if process is running. Requires a process name. Ex: notepad++ or firefox.exe or iexplore
    ''' </summary>
    ''' <param name="procname"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ProcessRunning(ByVal procname As String) As Boolean
        ' The name is passed through unchanged, unlike EndProcess, which strips a trailing ".exe"
        ' before the lookup.
        Dim procs() As Process = Process.GetProcessesByName(procname)
        If procs.Count <> 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Ends all processes with the specified name. Ex: notepad++ or firefox.exe or iexplore
    ''' </summary>
    ''' <param name="processname"></param>
    ''' <remarks></remarks>
    Public Sub EndProcess(ByVal processname As String)
        ' GetProcessesByName matches names without the extension, so a trailing ".exe" is cut off
        ' first: "firefox.exe" becomes "firefox". The EndsWith check is case-sensitive.
        If processname.EndsWith(".exe") = False Then
            Dim processList() As Process = Process.GetProcessesByName(processname)
            For Each pr As Process In processList
                Try
                    pr.Kill()
                Catch ex As Exception
                    Continue For
                End Try
            Next
        Else
            ' Processes that cannot be killed, for example ones that have already exited or lack
            ' access rights, are skipped so the rest are still ended.
            Dim processList() As Process = Process.GetProcessesByName(processname.Remove(processname.Length - 4))
            For Each pr As Process In processList
                Try
                    pr.Kill()
                Catch ex As Exception
                    Continue For
                End Try
            Next
        End If
    End Sub


    ''' <summary>
    ''' Returns an Icon from a specified file path and index. 2.0 or above. 
    ''' </summary>
    ''' <param name="Path"></param>
    ''' <param name="Index"></param>
    ''' <param name="small"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ReturnIcon(ByVal Path As String, ByVal Index As Integer, Optional ByVal small As Boolean = False) As System.Drawing.Icon
        Dim hIcon As Integer
        Dim hIconEx As Integer
        ' Asks for one icon at Index, filling both the large and small handles. If no large icon
        ' comes back, it retries with index 0.
        ExtractIcon(Path, Index, hIcon, hIconEx, 1)
        If hIcon = 0 Then
            ExtractIcon(Path, 0, hIcon, hIconEx, 1)
        End If
        ' Success is judged only by the large handle, so the small handle may be returned even
        ' when the large icon is the only one known to exist.
        If hIcon <> 0 Then
            If small = True Then
                Return System.Drawing.Icon.FromHandle(New System.IntPtr(hIconEx))
            Else
                Return System.Drawing.Icon.FromHandle(New System.IntPtr(hIcon))
            End If
        Else
            Return Nothing
        End If
    End Function

End Class
