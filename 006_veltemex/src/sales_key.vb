''' <summary>
''' Gives typed access to a single string value, vbeln, by caching its slot position in a shared
''' field during Initialize_slotindex. The property and the S10_Slots_sales_key wrapper both index
''' with that field, so initialization must come before either is used.
''' </summary>
Public Class S10_sales_key
    Inherits NormeLor.Any
    Public Sub New()
        S10classname = "sales_key"
    End Sub
    Friend Shared slotindex_vbeln As Integer
    Public Sub Initialize_slotindex()
        slotindex_vbeln = ic.IndexByName("vbeln")
    End Sub
    Public Property vbeln() As String
        Get
            Return ic.StringByIndex(slotindex_vbeln)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vbeln) = value
        End Set
    End Property
    Public Function [Slot]() As S10_Slots_sales_key
        Return New S10_Slots_sales_key(Me.ic)
    End Function
End Class
Public Class S10_Slots_sales_key
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        Me.ic = myic
    End Sub
    Public ReadOnly Property vbeln() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_sales_key.slotindex_vbeln)
        End Get
    End Property
End Class
