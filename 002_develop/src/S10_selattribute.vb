''' <summary>
''' Typed view over a NormeLor object of class "selattribute" that maps fifteen named slots to
''' Boolean, String, Integer and tview properties. Initialize_slotindex resolves each slot name to
''' an index once and stores it in a shared field, so one call serves every instance. Every property
''' then reads or writes ic by that index, and Slot() returns the same slots as raw Slot objects
''' instead of converted values.
''' </summary>
Public Class S10_selattribute
    Inherits NormeLor.Any
    ''' <summary>
    ''' The constructor sets only the class name and leaves ic and the slot indexes untouched, so
    ''' Initialize_slotindex still has to run before any property is used.
    ''' </summary>
    Public Sub New()
        S10classname = "selattribute"
    End Sub
    ''' <summary>
    ''' These indexes are shared and start at 0, staying 0 until Initialize_slotindex runs, so until
    ''' then every property passes index 0 to ic. Because they are shared, the last call of
    ''' Initialize_slotindex on any instance decides them for all instances.
    ''' </summary>
    Friend Shared slotindex_mark As Integer
    Friend Shared slotindex_mark2 As Integer
    Friend Shared slotindex_fname As Integer
    Friend Shared slotindex_ftype As Integer
    Friend Shared slotindex_label As Integer
    Friend Shared slotindex_heading As Integer
    Friend Shared slotindex_input As Integer
    Friend Shared slotindex_active As Integer
    Friend Shared slotindex_sort As Integer
    Friend Shared slotindex_uppercase As Integer
    Friend Shared slotindex_lowercase As Integer
    Friend Shared slotindex_width As Integer
    Friend Shared slotindex_maxsize As Integer
    Friend Shared slotindex_position As Integer
    Friend Shared slotindex_tview As Integer
    ''' <summary>
    ''' Looks up each name on this instance's ic, so ic must already be set. The names must match
    ''' the slot names of the selattribute class, because the accessors use each stored index as it
    ''' is.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mark = ic.IndexByName("mark")
        slotindex_mark2 = ic.IndexByName("mark2")
        slotindex_fname = ic.IndexByName("fname")
        slotindex_ftype = ic.IndexByName("ftype")
        slotindex_label = ic.IndexByName("label")
        slotindex_heading = ic.IndexByName("heading")
        slotindex_input = ic.IndexByName("input")
        slotindex_active = ic.IndexByName("active")
        slotindex_sort = ic.IndexByName("sort")
        slotindex_uppercase = ic.IndexByName("uppercase")
        slotindex_lowercase = ic.IndexByName("lowercase")
        slotindex_width = ic.IndexByName("width")
        slotindex_maxsize = ic.IndexByName("maxsize")
        slotindex_position = ic.IndexByName("position")
        slotindex_tview = ic.IndexByName("tview")
    End Sub
    ''' <summary>
    ''' Boolean slots go through BooleanByIndex, and the setter writes straight into ic, so the
    ''' change is visible to any other wrapper or Slot object over the same ic.
    ''' </summary>
    Public Property mark As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_mark)
        End Get
        Set(ByVal value As Boolean)
            ic.BooleanByIndex(slotindex_mark) = value
        End Set
    End Property
    Public Property mark2 As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_mark2)
        End Get
        Set(ByVal value As Boolean)
            ic.BooleanByIndex(slotindex_mark2) = value
        End Set
    End Property
    Public Property fname As String
        Get
            Return ic.StringByIndex(slotindex_fname)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_fname) = value
        End Set
    End Property
    Public Property ftype As String
        Get
            Return ic.StringByIndex(slotindex_ftype)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ftype) = value
        End Set
    End Property
    Public Property label As String
        Get
            Return ic.StringByIndex(slotindex_label)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_label) = value
        End Set
    End Property
    Public Property heading As String
        Get
            Return ic.StringByIndex(slotindex_heading)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_heading) = value
        End Set
    End Property
    Public Property input As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_input)
        End Get
        Set(ByVal value As Boolean)
            ic.BooleanByIndex(slotindex_input) = value
        End Set
    End Property
    Public Property active As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_active)
        End Get
        Set(ByVal value As Boolean)
            ic.BooleanByIndex(slotindex_active) = value
        End Set
    End Property
    Public Property sort As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_sort)
        End Get
        Set(ByVal value As Boolean)
            ic.BooleanByIndex(slotindex_sort) = value
        End Set
    End Property
    Public Property uppercase As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_uppercase)
        End Get
        Set(ByVal value As Boolean)
            ic.BooleanByIndex(slotindex_uppercase) = value
        End Set
    End Property
    Public Property lowercase As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_lowercase)
        End Get
        Set(ByVal value As Boolean)
            ic.BooleanByIndex(slotindex_lowercase) = value
        End Set
    End Property
    ''' <summary>
    ''' Integer slots use IntegerByIndex, and no range is enforced here, so any Integer, including a
    ''' negative one, is passed through.
    ''' </summary>
    Public Property width As Integer
        Get
            Return ic.IntegerByIndex(slotindex_width)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_width) = value
        End Set
    End Property
    Public Property maxsize As Integer
        Get
            Return ic.IntegerByIndex(slotindex_maxsize)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_maxsize) = value
        End Set
    End Property
    Public Property position As Integer
        Get
            Return ic.IntegerByIndex(slotindex_position)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_position) = value
        End Set
    End Property
    ''' <summary>
    ''' The setter stores the given tview reference into the slot, and the getter returns whatever
    ''' ObjectByIndex yields as a tview.
    ''' </summary>
    Public Property tview As tview
        Get
            Return ic.ObjectByIndex(slotindex_tview)
        End Get
        Set(ByVal value As tview)
            ic.ObjectByIndex(slotindex_tview) = value
        End Set
    End Property
    ''' <summary>
    ''' Builds a new S10_Slots_selattribute on each call, and since it shares this ic, its slots
    ''' reflect the same object.
    ''' </summary>
    Public Function Slot() As S10_Slots_selattribute
        Return New S10_Slots_selattribute(ic)
    End Function
End Class
