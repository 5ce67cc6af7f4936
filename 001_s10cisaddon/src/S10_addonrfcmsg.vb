' Wraps an "addonrfcmsg" object with three string slots, id, rc and msg, each read and written
' through ic at a position cached in a shared field. Initialize_slotindex fills those positions
' and must come before any property use, both here and in S10_Slots_addonrfcmsg. Slot() returns
' the companion wrapper for the Slot objects themselves.
Imports NormeLor

Public Class S10_addonrfcmsg
    Inherits NormeLor.Any
    Public Sub New()
        MyBase.S10classname = "addonrfcmsg"
    End Sub
    Friend Shared slotindex_id As Integer
    Friend Shared slotindex_rc As Integer
    Friend Shared slotindex_msg As Integer
    Public Sub Initialize_slotindex()
        slotindex_id = ic.IndexByName("id")
        slotindex_rc = ic.IndexByName("rc")
        slotindex_msg = ic.IndexByName("msg")
    End Sub
    Public Property id() As String
        Get
            Return ic.StringByIndex(slotindex_id)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_id) = value
        End Set
    End Property
    ''' <summary>
    ''' rc is held as a String like the other slots, and this class does no numeric parsing of it;
    ''' code that treats rc as a number has to convert it itself.
    ''' </summary>
    Public Property rc() As String
        Get
            Return ic.StringByIndex(slotindex_rc)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_rc) = value
        End Set
    End Property
    Public Property msg() As String
        Get
            Return ic.StringByIndex(slotindex_msg)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_msg) = value
        End Set
    End Property

    ''' <summary>
    ''' Returns a new companion wrapper over the same ic, giving access to the Slot objects of id,
    ''' rc and msg.
    ''' </summary>
    Public Function Slot() As S10_Slots_addonrfcmsg
        Return New S10_Slots_addonrfcmsg(ic)
    End Function
End Class

Public Class S10_Slots_addonrfcmsg
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property id() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_addonrfcmsg.slotindex_id)
        End Get
    End Property
    Public ReadOnly Property rc() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_addonrfcmsg.slotindex_rc)
        End Get
    End Property
    Public ReadOnly Property msg() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_addonrfcmsg.slotindex_msg)
        End Get
    End Property
End Class
