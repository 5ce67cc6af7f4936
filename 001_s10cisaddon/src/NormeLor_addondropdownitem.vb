' Gives typed string access to keyfield, textfield and selected on a NormeLor object;
' S10_Slots_addondropdownitem returns the slots behind the same fields. Positions are found by
' name once in Initialize_slotindex and stored in Shared fields both classes read, so that call
' must precede any access.
Imports NormeLor
Public Class S10_addondropdownitem
    Inherits NormeLor.Any

    Friend Shared slotindex_keyfield As Integer
    Public Property keyfield() As String
        Get
            keyfield = CType(ic.StringByIndex(slotindex_keyfield), String)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_keyfield) = value
        End Set
    End Property
    Friend Shared slotindex_textfield As Integer
    Public Property textfield() As String
        Get
            textfield = CType(ic.StringByIndex(slotindex_textfield), String)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_textfield) = value
        End Set
    End Property
    Friend Shared slotindex_selected As Integer
    Public Property selected() As String
        Get
            ' selected is kept as a String, not a Boolean; whatever text is stored comes back as
            ' that text.
            selected = CType(ic.StringByIndex(slotindex_selected), String)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_selected) = value
        End Set
    End Property

    Public Sub New()
        S10classname = "addondropdownitem"
    End Sub
    ''' <summary>
    ''' Until this runs, all three indices are 0, so each accessor passes index 0.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_keyfield = ic.IndexByName("keyfield")
        slotindex_textfield = ic.IndexByName("textfield")
        slotindex_selected = ic.IndexByName("selected")
    End Sub
    Public Function Slot() As S10_Slots_addondropdownitem
        Slot = New S10_Slots_addondropdownitem(ic)
    End Function
End Class
''' <summary>
''' Holds no indices of its own; each property reads S10_addondropdownitem's Shared ones through the
''' ic given to the constructor.
''' </summary>
Public Class S10_Slots_addondropdownitem
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property keyfield() As NormeLor.Slot
        Get
            keyfield = ic.SlotByIndex(S10_addondropdownitem.slotindex_keyfield)
        End Get
    End Property
    Public ReadOnly Property textfield() As NormeLor.Slot
        Get
            textfield = ic.SlotByIndex(S10_addondropdownitem.slotindex_textfield)
        End Get
    End Property
    Public ReadOnly Property selected() As NormeLor.Slot
        Get
            selected = ic.SlotByIndex(S10_addondropdownitem.slotindex_selected)
        End Get
    End Property
End Class
