''' <summary>
''' Empties t02new, then appends each rs02 from t02 in order, so repeated calls never duplicate
''' entries.
''' </summary>
Public Class testremote
	Inherits S10_testremote

	
	Sub test01()
		
		
		t02new.Clear()
		for each x as rs02 in t02
			t02new.Add(x)
		next
	End Sub
End Class
