Module FileFunctions

	' Puts the text of the file that the user picks into the box. A cancel changes nothing.
	Public Sub read_file(ByVal box As TextBox)
		Using dialog As New OpenFileDialog()
			If dialog.ShowDialog() = DialogResult.OK Then
				box.Text = System.IO.File.ReadAllText(dialog.FileName)
			End If
		End Using
	End Sub

	' Writes the box's text to the file that the user picks. A cancel changes nothing.
	Public Sub write_file(ByVal box As TextBox)
		Using dialog As New SaveFileDialog()
			If dialog.ShowDialog() = DialogResult.OK Then
				System.IO.File.WriteAllText(dialog.FileName, box.Text)
			End If
		End Using
	End Sub

End Module
