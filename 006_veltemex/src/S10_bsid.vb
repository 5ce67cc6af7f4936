' Gives typed read and write access to the named slots of a "bsid" object. Initialize_slotindex
' looks up each slot name once through ic.IndexByName and stores the position in a Shared field.
' Each property then reads or writes at that cached position, using the accessor that matches its
' type: StringByIndex, DateByIndex, DecimalByIndex or IntegerByIndex. The positions are Shared, so
' Initialize_slotindex must run on one instance before any property is used on any instance. Slot
' returns an S10_Slots_bsid built from ic, for code that needs the slot objects themselves.
Imports NormeLor

Public Class S10_bsid
    Inherits Any

    ''' <summary>
    ''' There is one cached position per slot name, and every S10_bsid instance shares it. Each
    ''' field starts at the Integer default of 0 and changes only when Initialize_slotindex runs, so
    ''' before that call every property below addresses position 0 rather than its own slot.
    ''' </summary>
    Friend Shared slotindex_bukrs As Integer
    Friend Shared slotindex_kunnr As Integer
    Friend Shared slotindex_umsks As Integer
    Friend Shared slotindex_umskz As Integer
    Friend Shared slotindex_augdt As Integer
    Friend Shared slotindex_augbl As Integer
    Friend Shared slotindex_zuonr As Integer
    Friend Shared slotindex_gjahr As Integer
    Friend Shared slotindex_belnr As Integer
    Friend Shared slotindex_buzei As Integer
    Friend Shared slotindex_budat As Integer
    Friend Shared slotindex_blart As Integer
    Friend Shared slotindex_bschl As Integer
    Friend Shared slotindex_shkzg As Integer
    Friend Shared slotindex_dmbtr As Integer
    Friend Shared slotindex_zfbdt As Integer
    Friend Shared slotindex_zterm As Integer
    Friend Shared slotindex_zbd1t As Integer
    Friend Shared slotindex_zbd2t As Integer
    Friend Shared slotindex_zbd3t As Integer
    Friend Shared slotindex_zbd1p As Integer
    Friend Shared slotindex_zbd2p As Integer
    Friend Shared slotindex_madat As Integer
    Friend Shared slotindex_manst As Integer
    Friend Shared slotindex_duedate As Integer
    Friend Shared slotindex_duedays As Integer
    Friend Shared slotindex_bslttext As Integer

    ''' <summary>
    ''' The constructor only records the lowercase name "bsid" in S10classname; it does not fill the
    ''' slot positions, which is left to Initialize_slotindex.
    ''' </summary>
    Public Sub New()
        S10classname = "bsid"
    End Sub

    ''' <summary>
    ''' Resolves each of the 27 slot names once, so the properties avoid a lookup by name on every
    ''' access. The string literals must match the names IndexByName expects; a misspelled name
    ''' leaves its field holding whatever IndexByName returns for it, and the matching property then
    ''' works on that position. Calling this again overwrites the positions for every instance at
    ''' once.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_bukrs = ic.IndexByName("bukrs")
        slotindex_kunnr = ic.IndexByName("kunnr")
        slotindex_umsks = ic.IndexByName("umsks")
        slotindex_umskz = ic.IndexByName("umskz")
        slotindex_augdt = ic.IndexByName("augdt")
        slotindex_augbl = ic.IndexByName("augbl")
        slotindex_zuonr = ic.IndexByName("zuonr")
        slotindex_gjahr = ic.IndexByName("gjahr")
        slotindex_belnr = ic.IndexByName("belnr")
        slotindex_buzei = ic.IndexByName("buzei")
        slotindex_budat = ic.IndexByName("budat")
        slotindex_blart = ic.IndexByName("blart")
        slotindex_bschl = ic.IndexByName("bschl")
        slotindex_shkzg = ic.IndexByName("shkzg")
        slotindex_dmbtr = ic.IndexByName("dmbtr")
        slotindex_zfbdt = ic.IndexByName("zfbdt")
        slotindex_zterm = ic.IndexByName("zterm")
        slotindex_zbd1t = ic.IndexByName("zbd1t")
        slotindex_zbd2t = ic.IndexByName("zbd2t")
        slotindex_zbd3t = ic.IndexByName("zbd3t")
        slotindex_zbd1p = ic.IndexByName("zbd1p")
        slotindex_zbd2p = ic.IndexByName("zbd2p")
        slotindex_madat = ic.IndexByName("madat")
        slotindex_manst = ic.IndexByName("manst")
        slotindex_duedate = ic.IndexByName("duedate")
        slotindex_duedays = ic.IndexByName("duedays")
        slotindex_bslttext = ic.IndexByName("bslttext")
    End Sub

    ''' <summary>
    ''' Each String property follows the same pattern: the getter returns StringByIndex at the
    ''' cached position and the setter writes the value back to that same position, so this class
    ''' keeps no copy of the value itself.
    ''' </summary>
    Public Property bukrs() As String
        Get
            Return ic.StringByIndex(slotindex_bukrs)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_bukrs) = value
        End Set
    End Property

    Public Property kunnr() As String
        Get
            Return ic.StringByIndex(slotindex_kunnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kunnr) = value
        End Set
    End Property

    Public Property umsks() As String
        Get
            Return ic.StringByIndex(slotindex_umsks)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_umsks) = value
        End Set
    End Property

    Public Property umskz() As String
        Get
            Return ic.StringByIndex(slotindex_umskz)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_umskz) = value
        End Set
    End Property

    ''' <summary>
    ''' Date slots go through DateByIndex; augdt, budat, zfbdt, madat and duedate are the five
    ''' properties that use it.
    ''' </summary>
    Public Property augdt() As Date
        Get
            Return ic.DateByIndex(slotindex_augdt)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_augdt) = value
        End Set
    End Property

    Public Property augbl() As String
        Get
            Return ic.StringByIndex(slotindex_augbl)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_augbl) = value
        End Set
    End Property

    Public Property zuonr() As String
        Get
            Return ic.StringByIndex(slotindex_zuonr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_zuonr) = value
        End Set
    End Property

    Public Property gjahr() As String
        Get
            Return ic.StringByIndex(slotindex_gjahr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_gjahr) = value
        End Set
    End Property

    Public Property belnr() As String
        Get
            Return ic.StringByIndex(slotindex_belnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_belnr) = value
        End Set
    End Property

    Public Property buzei() As String
        Get
            Return ic.StringByIndex(slotindex_buzei)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_buzei) = value
        End Set
    End Property

    Public Property budat() As Date
        Get
            Return ic.DateByIndex(slotindex_budat)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_budat) = value
        End Set
    End Property

    Public Property blart() As String
        Get
            Return ic.StringByIndex(slotindex_blart)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_blart) = value
        End Set
    End Property

    Public Property bschl() As String
        Get
            Return ic.StringByIndex(slotindex_bschl)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_bschl) = value
        End Set
    End Property

    Public Property shkzg() As String
        Get
            Return ic.StringByIndex(slotindex_shkzg)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_shkzg) = value
        End Set
    End Property

    ''' <summary>
    ''' dmbtr uses the Decimal accessor DecimalByIndex, so callers get a Decimal, not a String, for
    ''' this slot.
    ''' </summary>
    Public Property dmbtr() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_dmbtr)
        End Get
        Set(value As Decimal)
            ic.DecimalByIndex(slotindex_dmbtr) = value
        End Set
    End Property

    Public Property zfbdt() As Date
        Get
            Return ic.DateByIndex(slotindex_zfbdt)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_zfbdt) = value
        End Set
    End Property

    Public Property zterm() As String
        Get
            Return ic.StringByIndex(slotindex_zterm)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_zterm) = value
        End Set
    End Property

    ''' <summary>
    ''' zbd1t, zbd2t, zbd3t, zbd1p and zbd2p are all Decimal properties over DecimalByIndex; an
    ''' Integer assigned to one of them widens to Decimal without loss, for example 30 becomes 30D.
    ''' </summary>
    Public Property zbd1t() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_zbd1t)
        End Get
        Set(value As Decimal)
            ic.DecimalByIndex(slotindex_zbd1t) = value
        End Set
    End Property

    Public Property zbd2t() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_zbd2t)
        End Get
        Set(value As Decimal)
            ic.DecimalByIndex(slotindex_zbd2t) = value
        End Set
    End Property

    Public Property zbd3t() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_zbd3t)
        End Get
        Set(value As Decimal)
            ic.DecimalByIndex(slotindex_zbd3t) = value
        End Set
    End Property

    Public Property zbd1p() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_zbd1p)
        End Get
        Set(value As Decimal)
            ic.DecimalByIndex(slotindex_zbd1p) = value
        End Set
    End Property

    Public Property zbd2p() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_zbd2p)
        End Get
        Set(value As Decimal)
            ic.DecimalByIndex(slotindex_zbd2p) = value
        End Set
    End Property

    Public Property madat() As Date
        Get
            Return ic.DateByIndex(slotindex_madat)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_madat) = value
        End Set
    End Property

    Public Property manst() As String
        Get
            Return ic.StringByIndex(slotindex_manst)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_manst) = value
        End Set
    End Property

    ''' <summary>
    ''' duedate is a Date slot separate from duedays; setting one does not change the other in this
    ''' class, so callers that keep both must update each.
    ''' </summary>
    Public Property duedate() As Date
        Get
            Return ic.DateByIndex(slotindex_duedate)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_duedate) = value
        End Set
    End Property

    ''' <summary>
    ''' duedays is the only Integer property in this class and the only one using IntegerByIndex;
    ''' assigning a Decimal such as 14.5D needs an explicit conversion under Option Strict On, and
    ''' CInt rounds that value to 14 by banker's rounding.
    ''' </summary>
    Public Property duedays() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_duedays)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_duedays) = value
        End Set
    End Property

    ''' <summary>
    ''' bslttext, like kunnr or belnr, is a plain String; an empty or Nothing value is passed
    ''' straight to StringByIndex with no check in this class.
    ''' </summary>
    Public Property bslttext() As String
        Get
            Return ic.StringByIndex(slotindex_bslttext)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_bslttext) = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a fresh S10_Slots_bsid from ic on every call, with no caching, so two results are
    ''' different wrapper objects even when they expose the same slots.
    ''' </summary>
    Public Function Slot() As S10_Slots_bsid
        Return New S10_Slots_bsid(ic)
    End Function

End Class
