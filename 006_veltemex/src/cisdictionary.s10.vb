' Declares the cisdictionary class and its slot accessor class. It defines no slots, so each
' accessor only holds the ic reference it is given.
Imports NormeLor
Public Class S10_cisdictionary : Inherits NormeLor.Any
    Sub new()
        S10classname = "cisdictionary"
    End Sub
    ''' <summary>
    ''' Left empty because this class has no slot names to resolve.
    ''' </summary>
    Sub Initialize_slotindex()

    End Sub
    Function Slot() As S10_Slots_cisdictionary
        Return New S10_Slots_cisdictionary(ic)
    End Function
End Class
Public Class S10_Slots_cisdictionary
    Public ic As NormeLor.SmaragdObject
    Sub new(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub


     'no user method
End Class
