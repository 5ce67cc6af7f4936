' Single-slot wrapper for class "addonsimplestring". Initialize_slotindex caches the position of
' "content" in a shared field, and the content property reads and writes that string through ic.
' Slot() returns S10_Slots_addonsimplestring over the same ic for the Slot object itself.
Imports NormeLor

Public Class S10_addonsimplestring
    Inherits NormeLor.Any
    Public Sub New()
        MyBase.S10classname = "addonsimplestring"
    End Sub
    ''' <summary>
    ''' This shared position stays 0 until Initialize_slotindex runs.
    ''' </summary>
    Friend Shared slotindex_content As Integer
    Public Sub Initialize_slotindex()
        slotindex_content = ic.IndexByName("content")
    End Sub
    Public Property content() As String
        Get
            Return ic.StringByIndex(slotindex_content)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_content) = value
        End Set
    End Property

    Public Function Slot() As S10_Slots_addonsimplestring
        Return New S10_Slots_addonsimplestring(ic)
    End Function
End Class

Public Class S10_Slots_addonsimplestring
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property content() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_addonsimplestring.slotindex_content)
        End Get
    End Property
End Class
