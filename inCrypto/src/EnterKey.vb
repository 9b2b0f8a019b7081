Public Class EnterKey
    ' OK hands the key to the main form. Closing the dialog any other way leaves UI.AESKEY as it was.
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        UI.AESKEY = txtKey.Text
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    ' Mono keeps the result of the last showing; each showing starts without one.
    Private Sub EnterKey_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.DialogResult = System.Windows.Forms.DialogResult.None
    End Sub
End Class
