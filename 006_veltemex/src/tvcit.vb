''' <summary>
''' An empty kta09 blanks vtext and calls ic.SetInSync(True); otherwise it calls
''' ic.RfcDatabaseRead(True, False, "").
''' </summary>
Public Class tvcit
	Inherits S10_tvcit
	Sub DatabaseRead_tvcit()
		If kta09 = "" Then
			vtext = "" : ic.SetInSync(true)
		Else
			ic.RfcDatabaseRead(True, False, "")
		End If
	End Sub
	
End Class
