' Wraps one underlying object in typed accessors for the slots used to administer clists: one
' integer counter, three plain strings, eight folders and ten generic clattr strings.
' Initialize_slotindex resolves each slot name to an index once and keeps it in a Shared field.
' Every property then reads or writes through that index, so Initialize_slotindex must run before
' any accessor is used. Slot() passes the same underlying object to S10_Slots_clistadmin. Its
' read-only properties use the same Shared indexes but return the slot objects themselves instead
' of their values.
Imports NormeLor
Imports System.Web

''' <summary>
''' Class for ADMINISTRATION of CLISTs
''' clist_update_count: some value, used to notice changes in all clists
''' </summary>
Public Class S10_clistadmin : Inherits Any

    ''' <summary>
    ''' These indexes are Shared, so one lookup serves every instance of this class. They are Friend
    ''' so that S10_Slots_clistadmin in the same assembly can read them. Until Initialize_slotindex
    ''' runs, each one holds the Integer default 0, so every accessor would address the same index.
    ''' </summary>
    Friend Shared slotindex_clist_update_count As Integer
    Friend Shared slotindex_clists As Integer
    Friend Shared slotindex_clists_sort As Integer
    Friend Shared slotindex_ddsamplefname As Integer
    Friend Shared slotindex_ddsample_html As Integer
    Friend Shared slotindex_rfcmessages As Integer
    Friend Shared slotindex_rfc_input As Integer
    Friend Shared slotindex_rfc_output As Integer
    Friend Shared slotindex_genrules As Integer
    Friend Shared slotindex_classattributes As Integer
    Friend Shared slotindex_ddfields As Integer
    Friend Shared slotindex_partnerroles As Integer
    Friend Shared slotindex_clattr0 As Integer
    Friend Shared slotindex_clattr1 As Integer
    Friend Shared slotindex_clattr2 As Integer
    Friend Shared slotindex_clattr3 As Integer
    Friend Shared slotindex_clattr4 As Integer
    Friend Shared slotindex_clattr5 As Integer
    Friend Shared slotindex_clattr6 As Integer
    Friend Shared slotindex_clattr7 As Integer
    Friend Shared slotindex_clattr8 As Integer
    Friend Shared slotindex_clattr9 As Integer

    ''' <summary>
    ''' Only sets the class name. Slot indexes are not resolved here, so Initialize_slotindex still
    ''' has to be called before the accessors are used.
    ''' </summary>
    Sub New()
        S10classname = "clistadmin"
    End Sub

    ''' <summary>
    ''' Resolves all 22 slot names, one for each Shared field. Because the fields are Shared, a call
    ''' on any instance replaces the indexes for all instances, which assumes every object of this
    ''' class lays out its slots the same way. The name strings here must match the stored slot
    ''' names exactly. Adding a slot takes four matching edits: a Shared field, a lookup here, a
    ''' typed property below and a property in S10_Slots_clistadmin.
    ''' </summary>
    Public Sub Initialize_slotindex() 'init slot-indexes (=define Friend shared variables)
        slotindex_clist_update_count = ic.IndexByName("clist_update_count")
        slotindex_clists = ic.IndexByName("clists")
        slotindex_clists_sort = ic.IndexByName("clists_sort")
        slotindex_ddsamplefname = ic.IndexByName("ddsamplefname")
        slotindex_ddsample_html = ic.IndexByName("ddsample_html")
        slotindex_rfcmessages = ic.IndexByName("rfcmessages")
        slotindex_rfc_input = ic.IndexByName("rfc_input")
        slotindex_rfc_output = ic.IndexByName("rfc_output")
        slotindex_genrules = ic.IndexByName("genrules")
        slotindex_classattributes = ic.IndexByName("classattributes")
        slotindex_ddfields = ic.IndexByName("ddfields")
        slotindex_partnerroles = ic.IndexByName("partnerroles")
        slotindex_clattr0 = ic.IndexByName("clattr0")
        slotindex_clattr1 = ic.IndexByName("clattr1")
        slotindex_clattr2 = ic.IndexByName("clattr2")
        slotindex_clattr3 = ic.IndexByName("clattr3")
        slotindex_clattr4 = ic.IndexByName("clattr4")
        slotindex_clattr5 = ic.IndexByName("clattr5")
        slotindex_clattr6 = ic.IndexByName("clattr6")
        slotindex_clattr7 = ic.IndexByName("clattr7")
        slotindex_clattr8 = ic.IndexByName("clattr8")
        slotindex_clattr9 = ic.IndexByName("clattr9")
    End Sub

    'Slots:
    Public Property clist_update_count As Integer
        Get
            ' Returns the stored value as it is. This property never increments or compares it, so
            ' any change to the counter has to come from a caller through the setter.
            Return ic.IntegerByIndex(slotindex_clist_update_count)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_clist_update_count) = value
        End Set
    End Property
    ''' <summary>
    ''' Access to slot clists (Folder)
    ''' </summary>
    Public ReadOnly Property clists As Folder
        Get
            ' There is no setter, so callers cannot replace the folder through this class. They
            ' work on the Folder that FolderByIndex returns.
            Return ic.FolderByIndex(slotindex_clists)
        End Get
    End Property
    ''' <summary>
    ''' A plain string slot. Nothing in this class applies it to the clists folder; the value is
    ''' only stored and returned.
    ''' </summary>
    Public Property clists_sort As String
        Get
            Return ic.StringByIndex(slotindex_clists_sort)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_clists_sort) = value
        End Set
    End Property
    ''' <summary>
    ''' filename of dropdown sample file
    ''' </summary>
    Public Property ddsamplefname As String
        Get
            Return ic.StringByIndex(slotindex_ddsamplefname)
        End Get
        Set(ByVal value As String)
            ' ddsamplefname and ddsample_html are independent slots. Setting the file name neither
            ' regenerates nor clears the html, so whoever writes them has to keep the two in step.
            ic.StringByIndex(slotindex_ddsamplefname) = value
        End Set
    End Property

    ''' <summary>
    ''' html for dropdown sample
    ''' </summary>
    Public Property ddsample_html As String
        Get
            Return ic.StringByIndex(slotindex_ddsample_html)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ddsample_html) = value
        End Set
    End Property

    ''' <summary>
    ''' Access to slot rfcmessages (Folder)
    ''' </summary>
    Public ReadOnly Property rfcmessages As Folder
        Get
            ' rfcmessages, rfc_input and rfc_output resolve to three separate indexes. Messages
            ' placed in one of these folders therefore do not appear in the others through these
            ' properties.
            Return ic.FolderByIndex(slotindex_rfcmessages)
        End Get
    End Property
    ''' <summary>
    ''' rfc_input messages for testing
    ''' </summary>
    Public ReadOnly Property rfc_input As Folder
        Get
            Return ic.FolderByIndex(slotindex_rfc_input)
        End Get
    End Property
    ''' <summary>
    ''' rfc_output messages for testing
    ''' </summary>
    Public ReadOnly Property rfc_output As Folder
        Get
            Return ic.FolderByIndex(slotindex_rfc_output)
        End Get
    End Property
    ''' <summary>
    ''' Access to slot genrules (Folder)
    ''' </summary>
    Public ReadOnly Property genrules As Folder
        Get
            ' genrules, classattributes, ddfields and partnerroles follow the same read-only
            ' pattern. Each call goes back to FolderByIndex; the result is not cached in this
            ' class.
            Return ic.FolderByIndex(slotindex_genrules)
        End Get
    End Property
    ''' <summary>
    ''' Access to slot classattributes (Folder)
    ''' </summary>
    Public ReadOnly Property classattributes As Folder
        Get
            Return ic.FolderByIndex(slotindex_classattributes)
        End Get
    End Property
    ''' <summary>
    ''' Access to slot ddfields (Folder)
    ''' </summary>
    Public ReadOnly Property ddfields As Folder
        Get
            Return ic.FolderByIndex(slotindex_ddfields)
        End Get
    End Property
    ''' <summary>
    ''' Access to slot partnerroles (Folder)
    ''' </summary>
    Public ReadOnly Property partnerroles As Folder
        Get
            Return ic.FolderByIndex(slotindex_partnerroles)
        End Get
    End Property
    ''' <summary>
    ''' clattr0 to clattr9 are ten separate string slots looked up by the names clattr0 to clattr9.
    ''' The digit is only part of the name, so there is no indexed access and a caller must pick the
    ''' property by name. For example, if IndexByName returned 15 for clattr3, reading clattr3 would
    ''' call StringByIndex(15).
    ''' </summary>
    Public Property clattr0 As String
        Get
            Return ic.StringByIndex(slotindex_clattr0)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_clattr0) = value
        End Set
    End Property
    Public Property clattr1 As String
        Get
            Return ic.StringByIndex(slotindex_clattr1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_clattr1) = value
        End Set
    End Property
    Public Property clattr2 As String
        Get
            Return ic.StringByIndex(slotindex_clattr2)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_clattr2) = value
        End Set
    End Property
    Public Property clattr3 As String
        Get
            Return ic.StringByIndex(slotindex_clattr3)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_clattr3) = value
        End Set
    End Property
    Public Property clattr4 As String
        Get
            Return ic.StringByIndex(slotindex_clattr4)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_clattr4) = value
        End Set
    End Property
    Public Property clattr5 As String
        Get
            Return ic.StringByIndex(slotindex_clattr5)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_clattr5) = value
        End Set
    End Property
    Public Property clattr6 As String
        Get
            Return ic.StringByIndex(slotindex_clattr6)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_clattr6) = value
        End Set
    End Property
    Public Property clattr7 As String
        Get
            Return ic.StringByIndex(slotindex_clattr7)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_clattr7) = value
        End Set
    End Property
    Public Property clattr8 As String
        Get
            Return ic.StringByIndex(slotindex_clattr8)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_clattr8) = value
        End Set
    End Property
    ''' <summary>
    ''' clattr9 is the last of the ten. An eleventh would need the same four edits described at
    ''' Initialize_slotindex.
    ''' </summary>
    Public Property clattr9 As String
        Get
            Return ic.StringByIndex(slotindex_clattr9)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_clattr9) = value
        End Set
    End Property

    ''' <summary>
    ''' Method to access Slots
    ''' </summary>
    Public Overloads Function Slot() As S10_Slots_clistadmin
        ' Each call returns a new S10_Slots_clistadmin wrapping the same ic, so wrappers from
        ' separate calls address the same slots.
        Slot = New S10_Slots_clistadmin(ic)
    End Function
End Class
''' <summary>
''' Class for accessing Slots of CLIST
''' </summary>
Public Class S10_Slots_clistadmin
    ''' <summary>
    ''' A public field set by the constructor, so it can be replaced later. Every property reads
    ''' whichever object it holds at the moment of the call.
    ''' </summary>
    Public ic As SmaragdObject
    Public Sub New(myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary>
    ''' Returns the slot object for the counter rather than its integer value. It uses the Shared
    ''' index from S10_clistadmin, so Initialize_slotindex must have run first. The result is
    ''' assigned to the property name, which VB returns when the getter ends.
    ''' </summary>
    Public ReadOnly Property clist_update_count As Slot
        Get
            clist_update_count = ic.SlotByIndex(S10_clistadmin.slotindex_clist_update_count)
        End Get
    End Property
    Public ReadOnly Property clists As Slot
        Get
            clists = ic.SlotByIndex(S10_clistadmin.slotindex_clists)
        End Get
    End Property
    Public ReadOnly Property clists_sort As Slot
        Get
            clists_sort = ic.SlotByIndex(S10_clistadmin.slotindex_clists_sort)
        End Get
    End Property
    Public ReadOnly Property ddsamplefname As Slot
        Get
            ddsamplefname = ic.SlotByIndex(S10_clistadmin.slotindex_ddsamplefname)
        End Get
    End Property
    Public ReadOnly Property ddsample_html As Slot
        Get
            ddsample_html = ic.SlotByIndex(S10_clistadmin.slotindex_ddsample_html)
        End Get
    End Property
    Public ReadOnly Property rfcmessages As Slot
        Get
            rfcmessages = ic.SlotByIndex(S10_clistadmin.slotindex_rfcmessages)
        End Get
    End Property
    Public ReadOnly Property rfc_input As Slot
        Get
            rfc_input = ic.SlotByIndex(S10_clistadmin.slotindex_rfc_input)
        End Get
    End Property
    Public ReadOnly Property rfc_output As Slot
        Get
            rfc_output = ic.SlotByIndex(S10_clistadmin.slotindex_rfc_output)
        End Get
    End Property
    Public ReadOnly Property genrules As Slot
        Get
            genrules = ic.SlotByIndex(S10_clistadmin.slotindex_genrules)
        End Get
    End Property
    Public ReadOnly Property classattributes As Slot
        Get
            classattributes = ic.SlotByIndex(S10_clistadmin.slotindex_classattributes)
        End Get
    End Property
    Public ReadOnly Property ddfields As Slot
        Get
            ddfields = ic.SlotByIndex(S10_clistadmin.slotindex_ddfields)
        End Get
    End Property
    Public ReadOnly Property partnerroles As Slot
        Get
            partnerroles = ic.SlotByIndex(S10_clistadmin.slotindex_partnerroles)
        End Get
    End Property
    Public ReadOnly Property clattr0 As Slot
        Get
            clattr0 = ic.SlotByIndex(S10_clistadmin.slotindex_clattr0)
        End Get
    End Property
    Public ReadOnly Property clattr1 As Slot
        Get
            clattr1 = ic.SlotByIndex(S10_clistadmin.slotindex_clattr1)
        End Get
    End Property
    Public ReadOnly Property clattr2 As Slot
        Get
            clattr2 = ic.SlotByIndex(S10_clistadmin.slotindex_clattr2)
        End Get
    End Property
    Public ReadOnly Property clattr3 As Slot
        Get
            clattr3 = ic.SlotByIndex(S10_clistadmin.slotindex_clattr3)
        End Get
    End Property
    Public ReadOnly Property clattr4 As Slot
        Get
            clattr4 = ic.SlotByIndex(S10_clistadmin.slotindex_clattr4)
        End Get
    End Property
    Public ReadOnly Property clattr5 As Slot
        Get
            clattr5 = ic.SlotByIndex(S10_clistadmin.slotindex_clattr5)
        End Get
    End Property
    Public ReadOnly Property clattr6 As Slot
        Get
            clattr6 = ic.SlotByIndex(S10_clistadmin.slotindex_clattr6)
        End Get
    End Property
    Public ReadOnly Property clattr7 As Slot
        Get
            clattr7 = ic.SlotByIndex(S10_clistadmin.slotindex_clattr7)
        End Get
    End Property
    Public ReadOnly Property clattr8 As Slot
        Get
            clattr8 = ic.SlotByIndex(S10_clistadmin.slotindex_clattr8)
        End Get
    End Property
    ''' <summary>
    ''' Every property in this class follows the same lookup, so a slot added to S10_clistadmin
    ''' needs a matching property here.
    ''' </summary>
    Public ReadOnly Property clattr9 As Slot
        Get
            clattr9 = ic.SlotByIndex(S10_clistadmin.slotindex_clattr9)
        End Get
    End Property
End Class
