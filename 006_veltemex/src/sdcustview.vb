''' <summary>
''' Wrapper for "sdcustview" with 21 slots: 18 strings, two integers (selcount, reccount) and one
''' folder (all_tvlst).
''' </summary>
Public Class S10_sdcustview
    Inherits NormeLor.Any
    ''' <summary>
    ''' The constructor only stores the class name in the inherited S10classname field. Slot
    ''' positions come from the shared fields that Initialize_slotindex sets.
    ''' </summary>
    Public Sub New()
        S10classname = "sdcustview"
    End Sub
    ''' <summary>
    ''' Each index is Shared across all instances and Friend so that S10_Slots_sdcustview can
    ''' address the same positions. Each holds the Integer default of 0 until it is looked up.
    ''' </summary>
    Friend Shared slotindex_kunnr As Integer
    Friend Shared slotindex_name As Integer
    Friend Shared slotindex_pcode As Integer
    Friend Shared slotindex_city As Integer
    Friend Shared slotindex_country As Integer
    Friend Shared slotindex_street As Integer
    Friend Shared slotindex_street_no As Integer
    ''' <summary>
    ''' vkorg, vtweg and spart share their names with S10_salesarea but have separate indexes here,
    ''' found in this class's own object. Using S10_salesarea's index on an sdcustview object would
    ''' address whatever slot sits at that position.
    ''' </summary>
    Friend Shared slotindex_vkorg As Integer
    Friend Shared slotindex_vtweg As Integer
    Friend Shared slotindex_spart As Integer
    Friend Shared slotindex_brsch As Integer
    Friend Shared slotindex_sort1 As Integer
    Friend Shared slotindex_sort2 As Integer
    Friend Shared slotindex_sortx As Integer
    Friend Shared slotindex_loevm_selection As Integer
    Friend Shared slotindex_lifsd_selection As Integer
    Friend Shared slotindex_braco As Integer
    Friend Shared slotindex_selcount As Integer
    Friend Shared slotindex_reccount As Integer
    Friend Shared slotindex_all_tvlst As Integer
    ''' <summary>
    ''' dropdown_lifsd is the last index declared and the last looked up. The order of declarations
    ''' and lookups has no effect on the positions found, because each one comes from its slot name.
    ''' </summary>
    Friend Shared slotindex_dropdown_lifsd As Integer
    ''' <summary>
    ''' Every index is shared by all sdcustview instances and is 0 until this runs. Reading any
    ''' property first would send all 21 names to slot 0. The stored positions also assume every
    ''' sdcustview object has the same slot order.
    ''' </summary>
    Public Sub Initialize_slotindex()
        ' The lookups run against this instance's ic, and their results are stored for the whole
        ' class, so one call serves every other instance. A later call overwrites all 21 indexes,
        ' which matters if it runs on an object whose slots are ordered differently.
        slotindex_kunnr = ic.IndexByName("kunnr")
        slotindex_name = ic.IndexByName("name")
        slotindex_pcode = ic.IndexByName("pcode")
        slotindex_city = ic.IndexByName("city")
        slotindex_country = ic.IndexByName("country")
        slotindex_street = ic.IndexByName("street")
        slotindex_street_no = ic.IndexByName("street_no")
        slotindex_vkorg = ic.IndexByName("vkorg")
        slotindex_vtweg = ic.IndexByName("vtweg")
        slotindex_spart = ic.IndexByName("spart")
        slotindex_brsch = ic.IndexByName("brsch")
        slotindex_sort1 = ic.IndexByName("sort1")
        slotindex_sort2 = ic.IndexByName("sort2")
        slotindex_sortx = ic.IndexByName("sortx")
        slotindex_loevm_selection = ic.IndexByName("loevm_selection")
        slotindex_lifsd_selection = ic.IndexByName("lifsd_selection")
        slotindex_braco = ic.IndexByName("braco")
        ' selcount and reccount are looked up the same way as the string slots. Their type only
        ' matters later, in the accessor each property uses.
        slotindex_selcount = ic.IndexByName("selcount")
        slotindex_reccount = ic.IndexByName("reccount")
        slotindex_all_tvlst = ic.IndexByName("all_tvlst")
        slotindex_dropdown_lifsd = ic.IndexByName("dropdown_lifsd")
    End Sub
    Public Property kunnr() As String
        Get
            ' kunnr is passed as text and this class never converts it to a number, so a value
            ' such as 0000012345 is not turned into 12345 here.
            Return ic.StringByIndex(slotindex_kunnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kunnr) = value
        End Set
    End Property
    Public Property name() As String
        Get
            Return ic.StringByIndex(slotindex_name)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_name) = value
        End Set
    End Property
    ''' <summary>
    ''' pcode, city, country, street and street_no are separate string slots. This class does not
    ''' combine them or check them against each other.
    ''' </summary>
    Public Property pcode() As String
        Get
            Return ic.StringByIndex(slotindex_pcode)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_pcode) = value
        End Set
    End Property
    Public Property city() As String
        Get
            Return ic.StringByIndex(slotindex_city)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_city) = value
        End Set
    End Property
    Public Property country() As String
        Get
            Return ic.StringByIndex(slotindex_country)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_country) = value
        End Set
    End Property
    Public Property street() As String
        Get
            Return ic.StringByIndex(slotindex_street)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_street) = value
        End Set
    End Property
    Public Property street_no() As String
        Get
            Return ic.StringByIndex(slotindex_street_no)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_street_no) = value
        End Set
    End Property
    ''' <summary>
    ''' vkorg, vtweg and spart are set one at a time, and nothing here updates the other two. A
    ''' caller changing the whole set must assign each one.
    ''' </summary>
    Public Property vkorg() As String
        Get
            Return ic.StringByIndex(slotindex_vkorg)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vkorg) = value
        End Set
    End Property
    Public Property vtweg() As String
        Get
            Return ic.StringByIndex(slotindex_vtweg)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vtweg) = value
        End Set
    End Property
    Public Property spart() As String
        Get
            Return ic.StringByIndex(slotindex_spart)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spart) = value
        End Set
    End Property
    Public Property brsch() As String
        Get
            Return ic.StringByIndex(slotindex_brsch)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_brsch) = value
        End Set
    End Property
    ''' <summary>
    ''' sort1, sort2 and sortx are independent text slots. No property here derives sortx from the
    ''' other two.
    ''' </summary>
    Public Property sort1() As String
        Get
            Return ic.StringByIndex(slotindex_sort1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_sort1) = value
        End Set
    End Property
    Public Property sort2() As String
        Get
            Return ic.StringByIndex(slotindex_sort2)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_sort2) = value
        End Set
    End Property
    Public Property sortx() As String
        Get
            Return ic.StringByIndex(slotindex_sortx)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_sortx) = value
        End Set
    End Property
    ''' <summary>
    ''' The selection slots are kept as text, not Boolean, so any flag meaning lives in the string
    ''' value. This class does not interpret it.
    ''' </summary>
    Public Property loevm_selection() As String
        Get
            Return ic.StringByIndex(slotindex_loevm_selection)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_loevm_selection) = value
        End Set
    End Property
    Public Property lifsd_selection() As String
        Get
            Return ic.StringByIndex(slotindex_lifsd_selection)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_lifsd_selection) = value
        End Set
    End Property
    Public Property braco() As String
        Get
            Return ic.StringByIndex(slotindex_braco)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_braco) = value
        End Set
    End Property
    ''' <summary>
    ''' selcount and reccount are the only Integer slots in this class. Both are read and written
    ''' through IntegerByIndex, not as text.
    ''' </summary>
    Public Property selcount() As Integer
        Get
            ' IntegerByIndex takes and returns Integer, so the two counts compare numerically, for
            ' example selcount 3 against reccount 20. This class does not require selcount to stay
            ' at or below reccount.
            Return ic.IntegerByIndex(slotindex_selcount)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_selcount) = value
        End Set
    End Property
    Public Property reccount() As Integer
        Get
            ' Setting reccount does not change selcount or the all_tvlst folder, because each is a
            ' separate slot written on its own.
            Return ic.IntegerByIndex(slotindex_reccount)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_reccount) = value
        End Set
    End Property
    ''' <summary>
    ''' No setter: the folder in this slot can be fetched but not replaced through this class.
    ''' </summary>
    Public ReadOnly Property all_tvlst() As NormeLor.Folder
        Get
            ' FolderByIndex is called on every read, so each read gives whatever the slot holds at
            ' that moment. The wrapper stores no reference to the folder.
            Return ic.FolderByIndex(slotindex_all_tvlst)
        End Get
    End Property
    ''' <summary>
    ''' dropdown_lifsd is a string slot separate from lifsd_selection. This class keeps no link
    ''' between them.
    ''' </summary>
    Public Property dropdown_lifsd() As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_lifsd)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_lifsd) = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a new wrapper on the same ic each call.
    ''' </summary>
    Public Function [Slot]() As S10_Slots_sdcustview
        ' The new S10_Slots_sdcustview gets Me.ic, so its handles address the same object as this
        ' instance's typed properties.
        Return New S10_Slots_sdcustview(Me.ic)
    End Function
End Class
''' <summary>
''' Exposes all 21 slots as handles, including selcount, reccount and all_tvlst, through
''' S10_sdcustview's shared indexes. That class's Initialize_slotindex must have run first.
''' </summary>
Public Class S10_Slots_sdcustview
    ''' <summary>
    ''' The field is public, so reassigning it points every later handle at another object. The
    ''' handles still use S10_sdcustview's shared positions, which must also fit that object's slot
    ''' layout.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        ' The object is stored as passed, and no lookup happens in the constructor.
        Me.ic = myic
    End Sub
    Public ReadOnly Property kunnr() As NormeLor.Slot
        Get
            ' Each handle property calls SlotByIndex on every access and caches nothing, so the
            ' handle reflects the current ic and the current shared index.
            Return ic.SlotByIndex(S10_sdcustview.slotindex_kunnr)
        End Get
    End Property
    Public ReadOnly Property name() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_sdcustview.slotindex_name)
        End Get
    End Property
    Public ReadOnly Property pcode() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_sdcustview.slotindex_pcode)
        End Get
    End Property
    Public ReadOnly Property city() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_sdcustview.slotindex_city)
        End Get
    End Property
    Public ReadOnly Property country() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_sdcustview.slotindex_country)
        End Get
    End Property
    Public ReadOnly Property street() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_sdcustview.slotindex_street)
        End Get
    End Property
    Public ReadOnly Property street_no() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_sdcustview.slotindex_street_no)
        End Get
    End Property
    ''' <summary>
    ''' These read S10_sdcustview.slotindex_vkorg and its neighbours, which are the positions found
    ''' for this class, not those of any other wrapper with the same slot names.
    ''' </summary>
    Public ReadOnly Property vkorg() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_sdcustview.slotindex_vkorg)
        End Get
    End Property
    Public ReadOnly Property vtweg() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_sdcustview.slotindex_vtweg)
        End Get
    End Property
    Public ReadOnly Property spart() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_sdcustview.slotindex_spart)
        End Get
    End Property
    Public ReadOnly Property brsch() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_sdcustview.slotindex_brsch)
        End Get
    End Property
    Public ReadOnly Property sort1() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_sdcustview.slotindex_sort1)
        End Get
    End Property
    Public ReadOnly Property sort2() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_sdcustview.slotindex_sort2)
        End Get
    End Property
    Public ReadOnly Property sortx() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_sdcustview.slotindex_sortx)
        End Get
    End Property
    Public ReadOnly Property loevm_selection() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_sdcustview.slotindex_loevm_selection)
        End Get
    End Property
    Public ReadOnly Property lifsd_selection() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_sdcustview.slotindex_lifsd_selection)
        End Get
    End Property
    Public ReadOnly Property braco() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_sdcustview.slotindex_braco)
        End Get
    End Property
    Public ReadOnly Property selcount() As NormeLor.Slot
        Get
            ' The handle is fetched the same way as for text slots. In the typed class, the
            ' accessor used (IntegerByIndex here), not SlotByIndex, decides the value type.
            Return ic.SlotByIndex(S10_sdcustview.slotindex_selcount)
        End Get
    End Property
    Public ReadOnly Property reccount() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_sdcustview.slotindex_reccount)
        End Get
    End Property
    ''' <summary>
    ''' Handle for the folder slot. The folder itself is reached through S10_sdcustview.all_tvlst.
    ''' </summary>
    Public ReadOnly Property all_tvlst() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_sdcustview.slotindex_all_tvlst)
        End Get
    End Property
    Public ReadOnly Property dropdown_lifsd() As NormeLor.Slot
        Get
            ' This is the last of the 21 handles. A new sdcustview slot needs a shared field, a
            ' lookup in Initialize_slotindex, a typed property and a handle here; a handle added
            ' without the lookup would use index 0.
            Return ic.SlotByIndex(S10_sdcustview.slotindex_dropdown_lifsd)
        End Get
    End Property
End Class
