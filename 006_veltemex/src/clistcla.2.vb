' Gives typed access to six string slots of one underlying object. Initialize_slotindex resolves
' each slot name to an index kept in a Shared field, and every property uses that index, so it
' must run before any accessor. Slot() wraps the same object in S10_Slots_clistcla, which returns
' the slot objects rather than their values through the same indexes.
Imports NormeLor
Imports System.Web

Public Class S10_clistcla : Inherits Any

    ''' <summary>
    ''' These fields are Shared across all instances and Friend so that S10_Slots_clistcla can read
    ''' them. Each one is 0 until Initialize_slotindex sets it.
    ''' </summary>
    Friend Shared slotindex_atinn As Integer
    Friend Shared slotindex_atext As Integer
    Friend Shared slotindex_atbez As Integer
    Friend Shared slotindex_atzhl As Integer
    Friend Shared slotindex_atwrt As Integer
    Friend Shared slotindex_atwtb As Integer

    Sub New()
        S10classname = "clistcla"
    End Sub

    ''' <summary>
    ''' A later call on any instance overwrites the indexes for all instances. The six names must
    ''' match the stored slot names exactly.
    ''' </summary>
    Public Sub Initialize_slotindex() 'init slot-indexes (=define Friend shared variables)
        slotindex_atinn = ic.IndexByName("atinn")
        slotindex_atext = ic.IndexByName("atext")
        slotindex_atbez = ic.IndexByName("atbez")
        slotindex_atzhl = ic.IndexByName("atzhl")
        slotindex_atwrt = ic.IndexByName("atwrt")
        slotindex_atwtb = ic.IndexByName("atwtb")
    End Sub

    'Slots:
    Public Property atinn As String
        Get
            Return ic.StringByIndex(slotindex_atinn)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_atinn) = value
        End Set
    End Property
    Public Property atext As String
        Get
            Return ic.StringByIndex(slotindex_atext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_atext) = value
        End Set
    End Property
    Public Property atbez As String
        Get
            Return ic.StringByIndex(slotindex_atbez)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_atbez) = value
        End Set
    End Property
    ''' <summary>
    ''' atzhl is stored as a String like the other slots, so any numeric meaning is left to the
    ''' caller; no conversion happens here.
    ''' </summary>
    Public Property atzhl As String
        Get
            Return ic.StringByIndex(slotindex_atzhl)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_atzhl) = value
        End Set
    End Property
    Public Property atwrt As String
        Get
            Return ic.StringByIndex(slotindex_atwrt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_atwrt) = value
        End Set
    End Property
    Public Property atwtb As String
        Get
            Return ic.StringByIndex(slotindex_atwtb)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_atwtb) = value
        End Set
    End Property
    ''' <summary>
    ''' Method to access Slots
    ''' </summary>
    Public Overloads Function Slot() As S10_Slots_clistcla
        ' Each call returns a new wrapper around the same ic.
        Slot = New S10_Slots_clistcla(ic)
    End Function
End Class
Public Class S10_Slots_clistcla
    ''' <summary>
    ''' A public field set by the constructor. The properties read whatever it holds at each call
    ''' and use the Shared indexes of S10_clistcla.
    ''' </summary>
    Public ic As SmaragdObject
    Public Sub New(myic As SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property atinn As Slot
        Get
            atinn = ic.SlotByIndex(S10_clistcla.slotindex_atinn)
        End Get
    End Property
    Public ReadOnly Property atext As Slot
        Get
            atext = ic.SlotByIndex(S10_clistcla.slotindex_atext)
        End Get
    End Property
    Public ReadOnly Property atbez As Slot
        Get
            atbez = ic.SlotByIndex(S10_clistcla.slotindex_atbez)
        End Get
    End Property
    Public ReadOnly Property atzhl As Slot
        Get
            atzhl = ic.SlotByIndex(S10_clistcla.slotindex_atzhl)
        End Get
    End Property
    Public ReadOnly Property atwrt As Slot
        Get
            atwrt = ic.SlotByIndex(S10_clistcla.slotindex_atwrt)
        End Get
    End Property
    Public ReadOnly Property atwtb As Slot
        Get
            atwtb = ic.SlotByIndex(S10_clistcla.slotindex_atwtb)
        End Get
    End Property
End Class
