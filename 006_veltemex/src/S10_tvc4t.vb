' Typed access for a tvc4t object to four String slots. Initialize_slotindex has to be called
' once, on an instance whose ic carries the slot names, before any property is used. It stores the
' indexes in Shared fields, which the getters, the setters and S10_Slots_tvc4t then use with
' StringByIndex and SlotByIndex.
Option Strict Off
Option Explicit On
Imports NormeLor

Public Class S10_tvc4t
    Inherits NormeLor.Any
    ''' <summary>
    ''' These fields are 0 until Initialize_slotindex runs and are shared by all tvc4t instances.
    ''' mandt, spras and vtext reuse names found in S10_tvcat and S10_tvcbt, but those classes keep
    ''' separate fields.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_ktaeb As Integer
    Friend Shared slotindex_vtext As Integer
    Public Sub New()
        S10classname = "tvc4t"
    End Sub

    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_ktaeb = ic.IndexByName("ktaeb")
        slotindex_vtext = ic.IndexByName("vtext")
    End Sub

    ''' <summary>
    ''' Like every property here, it reads or writes ic directly and keeps no copy in the wrapper.
    ''' </summary>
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

    Public Property ktaeb() As String
        Get
            ktaeb = ic.StringByIndex(slotindex_ktaeb)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ktaeb) = value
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

    Public Function Slot() As S10_Slots_tvc4t
        Slot = New S10_Slots_tvc4t(ic)
    End Function
End Class
''' <summary>
''' Holds whichever object it is given and indexes it with S10_tvc4t's Shared fields, so it depends
''' on S10_tvc4t.Initialize_slotindex having run.
''' </summary>
Public Class S10_Slots_tvc4t
    Public ic As NormeLor.SmaragdObject

    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            mandt = ic.SlotByIndex(S10_tvc4t.slotindex_mandt)
        End Get
    End Property

    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            spras = ic.SlotByIndex(S10_tvc4t.slotindex_spras)
        End Get
    End Property

    Public ReadOnly Property ktaeb() As NormeLor.Slot
        Get
            ktaeb = ic.SlotByIndex(S10_tvc4t.slotindex_ktaeb)
        End Get
    End Property

    Public ReadOnly Property vtext() As NormeLor.Slot
        Get
            vtext = ic.SlotByIndex(S10_tvc4t.slotindex_vtext)
        End Get
    End Property
End Class
