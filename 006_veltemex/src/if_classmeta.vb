' Typed access to objects whose values live in named slots, one pair of classes per object kind.
' Each S10_ class looks up slot names once through ic.indexbyname in Initialize_slotindex and
' keeps the resulting numbers in shared fields. Its properties read and write values by those
' numbers through ic, using a string, double, date, integer or folder accessor chosen by the
' property type. Slot() returns a matching S10_Slots_ wrapper over the same ic, which returns Slot
' objects for the same indexes rather than values. Initialize_slotindex must run before any typed
' property or wrapper property is used, because until then every shared index holds the Integer
' default of 0.
Imports normelor

''' <summary>
''' Wrapper over one object that returns its slots as Slot objects, using index fields kept shared
''' on S10_iclassattr, so that class's index lookup must have run before any of these properties are
''' read.
''' </summary>
Public Class S10_Slots_iclassattr
    ''' <summary>
    ''' The object whose slots are returned; it is set once by the constructor, and every property
    ''' reads through it.
    ''' </summary>
    Public ic As SmaragdObject
    ''' <summary>
    ''' Stores the given object as it is; the wrapper keeps no state of its own beyond this
    ''' reference.
    ''' </summary>
    Public Sub New(myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary>
    ''' Each property resolves its index at call time from the shared field, so re-running the index
    ''' lookup changes what later calls return; if that lookup gave 3 for atinn, this calls
    ''' ic.Slotbyindex(3).
    ''' </summary>
    Public ReadOnly Property atinn() As Slot
        Get
            Return ic.Slotbyindex(S10_iclassattr.slotindex_atinn)
        End Get
    End Property
    Public ReadOnly Property adzhl() As Slot
        Get
            Return ic.Slotbyindex(S10_iclassattr.slotindex_adzhl)
        End Get
    End Property
    Public ReadOnly Property atnam() As Slot
        Get
            Return ic.Slotbyindex(S10_iclassattr.slotindex_atnam)
        End Get
    End Property
    Public ReadOnly Property atidn() As Slot
        Get
            Return ic.Slotbyindex(S10_iclassattr.slotindex_atidn)
        End Get
    End Property
    Public ReadOnly Property atfor() As Slot
        Get
            Return ic.Slotbyindex(S10_iclassattr.slotindex_atfor)
        End Get
    End Property
    Public ReadOnly Property anzst() As Slot
        Get
            Return ic.Slotbyindex(S10_iclassattr.slotindex_anzst)
        End Get
    End Property
    Public ReadOnly Property anzdz() As Slot
        Get
            Return ic.Slotbyindex(S10_iclassattr.slotindex_anzdz)
        End Get
    End Property
    Public ReadOnly Property atvor() As Slot
        Get
            Return ic.Slotbyindex(S10_iclassattr.slotindex_atvor)
        End Get
    End Property
    Public ReadOnly Property atsch() As Slot
        Get
            Return ic.Slotbyindex(S10_iclassattr.slotindex_atsch)
        End Get
    End Property
    Public ReadOnly Property atkle() As Slot
        Get
            Return ic.Slotbyindex(S10_iclassattr.slotindex_atkle)
        End Get
    End Property
    Public ReadOnly Property atkon() As Slot
        Get
            Return ic.Slotbyindex(S10_iclassattr.slotindex_atkon)
        End Get
    End Property
    Public ReadOnly Property atend() As Slot
        Get
            Return ic.Slotbyindex(S10_iclassattr.slotindex_atend)
        End Get
    End Property
    Public ReadOnly Property ataen() As Slot
        Get
            Return ic.Slotbyindex(S10_iclassattr.slotindex_ataen)
        End Get
    End Property
    Public ReadOnly Property atkla() As Slot
        Get
            Return ic.Slotbyindex(S10_iclassattr.slotindex_atkla)
        End Get
    End Property
    Public ReadOnly Property aterf() As Slot
        Get
            Return ic.Slotbyindex(S10_iclassattr.slotindex_aterf)
        End Get
    End Property
    Public ReadOnly Property atein() As Slot
        Get
            Return ic.Slotbyindex(S10_iclassattr.slotindex_atein)
        End Get
    End Property
    Public ReadOnly Property atame() As Slot
        Get
            Return ic.Slotbyindex(S10_iclassattr.slotindex_atame)
        End Get
    End Property
    Public ReadOnly Property atwme() As Slot
        Get
            Return ic.Slotbyindex(S10_iclassattr.slotindex_atwme)
        End Get
    End Property
    Public ReadOnly Property msehi() As Slot
        Get
            Return ic.Slotbyindex(S10_iclassattr.slotindex_msehi)
        End Get
    End Property
    ''' <summary>
    ''' Same pattern as the other slots; the underscore in the name is part of the slot name and of
    ''' the index field's name.
    ''' </summary>
    Public ReadOnly Property char_values() As Slot
        Get
            Return ic.Slotbyindex(S10_iclassattr.slotindex_char_values)
        End Get
    End Property
    Public ReadOnly Property atbez() As Slot
        Get
            Return ic.Slotbyindex(S10_iclassattr.slotindex_atbez)
        End Get
    End Property

End Class
''' <summary>
''' Typed view of one object kind with 31 slots, mostly strings plus some doubles and dates; values
''' are never cached here, so each get and set goes straight to ic.
''' </summary>
Public Class S10_iclassattrval 
    Inherits Any

    ''' <summary>
    ''' Records the kind name in the inherited s10classname field; the constructor does not fill the
    ''' slot indexes, which stay at 0 until Initialize_slotindex runs.
    ''' </summary>
    Sub New()
        s10classname = "iclassattrval"

    End Sub
    ''' <summary>
    ''' One shared index per slot, common to every instance of this class, so all instances must
    ''' share the slot layout that the lookup was done against.
    ''' </summary>
    Friend Shared slotindex_atwtb as Integer
    Friend Shared slotindex_atinn as Integer
    Friend Shared slotindex_atzhl as Integer
    Friend Shared slotindex_adzhl as Integer
    Friend Shared slotindex_atwrt as Integer
    Friend Shared slotindex_atflv as Integer
    Friend Shared slotindex_atflb as Integer
    Friend Shared slotindex_atcod as Integer
    Friend Shared slotindex_atstd as Integer
    Friend Shared slotindex_atawe as Integer
    Friend Shared slotindex_ataw1 as Integer
    Friend Shared slotindex_atidn as Integer
    Friend Shared slotindex_spras as Integer
    Friend Shared slotindex_txtnr as Integer
    Friend Shared slotindex_datuv as Integer
    Friend Shared slotindex_techv as Integer
    Friend Shared slotindex_aennr as Integer
    Friend Shared slotindex_lkenz as Integer
    Friend Shared slotindex_dokar as Integer
    Friend Shared slotindex_doknr as Integer
    Friend Shared slotindex_dokvr as Integer
    Friend Shared slotindex_doktl as Integer
    Friend Shared slotindex_atzhh as Integer
    Friend Shared slotindex_knobj as Integer
    Friend Shared slotindex_atwhi as Integer
    Friend Shared slotindex_attlv as Integer
    Friend Shared slotindex_attlb as Integer
    Friend Shared slotindex_atprz as Integer
    Friend Shared slotindex_atinc as Integer
    Friend Shared slotindex_atvpl as Integer
    Friend Shared slotindex_datub as Integer
    ''' <summary>
    ''' Maps each slot name to its index through ic.indexbyname, once per name. It is an instance
    ''' method but writes only shared fields, so running it on any one instance sets the indexes for
    ''' all, and running it again on another instance overwrites them. The strings here must match
    ''' the slot names in ic exactly, since the properties below trust whatever index comes back.
    ''' </summary>
    public Sub Initialize_slotindex()
        slotindex_atwtb = ic.indexbyname("atwtb")
        slotindex_atinn = ic.indexbyname("atinn")
        slotindex_atzhl = ic.indexbyname("atzhl")
        slotindex_adzhl = ic.indexbyname("adzhl")
        slotindex_atwrt = ic.indexbyname("atwrt")
        slotindex_atflv = ic.indexbyname("atflv")
        slotindex_atflb = ic.indexbyname("atflb")
        slotindex_atcod = ic.indexbyname("atcod")
        slotindex_atstd = ic.indexbyname("atstd")
        slotindex_atawe = ic.indexbyname("atawe")
        slotindex_ataw1 = ic.indexbyname("ataw1")
        slotindex_atidn = ic.indexbyname("atidn")
        slotindex_spras = ic.indexbyname("spras")
        slotindex_txtnr = ic.indexbyname("txtnr")
        slotindex_datuv = ic.indexbyname("datuv")
        slotindex_techv = ic.indexbyname("techv")
        slotindex_aennr = ic.indexbyname("aennr")
        slotindex_lkenz = ic.indexbyname("lkenz")
        slotindex_dokar = ic.indexbyname("dokar")
        slotindex_doknr = ic.indexbyname("doknr")
        slotindex_dokvr = ic.indexbyname("dokvr")
        slotindex_doktl = ic.indexbyname("doktl")
        slotindex_atzhh = ic.indexbyname("atzhh")
        slotindex_knobj = ic.indexbyname("knobj")
        slotindex_atwhi = ic.indexbyname("atwhi")
        slotindex_attlv = ic.indexbyname("attlv")
        slotindex_attlb = ic.indexbyname("attlb")
        slotindex_atprz = ic.indexbyname("atprz")
        slotindex_atinc = ic.indexbyname("atinc")
        slotindex_atvpl = ic.indexbyname("atvpl")
        slotindex_datub = ic.indexbyname("datub")
    End Sub
    ''' <summary>
    ''' The get reads and the set writes the same index, so a value assigned here can be read back
    ''' at once through this property or through Slot().atwtb.
    ''' </summary>
    Public Property atwtb as String
        Get
            Return ic.stringbyindex( slotindex_atwtb)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_atwtb) =value
        End Set
    End Property
    Public Property atinn as String
        Get
            Return ic.stringbyindex( slotindex_atinn)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_atinn) =value
        End Set
    End Property
    Public Property atzhl as String
        Get
            Return ic.stringbyindex( slotindex_atzhl)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_atzhl) =value
        End Set
    End Property
    Public Property adzhl as String
        Get
            Return ic.stringbyindex( slotindex_adzhl)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_adzhl) =value
        End Set
    End Property
    Public Property atwrt as String
        Get
            Return ic.stringbyindex( slotindex_atwrt)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_atwrt) =value
        End Set
    End Property
    ''' <summary>
    ''' The property type picks the accessor: Double properties such as this one go through
    ''' doublebyindex, and String properties go through stringbyindex, against the same kind of
    ''' index.
    ''' </summary>
    Public Property atflv as Double
        Get
            Return ic.doublebyindex( slotindex_atflv)
        End Get
        Set(value as Double)
            ic.doublebyindex(slotindex_atflv) =value
        End Set
    End Property
    ''' <summary>
    ''' Paired with atflv as a second Double slot; each has its own index, and nothing here ties
    ''' their values together.
    ''' </summary>
    Public Property atflb as Double
        Get
            Return ic.doublebyindex( slotindex_atflb)
        End Get
        Set(value as Double)
            ic.doublebyindex(slotindex_atflb) =value
        End Set
    End Property
    Public Property atcod as String
        Get
            Return ic.stringbyindex( slotindex_atcod)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_atcod) =value
        End Set
    End Property
    Public Property atstd as String
        Get
            Return ic.stringbyindex( slotindex_atstd)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_atstd) =value
        End Set
    End Property
    Public Property atawe as String
        Get
            Return ic.stringbyindex( slotindex_atawe)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_atawe) =value
        End Set
    End Property
    Public Property ataw1 as String
        Get
            Return ic.stringbyindex( slotindex_ataw1)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_ataw1) =value
        End Set
    End Property
    Public Property atidn as String
        Get
            Return ic.stringbyindex( slotindex_atidn)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_atidn) =value
        End Set
    End Property
    Public Property spras as String
        Get
            Return ic.stringbyindex( slotindex_spras)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_spras) =value
        End Set
    End Property
    Public Property txtnr as String
        Get
            Return ic.stringbyindex( slotindex_txtnr)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_txtnr) =value
        End Set
    End Property
    ''' <summary>
    ''' Date-typed slots use datebyindex; datub further down follows the same pattern.
    ''' </summary>
    Public Property datuv as Date
        Get
            Return ic.datebyindex( slotindex_datuv)
        End Get
        Set(value as Date)
            ic.datebyindex(slotindex_datuv) =value
        End Set
    End Property
    Public Property techv as String
        Get
            Return ic.stringbyindex( slotindex_techv)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_techv) =value
        End Set
    End Property
    Public Property aennr as String
        Get
            Return ic.stringbyindex( slotindex_aennr)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_aennr) =value
        End Set
    End Property
    Public Property lkenz as String
        Get
            Return ic.stringbyindex( slotindex_lkenz)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_lkenz) =value
        End Set
    End Property
    Public Property dokar as String
        Get
            Return ic.stringbyindex( slotindex_dokar)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_dokar) =value
        End Set
    End Property
    Public Property doknr as String
        Get
            Return ic.stringbyindex( slotindex_doknr)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_doknr) =value
        End Set
    End Property
    Public Property dokvr as String
        Get
            Return ic.stringbyindex( slotindex_dokvr)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_dokvr) =value
        End Set
    End Property
    Public Property doktl as String
        Get
            Return ic.stringbyindex( slotindex_doktl)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_doktl) =value
        End Set
    End Property
    Public Property atzhh as String
        Get
            Return ic.stringbyindex( slotindex_atzhh)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_atzhh) =value
        End Set
    End Property
    Public Property knobj as String
        Get
            Return ic.stringbyindex( slotindex_knobj)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_knobj) =value
        End Set
    End Property
    Public Property atwhi as String
        Get
            Return ic.stringbyindex( slotindex_atwhi)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_atwhi) =value
        End Set
    End Property
    ''' <summary>
    ''' attlv, attlb and atinc are the other Double slots in this class; all remaining values here
    ''' except the two dates are strings.
    ''' </summary>
    Public Property attlv as Double
        Get
            Return ic.doublebyindex( slotindex_attlv)
        End Get
        Set(value as Double)
            ic.doublebyindex(slotindex_attlv) =value
        End Set
    End Property
    Public Property attlb as Double
        Get
            Return ic.doublebyindex( slotindex_attlb)
        End Get
        Set(value as Double)
            ic.doublebyindex(slotindex_attlb) =value
        End Set
    End Property
    Public Property atprz as String
        Get
            Return ic.stringbyindex( slotindex_atprz)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_atprz) =value
        End Set
    End Property
    Public Property atinc as Double
        Get
            Return ic.doublebyindex( slotindex_atinc)
        End Get
        Set(value as Double)
            ic.doublebyindex(slotindex_atinc) =value
        End Set
    End Property
    Public Property atvpl as String
        Get
            Return ic.stringbyindex( slotindex_atvpl)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_atvpl) =value
        End Set
    End Property
    Public Property datub as Date
        Get
            Return ic.datebyindex( slotindex_datub)
        End Get
        Set(value as Date)
            ic.datebyindex(slotindex_datub) =value
        End Set
    End Property
''' <summary>
''' Creates a new wrapper on every call over the same ic, so Slot().x and the typed property x reach
''' the same slot index.
''' </summary>
Public Function Slot() As S10_Slots_iclassattrval
    Return New S10_Slots_iclassattrval(ic)
End Function
End Class
''' <summary>
''' Slot-level counterpart of S10_iclassattrval; it shares that class's index fields and works only
''' after its Initialize_slotindex has run.
''' </summary>
Public Class S10_Slots_iclassattrval
    Public ic As SmaragdObject
    Public Sub New(myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary>
    ''' Returns the Slot at the index found for "atwtb" rather than its value; the getter does no
    ''' type conversion.
    ''' </summary>
    Public ReadOnly Property atwtb as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_atwtb)
        End Get
    End Property
    Public ReadOnly Property atinn as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_atinn)
        End Get
    End Property
    Public ReadOnly Property atzhl as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_atzhl)
        End Get
    End Property
    ''' <summary>
    ''' adzhl, atinn and atidn also exist in S10_Slots_iclassattr, but that wrapper uses the index
    ''' fields of S10_iclassattr, each set by its own lookup, so the two need not agree.
    ''' </summary>
    Public ReadOnly Property adzhl as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_adzhl)
        End Get
    End Property
    Public ReadOnly Property atwrt as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_atwrt)
        End Get
    End Property
    Public ReadOnly Property atflv as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_atflv)
        End Get
    End Property
    Public ReadOnly Property atflb as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_atflb)
        End Get
    End Property
    Public ReadOnly Property atcod as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_atcod)
        End Get
    End Property
    Public ReadOnly Property atstd as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_atstd)
        End Get
    End Property
    Public ReadOnly Property atawe as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_atawe)
        End Get
    End Property
    Public ReadOnly Property ataw1 as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_ataw1)
        End Get
    End Property
    Public ReadOnly Property atidn as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_atidn)
        End Get
    End Property
    Public ReadOnly Property spras as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_spras)
        End Get
    End Property
    Public ReadOnly Property txtnr as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_txtnr)
        End Get
    End Property
    ''' <summary>
    ''' Returns the Slot for a Date-typed value; the wrapper exposes every slot as Slot whatever the
    ''' typed property's type is.
    ''' </summary>
    Public ReadOnly Property datuv as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_datuv)
        End Get
    End Property
    Public ReadOnly Property techv as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_techv)
        End Get
    End Property
    Public ReadOnly Property aennr as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_aennr)
        End Get
    End Property
    Public ReadOnly Property lkenz as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_lkenz)
        End Get
    End Property
    Public ReadOnly Property dokar as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_dokar)
        End Get
    End Property
    Public ReadOnly Property doknr as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_doknr)
        End Get
    End Property
    Public ReadOnly Property dokvr as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_dokvr)
        End Get
    End Property
    Public ReadOnly Property doktl as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_doktl)
        End Get
    End Property
    Public ReadOnly Property atzhh as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_atzhh)
        End Get
    End Property
    Public ReadOnly Property knobj as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_knobj)
        End Get
    End Property
    Public ReadOnly Property atwhi as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_atwhi)
        End Get
    End Property
    Public ReadOnly Property attlv as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_attlv)
        End Get
    End Property
    Public ReadOnly Property attlb as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_attlb)
        End Get
    End Property
    Public ReadOnly Property atprz as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_atprz)
        End Get
    End Property
    Public ReadOnly Property atinc as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_atinc)
        End Get
    End Property
    Public ReadOnly Property atvpl as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_atvpl)
        End Get
    End Property
    Public ReadOnly Property datub as Slot
        Get
            Return ic.slotbyindex(S10_iclassattrval.slotindex_datub)
        End Get
    End Property
End Class
''' <summary>
''' Typed view of an object kind that holds two strings and four folder-valued slots.
''' </summary>
Public Class S10_iclassmeta 
    Inherits Any

    ''' <summary>
    ''' Sets the kind name as in the other classes; the indexes below still need
    ''' Initialize_slotindex.
    ''' </summary>
    Sub New()
        s10classname = "iclassmeta"

    End Sub
    ''' <summary>
    ''' Shared indexes for the six slots; while they are still 0, every property here reads slot 0.
    ''' </summary>
    Friend Shared slotindex_class as Integer
    Friend Shared slotindex_klart as Integer
    Friend Shared slotindex_attributes as Integer
    Friend Shared slotindex_rfc_input as Integer
    Friend Shared slotindex_rfc_output as Integer
    Friend Shared slotindex_rfcmessages as Integer
    ''' <summary>
    ''' Looks up the six slot names in ic and stores their indexes for all instances; must precede
    ''' any property or Slot() access.
    ''' </summary>
    public Sub Initialize_slotindex()
        slotindex_class = ic.indexbyname("class")
        slotindex_klart = ic.indexbyname("klart")
        slotindex_attributes = ic.indexbyname("attributes")
        slotindex_rfc_input = ic.indexbyname("rfc_input")
        slotindex_rfc_output = ic.indexbyname("rfc_output")
        slotindex_rfcmessages = ic.indexbyname("rfcmessages")
    End Sub
    ''' <summary>
    ''' Square brackets let the keyword Class serve as a property name; the slot is looked up under
    ''' the plain name "class".
    ''' </summary>
    Public Property [class] as String
        Get
            Return ic.stringbyindex( slotindex_class)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_class) =value
        End Set
    End Property
    Public Property klart as String
        Get
            Return ic.stringbyindex( slotindex_klart)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_klart) =value
        End Set
    End Property
    ''' <summary>
    ''' Folder slots are read-only here: there is no setter, so callers get the Folder that ic
    ''' returns for the index and cannot replace it through this property.
    ''' </summary>
    Public ReadOnly Property attributes as Folder
        Get
            Return ic.folderbyindex( slotindex_attributes)
        End Get
    End Property
    Public ReadOnly Property rfc_input as Folder
        Get
            Return ic.folderbyindex( slotindex_rfc_input)
        End Get
    End Property
    Public ReadOnly Property rfc_output as Folder
        Get
            Return ic.folderbyindex( slotindex_rfc_output)
        End Get
    End Property
    Public ReadOnly Property rfcmessages as Folder
        Get
            Return ic.folderbyindex( slotindex_rfcmessages)
        End Get
    End Property
''' <summary>
''' Returns a new slot wrapper over the same ic on each call.
''' </summary>
Public Function Slot() As S10_Slots_iclassmeta
    Return New S10_Slots_iclassmeta(ic)
End Function
End Class
''' <summary>
''' Slot-level view of S10_iclassmeta, read through that class's shared index fields.
''' </summary>
Public Class S10_Slots_iclassmeta
    Public ic As SmaragdObject
    Public Sub New(myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary>
    ''' Bracketed for the same keyword reason as the typed property.
    ''' </summary>
    Public ReadOnly Property [class] as Slot
        Get
            Return ic.slotbyindex(S10_iclassmeta.slotindex_class)
        End Get
    End Property
    Public ReadOnly Property klart as Slot
        Get
            Return ic.slotbyindex(S10_iclassmeta.slotindex_klart)
        End Get
    End Property
    ''' <summary>
    ''' For a folder slot this returns the Slot itself, while the typed attributes property returns
    ''' the Folder from folderbyindex.
    ''' </summary>
    Public ReadOnly Property attributes as Slot
        Get
            Return ic.slotbyindex(S10_iclassmeta.slotindex_attributes)
        End Get
    End Property
    Public ReadOnly Property rfc_input as Slot
        Get
            Return ic.slotbyindex(S10_iclassmeta.slotindex_rfc_input)
        End Get
    End Property
    Public ReadOnly Property rfc_output as Slot
        Get
            Return ic.slotbyindex(S10_iclassmeta.slotindex_rfc_output)
        End Get
    End Property
    Public ReadOnly Property rfcmessages as Slot
        Get
            Return ic.slotbyindex(S10_iclassmeta.slotindex_rfcmessages)
        End Get
    End Property
End Class
''' <summary>
''' Typed view of an object kind with eight slots: a date, a double and six strings.
''' </summary>
Public Class S10_imrg 
    Inherits Any

    ''' <summary>
    ''' Stores the kind name; indexes are filled separately by Initialize_slotindex.
    ''' </summary>
    Sub New()
        s10classname = "imrg"

    End Sub
    ''' <summary>
    ''' Shared across all instances and defaulting to 0 until the lookup runs.
    ''' </summary>
    Friend Shared slotindex_point as Integer
    Friend Shared slotindex_idate as Integer
    Friend Shared slotindex_itime as Integer
    Friend Shared slotindex_recdv as Integer
    Friend Shared slotindex_recdu as Integer
    Friend Shared slotindex_pttxt as Integer
    Friend Shared slotindex_recdvt as Integer
    Friend Shared slotindex_recdv_new as Integer
    ''' <summary>
    ''' Resolves all eight slot names once; a later call from any instance overwrites these shared
    ''' values.
    ''' </summary>
    public Sub Initialize_slotindex()
        slotindex_point = ic.indexbyname("point")
        slotindex_idate = ic.indexbyname("idate")
        slotindex_itime = ic.indexbyname("itime")
        slotindex_recdv = ic.indexbyname("recdv")
        slotindex_recdu = ic.indexbyname("recdu")
        slotindex_pttxt = ic.indexbyname("pttxt")
        slotindex_recdvt = ic.indexbyname("recdvt")
        slotindex_recdv_new = ic.indexbyname("recdv_new")
    End Sub
    Public Property point as String
        Get
            Return ic.stringbyindex( slotindex_point)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_point) =value
        End Set
    End Property
    ''' <summary>
    ''' idate is stored as a Date, while the next slot, itime, is read and written as a String.
    ''' </summary>
    Public Property idate as Date
        Get
            Return ic.datebyindex( slotindex_idate)
        End Get
        Set(value as Date)
            ic.datebyindex(slotindex_idate) =value
        End Set
    End Property
    Public Property itime as String
        Get
            Return ic.stringbyindex( slotindex_itime)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_itime) =value
        End Set
    End Property
    ''' <summary>
    ''' recdv goes through doublebyindex, while recdv_new and recdvt are Strings, so assigning 12.5
    ''' to recdv stores a Double, and the same number given to recdv_new must be passed as text.
    ''' </summary>
    Public Property recdv as Double
        Get
            Return ic.doublebyindex( slotindex_recdv)
        End Get
        Set(value as Double)
            ic.doublebyindex(slotindex_recdv) =value
        End Set
    End Property
    Public Property recdu as String
        Get
            Return ic.stringbyindex( slotindex_recdu)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_recdu) =value
        End Set
    End Property
    Public Property pttxt as String
        Get
            Return ic.stringbyindex( slotindex_pttxt)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_pttxt) =value
        End Set
    End Property
    Public Property recdvt as String
        Get
            Return ic.stringbyindex( slotindex_recdvt)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_recdvt) =value
        End Set
    End Property
    Public Property recdv_new as String
        Get
            Return ic.stringbyindex( slotindex_recdv_new)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_recdv_new) =value
        End Set
    End Property
''' <summary>
''' New wrapper per call, bound to the same ic as this object.
''' </summary>
Public Function Slot() As S10_Slots_imrg
    Return New S10_Slots_imrg(ic)
End Function
End Class
''' <summary>
''' Slot-level counterpart of S10_imrg that uses its shared indexes.
''' </summary>
Public Class S10_Slots_imrg
    Public ic As SmaragdObject
    Public Sub New(myic As SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property point as Slot
        Get
            Return ic.slotbyindex(S10_imrg.slotindex_point)
        End Get
    End Property
    Public ReadOnly Property idate as Slot
        Get
            Return ic.slotbyindex(S10_imrg.slotindex_idate)
        End Get
    End Property
    Public ReadOnly Property itime as Slot
        Get
            Return ic.slotbyindex(S10_imrg.slotindex_itime)
        End Get
    End Property
    ''' <summary>
    ''' Returns the Slot behind the Double-typed recdv property.
    ''' </summary>
    Public ReadOnly Property recdv as Slot
        Get
            Return ic.slotbyindex(S10_imrg.slotindex_recdv)
        End Get
    End Property
    Public ReadOnly Property recdu as Slot
        Get
            Return ic.slotbyindex(S10_imrg.slotindex_recdu)
        End Get
    End Property
    Public ReadOnly Property pttxt as Slot
        Get
            Return ic.slotbyindex(S10_imrg.slotindex_pttxt)
        End Get
    End Property
    Public ReadOnly Property recdvt as Slot
        Get
            Return ic.slotbyindex(S10_imrg.slotindex_recdvt)
        End Get
    End Property
    Public ReadOnly Property recdv_new as Slot
        Get
            Return ic.slotbyindex(S10_imrg.slotindex_recdv_new)
        End Get
    End Property
End Class
''' <summary>
''' Typed view of an object kind with a single folder slot.
''' </summary>
Public Class S10_inquiryconditions 
    Inherits Any

    ''' <summary>
    ''' Sets the kind name only; the conditions index stays 0 until Initialize_slotindex.
    ''' </summary>
    Sub New()
        s10classname = "inquiryconditions"

    End Sub
    ''' <summary>
    ''' Only one shared index is kept for this kind.
    ''' </summary>
    Friend Shared slotindex_conditions as Integer
    public Sub Initialize_slotindex()
        ' A single lookup; it must run before conditions or Slot().conditions is read.
        slotindex_conditions = ic.indexbyname("conditions")
    End Sub
    ''' <summary>
    ''' Read-only, so the folder returned for this index is used as it is, with no way to assign a
    ''' new one here.
    ''' </summary>
    Public ReadOnly Property conditions as Folder
        Get
            Return ic.folderbyindex( slotindex_conditions)
        End Get
    End Property
''' <summary>
''' Returns a new wrapper over the same ic on each call.
''' </summary>
Public Function Slot() As S10_Slots_inquiryconditions
    Return New S10_Slots_inquiryconditions(ic)
End Function
End Class
''' <summary>
''' Slot-level view of S10_inquiryconditions, using its shared index.
''' </summary>
Public Class S10_Slots_inquiryconditions
    Public ic As SmaragdObject
    Public Sub New(myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary>
    ''' Returns the Slot object for the folder slot rather than the Folder itself.
    ''' </summary>
    Public ReadOnly Property conditions as Slot
        Get
            Return ic.slotbyindex(S10_inquiryconditions.slotindex_conditions)
        End Get
    End Property
End Class
''' <summary>
''' Typed view of an object kind with a folder, a string and an integer slot.
''' </summary>
Public Class S10_inquirypartner 
    Inherits Any

    ''' <summary>
    ''' Records the kind name; index lookup is a separate step.
    ''' </summary>
    Sub New()
        s10classname = "inquirypartner"

    End Sub
    ''' <summary>
    ''' Shared indexes for the three slots, common to all instances.
    ''' </summary>
    Friend Shared slotindex_partner as Integer
    Friend Shared slotindex_outputhtml as Integer
    Friend Shared slotindex_changelevel as Integer
    ''' <summary>
    ''' Resolves all three names at once, so the three properties become usable together.
    ''' </summary>
    public Sub Initialize_slotindex()
        slotindex_partner = ic.indexbyname("partner")
        slotindex_outputhtml = ic.indexbyname("outputhtml")
        slotindex_changelevel = ic.indexbyname("changelevel")
    End Sub
    ''' <summary>
    ''' Read-only folder access through folderbyindex, as with the other folder slots in this file.
    ''' </summary>
    Public ReadOnly Property partner as Folder
        Get
            Return ic.folderbyindex( slotindex_partner)
        End Get
    End Property
    ''' <summary>
    ''' Read and write go to the same index, so a value set here is what the next get returns.
    ''' </summary>
    Public Property outputhtml as String
        Get
            Return ic.stringbyindex( slotindex_outputhtml)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_outputhtml) =value
        End Set
    End Property
    ''' <summary>
    ''' The only property in this file that uses integerbyindex; it takes and returns an Integer
    ''' with no conversion here.
    ''' </summary>
    Public Property changelevel as Integer
        Get
            Return ic.integerbyindex( slotindex_changelevel)
        End Get
        Set(value as Integer)
            ic.integerbyindex(slotindex_changelevel) =value
        End Set
    End Property
''' <summary>
''' Returns a new wrapper bound to the same ic.
''' </summary>
Public Function Slot() As S10_Slots_inquirypartner
    Return New S10_Slots_inquirypartner(ic)
End Function
End Class
''' <summary>
''' Slot-level view of S10_inquirypartner, through its shared indexes.
''' </summary>
Public Class S10_Slots_inquirypartner
    Public ic As SmaragdObject
    Public Sub New(myic As SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property partner as Slot
        Get
            Return ic.slotbyindex(S10_inquirypartner.slotindex_partner)
        End Get
    End Property
    Public ReadOnly Property outputhtml as Slot
        Get
            Return ic.slotbyindex(S10_inquirypartner.slotindex_outputhtml)
        End Get
    End Property
    ''' <summary>
    ''' Returns the Slot for the integer-typed changelevel property.
    ''' </summary>
    Public ReadOnly Property changelevel as Slot
        Get
            Return ic.slotbyindex(S10_inquirypartner.slotindex_changelevel)
        End Get
    End Property
End Class
''' <summary>
''' Typed view of an object kind with five string slots.
''' </summary>
Public Class S10_jest 
    Inherits Any

    ''' <summary>
    ''' Sets the kind name; it does not fill indexes.
    ''' </summary>
    Sub New()
        s10classname = "jest"

    End Sub
    ''' <summary>
    ''' Shared across all instances, 0 until Initialize_slotindex runs.
    ''' </summary>
    Friend Shared slotindex_mandt as Integer
    Friend Shared slotindex_objnr as Integer
    Friend Shared slotindex_stat as Integer
    Friend Shared slotindex_inact as Integer
    Friend Shared slotindex_chgnr as Integer
    ''' <summary>
    ''' Looks up the five slot names and stores their indexes for every instance of this class.
    ''' </summary>
    public Sub Initialize_slotindex()
        slotindex_mandt = ic.indexbyname("mandt")
        slotindex_objnr = ic.indexbyname("objnr")
        slotindex_stat = ic.indexbyname("stat")
        slotindex_inact = ic.indexbyname("inact")
        slotindex_chgnr = ic.indexbyname("chgnr")
    End Sub
    ''' <summary>
    ''' Each property here is a String read and written through stringbyindex at its own index.
    ''' </summary>
    Public Property mandt as String
        Get
            Return ic.stringbyindex( slotindex_mandt)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_mandt) =value
        End Set
    End Property
    Public Property objnr as String
        Get
            Return ic.stringbyindex( slotindex_objnr)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_objnr) =value
        End Set
    End Property
    ''' <summary>
    ''' stat uses the same String pattern; the value is passed through unchanged in both directions.
    ''' </summary>
    Public Property stat as String
        Get
            Return ic.stringbyindex( slotindex_stat)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_stat) =value
        End Set
    End Property
    Public Property inact as String
        Get
            Return ic.stringbyindex( slotindex_inact)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_inact) =value
        End Set
    End Property
    Public Property chgnr as String
        Get
            Return ic.stringbyindex( slotindex_chgnr)
        End Get
        Set(value as string)
            ic.stringbyindex(slotindex_chgnr) =value
        End Set
    End Property
''' <summary>
''' Returns a new wrapper per call over this object's ic.
''' </summary>
Public Function Slot() As S10_Slots_jest
    Return New S10_Slots_jest(ic)
End Function
End Class
''' <summary>
''' Slot-level counterpart of S10_jest; its properties depend on S10_jest's index lookup having run.
''' </summary>
Public Class S10_Slots_jest
    Public ic As SmaragdObject
    Public Sub New(myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary>
    ''' Returns the Slot at the index found for "mandt".
    ''' </summary>
    Public ReadOnly Property mandt as Slot
        Get
            Return ic.slotbyindex(S10_jest.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property objnr as Slot
        Get
            Return ic.slotbyindex(S10_jest.slotindex_objnr)
        End Get
    End Property
    Public ReadOnly Property stat as Slot
        Get
            Return ic.slotbyindex(S10_jest.slotindex_stat)
        End Get
    End Property
    Public ReadOnly Property inact as Slot
        Get
            Return ic.slotbyindex(S10_jest.slotindex_inact)
        End Get
    End Property
    ''' <summary>
    ''' Returns the Slot at the index found for "chgnr", the last of the five.
    ''' </summary>
    Public ReadOnly Property chgnr as Slot
        Get
            Return ic.slotbyindex(S10_jest.slotindex_chgnr)
        End Get
    End Property
End Class
