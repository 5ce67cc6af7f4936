Option Strict Off
Option Explicit On
Imports NormeLor

''' <summary>
''' Two string slots, accessed through Shared indexes that stay 0 until Initialize_slotindex runs.
''' </summary>
Public Class S10_tvca
    Inherits NormeLor.Any
    ''' <summary>
    ''' Shared, so calling Initialize_slotindex on any one instance sets the index used by every
    ''' S10_tvca and every S10_Slots_tvca.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_kta01 As Integer
    Public Sub New()
        S10classname = "tvca"
    End Sub

    ''' <summary>
    ''' Looks up both slot positions by name through ic and stores them in the Shared fields, so the
    ''' properties below only ever use these stored numbers and never the names.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_kta01 = ic.IndexByName("kta01")
    End Sub

    Public Property mandt() As String
        Get
            mandt = ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal value As String)
            ' Writes through the stored index, so a stale or unset index writes to whatever slot
            ' that number selects.
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property

    Public Property kta01() As String
        Get
            kta01 = ic.StringByIndex(slotindex_kta01)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kta01) = value
        End Set
    End Property

    Public Function Slot() As S10_Slots_tvca
        ' Each call builds a new wrapper over this object's ic.
        Slot = New S10_Slots_tvca(ic)
    End Function
End Class
''' <summary>
''' Reads S10_tvca's Shared indexes, so initialize that class first.
''' </summary>
Public Class S10_Slots_tvca
    ''' <summary>
    ''' Public and set only by the constructor, and both properties resolve their slots against it.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject

    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            ' Returns the Slot at that index, not its string value as S10_tvca.mandt does.
            mandt = ic.SlotByIndex(S10_tvca.slotindex_mandt)
        End Get
    End Property

    Public ReadOnly Property kta01() As NormeLor.Slot
        Get
            kta01 = ic.SlotByIndex(S10_tvca.slotindex_kta01)
        End Get
    End Property
End Class
