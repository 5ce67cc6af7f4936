' Typed String access to four slots of a tvcbt object. Initialize_slotindex turns the names into
' indexes once and keeps them in Shared fields. The properties then read and write by index, and
' S10_Slots_tvcbt returns the Slot objects at the same indexes.
Option Strict Off
Option Explicit On
Imports NormeLor

Public Class S10_tvcbt
    Inherits NormeLor.Any
    ''' <summary>
    ''' Shared for the class and 0 before Initialize_slotindex. The kta02 field sits where S10_tvcat
    ''' has kta01, and each class keeps its own indexes.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_kta02 As Integer
    Friend Shared slotindex_vtext As Integer
    Public Sub New()
        S10classname = "tvcbt"
    End Sub

    ''' <summary>
    ''' The lookups run against this instance only, yet the numbers then serve every instance and
    ''' the slots view.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_kta02 = ic.IndexByName("kta02")
        slotindex_vtext = ic.IndexByName("vtext")
    End Sub

    Public Property mandt() As String
        Get
            mandt = ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property

    Public Property spras() As String
        Get
            spras = ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property

    Public Property kta02() As String
        Get
            kta02 = ic.StringByIndex(slotindex_kta02)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kta02) = value
        End Set
    End Property

    Public Property vtext() As String
        Get
            vtext = ic.StringByIndex(slotindex_vtext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vtext) = value
        End Set
    End Property

    ''' <summary>
    ''' Returns a fresh view over the same ic each time; nothing is cached between calls.
    ''' </summary>
    Public Function Slot() As S10_Slots_tvcbt
        Slot = New S10_Slots_tvcbt(ic)
    End Function
End Class
Public Class S10_Slots_tvcbt
    Public ic As NormeLor.SmaragdObject

    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            mandt = ic.SlotByIndex(S10_tvcbt.slotindex_mandt)
        End Get
    End Property

    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            spras = ic.SlotByIndex(S10_tvcbt.slotindex_spras)
        End Get
    End Property

    Public ReadOnly Property kta02() As NormeLor.Slot
        Get
            kta02 = ic.SlotByIndex(S10_tvcbt.slotindex_kta02)
        End Get
    End Property

    Public ReadOnly Property vtext() As NormeLor.Slot
        Get
            vtext = ic.SlotByIndex(S10_tvcbt.slotindex_vtext)
        End Get
    End Property
End Class
