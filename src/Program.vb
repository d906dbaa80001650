''' <summary>
''' Runs the program as one modal serialComm dialog.
''' </summary>
Module Program
	Sub Main()
		Dim dialog As New serialComm()
		' ShowDialog blocks, so the program ends once the dialog closes.
		dialog.ShowDialog()
	End Sub
End Module
