' Declares six typed wrappers, S10_order, S10_orderconditions, S10_order_view, S10_pa0001,
' S10_params and S10_pdfdocument, each paired with an S10_Slots_ companion class. Each wrapper's
' Initialize_slotindex passes every field name to IndexByName and keeps the returned number in a
' Shared Integer, so later accesses use the stored number instead of the name. Its properties then
' read and write through typed accessors at those positions. Slot() builds the companion, whose
' properties return Slot objects from SlotByIndex at the same indexes. Initialize_slotindex must
' run before either class is used, since until then every index holds Integer's default of 0 and
' all accessors of a class would hit position 0.
Imports NormeLor

''' <summary>
''' Typed view over an object of class "order", with 35 named fields, including one Decimal, three
''' Date and one Folder field; all the rest are String. Every property goes through a Shared index
''' resolved by Initialize_slotindex, so an instance is only usable after that method has run once
''' for the class.
''' </summary>
Public Class S10_order
    Inherits Any
    ''' <summary>
    ''' Each slotindex_ field holds the position that IndexByName returned for the field of the same
    ''' name. The fields are Shared and Friend, so one set of numbers serves every S10_order
    ''' instance and is also read directly by S10_Slots_order. They are unrelated to the same-named
    ''' fields in S10_pa0001 and S10_pdfdocument, which are resolved separately.
    ''' </summary>
    Friend Shared slotindex_kunnr As Integer
    Friend Shared slotindex_vbeln As Integer
    Friend Shared slotindex_auart As Integer
    Friend Shared slotindex_auartt As Integer
    Friend Shared slotindex_status As Integer
    Friend Shared slotindex_bstnk As Integer
    Friend Shared slotindex_netwr As Integer
    Friend Shared slotindex_bstdk As Integer
    Friend Shared slotindex_waerk As Integer
    Friend Shared slotindex_wldat As Integer
    Friend Shared slotindex_statu As Integer
    Friend Shared slotindex_erdat As Integer
    Friend Shared slotindex_ernam As Integer
    Friend Shared slotindex_angdt As Integer
    Friend Shared slotindex_bnddt As Integer
    Friend Shared slotindex_ihrez As Integer
    Friend Shared slotindex_vkbur As Integer
    Friend Shared slotindex_awahr As Integer
    Friend Shared slotindex_pernr As Integer
    Friend Shared slotindex_pernrname As Integer
    Friend Shared slotindex_vkorg As Integer
    Friend Shared slotindex_vtweg As Integer
    Friend Shared slotindex_spart As Integer
    Friend Shared slotindex_jests As Integer
    Friend Shared slotindex_id_vbeln As Integer
    Friend Shared slotindex_order_details As Integer
    Friend Shared slotindex_bnddt_icon As Integer
    Friend Shared slotindex_kunnr_string As Integer
    Friend Shared slotindex_kunnr_name1 As Integer
    Friend Shared slotindex_awahr_out As Integer
    Friend Shared slotindex_bnddt_month As Integer
    Friend Shared slotindex_addontext As Integer
    Friend Shared slotindex_receiver_out As Integer
    Friend Shared slotindex_sender_out As Integer
    Friend Shared slotindex_userstatus_out As Integer

    ''' <summary>
    ''' Sets the inherited S10classname to "order". It does not resolve any slot indexes; that stays
    ''' a separate step in Initialize_slotindex.
    ''' </summary>
    Public Sub New()
        S10classname = "order"
    End Sub

    ''' <summary>
    ''' Resolves all 35 field names through IndexByName and stores each result in its Shared field.
    ''' Because the targets are Shared, calling this on any one instance sets the indexes for every
    ''' instance and for S10_Slots_order, and calling it again overwrites all of them with whatever
    ''' IndexByName returns at that time. For example, if IndexByName("vbeln") gave 4, then vbeln
    ''' reads StringByIndex(4) and the companion's vbeln returns SlotByIndex(4) from then on. A
    ''' field added to the class needs a line here as well as a property, or its index stays 0.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_kunnr = ic.IndexByName("kunnr")
        slotindex_vbeln = ic.IndexByName("vbeln")
        slotindex_auart = ic.IndexByName("auart")
        slotindex_auartt = ic.IndexByName("auartt")
        slotindex_status = ic.IndexByName("status")
        slotindex_bstnk = ic.IndexByName("bstnk")
        slotindex_netwr = ic.IndexByName("netwr")
        slotindex_bstdk = ic.IndexByName("bstdk")
        slotindex_waerk = ic.IndexByName("waerk")
        slotindex_wldat = ic.IndexByName("wldat")
        slotindex_statu = ic.IndexByName("statu")
        slotindex_erdat = ic.IndexByName("erdat")
        slotindex_ernam = ic.IndexByName("ernam")
        slotindex_angdt = ic.IndexByName("angdt")
        slotindex_bnddt = ic.IndexByName("bnddt")
        slotindex_ihrez = ic.IndexByName("ihrez")
        slotindex_vkbur = ic.IndexByName("vkbur")
        slotindex_awahr = ic.IndexByName("awahr")
        slotindex_pernr = ic.IndexByName("pernr")
        slotindex_pernrname = ic.IndexByName("pernrname")
        slotindex_vkorg = ic.IndexByName("vkorg")
        slotindex_vtweg = ic.IndexByName("vtweg")
        slotindex_spart = ic.IndexByName("spart")
        slotindex_jests = ic.IndexByName("jests")
        slotindex_id_vbeln = ic.IndexByName("id_vbeln")
        slotindex_order_details = ic.IndexByName("order_details")
        slotindex_bnddt_icon = ic.IndexByName("bnddt_icon")
        slotindex_kunnr_string = ic.IndexByName("kunnr_string")
        slotindex_kunnr_name1 = ic.IndexByName("kunnr_name1")
        slotindex_awahr_out = ic.IndexByName("awahr_out")
        slotindex_bnddt_month = ic.IndexByName("bnddt_month")
        slotindex_addontext = ic.IndexByName("addontext")
        slotindex_receiver_out = ic.IndexByName("receiver_out")
        slotindex_sender_out = ic.IndexByName("sender_out")
        slotindex_userstatus_out = ic.IndexByName("userstatus_out")
    End Sub
#Region "Get/Set Interface section: "
#Region "Property Interface kunnr"
    ''' <summary>
    ''' String fields all follow this pattern: the getter returns StringByIndex at the stored index
    ''' and the setter assigns to the same index. Nothing is cached in the wrapper, so each read
    ''' reflects the current value at that position.
    ''' </summary>
    Public Property kunnr As String
        Get
            Return ic.StringByIndex(slotindex_kunnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kunnr) = value
        End Set
    End Property
#End Region
#Region "Property Interface vbeln"
    Public Property vbeln As String
        Get
            Return ic.StringByIndex(slotindex_vbeln)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_vbeln) = value
        End Set
    End Property
#End Region
#Region "Property Interface auart"
    Public Property auart As String
        Get
            Return ic.StringByIndex(slotindex_auart)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_auart) = value
        End Set
    End Property
#End Region
#Region "Property Interface auartt"
    Public Property auartt As String
        Get
            Return ic.StringByIndex(slotindex_auartt)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_auartt) = value
        End Set
    End Property
#End Region
#Region "Property Interface status"
    Public Property status As String
        Get
            Return ic.StringByIndex(slotindex_status)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_status) = value
        End Set
    End Property
#End Region
#Region "Property Interface bstnk"
    Public Property bstnk As String
        Get
            Return ic.StringByIndex(slotindex_bstnk)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_bstnk) = value
        End Set
    End Property
#End Region
#Region "Property Interface netwr"
    ''' <summary>
    ''' The only Decimal field here: it uses DecimalByIndex for both directions. For example,
    ''' setting netwr to 125.50D stores through DecimalByIndex(slotindex_netwr), and a following
    ''' read returns it through the same index.
    ''' </summary>
    Public Property netwr As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_netwr)
        End Get
        Set(value As Decimal)
            ic.DecimalByIndex(slotindex_netwr) = value
        End Set
    End Property
#End Region
#Region "Property Interface bstdk"
    Public Property bstdk As String
        Get
            Return ic.StringByIndex(slotindex_bstdk)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_bstdk) = value
        End Set
    End Property
#End Region
#Region "Property Interface waerk"
    Public Property waerk As String
        Get
            Return ic.StringByIndex(slotindex_waerk)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_waerk) = value
        End Set
    End Property
#End Region
#Region "Property Interface wldat"
    Public Property wldat As String
        Get
            Return ic.StringByIndex(slotindex_wldat)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_wldat) = value
        End Set
    End Property
#End Region
#Region "Property Interface statu"
    Public Property statu As String
        Get
            Return ic.StringByIndex(slotindex_statu)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_statu) = value
        End Set
    End Property
#End Region
#Region "Property Interface erdat"
    ''' <summary>
    ''' erdat, angdt and bnddt are the three Date fields of this class; each reads and writes
    ''' through DateByIndex, not StringByIndex, so callers get a Date value rather than text.
    ''' </summary>
    Public Property erdat As Date
        Get
            Return ic.DateByIndex(slotindex_erdat)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_erdat) = value
        End Set
    End Property
#End Region
#Region "Property Interface ernam"
    Public Property ernam As String
        Get
            Return ic.StringByIndex(slotindex_ernam)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_ernam) = value
        End Set
    End Property
#End Region
#Region "Property Interface angdt"
    Public Property angdt As Date
        Get
            Return ic.DateByIndex(slotindex_angdt)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_angdt) = value
        End Set
    End Property
#End Region
#Region "Property Interface bnddt"
    ''' <summary>
    ''' Only the Date itself is stored here. bnddt_icon and bnddt_month are separate String slots,
    ''' and setting bnddt in this class does not update either of them.
    ''' </summary>
    Public Property bnddt As Date
        Get
            Return ic.DateByIndex(slotindex_bnddt)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_bnddt) = value
        End Set
    End Property
#End Region
#Region "Property Interface ihrez"
    Public Property ihrez As String
        Get
            Return ic.StringByIndex(slotindex_ihrez)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_ihrez) = value
        End Set
    End Property
#End Region
#Region "Property Interface vkbur"
    Public Property vkbur As String
        Get
            Return ic.StringByIndex(slotindex_vkbur)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_vkbur) = value
        End Set
    End Property
#End Region
#Region "Property Interface awahr"
    ''' <summary>
    ''' awahr and awahr_out are two independent String slots, and no code in this class copies one
    ''' into the other.
    ''' </summary>
    Public Property awahr As String
        Get
            Return ic.StringByIndex(slotindex_awahr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_awahr) = value
        End Set
    End Property
#End Region
#Region "Property Interface pernr"
    Public Property pernr As String
        Get
            Return ic.StringByIndex(slotindex_pernr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_pernr) = value
        End Set
    End Property
#End Region
#Region "Property Interface pernrname"
    Public Property pernrname As String
        Get
            Return ic.StringByIndex(slotindex_pernrname)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_pernrname) = value
        End Set
    End Property
#End Region
#Region "Property Interface vkorg"
    Public Property vkorg As String
        Get
            Return ic.StringByIndex(slotindex_vkorg)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_vkorg) = value
        End Set
    End Property
#End Region
#Region "Property Interface vtweg"
    Public Property vtweg As String
        Get
            Return ic.StringByIndex(slotindex_vtweg)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_vtweg) = value
        End Set
    End Property
#End Region
#Region "Property Interface spart"
    Public Property spart As String
        Get
            Return ic.StringByIndex(slotindex_spart)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_spart) = value
        End Set
    End Property
#End Region
#Region "Property Interface jests"
    ''' <summary>
    ''' The only Folder field of the order class. It has a getter only, returning FolderByIndex at
    ''' slotindex_jests, so the slot cannot be reassigned through this wrapper. The companion still
    ''' exposes it as a Slot through S10_Slots_order.jests.
    ''' </summary>
    Public ReadOnly Property jests As Folder
        Get
            Return ic.FolderByIndex(slotindex_jests)
        End Get
    End Property
#End Region
#Region "Property Interface id_vbeln"
    ''' <summary>
    ''' Stored in its own slot, apart from vbeln. Nothing here keeps the two values in step, so a
    ''' caller that changes one must set the other itself if both are needed.
    ''' </summary>
    Public Property id_vbeln As String
        Get
            Return ic.StringByIndex(slotindex_id_vbeln)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_id_vbeln) = value
        End Set
    End Property
#End Region
#Region "Property Interface order_details"
    Public Property order_details As String
        Get
            Return ic.StringByIndex(slotindex_order_details)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_order_details) = value
        End Set
    End Property
#End Region
#Region "Property Interface bnddt_icon"
    Public Property bnddt_icon As String
        Get
            Return ic.StringByIndex(slotindex_bnddt_icon)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_bnddt_icon) = value
        End Set
    End Property
#End Region
#Region "Property Interface kunnr_string"
    ''' <summary>
    ''' kunnr_string and kunnr_name1 are separate String slots from kunnr. This class writes none of
    ''' them when another one changes.
    ''' </summary>
    Public Property kunnr_string As String
        Get
            Return ic.StringByIndex(slotindex_kunnr_string)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kunnr_string) = value
        End Set
    End Property
#End Region
#Region "Property Interface kunnr_name1"
    Public Property kunnr_name1 As String
        Get
            Return ic.StringByIndex(slotindex_kunnr_name1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kunnr_name1) = value
        End Set
    End Property
#End Region
#Region "Property Interface awahr_out"
    Public Property awahr_out As String
        Get
            Return ic.StringByIndex(slotindex_awahr_out)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_awahr_out) = value
        End Set
    End Property
#End Region
#Region "Property Interface bnddt_month"
    Public Property bnddt_month As String
        Get
            Return ic.StringByIndex(slotindex_bnddt_month)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_bnddt_month) = value
        End Set
    End Property
#End Region
#Region "Property Interface addontext"
    Public Property addontext As String
        Get
            Return ic.StringByIndex(slotindex_addontext)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_addontext) = value
        End Set
    End Property
#End Region
#Region "Property Interface receiver_out"
    Public Property receiver_out As String
        Get
            Return ic.StringByIndex(slotindex_receiver_out)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_receiver_out) = value
        End Set
    End Property
#End Region
#Region "Property Interface sender_out"
    Public Property sender_out As String
        Get
            Return ic.StringByIndex(slotindex_sender_out)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_sender_out) = value
        End Set
    End Property
#End Region
#Region "Property Interface userstatus_out"
    Public Property userstatus_out As String
        Get
            Return ic.StringByIndex(slotindex_userstatus_out)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_userstatus_out) = value
        End Set
    End Property
#End Region
#End Region

    ''' <summary>
    ''' Hands ic to a new S10_Slots_order, giving Slot-level access to the same fields the typed
    ''' properties use. A new companion is built on each call. It reads S10_order's Shared indexes,
    ''' so it depends on Initialize_slotindex having already run.
    ''' </summary>
    Public Function Slot() As S10_Slots_order
        Return New S10_Slots_order(ic)
    End Function

End Class

''' <summary>
''' Companion to S10_order that returns the Slot entry for each field instead of its typed value. It
''' keeps no indexes of its own and reads every position from S10_order's Friend Shared fields at
''' the moment a property is read.
''' </summary>
Public Class S10_Slots_order
    ''' <summary>
    ''' Set by the constructor. The field is Public, so code that reassigns it changes which object
    ''' every property of this companion reads from.
    ''' </summary>
    Public ic As SmaragdObject

    ''' <summary>
    ''' Stores the given SmaragdObject as-is. The constructor does not check it for Nothing.
    ''' </summary>
    Public Sub New(myic As SmaragdObject)
        ic = myic
    End Sub

#Region "Property Slot kunnr"
    ''' <summary>
    ''' Each property here has the same shape: SlotByIndex with the matching S10_order index. It
    ''' returns a Slot whatever the typed property's type is.
    ''' </summary>
    Public ReadOnly Property kunnr As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_kunnr)
        End Get
    End Property
#End Region
#Region "Property Slot vbeln"
    Public ReadOnly Property vbeln As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_vbeln)
        End Get
    End Property
#End Region
#Region "Property Slot auart"
    Public ReadOnly Property auart As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_auart)
        End Get
    End Property
#End Region
#Region "Property Slot auartt"
    Public ReadOnly Property auartt As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_auartt)
        End Get
    End Property
#End Region
#Region "Property Slot status"
    Public ReadOnly Property status As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_status)
        End Get
    End Property
#End Region
#Region "Property Slot bstnk"
    Public ReadOnly Property bstnk As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_bstnk)
        End Get
    End Property
#End Region
#Region "Property Slot netwr"
    ''' <summary>
    ''' Even though the typed netwr property is a Decimal, this returns the Slot at the same index.
    ''' Both views stay consistent only while they share S10_order.slotindex_netwr.
    ''' </summary>
    Public ReadOnly Property netwr As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_netwr)
        End Get
    End Property
#End Region
#Region "Property Slot bstdk"
    Public ReadOnly Property bstdk As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_bstdk)
        End Get
    End Property
#End Region
#Region "Property Slot waerk"
    Public ReadOnly Property waerk As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_waerk)
        End Get
    End Property
#End Region
#Region "Property Slot wldat"
    Public ReadOnly Property wldat As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_wldat)
        End Get
    End Property
#End Region
#Region "Property Slot statu"
    Public ReadOnly Property statu As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_statu)
        End Get
    End Property
#End Region
#Region "Property Slot erdat"
    Public ReadOnly Property erdat As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_erdat)
        End Get
    End Property
#End Region
#Region "Property Slot ernam"
    Public ReadOnly Property ernam As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_ernam)
        End Get
    End Property
#End Region
#Region "Property Slot angdt"
    Public ReadOnly Property angdt As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_angdt)
        End Get
    End Property
#End Region
#Region "Property Slot bnddt"
    Public ReadOnly Property bnddt As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_bnddt)
        End Get
    End Property
#End Region
#Region "Property Slot ihrez"
    Public ReadOnly Property ihrez As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_ihrez)
        End Get
    End Property
#End Region
#Region "Property Slot vkbur"
    Public ReadOnly Property vkbur As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_vkbur)
        End Get
    End Property
#End Region
#Region "Property Slot awahr"
    Public ReadOnly Property awahr As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_awahr)
        End Get
    End Property
#End Region
#Region "Property Slot pernr"
    Public ReadOnly Property pernr As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_pernr)
        End Get
    End Property
#End Region
#Region "Property Slot pernrname"
    Public ReadOnly Property pernrname As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_pernrname)
        End Get
    End Property
#End Region
#Region "Property Slot vkorg"
    Public ReadOnly Property vkorg As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_vkorg)
        End Get
    End Property
#End Region
#Region "Property Slot vtweg"
    Public ReadOnly Property vtweg As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_vtweg)
        End Get
    End Property
#End Region
#Region "Property Slot spart"
    Public ReadOnly Property spart As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_spart)
        End Get
    End Property
#End Region
#Region "Property Slot jests"
    ''' <summary>
    ''' Returns the Slot that holds the Folder exposed by S10_order.jests, through the same shared
    ''' index.
    ''' </summary>
    Public ReadOnly Property jests As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_jests)
        End Get
    End Property
#End Region
#Region "Property Slot id_vbeln"
    Public ReadOnly Property id_vbeln As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_id_vbeln)
        End Get
    End Property
#End Region
#Region "Property Slot order_details"
    Public ReadOnly Property order_details As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_order_details)
        End Get
    End Property
#End Region
#Region "Property Slot bnddt_icon"
    Public ReadOnly Property bnddt_icon As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_bnddt_icon)
        End Get
    End Property
#End Region
#Region "Property Slot kunnr_string"
    Public ReadOnly Property kunnr_string As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_kunnr_string)
        End Get
    End Property
#End Region
#Region "Property Slot kunnr_name1"
    Public ReadOnly Property kunnr_name1 As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_kunnr_name1)
        End Get
    End Property
#End Region
#Region "Property Slot awahr_out"
    Public ReadOnly Property awahr_out As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_awahr_out)
        End Get
    End Property
#End Region
#Region "Property Slot bnddt_month"
    Public ReadOnly Property bnddt_month As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_bnddt_month)
        End Get
    End Property
#End Region
#Region "Property Slot addontext"
    Public ReadOnly Property addontext As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_addontext)
        End Get
    End Property
#End Region
#Region "Property Slot receiver_out"
    Public ReadOnly Property receiver_out As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_receiver_out)
        End Get
    End Property
#End Region
#Region "Property Slot sender_out"
    Public ReadOnly Property sender_out As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_sender_out)
        End Get
    End Property
#End Region
#Region "Property Slot userstatus_out"
    Public ReadOnly Property userstatus_out As Slot
        Get
            Return ic.SlotByIndex(S10_order.slotindex_userstatus_out)
        End Get
    End Property
#End Region

End Class

''' <summary>
''' Typed view over an object of class "orderconditions", holding a single Folder field. It follows
''' the same steps as S10_order: construct, run Initialize_slotindex, then use the property or
''' Slot().
''' </summary>
Public Class S10_orderconditions
    Inherits Any
    ''' <summary>
    ''' The only index in this class. It is set solely by Initialize_slotindex and is read by
    ''' S10_Slots_orderconditions as well.
    ''' </summary>
    Friend Shared slotindex_conditions As Integer

    Public Sub New()
        S10classname = "orderconditions"
    End Sub

    ''' <summary>
    ''' Resolves "conditions" once for the whole class because the target is Shared. Until this
    ''' runs, slotindex_conditions is 0 and conditions reads position 0.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_conditions = ic.IndexByName("conditions")
    End Sub
#Region "Get/Set Interface section: "
#Region "Property Interface conditions"
    ''' <summary>
    ''' Getter only, returning FolderByIndex at the stored index, so the slot cannot be replaced
    ''' through this property.
    ''' </summary>
    Public ReadOnly Property conditions As Folder
        Get
            Return ic.FolderByIndex(slotindex_conditions)
        End Get
    End Property
#End Region
#End Region

    ''' <summary>
    ''' Builds a new companion around ic on every call. It reads this class's Shared index when its
    ''' property is used, not when it is created.
    ''' </summary>
    Public Function Slot() As S10_Slots_orderconditions
        Return New S10_Slots_orderconditions(ic)
    End Function

End Class

''' <summary>
''' Slot-level companion to S10_orderconditions. Its one property looks up the Slot at
''' S10_orderconditions.slotindex_conditions.
''' </summary>
Public Class S10_Slots_orderconditions
    Public ic As SmaragdObject

    Public Sub New(myic As SmaragdObject)
        ic = myic
    End Sub

#Region "Property Slot conditions"
    ''' <summary>
    ''' Returns the Slot behind the conditions Folder, using the same Shared index as the typed
    ''' getter.
    ''' </summary>
    Public ReadOnly Property conditions As Slot
        Get
            Return ic.SlotByIndex(S10_orderconditions.slotindex_conditions)
        End Get
    End Property
#End Region

End Class

''' <summary>
''' Typed view over an object of class "order_view" with 17 fields, all of them String, each read
''' and written through StringByIndex at its own Shared index.
''' </summary>
Public Class S10_order_view
    Inherits Any
    ''' <summary>
    ''' Shared positions resolved by Initialize_slotindex below and read by S10_Slots_order_view.
    ''' They are independent of S10_order's fields even where the names look related.
    ''' </summary>
    Friend Shared slotindex_header As Integer
    Friend Shared slotindex_item As Integer
    Friend Shared slotindex_sdschedule As Integer
    Friend Shared slotindex_business As Integer
    Friend Shared slotindex_partner As Integer
    Friend Shared slotindex_address As Integer
    Friend Shared slotindex_status_h As Integer
    Friend Shared slotindex_status_i As Integer
    Friend Shared slotindex_sdcond As Integer
    Friend Shared slotindex_sdcond_add As Integer
    Friend Shared slotindex_contract As Integer
    Friend Shared slotindex_text As Integer
    Friend Shared slotindex_flow As Integer
    Friend Shared slotindex_billplan As Integer
    Friend Shared slotindex_configure As Integer
    Friend Shared slotindex_credcard As Integer
    Friend Shared slotindex_incomp_log As Integer

    Public Sub New()
        S10classname = "order_view"
    End Sub

    ''' <summary>
    ''' Resolves all 17 field names into the Shared fields. A call through any instance updates the
    ''' indexes for every instance and for the companion, so this must precede the first property
    ''' access on either.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_header = ic.IndexByName("header")
        slotindex_item = ic.IndexByName("item")
        slotindex_sdschedule = ic.IndexByName("sdschedule")
        slotindex_business = ic.IndexByName("business")
        slotindex_partner = ic.IndexByName("partner")
        slotindex_address = ic.IndexByName("address")
        slotindex_status_h = ic.IndexByName("status_h")
        slotindex_status_i = ic.IndexByName("status_i")
        slotindex_sdcond = ic.IndexByName("sdcond")
        slotindex_sdcond_add = ic.IndexByName("sdcond_add")
        slotindex_contract = ic.IndexByName("contract")
        slotindex_text = ic.IndexByName("text")
        slotindex_flow = ic.IndexByName("flow")
        slotindex_billplan = ic.IndexByName("billplan")
        slotindex_configure = ic.IndexByName("configure")
        slotindex_credcard = ic.IndexByName("credcard")
        slotindex_incomp_log = ic.IndexByName("incomp_log")
    End Sub
#Region "Get/Set Interface section: "
#Region "Property Interface header"
    ''' <summary>
    ''' Each property in this class has the same shape: StringByIndex at its index for both get and
    ''' set. The values are kept as text; this class does no parsing or conversion.
    ''' </summary>
    Public Property header As String
        Get
            Return ic.StringByIndex(slotindex_header)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_header) = value
        End Set
    End Property
#End Region
#Region "Property Interface item"
    Public Property item As String
        Get
            Return ic.StringByIndex(slotindex_item)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_item) = value
        End Set
    End Property
#End Region
#Region "Property Interface sdschedule"
    Public Property sdschedule As String
        Get
            Return ic.StringByIndex(slotindex_sdschedule)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_sdschedule) = value
        End Set
    End Property
#End Region
#Region "Property Interface business"
    Public Property business As String
        Get
            Return ic.StringByIndex(slotindex_business)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_business) = value
        End Set
    End Property
#End Region
#Region "Property Interface partner"
    Public Property partner As String
        Get
            Return ic.StringByIndex(slotindex_partner)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_partner) = value
        End Set
    End Property
#End Region
#Region "Property Interface address"
    Public Property address As String
        Get
            Return ic.StringByIndex(slotindex_address)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_address) = value
        End Set
    End Property
#End Region
#Region "Property Interface status_h"
    Public Property status_h As String
        Get
            Return ic.StringByIndex(slotindex_status_h)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_status_h) = value
        End Set
    End Property
#End Region
#Region "Property Interface status_i"
    Public Property status_i As String
        Get
            Return ic.StringByIndex(slotindex_status_i)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_status_i) = value
        End Set
    End Property
#End Region
#Region "Property Interface sdcond"
    Public Property sdcond As String
        Get
            Return ic.StringByIndex(slotindex_sdcond)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_sdcond) = value
        End Set
    End Property
#End Region
#Region "Property Interface sdcond_add"
    Public Property sdcond_add As String
        Get
            Return ic.StringByIndex(slotindex_sdcond_add)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_sdcond_add) = value
        End Set
    End Property
#End Region
#Region "Property Interface contract"
    Public Property contract As String
        Get
            Return ic.StringByIndex(slotindex_contract)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_contract) = value
        End Set
    End Property
#End Region
#Region "Property Interface text"
    ''' <summary>
    ''' The property name text is used as it stands. It reads and writes the slot named "text"
    ''' through StringByIndex, like the others.
    ''' </summary>
    Public Property text As String
        Get
            Return ic.StringByIndex(slotindex_text)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_text) = value
        End Set
    End Property
#End Region
#Region "Property Interface flow"
    Public Property flow As String
        Get
            Return ic.StringByIndex(slotindex_flow)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_flow) = value
        End Set
    End Property
#End Region
#Region "Property Interface billplan"
    Public Property billplan As String
        Get
            Return ic.StringByIndex(slotindex_billplan)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_billplan) = value
        End Set
    End Property
#End Region
#Region "Property Interface configure"
    Public Property configure As String
        Get
            Return ic.StringByIndex(slotindex_configure)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_configure) = value
        End Set
    End Property
#End Region
#Region "Property Interface credcard"
    Public Property credcard As String
        Get
            Return ic.StringByIndex(slotindex_credcard)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_credcard) = value
        End Set
    End Property
#End Region
#Region "Property Interface incomp_log"
    Public Property incomp_log As String
        Get
            Return ic.StringByIndex(slotindex_incomp_log)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_incomp_log) = value
        End Set
    End Property
#End Region
#End Region

    ''' <summary>
    ''' Returns a new S10_Slots_order_view around ic. It works only after Initialize_slotindex has
    ''' filled this class's Shared indexes.
    ''' </summary>
    Public Function Slot() As S10_Slots_order_view
        Return New S10_Slots_order_view(ic)
    End Function

End Class

''' <summary>
''' Slot-level companion to S10_order_view. Every property returns SlotByIndex at the matching
''' S10_order_view index, read at call time.
''' </summary>
Public Class S10_Slots_order_view
    Public ic As SmaragdObject

    Public Sub New(myic As SmaragdObject)
        ic = myic
    End Sub

#Region "Property Slot header"
    ''' <summary>
    ''' Same pattern for all 17 properties below; a field added to S10_order_view needs a matching
    ''' property here to be reachable as a Slot.
    ''' </summary>
    Public ReadOnly Property header As Slot
        Get
            Return ic.SlotByIndex(S10_order_view.slotindex_header)
        End Get
    End Property
#End Region
#Region "Property Slot item"
    Public ReadOnly Property item As Slot
        Get
            Return ic.SlotByIndex(S10_order_view.slotindex_item)
        End Get
    End Property
#End Region
#Region "Property Slot sdschedule"
    Public ReadOnly Property sdschedule As Slot
        Get
            Return ic.SlotByIndex(S10_order_view.slotindex_sdschedule)
        End Get
    End Property
#End Region
#Region "Property Slot business"
    Public ReadOnly Property business As Slot
        Get
            Return ic.SlotByIndex(S10_order_view.slotindex_business)
        End Get
    End Property
#End Region
#Region "Property Slot partner"
    Public ReadOnly Property partner As Slot
        Get
            Return ic.SlotByIndex(S10_order_view.slotindex_partner)
        End Get
    End Property
#End Region
#Region "Property Slot address"
    Public ReadOnly Property address As Slot
        Get
            Return ic.SlotByIndex(S10_order_view.slotindex_address)
        End Get
    End Property
#End Region
#Region "Property Slot status_h"
    Public ReadOnly Property status_h As Slot
        Get
            Return ic.SlotByIndex(S10_order_view.slotindex_status_h)
        End Get
    End Property
#End Region
#Region "Property Slot status_i"
    Public ReadOnly Property status_i As Slot
        Get
            Return ic.SlotByIndex(S10_order_view.slotindex_status_i)
        End Get
    End Property
#End Region
#Region "Property Slot sdcond"
    Public ReadOnly Property sdcond As Slot
        Get
            Return ic.SlotByIndex(S10_order_view.slotindex_sdcond)
        End Get
    End Property
#End Region
#Region "Property Slot sdcond_add"
    Public ReadOnly Property sdcond_add As Slot
        Get
            Return ic.SlotByIndex(S10_order_view.slotindex_sdcond_add)
        End Get
    End Property
#End Region
#Region "Property Slot contract"
    Public ReadOnly Property contract As Slot
        Get
            Return ic.SlotByIndex(S10_order_view.slotindex_contract)
        End Get
    End Property
#End Region
#Region "Property Slot text"
    Public ReadOnly Property text As Slot
        Get
            Return ic.SlotByIndex(S10_order_view.slotindex_text)
        End Get
    End Property
#End Region
#Region "Property Slot flow"
    Public ReadOnly Property flow As Slot
        Get
            Return ic.SlotByIndex(S10_order_view.slotindex_flow)
        End Get
    End Property
#End Region
#Region "Property Slot billplan"
    Public ReadOnly Property billplan As Slot
        Get
            Return ic.SlotByIndex(S10_order_view.slotindex_billplan)
        End Get
    End Property
#End Region
#Region "Property Slot configure"
    Public ReadOnly Property configure As Slot
        Get
            Return ic.SlotByIndex(S10_order_view.slotindex_configure)
        End Get
    End Property
#End Region
#Region "Property Slot credcard"
    Public ReadOnly Property credcard As Slot
        Get
            Return ic.SlotByIndex(S10_order_view.slotindex_credcard)
        End Get
    End Property
#End Region
#Region "Property Slot incomp_log"
    Public ReadOnly Property incomp_log As Slot
        Get
            Return ic.SlotByIndex(S10_order_view.slotindex_incomp_log)
        End Get
    End Property
#End Region

End Class

''' <summary>
''' Typed view over an object of class "pa0001" with two String fields. Its pernr index is resolved
''' for this class alone and can differ from S10_order.slotindex_pernr.
''' </summary>
Public Class S10_pa0001
    Inherits Any
    ''' <summary>
    ''' Set from IndexByName("pernr") in this class's own Initialize_slotindex. Running S10_order's
    ''' version leaves it unchanged.
    ''' </summary>
    Friend Shared slotindex_pernr As Integer
    Friend Shared slotindex_ename As Integer

    Public Sub New()
        S10classname = "pa0001"
    End Sub

    ''' <summary>
    ''' Fills both Shared indexes for every pa0001 wrapper and companion; before this call both hold
    ''' 0, so pernr and ename would address the same position.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_pernr = ic.IndexByName("pernr")
        slotindex_ename = ic.IndexByName("ename")
    End Sub
#Region "Get/Set Interface section: "
#Region "Property Interface pernr"
    ''' <summary>
    ''' Reads and writes pernr as text through StringByIndex at this class's own index.
    ''' </summary>
    Public Property pernr As String
        Get
            Return ic.StringByIndex(slotindex_pernr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_pernr) = value
        End Set
    End Property
#End Region
#Region "Property Interface ename"
    Public Property ename As String
        Get
            Return ic.StringByIndex(slotindex_ename)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_ename) = value
        End Set
    End Property
#End Region
#End Region

    ''' <summary>
    ''' Wraps ic in a new S10_Slots_pa0001, which reads S10_pa0001's Shared indexes when its
    ''' properties are used.
    ''' </summary>
    Public Function Slot() As S10_Slots_pa0001
        Return New S10_Slots_pa0001(ic)
    End Function

End Class

''' <summary>
''' Slot-level companion to S10_pa0001 with one property per field, each using S10_pa0001's Shared
''' index.
''' </summary>
Public Class S10_Slots_pa0001
    Public ic As SmaragdObject

    Public Sub New(myic As SmaragdObject)
        ic = myic
    End Sub

#Region "Property Slot pernr"
    ''' <summary>
    ''' Uses S10_pa0001.slotindex_pernr, not S10_order's field of the same name.
    ''' </summary>
    Public ReadOnly Property pernr As Slot
        Get
            Return ic.SlotByIndex(S10_pa0001.slotindex_pernr)
        End Get
    End Property
#End Region
#Region "Property Slot ename"
    Public ReadOnly Property ename As Slot
        Get
            Return ic.SlotByIndex(S10_pa0001.slotindex_ename)
        End Get
    End Property
#End Region

End Class

''' <summary>
''' Typed view over an object of class "params" with a single String field. It follows the same
''' order of steps as the other wrappers: construct, run Initialize_slotindex, then read or write.
''' </summary>
Public Class S10_params
    Inherits Any
    ''' <summary>
    ''' Single Shared index for this class, filled by Initialize_slotindex and read by
    ''' S10_Slots_params.
    ''' </summary>
    Friend Shared slotindex_id As Integer

    Public Sub New()
        S10classname = "params"
    End Sub

    ''' <summary>
    ''' Resolves "id" once for every params wrapper and companion. Calling it again replaces the
    ''' stored index.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_id = ic.IndexByName("id")
    End Sub
#Region "Get/Set Interface section: "
#Region "Property Interface id"
    ''' <summary>
    ''' Reads and writes id as text through StringByIndex. Nothing here checks the value.
    ''' </summary>
    Public Property id As String
        Get
            Return ic.StringByIndex(slotindex_id)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_id) = value
        End Set
    End Property
#End Region
#End Region

    ''' <summary>
    ''' Returns a new companion around ic. It adds no state beyond ic.
    ''' </summary>
    Public Function Slot() As S10_Slots_params
        Return New S10_Slots_params(ic)
    End Function

End Class

''' <summary>
''' Slot-level companion to S10_params, exposing the Slot at S10_params.slotindex_id.
''' </summary>
Public Class S10_Slots_params
    Public ic As SmaragdObject

    Public Sub New(myic As SmaragdObject)
        ic = myic
    End Sub

#Region "Property Slot id"
    ''' <summary>
    ''' Returns SlotByIndex for the id field through the same Shared index the typed property uses.
    ''' </summary>
    Public ReadOnly Property id As Slot
        Get
            Return ic.SlotByIndex(S10_params.slotindex_id)
        End Get
    End Property
#End Region

End Class

''' <summary>
''' Typed view over an object of class "pdfdocument" with 11 fields. It has one Date, two Boolean
''' and one Integer field; the rest are String. Each property uses the accessor matching its
''' declared type at a Shared index.
''' </summary>
Public Class S10_pdfdocument
    Inherits Any
    ''' <summary>
    ''' Positions resolved by Initialize_slotindex and shared by every pdfdocument wrapper and
    ''' S10_Slots_pdfdocument.
    ''' </summary>
    Friend Shared slotindex_fullname As Integer
    Friend Shared slotindex_name As Integer
    Friend Shared slotindex_filename As Integer
    Friend Shared slotindex_created As Integer
    Friend Shared slotindex_created_text As Integer
    ''' <summary>
    ''' Belongs to this class only; it is resolved separately from S10_order.slotindex_kunnr and can
    ''' hold a different number.
    ''' </summary>
    Friend Shared slotindex_kunnr As Integer
    Friend Shared slotindex_downloadlink As Integer
    Friend Shared slotindex_draft As Integer
    Friend Shared slotindex_selected As Integer
    Friend Shared slotindex_pagecount As Integer
    Friend Shared slotindex_select_html As Integer

    Public Sub New()
        S10classname = "pdfdocument"
    End Sub

    ''' <summary>
    ''' Fills all 11 Shared indexes from IndexByName. Both this wrapper and its companion depend on
    ''' it, so it must run before the first access through either.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_fullname = ic.IndexByName("fullname")
        slotindex_name = ic.IndexByName("name")
        slotindex_filename = ic.IndexByName("filename")
        slotindex_created = ic.IndexByName("created")
        slotindex_created_text = ic.IndexByName("created_text")
        slotindex_kunnr = ic.IndexByName("kunnr")
        slotindex_downloadlink = ic.IndexByName("downloadlink")
        slotindex_draft = ic.IndexByName("draft")
        slotindex_selected = ic.IndexByName("selected")
        slotindex_pagecount = ic.IndexByName("pagecount")
        slotindex_select_html = ic.IndexByName("select_html")
    End Sub
#Region "Get/Set Interface section: "
#Region "Property Interface fullname"
    Public Property fullname As String
        Get
            Return ic.StringByIndex(slotindex_fullname)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_fullname) = value
        End Set
    End Property
#End Region
#Region "Property Interface name"
    Public Property name As String
        Get
            Return ic.StringByIndex(slotindex_name)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_name) = value
        End Set
    End Property
#End Region
#Region "Property Interface filename"
    Public Property filename As String
        Get
            Return ic.StringByIndex(slotindex_filename)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_filename) = value
        End Set
    End Property
#End Region
#Region "Property Interface created"
    ''' <summary>
    ''' Stored as a Date through DateByIndex. created_text is a separate String slot, and setting
    ''' created does not change it here.
    ''' </summary>
    Public Property created As Date
        Get
            Return ic.DateByIndex(slotindex_created)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_created) = value
        End Set
    End Property
#End Region
#Region "Property Interface created_text"
    Public Property created_text As String
        Get
            Return ic.StringByIndex(slotindex_created_text)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_created_text) = value
        End Set
    End Property
#End Region
#Region "Property Interface kunnr"
    Public Property kunnr As String
        Get
            Return ic.StringByIndex(slotindex_kunnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kunnr) = value
        End Set
    End Property
#End Region
#Region "Property Interface downloadlink"
    Public Property downloadlink As String
        Get
            Return ic.StringByIndex(slotindex_downloadlink)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_downloadlink) = value
        End Set
    End Property
#End Region
#Region "Property Interface draft"
    ''' <summary>
    ''' draft and selected are the two Boolean fields, read and written through BooleanByIndex, so
    ''' callers see True or False rather than text.
    ''' </summary>
    Public Property draft As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_draft)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_draft) = value
        End Set
    End Property
#End Region
#Region "Property Interface selected"
    Public Property selected As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_selected)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_selected) = value
        End Set
    End Property
#End Region
#Region "Property Interface pagecount"
    ''' <summary>
    ''' Stored through IntegerByIndex. For example, setting pagecount to 3 writes 3 at
    ''' slotindex_pagecount, and a read returns it from the same position; this class places no
    ''' bounds on the value.
    ''' </summary>
    Public Property pagecount As Integer
        Get
            Return ic.IntegerByIndex(slotindex_pagecount)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_pagecount) = value
        End Set
    End Property
#End Region
#Region "Property Interface select_html"
    ''' <summary>
    ''' Held as plain text in its own slot. This class does not build or check its content.
    ''' </summary>
    Public Property select_html As String
        Get
            Return ic.StringByIndex(slotindex_select_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_select_html) = value
        End Set
    End Property
#End Region
#End Region

    ''' <summary>
    ''' Builds a new S10_Slots_pdfdocument around ic. It relies on this class's Shared indexes
    ''' having been filled by Initialize_slotindex.
    ''' </summary>
    Public Function Slot() As S10_Slots_pdfdocument
        Return New S10_Slots_pdfdocument(ic)
    End Function

End Class

''' <summary>
''' Slot-level companion to S10_pdfdocument. All 11 properties return SlotByIndex at the matching
''' S10_pdfdocument index, whatever the field's typed property returns.
''' </summary>
Public Class S10_Slots_pdfdocument
    Public ic As SmaragdObject

    Public Sub New(myic As SmaragdObject)
        ic = myic
    End Sub

#Region "Property Slot fullname"
    Public ReadOnly Property fullname As Slot
        Get
            Return ic.SlotByIndex(S10_pdfdocument.slotindex_fullname)
        End Get
    End Property
#End Region
#Region "Property Slot name"
    Public ReadOnly Property name As Slot
        Get
            Return ic.SlotByIndex(S10_pdfdocument.slotindex_name)
        End Get
    End Property
#End Region
#Region "Property Slot filename"
    Public ReadOnly Property filename As Slot
        Get
            Return ic.SlotByIndex(S10_pdfdocument.slotindex_filename)
        End Get
    End Property
#End Region
#Region "Property Slot created"
    Public ReadOnly Property created As Slot
        Get
            Return ic.SlotByIndex(S10_pdfdocument.slotindex_created)
        End Get
    End Property
#End Region
#Region "Property Slot created_text"
    Public ReadOnly Property created_text As Slot
        Get
            Return ic.SlotByIndex(S10_pdfdocument.slotindex_created_text)
        End Get
    End Property
#End Region
#Region "Property Slot kunnr"
    Public ReadOnly Property kunnr As Slot
        Get
            Return ic.SlotByIndex(S10_pdfdocument.slotindex_kunnr)
        End Get
    End Property
#End Region
#Region "Property Slot downloadlink"
    Public ReadOnly Property downloadlink As Slot
        Get
            Return ic.SlotByIndex(S10_pdfdocument.slotindex_downloadlink)
        End Get
    End Property
#End Region
#Region "Property Slot draft"
    ''' <summary>
    ''' Returns the Slot behind the Boolean draft field, through the same index BooleanByIndex uses
    ''' in the typed wrapper.
    ''' </summary>
    Public ReadOnly Property draft As Slot
        Get
            Return ic.SlotByIndex(S10_pdfdocument.slotindex_draft)
        End Get
    End Property
#End Region
#Region "Property Slot selected"
    Public ReadOnly Property selected As Slot
        Get
            Return ic.SlotByIndex(S10_pdfdocument.slotindex_selected)
        End Get
    End Property
#End Region
#Region "Property Slot pagecount"
    Public ReadOnly Property pagecount As Slot
        Get
            Return ic.SlotByIndex(S10_pdfdocument.slotindex_pagecount)
        End Get
    End Property
#End Region
#Region "Property Slot select_html"
    ''' <summary>
    ''' Last of the companion properties; like the rest, it reads S10_pdfdocument's Shared index at
    ''' call time, so it follows any later call to Initialize_slotindex.
    ''' </summary>
    Public ReadOnly Property select_html As Slot
        Get
            Return ic.SlotByIndex(S10_pdfdocument.slotindex_select_html)
        End Get
    End Property
#End Region

End Class
