Imports System.IO
Imports Microsoft.Win32

Public Class UtilFunctionsTests
    Implements IDisposable

    ''' <summary>
    ''' Each xUnit test gets a new instance, so every test has its own temp folder and registry key,
    ''' both named by a fresh GUID so that parallel or repeated runs never share state.
    ''' </summary>
    Private ReadOnly util As New UtilFunctions()
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "ninja-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' This path is relative to HKEY_CURRENT_USER; tests create it as they need it, and Dispose
    ''' removes the whole tree.
    ''' </summary>
    Private ReadOnly regPath As String = "Software\NinjaUtilitiesTests\" & Guid.NewGuid().ToString("N")

    Public Sub New()
        Directory.CreateDirectory(dir)
    End Sub

    ''' <summary>
    ''' Runs after each test; the False argument keeps DeleteSubKeyTree from throwing when a test
    ''' never created the key.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(dir, True)
        Registry.CurrentUser.DeleteSubKeyTree(regPath, False)
    End Sub

    ''' <summary>
    ''' Creates any subfolders named in name first, so name may be a relative path such as
    ''' sub\one-kb.bin; returns the full path.
    ''' </summary>
    Private Function WriteFile(name As String, bytes As Byte()) As String
        Dim file As String = Path.Combine(dir, name)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        System.IO.File.WriteAllBytes(file, bytes)
        Return file
    End Function

    <Fact>
    Public Sub AesDecryptReversesEncryptAndKeepsForeignInput()
        Dim encrypted As String = util.AES_Encrypt("attack at dawn", "pass")
        Assert.NotEqual("attack at dawn", encrypted)
        Assert.Equal("attack at dawn", util.AES_Decrypt(encrypted, "pass"))
        ' Non-ASCII text must also survive the round trip.
        Assert.Equal("crème brûlée", util.AES_Decrypt(util.AES_Encrypt("crème brûlée", "pass"), "pass"))
        ' Input that cannot be decrypted comes back unchanged rather than throwing.
        Assert.Equal("not base64!", util.AES_Decrypt("not base64!", "pass"))
    End Sub

    <Fact>
    Public Sub HashesAndChecksumsMatchKnownValues()
        ' The ASCII bytes of 123456789 are the usual check input for MD5 and CRC-32, and abc is
        ' the usual SHA test input.
        Dim file As String = WriteFile("check.txt", Text.Encoding.ASCII.GetBytes("123456789"))
        ' The expected case differs by method: MD5 and SHA1 give lower-case hex, while CRC32 and
        ' SHA256 give upper-case hex.
        Assert.Equal("25f9e794323b453885f5181f1b624d0b", util.GetMD5(file))
        Assert.Equal("CBF43926", util.GetCRC32(file))
        Assert.Equal("a9993e364706816aba3e25717850c26c9cd0d89d", util.GetSHA1("abc"))
        Assert.Equal("BA7816BF8F01CFEA414140DE5DAE2223B00361A396177A9CB410FF61F20015AD", util.GetSHA256("abc"))
        ' Each byte becomes two lower-case hex digits, keeping the leading zero: &HA gives 0a and
        ' &HFF gives ff.
        Assert.Equal("0aff", util.ByteArrayToString({&HA, &HFF}))
    End Sub

    <Fact>
    Public Sub Crc32ReadsPastOneBufferClosesTheFileAndGivesEmptyForMissingFile()
        ' This gives 9000 bytes, long enough that GetCRC32 must keep reading past its first buffer
        ' to reach the right checksum.
        Dim bytes As Byte() = Text.Encoding.ASCII.GetBytes(String.Concat(Enumerable.Repeat("123456789", 1000)))
        Dim file As String = WriteFile("long.txt", bytes)
        Assert.Equal("407589CF", util.GetCRC32(file))
        ' After hashing, the file must not be left open: FileInUse is false and DeleteIfPermitted
        ' can remove it.
        Assert.False(util.FileInUse(file))
        util.DeleteIfPermitted(file)
        Assert.False(System.IO.File.Exists(file))
        ' A missing file yields an empty string, not an exception.
        Assert.Equal("", util.GetCRC32(Path.Combine(dir, "missing.txt")))
    End Sub

    <Fact>
    Public Sub RegistryKeysAndValuesAreFoundAndDeleted()
        ' CreateSubKey makes missing parents, so this builds regPath\Child with value Setting, and
        ' a grandchild also named Child that holds a value named Child.
        Registry.CurrentUser.CreateSubKey(regPath & "\Child").SetValue("Setting", "on")
        Registry.CurrentUser.CreateSubKey(regPath & "\Child\Child").SetValue("Child", "on")
        ' RegKeyExists, delete_value and delete_key take HKCU\ plus the path, with |name appended
        ' to address a value instead of a key.
        Dim child As String = "HKCU\" & regPath & "\Child"
        Assert.True(util.RegKeyExists(child))
        Assert.True(util.RegKeyExists(child & "|Setting"))
        Assert.False(util.RegKeyExists(child & "|Other"))
        util.delete_value(child & "|Setting")
        Assert.False(util.RegKeyExists(child & "|Setting"))
        Assert.True(util.RegKeyExists(child))
        ' A name that also stands in the parent path is taken off the end only.
        util.delete_value(child & "\Child|Child")
        Assert.False(util.RegKeyExists(child & "\Child|Child"))
        ' delete_key removes only the named key and what lies under it; its parent must remain.
        util.delete_key(child & "\Child")
        Assert.False(util.RegKeyExists(child & "\Child"))
        Assert.True(util.RegKeyExists(child))
        util.delete_key(child)
        Assert.False(util.RegKeyExists(child))
        Assert.True(util.RegKeyExists("HKCU\" & regPath))
    End Sub

    <Fact>
    Public Sub WindowsSerialDecodesBytes52To66()
        ' 164 zero bytes (indexes 0 to 163), with the values 1 to 15 placed in bytes 52 to 66.
        Dim pid(163) As Byte
        For i As Integer = 0 To 14
            pid(52 + i) = CByte(i + 1)
        Next
        Registry.CurrentUser.CreateSubKey(regPath).SetValue("DigitalProductId", pid, RegistryValueKind.Binary)
        ' GetWindowsSerial takes the full hive name HKEY_CURRENT_USER, unlike the HKCU prefix used
        ' by RegKeyExists.
        Dim key As String = "HKEY_CURRENT_USER\" & regPath
        Assert.Equal("QWXBG-9RBY2-MCG7P-KT6GW-XP4VP", util.GetWindowsSerial(key, "DigitalProductId"))
        ' A missing value gives the text Error occurred instead of an exception.
        Assert.Equal("Error occurred", util.GetWindowsSerial(key, "MissingValue"))
    End Sub

    <Fact>
    Public Sub SizesOfFilesAndFolderContents()
        ' 2048 bytes at the top level and 1024 in a subfolder, 3 KB in all.
        Dim file As String = WriteFile("two-kb.bin", New Byte(2047) {})
        WriteFile(Path.Combine("sub", "one-kb.bin"), New Byte(1023) {})
        Assert.Equal(2048.0, util.GetSize(file))
        ' GetSizeKB returns a Long of whole kilobytes, while the MB and GB sizes are Doubles
        ' divided by 1024 at each step.
        Assert.Equal(2L, util.GetSizeKB(file))
        Assert.Equal(2048.0 / 1024 / 1024, util.GetSizeMB(file))
        Assert.Equal(2048.0 / 1024 / 1024 / 1024, util.GetSizeGB(file))
        ' Folder totals come back as strings of kilobytes: 2 for the top level alone, 3 when the
        ' subfolder is included.
        Assert.Equal("2", util.GetContentsSize(dir, False))
        Assert.Equal("3", util.GetContentsSize(dir, True))
    End Sub

    <Fact>
    Public Sub LockedFileIsInUseAndNotDeleted()
        Dim file As String = WriteFile("locked.txt", {1})
        ' FileShare.None makes every other open fail, which FileInUse and FileAccessible must
        ' detect, and DeleteIfPermitted must then leave the file in place.
        Using New FileStream(file, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            Assert.True(util.FileInUse(file))
            Assert.False(util.FileAccessible(file))
            util.DeleteIfPermitted(file)
            Assert.True(System.IO.File.Exists(file))
        End Using
        ' Once the stream is closed the file is free again; after deletion it is no longer
        ' accessible.
        Assert.False(util.FileInUse(file))
        Assert.True(util.FileAccessible(file))
        util.DeleteIfPermitted(file)
        Assert.False(System.IO.File.Exists(file))
        Assert.False(util.FileAccessible(file))
    End Sub

    <Fact>
    Public Sub FolderContentsAreCountedAndPathsSplit()
        WriteFile("a.txt", {1})
        WriteFile(Path.Combine("sub", "b.txt"), {1})
        ' An empty folder still counts: the top level holds one file and one folder, and the
        ' recursive count adds b.txt and deeper.
        Directory.CreateDirectory(Path.Combine(dir, "sub", "deeper"))
        Assert.Equal(1L, util.FileCount(dir, False))
        Assert.Equal(2L, util.FileCount(dir, True))
        Assert.Equal(1L, util.FolderCount(dir, False))
        Assert.Equal(2L, util.FolderCount(dir, True))
        ' The folder keeps its trailing backslash.
        Assert.Equal("C:\Tools\", util.FolderFromFileName("C:\Tools\app.exe"))
    End Sub

    <Fact>
    Public Sub ProcessesAreFoundAndEnded()
        ' A random name, so ProcessRunning cannot match any other process.
        Dim name As String = "ninja" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' Copies /bin/sleep under that name and marks it executable, so this test needs a host
        ' with /bin/sleep and chmod.
        Dim program As String = WriteFile(name, System.IO.File.ReadAllBytes("/bin/sleep"))
        Process.Start("chmod", "+x " & program).WaitForExit()
        ' EndProcess must accept the name with or without .exe; each pass starts a fresh 30-second
        ' sleep and allows up to 5 seconds for it to end.
        For Each processName As String In {name, name & ".exe"}
            Dim started As Process = Process.Start(program, "30")
            Assert.True(util.ProcessRunning(name))
            util.EndProcess(processName)
            Assert.True(started.WaitForExit(5000))
            Assert.False(util.ProcessRunning(name))
        Next
    End Sub
End Class
