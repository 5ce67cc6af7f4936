' Maps the slots of a session-status object onto typed properties, and onto Slot-valued properties
' in a companion wrapper. Initialize_slotindex resolves each slot name to a position through
' ic.IndexByName and keeps it in a Shared field. The scalar properties of S10_sessionstatus then
' read and write ic by position. S10_Slots_sessionstatus, built by Slot(), returns the Slot object
' at each of those same positions. Both classes depend on the Shared fields, so initialization
' must run before either is used, and counts, byte totals and times are only stored and returned,
' never computed.
Imports NormeLor

Public Class S10_sessionstatus : Inherits Any
    Sub New()
        ' Only records "sessionstatus" in the inherited S10classname. Slot positions are resolved
        ' separately, by Initialize_slotindex.
        S10classname = "sessionstatus"
    End Sub
    ''' <summary>
    ''' One Shared position per slot, read both by the properties below and by
    ''' S10_Slots_sessionstatus, which is why they are Friend rather than Private. Before
    ''' initialization each holds 0.
    ''' </summary>
    Friend Shared slotindex_processid As integer
    Friend Shared slotindex_user As integer
    Friend Shared slotindex_clientipaddress As integer
    Friend Shared slotindex_sessionid As integer
    Friend Shared slotindex_anonymous As integer
    Friend Shared slotindex_stepcount As integer
    Friend Shared slotindex_comebackstepcount As integer
    Friend Shared slotindex_inbytes As integer
    Friend Shared slotindex_outbytes As integer
    Friend Shared slotindex_privatememory As integer
    Friend Shared slotindex_active As integer
    Friend Shared slotindex_comeback As integer
    Friend Shared slotindex_forwardhost As integer
    Friend Shared slotindex_runtime As integer
    Friend Shared slotindex_logontime As integer
    Friend Shared slotindex_lastaccesstime As integer
    Friend Shared slotindex_logoff As integer
    Friend Shared slotindex_remarks As integer
    Friend Shared slotindex_extprocessid As integer
    Friend Shared slotindex_kb_inbytes As integer
    Friend Shared slotindex_kb_outbytes As integer
    Friend Shared slotindex_avgruntime As integer
    ''' <summary>
    ''' Resolves all 22 slot names in one pass. For example, if ic places "user" at position 1,
    ''' slotindex_user becomes 1 and both user properties address position 1 from then on. A later
    ''' call from any instance overwrites the shared values for all instances, so objects with a
    ''' different slot layout would be read at the wrong positions.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_processid = ic.IndexByName("processid")
        slotindex_user = ic.IndexByName("user")
        slotindex_clientipaddress = ic.IndexByName("clientipaddress")
        slotindex_sessionid = ic.IndexByName("sessionid")
        slotindex_anonymous = ic.IndexByName("anonymous")
        slotindex_stepcount = ic.IndexByName("stepcount")
        slotindex_comebackstepcount = ic.IndexByName("comebackstepcount")
        slotindex_inbytes = ic.IndexByName("inbytes")
        slotindex_outbytes = ic.IndexByName("outbytes")
        slotindex_privatememory = ic.IndexByName("privatememory")
        slotindex_active = ic.IndexByName("active")
        slotindex_comeback = ic.IndexByName("comeback")
        slotindex_forwardhost = ic.IndexByName("forwardhost")
        slotindex_runtime = ic.IndexByName("runtime")
        slotindex_logontime = ic.IndexByName("logontime")
        slotindex_lastaccesstime = ic.IndexByName("lastaccesstime")
        slotindex_logoff = ic.IndexByName("logoff")
        slotindex_remarks = ic.IndexByName("remarks")
        slotindex_extprocessid = ic.IndexByName("extprocessid")
        slotindex_kb_inbytes = ic.IndexByName("kb_inbytes")
        slotindex_kb_outbytes = ic.IndexByName("kb_outbytes")
        slotindex_avgruntime = ic.IndexByName("avgruntime")
    End Sub
    ''' <summary>
    ''' processid is stored as an Integer, while extprocessid further down is a String. They are
    ''' separate slots, and neither is converted into the other here.
    ''' </summary>
    Public Property processid As Integer
        Get
            Return ic.IntegerByIndex(slotindex_processid)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_processid) = value
        End Set
    End Property
    Public Property user As String
        Get
            Return ic.StringByIndex(slotindex_user)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_user) = value
        End Set
    End Property
    Public Property clientipaddress As String
        Get
            Return ic.StringByIndex(slotindex_clientipaddress)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_clientipaddress) = value
        End Set
    End Property
    Public Property sessionid As String
        Get
            Return ic.StringByIndex(slotindex_sessionid)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_sessionid) = value
        End Set
    End Property
    Public Property anonymous As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_anonymous)
        End Get
        Set(ByVal value As Boolean)
            ic.BooleanByIndex(slotindex_anonymous) = value
        End Set
    End Property
    ''' <summary>
    ''' stepcount and comebackstepcount are independent Integer slots. The setter writes exactly the
    ''' value given, so raising a count means reading it, adding and writing it back.
    ''' </summary>
    Public Property stepcount As Integer
        Get
            Return ic.IntegerByIndex(slotindex_stepcount)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_stepcount) = value
        End Set
    End Property
    Public Property comebackstepcount As Integer
        Get
            Return ic.IntegerByIndex(slotindex_comebackstepcount)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_comebackstepcount) = value
        End Set
    End Property
    ''' <summary>
    ''' inbytes and outbytes are Integer slots. kb_inbytes and kb_outbytes below are separate Double
    ''' slots, and this class neither fills them nor keeps them in step with these.
    ''' </summary>
    Public Property inbytes As Integer
        Get
            Return ic.IntegerByIndex(slotindex_inbytes)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_inbytes) = value
        End Set
    End Property
    Public Property outbytes As Integer
        Get
            Return ic.IntegerByIndex(slotindex_outbytes)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_outbytes) = value
        End Set
    End Property
    Public Property privatememory As Integer
        Get
            Return ic.IntegerByIndex(slotindex_privatememory)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_privatememory) = value
        End Set
    End Property
    ''' <summary>
    ''' active, comeback and logoff are independent Boolean slots. Setting one does not change the
    ''' others.
    ''' </summary>
    Public Property active As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_active)
        End Get
        Set(ByVal value As Boolean)
            ic.BooleanByIndex(slotindex_active) = value
        End Set
    End Property
    Public Property comeback As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_comeback)
        End Get
        Set(ByVal value As Boolean)
            ic.BooleanByIndex(slotindex_comeback) = value
        End Set
    End Property
    Public Property forwardhost As String
        Get
            Return ic.StringByIndex(slotindex_forwardhost)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_forwardhost) = value
        End Set
    End Property
    ''' <summary>
    ''' runtime is a Double slot. avgruntime below has its own slot and is not derived here from
    ''' runtime or stepcount.
    ''' </summary>
    Public Property runtime As Double
        Get
            Return ic.DoubleByIndex(slotindex_runtime)
        End Get
        Set(ByVal value As Double)
            ic.DoubleByIndex(slotindex_runtime) = value
        End Set
    End Property
    ''' <summary>
    ''' logontime and lastaccesstime go through ic.DateByIndex. The setter stores the Date passed
    ''' in, and no ordering between the two times is checked.
    ''' </summary>
    Public Property logontime As Date
        Get
            Return ic.DateByIndex(slotindex_logontime)
        End Get
        Set(ByVal value As Date)
            ic.DateByIndex(slotindex_logontime) = value
        End Set
    End Property
    Public Property lastaccesstime As Date
        Get
            Return ic.DateByIndex(slotindex_lastaccesstime)
        End Get
        Set(ByVal value As Date)
            ic.DateByIndex(slotindex_lastaccesstime) = value
        End Set
    End Property
    Public Property logoff As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_logoff)
        End Get
        Set(ByVal value As Boolean)
            ic.BooleanByIndex(slotindex_logoff) = value
        End Set
    End Property
    Public Property remarks As String
        Get
            Return ic.StringByIndex(slotindex_remarks)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_remarks) = value
        End Set
    End Property
    Public Property extprocessid As String
        Get
            Return ic.StringByIndex(slotindex_extprocessid)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_extprocessid) = value
        End Set
    End Property
    Public Property kb_inbytes As Double
        Get
            Return ic.DoubleByIndex(slotindex_kb_inbytes)
        End Get
        Set(ByVal value As Double)
            ic.DoubleByIndex(slotindex_kb_inbytes) = value
        End Set
    End Property
    Public Property kb_outbytes As Double
        Get
            Return ic.DoubleByIndex(slotindex_kb_outbytes)
        End Get
        Set(ByVal value As Double)
            ic.DoubleByIndex(slotindex_kb_outbytes) = value
        End Set
    End Property
    Public Property avgruntime As Double
        Get
            Return ic.DoubleByIndex(slotindex_avgruntime)
        End Get
        Set(ByVal value As Double)
            ic.DoubleByIndex(slotindex_avgruntime) = value
        End Set
    End Property
    Public Overloads Function Slot() As S10_Slots_sessionstatus
        Return New S10_Slots_sessionstatus(ic)
    End Function
End Class
''' <summary>
''' Companion wrapper that exposes each session-status slot as a Slot object rather than as a typed
''' value. It holds no state besides ic and uses the Shared positions of S10_sessionstatus.
''' </summary>
Public Class S10_Slots_sessionstatus
    ''' <summary>
    ''' ic is a public field and can be reassigned from outside after construction, which redirects
    ''' every property of this wrapper.
    ''' </summary>
    Public ic As SmaragdObject
    ''' <summary>
    ''' Stores the object handed in without checking it. A Nothing argument is kept as it is, and
    ''' the first property read would then fail with a NullReferenceException.
    ''' </summary>
    Sub New(myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary>
    ''' Each property here returns ic.SlotByIndex at the position S10_sessionstatus stored. If a
    ''' position is still 0 because initialization has not run, every name returns the slot at
    ''' position 0.
    ''' </summary>
    Public ReadOnly Property processid As Slot
        Get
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
    Public ReadOnly Property sessionid As Slot
        Get
            Return ic.SlotByIndex(S10_sessionstatus.slotindex_sessionid)
        End Get
    End Property
    Public ReadOnly Property anonymous As Slot
        Get
            Return ic.SlotByIndex(S10_sessionstatus.slotindex_anonymous)
        End Get
    End Property
    Public ReadOnly Property stepcount As Slot
        Get
            Return ic.SlotByIndex(S10_sessionstatus.slotindex_stepcount)
        End Get
    End Property
    Public ReadOnly Property comebackstepcount As Slot
        Get
            Return ic.SlotByIndex(S10_sessionstatus.slotindex_comebackstepcount)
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
    Public ReadOnly Property privatememory As Slot
        Get
            Return ic.SlotByIndex(S10_sessionstatus.slotindex_privatememory)
        End Get
    End Property
    Public ReadOnly Property active As Slot
        Get
            Return ic.SlotByIndex(S10_sessionstatus.slotindex_active)
        End Get
    End Property
    Public ReadOnly Property comeback As Slot
        Get
            Return ic.SlotByIndex(S10_sessionstatus.slotindex_comeback)
        End Get
    End Property
    Public ReadOnly Property forwardhost As Slot
        Get
            Return ic.SlotByIndex(S10_sessionstatus.slotindex_forwardhost)
        End Get
    End Property
    Public ReadOnly Property runtime As Slot
        Get
            Return ic.SlotByIndex(S10_sessionstatus.slotindex_runtime)
        End Get
    End Property
    ''' <summary>
    ''' This yields the Slot itself, not a Date. The Date value comes from the typed logontime
    ''' property on S10_sessionstatus.
    ''' </summary>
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
    Public ReadOnly Property remarks As Slot
        Get
            Return ic.SlotByIndex(S10_sessionstatus.slotindex_remarks)
        End Get
    End Property
    Public ReadOnly Property extprocessid As Slot
        Get
            Return ic.SlotByIndex(S10_sessionstatus.slotindex_extprocessid)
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
    ''' <summary>
    ''' A slot added to S10_sessionstatus is reachable both ways only after four additions: a Shared
    ''' field, a line in Initialize_slotindex, a typed property, and a property here.
    ''' </summary>
    Public ReadOnly Property avgruntime As Slot
        Get
            Return ic.SlotByIndex(S10_sessionstatus.slotindex_avgruntime)
        End Get
    End Property
End Class
