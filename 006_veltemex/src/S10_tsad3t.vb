' Exposes three slots of ic, inherited from NormeLor.Any, as string properties. Their getters and
' setters go through ic.StringByIndex, using indexes that Initialize_slotindex resolves by name.
' Slot wraps the same ic in S10_Slots_tsad3t, which reuses those indexes.
Imports NormeLor

Public Class S10_tsad3t
    Inherits NormeLor.Any
    ''' <summary>
    ''' Friend so S10_Slots_tsad3t can read them; Shared, so they hold 0 until Initialize_slotindex
    ''' has run on some instance.
    ''' </summary>
    Friend Shared slotindex_langu As Integer
    Friend Shared slotindex_title As Integer
    Friend Shared slotindex_title_medi As Integer
    Sub New()
        S10classname = "tsad3t"
    End Sub
    Public Sub Initialize_slotindex()
        slotindex_langu = ic.IndexByName("langu")
        slotindex_title = ic.IndexByName("title")
        slotindex_title_medi = ic.IndexByName("title_medi")
    End Sub
    Public Property langu() As String
        Get
            Return ic.StringByIndex(slotindex_langu)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_langu) = value
        End Set
    End Property
    Public Property title() As String
        Get
            Return ic.StringByIndex(slotindex_title)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_title) = value
        End Set
    End Property
    Public Property title_medi() As String
        Get
            Return ic.StringByIndex(slotindex_title_medi)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_title_medi) = value
        End Set
    End Property
    Public Function Slot() As S10_Slots_tsad3t
        Return New S10_Slots_tsad3t(ic)
    End Function
End Class
