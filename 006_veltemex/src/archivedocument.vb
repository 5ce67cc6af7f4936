' Maps the named slots of an archivedocument object onto typed .NET members. S10_archivedocument
' looks up slot positions by name once, into Shared fields. It reads and writes String, Date and
' object-reference slots through ic and exposes three Folder slots read-only.
' S10_Slots_archivedocument, obtained from Slot(), returns the raw Slot at those same positions.
' Both classes depend on Initialize_slotindex having run, because until then every index holds the
' Integer default of 0.
Imports NormeLor

Public Class S10_archivedocument
    Inherits NormeLor.Any
    ''' <summary>
    ''' Only sets S10classname; the slot positions are left to Initialize_slotindex.
    ''' </summary>
    Sub New()
        S10classname = "archivedocument"
    End Sub
    ''' <summary>
    ''' Writes every slotindex field below from ic.IndexByName. Calling it again on another instance
    ''' overwrites the Shared values with that instance's lookups.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_docid = ic.IndexByName("docid")
        slotindex_crepid = ic.IndexByName("crepid")
        slotindex_doccreated = ic.IndexByName("doccreated")
        slotindex_doctype = ic.IndexByName("doctype")
        slotindex_doctitle = ic.IndexByName("doctitle")
        slotindex_docname = ic.IndexByName("docname")
        slotindex_docsize = ic.IndexByName("docsize")
        slotindex_download_html = ic.IndexByName("download_html")
        slotindex_objecttype = ic.IndexByName("objecttype")
        slotindex_mys10cis = ic.IndexByName("mys10cis")
        slotindex_rfcmessages = ic.IndexByName("rfcmessages")
        slotindex_rfc_input = ic.IndexByName("rfc_input")
        slotindex_rfc_output = ic.IndexByName("rfc_output")
    End Sub
    ''' <summary>
    ''' Shared across instances, so every archivedocument object is read with the positions found on
    ''' whichever instance ran Initialize_slotindex last.
    ''' </summary>
    Friend Shared slotindex_docid As Integer
    Friend Shared slotindex_crepid As Integer
    Friend Shared slotindex_doccreated As Integer
    Friend Shared slotindex_doctype As Integer
    Friend Shared slotindex_doctitle As Integer
    Friend Shared slotindex_docname As Integer
    Friend Shared slotindex_docsize As Integer
    Friend Shared slotindex_download_html As Integer
    Friend Shared slotindex_objecttype As Integer
    Friend Shared slotindex_mys10cis As Integer
    Friend Shared slotindex_rfcmessages As Integer
    Friend Shared slotindex_rfc_input As Integer
    Friend Shared slotindex_rfc_output As Integer
    ''' <summary>
    ''' Assigning to the property name in Get sets VB's return value. The setter writes through to
    ''' ic at once, so this class keeps no copy.
    ''' </summary>
    Public Property docid As String
        Get
            docid = ic.StringByIndex(slotindex_docid)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_docid) = value
        End Set
    End Property
    Public Property crepid As String
        Get
            crepid = ic.StringByIndex(slotindex_crepid)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_crepid) = value
        End Set
    End Property
    ''' <summary>
    ''' doccreated is the only slot here read through DateByIndex; the other document fields are
    ''' Strings.
    ''' </summary>
    Public Property doccreated As Date
        Get
            doccreated = ic.DateByIndex(slotindex_doccreated)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_doccreated) = value
        End Set
    End Property
    Public Property doctype As String
        Get
            doctype = ic.StringByIndex(slotindex_doctype)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_doctype) = value
        End Set
    End Property
    Public Property doctitle As String
        Get
            doctitle = ic.StringByIndex(slotindex_doctitle)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_doctitle) = value
        End Set
    End Property
    Public Property docname As String
        Get
            docname = ic.StringByIndex(slotindex_docname)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_docname) = value
        End Set
    End Property
    ''' <summary>
    ''' docsize is a String slot, so any size arithmetic needs a conversion by the caller.
    ''' </summary>
    Public Property docsize As String
        Get
            docsize = ic.StringByIndex(slotindex_docsize)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_docsize) = value
        End Set
    End Property
    ''' <summary>
    ''' download_html is stored like any other String; this class neither escapes nor checks its
    ''' content.
    ''' </summary>
    Public Property download_html As String
        Get
            download_html = ic.StringByIndex(slotindex_download_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_download_html) = value
        End Set
    End Property
    Public Property objecttype As String
        Get
            objecttype = ic.StringByIndex(slotindex_objecttype)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_objecttype) = value
        End Set
    End Property
    ''' <summary>
    ''' Stored as an object reference rather than a value. The getter hands back whatever object the
    ''' field holds, typed as veltemex.
    ''' </summary>
    Public Property mys10cis As veltemex
        Get
            mys10cis = ic.ObjectByIndex(slotindex_mys10cis)
        End Get
        Set(value As veltemex)
            ic.ObjectByIndex(slotindex_mys10cis) = value
        End Set
    End Property
    ''' <summary>
    ''' The three Folder slots have no setter; each getter returns whatever FolderByIndex finds at
    ''' the cached position.
    ''' </summary>
    Public ReadOnly Property rfcmessages As Folder
        Get
            rfcmessages = ic.FolderByIndex(slotindex_rfcmessages)
        End Get
    End Property
    ''' <summary>
    ''' rfc_input and rfc_output follow the same read-only Folder pattern as rfcmessages.
    ''' </summary>
    Public ReadOnly Property rfc_input As Folder
        Get
            rfc_input = ic.FolderByIndex(slotindex_rfc_input)
        End Get
    End Property
    Public ReadOnly Property rfc_output As Folder
        Get
            rfc_output = ic.FolderByIndex(slotindex_rfc_output)
        End Get
    End Property

    ''' <summary>
    ''' Creates a new S10_Slots_archivedocument around this instance's ic each time it is called.
    ''' </summary>
    Public Function Slot() As S10_Slots_archivedocument
        Slot = New S10_Slots_archivedocument(ic)
    End Function
End Class
''' <summary>
''' Raw-slot companion. Every getter calls SlotByIndex with an index from S10_archivedocument, so
''' mys10cis and the folder slots lose their specific types here.
''' </summary>
Public Class S10_Slots_archivedocument
    ''' <summary>
    ''' Holds the object passed to the constructor; every property below reads through it.
    ''' </summary>
    Public ic As SmaragdObject
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property docid As Slot
        Get
            docid = ic.SlotByIndex(S10_archivedocument.slotindex_docid)
        End Get
        End Property
    Public ReadOnly Property crepid As Slot
        Get
            crepid = ic.SlotByIndex(S10_archivedocument.slotindex_crepid)
        End Get
        End Property
    Public ReadOnly Property doccreated As Slot
        Get
            doccreated = ic.SlotByIndex(S10_archivedocument.slotindex_doccreated)
        End Get
        End Property
    Public ReadOnly Property doctype As Slot
        Get
            doctype = ic.SlotByIndex(S10_archivedocument.slotindex_doctype)
        End Get
        End Property
    Public ReadOnly Property doctitle As Slot
        Get
            doctitle = ic.SlotByIndex(S10_archivedocument.slotindex_doctitle)
        End Get
        End Property
    Public ReadOnly Property docname As Slot
        Get
            docname = ic.SlotByIndex(S10_archivedocument.slotindex_docname)
        End Get
        End Property
    Public ReadOnly Property docsize As Slot
        Get
            docsize = ic.SlotByIndex(S10_archivedocument.slotindex_docsize)
        End Get
        End Property
    Public ReadOnly Property download_html As Slot
        Get
            download_html = ic.SlotByIndex(S10_archivedocument.slotindex_download_html)
        End Get
        End Property
    Public ReadOnly Property objecttype As Slot
        Get
            objecttype = ic.SlotByIndex(S10_archivedocument.slotindex_objecttype)
        End Get
        End Property
    ''' <summary>
    ''' Returns a Slot, not the veltemex that ObjectByIndex gives on the typed class.
    ''' </summary>
    Public ReadOnly Property mys10cis As Slot
        Get
            mys10cis = ic.SlotByIndex(S10_archivedocument.slotindex_mys10cis)
        End Get
        End Property
    Public ReadOnly Property rfcmessages As Slot
        Get
            rfcmessages = ic.SlotByIndex(S10_archivedocument.slotindex_rfcmessages)
        End Get
        End Property
    Public ReadOnly Property rfc_input As Slot
        Get
            rfc_input = ic.SlotByIndex(S10_archivedocument.slotindex_rfc_input)
        End Get
        End Property
    ''' <summary>
    ''' These indexes must stay in step with Initialize_slotindex. A field added there without a
    ''' property here is reachable only through the typed class.
    ''' </summary>
    Public ReadOnly Property rfc_output As Slot
        Get
            rfc_output = ic.SlotByIndex(S10_archivedocument.slotindex_rfc_output)
        End Get
        End Property
End Class
'!ARCHIVEDOCUMENT
