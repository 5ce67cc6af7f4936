''' <summary>
''' An empty kta01 blanks vtext and calls ic.SetInSync(True); otherwise it calls
''' ic.RfcDatabaseRead(True, False, "").
''' </summary>
Public Class tvcat
	Inherits S10_tvcat
	Sub DatabaseRead_tvcat()
		If kta01 = "" Then
			vtext = "" : ic.SetInSync(true)
		Else
			ic.RfcDatabaseRead(True, False, "")
		End If
	End Sub
	
End Class
