' Gives typed access to three string values and one decimal value of the object reached through
' ic, reading and writing them by slot positions looked up once by name. As in S10_knc1period,
' Initialize_slotindex must fill the shared indices before any property is used, and Slot wraps
' the same ic in S10_Slots_knkk.
Imports NormeLor

Public Class S10_knkk
    Inherits Any

    Public Sub New()
        S10classname = "knkk"
    End Sub

    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_kunnr As Integer
    Friend Shared slotindex_kkber As Integer
    Friend Shared slotindex_klimk As Integer

    Public Sub Initialize_slotindex()

        ' The four lookups are independent, so their order does not matter; each result is shared
        ' by all S10_knkk instances and replaced on every call.
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_kunnr = ic.IndexByName("kunnr")
        slotindex_kkber = ic.IndexByName("kkber")
        slotindex_klimk = ic.IndexByName("klimk")

    End Sub

    Public Property mandt As String
        Get
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property


    Public Property kunnr As String
        Get
            Return ic.StringByIndex(slotindex_kunnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kunnr) = value
        End Set
    End Property

    Public Property kkber As String
        Get
            Return ic.StringByIndex(slotindex_kkber)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kkber) = value
        End Set
    End Property


    Public Property klimk As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_klimk)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_klimk) = value
        End Set
    End Property

    Public Function Slot() As S10_Slots_knkk
        Return New S10_Slots_knkk(ic)
    End Function


End Class
