''' <summary>
''' Gives typed, named access to the fields of NormeLor.SmaragdObject records for ten record kinds:
''' tvcct through tvcjt, tvkk and vbka. Each kind has a value class that inherits NormeLor.Any and
''' sets S10classname in its constructor. Its Initialize_slotindex resolves each field name to a
''' position once and keeps it in a Friend Shared integer, and its properties then read and write
''' the record through StringByIndex or DateByIndex at that position. Slot() wraps the same ic in a
''' companion S10_Slots_ class, whose read-only properties return NormeLor.Slot objects at the same
''' cached positions. Initialize_slotindex has to run before either class is used, because until
''' then every shared index holds VB's default of 0.
''' </summary>
Public Class S10_tvcct
    Inherits NormeLor.Any
    ''' <summary>
    ''' The constructor only records the kind name "tvcct" in S10classname, which this class uses
    ''' but does not declare; no slot position is resolved here, so a freshly built instance is not
    ''' ready for field access until Initialize_slotindex has run.
    ''' </summary>
    Public Sub New()
        S10classname = "tvcct"
    End Sub

    ''' <summary>
    ''' Looks up each of the four field names on the current ic and stores the position in a Shared
    ''' field, so the result holds for every S10_tvcct instance and for S10_Slots_tvcct. For
    ''' example, if IndexByName("kta03") returns 2, kta03 then addresses position 2 of any tvcct
    ''' record. A later call from another instance overwrites all four values, which keeps the same
    ''' results only while every tvcct record has the same layout. ic must already be set.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_kta03 = ic.IndexByName("kta03")
        slotindex_vtext = ic.IndexByName("vtext")
    End Sub

    ''' <summary>
    ''' No value is held in this class itself; each get and each set is a fresh call on ic at the
    ''' cached position, so the property is only as current as the record it wraps.
    ''' </summary>
    Public Property mandt() As String
        Get
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property
    ''' <summary>
    ''' Shared by all instances and read by S10_Slots_tvcct as well, which is why it is Friend
    ''' rather than Private. Until Initialize_slotindex runs it is 0, as are the other three, so
    ''' mandt and vtext would both address position 0 and a write to one would overwrite the other.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer

    ''' <summary>
    ''' Like every string field in this class, the getter returns whatever StringByIndex yields at
    ''' that position; this class adds no trimming, defaulting or validation on the way in or out.
    ''' </summary>
    Public Property spras() As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property
    Friend Shared slotindex_spras As Integer

    ''' <summary>
    ''' Shares its name with the kta03 field of S10_vbka, but the two classes cache their positions
    ''' separately, so each must run its own Initialize_slotindex before its kta03 is used.
    ''' </summary>
    Public Property kta03() As String
        Get
            Return ic.StringByIndex(slotindex_kta03)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kta03) = value
        End Set
    End Property
    Friend Shared slotindex_kta03 As Integer

    Public Property vtext() As String
        Get
            Return ic.StringByIndex(slotindex_vtext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vtext) = value
        End Set
    End Property
    ''' <summary>
    ''' Each tvc class holds its own slotindex_vtext, so resolving vtext here leaves the vtext
    ''' positions of S10_tvcdt through S10_tvcjt untouched.
    ''' </summary>
    Friend Shared slotindex_vtext As Integer

    ''' <summary>
    ''' Builds a new wrapper on every call rather than caching one. The wrapper gets this object's
    ''' ic, so its slots point into the same record that these properties read and write.
    ''' </summary>
    Public Function Slot() As S10_Slots_tvcct
        Return New S10_Slots_tvcct(ic)
    End Function

End Class

''' <summary>
''' Slot view of a tvcct record. It has the same fields as S10_tvcct but hands out NormeLor.Slot
''' objects instead of values.
''' </summary>
Public Class S10_Slots_tvcct
    ''' <summary>
    ''' Public and reassignable, so code can point an existing slot view at another record; the
    ''' cached positions are not resolved again when that happens, so the new record must share the
    ''' tvcct layout.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    ''' <summary>
    ''' Stores the record as given, without a check. A Nothing argument is accepted here and only
    ''' fails later, when a property calls SlotByIndex on it.
    ''' </summary>
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    ''' <summary>
    ''' Uses S10_tvcct's shared position, so it depends on S10_tvcct.Initialize_slotindex having
    ''' run; this class has no initializer of its own and never calls IndexByName.
    ''' </summary>
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcct.slotindex_mandt)
        End Get
    End Property

    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcct.slotindex_spras)
        End Get
    End Property

    ''' <summary>
    ''' Returns the slot at S10_tvcct.slotindex_kta03. The position is read at call time, so a later
    ''' re-initialization of S10_tvcct takes effect here without the wrapper being rebuilt.
    ''' </summary>
    Public ReadOnly Property kta03() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcct.slotindex_kta03)
        End Get
    End Property

    Public ReadOnly Property vtext() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcct.slotindex_vtext)
        End Get
    End Property

End Class


''' <summary>
''' Same four-field layout as S10_tvcct, with kta04 in third place. Its shared indexes are separate
''' fields, so initializing S10_tvcct does nothing for this class.
''' </summary>
Public Class S10_tvcdt
    Inherits NormeLor.Any
    Public Sub New()
        S10classname = "tvcdt"
    End Sub

    ''' <summary>
    ''' Resolves the four positions against this instance's ic. The tvcdt slot view reads these same
    ''' shared values, so one call serves every tvcdt wrapper as long as the record layout stays
    ''' fixed.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_kta04 = ic.IndexByName("kta04")
        slotindex_vtext = ic.IndexByName("vtext")
    End Sub

    Public Property mandt() As String
        Get
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property
    Friend Shared slotindex_mandt As Integer

    Public Property spras() As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property
    Friend Shared slotindex_spras As Integer

    ''' <summary>
    ''' Reads and writes the kta04 text through the cached position. If slotindex_kta04 is still 0,
    ''' this addresses the same slot as mandt.
    ''' </summary>
    Public Property kta04() As String
        Get
            Return ic.StringByIndex(slotindex_kta04)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kta04) = value
        End Set
    End Property
    Friend Shared slotindex_kta04 As Integer

    Public Property vtext() As String
        Get
            Return ic.StringByIndex(slotindex_vtext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vtext) = value
        End Set
    End Property
    Friend Shared slotindex_vtext As Integer

    ''' <summary>
    ''' Hands the current ic to a new S10_Slots_tvcdt. Each call yields a distinct wrapper object,
    ''' so comparing two results by reference tells nothing about whether they view the same record.
    ''' </summary>
    Public Function Slot() As S10_Slots_tvcdt
        Return New S10_Slots_tvcdt(ic)
    End Function

End Class

''' <summary>
''' Holds no positions of its own; every property asks S10_tvcdt for the cached index at call time.
''' </summary>
Public Class S10_Slots_tvcdt
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcdt.slotindex_mandt)
        End Get
    End Property

    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcdt.slotindex_spras)
        End Get
    End Property

    ''' <summary>
    ''' Returns the slot at S10_tvcdt.slotindex_kta04, not at S10_vbka's kta04 position, even though
    ''' the field names match.
    ''' </summary>
    Public ReadOnly Property kta04() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcdt.slotindex_kta04)
        End Get
    End Property

    Public ReadOnly Property vtext() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcdt.slotindex_vtext)
        End Get
    End Property

End Class


''' <summary>
''' Four-field tvcet record whose third field is kta05. Apart from that name, its structure and
''' initialization rules match the other tvc classes.
''' </summary>
Public Class S10_tvcet
    Inherits NormeLor.Any
    Public Sub New()
        S10classname = "tvcet"
    End Sub

    ''' <summary>
    ''' The four lookups are independent: each writes only its own shared field and none reads
    ''' another, so their order has no effect on the result.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_kta05 = ic.IndexByName("kta05")
        slotindex_vtext = ic.IndexByName("vtext")
    End Sub

    Public Property mandt() As String
        Get
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property
    Friend Shared slotindex_mandt As Integer

    Public Property spras() As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property
    Friend Shared slotindex_spras As Integer

    ''' <summary>
    ''' String access to kta05 at slotindex_kta05. Any later Initialize_slotindex call, from any
    ''' tvcet instance, changes the position this property uses.
    ''' </summary>
    Public Property kta05() As String
        Get
            Return ic.StringByIndex(slotindex_kta05)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kta05) = value
        End Set
    End Property
    Friend Shared slotindex_kta05 As Integer

    Public Property vtext() As String
        Get
            Return ic.StringByIndex(slotindex_vtext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vtext) = value
        End Set
    End Property
    Friend Shared slotindex_vtext As Integer

    ''' <summary>
    ''' The returned view reads the slotindex_ fields of S10_tvcet, so it is only usable after
    ''' S10_tvcet.Initialize_slotindex has been called at least once.
    ''' </summary>
    Public Function Slot() As S10_Slots_tvcet
        Return New S10_Slots_tvcet(ic)
    End Function

End Class

''' <summary>
''' Slot view for tvcet records. The record comes in through the constructor or the public ic field.
''' </summary>
Public Class S10_Slots_tvcet
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcet.slotindex_mandt)
        End Get
    End Property

    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcet.slotindex_spras)
        End Get
    End Property

    ''' <summary>
    ''' Returns the slot at S10_tvcet.slotindex_kta05 from whatever record ic holds at the moment of
    ''' the call.
    ''' </summary>
    Public ReadOnly Property kta05() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcet.slotindex_kta05)
        End Get
    End Property

    Public ReadOnly Property vtext() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcet.slotindex_vtext)
        End Get
    End Property

End Class


''' <summary>
''' Four-field tvcft record with kta06 as its third field; the class name "tvcft" is the only other
''' thing that tells it apart from its siblings.
''' </summary>
Public Class S10_tvcft
    Inherits NormeLor.Any
    Public Sub New()
        S10classname = "tvcft"
    End Sub

    ''' <summary>
    ''' Fills the four tvcft positions from the current ic; this method returns nothing and does not
    ''' check the lookup results.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_kta06 = ic.IndexByName("kta06")
        slotindex_vtext = ic.IndexByName("vtext")
    End Sub

    Public Property mandt() As String
        Get
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property
    Friend Shared slotindex_mandt As Integer

    Public Property spras() As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property
    Friend Shared slotindex_spras As Integer

    ''' <summary>
    ''' kta06 text at the cached position. The getter and the setter use the same shared index, so a
    ''' value written here is read back from the same slot.
    ''' </summary>
    Public Property kta06() As String
        Get
            Return ic.StringByIndex(slotindex_kta06)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kta06) = value
        End Set
    End Property
    Friend Shared slotindex_kta06 As Integer

    Public Property vtext() As String
        Get
            Return ic.StringByIndex(slotindex_vtext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vtext) = value
        End Set
    End Property
    ''' <summary>
    ''' The vtext position for tvcft only. It is Friend so that S10_Slots_tvcft can read it.
    ''' </summary>
    Friend Shared slotindex_vtext As Integer

    Public Function Slot() As S10_Slots_tvcft
        Return New S10_Slots_tvcft(ic)
    End Function

End Class

''' <summary>
''' Slot view over a tvcft record. It holds only the ic reference; all field positions come from
''' S10_tvcft.
''' </summary>
Public Class S10_Slots_tvcft
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcft.slotindex_mandt)
        End Get
    End Property

    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcft.slotindex_spras)
        End Get
    End Property

    ''' <summary>
    ''' Returns the slot at S10_tvcft.slotindex_kta06 in the current record.
    ''' </summary>
    Public ReadOnly Property kta06() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcft.slotindex_kta06)
        End Get
    End Property

    Public ReadOnly Property vtext() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcft.slotindex_vtext)
        End Get
    End Property

End Class


''' <summary>
''' Four-field tvcgt record, with kta07 as its third field, built on the same pattern.
''' </summary>
Public Class S10_tvcgt
    Inherits NormeLor.Any
    Public Sub New()
        S10classname = "tvcgt"
    End Sub

    ''' <summary>
    ''' Stores the tvcgt positions in shared fields, so all tvcgt wrappers and slot views see the
    ''' positions from the most recent call.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_kta07 = ic.IndexByName("kta07")
        slotindex_vtext = ic.IndexByName("vtext")
    End Sub

    Public Property mandt() As String
        Get
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property
    Friend Shared slotindex_mandt As Integer

    Public Property spras() As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property
    Friend Shared slotindex_spras As Integer

    ''' <summary>
    ''' kta07 text. A write goes straight to the record through StringByIndex; no copy is kept in
    ''' this object.
    ''' </summary>
    Public Property kta07() As String
        Get
            Return ic.StringByIndex(slotindex_kta07)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kta07) = value
        End Set
    End Property
    Friend Shared slotindex_kta07 As Integer

    Public Property vtext() As String
        Get
            Return ic.StringByIndex(slotindex_vtext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vtext) = value
        End Set
    End Property
    Friend Shared slotindex_vtext As Integer

    ''' <summary>
    ''' Each call returns a fresh view over the same ic; nothing is cached between calls.
    ''' </summary>
    Public Function Slot() As S10_Slots_tvcgt
        Return New S10_Slots_tvcgt(ic)
    End Function

End Class

''' <summary>
''' Slot view for tvcgt records, positioned by S10_tvcgt's shared indexes.
''' </summary>
Public Class S10_Slots_tvcgt
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcgt.slotindex_mandt)
        End Get
    End Property

    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcgt.slotindex_spras)
        End Get
    End Property

    ''' <summary>
    ''' Returns the slot at S10_tvcgt.slotindex_kta07.
    ''' </summary>
    Public ReadOnly Property kta07() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcgt.slotindex_kta07)
        End Get
    End Property

    Public ReadOnly Property vtext() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcgt.slotindex_vtext)
        End Get
    End Property

End Class


''' <summary>
''' Four-field tvcht record whose third field is kta08.
''' </summary>
Public Class S10_tvcht
    Inherits NormeLor.Any
    Public Sub New()
        S10classname = "tvcht"
    End Sub

    ''' <summary>
    ''' Resolves mandt, spras, kta08 and vtext on this instance's ic, and must run before any tvcht
    ''' property or slot view is used.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_kta08 = ic.IndexByName("kta08")
        slotindex_vtext = ic.IndexByName("vtext")
    End Sub

    Public Property mandt() As String
        Get
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property
    Friend Shared slotindex_mandt As Integer

    Public Property spras() As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property
    Friend Shared slotindex_spras As Integer

    ''' <summary>
    ''' kta08 text at the cached position, with the getter and setter symmetric over StringByIndex.
    ''' </summary>
    Public Property kta08() As String
        Get
            Return ic.StringByIndex(slotindex_kta08)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kta08) = value
        End Set
    End Property
    Friend Shared slotindex_kta08 As Integer

    Public Property vtext() As String
        Get
            Return ic.StringByIndex(slotindex_vtext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vtext) = value
        End Set
    End Property
    Friend Shared slotindex_vtext As Integer

    ''' <summary>
    ''' The view shares ic with this object, so it addresses the same tvcht record that this object
    ''' reads and writes.
    ''' </summary>
    Public Function Slot() As S10_Slots_tvcht
        Return New S10_Slots_tvcht(ic)
    End Function

End Class

''' <summary>
''' Slot view for tvcht records; like the others, it relies on S10_tvcht having been initialized.
''' </summary>
Public Class S10_Slots_tvcht
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcht.slotindex_mandt)
        End Get
    End Property

    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcht.slotindex_spras)
        End Get
    End Property

    ''' <summary>
    ''' Returns the slot at S10_tvcht.slotindex_kta08.
    ''' </summary>
    Public ReadOnly Property kta08() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcht.slotindex_kta08)
        End Get
    End Property

    Public ReadOnly Property vtext() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcht.slotindex_vtext)
        End Get
    End Property

End Class


''' <summary>
''' Four-field tvcit record, with kta09 as its third field.
''' </summary>
Public Class S10_tvcit
    Inherits NormeLor.Any
    Public Sub New()
        S10classname = "tvcit"
    End Sub

    ''' <summary>
    ''' Caches the tvcit positions for all instances; the last caller's ic decides the values.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_kta09 = ic.IndexByName("kta09")
        slotindex_vtext = ic.IndexByName("vtext")
    End Sub

    Public Property mandt() As String
        Get
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property
    Friend Shared slotindex_mandt As Integer

    Public Property spras() As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property
    Friend Shared slotindex_spras As Integer

    ''' <summary>
    ''' kta09 text through StringByIndex at slotindex_kta09.
    ''' </summary>
    Public Property kta09() As String
        Get
            Return ic.StringByIndex(slotindex_kta09)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kta09) = value
        End Set
    End Property
    Friend Shared slotindex_kta09 As Integer

    Public Property vtext() As String
        Get
            Return ic.StringByIndex(slotindex_vtext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vtext) = value
        End Set
    End Property
    Friend Shared slotindex_vtext As Integer

    ''' <summary>
    ''' Wraps ic in a new S10_Slots_tvcit. If ic is Nothing, the wrapper is still built and fails
    ''' only when one of its properties is read.
    ''' </summary>
    Public Function Slot() As S10_Slots_tvcit
        Return New S10_Slots_tvcit(ic)
    End Function

End Class

''' <summary>
''' Slot view for tvcit records.
''' </summary>
Public Class S10_Slots_tvcit
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcit.slotindex_mandt)
        End Get
    End Property

    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcit.slotindex_spras)
        End Get
    End Property

    ''' <summary>
    ''' Returns the slot at S10_tvcit.slotindex_kta09.
    ''' </summary>
    Public ReadOnly Property kta09() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcit.slotindex_kta09)
        End Get
    End Property

    Public ReadOnly Property vtext() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcit.slotindex_vtext)
        End Get
    End Property

End Class


''' <summary>
''' Four-field tvcjt record with kta10 as its third field, the last of the kta03 to kta10 series
''' that S10_vbka also carries by name.
''' </summary>
Public Class S10_tvcjt
    Inherits NormeLor.Any
    Public Sub New()
        S10classname = "tvcjt"
    End Sub

    ''' <summary>
    ''' Resolves the four tvcjt positions, which are then shared by every tvcjt instance and by
    ''' S10_Slots_tvcjt.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_kta10 = ic.IndexByName("kta10")
        slotindex_vtext = ic.IndexByName("vtext")
    End Sub

    Public Property mandt() As String
        Get
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property
    Friend Shared slotindex_mandt As Integer

    Public Property spras() As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property
    Friend Shared slotindex_spras As Integer

    ''' <summary>
    ''' kta10 text at the cached position.
    ''' </summary>
    Public Property kta10() As String
        Get
            Return ic.StringByIndex(slotindex_kta10)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kta10) = value
        End Set
    End Property
    Friend Shared slotindex_kta10 As Integer

    Public Property vtext() As String
        Get
            Return ic.StringByIndex(slotindex_vtext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vtext) = value
        End Set
    End Property
    Friend Shared slotindex_vtext As Integer

    ''' <summary>
    ''' Returns a new slot view over this object's record.
    ''' </summary>
    Public Function Slot() As S10_Slots_tvcjt
        Return New S10_Slots_tvcjt(ic)
    End Function

End Class

''' <summary>
''' Slot view for tvcjt records.
''' </summary>
Public Class S10_Slots_tvcjt
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcjt.slotindex_mandt)
        End Get
    End Property

    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcjt.slotindex_spras)
        End Get
    End Property

    ''' <summary>
    ''' Returns the slot at S10_tvcjt.slotindex_kta10.
    ''' </summary>
    Public ReadOnly Property kta10() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcjt.slotindex_kta10)
        End Get
    End Property

    Public ReadOnly Property vtext() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvcjt.slotindex_vtext)
        End Get
    End Property

End Class


''' <summary>
''' Six-field tvkk record. Besides mandt, it has ktaar, which S10_vbka also has, plus pargr, txtgr,
''' stgru and kale. All six are accessed as strings.
''' </summary>
Public Class S10_tvkk
    Inherits NormeLor.Any
    ''' <summary>
    ''' Sets the kind name "tvkk"; as with the other classes, the slot positions are left at 0 until
    ''' Initialize_slotindex runs.
    ''' </summary>
    Public Sub New()
        S10classname = "tvkk"
    End Sub

    ''' <summary>
    ''' Resolves all six tvkk names. A field added to the record only becomes reachable once it gets
    ''' a lookup line here, a shared index and a property, plus a matching property in
    ''' S10_Slots_tvkk.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_ktaar = ic.IndexByName("ktaar")
        slotindex_pargr = ic.IndexByName("pargr")
        slotindex_txtgr = ic.IndexByName("txtgr")
        slotindex_stgru = ic.IndexByName("stgru")
        slotindex_kale = ic.IndexByName("kale")
    End Sub

    Public Property mandt() As String
        Get
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property
    Friend Shared slotindex_mandt As Integer

    ''' <summary>
    ''' ktaar text for tvkk. Its position is cached in S10_tvkk.slotindex_ktaar, separate from
    ''' S10_vbka.slotindex_ktaar.
    ''' </summary>
    Public Property ktaar() As String
        Get
            Return ic.StringByIndex(slotindex_ktaar)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ktaar) = value
        End Set
    End Property
    Friend Shared slotindex_ktaar As Integer

    Public Property pargr() As String
        Get
            Return ic.StringByIndex(slotindex_pargr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_pargr) = value
        End Set
    End Property
    Friend Shared slotindex_pargr As Integer

    Public Property txtgr() As String
        Get
            Return ic.StringByIndex(slotindex_txtgr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_txtgr) = value
        End Set
    End Property
    Friend Shared slotindex_txtgr As Integer

    Public Property stgru() As String
        Get
            Return ic.StringByIndex(slotindex_stgru)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_stgru) = value
        End Set
    End Property
    Friend Shared slotindex_stgru As Integer

    ''' <summary>
    ''' kale is read and written as a plain string at the cached position, like the other tvkk
    ''' fields.
    ''' </summary>
    Public Property kale() As String
        Get
            Return ic.StringByIndex(slotindex_kale)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kale) = value
        End Set
    End Property
    ''' <summary>
    ''' The last of the six tvkk positions. It is Friend so that the slot view can reach it.
    ''' </summary>
    Friend Shared slotindex_kale As Integer

    ''' <summary>
    ''' Returns a new S10_Slots_tvkk over the same record.
    ''' </summary>
    Public Function Slot() As S10_Slots_tvkk
        Return New S10_Slots_tvkk(ic)
    End Function

End Class

''' <summary>
''' Slot view with all six tvkk fields, each positioned by S10_tvkk's shared indexes.
''' </summary>
Public Class S10_Slots_tvkk
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvkk.slotindex_mandt)
        End Get
    End Property

    ''' <summary>
    ''' Returns the slot at S10_tvkk.slotindex_ktaar, not S10_vbka's.
    ''' </summary>
    Public ReadOnly Property ktaar() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvkk.slotindex_ktaar)
        End Get
    End Property

    Public ReadOnly Property pargr() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvkk.slotindex_pargr)
        End Get
    End Property

    Public ReadOnly Property txtgr() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvkk.slotindex_txtgr)
        End Get
    End Property

    Public ReadOnly Property stgru() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvkk.slotindex_stgru)
        End Get
    End Property

    Public ReadOnly Property kale() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvkk.slotindex_kale)
        End Get
    End Property

End Class


''' <summary>
''' vbka record with 23 fields. It is the only class here with non-string fields: ktabg and ktaen go
''' through DateByIndex.
''' </summary>
Public Class S10_vbka
    Inherits NormeLor.Any
    ''' <summary>
    ''' Sets the kind name "vbka"; no positions are resolved until Initialize_slotindex runs.
    ''' </summary>
    Public Sub New()
        S10classname = "vbka"
    End Sub

    ''' <summary>
    ''' Resolves all 23 vbka names into separate shared fields. kta03 to kta10 and ktaar get
    ''' positions of their own here, whatever the tvc classes and S10_tvkk have cached.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_vbeln = ic.IndexByName("vbeln")
        slotindex_ktabg = ic.IndexByName("ktabg")
        slotindex_ktaen = ic.IndexByName("ktaen")
        slotindex_ktabt = ic.IndexByName("ktabt")
        slotindex_ktaet = ic.IndexByName("ktaet")
        slotindex_ktaar = ic.IndexByName("ktaar")
        slotindex_ktagr = ic.IndexByName("ktagr")
        slotindex_ktast = ic.IndexByName("ktast")
        slotindex_ktaer = ic.IndexByName("ktaer")
        slotindex_ktaeb = ic.IndexByName("ktaeb")
        slotindex_ktext = ic.IndexByName("ktext")
        slotindex_kta01 = ic.IndexByName("kta01")
        slotindex_kta02 = ic.IndexByName("kta02")
        slotindex_kta03 = ic.IndexByName("kta03")
        slotindex_kta04 = ic.IndexByName("kta04")
        slotindex_kta05 = ic.IndexByName("kta05")
        slotindex_kta06 = ic.IndexByName("kta06")
        slotindex_kta07 = ic.IndexByName("kta07")
        slotindex_kta08 = ic.IndexByName("kta08")
        slotindex_kta09 = ic.IndexByName("kta09")
        slotindex_kta10 = ic.IndexByName("kta10")
        slotindex_kunnr = ic.IndexByName("kunnr")
        slotindex_attributes_html = ic.IndexByName("attributes_html")
    End Sub

    ''' <summary>
    ''' vbeln is stored and returned as a string; this class does no formatting or padding.
    ''' </summary>
    Public Property vbeln() As String
        Get
            Return ic.StringByIndex(slotindex_vbeln)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vbeln) = value
        End Set
    End Property
    Friend Shared slotindex_vbeln As Integer

    ''' <summary>
    ''' Uses DateByIndex, so the value passes as a VB Date rather than text. What an unset slot
    ''' yields is decided by ic, not by this class.
    ''' </summary>
    Public Property ktabg() As Date
        Get
            Return ic.DateByIndex(slotindex_ktabg)
        End Get
        Set(ByVal value As Date)
            ic.DateByIndex(slotindex_ktabg) = value
        End Set
    End Property
    ''' <summary>
    ''' Position of the first Date field. Before initialization it is 0, the same position as vbeln,
    ''' whose accessor is string-typed.
    ''' </summary>
    Friend Shared slotindex_ktabg As Integer

    ''' <summary>
    ''' Second Date field, handled the same way as ktabg through DateByIndex.
    ''' </summary>
    Public Property ktaen() As Date
        Get
            Return ic.DateByIndex(slotindex_ktaen)
        End Get
        Set(ByVal value As Date)
            ic.DateByIndex(slotindex_ktaen) = value
        End Set
    End Property
    Friend Shared slotindex_ktaen As Integer

    Public Property ktabt() As String
        Get
            Return ic.StringByIndex(slotindex_ktabt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ktabt) = value
        End Set
    End Property
    Friend Shared slotindex_ktabt As Integer

    Public Property ktaet() As String
        Get
            Return ic.StringByIndex(slotindex_ktaet)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ktaet) = value
        End Set
    End Property
    Friend Shared slotindex_ktaet As Integer

    Public Property ktaar() As String
        Get
            Return ic.StringByIndex(slotindex_ktaar)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ktaar) = value
        End Set
    End Property
    Friend Shared slotindex_ktaar As Integer

    Public Property ktagr() As String
        Get
            Return ic.StringByIndex(slotindex_ktagr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ktagr) = value
        End Set
    End Property
    Friend Shared slotindex_ktagr As Integer

    Public Property ktast() As String
        Get
            Return ic.StringByIndex(slotindex_ktast)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ktast) = value
        End Set
    End Property
    Friend Shared slotindex_ktast As Integer

    Public Property ktaer() As String
        Get
            Return ic.StringByIndex(slotindex_ktaer)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ktaer) = value
        End Set
    End Property
    Friend Shared slotindex_ktaer As Integer

    Public Property ktaeb() As String
        Get
            Return ic.StringByIndex(slotindex_ktaeb)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ktaeb) = value
        End Set
    End Property
    Friend Shared slotindex_ktaeb As Integer

    Public Property ktext() As String
        Get
            Return ic.StringByIndex(slotindex_ktext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ktext) = value
        End Set
    End Property
    Friend Shared slotindex_ktext As Integer

    ''' <summary>
    ''' kta01 and kta02 appear only in this class; no class in this file has a field with either
    ''' name.
    ''' </summary>
    Public Property kta01() As String
        Get
            Return ic.StringByIndex(slotindex_kta01)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kta01) = value
        End Set
    End Property
    Friend Shared slotindex_kta01 As Integer

    Public Property kta02() As String
        Get
            Return ic.StringByIndex(slotindex_kta02)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kta02) = value
        End Set
    End Property
    Friend Shared slotindex_kta02 As Integer

    ''' <summary>
    ''' Has the same name as S10_tvcct.kta03, but is read here through vbka's own cached position.
    ''' </summary>
    Public Property kta03() As String
        Get
            Return ic.StringByIndex(slotindex_kta03)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kta03) = value
        End Set
    End Property
    Friend Shared slotindex_kta03 As Integer

    Public Property kta04() As String
        Get
            Return ic.StringByIndex(slotindex_kta04)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kta04) = value
        End Set
    End Property
    Friend Shared slotindex_kta04 As Integer

    Public Property kta05() As String
        Get
            Return ic.StringByIndex(slotindex_kta05)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kta05) = value
        End Set
    End Property
    Friend Shared slotindex_kta05 As Integer

    Public Property kta06() As String
        Get
            Return ic.StringByIndex(slotindex_kta06)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kta06) = value
        End Set
    End Property
    Friend Shared slotindex_kta06 As Integer

    Public Property kta07() As String
        Get
            Return ic.StringByIndex(slotindex_kta07)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kta07) = value
        End Set
    End Property
    Friend Shared slotindex_kta07 As Integer

    Public Property kta08() As String
        Get
            Return ic.StringByIndex(slotindex_kta08)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kta08) = value
        End Set
    End Property
    Friend Shared slotindex_kta08 As Integer

    Public Property kta09() As String
        Get
            Return ic.StringByIndex(slotindex_kta09)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kta09) = value
        End Set
    End Property
    Friend Shared slotindex_kta09 As Integer

    Public Property kta10() As String
        Get
            Return ic.StringByIndex(slotindex_kta10)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kta10) = value
        End Set
    End Property
    Friend Shared slotindex_kta10 As Integer

    ''' <summary>
    ''' kunnr is accessed as a string at its cached position.
    ''' </summary>
    Public Property kunnr() As String
        Get
            Return ic.StringByIndex(slotindex_kunnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kunnr) = value
        End Set
    End Property
    Friend Shared slotindex_kunnr As Integer

    ''' <summary>
    ''' Returned as is from StringByIndex; this class does no HTML encoding or checking in either
    ''' direction.
    ''' </summary>
    Public Property attributes_html() As String
        Get
            Return ic.StringByIndex(slotindex_attributes_html)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_attributes_html) = value
        End Set
    End Property
    Friend Shared slotindex_attributes_html As Integer

    ''' <summary>
    ''' Returns a new S10_Slots_vbka over the same record; it exposes all 23 fields as slots.
    ''' </summary>
    Public Function Slot() As S10_Slots_vbka
        Return New S10_Slots_vbka(ic)
    End Function

End Class

''' <summary>
''' Slot view for vbka records. Every property returns a NormeLor.Slot, including those for the two
''' Date fields.
''' </summary>
Public Class S10_Slots_vbka
    Public ic As NormeLor.SmaragdObject
    ''' <summary>
    ''' Stores the record reference without a check; the positions come from S10_vbka at each
    ''' property read.
    ''' </summary>
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    Public ReadOnly Property vbeln() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_vbka.slotindex_vbeln)
        End Get
    End Property

    ''' <summary>
    ''' The slot for ktabg is returned as a generic NormeLor.Slot. The Date typing of S10_vbka.ktabg
    ''' does not apply at this level.
    ''' </summary>
    Public ReadOnly Property ktabg() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_vbka.slotindex_ktabg)
        End Get
    End Property

    ''' <summary>
    ''' Like ktabg, this returns the untyped slot; the Date conversion is done only by
    ''' S10_vbka.ktaen.
    ''' </summary>
    Public ReadOnly Property ktaen() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_vbka.slotindex_ktaen)
        End Get
    End Property

    Public ReadOnly Property ktabt() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_vbka.slotindex_ktabt)
        End Get
    End Property

    Public ReadOnly Property ktaet() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_vbka.slotindex_ktaet)
        End Get
    End Property

    Public ReadOnly Property ktaar() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_vbka.slotindex_ktaar)
        End Get
    End Property

    Public ReadOnly Property ktagr() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_vbka.slotindex_ktagr)
        End Get
    End Property

    Public ReadOnly Property ktast() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_vbka.slotindex_ktast)
        End Get
    End Property

    Public ReadOnly Property ktaer() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_vbka.slotindex_ktaer)
        End Get
    End Property

    Public ReadOnly Property ktaeb() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_vbka.slotindex_ktaeb)
        End Get
    End Property

    Public ReadOnly Property ktext() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_vbka.slotindex_ktext)
        End Get
    End Property

    ''' <summary>
    ''' Returns the slot at S10_vbka.slotindex_kta01.
    ''' </summary>
    Public ReadOnly Property kta01() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_vbka.slotindex_kta01)
        End Get
    End Property

    Public ReadOnly Property kta02() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_vbka.slotindex_kta02)
        End Get
    End Property

    Public ReadOnly Property kta03() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_vbka.slotindex_kta03)
        End Get
    End Property

    Public ReadOnly Property kta04() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_vbka.slotindex_kta04)
        End Get
    End Property

    Public ReadOnly Property kta05() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_vbka.slotindex_kta05)
        End Get
    End Property

    Public ReadOnly Property kta06() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_vbka.slotindex_kta06)
        End Get
    End Property

    Public ReadOnly Property kta07() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_vbka.slotindex_kta07)
        End Get
    End Property

    Public ReadOnly Property kta08() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_vbka.slotindex_kta08)
        End Get
    End Property

    Public ReadOnly Property kta09() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_vbka.slotindex_kta09)
        End Get
    End Property

    Public ReadOnly Property kta10() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_vbka.slotindex_kta10)
        End Get
    End Property

    ''' <summary>
    ''' Returns the slot at S10_vbka.slotindex_kunnr.
    ''' </summary>
    Public ReadOnly Property kunnr() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_vbka.slotindex_kunnr)
        End Get
    End Property

    ''' <summary>
    ''' Returns the slot at S10_vbka.slotindex_attributes_html. This is the last of the 23 vbka
    ''' slots, in the same order as Initialize_slotindex.
    ''' </summary>
    Public ReadOnly Property attributes_html() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_vbka.slotindex_attributes_html)
        End Get
    End Property

End Class
