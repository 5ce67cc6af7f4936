''' <summary>
''' An empty kta02 blanks vtext and calls ic.SetInSync(True); otherwise it calls
''' ic.RfcDatabaseRead(True, False, "").
''' </summary>
Public Class tvcbt
	Inherits S10_tvcbt
	Sub DatabaseRead_tvcbt()
		If kta02 = "" Then
			vtext = "" : ic.SetInSync(true)
		Else
			ic.RfcDatabaseRead(True, False, "")
		End If
	End Sub
	
End Class
