''' <summary>
''' Runs the main form's message loop until that form closes.
''' </summary>
Module Program
	Sub Main()
		Application.Run(New PCI_M114G_M2X4)
	End Sub
End Module
