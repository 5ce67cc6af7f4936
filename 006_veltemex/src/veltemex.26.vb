' Exposes the named fields of objects held in a SmaragdObject, either as typed values or as Slot
' handles. S10_sessionstatus and S10_simplestring derive from NormeLor.Any and set their class
' name in the constructor. Each keeps its slot positions in shared integers, which
' Initialize_slotindex fills by looking every field up by name; their properties then read and
' write through those positions. Each Slot() call wraps the same object in a companion S10_Slots_*
' class, whose read-only properties return the Slot at the matching cached position, and
' S10_Slots_serviceorder does the same with positions owned by S10_serviceorder. The positions
' must be resolved before any property or Slot handle is used.
Imports guinet
Imports NormeLor
Imports s10cisaddon.bapi
''' <summary>
''' Holds no state of its own besides the wrapped object. Every property resolves its Slot on demand
''' from a shared position kept on S10_serviceorder, so each call reflects the object and the
''' positions as they are at that moment.
''' </summary>
Public Class S10_Slots_serviceorder
    ''' <summary>
    ''' Public and writable, so a caller can replace the wrapped object after construction; every
    ''' property then addresses the new object using the same shared positions.
    ''' </summary>
    Public ic As SmaragdObject
    ''' <summary>
    ''' Stores the reference without checking it. A Nothing argument is kept as is, and the failure
    ''' only shows up when a property later calls SlotByIndex on it.
    ''' </summary>
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary>
    ''' Returns the Slot handle rather than its value, so the caller works with the field itself.
    ''' The position is read from the shared field each time the getter runs and is never captured
    ''' when the wrapper is built.
    ''' </summary>
    Public ReadOnly Property aufnr As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_aufnr)
        End Get


    End Property
    Public ReadOnly Property aufpl As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_aufpl)
        End Get


    End Property
    Public ReadOnly Property aplzl As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_aplzl)
        End Get


    End Property
    Public ReadOnly Property tplnr As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_tplnr)
        End Get


    End Property
    Public ReadOnly Property strno As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_strno)
        End Get


    End Property
    Public ReadOnly Property artpr As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_artpr)
        End Get


    End Property
    Public ReadOnly Property arbid As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_arbid)
        End Get


    End Property
    Public ReadOnly Property priok As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_priok)
        End Get


    End Property
    Public ReadOnly Property equnr As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_equnr)
        End Get


    End Property
    Public ReadOnly Property iloan As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_iloan)
        End Get


    End Property
    Public ReadOnly Property iloai As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_iloai)
        End Get


    End Property
    Public ReadOnly Property kunum As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_kunum)
        End Get


    End Property
    Public ReadOnly Property qmnum As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_qmnum)
        End Get


    End Property
    Public ReadOnly Property serialnr As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_serialnr)
        End Get


    End Property
    Public ReadOnly Property sermat As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_sermat)
        End Get


    End Property
    Public ReadOnly Property auart As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_auart)
        End Get


    End Property
    Public ReadOnly Property autyp As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_autyp)
        End Get


    End Property
    Public ReadOnly Property refnr As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_refnr)
        End Get


    End Property
    Public ReadOnly Property ernam As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_ernam)
        End Get


    End Property
    Public ReadOnly Property erdat As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_erdat)
        End Get


    End Property
    Public ReadOnly Property aenam As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_aenam)
        End Get


    End Property
    Public ReadOnly Property aedat As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_aedat)
        End Get


    End Property
    Public ReadOnly Property ktext As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_ktext)
        End Get


    End Property
    Public ReadOnly Property ltext As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_ltext)
        End Get


    End Property
    Public ReadOnly Property bukrs As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_bukrs)
        End Get


    End Property
    Public ReadOnly Property werks As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_werks)
        End Get


    End Property
    Public ReadOnly Property gsber As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_gsber)
        End Get


    End Property
    Public ReadOnly Property kokrs As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_kokrs)
        End Get


    End Property
    Public ReadOnly Property objid As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_objid)
        End Get


    End Property
    Public ReadOnly Property objnr As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_objnr)
        End Get


    End Property
    Public ReadOnly Property erfzeit As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_erfzeit)
        End Get


    End Property
    Public ReadOnly Property aezeit As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_aezeit)
        End Get


    End Property
    Public ReadOnly Property vkorg As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_vkorg)
        End Get


    End Property
    Public ReadOnly Property vtweg As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_vtweg)
        End Get


    End Property
    Public ReadOnly Property spart As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_spart)
        End Get


    End Property
    ''' <summary>
    ''' Like every property here, this one pairs with the S10_serviceorder field that carries the
    ''' same name after slotindex_. Adding a property means adding the matching shared member there,
    ''' or this class will not compile.
    ''' </summary>
    Public ReadOnly Property adrnr_iloa As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_adrnr_iloa)
        End Get


    End Property
    Public ReadOnly Property vornr As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_vornr)
        End Get


    End Property
    Public ReadOnly Property ltxa1 As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_ltxa1)
        End Get


    End Property
    Public ReadOnly Property rsanz As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_rsanz)
        End Get


    End Property
    Public ReadOnly Property larnt As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_larnt)
        End Get


    End Property
    Public ReadOnly Property rueck As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_rueck)
        End Get


    End Property
    Public ReadOnly Property rmzhl As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_rmzhl)
        End Get


    End Property
    ''' <summary>
    ''' The position comes from its own field on S10_serviceorder, separate from slotindex_objnr, so
    ''' this handle and objnr are looked up independently.
    ''' </summary>
    Public ReadOnly Property v_objnr As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_v_objnr)
        End Get


    End Property
    Public ReadOnly Property wempf As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_wempf)
        End Get


    End Property
    Public ReadOnly Property arbei As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_arbei)
        End Get


    End Property
    Public ReadOnly Property arbeh As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_arbeh)
        End Get


    End Property
    Public ReadOnly Property ismnw As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_ismnw)
        End Get


    End Property
    Public ReadOnly Property fsavd As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_fsavd)
        End Get


    End Property
    Public ReadOnly Property fsavz As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_fsavz)
        End Get


    End Property
    Public ReadOnly Property fsedd As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_fsedd)
        End Get


    End Property
    Public ReadOnly Property fsedz As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_fsedz)
        End Get


    End Property
    Public ReadOnly Property ssavd As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_ssavd)
        End Get


    End Property
    Public ReadOnly Property ssavz As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_ssavz)
        End Get


    End Property
    Public ReadOnly Property ssedd As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_ssedd)
        End Get


    End Property
    Public ReadOnly Property ssedz As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_ssedz)
        End Get


    End Property
    Public ReadOnly Property isdd As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_isdd)
        End Get


    End Property
    Public ReadOnly Property isdz As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_isdz)
        End Get


    End Property
    Public ReadOnly Property iedd As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_iedd)
        End Get


    End Property
    Public ReadOnly Property iedz As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_iedz)
        End Get


    End Property
    Public ReadOnly Property ntanf As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_ntanf)
        End Get


    End Property
    Public ReadOnly Property ntanz As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_ntanz)
        End Get


    End Property
    Public ReadOnly Property ntend As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_ntend)
        End Get


    End Property
    Public ReadOnly Property ntenz As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_ntenz)
        End Get


    End Property
    ''' <summary>
    ''' The date and time output slots are plain Slot handles like the rest. No conversion happens
    ''' here, so any formatting is left to whatever reads the Slot.
    ''' </summary>
    Public ReadOnly Property date1out As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_date1out)
        End Get


    End Property
    Public ReadOnly Property time1out As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_time1out)
        End Get


    End Property
    Public ReadOnly Property date2out As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_date2out)
        End Get


    End Property
    Public ReadOnly Property time2out As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_time2out)
        End Get


    End Property
    Public ReadOnly Property longtext As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_longtext)
        End Get


    End Property
    Public ReadOnly Property longtextoperation As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_longtextoperation)
        End Get


    End Property
    Public ReadOnly Property arbpl As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_arbpl)
        End Get


    End Property
    Public ReadOnly Property arbpltext As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_arbpltext)
        End Get


    End Property
    ''' <summary>
    ''' The later members (confirmations, materials, attachments and their pdf_ variants) are
    ''' resolved exactly like the scalar fields; this class treats every member identically,
    ''' whatever the slot holds.
    ''' </summary>
    Public ReadOnly Property confirmations As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_confirmations)
        End Get


    End Property
    Public ReadOnly Property materials As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_materials)
        End Get


    End Property
    Public ReadOnly Property ordermaterials As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_ordermaterials)
        End Get


    End Property
    Public ReadOnly Property attachments As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_attachments)
        End Get


    End Property
    Public ReadOnly Property attachment As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_attachment)
        End Get


    End Property
    Public ReadOnly Property pdf_confirmations As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_pdf_confirmations)
        End Get


    End Property
    Public ReadOnly Property confirmations2 As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_confirmations2)
        End Get


    End Property
    Public ReadOnly Property pdf_materials As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_pdf_materials)
        End Get


    End Property
    Public ReadOnly Property additionalservicesview As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_additionalservicesview)
        End Get


    End Property
    ''' <summary>
    ''' Each property names its own index field, so the order in which the properties are declared
    ''' has no effect on which slot is returned.
    ''' </summary>
    Public ReadOnly Property pdf_additionalservices As Slot


        Get
            Return ic.SlotByIndex(S10_serviceorder.slotindex_pdf_additionalservices)
        End Get


    End Property
End Class
''' <summary>
''' Typed view of a session-status object. The base class supplies ic; this class adds only shared
''' slot positions plus properties that go through IntegerByIndex, StringByIndex, DoubleByIndex,
''' DateByIndex or BooleanByIndex according to each property's declared type.
''' </summary>
Public Class S10_sessionstatus
    Inherits NormeLor.Any

    Sub New()
        ' The name is set at construction and nothing else in this class changes it.
        ' Initialize_slotindex is not called from here, so the positions stay unresolved until
        ' someone calls it.
        MyBase.S10classname = "sessionstatus"
    End Sub
    ''' <summary>
    ''' These fields are Shared, so one set of positions serves every instance. Until
    ''' Initialize_slotindex runs, each field keeps its Integer default of 0, and every property
    ''' would pass position 0.
    ''' </summary>
    Friend Shared slotindex_processid As Integer
    Friend Shared slotindex_user As Integer
    Friend Shared slotindex_clientipaddress As Integer
    Friend Shared slotindex_stepcount As Integer
    Friend Shared slotindex_inbytes As Integer
    Friend Shared slotindex_outbytes As Integer
    Friend Shared slotindex_runtime As Integer
    Friend Shared slotindex_logontime As Integer
    Friend Shared slotindex_lastaccesstime As Integer
    Friend Shared slotindex_logoff As Integer
    Friend Shared slotindex_extprocessid As Integer
    Friend Shared slotindex_forwardhost As Integer
    Friend Shared slotindex_kb_inbytes As Integer
    Friend Shared slotindex_kb_outbytes As Integer
    Friend Shared slotindex_avgruntime As Integer

    ''' <summary>
    ''' Resolves each position by name and overwrites the shared fields, so calling it on any
    ''' instance refreshes the positions for all instances. Each string matches its property name
    ''' exactly; for example, slotindex_kb_outbytes is filled from "kb_outbytes". A renamed property
    ''' needs its string changed too, or its accessors will use the position of whatever name is
    ''' still looked up.
    ''' </summary>
    Overloads Sub Initialize_slotindex()
        slotindex_processid = ic.IndexByName("processid")
        slotindex_user = ic.IndexByName("user")
        slotindex_clientipaddress = ic.IndexByName("clientipaddress")
        slotindex_stepcount = ic.IndexByName("stepcount")
        slotindex_inbytes = ic.IndexByName("inbytes")
        slotindex_outbytes = ic.IndexByName("outbytes")
        slotindex_runtime = ic.IndexByName("runtime")
        slotindex_logontime = ic.IndexByName("logontime")
        slotindex_lastaccesstime = ic.IndexByName("lastaccesstime")
        slotindex_logoff = ic.IndexByName("logoff")
        slotindex_extprocessid = ic.IndexByName("extprocessid")
        slotindex_forwardhost = ic.IndexByName("forwardhost")
        slotindex_kb_inbytes = ic.IndexByName("kb_inbytes")
        slotindex_kb_outbytes = ic.IndexByName("kb_outbytes")
        slotindex_avgruntime = ic.IndexByName("avgruntime")

    End Sub

    ''' <summary>
    ''' The getter and setter go through the same shared position, so the value lives only in the
    ''' underlying object; this class keeps no copy that could fall out of step.
    ''' </summary>
    Public Property processid As Integer


        Get
            Return ic.IntegerByIndex(slotindex_processid)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_processid) = Value
        End Set

    End Property

    Public Property user As String


        Get
            Return ic.StringByIndex(slotindex_user)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_user) = Value
        End Set

    End Property

    Public Property clientipaddress As String


        Get
            Return ic.StringByIndex(slotindex_clientipaddress)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_clientipaddress) = Value
        End Set

    End Property

    Public Property stepcount As Integer


        Get
            Return ic.IntegerByIndex(slotindex_stepcount)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_stepcount) = Value
        End Set

    End Property

    ''' <summary>
    ''' Stored as an Integer, while kb_inbytes below is a Double in a slot of its own. This class
    ''' does not derive one from the other, so each must be set separately.
    ''' </summary>
    Public Property inbytes As Integer


        Get
            Return ic.IntegerByIndex(slotindex_inbytes)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_inbytes) = Value
        End Set

    End Property

    Public Property outbytes As Integer


        Get
            Return ic.IntegerByIndex(slotindex_outbytes)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_outbytes) = Value
        End Set

    End Property

    ''' <summary>
    ''' Double, like avgruntime, but in a separate position. Nothing here computes avgruntime from
    ''' runtime or stepcount.
    ''' </summary>
    Public Property runtime As Double


        Get
            Return ic.DoubleByIndex(slotindex_runtime)
        End Get
        Set(ByVal Value As Double)
            ic.DoubleByIndex(slotindex_runtime) = Value
        End Set

    End Property

    ''' <summary>
    ''' Date values pass straight through DateByIndex; no time-zone or format handling takes place
    ''' in this class.
    ''' </summary>
    Public Property logontime As Date


        Get
            Return ic.DateByIndex(slotindex_logontime)
        End Get
        Set(ByVal Value As Date)
            ic.DateByIndex(slotindex_logontime) = Value
        End Set

    End Property

    Public Property lastaccesstime As Date


        Get
            Return ic.DateByIndex(slotindex_lastaccesstime)
        End Get
        Set(ByVal Value As Date)
            ic.DateByIndex(slotindex_lastaccesstime) = Value
        End Set

    End Property

    ''' <summary>
    ''' Setting this only writes the slot; nothing in this class reacts to the change.
    ''' </summary>
    Public Property logoff As Boolean


        Get
            Return ic.BooleanByIndex(slotindex_logoff)
        End Get
        Set(ByVal Value As Boolean)
            ic.BooleanByIndex(slotindex_logoff) = Value
        End Set

    End Property

    Public Property extprocessid As String


        Get
            Return ic.StringByIndex(slotindex_extprocessid)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_extprocessid) = Value
        End Set

    End Property

    Public Property forwardhost As String


        Get
            Return ic.StringByIndex(slotindex_forwardhost)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_forwardhost) = Value
        End Set

    End Property

    Public Property kb_inbytes As Double


        Get
            Return ic.DoubleByIndex(slotindex_kb_inbytes)
        End Get
        Set(ByVal Value As Double)
            ic.DoubleByIndex(slotindex_kb_inbytes) = Value
        End Set

    End Property

    Public Property kb_outbytes As Double


        Get
            Return ic.DoubleByIndex(slotindex_kb_outbytes)
        End Get
        Set(ByVal Value As Double)
            ic.DoubleByIndex(slotindex_kb_outbytes) = Value
        End Set

    End Property

    Public Property avgruntime As Double


        Get
            Return ic.DoubleByIndex(slotindex_avgruntime)
        End Get
        Set(ByVal Value As Double)
            ic.DoubleByIndex(slotindex_avgruntime) = Value
        End Set

    End Property


    ''' <summary>
    ''' Creates a new wrapper on every call, passing it Me.ic. The wrapper holds no other state, so
    ''' callers may keep one or ask for a new one each time.
    ''' </summary>
    Function Slot() As S10_Slots_sessionstatus
        Return New S10_Slots_sessionstatus(Me.ic)
    End Function
End Class

''' <summary>
''' Companion of S10_sessionstatus that returns Slot handles instead of typed values. It reads
''' positions from the shared fields of S10_sessionstatus, so Initialize_slotindex must have run
''' first.
''' </summary>
Public Class S10_Slots_sessionstatus

    ''' <summary>
    ''' Public and replaceable; each property reads it at call time, so swapping it redirects every
    ''' handle to the new object.
    ''' </summary>
    Public ic As SmaragdObject
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub

    Public ReadOnly Property processid As Slot


        Get
            ' Uses the same shared position as the typed processid property, so the handle and the
            ' typed property address the same field of the same object.
            Return ic.SlotByIndex(S10_sessionstatus.slotindex_processid)
        End Get


    End Property
    Public ReadOnly Property user As Slot


        Get
            Return ic.SlotByIndex(S10_sessionstatus.slotindex_user)
        End Get


    End Property
    Public ReadOnly Property clientipaddress As Slot


        Get
            Return ic.SlotByIndex(S10_sessionstatus.slotindex_clientipaddress)
        End Get


    End Property
    Public ReadOnly Property stepcount As Slot


        Get
            Return ic.SlotByIndex(S10_sessionstatus.slotindex_stepcount)
        End Get


    End Property
    Public ReadOnly Property inbytes As Slot


        Get
            Return ic.SlotByIndex(S10_sessionstatus.slotindex_inbytes)
        End Get


    End Property
    Public ReadOnly Property outbytes As Slot


        Get
            Return ic.SlotByIndex(S10_sessionstatus.slotindex_outbytes)
        End Get


    End Property
    Public ReadOnly Property runtime As Slot


        Get
            Return ic.SlotByIndex(S10_sessionstatus.slotindex_runtime)
        End Get


    End Property
    Public ReadOnly Property logontime As Slot


        Get
            Return ic.SlotByIndex(S10_sessionstatus.slotindex_logontime)
        End Get


    End Property
    Public ReadOnly Property lastaccesstime As Slot


        Get
            Return ic.SlotByIndex(S10_sessionstatus.slotindex_lastaccesstime)
        End Get


    End Property
    Public ReadOnly Property logoff As Slot


        Get
            Return ic.SlotByIndex(S10_sessionstatus.slotindex_logoff)
        End Get


    End Property
    Public ReadOnly Property extprocessid As Slot


        Get
            Return ic.SlotByIndex(S10_sessionstatus.slotindex_extprocessid)
        End Get


    End Property
    Public ReadOnly Property forwardhost As Slot


        Get
            Return ic.SlotByIndex(S10_sessionstatus.slotindex_forwardhost)
        End Get


    End Property
    Public ReadOnly Property kb_inbytes As Slot


        Get
            Return ic.SlotByIndex(S10_sessionstatus.slotindex_kb_inbytes)
        End Get


    End Property
    Public ReadOnly Property kb_outbytes As Slot


        Get
            Return ic.SlotByIndex(S10_sessionstatus.slotindex_kb_outbytes)
        End Get


    End Property
    Public ReadOnly Property avgruntime As Slot


        Get
            Return ic.SlotByIndex(S10_sessionstatus.slotindex_avgruntime)
        End Get


    End Property
End Class
''' <summary>
''' Smallest case of the same pattern, with a single String field. The class name "simplestring" is
''' set at construction, and the one shared position is resolved in Initialize_slotindex.
''' </summary>
Public Class S10_simplestring
    Inherits NormeLor.Any

    Sub New()
        MyBase.S10classname = "simplestring"
    End Sub
    ''' <summary>
    ''' Shared across all simplestring instances, and 0 until Initialize_slotindex assigns it.
    ''' </summary>
    Friend Shared slotindex_content As Integer

    Overloads Sub Initialize_slotindex()
        ' The lookup name must match "content" as used by the property and by
        ' S10_Slots_simplestring, since both depend on this one position.
        slotindex_content = ic.IndexByName("content")

    End Sub

    ''' <summary>
    ''' Reads and writes through StringByIndex at the shared position. What a slot that was never
    ''' set returns is decided by StringByIndex, not here.
    ''' </summary>
    Public Property content As String


        Get
            Return ic.StringByIndex(slotindex_content)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_content) = Value
        End Set

    End Property


    ''' <summary>
    ''' Returns a new S10_Slots_simplestring over Me.ic each time; nothing is cached between calls.
    ''' </summary>
    Function Slot() As S10_Slots_simplestring
        Return New S10_Slots_simplestring(Me.ic)
    End Function
End Class

''' <summary>
''' Exposes content as a Slot handle, using the position that S10_simplestring resolved.
''' </summary>
Public Class S10_Slots_simplestring

    Public ic As SmaragdObject
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub

    Public ReadOnly Property content As Slot


        Get
            ' Reads S10_simplestring.slotindex_content on every call, so a later call to
            ' Initialize_slotindex is picked up without rebuilding the wrapper.
            Return ic.SlotByIndex(S10_simplestring.slotindex_content)
        End Get


    End Property
End Class
