Public Class EnterKey
    ' OK hands the key to the main form. Closing the dialog any other way leaves UI.AESKEY as it was.
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        UI.AESKEY = txtKey.Text
        Me.Close()
    End Sub
End Class
