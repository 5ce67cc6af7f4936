' Gives a tvc3 object String access to four slots. Initialize_slotindex looks up each slot's index
' once and stores it in a Shared field. The properties pass that index to StringByIndex, and
' S10_Slots_tvc3 uses the same fields with SlotByIndex.
Option Strict Off
Option Explicit On
Imports NormeLor

Public Class S10_tvc3
    Inherits NormeLor.Any
    ''' <summary>
    ''' This class has its own Shared fields: slotindex_ktast here is independent of the fields with
    ''' that name in S10_calvisit and S10_tvc5, so each class's Initialize_slotindex has to run.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_ktast As Integer
    Friend Shared slotindex_manu As Integer
    Friend Shared slotindex_intern As Integer
    Public Sub New()
        S10classname = "tvc3"
    End Sub

    ''' <summary>
    ''' Overwrites the class-wide indexes with those from this instance's ic, and every instance is
    ''' read with them afterwards.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_ktast = ic.IndexByName("ktast")
        slotindex_manu = ic.IndexByName("manu")
        slotindex_intern = ic.IndexByName("intern")
    End Sub

    Public Property mandt() As String
        Get
            mandt = ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property

    Public Property ktast() As String
        Get
            ktast = ic.StringByIndex(slotindex_ktast)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ktast) = value
        End Set
    End Property

    Public Property manu() As String
        Get
            manu = ic.StringByIndex(slotindex_manu)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_manu) = value
        End Set
    End Property

    Public Property intern() As String
        Get
            intern = ic.StringByIndex(slotindex_intern)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_intern) = value
        End Set
    End Property

    ''' <summary>
    ''' Returns a new slots view on each call, sharing this object's ic.
    ''' </summary>
    Public Function Slot() As S10_Slots_tvc3
        Slot = New S10_Slots_tvc3(ic)
    End Function
End Class
Public Class S10_Slots_tvc3
    Public ic As NormeLor.SmaragdObject

    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            mandt = ic.SlotByIndex(S10_tvc3.slotindex_mandt)
        End Get
    End Property

    Public ReadOnly Property ktast() As NormeLor.Slot
        Get
            ktast = ic.SlotByIndex(S10_tvc3.slotindex_ktast)
        End Get
    End Property

    Public ReadOnly Property manu() As NormeLor.Slot
        Get
            manu = ic.SlotByIndex(S10_tvc3.slotindex_manu)
        End Get
    End Property

    Public ReadOnly Property intern() As NormeLor.Slot
        Get
            intern = ic.SlotByIndex(S10_tvc3.slotindex_intern)
        End Get
    End Property
End Class
