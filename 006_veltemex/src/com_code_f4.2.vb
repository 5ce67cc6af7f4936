' Gives typed access to eight string slots of an object whose class name is set to "com_code_f4",
' plus a companion class that returns the Slot objects themselves. Initialize_slotindex resolves
' each slot name to a position once and keeps it in a Shared field. The string properties and the
' S10_Slots_com_code_f4 properties both read those fields, so that method has to run before either
' class is used; until then every position is 0.
Option Explicit On

Imports NormeLor

Public Class S10_com_code_f4
    Inherits NormeLor.Any
#Region "constructors"
    Public Sub New()
        MyBase.S10classname = "com_code_f4"
    End Sub
#End Region
#Region "slot access"
    ''' <summary>
    ''' These fields are Shared and Friend, so S10_Slots_com_code_f4 can read the same resolved
    ''' positions without a lookup of its own. One call to Initialize_slotindex on any instance sets
    ''' them for every instance.
    ''' </summary>
    Shared Friend slotindex_katalogart As Integer
    Shared Friend slotindex_codegruppe As Integer
    Shared Friend slotindex_code As Integer
    Shared Friend slotindex_text As Integer
    Shared Friend slotindex_defectclass As Integer
    Shared Friend slotindex_quality As Integer
    Shared Friend slotindex_grouptext As Integer
    Shared Friend slotindex_kurztext As Integer
    ''' <summary>
    ''' If a slot is renamed in the underlying object, the name must be changed here, because the
    ''' properties only use the stored index.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_katalogart = ic.IndexByName("katalogart")
        slotindex_codegruppe = ic.IndexByName("codegruppe")
        slotindex_code = ic.IndexByName("code")
        slotindex_text = ic.IndexByName("text")
        slotindex_defectclass = ic.IndexByName("defectclass")
        slotindex_quality = ic.IndexByName("quality")
        slotindex_grouptext = ic.IndexByName("grouptext")
        slotindex_kurztext = ic.IndexByName("kurztext")
    End Sub
    ''' <summary>
    ''' Every property here is a String that passes straight through StringByIndex at the stored
    ''' position, with no checks or conversion.
    ''' </summary>
    Public Property katalogart() As String
        Get
            Return ic.StringByIndex(slotindex_katalogart)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_katalogart) = value
        End Set
    End Property
    Public Property codegruppe() As String
        Get
            Return ic.StringByIndex(slotindex_codegruppe)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_codegruppe) = value
        End Set
    End Property
    Public Property code() As String
        Get
            Return ic.StringByIndex(slotindex_code)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_code) = value
        End Set
    End Property
    Public Property text() As String
        Get
            Return ic.StringByIndex(slotindex_text)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_text) = value
        End Set
    End Property
    Public Property defectclass() As String
        Get
            Return ic.StringByIndex(slotindex_defectclass)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_defectclass) = value
        End Set
    End Property
    Public Property quality() As String
        Get
            Return ic.StringByIndex(slotindex_quality)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_quality) = value
        End Set
    End Property
    Public Property grouptext() As String
        Get
            Return ic.StringByIndex(slotindex_grouptext)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_grouptext) = value
        End Set
    End Property
    Public Property kurztext() As String
        Get
            Return ic.StringByIndex(slotindex_kurztext)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kurztext) = value
        End Set
    End Property
#End Region
#Region "slot access via Slot() object"
    Public Function Slot() As S10_Slots_com_code_f4
        Return New S10_Slots_com_code_f4(MyBase.ic)
    End Function
#End Region
End Class
''' <summary>
''' Returns each slot as a Slot object rather than its value, using the indices owned by
''' S10_com_code_f4. It does no name lookup of its own.
''' </summary>
Public Class S10_Slots_com_code_f4
    ''' <summary>
    ''' Lookup container for numeric slot-access (get only index-nr)
    ''' </summary>
    Public ic As SmaragdObject
    Public Sub New(myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary>
    ''' Read-only. Each access calls SlotByIndex again rather than caching the result.
    ''' </summary>
    Public ReadOnly Property katalogart() As Slot
        Get
            Return ic.SlotByIndex(S10_com_code_f4.slotindex_katalogart)
        End Get
    End Property
    Public ReadOnly Property codegruppe() As Slot
        Get
            Return ic.SlotByIndex(S10_com_code_f4.slotindex_codegruppe)
        End Get
    End Property
    Public ReadOnly Property code() As Slot
        Get
            Return ic.SlotByIndex(S10_com_code_f4.slotindex_code)
        End Get
    End Property
    Public ReadOnly Property text() As Slot
        Get
            Return ic.SlotByIndex(S10_com_code_f4.slotindex_text)
        End Get
    End Property
    Public ReadOnly Property defectclass() As Slot
        Get
            Return ic.SlotByIndex(S10_com_code_f4.slotindex_defectclass)
        End Get
    End Property
    Public ReadOnly Property quality() As Slot
        Get
            Return ic.SlotByIndex(S10_com_code_f4.slotindex_quality)
        End Get
    End Property
    Public ReadOnly Property grouptext() As Slot
        Get
            Return ic.SlotByIndex(S10_com_code_f4.slotindex_grouptext)
        End Get
    End Property
    Public ReadOnly Property kurztext() As Slot
        Get
            Return ic.SlotByIndex(S10_com_code_f4.slotindex_kurztext)
        End Get
    End Property
End Class
