' Wraps an object under the class name "addonqmel" with typed properties for six named slots, five
' of them strings and one a date. Initialize_slotindex looks up each slot name once and stores its
' position in a shared field. Every instance and the companion S10_Slots_addonqmel read those
' fields, so Initialize_slotindex has to run before any property is used. Each property get or set
' goes straight through ic at the cached position, with no checks or conversion of its own. Slot()
' wraps the same ic so callers get the slot objects themselves rather than their values.
Imports NormeLor

Public Class S10_addonqmel
    Inherits NormeLor.Any
    Public Sub New()
        ' The class name is set in the constructor, so it is in place before any slot lookup or
        ' property access on the new instance.
        MyBase.S10classname = "addonqmel"
    End Sub
    ''' <summary>
    ''' These fields are Shared, so each position is stored once per class and not per instance, and
    ''' each holds 0 until Initialize_slotindex assigns it.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_qmnum As Integer
    Friend Shared slotindex_qmart As Integer
    Friend Shared slotindex_qmtxt As Integer
    Friend Shared slotindex_erdat As Integer
    Friend Shared slotindex_kunum As Integer
    ''' <summary>
    ''' Calling this again overwrites the shared positions for every instance at once, including
    ''' those read by S10_Slots_addonqmel.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_qmnum = ic.IndexByName("qmnum")
        slotindex_qmart = ic.IndexByName("qmart")
        slotindex_qmtxt = ic.IndexByName("qmtxt")
        slotindex_erdat = ic.IndexByName("erdat")
        slotindex_kunum = ic.IndexByName("kunum")
    End Sub
    Public Property mandt() As String
        Get
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property
    Public Property qmnum() As String
        Get
            Return ic.StringByIndex(slotindex_qmnum)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_qmnum) = value
        End Set
    End Property
    Public Property qmart() As String
        Get
            Return ic.StringByIndex(slotindex_qmart)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_qmart) = value
        End Set
    End Property
    Public Property qmtxt() As String
        Get
            Return ic.StringByIndex(slotindex_qmtxt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_qmtxt) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the only non-string slot in the class: erdat goes through DateByIndex, so its value
    ''' is read and written as a Date.
    ''' </summary>
    Public Property erdat() As Date
        Get
            Return ic.DateByIndex(slotindex_erdat)
        End Get
        Set(ByVal value As Date)
            ic.DateByIndex(slotindex_erdat) = value
        End Set
    End Property
    Public Property kunum() As String
        Get
            Return ic.StringByIndex(slotindex_kunum)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kunum) = value
        End Set
    End Property

    ''' <summary>
    ''' Each call builds a new S10_Slots_addonqmel around the same ic, and that wrapper holds no
    ''' state beyond that reference.
    ''' </summary>
    Public Function Slot() As S10_Slots_addonqmel
        Return New S10_Slots_addonqmel(ic)
    End Function
End Class

''' <summary>
''' Gives access to the Slot objects of an addonqmel instance by the positions that
''' S10_addonqmel.Initialize_slotindex cached; until that call runs, those shared positions are
''' still 0.
''' </summary>
Public Class S10_Slots_addonqmel
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_addonqmel.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property qmnum() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_addonqmel.slotindex_qmnum)
        End Get
    End Property
    Public ReadOnly Property qmart() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_addonqmel.slotindex_qmart)
        End Get
    End Property
    Public ReadOnly Property qmtxt() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_addonqmel.slotindex_qmtxt)
        End Get
    End Property
    Public ReadOnly Property erdat() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_addonqmel.slotindex_erdat)
        End Get
    End Property
    Public ReadOnly Property kunum() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_addonqmel.slotindex_kunum)
        End Get
    End Property
End Class
