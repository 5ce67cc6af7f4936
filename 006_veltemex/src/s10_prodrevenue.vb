' Gives typed access to a "prodrevenue" record in the inherited ic: one string field and three
' decimal fields. Each is reached by a position that Initialize_slotindex looks up by name and
' stores in a shared integer. Slot() wraps the same ic in S10_Slots_prodrevenue, which returns the
' Slot objects at those positions. The shared positions must be set before either is used.
Imports NormeLor

Public Class S10_prodrevenue
    Inherits NormeLor.Any

    Sub New()
        MyBase.S10classname = "prodrevenue"
    End Sub

    Friend Shared slotindex_prodtype As Integer
    Friend Shared slotindex_revenue_12 As Integer
    Friend Shared slotindex_revenue_24 As Integer
    Friend Shared slotindex_revenue_36 As Integer


    ''' <summary>
    ''' Sets the positions for all instances at once; until it runs, each is 0.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_prodtype = ic.IndexByName("prodtype")
        slotindex_revenue_12 = ic.IndexByName("revenue_12")
        slotindex_revenue_24 = ic.IndexByName("revenue_24")
        slotindex_revenue_36 = ic.IndexByName("revenue_36")
    End Sub

    Public Property prodtype() As String
        Get
            Return ic.StringByIndex(slotindex_prodtype)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_prodtype) = value
        End Set
    End Property
    ''' <summary>
    ''' The three revenue properties go through DecimalByIndex, so they read and write Decimal
    ''' values directly rather than strings.
    ''' </summary>
    Public Property revenue_12() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_revenue_12)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_revenue_12) = value
        End Set
    End Property
    Public Property revenue_24() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_revenue_24)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_revenue_24) = value
        End Set
    End Property
    Public Property revenue_36() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_revenue_36)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_revenue_36) = value
        End Set
    End Property

    Public Function Slot() As S10_Slots_prodrevenue
        Return New S10_Slots_prodrevenue(ic)
    End Function
End Class

''' <summary>
''' Uses S10_prodrevenue's shared positions, so its Slot lookups only land on the intended fields
''' after that class's Initialize_slotindex has run.
''' </summary>
Public Class S10_Slots_prodrevenue
    Public ic As NormeLor.SmaragdObject

    Public Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property prodtype() As Slot
        Get
            Return ic.SlotByIndex(S10_prodrevenue.slotindex_prodtype)
        End Get
    End Property
    Public ReadOnly Property revenue_12() As Slot
        Get
            Return ic.SlotByIndex(S10_prodrevenue.slotindex_revenue_12)
        End Get
    End Property
    Public ReadOnly Property revenue_24() As Slot
        Get
            Return ic.SlotByIndex(S10_prodrevenue.slotindex_revenue_24)
        End Get
    End Property
    Public ReadOnly Property revenue_36() As Slot
        Get
            Return ic.SlotByIndex(S10_prodrevenue.slotindex_revenue_36)
        End Get
    End Property
End Class
