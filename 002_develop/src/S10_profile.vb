''' <summary>
''' Typed view over a NormeLor object of class "profile", which reads and writes its filename string
''' through a slot index looked up once by name and shared by all instances.
''' </summary>
Public Class S10_profile
    Inherits NormeLor.Any
    Public Sub New()
        S10classname = "profile"
    End Sub
    Friend Shared slotindex_filename As Integer
    Public Sub Initialize_slotindex()
        slotindex_filename = ic.IndexByName("filename")
    End Sub
    Public Property filename As String
        Get
            Return ic.StringByIndex(slotindex_filename)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_filename) = value
        End Set
    End Property
    Public Function Slot() As S10_Slots_profile
        Return New S10_Slots_profile(ic)
    End Function
End Class
