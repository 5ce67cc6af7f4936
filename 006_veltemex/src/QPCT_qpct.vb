' Gives typed, named access to the fields of a "qpct" record held in the inherited ic object.
' Initialize_slotindex looks up each field name once and stores its position in a shared integer.
' Every property then reads or writes ic by that position rather than by name. Slot() hands out an
' S10_Slots_qpct over the same ic, which uses the same shared positions to return the Slot objects
' themselves instead of their values. The positions are shared by all instances, so
' Initialize_slotindex has to run before any property or Slot wrapper is used.
Imports NormeLor

Public Class S10_qpct
    Inherits NormeLor.Any

    Sub New()
        ' Records the name "qpct" on the base class when an instance is built; no other member of
        ' this class reads it.
        MyBase.S10classname = "qpct"
    End Sub

    ''' <summary>
    ''' These are the shared positions of each field in ic, filled by Initialize_slotindex. Until
    ''' then each is 0, the Integer default, so every accessor would pass 0 as its index.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_katalogart As Integer
    Friend Shared slotindex_codegruppe As Integer
    Friend Shared slotindex_code As Integer
    Friend Shared slotindex_sprache As Integer
    Friend Shared slotindex_version As Integer
    Friend Shared slotindex_gueltigab As Integer
    Friend Shared slotindex_kurztext As Integer
    Friend Shared slotindex_ltextv As Integer
    Friend Shared slotindex_inaktiv As Integer
    Friend Shared slotindex_geloescht As Integer


    ''' <summary>
    ''' Resolves each field name to its position once and caches it in the shared fields. Because
    ''' they are Shared, a call on one instance sets the positions for every instance and for
    ''' S10_Slots_qpct, and a later call overwrites them for all.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_katalogart = ic.IndexByName("katalogart")
        slotindex_codegruppe = ic.IndexByName("codegruppe")
        slotindex_code = ic.IndexByName("code")
        slotindex_sprache = ic.IndexByName("sprache")
        slotindex_version = ic.IndexByName("version")
        slotindex_gueltigab = ic.IndexByName("gueltigab")
        slotindex_kurztext = ic.IndexByName("kurztext")
        slotindex_ltextv = ic.IndexByName("ltextv")
        slotindex_inaktiv = ic.IndexByName("inaktiv")
        slotindex_geloescht = ic.IndexByName("geloescht")
    End Sub

    Public Property mandt() As String
        Get
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property
    Public Property katalogart() As String
        Get
            Return ic.StringByIndex(slotindex_katalogart)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_katalogart) = value
        End Set
    End Property
    Public Property codegruppe() As String
        Get
            Return ic.StringByIndex(slotindex_codegruppe)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_codegruppe) = value
        End Set
    End Property
    Public Property code() As String
        Get
            Return ic.StringByIndex(slotindex_code)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_code) = value
        End Set
    End Property
    Public Property sprache() As String
        Get
            Return ic.StringByIndex(slotindex_sprache)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_sprache) = value
        End Set
    End Property
    Public Property version() As String
        Get
            Return ic.StringByIndex(slotindex_version)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_version) = value
        End Set
    End Property
    ''' <summary>
    ''' gueltigab is the only field here kept as a date, read and written through DateByIndex; every
    ''' other property goes through StringByIndex.
    ''' </summary>
    Public Property gueltigab() As DateTime
        Get
            Return ic.DateByIndex(slotindex_gueltigab)
        End Get
        Set(ByVal value As DateTime)
            ic.DateByIndex(slotindex_gueltigab) = value
        End Set
    End Property
    Public Property kurztext() As String
        Get
            Return ic.StringByIndex(slotindex_kurztext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kurztext) = value
        End Set
    End Property
    Public Property ltextv() As String
        Get
            Return ic.StringByIndex(slotindex_ltextv)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ltextv) = value
        End Set
    End Property
    ''' <summary>
    ''' inaktiv and geloescht are plain strings, so whatever values they hold are neither checked
    ''' nor converted here.
    ''' </summary>
    Public Property inaktiv() As String
        Get
            Return ic.StringByIndex(slotindex_inaktiv)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_inaktiv) = value
        End Set
    End Property
    Public Property geloescht() As String
        Get
            Return ic.StringByIndex(slotindex_geloescht)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_geloescht) = value
        End Set
    End Property

    ''' <summary>
    ''' Each call builds a new S10_Slots_qpct over ic; no wrapper is kept.
    ''' </summary>
    Public Function Slot() As S10_Slots_qpct
        Return New S10_Slots_qpct(ic)
    End Function
End Class

''' <summary>
''' Exposes the Slot objects behind each qpct field instead of their values. It has no name table of
''' its own: it indexes ic with S10_qpct's shared positions, which is why those are Friend and why
''' S10_qpct.Initialize_slotindex must have run first.
''' </summary>
Public Class S10_Slots_qpct
    ''' <summary>
    ''' This field is public and settable, so a caller can point the wrapper at another object after
    ''' construction; the properties read it on every access.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject

    Public Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary>
    ''' Like every property below, it looks the slot up on each get, so a change to the shared
    ''' positions or to ic takes effect at once.
    ''' </summary>
    Public ReadOnly Property mandt() As Slot
        Get
            Return ic.SlotByIndex(S10_qpct.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property katalogart() As Slot
        Get
            Return ic.SlotByIndex(S10_qpct.slotindex_katalogart)
        End Get
    End Property
    Public ReadOnly Property codegruppe() As Slot
        Get
            Return ic.SlotByIndex(S10_qpct.slotindex_codegruppe)
        End Get
    End Property
    Public ReadOnly Property code() As Slot
        Get
            Return ic.SlotByIndex(S10_qpct.slotindex_code)
        End Get
    End Property
    Public ReadOnly Property sprache() As Slot
        Get
            Return ic.SlotByIndex(S10_qpct.slotindex_sprache)
        End Get
    End Property
    Public ReadOnly Property version() As Slot
        Get
            Return ic.SlotByIndex(S10_qpct.slotindex_version)
        End Get
    End Property
    Public ReadOnly Property gueltigab() As Slot
        Get
            Return ic.SlotByIndex(S10_qpct.slotindex_gueltigab)
        End Get
    End Property
    Public ReadOnly Property kurztext() As Slot
        Get
            Return ic.SlotByIndex(S10_qpct.slotindex_kurztext)
        End Get
    End Property
    Public ReadOnly Property ltextv() As Slot
        Get
            Return ic.SlotByIndex(S10_qpct.slotindex_ltextv)
        End Get
    End Property
    Public ReadOnly Property inaktiv() As Slot
        Get
            Return ic.SlotByIndex(S10_qpct.slotindex_inaktiv)
        End Get
    End Property
    Public ReadOnly Property geloescht() As Slot
        Get
            Return ic.SlotByIndex(S10_qpct.slotindex_geloescht)
        End Get
    End Property
End Class
