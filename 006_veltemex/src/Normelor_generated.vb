'S10_tvp4t
Public Class S10_tvp4t
    Inherits NormeLor.Any
    ''' <summary>
    ''' The constructor only records the name "tvp4t" in the base class. It does not fill the slot
    ''' indices, so Initialize_slotindex must still run before any property below is used.
    ''' </summary>
    Public Sub New()
        MyBase.S10classname = "tvp4t"
    End Sub
    ''' <summary>
    ''' These four index fields are Shared, so one set serves every S10_tvp4t instance and the
    ''' S10_Slots_tvp4t view. Until Initialize_slotindex runs they hold the Integer default 0, and
    ''' every accessor would then address the same slot 0.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_paat4 As Integer
    Friend Shared slotindex_bezei As Integer
    ''' <summary>
    ''' Looks up each field name once through this instance's ic and caches its position, so later
    ''' accessors index by number instead of by name. Because the targets are Shared, a call from
    ''' any instance overwrites the values that all instances use. Whatever IndexByName returns is
    ''' stored as is, with no check at this level.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = MyBase.ic.IndexByName("mandt")
        slotindex_spras = MyBase.ic.IndexByName("spras")
        slotindex_paat4 = MyBase.ic.IndexByName("paat4")
        slotindex_bezei = MyBase.ic.IndexByName("bezei")
    End Sub
    ''' <summary>
    ''' No value is kept in this class. The getter and setter read and write ic at the cached
    ''' position, so a change made through ic elsewhere shows up here at once.
    ''' </summary>
    Public Property mandt() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal Value As String)
            ' Value is passed on unchanged; no null, length or trimming check happens in this
            ' setter.
            MyBase.ic.StringByIndex(slotindex_mandt) = Value
        End Set
    End Property
    Public Property spras() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_spras) = Value
        End Set
    End Property
    ''' <summary>
    ''' paat4 is the one slot whose name sets this class apart from S10_tvp5t to S10_tvp9t. For
    ''' example, if IndexByName("paat4") had returned 2, both the getter and the setter would use
    ''' StringByIndex(2).
    ''' </summary>
    Public Property paat4() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_paat4)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_paat4) = Value
        End Set
    End Property
    Public Property bezei() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_bezei)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_bezei) = Value
        End Set
    End Property
    ''' <summary>
    ''' Each call builds a new S10_Slots_tvp4t over this object's ic, which gives the Slot objects
    ''' instead of their string values. The view uses the same Shared indices, so they must already
    ''' be set.
    ''' </summary>
    Public Function Slot() As S10_Slots_tvp4t
        Return New S10_Slots_tvp4t(MyBase.ic)
    End Function
End Class
''' <summary>
''' Gives the four tvp4t fields as NormeLor.Slot values. It holds no indices of its own and reads
''' them from S10_tvp4t through Friend access.
''' </summary>
Public Class S10_Slots_tvp4t
    ''' <summary>
    ''' The field is public and writable, so a caller can point the view at another object after
    ''' construction. Every property reads Me.ic at call time, so it follows such a change.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    ''' <summary>
    ''' Stores myic without a null check; a missing object surfaces only when a slot property is
    ''' read.
    ''' </summary>
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        Me.ic = myic
    End Sub
    ''' <summary>
    ''' Uses S10_tvp4t.slotindex_mandt, so this slot matches the one the string property mandt
    ''' reads, as long as ic has the same layout as the object that set the index.
    ''' </summary>
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvp4t.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvp4t.slotindex_spras)
        End Get
    End Property
    Public ReadOnly Property paat4() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvp4t.slotindex_paat4)
        End Get
    End Property
    Public ReadOnly Property bezei() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvp4t.slotindex_bezei)
        End Get
    End Property
End Class

'S10_tvp5t
Public Class S10_tvp5t
    Inherits NormeLor.Any
    ''' <summary>
    ''' Built the same way as S10_tvp4t, with the name "tvp5t". Its Shared index fields are separate
    ''' from those of S10_tvp4t, so this class needs its own Initialize_slotindex call.
    ''' </summary>
    Public Sub New()
        MyBase.S10classname = "tvp5t"
    End Sub
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_paat5 As Integer
    Friend Shared slotindex_bezei As Integer
    ''' <summary>
    ''' Looks up "paat5" where S10_tvp4t looks up "paat4"; the other three names are the same. A
    ''' second call simply recomputes and overwrites the same four Shared fields.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = MyBase.ic.IndexByName("mandt")
        slotindex_spras = MyBase.ic.IndexByName("spras")
        slotindex_paat5 = MyBase.ic.IndexByName("paat5")
        slotindex_bezei = MyBase.ic.IndexByName("bezei")
    End Sub
    Public Property mandt() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_mandt) = Value
        End Set
    End Property
    Public Property spras() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_spras) = Value
        End Set
    End Property
    ''' <summary>
    ''' Both accessors use slotindex_paat5. If that field still holds the default 0 from before
    ''' initialization, this property reads and writes the same slot as mandt, whose index is also
    ''' 0.
    ''' </summary>
    Public Property paat5() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_paat5)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_paat5) = Value
        End Set
    End Property
    Public Property bezei() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_bezei)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_bezei) = Value
        End Set
    End Property
    ''' <summary>
    ''' The view holds nothing but ic, so a new one on each call costs only the allocation. It still
    ''' needs the indices set first.
    ''' </summary>
    Public Function Slot() As S10_Slots_tvp5t
        Return New S10_Slots_tvp5t(MyBase.ic)
    End Function
End Class
''' <summary>
''' Slot view for tvp5t objects. Each of its properties takes its index from S10_tvp5t.
''' </summary>
Public Class S10_Slots_tvp5t
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        Me.ic = myic
    End Sub
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvp5t.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvp5t.slotindex_spras)
        End Get
    End Property
    ''' <summary>
    ''' Returns the NormeLor.Slot at the cached paat5 position, not its string, for callers that
    ''' need the slot object itself.
    ''' </summary>
    Public ReadOnly Property paat5() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvp5t.slotindex_paat5)
        End Get
    End Property
    Public ReadOnly Property bezei() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvp5t.slotindex_bezei)
        End Get
    End Property
End Class

'S10_tvp6t
Public Class S10_tvp6t
    Inherits NormeLor.Any
    ''' <summary>
    ''' Sets the base class name to "tvp6t". The slot positions are resolved later, in
    ''' Initialize_slotindex.
    ''' </summary>
    Public Sub New()
        MyBase.S10classname = "tvp6t"
    End Sub
    ''' <summary>
    ''' These fields are shared by all S10_tvp6t instances and read by S10_Slots_tvp6t. Friend
    ''' access lets that view reach them within the same assembly.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_paat6 As Integer
    Friend Shared slotindex_bezei As Integer
    ''' <summary>
    ''' The order of the four lookups does not matter, because each result goes into its own field.
    ''' The names passed match the property names below one for one.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = MyBase.ic.IndexByName("mandt")
        slotindex_spras = MyBase.ic.IndexByName("spras")
        slotindex_paat6 = MyBase.ic.IndexByName("paat6")
        slotindex_bezei = MyBase.ic.IndexByName("bezei")
    End Sub
    Public Property mandt() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_mandt) = Value
        End Set
    End Property
    Public Property spras() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_spras) = Value
        End Set
    End Property
    ''' <summary>
    ''' Like the other accessors, paat6 is only right if slotindex_paat6 was taken from an ic with
    ''' the same layout as this instance's ic.
    ''' </summary>
    Public Property paat6() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_paat6)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_paat6) = Value
        End Set
    End Property
    Public Property bezei() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_bezei)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_bezei) = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns a view bound to this object's ic. Writes made through its slots and through the
    ''' string properties here reach the same ic.
    ''' </summary>
    Public Function Slot() As S10_Slots_tvp6t
        Return New S10_Slots_tvp6t(MyBase.ic)
    End Function
End Class
''' <summary>
''' Slot view for tvp6t. S10_tvp6t.Slot creates it, and so can any caller holding a SmaragdObject.
''' </summary>
Public Class S10_Slots_tvp6t
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        Me.ic = myic
    End Sub
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvp6t.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvp6t.slotindex_spras)
        End Get
    End Property
    ''' <summary>
    ''' Looks up slotindex_paat6 on every read, so re-running S10_tvp6t.Initialize_slotindex changes
    ''' what this view returns from then on.
    ''' </summary>
    Public ReadOnly Property paat6() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvp6t.slotindex_paat6)
        End Get
    End Property
    Public ReadOnly Property bezei() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvp6t.slotindex_bezei)
        End Get
    End Property
End Class

'S10_tvp7t
Public Class S10_tvp7t
    Inherits NormeLor.Any
    ''' <summary>
    ''' Records "tvp7t" as the class name in the base before any index is known.
    ''' </summary>
    Public Sub New()
        MyBase.S10classname = "tvp7t"
    End Sub
    ''' <summary>
    ''' With their default of 0, all four of these fields would point at one slot until
    ''' initialization assigns the looked-up positions.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_paat7 As Integer
    Friend Shared slotindex_bezei As Integer
    ''' <summary>
    ''' Resolves "paat7" along with the three names this class shares with the other tvp classes.
    ''' Any instance can run it, but its ic must already be usable, because all four lookups go
    ''' through MyBase.ic.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = MyBase.ic.IndexByName("mandt")
        slotindex_spras = MyBase.ic.IndexByName("spras")
        slotindex_paat7 = MyBase.ic.IndexByName("paat7")
        slotindex_bezei = MyBase.ic.IndexByName("bezei")
    End Sub
    Public Property mandt() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_mandt) = Value
        End Set
    End Property
    Public Property spras() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_spras) = Value
        End Set
    End Property
    ''' <summary>
    ''' Reads and writes the slot found for "paat7"; Value goes into ic untouched.
    ''' </summary>
    Public Property paat7() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_paat7)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_paat7) = Value
        End Set
    End Property
    Public Property bezei() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_bezei)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_bezei) = Value
        End Set
    End Property
    ''' <summary>
    ''' Creates the matching S10_Slots_tvp7t over the same base ic.
    ''' </summary>
    Public Function Slot() As S10_Slots_tvp7t
        Return New S10_Slots_tvp7t(MyBase.ic)
    End Function
End Class
''' <summary>
''' Exposes tvp7t slots by the positions cached in S10_tvp7t, not by name.
''' </summary>
Public Class S10_Slots_tvp7t
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        Me.ic = myic
    End Sub
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvp7t.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvp7t.slotindex_spras)
        End Get
    End Property
    ''' <summary>
    ''' For example, if slotindex_paat7 held 2, this property would return ic.SlotByIndex(2), the
    ''' same position the string property paat7 uses.
    ''' </summary>
    Public ReadOnly Property paat7() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvp7t.slotindex_paat7)
        End Get
    End Property
    Public ReadOnly Property bezei() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvp7t.slotindex_bezei)
        End Get
    End Property
End Class

'S10_tvp8t
Public Class S10_tvp8t
    Inherits NormeLor.Any
    ''' <summary>
    ''' Names the class "tvp8t" in the base; the index set-up comes afterward.
    ''' </summary>
    Public Sub New()
        MyBase.S10classname = "tvp8t"
    End Sub
    ''' <summary>
    ''' These are separate storage from the identically named fields of the other classes, so
    ''' S10_tvp8t.slotindex_mandt can differ from S10_tvp7t.slotindex_mandt.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_paat8 As Integer
    Friend Shared slotindex_bezei As Integer
    ''' <summary>
    ''' Fills the four Shared fields from this instance's ic, with "paat8" as the only name specific
    ''' to this class.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = MyBase.ic.IndexByName("mandt")
        slotindex_spras = MyBase.ic.IndexByName("spras")
        slotindex_paat8 = MyBase.ic.IndexByName("paat8")
        slotindex_bezei = MyBase.ic.IndexByName("bezei")
    End Sub
    Public Property mandt() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_mandt) = Value
        End Set
    End Property
    Public Property spras() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_spras) = Value
        End Set
    End Property
    ''' <summary>
    ''' Both accessors depend on slotindex_paat8 having been set by Initialize_slotindex; nothing
    ''' here checks that.
    ''' </summary>
    Public Property paat8() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_paat8)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_paat8) = Value
        End Set
    End Property
    Public Property bezei() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_bezei)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_bezei) = Value
        End Set
    End Property
    ''' <summary>
    ''' The view returned shares this object's ic and the Shared indices of S10_tvp8t.
    ''' </summary>
    Public Function Slot() As S10_Slots_tvp8t
        Return New S10_Slots_tvp8t(MyBase.ic)
    End Function
End Class
''' <summary>
''' Slot-object view of a tvp8t object, holding only the ic reference.
''' </summary>
Public Class S10_Slots_tvp8t
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        Me.ic = myic
    End Sub
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvp8t.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvp8t.slotindex_spras)
        End Get
    End Property
    ''' <summary>
    ''' Reads the index at call time, so it reflects the most recent Initialize_slotindex run of
    ''' S10_tvp8t.
    ''' </summary>
    Public ReadOnly Property paat8() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvp8t.slotindex_paat8)
        End Get
    End Property
    Public ReadOnly Property bezei() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvp8t.slotindex_bezei)
        End Get
    End Property
End Class

'S10_tvp9t
Public Class S10_tvp9t
    Inherits NormeLor.Any
    ''' <summary>
    ''' Stores "tvp9t" as the base class name.
    ''' </summary>
    Public Sub New()
        MyBase.S10classname = "tvp9t"
    End Sub
    ''' <summary>
    ''' Shared, so one initialization serves all S10_tvp9t instances, and any later initialization
    ''' replaces the values for all of them.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_paat9 As Integer
    Friend Shared slotindex_bezei As Integer
    ''' <summary>
    ''' "paat9" is the last of the paat names passed in this run of classes; mandt, spras and bezei
    ''' are looked up the same way as in S10_tvp4t.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = MyBase.ic.IndexByName("mandt")
        slotindex_spras = MyBase.ic.IndexByName("spras")
        slotindex_paat9 = MyBase.ic.IndexByName("paat9")
        slotindex_bezei = MyBase.ic.IndexByName("bezei")
    End Sub
    Public Property mandt() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_mandt) = Value
        End Set
    End Property
    Public Property spras() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_spras) = Value
        End Set
    End Property
    ''' <summary>
    ''' The string accessor for the slot found under "paat9"; it writes through ic with no
    ''' conversion.
    ''' </summary>
    Public Property paat9() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_paat9)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_paat9) = Value
        End Set
    End Property
    Public Property bezei() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_bezei)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_bezei) = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns a fresh view over MyBase.ic on each call.
    ''' </summary>
    Public Function Slot() As S10_Slots_tvp9t
        Return New S10_Slots_tvp9t(MyBase.ic)
    End Function
End Class
''' <summary>
''' Wraps a SmaragdObject and returns tvp9t slots using the indices cached in S10_tvp9t.
''' </summary>
Public Class S10_Slots_tvp9t
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        Me.ic = myic
    End Sub
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvp9t.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvp9t.slotindex_spras)
        End Get
    End Property
    ''' <summary>
    ''' Matches the string property paat9 of S10_tvp9t, because both use slotindex_paat9.
    ''' </summary>
    Public ReadOnly Property paat9() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvp9t.slotindex_paat9)
        End Get
    End Property
    Public ReadOnly Property bezei() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvp9t.slotindex_bezei)
        End Get
    End Property
End Class

'S10_tvpht
Public Class S10_tvpht
    Inherits NormeLor.Any
    ''' <summary>
    ''' Records "tvpht" as the class name. This class differs from the tvp classes in its last two
    ''' names, parho and vtext.
    ''' </summary>
    Public Sub New()
        MyBase.S10classname = "tvpht"
    End Sub
    ''' <summary>
    ''' Holds positions for mandt, spras, parho and vtext. The vtext index is separate from the
    ''' vtext index in S10_tvpvt, S10_tvsbt and S10_tvstt.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_parho As Integer
    Friend Shared slotindex_vtext As Integer
    ''' <summary>
    ''' Looks up "parho" and "vtext" in place of the paat and bezei names used above. The results
    ''' are shared by all instances of this class.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = MyBase.ic.IndexByName("mandt")
        slotindex_spras = MyBase.ic.IndexByName("spras")
        slotindex_parho = MyBase.ic.IndexByName("parho")
        slotindex_vtext = MyBase.ic.IndexByName("vtext")
    End Sub
    Public Property mandt() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_mandt) = Value
        End Set
    End Property
    Public Property spras() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_spras) = Value
        End Set
    End Property
    ''' <summary>
    ''' Addresses the slot found for "parho". If it is read before initialization, it uses index 0,
    ''' just like mandt.
    ''' </summary>
    Public Property parho() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_parho)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_parho) = Value
        End Set
    End Property
    ''' <summary>
    ''' vtext plays the same role here that bezei plays in the tvp classes: the fourth looked-up
    ''' slot.
    ''' </summary>
    Public Property vtext() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_vtext)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_vtext) = Value
        End Set
    End Property
    ''' <summary>
    ''' Wraps the same ic so the parho and vtext slots can be reached as Slot objects.
    ''' </summary>
    Public Function Slot() As S10_Slots_tvpht
        Return New S10_Slots_tvpht(MyBase.ic)
    End Function
End Class
''' <summary>
''' View over tvpht slots; it takes all four positions from S10_tvpht.
''' </summary>
Public Class S10_Slots_tvpht
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        Me.ic = myic
    End Sub
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvpht.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvpht.slotindex_spras)
        End Get
    End Property
    ''' <summary>
    ''' Returns the Slot at slotindex_parho, the same position the string property parho uses.
    ''' </summary>
    Public ReadOnly Property parho() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvpht.slotindex_parho)
        End Get
    End Property
    Public ReadOnly Property vtext() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvpht.slotindex_vtext)
        End Get
    End Property
End Class

'S10_tvpvt
Public Class S10_tvpvt
    Inherits NormeLor.Any
    ''' <summary>
    ''' Names the class "tvpvt" in the base.
    ''' </summary>
    Public Sub New()
        MyBase.S10classname = "tvpvt"
    End Sub
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_spras As Integer
    ''' <summary>
    ''' parvo takes the place that parho has in S10_tvpht; the other three fields have the same
    ''' names as there.
    ''' </summary>
    Friend Shared slotindex_parvo As Integer
    Friend Shared slotindex_vtext As Integer
    ''' <summary>
    ''' Resolves "parvo" and "vtext" next to mandt and spras. A later call from another instance
    ''' overwrites all four values.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = MyBase.ic.IndexByName("mandt")
        slotindex_spras = MyBase.ic.IndexByName("spras")
        slotindex_parvo = MyBase.ic.IndexByName("parvo")
        slotindex_vtext = MyBase.ic.IndexByName("vtext")
    End Sub
    Public Property mandt() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_mandt) = Value
        End Set
    End Property
    Public Property spras() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_spras) = Value
        End Set
    End Property
    ''' <summary>
    ''' Reads or writes the string at the parvo position of ic.
    ''' </summary>
    Public Property parvo() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_parvo)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_parvo) = Value
        End Set
    End Property
    Public Property vtext() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_vtext)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_vtext) = Value
        End Set
    End Property
    ''' <summary>
    ''' The returned view stays bound to this object's ic, not to a copy of the current values.
    ''' </summary>
    Public Function Slot() As S10_Slots_tvpvt
        Return New S10_Slots_tvpvt(MyBase.ic)
    End Function
End Class
''' <summary>
''' Slot view for tvpvt, driven by the Shared indices of S10_tvpvt.
''' </summary>
Public Class S10_Slots_tvpvt
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        Me.ic = myic
    End Sub
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvpvt.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvpvt.slotindex_spras)
        End Get
    End Property
    Public ReadOnly Property parvo() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvpvt.slotindex_parvo)
        End Get
    End Property
    ''' <summary>
    ''' Uses S10_tvpvt.slotindex_vtext, not the vtext index of any other class, even though the name
    ''' is the same.
    ''' </summary>
    Public ReadOnly Property vtext() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvpvt.slotindex_vtext)
        End Get
    End Property
End Class

'S10_tvsbt
Public Class S10_tvsbt
    Inherits NormeLor.Any
    ''' <summary>
    ''' Records "tvsbt" as the class name.
    ''' </summary>
    Public Sub New()
        MyBase.S10classname = "tvsbt"
    End Sub
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_spras As Integer
    ''' <summary>
    ''' The index for "vsbed", the only slot name in this file used by this class alone.
    ''' </summary>
    Friend Shared slotindex_vsbed As Integer
    Friend Shared slotindex_vtext As Integer
    ''' <summary>
    ''' The same four-step lookup as the classes above, with "vsbed" as the third name.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = MyBase.ic.IndexByName("mandt")
        slotindex_spras = MyBase.ic.IndexByName("spras")
        slotindex_vsbed = MyBase.ic.IndexByName("vsbed")
        slotindex_vtext = MyBase.ic.IndexByName("vtext")
    End Sub
    Public Property mandt() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_mandt) = Value
        End Set
    End Property
    Public Property spras() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_spras) = Value
        End Set
    End Property
    ''' <summary>
    ''' Getter and setter for vsbed; both depend on slotindex_vsbed being set.
    ''' </summary>
    Public Property vsbed() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_vsbed)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_vsbed) = Value
        End Set
    End Property
    Public Property vtext() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_vtext)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_vtext) = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns a view that yields the tvsbt slots as Slot objects.
    ''' </summary>
    Public Function Slot() As S10_Slots_tvsbt
        Return New S10_Slots_tvsbt(MyBase.ic)
    End Function
End Class
''' <summary>
''' It has no state beyond ic; the positions come from S10_tvsbt at each call.
''' </summary>
Public Class S10_Slots_tvsbt
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        Me.ic = myic
    End Sub
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvsbt.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvsbt.slotindex_spras)
        End Get
    End Property
    ''' <summary>
    ''' Returns the Slot that the string property vsbed reads and writes.
    ''' </summary>
    Public ReadOnly Property vsbed() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvsbt.slotindex_vsbed)
        End Get
    End Property
    Public ReadOnly Property vtext() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvsbt.slotindex_vtext)
        End Get
    End Property
End Class

'S10_tvstt
Public Class S10_tvstt
    Inherits NormeLor.Any
    ''' <summary>
    ''' Records "tvstt" as the class name.
    ''' </summary>
    Public Sub New()
        MyBase.S10classname = "tvstt"
    End Sub
    ''' <summary>
    ''' Four Shared positions, with vstel in the third place, where S10_tvsbt has vsbed.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_vstel As Integer
    Friend Shared slotindex_vtext As Integer
    ''' <summary>
    ''' Caches the positions of "mandt", "spras", "vstel" and "vtext" from this instance's ic.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = MyBase.ic.IndexByName("mandt")
        slotindex_spras = MyBase.ic.IndexByName("spras")
        slotindex_vstel = MyBase.ic.IndexByName("vstel")
        slotindex_vtext = MyBase.ic.IndexByName("vtext")
    End Sub
    Public Property mandt() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_mandt) = Value
        End Set
    End Property
    Public Property spras() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_spras) = Value
        End Set
    End Property
    ''' <summary>
    ''' The string accessor for vstel, working through ic at its cached position.
    ''' </summary>
    Public Property vstel() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_vstel)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_vstel) = Value
        End Set
    End Property
    Public Property vtext() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_vtext)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_vtext) = Value
        End Set
    End Property
    ''' <summary>
    ''' Builds the matching S10_Slots_tvstt over the same ic.
    ''' </summary>
    Public Function Slot() As S10_Slots_tvstt
        Return New S10_Slots_tvstt(MyBase.ic)
    End Function
End Class
''' <summary>
''' View over tvstt slots, indexed by the positions cached in S10_tvstt.
''' </summary>
Public Class S10_Slots_tvstt
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        Me.ic = myic
    End Sub
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvstt.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvstt.slotindex_spras)
        End Get
    End Property
    ''' <summary>
    ''' Gives the vstel Slot itself, for callers that need more than its string.
    ''' </summary>
    Public ReadOnly Property vstel() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvstt.slotindex_vstel)
        End Get
    End Property
    Public ReadOnly Property vtext() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvstt.slotindex_vtext)
        End Get
    End Property
End Class

'S10_tvv1
Public Class S10_tvv1
    Inherits NormeLor.Any
    ''' <summary>
    ''' Records "tvv1". Unlike the classes above, it declares only two slot indices and no spras.
    ''' </summary>
    Public Sub New()
        MyBase.S10classname = "tvv1"
    End Sub
    ''' <summary>
    ''' Only two Shared positions here, so Initialize_slotindex makes just two lookups.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_kvgr1 As Integer
    ''' <summary>
    ''' Resolves "mandt" and "kvgr1". If it has not run, both fields are 0 and both properties
    ''' address the same slot.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = MyBase.ic.IndexByName("mandt")
        slotindex_kvgr1 = MyBase.ic.IndexByName("kvgr1")
    End Sub
    Public Property mandt() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_mandt) = Value
        End Set
    End Property
    ''' <summary>
    ''' Reads or writes the kvgr1 string at its cached position in ic.
    ''' </summary>
    Public Property kvgr1() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_kvgr1)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_kvgr1) = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns a two-property view matching the two slots of this class.
    ''' </summary>
    Public Function Slot() As S10_Slots_tvv1
        Return New S10_Slots_tvv1(MyBase.ic)
    End Function
End Class
''' <summary>
''' Slot view with only mandt and kvgr1, both indexed from S10_tvv1.
''' </summary>
Public Class S10_Slots_tvv1
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        Me.ic = myic
    End Sub
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvv1.slotindex_mandt)
        End Get
    End Property
    ''' <summary>
    ''' Uses S10_tvv1.slotindex_kvgr1, which is a different field from S10_tvv1t.slotindex_kvgr1.
    ''' </summary>
    Public ReadOnly Property kvgr1() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvv1.slotindex_kvgr1)
        End Get
    End Property
End Class

'S10_tvv1t
Public Class S10_tvv1t
    Inherits NormeLor.Any
    ''' <summary>
    ''' Records "tvv1t". It declares spras and bezei in addition to the mandt and kvgr1 slots named
    ''' in S10_tvv1.
    ''' </summary>
    Public Sub New()
        MyBase.S10classname = "tvv1t"
    End Sub
    ''' <summary>
    ''' Four positions, kept apart from the two in S10_tvv1 even where the names match.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_kvgr1 As Integer
    Friend Shared slotindex_bezei As Integer
    ''' <summary>
    ''' The same lookups as S10_tvv1, plus "spras" and "bezei", all stored in this class's own
    ''' Shared fields.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = MyBase.ic.IndexByName("mandt")
        slotindex_spras = MyBase.ic.IndexByName("spras")
        slotindex_kvgr1 = MyBase.ic.IndexByName("kvgr1")
        slotindex_bezei = MyBase.ic.IndexByName("bezei")
    End Sub
    Public Property mandt() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_mandt) = Value
        End Set
    End Property
    Public Property spras() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_spras) = Value
        End Set
    End Property
    ''' <summary>
    ''' Accessor for kvgr1 at the position found by this class, which may differ from its position
    ''' in S10_tvv1.
    ''' </summary>
    Public Property kvgr1() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_kvgr1)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_kvgr1) = Value
        End Set
    End Property
    Public Property bezei() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_bezei)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_bezei) = Value
        End Set
    End Property
    ''' <summary>
    ''' The view returned shares this object's ic.
    ''' </summary>
    Public Function Slot() As S10_Slots_tvv1t
        Return New S10_Slots_tvv1t(MyBase.ic)
    End Function
End Class
''' <summary>
''' Four-slot view for tvv1t objects.
''' </summary>
Public Class S10_Slots_tvv1t
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        Me.ic = myic
    End Sub
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvv1t.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvv1t.slotindex_spras)
        End Get
    End Property
    ''' <summary>
    ''' Both this property and the string property kvgr1 use slotindex_kvgr1, so they refer to the
    ''' same position.
    ''' </summary>
    Public ReadOnly Property kvgr1() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvv1t.slotindex_kvgr1)
        End Get
    End Property
    Public ReadOnly Property bezei() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvv1t.slotindex_bezei)
        End Get
    End Property
End Class

'S10_tvv2
Public Class S10_tvv2
    Inherits NormeLor.Any
    ''' <summary>
    ''' Records "tvv2"; like S10_tvv1, it declares only mandt and a single kvgr slot.
    ''' </summary>
    Public Sub New()
        MyBase.S10classname = "tvv2"
    End Sub
    ''' <summary>
    ''' The two Shared positions for this class, 0 until Initialize_slotindex assigns them.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_kvgr2 As Integer
    ''' <summary>
    ''' Looks up "mandt" and "kvgr2" in this instance's ic.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = MyBase.ic.IndexByName("mandt")
        slotindex_kvgr2 = MyBase.ic.IndexByName("kvgr2")
    End Sub
    Public Property mandt() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_mandt) = Value
        End Set
    End Property
    ''' <summary>
    ''' Reads or writes kvgr2 through ic with no conversion or check.
    ''' </summary>
    Public Property kvgr2() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_kvgr2)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_kvgr2) = Value
        End Set
    End Property
    ''' <summary>
    ''' Creates the matching two-slot view.
    ''' </summary>
    Public Function Slot() As S10_Slots_tvv2
        Return New S10_Slots_tvv2(MyBase.ic)
    End Function
End Class
''' <summary>
''' Slot view for tvv2 with mandt and kvgr2, using the indices in S10_tvv2.
''' </summary>
Public Class S10_Slots_tvv2
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        Me.ic = myic
    End Sub
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvv2.slotindex_mandt)
        End Get
    End Property
    ''' <summary>
    ''' Returns the Slot at S10_tvv2.slotindex_kvgr2.
    ''' </summary>
    Public ReadOnly Property kvgr2() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvv2.slotindex_kvgr2)
        End Get
    End Property
End Class

'S10_tvv2t
Public Class S10_tvv2t
    Inherits NormeLor.Any
    ''' <summary>
    ''' Records "tvv2t", the four-slot counterpart of S10_tvv2.
    ''' </summary>
    Public Sub New()
        MyBase.S10classname = "tvv2t"
    End Sub
    ''' <summary>
    ''' Separate from the Shared fields of S10_tvv2; both classes must be initialized on their own.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_kvgr2 As Integer
    Friend Shared slotindex_bezei As Integer
    ''' <summary>
    ''' The mandt and kvgr2 lookups as in S10_tvv2, together with spras and bezei.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = MyBase.ic.IndexByName("mandt")
        slotindex_spras = MyBase.ic.IndexByName("spras")
        slotindex_kvgr2 = MyBase.ic.IndexByName("kvgr2")
        slotindex_bezei = MyBase.ic.IndexByName("bezei")
    End Sub
    Public Property mandt() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_mandt) = Value
        End Set
    End Property
    Public Property spras() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_spras) = Value
        End Set
    End Property
    ''' <summary>
    ''' Uses the kvgr2 position found by this class, not the one cached by S10_tvv2.
    ''' </summary>
    Public Property kvgr2() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_kvgr2)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_kvgr2) = Value
        End Set
    End Property
    Public Property bezei() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_bezei)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_bezei) = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns a view bound to this object's ic.
    ''' </summary>
    Public Function Slot() As S10_Slots_tvv2t
        Return New S10_Slots_tvv2t(MyBase.ic)
    End Function
End Class
''' <summary>
''' Four-slot view for tvv2t, reading its indices from S10_tvv2t.
''' </summary>
Public Class S10_Slots_tvv2t
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        Me.ic = myic
    End Sub
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvv2t.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvv2t.slotindex_spras)
        End Get
    End Property
    Public ReadOnly Property kvgr2() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvv2t.slotindex_kvgr2)
        End Get
    End Property
    ''' <summary>
    ''' Returns the Slot at the bezei position cached by S10_tvv2t.
    ''' </summary>
    Public ReadOnly Property bezei() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvv2t.slotindex_bezei)
        End Get
    End Property
End Class

'S10_tvv3
Public Class S10_tvv3
    Inherits NormeLor.Any
    ''' <summary>
    ''' Records "tvv3", which also declares just two slots.
    ''' </summary>
    Public Sub New()
        MyBase.S10classname = "tvv3"
    End Sub
    ''' <summary>
    ''' Two Shared positions; both stay 0, and so address the same slot, until the lookup runs.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_kvgr3 As Integer
    ''' <summary>
    ''' Looks up "mandt" and "kvgr3" in this instance's ic.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = MyBase.ic.IndexByName("mandt")
        slotindex_kvgr3 = MyBase.ic.IndexByName("kvgr3")
    End Sub
    Public Property mandt() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_mandt) = Value
        End Set
    End Property
    ''' <summary>
    ''' Accessor for kvgr3; Value goes into ic unchanged.
    ''' </summary>
    Public Property kvgr3() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_kvgr3)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_kvgr3) = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns the two-slot view over the same ic.
    ''' </summary>
    Public Function Slot() As S10_Slots_tvv3
        Return New S10_Slots_tvv3(MyBase.ic)
    End Function
End Class
''' <summary>
''' Slot view for tvv3, using the positions in S10_tvv3.
''' </summary>
Public Class S10_Slots_tvv3
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        Me.ic = myic
    End Sub
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvv3.slotindex_mandt)
        End Get
    End Property
    ''' <summary>
    ''' Returns the Slot that the string property kvgr3 also uses.
    ''' </summary>
    Public ReadOnly Property kvgr3() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvv3.slotindex_kvgr3)
        End Get
    End Property
End Class

'S10_tvv3t
Public Class S10_tvv3t
    Inherits NormeLor.Any
    ''' <summary>
    ''' Records "tvv3t", the four-slot counterpart of S10_tvv3.
    ''' </summary>
    Public Sub New()
        MyBase.S10classname = "tvv3t"
    End Sub
    ''' <summary>
    ''' Its own Shared positions, independent of those in S10_tvv3.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_kvgr3 As Integer
    Friend Shared slotindex_bezei As Integer
    ''' <summary>
    ''' Adds the "spras" and "bezei" lookups to the mandt and kvgr3 lookups also made by S10_tvv3.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = MyBase.ic.IndexByName("mandt")
        slotindex_spras = MyBase.ic.IndexByName("spras")
        slotindex_kvgr3 = MyBase.ic.IndexByName("kvgr3")
        slotindex_bezei = MyBase.ic.IndexByName("bezei")
    End Sub
    Public Property mandt() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_mandt) = Value
        End Set
    End Property
    Public Property spras() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_spras) = Value
        End Set
    End Property
    ''' <summary>
    ''' Uses the kvgr3 position cached by this class.
    ''' </summary>
    Public Property kvgr3() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_kvgr3)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_kvgr3) = Value
        End Set
    End Property
    Public Property bezei() As String
        Get
            Return MyBase.ic.StringByIndex(slotindex_bezei)
        End Get
        Set(ByVal Value As String)
            MyBase.ic.StringByIndex(slotindex_bezei) = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns the matching view; it must not be read before Initialize_slotindex has set the
    ''' indices.
    ''' </summary>
    Public Function Slot() As S10_Slots_tvv3t
        Return New S10_Slots_tvv3t(MyBase.ic)
    End Function
End Class
''' <summary>
''' The last view in this file: four tvv3t slots indexed from S10_tvv3t.
''' </summary>
Public Class S10_Slots_tvv3t
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        Me.ic = myic
    End Sub
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvv3t.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvv3t.slotindex_spras)
        End Get
    End Property
    Public ReadOnly Property kvgr3() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvv3t.slotindex_kvgr3)
        End Get
    End Property
    ''' <summary>
    ''' Returns the Slot at the bezei position cached by S10_tvv3t.
    ''' </summary>
    Public ReadOnly Property bezei() As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_tvv3t.slotindex_bezei)
        End Get
    End Property
End Class
