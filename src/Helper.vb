''' <summary>
''' Opens a new, non-modal Form2 showing the given title and text.
''' </summary>
Public Class Helper

	Public Shared Sub showhelp(ByVal title As String, ByVal txt As String)
		Dim hf As New Form2
		hf.Text = title
		hf.Label1.Text = txt
		hf.Show()
	End Sub

End Class
