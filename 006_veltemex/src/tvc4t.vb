''' <summary>
''' An empty ktaeb blanks vtext and calls ic.SetInSync(True); otherwise it calls
''' ic.RfcDatabaseRead(True, False, "").
''' </summary>
Public Class tvc4t
	Inherits S10_tvc4t
	Sub DatabaseRead_tvc4t()
		If ktaeb = "" Then
			vtext = "" : ic.SetInSync(true)
		Else
			ic.RfcDatabaseRead(True, False, "")
		End If
	End Sub
	
End Class
