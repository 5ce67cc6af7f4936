' Wraps an object whose class name is set to "company" with ten string properties, plus a
' companion class that returns the underlying Slot objects. Initialize_slotindex turns the slot
' names into positions once and keeps them in Shared fields that both classes read, so that call
' must come first. After that, each property does a single indexed call with no lookup by name.
' address_small_html and address_normal_html are read and written like any other string, and
' nothing in this class builds them.
Option Explicit On

Imports NormeLor

Public Class S10_company
    Inherits NormeLor.Any
#Region "constructors"
    Public Sub New()
        MyBase.S10classname = "company"
    End Sub
#End Region
#Region "slot access"
    ''' <summary>
    ''' These fields are shared by all instances and are Friend so that S10_Slots_company can use
    ''' them. They stay 0 until Initialize_slotindex runs.
    ''' </summary>
    Shared Friend slotindex_firmenname As Integer
    Shared Friend slotindex_strasse As Integer
    Shared Friend slotindex_postleitzahl As Integer
    Shared Friend slotindex_ort As Integer
    Shared Friend slotindex_land As Integer
    Shared Friend slotindex_telefon1 As Integer
    Shared Friend slotindex_fax1 As Integer
    Shared Friend slotindex_internet As Integer
    Shared Friend slotindex_address_small_html As Integer
    Shared Friend slotindex_address_normal_html As Integer
    ''' <summary>
    ''' Each assignment is independent of the others. Adding a slot therefore means adding one
    ''' field, one line here, one property and one entry in S10_Slots_company, all using the same
    ''' name string.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_firmenname = ic.IndexByName("firmenname")
        slotindex_strasse = ic.IndexByName("strasse")
        slotindex_postleitzahl = ic.IndexByName("postleitzahl")
        slotindex_ort = ic.IndexByName("ort")
        slotindex_land = ic.IndexByName("land")
        slotindex_telefon1 = ic.IndexByName("telefon1")
        slotindex_fax1 = ic.IndexByName("fax1")
        slotindex_internet = ic.IndexByName("internet")
        slotindex_address_small_html = ic.IndexByName("address_small_html")
        slotindex_address_normal_html = ic.IndexByName("address_normal_html")
    End Sub
    ''' <summary>
    ''' Plain pass-through to StringByIndex at the resolved position; setters store the value as
    ''' given.
    ''' </summary>
    Public Property firmenname() As String
        Get
            Return ic.StringByIndex(slotindex_firmenname)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_firmenname) = value
        End Set
    End Property
    Public Property strasse() As String
        Get
            Return ic.StringByIndex(slotindex_strasse)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_strasse) = value
        End Set
    End Property
    Public Property postleitzahl() As String
        Get
            Return ic.StringByIndex(slotindex_postleitzahl)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_postleitzahl) = value
        End Set
    End Property
    Public Property ort() As String
        Get
            Return ic.StringByIndex(slotindex_ort)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_ort) = value
        End Set
    End Property
    Public Property land() As String
        Get
            Return ic.StringByIndex(slotindex_land)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_land) = value
        End Set
    End Property
    Public Property telefon1() As String
        Get
            Return ic.StringByIndex(slotindex_telefon1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_telefon1) = value
        End Set
    End Property
    Public Property fax1() As String
        Get
            Return ic.StringByIndex(slotindex_fax1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_fax1) = value
        End Set
    End Property
    Public Property internet() As String
        Get
            Return ic.StringByIndex(slotindex_internet)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_internet) = value
        End Set
    End Property
    ''' <summary>
    ''' Read and written as a plain string, so any markup in the value is stored and returned as is.
    ''' </summary>
    Public Property address_small_html() As String
        Get
            Return ic.StringByIndex(slotindex_address_small_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_address_small_html) = value
        End Set
    End Property
    Public Property address_normal_html() As String
        Get
            Return ic.StringByIndex(slotindex_address_normal_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_address_normal_html) = value
        End Set
    End Property
#End Region
#Region "slot access via Slot() object"
    ''' <summary>
    ''' Each call builds a new S10_Slots_company over MyBase.ic, so the wrapper holds whatever ic
    ''' referred to at the moment of the call.
    ''' </summary>
    Public Function Slot() As S10_Slots_company
        Return New S10_Slots_company(MyBase.ic)
    End Function
#End Region
End Class
''' <summary>
''' Gives read-only access to the Slot objects of a company instance by reusing the Shared indices
''' of S10_company. It keeps no state besides ic.
''' </summary>
Public Class S10_Slots_company
    ''' <summary>
    ''' Lookup container for numeric slot-access (get only index-nr)
    ''' </summary>
    Public ic As SmaragdObject
    ''' <summary>
    ''' Stores the reference as given. A Nothing argument is not rejected here, so the
    ''' NullReferenceException only appears when a property is read.
    ''' </summary>
    Public Sub New(myic As SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property firmenname() As Slot
        Get
            Return ic.SlotByIndex(S10_company.slotindex_firmenname)
        End Get
    End Property
    Public ReadOnly Property strasse() As Slot
        Get
            Return ic.SlotByIndex(S10_company.slotindex_strasse)
        End Get
    End Property
    Public ReadOnly Property postleitzahl() As Slot
        Get
            Return ic.SlotByIndex(S10_company.slotindex_postleitzahl)
        End Get
    End Property
    Public ReadOnly Property ort() As Slot
        Get
            Return ic.SlotByIndex(S10_company.slotindex_ort)
        End Get
    End Property
    Public ReadOnly Property land() As Slot
        Get
            Return ic.SlotByIndex(S10_company.slotindex_land)
        End Get
    End Property
    Public ReadOnly Property telefon1() As Slot
        Get
            Return ic.SlotByIndex(S10_company.slotindex_telefon1)
        End Get
    End Property
    Public ReadOnly Property fax1() As Slot
        Get
            Return ic.SlotByIndex(S10_company.slotindex_fax1)
        End Get
    End Property
    Public ReadOnly Property internet() As Slot
        Get
            Return ic.SlotByIndex(S10_company.slotindex_internet)
        End Get
    End Property
    Public ReadOnly Property address_small_html() As Slot
        Get
            Return ic.SlotByIndex(S10_company.slotindex_address_small_html)
        End Get
    End Property
    ''' <summary>
    ''' Like every property in this class, this one depends on Initialize_slotindex having run on
    ''' S10_company. Before that, S10_company.slotindex_address_normal_html is 0.
    ''' </summary>
    Public ReadOnly Property address_normal_html() As Slot
        Get
            Return ic.SlotByIndex(S10_company.slotindex_address_normal_html)
        End Get
    End Property
End Class
