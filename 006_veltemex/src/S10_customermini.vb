Imports NormeLor

''' <summary>
''' Customer short record. The field values live in the underlying ic object and are reached through
''' indices that are shared by all instances.
''' </summary>
Public Class S10_customermini
    Inherits NormeLor.Any
    Public Sub New()
        ' This sets the class name on the base NormeLor.Any, and the name is fixed for every
        ' instance.
        S10classname = "customermini"
    End Sub
    ''' <summary>
    ''' These are Shared, so a single set of indices serves every instance and also
    ''' S10_Slots_customermini. Until Initialize_slotindex runs, each one is the Integer default 0,
    ''' and all properties would then address index 0.
    ''' </summary>
    Friend Shared slotindex_kunnr As Integer
    Friend Shared slotindex_name1 As Integer
    Friend Shared slotindex_name2 As Integer
    Friend Shared slotindex_pstlz As Integer
    Friend Shared slotindex_ort01 As Integer
    Friend Shared slotindex_stras As Integer
    Friend Shared slotindex_land1 As Integer

    ''' <summary>
    ''' This must run after ic is available and before any property or Slot() access. Although it is
    ''' an instance method, it overwrites the Shared indices, so when it is called on several
    ''' instances the last call decides the indices for all of them. The name strings must match the
    ''' field names that ic resolves.
    ''' </summary>
    Public Sub Initialize_slotindex()
        'Kundennummer
        slotindex_kunnr = ic.IndexByName("kunnr")
        'Kundenname 1
        slotindex_name1 = ic.IndexByName("name1")
        'Kundenname 2
        slotindex_name2 = ic.IndexByName("name2")
        'Postleitzahl
        slotindex_pstlz = ic.IndexByName("pstlz")
        'Stadt
        slotindex_ort01 = ic.IndexByName("ort01")
        'Straße
        slotindex_stras = ic.IndexByName("stras")
        'Land
        slotindex_land1 = ic.IndexByName("land1")
    End Sub
    ''' <summary>
    ''' Kundennummer
    ''' </summary>
    Public Property kunnr() As String
        Get
            ' There is no local copy, so get and set go straight to ic and a read always reflects
            ' the current content of the slot.
            Return ic.StringByIndex(slotindex_kunnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kunnr) = value
        End Set
    End Property
    ''' <summary>
    ''' Kundenname 1
    ''' </summary>
    Public Property name1() As String
        Get
            Return ic.StringByIndex(slotindex_name1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_name1) = value
        End Set
    End Property
    ''' <summary>
    ''' Kundenname 2
    ''' </summary>
    Public Property name2() As String
        Get
            Return ic.StringByIndex(slotindex_name2)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_name2) = value
        End Set
    End Property
    ''' <summary>
    ''' Postleitzahl
    ''' </summary>
    Public Property pstlz() As String
        Get
            Return ic.StringByIndex(slotindex_pstlz)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_pstlz) = value
        End Set
    End Property
    ''' <summary>
    ''' Stadt
    ''' </summary>
    Public Property ort01() As String
        Get
            Return ic.StringByIndex(slotindex_ort01)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ort01) = value
        End Set
    End Property
    ''' <summary>
    ''' Straße
    ''' </summary>
    Public Property stras() As String
        Get
            Return ic.StringByIndex(slotindex_stras)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_stras) = value
        End Set
    End Property
    ''' <summary>
    ''' Land
    ''' </summary>
    Public Property land1() As String
        Get
            Return ic.StringByIndex(slotindex_land1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_land1) = value
        End Set
    End Property
    ''' <summary>
    ''' Shadows hides the base member only when the static type is S10_customermini. A call through
    ''' a variable typed NormeLor.Any does not reach this method. Each call creates a new wrapper
    ''' around the same ic.
    ''' </summary>
    Public Shadows Function Slot() As S10_Slots_customermini
        Return New S10_Slots_customermini(ic)
    End Function
End Class

''' <summary>
''' This relies on the Shared indices of S10_customermini, so S10_customermini.Initialize_slotindex
''' has to have run before any property here is read.
''' </summary>
Public Class S10_Slots_customermini
    Public ic As NormeLor.SmaragdObject
    Public Sub New(myic As NormeLor.SmaragdObject)
        ' The argument is not checked here, so a Nothing value fails with a NullReferenceException
        ' only on the first property access.
        ic = myic
    End Sub
    ''' <summary>
    ''' Kundennummer
    ''' </summary>
    Public ReadOnly Property kunnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customermini.slotindex_kunnr)
        End Get
    End Property
    ''' <summary>
    ''' Kundenname 1
    ''' </summary>
    Public ReadOnly Property name1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customermini.slotindex_name1)
        End Get
    End Property
    ''' <summary>
    ''' Kundenname 2
    ''' </summary>
    Public ReadOnly Property name2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customermini.slotindex_name2)
        End Get
    End Property
    ''' <summary>
    ''' Postleitzahl
    ''' </summary>
    Public ReadOnly Property pstlz As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customermini.slotindex_pstlz)
        End Get
    End Property
    ''' <summary>
    ''' Stadt
    ''' </summary>
    Public ReadOnly Property ort01 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customermini.slotindex_ort01)
        End Get
    End Property
    ''' <summary>
    ''' Straße
    ''' </summary>
    Public ReadOnly Property stras As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customermini.slotindex_stras)
        End Get
    End Property
    ''' <summary>
    ''' Land
    ''' </summary>
    Public ReadOnly Property land1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customermini.slotindex_land1)
        End Get
    End Property
End Class
