''' <summary>
''' Klasse til eksternt objekt: dropdownitem
''' </summary>
Public Class S10_dropdownitem
    Inherits NormeLor.Any

    ''' <summary>
    ''' Only sets the inherited class name to "dropdownitem". The slot indexes are not resolved
    ''' here; Initialize_slotindex does that.
    ''' </summary>
    Public Sub New()
        S10classname = "dropdownitem"
    End Sub

    ''' <summary>
    ''' These indexes are shared across all instances and default to 0 until Initialize_slotindex
    ''' runs. Before that, keyfield, textfield and selected would all address index 0.
    ''' </summary>
    Friend Shared slotindex_keyfield As Integer
    Friend Shared slotindex_textfield As Integer
    Friend Shared slotindex_selected As Integer
    ''' <summary>
    ''' Slots i objektet initialiseres
    ''' </summary>
    Public Sub Initialize_slotindex()
        ' The lookup runs through this instance's ic but stores the result for every instance.
        ' That holds only if all dropdownitem objects share the same name-to-index layout.
        slotindex_keyfield = ic.IndexByName("keyfield")
        slotindex_textfield = ic.IndexByName("textfield")
        slotindex_selected = ic.IndexByName("selected")

    End Sub


    Public Property keyfield() As String
        Get
            Return ic.StringByIndex(slotindex_keyfield)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_keyfield) = value
        End Set
    End Property


    Public Property textfield() As String
        Get
            Return ic.StringByIndex(slotindex_textfield)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_textfield) = value
        End Set
    End Property


    ''' <summary>
    ''' selected is stored and returned as a String, not a Boolean, like the other properties here.
    ''' </summary>
    Public Property selected() As String
        Get
            Return ic.StringByIndex(slotindex_selected)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_selected) = value
        End Set
    End Property


    ''' <summary>
    ''' Each call builds a new wrapper around the same ic, so slots taken from it act on this
    ''' object's data.
    ''' </summary>
    Public Function Slot() As S10_Slots_dropdownitem
        Slot = New S10_Slots_dropdownitem(ic)
    End Function


End Class



''' <summary>
''' Klasse til slots: dropdownitem
''' </summary>
Public Class S10_Slots_dropdownitem
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property keyfield As NormeLor.Slot
        Get
            ' Reads the Friend shared index of S10_dropdownitem, which is visible here because
            ' both classes are in the same assembly.
            Return ic.SlotByIndex(S10_dropdownitem.slotindex_keyfield)
        End Get
    End Property


    Public ReadOnly Property textfield As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_dropdownitem.slotindex_textfield)
        End Get
    End Property


    Public ReadOnly Property selected As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_dropdownitem.slotindex_selected)
        End Get
    End Property


End Class
