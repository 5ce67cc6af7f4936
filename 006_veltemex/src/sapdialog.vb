''' <summary>
''' Wrapper for "sapdialog". It mixes String, Integer, Boolean and Folder slots, and each property
''' uses the accessor that matches its slot's type.
''' </summary>
Public Class S10_sapdialog
    Inherits NormeLor.Any
    ''' <summary>
    ''' The constructor only records the class name in the inherited S10classname field. It looks up
    ''' no slot positions, so a new instance still depends on Initialize_slotindex having run once
    ''' to fill the shared indexes.
    ''' </summary>
    Public Sub New()
        S10classname = "sapdialog"
    End Sub
    ''' <summary>
    ''' Each slotindex field is Shared, so one lookup serves every S10_sapdialog instance. Each is
    ''' Friend so that S10_Slots_sapdialog can read the same positions. Until set, each holds the
    ''' Integer default of 0.
    ''' </summary>
    Friend Shared slotindex_title As Integer
    Friend Shared slotindex_screenarea As Integer
    Friend Shared slotindex_msg As Integer
    Friend Shared slotindex_screeninfo As Integer
    Friend Shared slotindex_toolbar As Integer
    Friend Shared slotindex_menu As Integer
    Friend Shared slotindex_inputvalues As Integer
    Friend Shared slotindex_inputfocusid As Integer
    Friend Shared slotindex_combobox As Integer
    ''' <summary>
    ''' combobox_current_name is a separate string slot, independent of the combobox folder. This
    ''' class keeps no link between the two.
    ''' </summary>
    Friend Shared slotindex_combobox_current_name As Integer
    Friend Shared slotindex_screen_stepno As Integer
    Friend Shared slotindex_recording_active As Integer
    Friend Shared slotindex_recorded_script As Integer
    ''' <summary>
    ''' All thirteen lookups must be done before any property is used. That includes access through
    ''' S10_Slots_sapdialog, which reads these same shared fields.
    ''' </summary>
    Public Sub Initialize_slotindex()
        ' The lookups use the ic of the instance this is called on, and the positions found there
        ' are then applied to every other instance's ic. That works only if those objects lay out
        ' their slots the same way. A second call simply overwrites all thirteen stored positions.
        slotindex_title = ic.IndexByName("title")
        slotindex_screenarea = ic.IndexByName("screenarea")
        slotindex_msg = ic.IndexByName("msg")
        slotindex_screeninfo = ic.IndexByName("screeninfo")
        slotindex_toolbar = ic.IndexByName("toolbar")
        slotindex_menu = ic.IndexByName("menu")
        slotindex_inputvalues = ic.IndexByName("inputvalues")
        slotindex_inputfocusid = ic.IndexByName("inputfocusid")
        slotindex_combobox = ic.IndexByName("combobox")
        slotindex_combobox_current_name = ic.IndexByName("combobox_current_name")
        slotindex_screen_stepno = ic.IndexByName("screen_stepno")
        slotindex_recording_active = ic.IndexByName("recording_active")
        slotindex_recorded_script = ic.IndexByName("recorded_script")
    End Sub
    Public Property title() As String
        Get
            ' The getter and setter share one stored position, so a value set here is what the
            ' getter returns on the same ic. Before Initialize_slotindex runs, slotindex_title and
            ' slotindex_msg are both 0, so setting msg would change what title returns.
            Return ic.StringByIndex(slotindex_title)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_title) = value
        End Set
    End Property
    Public Property screenarea() As String
        Get
            Return ic.StringByIndex(slotindex_screenarea)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_screenarea) = value
        End Set
    End Property
    Public Property msg() As String
        Get
            Return ic.StringByIndex(slotindex_msg)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_msg) = value
        End Set
    End Property
    Public Property screeninfo() As String
        Get
            Return ic.StringByIndex(slotindex_screeninfo)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_screeninfo) = value
        End Set
    End Property
    Public Property toolbar() As String
        Get
            Return ic.StringByIndex(slotindex_toolbar)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_toolbar) = value
        End Set
    End Property
    Public Property menu() As String
        Get
            Return ic.StringByIndex(slotindex_menu)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_menu) = value
        End Set
    End Property
    Public Property inputvalues() As String
        Get
            ' inputvalues and inputfocusid are handed through StringByIndex as plain text. This
            ' class does not parse, split or check what the strings contain.
            Return ic.StringByIndex(slotindex_inputvalues)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_inputvalues) = value
        End Set
    End Property
    Public Property inputfocusid() As String
        Get
            Return ic.StringByIndex(slotindex_inputfocusid)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_inputfocusid) = value
        End Set
    End Property
    ''' <summary>
    ''' No setter: the combobox folder can be read but not replaced through this class.
    ''' </summary>
    Public ReadOnly Property combobox() As NormeLor.Folder
        Get
            ' FolderByIndex is called again on every read, and this wrapper keeps no reference to
            ' the folder between reads.
            Return ic.FolderByIndex(slotindex_combobox)
        End Get
    End Property
    Public Property combobox_current_name() As String
        Get
            Return ic.StringByIndex(slotindex_combobox_current_name)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_combobox_current_name) = value
        End Set
    End Property
    ''' <summary>
    ''' Goes through IntegerByIndex, so callers get an Integer. Most other slots in this class are
    ''' text.
    ''' </summary>
    Public Property screen_stepno() As Integer
        Get
            ' The value is an Integer, not text, so callers comparing step numbers get numeric
            ' ordering; for example, 10 is greater than 9.
            Return ic.IntegerByIndex(slotindex_screen_stepno)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_screen_stepno) = value
        End Set
    End Property
    ''' <summary>
    ''' Goes through BooleanByIndex. It is the only slot here not read as String, Integer or Folder.
    ''' </summary>
    Public Property recording_active() As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_recording_active)
        End Get
        Set(ByVal value As Boolean)
            ' This class does not clear or touch recorded_script when this flag changes, so
            ' setting it to False leaves the script slot as it was.
            ic.BooleanByIndex(slotindex_recording_active) = value
        End Set
    End Property
    Public Property recorded_script() As String
        Get
            Return ic.StringByIndex(slotindex_recorded_script)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_recorded_script) = value
        End Set
    End Property
    ''' <summary>
    ''' Each call builds a new wrapper over the same ic.
    ''' </summary>
    Public Function [Slot]() As S10_Slots_sapdialog
        ' The new wrapper receives Me.ic, so its handles address the same object that this
        ' instance's typed properties read and write.
        Return New S10_Slots_sapdialog(Me.ic)
    End Function
End Class
''' <summary>
''' Handles for all thirteen slots regardless of type, including the Integer, Boolean and folder
''' ones.
''' </summary>
Public Class S10_Slots_sapdialog
    ''' <summary>
    ''' The field is public and writable. Assigning another object redirects every later handle
    ''' lookup, while the positions still come from S10_sapdialog's shared fields.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    ''' <summary>
    ''' The object is stored as passed, and nothing is looked up until a property is read.
    ''' </summary>
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        Me.ic = myic
    End Sub
    Public ReadOnly Property title() As NormeLor.Slot
        Get
            ' Every handle property calls SlotByIndex on each access rather than caching, so the
            ' result follows the current ic and the current shared index.
            Return ic.SlotByIndex(S10_sapdialog.slotindex_title)
        End Get
    End Property
    Public ReadOnly Property screenarea() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_sapdialog.slotindex_screenarea)
        End Get
    End Property
    Public ReadOnly Property msg() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_sapdialog.slotindex_msg)
        End Get
    End Property
    Public ReadOnly Property screeninfo() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_sapdialog.slotindex_screeninfo)
        End Get
    End Property
    Public ReadOnly Property toolbar() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_sapdialog.slotindex_toolbar)
        End Get
    End Property
    Public ReadOnly Property menu() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_sapdialog.slotindex_menu)
        End Get
    End Property
    Public ReadOnly Property inputvalues() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_sapdialog.slotindex_inputvalues)
        End Get
    End Property
    Public ReadOnly Property inputfocusid() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_sapdialog.slotindex_inputfocusid)
        End Get
    End Property
    Public ReadOnly Property combobox() As NormeLor.Slot
        Get
            ' S10_sapdialog.combobox returns the folder, while this returns the slot handle at the
            ' same position.
            Return ic.SlotByIndex(S10_sapdialog.slotindex_combobox)
        End Get
    End Property
    Public ReadOnly Property combobox_current_name() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_sapdialog.slotindex_combobox_current_name)
        End Get
    End Property
    Public ReadOnly Property screen_stepno() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_sapdialog.slotindex_screen_stepno)
        End Get
    End Property
    Public ReadOnly Property recording_active() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_sapdialog.slotindex_recording_active)
        End Get
    End Property
    Public ReadOnly Property recorded_script() As NormeLor.Slot
        Get
            ' This is the last of the thirteen handles. A new sapdialog slot needs a shared field,
            ' a lookup in Initialize_slotindex and a handle here; a handle added without the
            ' lookup would use an index left at 0.
            Return ic.SlotByIndex(S10_sapdialog.slotindex_recorded_script)
        End Get
    End Property
End Class
