' Wraps a "plantavailability" record held in the inherited ic with four string properties. They
' read and write by field positions that Initialize_slotindex caches in shared integers. Slot()
' returns an S10_Slots_plantavailability over the same ic that uses those positions to expose the
' Slot objects.
Imports NormeLor

Public Class S10_plantavailability
    Inherits NormeLor.Any

    Sub New()
        MyBase.S10classname = "plantavailability"
    End Sub

    ''' <summary>
    ''' Shared by every instance and by the Slots wrapper; each is zero until Initialize_slotindex
    ''' runs.
    ''' </summary>
    Friend Shared slotindex_werks As Integer
    Friend Shared slotindex_menge As Integer
    Friend Shared slotindex_bdter As Integer
    Friend Shared slotindex_dvmeng As Integer


    Public Sub Initialize_slotindex()
        slotindex_werks = ic.IndexByName("werks")
        slotindex_menge = ic.IndexByName("menge")
        slotindex_bdter = ic.IndexByName("bdter")
        slotindex_dvmeng = ic.IndexByName("dvmeng")
    End Sub

    Public Property werks() As String
        Get
            Return ic.StringByIndex(slotindex_werks)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_werks) = value
        End Set
    End Property
    ''' <summary>
    ''' menge, bdter and dvmeng are typed as strings, not as numbers or dates, so any parsing is
    ''' left to the caller.
    ''' </summary>
    Public Property menge() As String
        Get
            Return ic.StringByIndex(slotindex_menge)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_menge) = value
        End Set
    End Property
    Public Property bdter() As String
        Get
            Return ic.StringByIndex(slotindex_bdter)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bdter) = value
        End Set
    End Property
    Public Property dvmeng() As String
        Get
            Return ic.StringByIndex(slotindex_dvmeng)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dvmeng) = value
        End Set
    End Property

    ''' <summary>
    ''' A new wrapper is built on each call; nothing is cached.
    ''' </summary>
    Public Function Slot() As S10_Slots_plantavailability
        Return New S10_Slots_plantavailability(ic)
    End Function
End Class

''' <summary>
''' Reads its positions from S10_plantavailability, so it has no setup of its own and depends on
''' that class's Initialize_slotindex.
''' </summary>
Public Class S10_Slots_plantavailability
    Public ic As NormeLor.SmaragdObject

    Public Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property werks() As Slot
        Get
            Return ic.SlotByIndex(S10_plantavailability.slotindex_werks)
        End Get
    End Property
    Public ReadOnly Property menge() As Slot
        Get
            Return ic.SlotByIndex(S10_plantavailability.slotindex_menge)
        End Get
    End Property
    Public ReadOnly Property bdter() As Slot
        Get
            Return ic.SlotByIndex(S10_plantavailability.slotindex_bdter)
        End Get
    End Property
    Public ReadOnly Property dvmeng() As Slot
        Get
            Return ic.SlotByIndex(S10_plantavailability.slotindex_dvmeng)
        End Get
    End Property
End Class
