Imports System.IO
Imports System.Reflection

''' <summary>
''' Drives the program's main form, the default instance that My.MyApplication starts, as a user does.
''' Modal dialogs are answered from a timer that ticks inside their message loop.
''' </summary>
Public Class UITests
    Implements IDisposable

    ''' <summary>
    ''' Nothing as a reply tells AnswerDialog to close the dialog rather than type into it.
    ''' </summary>
    Private Const CloseDialog As String = Nothing
    ''' <summary>
    ''' This is the same default instance that the program's own code reaches as UI, so EnterKey's
    ''' write to UI.AESKEY reaches the form under test.
    ''' </summary>
    Private ReadOnly ui As UI = Global.inCrypto.My.MyProject.Forms.UI
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "incrypto-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Started by Answer and stopped by AnswerDialog once the last queued reply is taken.
    ''' </summary>
    Private ReadOnly answerTimer As New Timer With {.Interval = 50}
    ''' <summary>
    ''' Collects every message box text in a test; asserts compare the whole list, so an unexpected
    ''' box fails the test.
    ''' </summary>
    Private ReadOnly messages As New List(Of String)
    Private replies As Queue(Of String)
    ''' <summary>
    ''' Holds the dialog last answered; skipping it keeps a dialog that is still closing from taking
    ''' a second reply.
    ''' </summary>
    Private answered As Form

    Public Sub New()
        Directory.CreateDirectory(dir)
        AddHandler answerTimer.Tick, AddressOf AnswerDialog
        ' The form is shown for each test and closed again in Dispose.
        ui.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        answerTimer.Dispose()
        ui.Close()
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>
    ''' Answers the next modal dialogs in turn: a reply goes into the dialog's focused box and presses
    ''' its accept button; CloseDialog closes it. A message box's text is kept in messages.
    ''' </summary>
    Private Sub Answer(ParamArray answers() As String)
        ' Replaces any unused replies from an earlier call and forgets the last answered dialog,
        ' so the next modal form that appears gets the first reply.
        replies = New Queue(Of String)(answers)
        answered = Nothing
        answerTimer.Start()
    End Sub

    Private Sub AnswerDialog(sender As Object, e As EventArgs)
        ' Only visible modal forms qualify, so the main form and an already answered dialog are
        ' ignored; until a dialog appears, the tick does nothing.
        Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso f IsNot answered)
        If dialog Is Nothing Then Return
        answered = dialog
        Dim reply As String = replies.Dequeue()
        ' Stopping once the queue is empty keeps later ticks from dequeuing from an empty queue,
        ' which would throw.
        If replies.Count = 0 Then answerTimer.Stop()
        ' Reads a private msgbox_text field by reflection; forms without that field, such as the
        ' key dialog, add nothing to messages.
        Dim messageText As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If messageText IsNot Nothing Then messages.Add(CStr(messageText.GetValue(dialog)))
        If reply Is Nothing Then
            dialog.Close()
        Else
            ' The reply goes into whichever control has focus, then the accept button is clicked,
            ' just as pressing Enter would.
            dialog.ActiveControl.Text = reply
            CType(dialog.AcceptButton, Button).PerformClick()
        End If
    End Sub

    Private Sub ClickTab(text As String)
        ' Finds the tab buttons that SuperTabControl.EndInit adds, one per tab, by their exact
        ' text, with the spelling as it stands.
        ui.ctrlUITAB.Controls.OfType(Of Button)().Single(Function(b) b.Text = text).PerformClick()
    End Sub

    <Fact>
    Public Sub TabsShowTheirPanelAndTitle()
        ' Each tab shows its own panel and description; the About tab leaves the previous
        ' description in place.
        ClickTab("AES Encrpytion")
        Assert.True(ui.SuperTabControlPanel2.Visible)
        Assert.False(ui.SuperTabControlPanel6.Visible)
        Assert.Equal("AES encrypts text with a 'key' that is required to reverse the encryption.", ui.txtTitle.Text)
        ClickTab("File Hashing")
        Assert.True(ui.SuperTabControlPanel6.Visible)
        Assert.Equal("Checksums (or hashes) are unique fixed length identifiers for files and strings.", ui.txtTitle.Text)
        ClickTab("Base64 Encoding")
        Assert.True(ui.SuperTabControlPanel1.Visible)
        Assert.Equal("Base64 is used to encode text for transmission to prevent unwanted modification.", ui.txtTitle.Text)
        ClickTab("About")
        Assert.True(ui.SuperTabControlPanel3.Visible)
        Assert.False(ui.SuperTabControlPanel1.Visible)
        Assert.True(ui.tabAbout.IsSelected)
        Assert.Equal("Base64 is used to encode text for transmission to prevent unwanted modification.", ui.txtTitle.Text)
    End Sub

    <Fact>
    Public Sub BrowseShowsTheFileHashesAndCancelKeepsThem()
        Dim file As String = Path.Combine(dir, "check.txt")
        System.IO.File.WriteAllText(file, "123456789")
        ' The path goes into the open dialog's focused box and OK is pressed.
        Answer(file)
        ui.btnLoadFile.PerformClick()
        Assert.Equal(file, ui.txtFilePath.Text)
        Assert.Equal("25f9e794323b453885f5181f1b624d0b", ui.txtMD5.Text)
        ' MD5 and CRC32 match the check values used for 123456789 in the utilities' tests; SHA1
        ' and SHA256 here are taken of that same text.
        Assert.Equal("f7c3bc1d808e04732adf679965ccc34ca7ae3441", ui.txtShA1.Text)
        Assert.Equal("15E2B0D3C33891EBB0F1EF609EC419420C20E320CE94C65FBC8C3312448EB225", ui.txtSHA256.Text)
        Assert.Equal("CBF43926", ui.txtCRC32.Text)
        ' Cancelling the dialog must leave the path and every hash as they were.
        Answer(CloseDialog)
        ui.btnLoadFile.PerformClick()
        Assert.Equal(file, ui.txtFilePath.Text)
        Assert.Equal("CBF43926", ui.txtCRC32.Text)
    End Sub

    <Fact>
    Public Sub Base64EncodesDecodesAndRejectsInvalidText()
        ClickTab("Base64 Encoding")
        ' Encode replaces the box's text with its Base64 form; Hi becomes SGk= and decodes back to
        ' Hi.
        ui.txtBase64.Text = "Hi"
        ui.txtEncode.PerformClick()
        Assert.Equal("SGk=", ui.txtBase64.Text)
        ui.txtDecode.PerformClick()
        Assert.Equal("Hi", ui.txtBase64.Text)
        ' Hi is not valid Base64, so decoding brings up a message box, which is closed, and the
        ' text must stay as it was.
        Answer(CloseDialog)
        ui.txtDecode.PerformClick()
        Assert.Equal({"There are invalid characters in the text entry area."}, messages)
        Assert.Equal("Hi", ui.txtBase64.Text)
    End Sub

    <Fact>
    Public Sub AesEncryptsWithTheEnteredKeyOnlyOnOKAndRejectsAWrongOne()
        ClickTab("AES Encrpytion")
        ui.txtAES.Text = "secret crème brûlée"
        ' The expected text is computed with the same key, so this assert needs encryption to give
        ' the same output for the same text and key.
        Answer("key one")
        ui.encodeAES.PerformClick()
        Dim encrypted As String = CryptographyFunctions.AES_Encrypt("secret crème brûlée", "key one")
        Assert.Equal(encrypted, ui.txtAES.Text)
        ' Closing the key dialog without OK must leave the text untouched, for decryption here and
        ' for encryption below.
        Answer(CloseDialog)
        ui.decodeAES.PerformClick()
        Assert.Equal(encrypted, ui.txtAES.Text)
        Answer("key one")
        ui.decodeAES.PerformClick()
        Assert.Equal("secret crème brûlée", ui.txtAES.Text)
        Answer(CloseDialog)
        ui.encodeAES.PerformClick()
        Assert.Equal("secret crème brûlée", ui.txtAES.Text)
        ui.txtAES.Text = encrypted
        ' A wrong key brings up a message box after the key dialog, so two replies are queued: the
        ' key, then a close for the message.
        Answer("wrong key", CloseDialog)
        ui.decodeAES.PerformClick()
        Assert.Equal({"You entered an incorrect decryption key. Please try again."}, messages)
        Assert.Equal(encrypted, ui.txtAES.Text)
    End Sub

    <Fact>
    Public Sub ImportAndExportMoveTextBetweenFileAndBoxOnBothTabs()
        Dim source As String = Path.Combine(dir, "in.txt")
        System.IO.File.WriteAllText(source, "from a file")
        ' Each tuple pairs a tab with its text box and its import and export buttons, so one loop
        ' checks both tabs.
        For Each page In {(Tab:="Base64 Encoding", Box:=ui.txtBase64, Import:=ui.txtBase64Import, Export:=ui.txtBase64Export),
                          (Tab:="AES Encrpytion", Box:=ui.txtAES, Import:=ui.importAES, Export:=ui.exportAES)}
            ClickTab(page.Tab)
            Answer(source)
            page.Import.PerformClick()
            Assert.Equal("from a file", page.Box.Text)
            Answer(CloseDialog)
            page.Import.PerformClick()
            Assert.Equal("from a file", page.Box.Text)
            ' The file is named after the tab, so each pass writes a separate file.
            Dim target As String = Path.Combine(dir, page.Tab & ".txt")
            page.Box.Text = "to a file"
            Answer(target)
            page.Export.PerformClick()
            Assert.Equal("to a file", System.IO.File.ReadAllText(target))
        Next
    End Sub
End Class
