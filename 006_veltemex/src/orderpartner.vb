' Gives a generic NormeLor.Any object two named slots, partner and outputhtml, reached through
' shared slot index numbers. Initialize_slotindex must run before any property or Slot accessor is
' used, because the shared indexes keep their default 0 until then and are shared by every
' instance. orderpartner and partnerinfo add nothing of their own.
Imports System.Web
Public Class orderpartner
    Inherits S10_orderpartner
End Class
Public Class partnerinfo
    Inherits S10_partnerinfo

End Class

Public Class S10_orderpartner
    Inherits NormeLor.Any
    ' id table for a Any.object
    Friend Shared slotindex_partner As Integer
    Friend Shared slotindex_outputhtml As Integer
    ' constructor
    Public Sub New()
        S10classname = "orderpartner"
    End Sub
    Public Sub Initialize_slotindex()
        slotindex_partner = ic.IndexByName("partner")
        slotindex_outputhtml = ic.IndexByName("outputhtml")
    End Sub
    ' slots
    Public ReadOnly Property partner As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_partner)
        End Get
    End Property
    Public Property outputhtml() As String
        Get
            outputhtml = ic.StringByIndex(slotindex_outputhtml)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_outputhtml) = value
        End Set
    End Property
    ' Slot function
    Public Function Slot() As S10_Slots_orderpartner
        Return New S10_Slots_orderpartner(ic)
    End Function
End Class

Public Class S10_Slots_orderpartner
    Public ic As NormeLor.SmaragdObject

    ''' <summary>
    ''' Holds the same object as its creator, so these Slot objects give access to the slots
    ''' themselves rather than to their values.
    ''' </summary>
    Public Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub



    Public ReadOnly Property partner As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_orderpartner.slotindex_partner)
        End Get
    End Property
    Public ReadOnly Property outputhtml As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_orderpartner.slotindex_outputhtml)
        End Get
    End Property
End Class
