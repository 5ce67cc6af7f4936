' Typed wrappers for a set of named record classes. Each S10_ data class does three things. Its
' constructor sets S10classname. Initialize_slotindex looks up its field names once through
' ic.IndexByName and stores the positions in Shared Integer fields. Its properties then read and
' write values at those positions through typed ByIndex calls. Slot() returns an S10_Slots_
' companion built on the same ic, whose read-only properties return the NormeLor.Slot at the same
' positions by reading the data class's Friend Shared indices. Because the indices are Shared and
' default to 0, Initialize_slotindex must run before either view is read, and one call sets the
' positions for every instance of that class.
Imports NormeLor

#Disable Warning BC42016 ' Implizite Konvertierung von "Object" nach "String".

''' <summary>
''' Slot view that keeps no index of its own. Each of its five properties asks ic for the slot at
''' the position held in the matching S10_t356_t.slotindex_ field, so the result follows whatever
''' that shared field holds at the moment of the call.
''' </summary>
Public Class S10_Slots_t356_t
    ''' <summary>
    ''' Public and writable, so a caller can swap the reference after construction. Later property
    ''' reads then go to the new ic but still use the same shared positions.
    ''' </summary>
    Public ic As SmaragdObject
    ''' <summary>
    ''' Only stores the reference and does no lookup. The view can be built before or after the
    ''' indices are resolved, but its properties give the intended slots only after that.
    ''' </summary>
    Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    ReadOnly Property mandt As NormeLor.Slot
        Get
            ' If S10_t356_t's slotindex fields were never set, they all still hold the Integer
            ' default 0. In that case mandt, spras, artpr, priok and priokx all ask for position
            ' 0.
            Return ic.SlotByIndex(S10_t356_t.slotindex_mandt)
        End Get
    End Property
    ReadOnly Property spras As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_t356_t.slotindex_spras)
        End Get
    End Property
    ReadOnly Property artpr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_t356_t.slotindex_artpr)
        End Get
    End Property
    ReadOnly Property priok As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_t356_t.slotindex_priok)
        End Get
    End Property
    ''' <summary>
    ''' priokx has its own shared index separate from priok. Both are looked up by name, so neither
    ''' position is derived from the other.
    ''' </summary>
    ReadOnly Property priokx As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_t356_t.slotindex_priokx)
        End Get
    End Property
End Class

''' <summary>
''' Data view over a record of class "t502t" with four String fields, each read and written at a
''' position resolved by name.
''' </summary>
Public Class S10_t502t
    Inherits NormeLor.Any

    ''' <summary>
    ''' Only sets the class name. It does not call Initialize_slotindex, so a new instance uses
    ''' whatever positions an earlier call left in the shared fields, or 0 for all if there was
    ''' none.
    ''' </summary>
    Sub New()
        S10classname = "t502t"
    End Sub

    ''' <summary>
    ''' Friend Shared gives one value per class, shared by all instances and readable by
    ''' S10_Slots_t502t. That is how the slot view reaches the positions without its own lookup.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_sprsl As Integer
    Friend Shared slotindex_famst As Integer
    Friend Shared slotindex_ftext As Integer

    ''' <summary>
    ''' Overwrites all four shared positions with what this instance's ic reports for each name. A
    ''' call on any one instance changes the positions every other instance uses, so those instances
    ''' must lay out the names the same way.
    ''' </summary>
    Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_sprsl = ic.IndexByName("sprsl")
        slotindex_famst = ic.IndexByName("famst")
        slotindex_ftext = ic.IndexByName("ftext")
    End Sub

    ''' <summary>
    ''' Getter and setter use the same index, so a value set here reads back from the same position.
    ''' Slot().mandt returns the slot object for that same position.
    ''' </summary>
    Public Property mandt As String
        Get
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property

    Public Property sprsl As String
        Get
            Return ic.StringByIndex(slotindex_sprsl)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_sprsl) = value
        End Set
    End Property

    ''' <summary>
    ''' For example, if IndexByName returned 0, 1, 2 and 3 for mandt, sprsl, famst and ftext, then
    ''' famst would read and write position 2 and Slot().famst would return the slot at 2.
    ''' </summary>
    Public Property famst As String
        Get
            Return ic.StringByIndex(slotindex_famst)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_famst) = value
        End Set
    End Property

    Public Property ftext As String
        Get
            Return ic.StringByIndex(slotindex_ftext)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_ftext) = value
        End Set
    End Property
    ''' <summary>
    ''' Builds a new S10_Slots_t502t on every call, around this instance's ic. Two calls give two
    ''' view objects that address the same positions.
    ''' </summary>
    Function Slot() As S10_Slots_t502t
        Return New S10_Slots_t502t(ic)
    End Function
End Class

''' <summary>
''' Slot view for S10_t502t. Its four properties each call SlotByIndex with the matching S10_t502t
''' shared index, so they depend on S10_t502t.Initialize_slotindex having run.
''' </summary>
Public Class S10_Slots_t502t
    Public ic As SmaragdObject
    Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    ReadOnly Property mandt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_t502t.slotindex_mandt)
        End Get
    End Property
    ReadOnly Property sprsl As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_t502t.slotindex_sprsl)
        End Get
    End Property
    ReadOnly Property famst As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_t502t.slotindex_famst)
        End Get
    End Property
    ReadOnly Property ftext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_t502t.slotindex_ftext)
        End Get
    End Property
End Class

''' <summary>
''' Data view for class "t685t" with six String fields. It follows the same pattern of name lookup
''' once, then access by position.
''' </summary>
Public Class S10_t685t
    Inherits NormeLor.Any

    ''' <summary>
    ''' Sets only the class name. The six positions are resolved separately, by
    ''' Initialize_slotindex.
    ''' </summary>
    Sub New()
        S10classname = "t685t"
    End Sub

    ''' <summary>
    ''' Six shared positions, one per field. They are read both by the properties below and by
    ''' S10_Slots_t685t.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_kvewe As Integer
    Friend Shared slotindex_kappl As Integer
    Friend Shared slotindex_kschl As Integer
    Friend Shared slotindex_vtext As Integer

    ''' <summary>
    ''' Each lookup is independent, so their order here does not matter; what matters is that all
    ''' six finish before any property is used. If the names sit at positions 0 to 5 in the order
    ''' called, vtext ends up as 5.
    ''' </summary>
    Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_kvewe = ic.IndexByName("kvewe")
        slotindex_kappl = ic.IndexByName("kappl")
        slotindex_kschl = ic.IndexByName("kschl")
        slotindex_vtext = ic.IndexByName("vtext")
    End Sub

    Public Property mandt As String
        Get
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property

    Public Property spras As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property

    ''' <summary>
    ''' kvewe, kappl and kschl are stored and returned as plain strings. This class applies no check
    ''' or format to any of them.
    ''' </summary>
    Public Property kvewe As String
        Get
            Return ic.StringByIndex(slotindex_kvewe)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kvewe) = value
        End Set
    End Property

    Public Property kappl As String
        Get
            Return ic.StringByIndex(slotindex_kappl)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kappl) = value
        End Set
    End Property

    Public Property kschl As String
        Get
            Return ic.StringByIndex(slotindex_kschl)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kschl) = value
        End Set
    End Property

    Public Property vtext As String
        Get
            Return ic.StringByIndex(slotindex_vtext)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_vtext) = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a fresh S10_Slots_t685t built on the same ic, giving slot objects instead of string
    ''' values for the same six positions.
    ''' </summary>
    Function Slot() As S10_Slots_t685t
        Return New S10_Slots_t685t(ic)
    End Function
End Class

''' <summary>
''' Slot view for S10_t685t. Its six read-only properties mirror the data class's fields one to one
''' through its shared indices.
''' </summary>
Public Class S10_Slots_t685t
    Public ic As SmaragdObject
    Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    ReadOnly Property mandt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_t685t.slotindex_mandt)
        End Get
    End Property
    ReadOnly Property spras As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_t685t.slotindex_spras)
        End Get
    End Property
    ReadOnly Property kvewe As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_t685t.slotindex_kvewe)
        End Get
    End Property
    ReadOnly Property kappl As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_t685t.slotindex_kappl)
        End Get
    End Property
    ReadOnly Property kschl As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_t685t.slotindex_kschl)
        End Get
    End Property
    ReadOnly Property vtext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_t685t.slotindex_vtext)
        End Get
    End Property
End Class

''' <summary>
''' Data view for class "tb027t" with three String fields. It has no mandt field, so its index set
''' starts with spras.
''' </summary>
Public Class S10_tb027t
    Inherits NormeLor.Any

    ''' <summary>
    ''' Sets only the class name. The positions come from Initialize_slotindex.
    ''' </summary>
    Sub New()
        S10classname = "tb027t"
    End Sub

    ''' <summary>
    ''' Shared per class: S10_tb027t keeps its own spras index, separate from the spras index of any
    ''' other class here.
    ''' </summary>
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_marst As Integer
    Friend Shared slotindex_bez20 As Integer

    ''' <summary>
    ''' Resolves three names. bez20 is a separate lookup from the bez20 of S10_tb911, S10_tb915 or
    ''' S10_tb917, so each class must be initialized on its own.
    ''' </summary>
    Sub Initialize_slotindex()
        slotindex_spras = ic.IndexByName("spras")
        slotindex_marst = ic.IndexByName("marst")
        slotindex_bez20 = ic.IndexByName("bez20")
    End Sub

    ''' <summary>
    ''' Before Initialize_slotindex runs, this index and the other two are all 0, so spras, marst
    ''' and bez20 would read and write the same position.
    ''' </summary>
    Public Property spras As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property

    Public Property marst As String
        Get
            Return ic.StringByIndex(slotindex_marst)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_marst) = value
        End Set
    End Property

    Public Property bez20 As String
        Get
            Return ic.StringByIndex(slotindex_bez20)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_bez20) = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a new S10_Slots_tb027t on the same ic.
    ''' </summary>
    Function Slot() As S10_Slots_tb027t
        Return New S10_Slots_tb027t(ic)
    End Function
End Class

''' <summary>
''' Slot view for S10_tb027t. Its three properties read that class's shared indices.
''' </summary>
Public Class S10_Slots_tb027t
    Public ic As SmaragdObject
    Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    ReadOnly Property spras As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tb027t.slotindex_spras)
        End Get
    End Property
    ReadOnly Property marst As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tb027t.slotindex_marst)
        End Get
    End Property
    ReadOnly Property bez20 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tb027t.slotindex_bez20)
        End Get
    End Property
End Class

''' <summary>
''' Data view for class "tb038b" with six String fields. Its first field is named client rather than
''' mandt.
''' </summary>
Public Class S10_tb038b
    Inherits NormeLor.Any

    ''' <summary>
    ''' Sets only the class name.
    ''' </summary>
    Sub New()
        S10classname = "tb038b"
    End Sub

    ''' <summary>
    ''' Six shared positions. ind_sector and text_short keep their underscores as the names passed
    ''' to IndexByName.
    ''' </summary>
    Friend Shared slotindex_client As Integer
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_istype As Integer
    Friend Shared slotindex_ind_sector As Integer
    Friend Shared slotindex_text As Integer
    Friend Shared slotindex_text_short As Integer

    ''' <summary>
    ''' Each string here must match the field name the ic knows. A name that resolves to an
    ''' unexpected position would make the matching property read and write that position instead.
    ''' </summary>
    Sub Initialize_slotindex()
        slotindex_client = ic.IndexByName("client")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_istype = ic.IndexByName("istype")
        slotindex_ind_sector = ic.IndexByName("ind_sector")
        slotindex_text = ic.IndexByName("text")
        slotindex_text_short = ic.IndexByName("text_short")
    End Sub

    Public Property client As String
        Get
            Return ic.StringByIndex(slotindex_client)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_client) = value
        End Set
    End Property

    Public Property spras As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property

    Public Property istype As String
        Get
            Return ic.StringByIndex(slotindex_istype)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_istype) = value
        End Set
    End Property

    Public Property ind_sector As String
        Get
            Return ic.StringByIndex(slotindex_ind_sector)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_ind_sector) = value
        End Set
    End Property

    ''' <summary>
    ''' text and text_short are separate positions, so setting one leaves the other unchanged.
    ''' Nothing in this class keeps them consistent.
    ''' </summary>
    Public Property text As String
        Get
            Return ic.StringByIndex(slotindex_text)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_text) = value
        End Set
    End Property

    Public Property text_short As String
        Get
            Return ic.StringByIndex(slotindex_text_short)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_text_short) = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a new S10_Slots_tb038b on the same ic.
    ''' </summary>
    Function Slot() As S10_Slots_tb038b
        Return New S10_Slots_tb038b(ic)
    End Function
End Class

''' <summary>
''' Slot view for S10_tb038b. It has six properties, one per shared index of that class.
''' </summary>
Public Class S10_Slots_tb038b
    Public ic As SmaragdObject
    Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    ReadOnly Property client As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tb038b.slotindex_client)
        End Get
    End Property
    ReadOnly Property spras As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tb038b.slotindex_spras)
        End Get
    End Property
    ReadOnly Property istype As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tb038b.slotindex_istype)
        End Get
    End Property
    ReadOnly Property ind_sector As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tb038b.slotindex_ind_sector)
        End Get
    End Property
    ReadOnly Property text As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tb038b.slotindex_text)
        End Get
    End Property
    ReadOnly Property text_short As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tb038b.slotindex_text_short)
        End Get
    End Property
End Class

''' <summary>
''' Data view for class "tb911" with three String fields: spras, abtnr and bez20. It has the same
''' shape as S10_tb913, S10_tb915 and S10_tb917, apart from the middle field.
''' </summary>
Public Class S10_tb911
    Inherits NormeLor.Any

    ''' <summary>
    ''' Sets only the class name.
    ''' </summary>
    Sub New()
        S10classname = "tb911"
    End Sub

    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_abtnr As Integer
    Friend Shared slotindex_bez20 As Integer

    ''' <summary>
    ''' Looks up three names on this instance's ic and writes them into the class-wide shared
    ''' fields.
    ''' </summary>
    Sub Initialize_slotindex()
        slotindex_spras = ic.IndexByName("spras")
        slotindex_abtnr = ic.IndexByName("abtnr")
        slotindex_bez20 = ic.IndexByName("bez20")
    End Sub

    Public Property spras As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property

    ''' <summary>
    ''' abtnr is held as a String, so any leading zeros or padding the ic stores are returned
    ''' unchanged.
    ''' </summary>
    Public Property abtnr As String
        Get
            Return ic.StringByIndex(slotindex_abtnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_abtnr) = value
        End Set
    End Property

    Public Property bez20 As String
        Get
            Return ic.StringByIndex(slotindex_bez20)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_bez20) = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a new S10_Slots_tb911 on the same ic.
    ''' </summary>
    Function Slot() As S10_Slots_tb911
        Return New S10_Slots_tb911(ic)
    End Function
End Class

''' <summary>
''' Slot view for S10_tb911. It reads that class's three shared indices.
''' </summary>
Public Class S10_Slots_tb911
    Public ic As SmaragdObject
    Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    ReadOnly Property spras As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tb911.slotindex_spras)
        End Get
    End Property
    ReadOnly Property abtnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tb911.slotindex_abtnr)
        End Get
    End Property
    ReadOnly Property bez20 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tb911.slotindex_bez20)
        End Get
    End Property
End Class

''' <summary>
''' Data view for class "tb913" with spras, pafkt and bez30. Its text field is bez30, not bez20 as
''' in the neighbouring classes.
''' </summary>
Public Class S10_tb913
    Inherits NormeLor.Any

    ''' <summary>
    ''' Sets only the class name.
    ''' </summary>
    Sub New()
        S10classname = "tb913"
    End Sub

    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_pafkt As Integer
    Friend Shared slotindex_bez30 As Integer

    ''' <summary>
    ''' Resolves the three positions for all S10_tb913 instances at once.
    ''' </summary>
    Sub Initialize_slotindex()
        slotindex_spras = ic.IndexByName("spras")
        slotindex_pafkt = ic.IndexByName("pafkt")
        slotindex_bez30 = ic.IndexByName("bez30")
    End Sub

    Public Property spras As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property

    Public Property pafkt As String
        Get
            Return ic.StringByIndex(slotindex_pafkt)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_pafkt) = value
        End Set
    End Property

    Public Property bez30 As String
        Get
            Return ic.StringByIndex(slotindex_bez30)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_bez30) = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a new S10_Slots_tb913 on the same ic.
    ''' </summary>
    Function Slot() As S10_Slots_tb913
        Return New S10_Slots_tb913(ic)
    End Function
End Class

''' <summary>
''' Slot view for S10_tb913. It reads that class's three shared indices.
''' </summary>
Public Class S10_Slots_tb913
    Public ic As SmaragdObject
    Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    ReadOnly Property spras As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tb913.slotindex_spras)
        End Get
    End Property
    ReadOnly Property pafkt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tb913.slotindex_pafkt)
        End Get
    End Property
    ReadOnly Property bez30 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tb913.slotindex_bez30)
        End Get
    End Property
End Class

''' <summary>
''' Data view for class "tb915" with spras, paauth and bez20, all held as strings.
''' </summary>
Public Class S10_tb915
    Inherits NormeLor.Any

    ''' <summary>
    ''' Sets only the class name.
    ''' </summary>
    Sub New()
        S10classname = "tb915"
    End Sub

    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_paauth As Integer
    Friend Shared slotindex_bez20 As Integer

    ''' <summary>
    ''' Resolves the three positions for all S10_tb915 instances.
    ''' </summary>
    Sub Initialize_slotindex()
        slotindex_spras = ic.IndexByName("spras")
        slotindex_paauth = ic.IndexByName("paauth")
        slotindex_bez20 = ic.IndexByName("bez20")
    End Sub

    Public Property spras As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property

    Public Property paauth As String
        Get
            Return ic.StringByIndex(slotindex_paauth)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_paauth) = value
        End Set
    End Property

    Public Property bez20 As String
        Get
            Return ic.StringByIndex(slotindex_bez20)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_bez20) = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a new S10_Slots_tb915 on the same ic.
    ''' </summary>
    Function Slot() As S10_Slots_tb915
        Return New S10_Slots_tb915(ic)
    End Function
End Class

''' <summary>
''' Slot view for S10_tb915. It reads that class's three shared indices.
''' </summary>
Public Class S10_Slots_tb915
    Public ic As SmaragdObject
    Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    ReadOnly Property spras As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tb915.slotindex_spras)
        End Get
    End Property
    ReadOnly Property paauth As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tb915.slotindex_paauth)
        End Get
    End Property
    ReadOnly Property bez20 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tb915.slotindex_bez20)
        End Get
    End Property
End Class

''' <summary>
''' Data view for class "tb917" with spras, pavip and bez20, all held as strings.
''' </summary>
Public Class S10_tb917
    Inherits NormeLor.Any

    ''' <summary>
    ''' Sets only the class name.
    ''' </summary>
    Sub New()
        S10classname = "tb917"
    End Sub

    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_pavip As Integer
    Friend Shared slotindex_bez20 As Integer

    ''' <summary>
    ''' Resolves the three positions for all S10_tb917 instances.
    ''' </summary>
    Sub Initialize_slotindex()
        slotindex_spras = ic.IndexByName("spras")
        slotindex_pavip = ic.IndexByName("pavip")
        slotindex_bez20 = ic.IndexByName("bez20")
    End Sub

    Public Property spras As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property

    Public Property pavip As String
        Get
            Return ic.StringByIndex(slotindex_pavip)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_pavip) = value
        End Set
    End Property

    Public Property bez20 As String
        Get
            Return ic.StringByIndex(slotindex_bez20)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_bez20) = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a new S10_Slots_tb917 on the same ic.
    ''' </summary>
    Function Slot() As S10_Slots_tb917
        Return New S10_Slots_tb917(ic)
    End Function
End Class

''' <summary>
''' Slot view for S10_tb917. It reads that class's three shared indices.
''' </summary>
Public Class S10_Slots_tb917
    Public ic As SmaragdObject
    Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    ReadOnly Property spras As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tb917.slotindex_spras)
        End Get
    End Property
    ReadOnly Property pavip As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tb917.slotindex_pavip)
        End Get
    End Property
    ReadOnly Property bez20 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tb917.slotindex_bez20)
        End Get
    End Property
End Class

''' <summary>
''' Data view for class "tbmot" with two String fields, mandt and bemot.
''' </summary>
Public Class S10_tbmot
    Inherits NormeLor.Any

    ''' <summary>
    ''' Sets only the class name.
    ''' </summary>
    Sub New()
        S10classname = "tbmot"
    End Sub

    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_bemot As Integer

    ''' <summary>
    ''' Only two lookups. Until this runs, mandt and bemot both use position 0.
    ''' </summary>
    Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_bemot = ic.IndexByName("bemot")
    End Sub

    Public Property mandt As String
        Get
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property

    Public Property bemot As String
        Get
            Return ic.StringByIndex(slotindex_bemot)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_bemot) = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a new S10_Slots_tbmot on the same ic.
    ''' </summary>
    Function Slot() As S10_Slots_tbmot
        Return New S10_Slots_tbmot(ic)
    End Function
End Class

''' <summary>
''' Slot view for S10_tbmot. It reads that class's two shared indices.
''' </summary>
Public Class S10_Slots_tbmot
    Public ic As SmaragdObject
    Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    ReadOnly Property mandt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tbmot.slotindex_mandt)
        End Get
    End Property
    ReadOnly Property bemot As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tbmot.slotindex_bemot)
        End Get
    End Property
End Class

''' <summary>
''' Data view for class "tbmotx". It has the tbmot fields plus spras and bemot_txt.
''' </summary>
Public Class S10_tbmotx
    Inherits NormeLor.Any

    ''' <summary>
    ''' Sets only the class name.
    ''' </summary>
    Sub New()
        S10classname = "tbmotx"
    End Sub

    ''' <summary>
    ''' These fields belong to S10_tbmotx alone. Initializing S10_tbmot does not set them, even
    ''' though both classes have mandt and bemot.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_bemot As Integer
    Friend Shared slotindex_bemot_txt As Integer

    ''' <summary>
    ''' Resolves four names. bemot and bemot_txt are distinct names and get separate positions.
    ''' </summary>
    Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_bemot = ic.IndexByName("bemot")
        slotindex_bemot_txt = ic.IndexByName("bemot_txt")
    End Sub

    Public Property mandt As String
        Get
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property

    Public Property spras As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property

    Public Property bemot As String
        Get
            Return ic.StringByIndex(slotindex_bemot)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_bemot) = value
        End Set
    End Property

    Public Property bemot_txt As String
        Get
            Return ic.StringByIndex(slotindex_bemot_txt)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_bemot_txt) = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a new S10_Slots_tbmotx on the same ic.
    ''' </summary>
    Function Slot() As S10_Slots_tbmotx
        Return New S10_Slots_tbmotx(ic)
    End Function
End Class

''' <summary>
''' Slot view for S10_tbmotx. It reads that class's four shared indices.
''' </summary>
Public Class S10_Slots_tbmotx
    Public ic As SmaragdObject
    Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    ReadOnly Property mandt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tbmotx.slotindex_mandt)
        End Get
    End Property
    ReadOnly Property spras As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tbmotx.slotindex_spras)
        End Get
    End Property
    ReadOnly Property bemot As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tbmotx.slotindex_bemot)
        End Get
    End Property
    ReadOnly Property bemot_txt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tbmotx.slotindex_bemot_txt)
        End Get
    End Property
End Class

''' <summary>
''' Data view for class "tbrct" with spras, braco and vtext as strings.
''' </summary>
Public Class S10_tbrct
    Inherits NormeLor.Any

    ''' <summary>
    ''' Sets only the class name.
    ''' </summary>
    Sub New()
        S10classname = "tbrct"
    End Sub

    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_braco As Integer
    Friend Shared slotindex_vtext As Integer

    ''' <summary>
    ''' Resolves three positions. vtext here is separate from the vtext index of S10_t685t.
    ''' </summary>
    Sub Initialize_slotindex()
        slotindex_spras = ic.IndexByName("spras")
        slotindex_braco = ic.IndexByName("braco")
        slotindex_vtext = ic.IndexByName("vtext")
    End Sub

    Public Property spras As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property

    Public Property braco As String
        Get
            Return ic.StringByIndex(slotindex_braco)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_braco) = value
        End Set
    End Property

    Public Property vtext As String
        Get
            Return ic.StringByIndex(slotindex_vtext)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_vtext) = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a new S10_Slots_tbrct on the same ic.
    ''' </summary>
    Function Slot() As S10_Slots_tbrct
        Return New S10_Slots_tbrct(ic)
    End Function
End Class

''' <summary>
''' Slot view for S10_tbrct. It reads that class's three shared indices.
''' </summary>
Public Class S10_Slots_tbrct
    Public ic As SmaragdObject
    Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    ReadOnly Property spras As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tbrct.slotindex_spras)
        End Get
    End Property
    ReadOnly Property braco As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tbrct.slotindex_braco)
        End Get
    End Property
    ReadOnly Property vtext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tbrct.slotindex_vtext)
        End Get
    End Property
End Class

''' <summary>
''' Data view for class "tbslt" with five String fields, from mandt to ltext.
''' </summary>
Public Class S10_tbslt
    Inherits NormeLor.Any

    ''' <summary>
    ''' Sets only the class name.
    ''' </summary>
    Sub New()
        S10classname = "tbslt"
    End Sub

    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_bschl As Integer
    Friend Shared slotindex_umskz As Integer
    Friend Shared slotindex_ltext As Integer

    ''' <summary>
    ''' Resolves five positions for all S10_tbslt instances. ltext here is separate from the ltext
    ''' of S10_tfact.
    ''' </summary>
    Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_bschl = ic.IndexByName("bschl")
        slotindex_umskz = ic.IndexByName("umskz")
        slotindex_ltext = ic.IndexByName("ltext")
    End Sub

    Public Property mandt As String
        Get
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property

    Public Property spras As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property

    Public Property bschl As String
        Get
            Return ic.StringByIndex(slotindex_bschl)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_bschl) = value
        End Set
    End Property

    ''' <summary>
    ''' umskz is a plain String. An unset or blank value is returned as whatever StringByIndex
    ''' yields for that position.
    ''' </summary>
    Public Property umskz As String
        Get
            Return ic.StringByIndex(slotindex_umskz)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_umskz) = value
        End Set
    End Property

    Public Property ltext As String
        Get
            Return ic.StringByIndex(slotindex_ltext)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_ltext) = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a new S10_Slots_tbslt on the same ic.
    ''' </summary>
    Function Slot() As S10_Slots_tbslt
        Return New S10_Slots_tbslt(ic)
    End Function
End Class

''' <summary>
''' Slot view for S10_tbslt. It reads that class's five shared indices.
''' </summary>
Public Class S10_Slots_tbslt
    Public ic As SmaragdObject
    Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    ReadOnly Property mandt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tbslt.slotindex_mandt)
        End Get
    End Property
    ReadOnly Property spras As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tbslt.slotindex_spras)
        End Get
    End Property
    ReadOnly Property bschl As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tbslt.slotindex_bschl)
        End Get
    End Property
    ReadOnly Property umskz As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tbslt.slotindex_umskz)
        End Get
    End Property
    ReadOnly Property ltext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tbslt.slotindex_ltext)
        End Get
    End Property
End Class

''' <summary>
''' Data view for class "tfact" with ident, spras and ltext. Unlike most classes here, its first
''' field is ident.
''' </summary>
Public Class S10_tfact
    Inherits NormeLor.Any

    ''' <summary>
    ''' Sets only the class name.
    ''' </summary>
    Sub New()
        S10classname = "tfact"
    End Sub

    Friend Shared slotindex_ident As Integer
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_ltext As Integer

    ''' <summary>
    ''' Resolves three positions for all S10_tfact instances.
    ''' </summary>
    Sub Initialize_slotindex()
        slotindex_ident = ic.IndexByName("ident")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_ltext = ic.IndexByName("ltext")
    End Sub

    Public Property ident As String
        Get
            Return ic.StringByIndex(slotindex_ident)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_ident) = value
        End Set
    End Property

    Public Property spras As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property

    Public Property ltext As String
        Get
            Return ic.StringByIndex(slotindex_ltext)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_ltext) = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a new S10_Slots_tfact on the same ic.
    ''' </summary>
    Function Slot() As S10_Slots_tfact
        Return New S10_Slots_tfact(ic)
    End Function
End Class

''' <summary>
''' Slot view for S10_tfact. It reads that class's three shared indices.
''' </summary>
Public Class S10_Slots_tfact
    Public ic As SmaragdObject
    Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    ReadOnly Property ident As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tfact.slotindex_ident)
        End Get
    End Property
    ReadOnly Property spras As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tfact.slotindex_spras)
        End Get
    End Property
    ReadOnly Property ltext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tfact.slotindex_ltext)
        End Get
    End Property
End Class

''' <summary>
''' Data view for class "ticket" with sixteen fields. Unlike the other classes here, its fields mix
''' String, Date, Integer, Boolean and a user object, each reached through the matching typed
''' ByIndex call.
''' </summary>
Public Class S10_ticket
    Inherits NormeLor.Any

    ''' <summary>
    ''' Sets only the class name. The sixteen positions come from Initialize_slotindex.
    ''' </summary>
    Sub New()
        S10classname = "ticket"
    End Sub

    ''' <summary>
    ''' One shared position per field, sixteen in all. They must all be set before use, since any
    ''' left at 0 would point at the same position as the others.
    ''' </summary>
    Friend Shared slotindex_key As Integer
    Friend Shared slotindex_username As Integer
    Friend Shared slotindex_created As Integer
    Friend Shared slotindex_createdby As Integer
    Friend Shared slotindex_valid_until As Integer
    Friend Shared slotindex_valid_days As Integer
    Friend Shared slotindex_valid As Integer
    Friend Shared slotindex_valid_html As Integer
    Friend Shared slotindex_unvalid_reason As Integer
    Friend Shared slotindex_unvalid_reason_html As Integer
    Friend Shared slotindex_email As Integer
    Friend Shared slotindex_failed_attempts As Integer
    Friend Shared slotindex_locked As Integer
    Friend Shared slotindex_selected As Integer
    Friend Shared slotindex_select_html As Integer
    Friend Shared slotindex_myuser As Integer

    ''' <summary>
    ''' Overwrites all sixteen shared positions from this instance's ic. Calling it again on an
    ''' instance with a different layout would change the positions every ticket uses.
    ''' </summary>
    Sub Initialize_slotindex()
        slotindex_key = ic.IndexByName("key")
        slotindex_username = ic.IndexByName("username")
        slotindex_created = ic.IndexByName("created")
        slotindex_createdby = ic.IndexByName("createdby")
        slotindex_valid_until = ic.IndexByName("valid_until")
        slotindex_valid_days = ic.IndexByName("valid_days")
        slotindex_valid = ic.IndexByName("valid")
        slotindex_valid_html = ic.IndexByName("valid_html")
        slotindex_unvalid_reason = ic.IndexByName("unvalid_reason")
        slotindex_unvalid_reason_html = ic.IndexByName("unvalid_reason_html")
        slotindex_email = ic.IndexByName("email")
        slotindex_failed_attempts = ic.IndexByName("failed_attempts")
        slotindex_locked = ic.IndexByName("locked")
        slotindex_selected = ic.IndexByName("selected")
        slotindex_select_html = ic.IndexByName("select_html")
        slotindex_myuser = ic.IndexByName("myuser")
    End Sub

    Public Property key As String
        Get
            Return ic.StringByIndex(slotindex_key)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_key) = value
        End Set
    End Property

    Public Property username As String
        Get
            Return ic.StringByIndex(slotindex_username)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_username) = value
        End Set
    End Property

    ''' <summary>
    ''' Uses DateByIndex, so the value passes through as a Date with no string conversion in this
    ''' class.
    ''' </summary>
    Public Property created As Date
        Get
            Return ic.DateByIndex(slotindex_created)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_created) = value
        End Set
    End Property

    Public Property createdby As String
        Get
            Return ic.StringByIndex(slotindex_createdby)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_createdby) = value
        End Set
    End Property

    ''' <summary>
    ''' valid_until and valid_days are stored at separate positions. This class never derives one
    ''' from the other or from created, so setting one leaves the others as they were.
    ''' </summary>
    Public Property valid_until As Date
        Get
            Return ic.DateByIndex(slotindex_valid_until)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_valid_until) = value
        End Set
    End Property

    Public Property valid_days As Integer
        Get
            Return ic.IntegerByIndex(slotindex_valid_days)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_valid_days) = value
        End Set
    End Property

    ''' <summary>
    ''' valid and valid_html are kept apart. Changing valid here does not update valid_html, and the
    ''' same holds for unvalid_reason and its _html partner.
    ''' </summary>
    Public Property valid As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_valid)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_valid) = value
        End Set
    End Property

    Public Property valid_html As String
        Get
            Return ic.StringByIndex(slotindex_valid_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_valid_html) = value
        End Set
    End Property

    ''' <summary>
    ''' A plain String with no link to valid in this class. Nothing here sets or clears it when
    ''' valid changes.
    ''' </summary>
    Public Property unvalid_reason As String
        Get
            Return ic.StringByIndex(slotindex_unvalid_reason)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_unvalid_reason) = value
        End Set
    End Property

    Public Property unvalid_reason_html As String
        Get
            Return ic.StringByIndex(slotindex_unvalid_reason_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_unvalid_reason_html) = value
        End Set
    End Property

    Public Property email As String
        Get
            Return ic.StringByIndex(slotindex_email)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_email) = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as an Integer through IntegerByIndex. This class neither counts attempts nor sets
    ''' locked from this number.
    ''' </summary>
    Public Property failed_attempts As Integer
        Get
            Return ic.IntegerByIndex(slotindex_failed_attempts)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_failed_attempts) = value
        End Set
    End Property

    ''' <summary>
    ''' Separate Boolean position. Setting locked leaves failed_attempts and valid unchanged.
    ''' </summary>
    Public Property locked As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_locked)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_locked) = value
        End Set
    End Property

    Public Property selected As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_selected)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_selected) = value
        End Set
    End Property

    Public Property select_html As String
        Get
            Return ic.StringByIndex(slotindex_select_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_select_html) = value
        End Set
    End Property

    ''' <summary>
    ''' The getter converts the value from ObjectByIndex to user without an explicit cast. If the
    ''' stored value is not a user, Visual Basic raises an InvalidCastException at run time.
    ''' </summary>
    Public Property myuser As user
        Get
            Return ic.ObjectByIndex(slotindex_myuser)
        End Get
        Set(value As user)
            ic.ObjectByIndex(slotindex_myuser) = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a new S10_Slots_ticket on the same ic, giving slot objects for the ticket positions.
    ''' </summary>
    Function Slot() As S10_Slots_ticket
        Return New S10_Slots_ticket(ic)
    End Function
End Class

#Enable Warning BC42016
