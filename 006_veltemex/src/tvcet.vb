''' <summary>
''' An empty kta05 blanks vtext and calls ic.SetInSync(True); otherwise it calls
''' ic.RfcDatabaseRead(True, False, "").
''' </summary>
Public Class tvcet
	Inherits S10_tvcet
	Sub DatabaseRead_tvcet()
		If kta05 = "" Then
			vtext = "" : ic.SetInSync(true)
		Else
			ic.RfcDatabaseRead(True, False, "")
		End If
	End Sub
	
End Class
