' Exposes the named slots of an attachment object to .NET code in two forms. S10_attachment
' resolves each slot's position by name into Shared fields and passes typed reads and writes to
' ic: Strings through StringByIndex, doccreated through DateByIndex, size through IntegerByIndex
' and mys10cis through ObjectByIndex, plus three read-only Folder slots. S10_Slots_attachment,
' returned by Slot(), gives the untyped Slot at the same positions. Initialize_slotindex must run
' before either class is used. Its name list, the Shared fields, the typed properties and the Slot
' properties have to be kept in step.
Imports NormeLor

Public Class S10_attachment
    Inherits NormeLor.Any
    ''' <summary>
    ''' Only names the class through S10classname and does not touch the slot positions.
    ''' </summary>
    Sub New()
        S10classname = "attachment"
    End Sub
    ''' <summary>
    ''' One call resolves every position used in this file. The results are Shared, so calling it
    ''' from several instances overwrites the fields with the latest lookups.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_dockey = ic.IndexByName("dockey")
        slotindex_doctype = ic.IndexByName("doctype")
        slotindex_doctitle = ic.IndexByName("doctitle")
        slotindex_docname = ic.IndexByName("docname")
        slotindex_docsize = ic.IndexByName("docsize")
        slotindex_docauthor = ic.IndexByName("docauthor")
        slotindex_doccreated = ic.IndexByName("doccreated")
        slotindex_objkey = ic.IndexByName("objkey")
        slotindex_objtype = ic.IndexByName("objtype")
        slotindex_delete_html = ic.IndexByName("delete_html")
        slotindex_download_html = ic.IndexByName("download_html")
        ' docsize, docsize_out and size are looked up under different names and so address
        ' separate slots; nothing in this class keeps them in step.
        slotindex_docsize_out = ic.IndexByName("docsize_out")
        slotindex_crepid = ic.IndexByName("crepid")
        slotindex_kunnr = ic.IndexByName("kunnr")
        slotindex_matnr = ic.IndexByName("matnr")
        slotindex_visit = ic.IndexByName("visit")
        slotindex_qmnum = ic.IndexByName("qmnum")
        slotindex_vbeln = ic.IndexByName("vbeln")
        slotindex_knuma = ic.IndexByName("knuma")
        slotindex_equnr = ic.IndexByName("equnr")
        slotindex_clint = ic.IndexByName("clint")
        slotindex_ufilename = ic.IndexByName("ufilename")
        slotindex_filename = ic.IndexByName("filename")
        ' size is the only slot in this list read as Integer. The others are Strings, a Date, an
        ' object reference or Folders.
        slotindex_size = ic.IndexByName("size")
        slotindex_title = ic.IndexByName("title")
        slotindex_objecttype = ic.IndexByName("objecttype")
        ' mys10cis and the three folder slots are resolved the same way as value slots; only their
        ' accessors differ.
        slotindex_mys10cis = ic.IndexByName("mys10cis")
        slotindex_rfcmessages = ic.IndexByName("rfcmessages")
        slotindex_rfc_input = ic.IndexByName("rfc_input")
        slotindex_rfc_output = ic.IndexByName("rfc_output")
    End Sub
    ''' <summary>
    ''' Friend Shared, so the class has one set of positions, read here and by S10_Slots_attachment.
    ''' Each is 0 until Initialize_slotindex assigns it, and until then every accessor would hit the
    ''' same slot.
    ''' </summary>
    Friend Shared slotindex_dockey As Integer
    Friend Shared slotindex_doctype As Integer
    Friend Shared slotindex_doctitle As Integer
    Friend Shared slotindex_docname As Integer
    Friend Shared slotindex_docsize As Integer
    Friend Shared slotindex_docauthor As Integer
    Friend Shared slotindex_doccreated As Integer
    Friend Shared slotindex_objkey As Integer
    Friend Shared slotindex_objtype As Integer
    Friend Shared slotindex_delete_html As Integer
    Friend Shared slotindex_download_html As Integer
    Friend Shared slotindex_docsize_out As Integer
    Friend Shared slotindex_crepid As Integer
    Friend Shared slotindex_kunnr As Integer
    Friend Shared slotindex_matnr As Integer
    Friend Shared slotindex_visit As Integer
    Friend Shared slotindex_qmnum As Integer
    Friend Shared slotindex_vbeln As Integer
    Friend Shared slotindex_knuma As Integer
    Friend Shared slotindex_equnr As Integer
    Friend Shared slotindex_clint As Integer
    Friend Shared slotindex_ufilename As Integer
    Friend Shared slotindex_filename As Integer
    Friend Shared slotindex_size As Integer
    Friend Shared slotindex_title As Integer
    Friend Shared slotindex_objecttype As Integer
    Friend Shared slotindex_mys10cis As Integer
    Friend Shared slotindex_rfcmessages As Integer
    Friend Shared slotindex_rfc_input As Integer
    Friend Shared slotindex_rfc_output As Integer
    ''' <summary>
    ''' Get and Set both go straight to ic at the cached position. Assigning to the property name in
    ''' Get is how VB sets the return value.
    ''' </summary>
    Public Property dockey As String
        Get
            dockey = ic.StringByIndex(slotindex_dockey)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dockey) = value
        End Set
    End Property
    ''' <summary>
    ''' doctype and objtype are separate slots with separate indexes, although both are plain
    ''' Strings.
    ''' </summary>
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
    ''' docsize is a String slot; the numeric size further down is a different slot read through
    ''' IntegerByIndex.
    ''' </summary>
    Public Property docsize As String
        Get
            docsize = ic.StringByIndex(slotindex_docsize)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_docsize) = value
        End Set
    End Property
    Public Property docauthor As String
        Get
            docauthor = ic.StringByIndex(slotindex_docauthor)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_docauthor) = value
        End Set
    End Property
    ''' <summary>
    ''' The only Date slot in this class, read and written through DateByIndex.
    ''' </summary>
    Public Property doccreated As Date
        Get
            doccreated = ic.DateByIndex(slotindex_doccreated)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_doccreated) = value
        End Set
    End Property
    Public Property objkey As String
        Get
            objkey = ic.StringByIndex(slotindex_objkey)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_objkey) = value
        End Set
    End Property
    Public Property objtype As String
        Get
            objtype = ic.StringByIndex(slotindex_objtype)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_objtype) = value
        End Set
    End Property
    ''' <summary>
    ''' delete_html and download_html are stored as plain Strings; this class neither builds nor
    ''' checks their content.
    ''' </summary>
    Public Property delete_html As String
        Get
            delete_html = ic.StringByIndex(slotindex_delete_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_delete_html) = value
        End Set
    End Property
    Public Property download_html As String
        Get
            download_html = ic.StringByIndex(slotindex_download_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_download_html) = value
        End Set
    End Property
    ''' <summary>
    ''' docsize_out has its own slot and is not computed from docsize here, so a caller that wants
    ''' them to agree has to set both.
    ''' </summary>
    Public Property docsize_out As String
        Get
            docsize_out = ic.StringByIndex(slotindex_docsize_out)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_docsize_out) = value
        End Set
    End Property
    ''' <summary>
    ''' crepid also appears in S10_archivedocument, but the position used here is the separate
    ''' Shared field of S10_attachment, resolved for this class.
    ''' </summary>
    Public Property crepid As String
        Get
            crepid = ic.StringByIndex(slotindex_crepid)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_crepid) = value
        End Set
    End Property
    ''' <summary>
    ''' The String fields from kunnr to clint follow the same pass-through pattern; this class
    ''' neither checks nor requires any of them.
    ''' </summary>
    Public Property kunnr As String
        Get
            kunnr = ic.StringByIndex(slotindex_kunnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kunnr) = value
        End Set
    End Property
    Public Property matnr As String
        Get
            matnr = ic.StringByIndex(slotindex_matnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_matnr) = value
        End Set
    End Property
    Public Property visit As String
        Get
            visit = ic.StringByIndex(slotindex_visit)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_visit) = value
        End Set
    End Property
    Public Property qmnum As String
        Get
            qmnum = ic.StringByIndex(slotindex_qmnum)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_qmnum) = value
        End Set
    End Property
    Public Property vbeln As String
        Get
            vbeln = ic.StringByIndex(slotindex_vbeln)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_vbeln) = value
        End Set
    End Property
    Public Property knuma As String
        Get
            knuma = ic.StringByIndex(slotindex_knuma)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_knuma) = value
        End Set
    End Property
    Public Property equnr As String
        Get
            equnr = ic.StringByIndex(slotindex_equnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_equnr) = value
        End Set
    End Property
    Public Property clint As String
        Get
            clint = ic.StringByIndex(slotindex_clint)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clint) = value
        End Set
    End Property
    ''' <summary>
    ''' ufilename and filename are two distinct String slots, and nothing here copies one into the
    ''' other.
    ''' </summary>
    Public Property ufilename As String
        Get
            ufilename = ic.StringByIndex(slotindex_ufilename)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_ufilename) = value
        End Set
    End Property
    Public Property filename As String
        Get
            filename = ic.StringByIndex(slotindex_filename)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_filename) = value
        End Set
    End Property
    ''' <summary>
    ''' An Integer slot reached through IntegerByIndex. For example, size = 2048 runs
    ''' IntegerByIndex(slotindex_size) = 2048 and leaves the String docsize slot untouched by this
    ''' class.
    ''' </summary>
    Public Property size As Integer
        Get
            size = ic.IntegerByIndex(slotindex_size)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_size) = value
        End Set
    End Property
    ''' <summary>
    ''' title is a separate slot from doctitle; both are plain Strings.
    ''' </summary>
    Public Property title As String
        Get
            title = ic.StringByIndex(slotindex_title)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_title) = value
        End Set
    End Property
    ''' <summary>
    ''' objecttype is a separate slot from objtype, and this class does not keep the two in step.
    ''' </summary>
    Public Property objecttype As String
        Get
            objecttype = ic.StringByIndex(slotindex_objecttype)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_objecttype) = value
        End Set
    End Property
    ''' <summary>
    ''' Object reference field typed as veltemex; the setter stores the reference passed in.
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
    ''' No setter: the three Folder properties only return what FolderByIndex finds at the cached
    ''' position, so the folder in the slot cannot be swapped through this class.
    ''' </summary>
    Public ReadOnly Property rfcmessages As Folder
        Get
            rfcmessages = ic.FolderByIndex(slotindex_rfcmessages)
        End Get
    End Property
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
    ''' Each call builds a new S10_Slots_attachment around this instance's ic; the wrapper holds no
    ''' positions of its own.
    ''' </summary>
    Public Function Slot() As S10_Slots_attachment
        Slot = New S10_Slots_attachment(ic)
    End Function
End Class
''' <summary>
''' Untyped view of the same slots. Every property returns a Slot from ic.SlotByIndex at a position
''' owned by S10_attachment, whatever type the typed class gives that field.
''' </summary>
Public Class S10_Slots_attachment
    ''' <summary>
    ''' Set by the constructor; every property below reads through it.
    ''' </summary>
    Public ic As SmaragdObject
    ''' <summary>
    ''' Takes the object whose slots are exposed. S10_attachment.Slot() supplies the ic of the
    ''' instance it is called on.
    ''' </summary>
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary>
    ''' Read-only because the Slot object itself is returned; the value inside is neither read nor
    ''' converted here.
    ''' </summary>
    Public ReadOnly Property dockey As Slot
        Get
            dockey = ic.SlotByIndex(S10_attachment.slotindex_dockey)
        End Get
        End Property
    Public ReadOnly Property doctype As Slot
        Get
            doctype = ic.SlotByIndex(S10_attachment.slotindex_doctype)
        End Get
        End Property
    Public ReadOnly Property doctitle As Slot
        Get
            doctitle = ic.SlotByIndex(S10_attachment.slotindex_doctitle)
        End Get
        End Property
    Public ReadOnly Property docname As Slot
        Get
            docname = ic.SlotByIndex(S10_attachment.slotindex_docname)
        End Get
        End Property
    Public ReadOnly Property docsize As Slot
        Get
            docsize = ic.SlotByIndex(S10_attachment.slotindex_docsize)
        End Get
        End Property
    Public ReadOnly Property docauthor As Slot
        Get
            docauthor = ic.SlotByIndex(S10_attachment.slotindex_docauthor)
        End Get
        End Property
    ''' <summary>
    ''' doccreated comes back as a Slot here, without the Date typing the typed class applies.
    ''' </summary>
    Public ReadOnly Property doccreated As Slot
        Get
            doccreated = ic.SlotByIndex(S10_attachment.slotindex_doccreated)
        End Get
        End Property
    Public ReadOnly Property objkey As Slot
        Get
            objkey = ic.SlotByIndex(S10_attachment.slotindex_objkey)
        End Get
        End Property
    Public ReadOnly Property objtype As Slot
        Get
            objtype = ic.SlotByIndex(S10_attachment.slotindex_objtype)
        End Get
        End Property
    ''' <summary>
    ''' The fields named with html are returned as Slot like any other; nothing here treats their
    ''' content differently.
    ''' </summary>
    Public ReadOnly Property delete_html As Slot
        Get
            delete_html = ic.SlotByIndex(S10_attachment.slotindex_delete_html)
        End Get
        End Property
    Public ReadOnly Property download_html As Slot
        Get
            download_html = ic.SlotByIndex(S10_attachment.slotindex_download_html)
        End Get
        End Property
    ''' <summary>
    ''' docsize_out gets its own Slot, separate from docsize and size.
    ''' </summary>
    Public ReadOnly Property docsize_out As Slot
        Get
            docsize_out = ic.SlotByIndex(S10_attachment.slotindex_docsize_out)
        End Get
        End Property
    Public ReadOnly Property crepid As Slot
        Get
            crepid = ic.SlotByIndex(S10_attachment.slotindex_crepid)
        End Get
        End Property
    ''' <summary>
    ''' kunnr through clint are exposed one by one, in the same order as in the typed class.
    ''' </summary>
    Public ReadOnly Property kunnr As Slot
        Get
            kunnr = ic.SlotByIndex(S10_attachment.slotindex_kunnr)
        End Get
        End Property
    Public ReadOnly Property matnr As Slot
        Get
            matnr = ic.SlotByIndex(S10_attachment.slotindex_matnr)
        End Get
        End Property
    Public ReadOnly Property visit As Slot
        Get
            visit = ic.SlotByIndex(S10_attachment.slotindex_visit)
        End Get
        End Property
    Public ReadOnly Property qmnum As Slot
        Get
            qmnum = ic.SlotByIndex(S10_attachment.slotindex_qmnum)
        End Get
        End Property
    Public ReadOnly Property vbeln As Slot
        Get
            vbeln = ic.SlotByIndex(S10_attachment.slotindex_vbeln)
        End Get
        End Property
    Public ReadOnly Property knuma As Slot
        Get
            knuma = ic.SlotByIndex(S10_attachment.slotindex_knuma)
        End Get
        End Property
    Public ReadOnly Property equnr As Slot
        Get
            equnr = ic.SlotByIndex(S10_attachment.slotindex_equnr)
        End Get
        End Property
    Public ReadOnly Property clint As Slot
        Get
            clint = ic.SlotByIndex(S10_attachment.slotindex_clint)
        End Get
        End Property
    Public ReadOnly Property ufilename As Slot
        Get
            ufilename = ic.SlotByIndex(S10_attachment.slotindex_ufilename)
        End Get
        End Property
    Public ReadOnly Property filename As Slot
        Get
            filename = ic.SlotByIndex(S10_attachment.slotindex_filename)
        End Get
        End Property
    ''' <summary>
    ''' size is returned as a Slot, not an Integer; the conversion that IntegerByIndex does on the
    ''' typed class is not applied.
    ''' </summary>
    Public ReadOnly Property size As Slot
        Get
            size = ic.SlotByIndex(S10_attachment.slotindex_size)
        End Get
        End Property
    Public ReadOnly Property title As Slot
        Get
            title = ic.SlotByIndex(S10_attachment.slotindex_title)
        End Get
        End Property
    Public ReadOnly Property objecttype As Slot
        Get
            objecttype = ic.SlotByIndex(S10_attachment.slotindex_objecttype)
        End Get
        End Property
    ''' <summary>
    ''' mys10cis is returned as its Slot, not as the veltemex that ObjectByIndex gives on the typed
    ''' class.
    ''' </summary>
    Public ReadOnly Property mys10cis As Slot
        Get
            mys10cis = ic.SlotByIndex(S10_attachment.slotindex_mys10cis)
        End Get
        End Property
    ''' <summary>
    ''' The Folder fields are returned as Slot too, so callers get the slot instead of the Folder
    ''' from FolderByIndex.
    ''' </summary>
    Public ReadOnly Property rfcmessages As Slot
        Get
            rfcmessages = ic.SlotByIndex(S10_attachment.slotindex_rfcmessages)
        End Get
        End Property
    Public ReadOnly Property rfc_input As Slot
        Get
            rfc_input = ic.SlotByIndex(S10_attachment.slotindex_rfc_input)
        End Get
        End Property
    ''' <summary>
    ''' Any field added to Initialize_slotindex needs a matching getter in this class to be
    ''' reachable as a Slot.
    ''' </summary>
    Public ReadOnly Property rfc_output As Slot
        Get
            rfc_output = ic.SlotByIndex(S10_attachment.slotindex_rfc_output)
        End Get
        End Property
End Class
'!ATTACHMENT
