' Gives typed string access to the four fields of a "personsearch" record in the inherited ic.
' Initialize_slotindex resolves the field positions once into shared integers, and both the
' properties and the S10_Slots_personsearch wrapper from Slot() depend on them. Until that method
' has run, every accessor indexes with 0.
Imports NormeLor

Public Class S10_personsearch
    Inherits NormeLor.Any

    Sub New()
        MyBase.S10classname = "personsearch"
    End Sub

    Friend Shared slotindex_pernr As Integer
    Friend Shared slotindex_nachn As Integer
    Friend Shared slotindex_vorna As Integer
    Friend Shared slotindex_title As Integer


    ''' <summary>
    ''' Must run before any property get or set; it is the only place the shared positions are
    ''' assigned.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_pernr = ic.IndexByName("pernr")
        slotindex_nachn = ic.IndexByName("nachn")
        slotindex_vorna = ic.IndexByName("vorna")
        slotindex_title = ic.IndexByName("title")
    End Sub

    ''' <summary>
    ''' All four properties are string-typed and pass values straight through to StringByIndex
    ''' without conversion.
    ''' </summary>
    Public Property pernr() As String
        Get
            Return ic.StringByIndex(slotindex_pernr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_pernr) = value
        End Set
    End Property
    Public Property nachn() As String
        Get
            Return ic.StringByIndex(slotindex_nachn)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_nachn) = value
        End Set
    End Property
    Public Property vorna() As String
        Get
            Return ic.StringByIndex(slotindex_vorna)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vorna) = value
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

    Public Function Slot() As S10_Slots_personsearch
        Return New S10_Slots_personsearch(ic)
    End Function
End Class

''' <summary>
''' Returns the Slot objects for the same four fields using S10_personsearch's Friend shared
''' positions, so it only reaches the right slots once those are initialized.
''' </summary>
Public Class S10_Slots_personsearch
    Public ic As NormeLor.SmaragdObject

    Public Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property pernr() As Slot
        Get
            Return ic.SlotByIndex(S10_personsearch.slotindex_pernr)
        End Get
    End Property
    Public ReadOnly Property nachn() As Slot
        Get
            Return ic.SlotByIndex(S10_personsearch.slotindex_nachn)
        End Get
    End Property
    Public ReadOnly Property vorna() As Slot
        Get
            Return ic.SlotByIndex(S10_personsearch.slotindex_vorna)
        End Get
    End Property
    Public ReadOnly Property title() As Slot
        Get
            Return ic.SlotByIndex(S10_personsearch.slotindex_title)
        End Get
    End Property
End Class
