' Gives typed access to a "protocolevent" record in the inherited ic, with string, date and
' integer fields. Initialize_slotindex resolves each field name to a position once and stores it
' in a shared integer. The properties then read and write ic by position through the accessor that
' matches their type. Slot() returns an S10_Slots_protocolevent over the same ic that uses the
' same positions to return Slot objects, so the positions must be set first.
Imports NormeLor

Public Class S10_protocolevent
    Inherits NormeLor.Any

    Sub New()
        MyBase.S10classname = "protocolevent"
    End Sub

    ''' <summary>
    ''' Shared across all instances and read by S10_Slots_protocolevent; each stays 0 until
    ''' Initialize_slotindex assigns it.
    ''' </summary>
    Friend Shared slotindex_name As Integer
    Friend Shared slotindex_description As Integer
    Friend Shared slotindex_username As Integer
    Friend Shared slotindex_occured As Integer
    Friend Shared slotindex_ipaddress As Integer
    Friend Shared slotindex_type As Integer


    ''' <summary>
    ''' Each lookup is by name, so renaming a property does not change which field it reaches; only
    ''' the string passed to IndexByName does.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_name = ic.IndexByName("name")
        slotindex_description = ic.IndexByName("description")
        slotindex_username = ic.IndexByName("username")
        slotindex_occured = ic.IndexByName("occured")
        slotindex_ipaddress = ic.IndexByName("ipaddress")
        slotindex_type = ic.IndexByName("type")
    End Sub

    Public Property name() As String
        Get
            Return ic.StringByIndex(slotindex_name)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_name) = value
        End Set
    End Property
    Public Property description() As String
        Get
            Return ic.StringByIndex(slotindex_description)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_description) = value
        End Set
    End Property
    Public Property username() As String
        Get
            Return ic.StringByIndex(slotindex_username)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_username) = value
        End Set
    End Property
    ''' <summary>
    ''' occured is held as a DateTime through DateByIndex, not as a string like name or ipaddress.
    ''' </summary>
    Public Property occured() As DateTime
        Get
            Return ic.DateByIndex(slotindex_occured)
        End Get
        Set(ByVal value As DateTime)
            ic.DateByIndex(slotindex_occured) = value
        End Set
    End Property
    Public Property ipaddress() As String
        Get
            Return ic.StringByIndex(slotindex_ipaddress)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ipaddress) = value
        End Set
    End Property
    ''' <summary>
    ''' type is the only Integer field, read and written through IntegerByIndex.
    ''' </summary>
    Public Property type() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_type)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_type) = value
        End Set
    End Property

    Public Function Slot() As S10_Slots_protocolevent
        Return New S10_Slots_protocolevent(ic)
    End Function
End Class

''' <summary>
''' Exposes the six Slot objects by the same shared positions and has no setup of its own.
''' </summary>
Public Class S10_Slots_protocolevent
    Public ic As NormeLor.SmaragdObject

    Public Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property name() As Slot
        Get
            Return ic.SlotByIndex(S10_protocolevent.slotindex_name)
        End Get
    End Property
    Public ReadOnly Property description() As Slot
        Get
            Return ic.SlotByIndex(S10_protocolevent.slotindex_description)
        End Get
    End Property
    Public ReadOnly Property username() As Slot
        Get
            Return ic.SlotByIndex(S10_protocolevent.slotindex_username)
        End Get
    End Property
    Public ReadOnly Property occured() As Slot
        Get
            Return ic.SlotByIndex(S10_protocolevent.slotindex_occured)
        End Get
    End Property
    Public ReadOnly Property ipaddress() As Slot
        Get
            Return ic.SlotByIndex(S10_protocolevent.slotindex_ipaddress)
        End Get
    End Property
    Public ReadOnly Property type() As Slot
        Get
            Return ic.SlotByIndex(S10_protocolevent.slotindex_type)
        End Get
    End Property
End Class
