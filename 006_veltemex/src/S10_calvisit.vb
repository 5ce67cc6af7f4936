' Gives a calvisit object named, typed access to twenty-five slots. Initialize_slotindex asks
' ic.IndexByName once for each slot name and keeps the numbers in Shared fields. Every property
' then passes its cached number to StringByIndex, DateByIndex or BooleanByIndex.
' S10_Slots_calvisit, reached through Slot(), uses the same Shared numbers with SlotByIndex.
' Because the numbers are Shared, Initialize_slotindex has to run once before any property or slot
' accessor is used, and its results then serve every instance. The calvisit subclass builds
' startdate, enddate and cssclass from these properties.
Option Strict Off
Option Explicit On
Imports NormeLor

''' <summary>
''' Typed wrapper over an NormeLor object. Each property reads or writes one slot of ic by a cached
''' index, and the properties hold no values themselves.
''' </summary>
Public Class S10_calvisit
    Inherits NormeLor.Any
    ''' <summary>
    ''' Shared and Friend: the class has one number per slot name, and S10_Slots_calvisit in the
    ''' same assembly can read it. Until Initialize_slotindex runs, each field holds the Integer
    ''' default 0, so every accessor would pass index 0.
    ''' </summary>
    Friend Shared slotindex_vbeln As Integer
    Friend Shared slotindex_kunnr As Integer
    Friend Shared slotindex_name1 As Integer
    Friend Shared slotindex_pstlz As Integer
    Friend Shared slotindex_ort01 As Integer
    Friend Shared slotindex_stras As Integer
    Friend Shared slotindex_ktabg As Integer
    Friend Shared slotindex_ktaen As Integer
    Friend Shared slotindex_ktabt As Integer
    Friend Shared slotindex_ktaet As Integer
    Friend Shared slotindex_ktaar As Integer
    Friend Shared slotindex_ktagr As Integer
    Friend Shared slotindex_ktast As Integer
    Friend Shared slotindex_ktaer As Integer
    Friend Shared slotindex_ktext As Integer
    Friend Shared slotindex_contacts As Integer
    Friend Shared slotindex_cssclass As Integer
    Friend Shared slotindex_highlight As Integer
    Friend Shared slotindex_startdate As Integer
    Friend Shared slotindex_enddate As Integer
    Friend Shared slotindex_is_deleted As Integer
    Friend Shared slotindex_is_new As Integer
    Friend Shared slotindex_is_changed As Integer
    Friend Shared slotindex_is_added As Integer
    Friend Shared slotindex_is_holiday As Integer
    ''' <summary>
    ''' Only sets the inherited S10classname to "calvisit". It does not fill the Shared indexes, so
    ''' constructing an instance is not enough before properties are read.
    ''' </summary>
    Public Sub New()
        S10classname = "calvisit"
    End Sub

    ''' <summary>
    ''' Looks up each name on this instance's ic and overwrites the Shared field, so a later call on
    ''' any instance replaces the numbers for all instances. Every other calvisit is read with these
    ''' same numbers, so they give the right slots only when its ic has the same name-to-index
    ''' layout as the one used here.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_vbeln = ic.IndexByName("vbeln")
        slotindex_kunnr = ic.IndexByName("kunnr")
        slotindex_name1 = ic.IndexByName("name1")
        slotindex_pstlz = ic.IndexByName("pstlz")
        slotindex_ort01 = ic.IndexByName("ort01")
        slotindex_stras = ic.IndexByName("stras")
        slotindex_ktabg = ic.IndexByName("ktabg")
        slotindex_ktaen = ic.IndexByName("ktaen")
        slotindex_ktabt = ic.IndexByName("ktabt")
        slotindex_ktaet = ic.IndexByName("ktaet")
        slotindex_ktaar = ic.IndexByName("ktaar")
        slotindex_ktagr = ic.IndexByName("ktagr")
        slotindex_ktast = ic.IndexByName("ktast")
        slotindex_ktaer = ic.IndexByName("ktaer")
        slotindex_ktext = ic.IndexByName("ktext")
        slotindex_contacts = ic.IndexByName("contacts")
        slotindex_cssclass = ic.IndexByName("cssclass")
        slotindex_highlight = ic.IndexByName("highlight")
        slotindex_startdate = ic.IndexByName("startdate")
        slotindex_enddate = ic.IndexByName("enddate")
        slotindex_is_deleted = ic.IndexByName("is_deleted")
        slotindex_is_new = ic.IndexByName("is_new")
        slotindex_is_changed = ic.IndexByName("is_changed")
        slotindex_is_added = ic.IndexByName("is_added")
        slotindex_is_holiday = ic.IndexByName("is_holiday")
    End Sub

    ''' <summary>
    ''' Get and Set both go through ic on each access and the wrapper stores nothing. Reading twice
    ''' therefore repeats the lookup rather than returning a kept copy.
    ''' </summary>
    Public Property vbeln() As String
        Get
            vbeln = ic.StringByIndex(slotindex_vbeln)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vbeln) = value
        End Set
    End Property

    Public Property kunnr() As String
        Get
            kunnr = ic.StringByIndex(slotindex_kunnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kunnr) = value
        End Set
    End Property

    Public Property name1() As String
        Get
            name1 = ic.StringByIndex(slotindex_name1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_name1) = value
        End Set
    End Property

    Public Property pstlz() As String
        Get
            pstlz = ic.StringByIndex(slotindex_pstlz)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_pstlz) = value
        End Set
    End Property

    Public Property ort01() As String
        Get
            ort01 = ic.StringByIndex(slotindex_ort01)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ort01) = value
        End Set
    End Property

    Public Property stras() As String
        Get
            stras = ic.StringByIndex(slotindex_stras)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_stras) = value
        End Set
    End Property

    ''' <summary>
    ''' One of the two Date-typed slots, read and written with DateByIndex. calvisit.build_startdate
    ''' formats it as yyyy-MM-dd for the date part of startdate.
    ''' </summary>
    Public Property ktabg() As Date
        Get
            ktabg = ic.DateByIndex(slotindex_ktabg)
        End Get
        Set(ByVal value As Date)
            ic.DateByIndex(slotindex_ktabg) = value
        End Set
    End Property

    ''' <summary>
    ''' The other Date slot. calvisit.build_enddate uses it for the date part of enddate, and writes
    ''' it back one day later when a default end time passes midnight.
    ''' </summary>
    Public Property ktaen() As Date
        Get
            ktaen = ic.DateByIndex(slotindex_ktaen)
        End Get
        Set(ByVal value As Date)
            ic.DateByIndex(slotindex_ktaen) = value
        End Set
    End Property

    ''' <summary>
    ''' Held as text, not as a time. calvisit reads characters 0-1 as hours and 2-3 as minutes, so
    ''' "0930" becomes 09:30, and a value shorter than four characters makes those Substring calls
    ''' throw.
    ''' </summary>
    Public Property ktabt() As String
        Get
            ktabt = ic.StringByIndex(slotindex_ktabt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ktabt) = value
        End Set
    End Property

    ''' <summary>
    ''' Same four-character hour-minute text as ktabt. When it equals ktabt, calvisit.build_enddate
    ''' replaces its hour with the start hour plus one.
    ''' </summary>
    Public Property ktaet() As String
        Get
            ktaet = ic.StringByIndex(slotindex_ktaet)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ktaet) = value
        End Set
    End Property

    Public Property ktaar() As String
        Get
            ktaar = ic.StringByIndex(slotindex_ktaar)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ktaar) = value
        End Set
    End Property

    Public Property ktagr() As String
        Get
            ktagr = ic.StringByIndex(slotindex_ktagr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ktagr) = value
        End Set
    End Property

    ''' <summary>
    ''' calvisit.build_cssclass strips the leading zeros from this text to form the cssclass suffix.
    ''' </summary>
    Public Property ktast() As String
        Get
            ktast = ic.StringByIndex(slotindex_ktast)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ktast) = value
        End Set
    End Property

    Public Property ktaer() As String
        Get
            ktaer = ic.StringByIndex(slotindex_ktaer)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ktaer) = value
        End Set
    End Property

    Public Property ktext() As String
        Get
            ktext = ic.StringByIndex(slotindex_ktext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ktext) = value
        End Set
    End Property

    Public Property contacts() As String
        Get
            contacts = ic.StringByIndex(slotindex_contacts)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_contacts) = value
        End Set
    End Property

    ''' <summary>
    ''' Written by calvisit.build_cssclass as one of ciscal-&lt;ktast&gt;, ciscal-mod, ciscal-new or
    ''' ciscal-hol.
    ''' </summary>
    Public Property cssclass() As String
        Get
            cssclass = ic.StringByIndex(slotindex_cssclass)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_cssclass) = value
        End Set
    End Property

    Public Property highlight() As String
        Get
            highlight = ic.StringByIndex(slotindex_highlight)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_highlight) = value
        End Set
    End Property

    ''' <summary>
    ''' A String, not a Date. calvisit.build_startdate stores text shaped "yyyy-MM-dd HH:mm:00"
    ''' here, built from ktabg and ktabt.
    ''' </summary>
    Public Property startdate() As String
        Get
            startdate = ic.StringByIndex(slotindex_startdate)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_startdate) = value
        End Set
    End Property

    ''' <summary>
    ''' Also text. calvisit.build_enddate builds it from ktaen and ktaet in the same yyyy-MM-dd
    ''' HH:mm:00 shape.
    ''' </summary>
    Public Property enddate() As String
        Get
            enddate = ic.StringByIndex(slotindex_enddate)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_enddate) = value
        End Set
    End Property

    ''' <summary>
    ''' The flags are Boolean slots. is_changed, is_new and is_holiday decide cssclass in
    ''' calvisit.build_cssclass.
    ''' </summary>
    Public Property is_deleted() As Boolean
        Get
            is_deleted = ic.BooleanByIndex(slotindex_is_deleted)
        End Get
        Set(ByVal value As Boolean)
            ic.BooleanByIndex(slotindex_is_deleted) = value
        End Set
    End Property

    Public Property is_new() As Boolean
        Get
            is_new = ic.BooleanByIndex(slotindex_is_new)
        End Get
        Set(ByVal value As Boolean)
            ic.BooleanByIndex(slotindex_is_new) = value
        End Set
    End Property

    Public Property is_changed() As Boolean
        Get
            is_changed = ic.BooleanByIndex(slotindex_is_changed)
        End Get
        Set(ByVal value As Boolean)
            ic.BooleanByIndex(slotindex_is_changed) = value
        End Set
    End Property

    Public Property is_added() As Boolean
        Get
            is_added = ic.BooleanByIndex(slotindex_is_added)
        End Get
        Set(ByVal value As Boolean)
            ic.BooleanByIndex(slotindex_is_added) = value
        End Set
    End Property

    Public Property is_holiday() As Boolean
        Get
            is_holiday = ic.BooleanByIndex(slotindex_is_holiday)
        End Get
        Set(ByVal value As Boolean)
            ic.BooleanByIndex(slotindex_is_holiday) = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a fresh S10_Slots_calvisit around the same ic on every call. Nothing is cached, and
    ''' the result indexes the object this instance wraps.
    ''' </summary>
    Public Function Slot() As S10_Slots_calvisit
        Slot = New S10_Slots_calvisit(ic)
    End Function
End Class
''' <summary>
''' Returns the NormeLor.Slot objects themselves rather than their values. It reads S10_calvisit's
''' Shared indexes, so Initialize_slotindex must have run first.
''' </summary>
Public Class S10_Slots_calvisit
    ''' <summary>
    ''' Public, and set here only by the constructor. Reassigning it points every property at a
    ''' different object while still using S10_calvisit's Shared indexes.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject

    ''' <summary>
    ''' Takes the object whose slots are wanted; S10_calvisit.Slot passes its own ic. The argument
    ''' is stored as given, with no Nothing check.
    ''' </summary>
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    ''' <summary>
    ''' Each property indexes ic with the matching S10_calvisit Shared field at call time, so it
    ''' picks up whatever Initialize_slotindex last stored.
    ''' </summary>
    Public ReadOnly Property vbeln() As NormeLor.Slot
        Get
            vbeln = ic.SlotByIndex(S10_calvisit.slotindex_vbeln)
        End Get
    End Property

    Public ReadOnly Property kunnr() As NormeLor.Slot
        Get
            kunnr = ic.SlotByIndex(S10_calvisit.slotindex_kunnr)
        End Get
    End Property

    Public ReadOnly Property name1() As NormeLor.Slot
        Get
            name1 = ic.SlotByIndex(S10_calvisit.slotindex_name1)
        End Get
    End Property

    Public ReadOnly Property pstlz() As NormeLor.Slot
        Get
            pstlz = ic.SlotByIndex(S10_calvisit.slotindex_pstlz)
        End Get
    End Property

    Public ReadOnly Property ort01() As NormeLor.Slot
        Get
            ort01 = ic.SlotByIndex(S10_calvisit.slotindex_ort01)
        End Get
    End Property

    Public ReadOnly Property stras() As NormeLor.Slot
        Get
            stras = ic.SlotByIndex(S10_calvisit.slotindex_stras)
        End Get
    End Property

    Public ReadOnly Property ktabg() As NormeLor.Slot
        Get
            ktabg = ic.SlotByIndex(S10_calvisit.slotindex_ktabg)
        End Get
    End Property

    Public ReadOnly Property ktaen() As NormeLor.Slot
        Get
            ktaen = ic.SlotByIndex(S10_calvisit.slotindex_ktaen)
        End Get
    End Property

    Public ReadOnly Property ktabt() As NormeLor.Slot
        Get
            ktabt = ic.SlotByIndex(S10_calvisit.slotindex_ktabt)
        End Get
    End Property

    Public ReadOnly Property ktaet() As NormeLor.Slot
        Get
            ktaet = ic.SlotByIndex(S10_calvisit.slotindex_ktaet)
        End Get
    End Property

    Public ReadOnly Property ktaar() As NormeLor.Slot
        Get
            ktaar = ic.SlotByIndex(S10_calvisit.slotindex_ktaar)
        End Get
    End Property

    Public ReadOnly Property ktagr() As NormeLor.Slot
        Get
            ktagr = ic.SlotByIndex(S10_calvisit.slotindex_ktagr)
        End Get
    End Property

    Public ReadOnly Property ktast() As NormeLor.Slot
        Get
            ktast = ic.SlotByIndex(S10_calvisit.slotindex_ktast)
        End Get
    End Property

    Public ReadOnly Property ktaer() As NormeLor.Slot
        Get
            ktaer = ic.SlotByIndex(S10_calvisit.slotindex_ktaer)
        End Get
    End Property

    Public ReadOnly Property ktext() As NormeLor.Slot
        Get
            ktext = ic.SlotByIndex(S10_calvisit.slotindex_ktext)
        End Get
    End Property

    Public ReadOnly Property contacts() As NormeLor.Slot
        Get
            contacts = ic.SlotByIndex(S10_calvisit.slotindex_contacts)
        End Get
    End Property

    Public ReadOnly Property cssclass() As NormeLor.Slot
        Get
            cssclass = ic.SlotByIndex(S10_calvisit.slotindex_cssclass)
        End Get
    End Property

    Public ReadOnly Property highlight() As NormeLor.Slot
        Get
            highlight = ic.SlotByIndex(S10_calvisit.slotindex_highlight)
        End Get
    End Property

    Public ReadOnly Property startdate() As NormeLor.Slot
        Get
            startdate = ic.SlotByIndex(S10_calvisit.slotindex_startdate)
        End Get
    End Property

    Public ReadOnly Property enddate() As NormeLor.Slot
        Get
            enddate = ic.SlotByIndex(S10_calvisit.slotindex_enddate)
        End Get
    End Property

    Public ReadOnly Property is_deleted() As NormeLor.Slot
        Get
            is_deleted = ic.SlotByIndex(S10_calvisit.slotindex_is_deleted)
        End Get
    End Property

    Public ReadOnly Property is_new() As NormeLor.Slot
        Get
            is_new = ic.SlotByIndex(S10_calvisit.slotindex_is_new)
        End Get
    End Property

    Public ReadOnly Property is_changed() As NormeLor.Slot
        Get
            is_changed = ic.SlotByIndex(S10_calvisit.slotindex_is_changed)
        End Get
    End Property

    Public ReadOnly Property is_added() As NormeLor.Slot
        Get
            is_added = ic.SlotByIndex(S10_calvisit.slotindex_is_added)
        End Get
    End Property

    Public ReadOnly Property is_holiday() As NormeLor.Slot
        Get
            is_holiday = ic.SlotByIndex(S10_calvisit.slotindex_is_holiday)
        End Get
    End Property
End Class
