' Binds three string properties to slots of ic, inherited from NormeLor.Any. Initialize_slotindex
' finds each slot's index by name, and the properties use it with ic.StringByIndex. Slot builds an
' S10_Slots_tstct over ic that reads the same indexes.
Imports NormeLor

Public Class S10_tstct
    Inherits NormeLor.Any
    Friend Shared slotindex_sprsl As Integer
    Friend Shared slotindex_tcode As Integer
    Friend Shared slotindex_ttext As Integer
    Sub New()
        S10classname = "tstct"
    End Sub
    ''' <summary>
    ''' Run this before any property or Slot access, since the shared indexes otherwise stay 0.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_sprsl = ic.IndexByName("sprsl")
        slotindex_tcode = ic.IndexByName("tcode")
        slotindex_ttext = ic.IndexByName("ttext")
    End Sub
    ''' <summary>
    ''' Reads and writes ic directly; this object stores no value of its own.
    ''' </summary>
    Public Property sprsl() As String
        Get
            Return ic.StringByIndex(slotindex_sprsl)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_sprsl) = value
        End Set
    End Property
    Public Property tcode() As String
        Get
            Return ic.StringByIndex(slotindex_tcode)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_tcode) = value
        End Set
    End Property
    Public Property ttext() As String
        Get
            Return ic.StringByIndex(slotindex_ttext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ttext) = value
        End Set
    End Property
    Public Function Slot() As S10_Slots_tstct
        Return New S10_Slots_tstct(ic)
    End Function
End Class
