' Presents four slots of ic, inherited from NormeLor.Any, as string properties.
' Initialize_slotindex converts each slot name to an index held in a shared field, and every
' getter and setter passes that index to ic.StringByIndex. Slot returns an S10_Slots_ttxit built
' on the same ic, which reads those indexes to return Slot objects.
Imports NormeLor

Public Class S10_ttxit
    Inherits NormeLor.Any
    ''' <summary>
    ''' Shared and Friend: S10_Slots_ttxit reads them too, and all four stay 0 until
    ''' Initialize_slotindex is called.
    ''' </summary>
    Friend Shared slotindex_tdspras As Integer
    Friend Shared slotindex_tdobject As Integer
    Friend Shared slotindex_tdid As Integer
    Friend Shared slotindex_tdtext As Integer
    Sub New()
        S10classname = "ttxit"
    End Sub
    ''' <summary>
    ''' Must precede property or Slot access; since the fields are shared, a later call on another
    ''' instance overwrites them for all instances.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_tdspras = ic.IndexByName("tdspras")
        slotindex_tdobject = ic.IndexByName("tdobject")
        slotindex_tdid = ic.IndexByName("tdid")
        slotindex_tdtext = ic.IndexByName("tdtext")
    End Sub
    Public Property tdspras() As String
        Get
            Return ic.StringByIndex(slotindex_tdspras)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_tdspras) = value
        End Set
    End Property
    Public Property tdobject() As String
        Get
            Return ic.StringByIndex(slotindex_tdobject)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_tdobject) = value
        End Set
    End Property
    Public Property tdid() As String
        Get
            Return ic.StringByIndex(slotindex_tdid)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_tdid) = value
        End Set
    End Property
    Public Property tdtext() As String
        Get
            Return ic.StringByIndex(slotindex_tdtext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_tdtext) = value
        End Set
    End Property
    Public Function Slot() As S10_Slots_ttxit
        Return New S10_Slots_ttxit(ic)
    End Function
End Class
