' Gives typed string access to the four fields of a "relationshipinfo" record in the inherited ic.
' Initialize_slotindex caches each field's position in a shared integer, and the properties read
' and write by that position. Slot() returns an S10_Slots_relationshipinfo over the same ic that
' uses the same positions to return Slot objects.
Imports NormeLor

Public Class S10_relationshipinfo
    Inherits NormeLor.Any

    Sub New()
        MyBase.S10classname = "relationshipinfo"
    End Sub

    ''' <summary>
    ''' Shared by all instances and by the Slots wrapper; each is 0, the Integer default, until
    ''' Initialize_slotindex runs.
    ''' </summary>
    Friend Shared slotindex_reltyp As Integer
    Friend Shared slotindex_reltyp_text As Integer
    Friend Shared slotindex_bpnum As Integer
    Friend Shared slotindex_partnername As Integer


    Public Sub Initialize_slotindex()
        slotindex_reltyp = ic.IndexByName("reltyp")
        slotindex_reltyp_text = ic.IndexByName("reltyp_text")
        slotindex_bpnum = ic.IndexByName("bpnum")
        slotindex_partnername = ic.IndexByName("partnername")
    End Sub

    Public Property reltyp() As String
        Get
            Return ic.StringByIndex(slotindex_reltyp)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_reltyp) = value
        End Set
    End Property
    ''' <summary>
    ''' reltyp_text is a separate stored field, not derived from reltyp; setting one does not change
    ''' the other here.
    ''' </summary>
    Public Property reltyp_text() As String
        Get
            Return ic.StringByIndex(slotindex_reltyp_text)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_reltyp_text) = value
        End Set
    End Property
    Public Property bpnum() As String
        Get
            Return ic.StringByIndex(slotindex_bpnum)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bpnum) = value
        End Set
    End Property
    Public Property partnername() As String
        Get
            Return ic.StringByIndex(slotindex_partnername)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_partnername) = value
        End Set
    End Property

    Public Function Slot() As S10_Slots_relationshipinfo
        Return New S10_Slots_relationshipinfo(ic)
    End Function
End Class

''' <summary>
''' Holds no positions of its own; each get indexes ic with S10_relationshipinfo's shared values.
''' </summary>
Public Class S10_Slots_relationshipinfo
    Public ic As NormeLor.SmaragdObject

    Public Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property reltyp() As Slot
        Get
            Return ic.SlotByIndex(S10_relationshipinfo.slotindex_reltyp)
        End Get
    End Property
    Public ReadOnly Property reltyp_text() As Slot
        Get
            Return ic.SlotByIndex(S10_relationshipinfo.slotindex_reltyp_text)
        End Get
    End Property
    Public ReadOnly Property bpnum() As Slot
        Get
            Return ic.SlotByIndex(S10_relationshipinfo.slotindex_bpnum)
        End Get
    End Property
    Public ReadOnly Property partnername() As Slot
        Get
            Return ic.SlotByIndex(S10_relationshipinfo.slotindex_partnername)
        End Get
    End Property
End Class
