''' <summary>
''' An empty kta03 blanks vtext and calls ic.SetInSync(True); otherwise it calls
''' ic.RfcDatabaseRead(True, False, "").
''' </summary>
Public Class tvcct
	Inherits S10_tvcct
	Sub DatabaseRead_tvcct()
		If kta03 = "" Then
			vtext = "" : ic.SetInSync(true)
		Else
			ic.RfcDatabaseRead(True, False, "")
		End If
	End Sub
	
End Class
