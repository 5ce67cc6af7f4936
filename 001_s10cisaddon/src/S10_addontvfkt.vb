' Typed access to objects of class "addontvfkt", which carry four string slots: mandt, spras,
' fkart and vtext. The constructor only sets the class name. Initialize_slotindex then looks up
' each slot name and stores its position in a shared field used by all instances and by
' S10_Slots_addontvfkt, so it has to run first. Each property reads or writes its string through
' ic at that cached position, and Slot() wraps the same ic in S10_Slots_addontvfkt to reach the
' Slot objects.
Imports NormeLor

Public Class S10_addontvfkt
    Inherits NormeLor.Any
    Public Sub New()
        MyBase.S10classname = "addontvfkt"
    End Sub
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_fkart As Integer
    Friend Shared slotindex_vtext As Integer
    ''' <summary>
    ''' Re-running this overwrites the shared positions for every instance at once, since they are
    ''' not stored per object.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_fkart = ic.IndexByName("fkart")
        slotindex_vtext = ic.IndexByName("vtext")
    End Sub
    Public Property mandt() As String
        Get
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property
    Public Property spras() As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property
    Public Property fkart() As String
        Get
            Return ic.StringByIndex(slotindex_fkart)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_fkart) = value
        End Set
    End Property
    Public Property vtext() As String
        Get
            Return ic.StringByIndex(slotindex_vtext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vtext) = value
        End Set
    End Property

    ''' <summary>
    ''' Each call creates a new companion object; two calls give two wrappers that both read the
    ''' same ic.
    ''' </summary>
    Public Function Slot() As S10_Slots_addontvfkt
        Return New S10_Slots_addontvfkt(ic)
    End Function
End Class

''' <summary>
''' Read-only access to the four Slot objects, using the positions that S10_addontvfkt cached; until
''' Initialize_slotindex runs, those positions are 0.
''' </summary>
Public Class S10_Slots_addontvfkt
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_addontvfkt.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_addontvfkt.slotindex_spras)
        End Get
    End Property
    Public ReadOnly Property fkart() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_addontvfkt.slotindex_fkart)
        End Get
    End Property
    Public ReadOnly Property vtext() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_addontvfkt.slotindex_vtext)
        End Get
    End Property
End Class
