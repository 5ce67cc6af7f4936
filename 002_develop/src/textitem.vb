' Gives typed access to a textitem object's slots: the Boolean mark and the Strings id, text and
' explanation. Initialize_slotindex must first resolve their positions into Shared fields. Both
' these properties and the S10_Slots_textitem wrapper from Slot() address ic by those positions.
Imports NormeLor

Public Class S10_textitem : Inherits Any
    Sub New()
        S10classname = "textitem"
    End Sub
    Friend Shared slotindex_mark As integer
    Friend Shared slotindex_id As integer
    Friend Shared slotindex_text As integer
    Friend Shared slotindex_explanation As integer
    ''' <summary>
    ''' Resolves the four names once for all textitem instances. If "text" is at position 2, text
    ''' then calls ic.StringByIndex(2). Before this runs, every index is 0.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mark = ic.IndexByName("mark")
        slotindex_id = ic.IndexByName("id")
        slotindex_text = ic.IndexByName("text")
        slotindex_explanation = ic.IndexByName("explanation")
    End Sub
    ''' <summary>
    ''' The only Boolean slot here. The other three properties are plain String slots.
    ''' </summary>
    Public Property mark As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_mark)
        End Get
        Set(ByVal value As Boolean)
            ic.BooleanByIndex(slotindex_mark) = value
        End Set
    End Property
    Public Property id As String
        Get
            Return ic.StringByIndex(slotindex_id)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_id) = value
        End Set
    End Property
    Public Property text As String
        Get
            Return ic.StringByIndex(slotindex_text)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_text) = value
        End Set
    End Property
    Public Property explanation As String
        Get
            Return ic.StringByIndex(slotindex_explanation)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_explanation) = value
        End Set
    End Property
    Public Overloads Function Slot() As S10_Slots_textitem
        Return New S10_Slots_textitem(ic)
    End Function
End Class
''' <summary>
''' Returns Slot objects at the Shared positions of S10_textitem. It holds only the ic handed to its
''' constructor.
''' </summary>
Public Class S10_Slots_textitem
    Public ic As SmaragdObject
    Sub New(myic As SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property mark As Slot
        Get
            Return ic.SlotByIndex(S10_textitem.slotindex_mark)
        End Get
    End Property
    Public ReadOnly Property id As Slot
        Get
            Return ic.SlotByIndex(S10_textitem.slotindex_id)
        End Get
    End Property
    Public ReadOnly Property text As Slot
        Get
            Return ic.SlotByIndex(S10_textitem.slotindex_text)
        End Get
    End Property
    Public ReadOnly Property explanation As Slot
        Get
            Return ic.SlotByIndex(S10_textitem.slotindex_explanation)
        End Get
    End Property
End Class
