' Gives typed string access to three named fields, aufnr, kdauf and kdpos, of a NormeLor object,
' with S10_Slots_addonaufk exposing the slots behind them. Initialize_slotindex looks up the three
' positions by name into Shared fields that both classes read, so it must run before either is
' used.
Imports NormeLor
Public Class S10_addonaufk
    Inherits NormeLor.Any

    ''' <summary>
    ''' Shared across instances and readable by S10_Slots_addonaufk through Friend; stays 0 until
    ''' Initialize_slotindex sets it.
    ''' </summary>
    Friend Shared slotindex_aufnr As Integer
    Public Property aufnr() As String
        Get
            aufnr = CType(ic.StringByIndex(slotindex_aufnr), String)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_aufnr) = value
        End Set
    End Property
    Friend Shared slotindex_kdauf As Integer
    Public Property kdauf() As String
        Get
            kdauf = CType(ic.StringByIndex(slotindex_kdauf), String)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kdauf) = value
        End Set
    End Property
    Friend Shared slotindex_kdpos As Integer
    Public Property kdpos() As String
        Get
            kdpos = CType(ic.StringByIndex(slotindex_kdpos), String)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kdpos) = value
        End Set
    End Property

    Public Sub New()
        S10classname = "addonaufk"
    End Sub
    ''' <summary>
    ''' Sets all three indices at once; a later call on another instance replaces them for every
    ''' instance.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_aufnr = ic.IndexByName("aufnr")
        slotindex_kdauf = ic.IndexByName("kdauf")
        slotindex_kdpos = ic.IndexByName("kdpos")
    End Sub
    Public Function Slot() As S10_Slots_addonaufk
        ' A new wrapper per call, sharing this object's ic.
        Slot = New S10_Slots_addonaufk(ic)
    End Function
End Class
''' <summary>
''' Gives the NormeLor.Slot behind each field rather than its value, using S10_addonaufk's indices.
''' </summary>
Public Class S10_Slots_addonaufk
    ''' <summary>
    ''' Public field set only by the constructor here, though it can be reassigned from outside.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property aufnr() As NormeLor.Slot
        Get
            aufnr = ic.SlotByIndex(S10_addonaufk.slotindex_aufnr)
        End Get
    End Property
    Public ReadOnly Property kdauf() As NormeLor.Slot
        Get
            kdauf = ic.SlotByIndex(S10_addonaufk.slotindex_kdauf)
        End Get
    End Property
    Public ReadOnly Property kdpos() As NormeLor.Slot
        Get
            kdpos = ic.SlotByIndex(S10_addonaufk.slotindex_kdpos)
        End Get
    End Property
End Class
