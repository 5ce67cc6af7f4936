' Wraps generic SmaragdObject instances so that their named slots can be used as typed properties
' (S10_vbap, S10_vbapmini1) or as Slot handles (S10_Slots_vbak, S10_Slots_vbap). The value classes
' turn slot names into integer positions once, in Initialize_slotindex, and keep them in Shared
' fields. Their properties then pass those positions to ic's typed ByIndex accessors. Each Slots
' class reads the Shared positions of its matching value class, so S10_Slots_vbak depends on
' S10_vbak and S10_Slots_vbap on S10_vbap. Because the positions are shared across instances,
' Initialize_slotindex must run before any property of its class or of the matching Slots class is
' used, and every object of that class must keep the same slot order.
Imports NormeLor

''' <summary>
''' Returns Slot handles rather than values for the vbak slots, so callers can work with the slot
''' itself. Every property resolves its position through a Shared field of S10_vbak, which this
''' class does not set. Those positions must already be filled in, through S10_vbak, before any
''' property here is read.
''' </summary>
Public Class S10_Slots_vbak
    ''' <summary>
    ''' Public and assigned only by the constructor in this class. Every property reads it at call
    ''' time rather than keeping a copy, so if the field is reassigned later, all later lookups go
    ''' to the new object.
    ''' </summary>
    Public ic As SmaragdObject

    ''' <summary>
    ''' Stores the given reference as it is, without checking it. A Nothing argument is not rejected
    ''' here; it only fails on the first property read, when SlotByIndex is called on Nothing.
    ''' </summary>
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub

    ''' <summary>
    ''' Nothing is cached between calls. Each read calls SlotByIndex with whatever value
    ''' S10_vbak.slotindex_vbeln holds at that moment, so a later re-initialisation of S10_vbak
    ''' changes what the same property returns.
    ''' </summary>
    Public ReadOnly Property vbeln As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_vbeln)
        End Get
    End Property
    Public ReadOnly Property augru As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_augru)
        End Get
    End Property
    Public ReadOnly Property vsbed As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_vsbed)
        End Get
    End Property
    Public ReadOnly Property bstnk As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_bstnk)
        End Get
    End Property
    Public ReadOnly Property bsark As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_bsark)
        End Get
    End Property
    Public ReadOnly Property ihrez As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_ihrez)
        End Get
    End Property
    Public ReadOnly Property bname As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_bname)
        End Get
    End Property
    ''' <summary>
    ''' The property name, the S10_vbak field suffix and the slot name all match. When a slot is
    ''' added, all three must be added together, and S10_vbak must resolve the new field before this
    ''' getter is used.
    ''' </summary>
    Public ReadOnly Property auart As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_auart)
        End Get
    End Property
    Public ReadOnly Property awahr As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_awahr)
        End Get
    End Property
    Public ReadOnly Property gueen As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_gueen)
        End Get
    End Property
    Public ReadOnly Property doctype As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_doctype)
        End Get
    End Property
    Public ReadOnly Property incoterms As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_incoterms)
        End Get
    End Property
    Public ReadOnly Property incoterms_text As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_incoterms_text)
        End Get
    End Property
    Public ReadOnly Property ch_on As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_ch_on)
        End Get
    End Property
    Public ReadOnly Property req_date_h As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_req_date_h)
        End Get
    End Property
    Public ReadOnly Property comp_dlv As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_comp_dlv)
        End Get
    End Property
    Public ReadOnly Property ship_cond As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_ship_cond)
        End Get
    End Property
    Public ReadOnly Property ref_1 As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_ref_1)
        End Get
    End Property
    Public ReadOnly Property prsdt As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_prsdt)
        End Get
    End Property
    Public ReadOnly Property vsart As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_vsart)
        End Get
    End Property
    Public ReadOnly Property zterm As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_zterm)
        End Get
    End Property
    Public ReadOnly Property gwldt As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_gwldt)
        End Get
    End Property
    Public ReadOnly Property bnddt As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_bnddt)
        End Get
    End Property
    ''' <summary>
    ''' Returns a separate slot from bnddt, found at its own position; the two handles are not
    ''' linked by this class.
    ''' </summary>
    Public ReadOnly Property bnddt_month_text As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_bnddt_month_text)
        End Get
    End Property
    Public ReadOnly Property islead As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_islead)
        End Get
    End Property
    Public ReadOnly Property changelevel As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_changelevel)
        End Get
    End Property
    ''' <summary>
    ''' A separate slot from awahr; this class does not relate the two positions to each other.
    ''' </summary>
    Public ReadOnly Property awahr_out As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_awahr_out)
        End Get
    End Property
    Public ReadOnly Property ordertype As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_ordertype)
        End Get
    End Property
    Public ReadOnly Property dropdown_ordertype As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_dropdown_ordertype)
        End Get
    End Property
    Public ReadOnly Property change_allowed As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_change_allowed)
        End Get
    End Property
    Public ReadOnly Property texts_html As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_texts_html)
        End Get
    End Property
    ''' <summary>
    ''' The four rfc slots and rfcmessages are returned as plain Slot handles like all the others.
    ''' This wrapper places no order on how they are read or filled; any such order lives in the
    ''' code that uses them.
    ''' </summary>
    Public ReadOnly Property rfc_salesorder As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_rfc_salesorder)
        End Get
    End Property
    Public ReadOnly Property rfc_orderdetails As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_rfc_orderdetails)
        End Get
    End Property
    Public ReadOnly Property rfc_input As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_rfc_input)
        End Get
    End Property
    Public ReadOnly Property rfc_output As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_rfc_output)
        End Get
    End Property
    Public ReadOnly Property rfcmessages As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_rfcmessages)
        End Get
    End Property
    Public ReadOnly Property contract As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_contract)
        End Get
    End Property
    ''' <summary>
    ''' The addon slots come in three families (order, offer, inquiry) of three each. Every one has
    ''' its own S10_vbak index field, so the families never share a position.
    ''' </summary>
    Public ReadOnly Property orderaddon1 As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_orderaddon1)
        End Get
    End Property
    Public ReadOnly Property orderaddon2 As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_orderaddon2)
        End Get
    End Property
    Public ReadOnly Property orderaddon3 As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_orderaddon3)
        End Get
    End Property
    Public ReadOnly Property offeraddon1 As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_offeraddon1)
        End Get
    End Property
    Public ReadOnly Property offeraddon2 As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_offeraddon2)
        End Get
    End Property
    Public ReadOnly Property offeraddon3 As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_offeraddon3)
        End Get
    End Property
    Public ReadOnly Property inquiryaddon1 As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_inquiryaddon1)
        End Get
    End Property
    Public ReadOnly Property inquiryaddon2 As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_inquiryaddon2)
        End Get
    End Property
    Public ReadOnly Property inquiryaddon3 As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_inquiryaddon3)
        End Get
    End Property
    ''' <summary>
    ''' Button slots come in pairs per family, unlike the triples of addon slots above; each still
    ''' maps to its own index field in S10_vbak.
    ''' </summary>
    Public ReadOnly Property orderbuttons1 As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_orderbuttons1)
        End Get
    End Property
    Public ReadOnly Property orderbuttons2 As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_orderbuttons2)
        End Get
    End Property
    Public ReadOnly Property offerbuttons1 As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_offerbuttons1)
        End Get
    End Property
    Public ReadOnly Property offerbuttons2 As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_offerbuttons2)
        End Get
    End Property
    Public ReadOnly Property inquirybuttons1 As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_inquirybuttons1)
        End Get
    End Property
    Public ReadOnly Property inquirybuttons2 As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_inquirybuttons2)
        End Get
    End Property
    ''' <summary>
    ''' Like every other getter in this class, it looks up by position and not by name. If the vbak
    ''' object's slot order differs from the one S10_vbak resolved, this returns whatever slot sits
    ''' at that position.
    ''' </summary>
    Public ReadOnly Property mys10cis As Slot
        Get
            Return ic.SlotByIndex(S10_vbak.slotindex_mys10cis)
        End Get
    End Property
End Class

''' <summary>
''' Typed view of an object whose S10 class name is "vbap". Values are read and written through the
''' inherited ic, using positions that Initialize_slotindex resolved. The Slot function gives a
''' parallel view that returns Slot handles for the same positions.
''' </summary>
Public Class S10_vbap : Inherits NormeLor.Any

    ''' <summary>
    ''' There are 38 Shared fields, one per slot, each holding the position that
    ''' Initialize_slotindex found. Being Shared, one value serves every S10_vbap instance. Friend
    ''' scope lets S10_Slots_vbap, in the same assembly, read them. As Integer fields they start at
    ''' 0, so before initialisation every property would address position 0.
    ''' </summary>
    Friend Shared slotindex_vbeln As Integer
    Friend Shared slotindex_posnr As Integer
    Friend Shared slotindex_matnr As Integer
    Friend Shared slotindex_matkl As Integer
    Friend Shared slotindex_spart As Integer
    Friend Shared slotindex_vrkme As Integer
    Friend Shared slotindex_ntgew As Integer
    Friend Shared slotindex_brgew As Integer
    Friend Shared slotindex_gewei As Integer
    Friend Shared slotindex_volum As Integer
    Friend Shared slotindex_voleh As Integer
    Friend Shared slotindex_lprio As Integer
    Friend Shared slotindex_kondm As Integer
    Friend Shared slotindex_vstel As Integer
    Friend Shared slotindex_delivered As Integer
    Friend Shared slotindex_delivered_unit As Integer
    Friend Shared slotindex_docflow_html As Integer
    Friend Shared slotindex_allvbep As Integer
    Friend Shared slotindex_position_detail_changelevel As Integer
    Friend Shared slotindex_orderpositionaddon1 As Integer
    Friend Shared slotindex_orderpositionaddon2 As Integer
    Friend Shared slotindex_orderpositionaddon3 As Integer
    Friend Shared slotindex_orderpositionaddon4 As Integer
    Friend Shared slotindex_offerpositionaddon1 As Integer
    Friend Shared slotindex_offerpositionaddon2 As Integer
    Friend Shared slotindex_offerpositionaddon3 As Integer
    Friend Shared slotindex_offerpositionaddon4 As Integer
    Friend Shared slotindex_inquirypositionaddon1 As Integer
    Friend Shared slotindex_inquirypositionaddon2 As Integer
    Friend Shared slotindex_inquirypositionaddon3 As Integer
    Friend Shared slotindex_inquirypositionaddon4 As Integer
    Friend Shared slotindex_orderpositionbuttons1 As Integer
    Friend Shared slotindex_orderpositionbuttons2 As Integer
    Friend Shared slotindex_offerpositionbuttons1 As Integer
    Friend Shared slotindex_offerpositionbuttons2 As Integer
    Friend Shared slotindex_inquirypositionbuttons1 As Integer
    Friend Shared slotindex_inquirypositionbuttons2 As Integer
    Friend Shared slotindex_mys10cis As Integer

    ''' <summary>
    ''' Only sets the S10 class name on the base class. It does not resolve slot positions, so a new
    ''' instance still relies on Initialize_slotindex having run, on this or another instance.
    ''' </summary>
    Public Sub New()
        MyBase.S10classname = "vbap"
    End Sub

    ''' <summary>
    ''' Asks the inherited ic for each slot's position by name and writes it to the matching Shared
    ''' field. Because the fields are Shared, the last instance to call this decides the positions
    ''' for all instances and for S10_Slots_vbap. For example, if IndexByName("ntgew") gives 6, then
    ''' from then on ntgew and S10_Slots_vbap.ntgew both use position 6 on whichever object they
    ''' wrap. The order of the assignments does not matter; each one is independent.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_vbeln = ic.IndexByName("vbeln")
        slotindex_posnr = ic.IndexByName("posnr")
        slotindex_matnr = ic.IndexByName("matnr")
        slotindex_matkl = ic.IndexByName("matkl")
        slotindex_spart = ic.IndexByName("spart")
        slotindex_vrkme = ic.IndexByName("vrkme")
        slotindex_ntgew = ic.IndexByName("ntgew")
        slotindex_brgew = ic.IndexByName("brgew")
        slotindex_gewei = ic.IndexByName("gewei")
        slotindex_volum = ic.IndexByName("volum")
        slotindex_voleh = ic.IndexByName("voleh")
        slotindex_lprio = ic.IndexByName("lprio")
        slotindex_kondm = ic.IndexByName("kondm")
        slotindex_vstel = ic.IndexByName("vstel")
        slotindex_delivered = ic.IndexByName("delivered")
        slotindex_delivered_unit = ic.IndexByName("delivered_unit")
        slotindex_docflow_html = ic.IndexByName("docflow_html")
        ' allvbep is resolved the same way as the value slots; only its accessor differs later,
        ' FolderByIndex instead of a typed value accessor.
        slotindex_allvbep = ic.IndexByName("allvbep")
        slotindex_position_detail_changelevel = ic.IndexByName("position_detail_changelevel")
        slotindex_orderpositionaddon1 = ic.IndexByName("orderpositionaddon1")
        slotindex_orderpositionaddon2 = ic.IndexByName("orderpositionaddon2")
        slotindex_orderpositionaddon3 = ic.IndexByName("orderpositionaddon3")
        slotindex_orderpositionaddon4 = ic.IndexByName("orderpositionaddon4")
        slotindex_offerpositionaddon1 = ic.IndexByName("offerpositionaddon1")
        slotindex_offerpositionaddon2 = ic.IndexByName("offerpositionaddon2")
        slotindex_offerpositionaddon3 = ic.IndexByName("offerpositionaddon3")
        slotindex_offerpositionaddon4 = ic.IndexByName("offerpositionaddon4")
        slotindex_inquirypositionaddon1 = ic.IndexByName("inquirypositionaddon1")
        slotindex_inquirypositionaddon2 = ic.IndexByName("inquirypositionaddon2")
        slotindex_inquirypositionaddon3 = ic.IndexByName("inquirypositionaddon3")
        slotindex_inquirypositionaddon4 = ic.IndexByName("inquirypositionaddon4")
        slotindex_orderpositionbuttons1 = ic.IndexByName("orderpositionbuttons1")
        slotindex_orderpositionbuttons2 = ic.IndexByName("orderpositionbuttons2")
        slotindex_offerpositionbuttons1 = ic.IndexByName("offerpositionbuttons1")
        slotindex_offerpositionbuttons2 = ic.IndexByName("offerpositionbuttons2")
        slotindex_inquirypositionbuttons1 = ic.IndexByName("inquirypositionbuttons1")
        slotindex_inquirypositionbuttons2 = ic.IndexByName("inquirypositionbuttons2")
        ' The last entry must stay in step with the mys10cis properties below and in
        ' S10_Slots_vbap, since all three read this field.
        slotindex_mys10cis = ic.IndexByName("mys10cis")
    End Sub

    ''' <summary>
    ''' Every value property follows this pattern: the getter and setter call the same typed
    ''' accessor with the same Shared position, so a value written through one is what the other
    ''' reads, on the same ic.
    ''' </summary>
    Public Property vbeln As String
        Get
            Return ic.StringByIndex(slotindex_vbeln)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vbeln) = value
        End Set
    End Property
    Public Property posnr As String
        Get
            Return ic.StringByIndex(slotindex_posnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_posnr) = value
        End Set
    End Property
    Public Property matnr As String
        Get
            Return ic.StringByIndex(slotindex_matnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_matnr) = value
        End Set
    End Property
    Public Property matkl As String
        Get
            Return ic.StringByIndex(slotindex_matkl)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_matkl) = value
        End Set
    End Property
    Public Property spart As String
        Get
            Return ic.StringByIndex(slotindex_spart)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spart) = value
        End Set
    End Property
    Public Property vrkme As String
        Get
            Return ic.StringByIndex(slotindex_vrkme)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vrkme) = value
        End Set
    End Property
    ''' <summary>
    ''' ntgew, brgew and volum go through DecimalByIndex, not StringByIndex. Code that reaches these
    ''' slots another way should use the decimal accessor so that the types match.
    ''' </summary>
    Public Property ntgew As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_ntgew)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_ntgew) = value
        End Set
    End Property
    Public Property brgew As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_brgew)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_brgew) = value
        End Set
    End Property
    ''' <summary>
    ''' gewei and voleh are strings stored separately from the decimal amounts; this class never
    ''' links an amount to its unit.
    ''' </summary>
    Public Property gewei As String
        Get
            Return ic.StringByIndex(slotindex_gewei)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_gewei) = value
        End Set
    End Property
    Public Property volum As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_volum)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_volum) = value
        End Set
    End Property
    Public Property voleh As String
        Get
            Return ic.StringByIndex(slotindex_voleh)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_voleh) = value
        End Set
    End Property
    Public Property lprio As String
        Get
            Return ic.StringByIndex(slotindex_lprio)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_lprio) = value
        End Set
    End Property
    Public Property kondm As String
        Get
            Return ic.StringByIndex(slotindex_kondm)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kondm) = value
        End Set
    End Property
    Public Property vstel As String
        Get
            Return ic.StringByIndex(slotindex_vstel)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vstel) = value
        End Set
    End Property
    ''' <summary>
    ''' delivered is stored and returned as a String, not a number, through StringByIndex like the
    ''' other text slots.
    ''' </summary>
    Public Property delivered As String
        Get
            Return ic.StringByIndex(slotindex_delivered)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_delivered) = value
        End Set
    End Property
    Public Property delivered_unit As String
        Get
            Return ic.StringByIndex(slotindex_delivered_unit)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_delivered_unit) = value
        End Set
    End Property
    ''' <summary>
    ''' docflow_html is handled as an ordinary string; the property neither builds nor checks its
    ''' content.
    ''' </summary>
    Public Property docflow_html As String
        Get
            Return ic.StringByIndex(slotindex_docflow_html)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_docflow_html) = value
        End Set
    End Property
    ''' <summary>
    ''' Has only a getter, so the slot cannot be replaced through this property; callers get the
    ''' Folder that FolderByIndex returns for the position.
    ''' </summary>
    Public ReadOnly Property allvbep As Folder
        Get
            Return ic.FolderByIndex(slotindex_allvbep)
        End Get
    End Property
    ''' <summary>
    ''' Reads and writes through IntegerByIndex, the only Integer-typed value in this class.
    ''' </summary>
    Public Property position_detail_changelevel As Integer
        Get
            Return ic.IntegerByIndex(slotindex_position_detail_changelevel)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_position_detail_changelevel) = value
        End Set
    End Property
    ''' <summary>
    ''' The order, offer and inquiry families have four addon strings each (twelve in total). Each
    ''' has its own Shared position, so writing one never touches another.
    ''' </summary>
    Public Property orderpositionaddon1 As String
        Get
            Return ic.StringByIndex(slotindex_orderpositionaddon1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_orderpositionaddon1) = value
        End Set
    End Property
    Public Property orderpositionaddon2 As String
        Get
            Return ic.StringByIndex(slotindex_orderpositionaddon2)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_orderpositionaddon2) = value
        End Set
    End Property
    Public Property orderpositionaddon3 As String
        Get
            Return ic.StringByIndex(slotindex_orderpositionaddon3)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_orderpositionaddon3) = value
        End Set
    End Property
    Public Property orderpositionaddon4 As String
        Get
            Return ic.StringByIndex(slotindex_orderpositionaddon4)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_orderpositionaddon4) = value
        End Set
    End Property
    Public Property offerpositionaddon1 As String
        Get
            Return ic.StringByIndex(slotindex_offerpositionaddon1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_offerpositionaddon1) = value
        End Set
    End Property
    Public Property offerpositionaddon2 As String
        Get
            Return ic.StringByIndex(slotindex_offerpositionaddon2)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_offerpositionaddon2) = value
        End Set
    End Property
    Public Property offerpositionaddon3 As String
        Get
            Return ic.StringByIndex(slotindex_offerpositionaddon3)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_offerpositionaddon3) = value
        End Set
    End Property
    Public Property offerpositionaddon4 As String
        Get
            Return ic.StringByIndex(slotindex_offerpositionaddon4)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_offerpositionaddon4) = value
        End Set
    End Property
    Public Property inquirypositionaddon1 As String
        Get
            Return ic.StringByIndex(slotindex_inquirypositionaddon1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_inquirypositionaddon1) = value
        End Set
    End Property
    Public Property inquirypositionaddon2 As String
        Get
            Return ic.StringByIndex(slotindex_inquirypositionaddon2)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_inquirypositionaddon2) = value
        End Set
    End Property
    Public Property inquirypositionaddon3 As String
        Get
            Return ic.StringByIndex(slotindex_inquirypositionaddon3)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_inquirypositionaddon3) = value
        End Set
    End Property
    Public Property inquirypositionaddon4 As String
        Get
            Return ic.StringByIndex(slotindex_inquirypositionaddon4)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_inquirypositionaddon4) = value
        End Set
    End Property
    ''' <summary>
    ''' The button strings come in pairs per family (six in total), and each is read and written
    ''' independently through StringByIndex.
    ''' </summary>
    Public Property orderpositionbuttons1 As String
        Get
            Return ic.StringByIndex(slotindex_orderpositionbuttons1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_orderpositionbuttons1) = value
        End Set
    End Property
    Public Property orderpositionbuttons2 As String
        Get
            Return ic.StringByIndex(slotindex_orderpositionbuttons2)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_orderpositionbuttons2) = value
        End Set
    End Property
    Public Property offerpositionbuttons1 As String
        Get
            Return ic.StringByIndex(slotindex_offerpositionbuttons1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_offerpositionbuttons1) = value
        End Set
    End Property
    Public Property offerpositionbuttons2 As String
        Get
            Return ic.StringByIndex(slotindex_offerpositionbuttons2)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_offerpositionbuttons2) = value
        End Set
    End Property
    Public Property inquirypositionbuttons1 As String
        Get
            Return ic.StringByIndex(slotindex_inquirypositionbuttons1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_inquirypositionbuttons1) = value
        End Set
    End Property
    Public Property inquirypositionbuttons2 As String
        Get
            Return ic.StringByIndex(slotindex_inquirypositionbuttons2)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_inquirypositionbuttons2) = value
        End Set
    End Property
    ''' <summary>
    ''' The slot is read and written through ObjectByIndex. The property type here is veltemex, the
    ''' same name as the enclosing namespace.
    ''' </summary>
    Public Property mys10cis As veltemex
        Get
            ' Returns whatever ObjectByIndex yields for the position as the property's declared
            ' type; the getter itself makes no type check.
            Return ic.ObjectByIndex(slotindex_mys10cis)
        End Get
        Set(ByVal value As veltemex)
            ' Stores the given value through ObjectByIndex at the same position the getter reads,
            ' so a value set here is what the getter returns afterwards on this ic.
            ic.ObjectByIndex(slotindex_mys10cis) = value
        End Set
    End Property
    ''' <summary>
    ''' Builds a new wrapper on every call, passing this instance's ic, so the handles it returns
    ''' belong to the same object. Nothing is cached: calling Slot() twice gives two wrappers over
    ''' one ic.
    ''' </summary>
    Public Function Slot() As S10_Slots_vbap
        Return New S10_Slots_vbap(ic)
    End Function
End Class

''' <summary>
''' Handle-returning companion to S10_vbap. Every property uses the Friend Shared positions of
''' S10_vbap, so S10_vbap.Initialize_slotindex must have run before these are used.
''' </summary>
Public Class S10_Slots_vbap
    ''' <summary>
    ''' Set by the constructor, normally from S10_vbap.Slot(). It is read on every property access,
    ''' so changing it redirects later lookups.
    ''' </summary>
    Public ic As SmaragdObject

    ''' <summary>
    ''' Keeps the reference without checking it; a Nothing value fails only when a property first
    ''' calls SlotByIndex.
    ''' </summary>
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub

    ''' <summary>
    ''' Nothing is cached; each read looks up the current S10_vbap.slotindex_vbeln, so it follows
    ''' any later re-initialisation of S10_vbap.
    ''' </summary>
    Public ReadOnly Property vbeln As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_vbeln)
        End Get
    End Property
    Public ReadOnly Property posnr As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_posnr)
        End Get
    End Property
    Public ReadOnly Property matnr As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_matnr)
        End Get
    End Property
    Public ReadOnly Property matkl As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_matkl)
        End Get
    End Property
    Public ReadOnly Property spart As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_spart)
        End Get
    End Property
    Public ReadOnly Property vrkme As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_vrkme)
        End Get
    End Property
    ''' <summary>
    ''' Returns a Slot handle whatever the value type; the decimal nature of ntgew matters only in
    ''' S10_vbap's property, not here.
    ''' </summary>
    Public ReadOnly Property ntgew As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_ntgew)
        End Get
    End Property
    Public ReadOnly Property brgew As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_brgew)
        End Get
    End Property
    Public ReadOnly Property gewei As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_gewei)
        End Get
    End Property
    Public ReadOnly Property volum As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_volum)
        End Get
    End Property
    Public ReadOnly Property voleh As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_voleh)
        End Get
    End Property
    Public ReadOnly Property lprio As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_lprio)
        End Get
    End Property
    Public ReadOnly Property kondm As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_kondm)
        End Get
    End Property
    Public ReadOnly Property vstel As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_vstel)
        End Get
    End Property
    Public ReadOnly Property delivered As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_delivered)
        End Get
    End Property
    Public ReadOnly Property delivered_unit As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_delivered_unit)
        End Get
    End Property
    Public ReadOnly Property docflow_html As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_docflow_html)
        End Get
    End Property
    ''' <summary>
    ''' allvbep is returned as a Slot here, while S10_vbap exposes the same position as a Folder.
    ''' </summary>
    Public ReadOnly Property allvbep As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_allvbep)
        End Get
    End Property
    ''' <summary>
    ''' Uses the same position as S10_vbap's Integer property of this name; this getter only hands
    ''' out the slot.
    ''' </summary>
    Public ReadOnly Property position_detail_changelevel As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_position_detail_changelevel)
        End Get
    End Property
    ''' <summary>
    ''' The twelve addon getters and six button getters below follow S10_vbap's fields one for one;
    ''' adding a slot means adding it in the value class first.
    ''' </summary>
    Public ReadOnly Property orderpositionaddon1 As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_orderpositionaddon1)
        End Get
    End Property
    Public ReadOnly Property orderpositionaddon2 As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_orderpositionaddon2)
        End Get
    End Property
    Public ReadOnly Property orderpositionaddon3 As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_orderpositionaddon3)
        End Get
    End Property
    Public ReadOnly Property orderpositionaddon4 As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_orderpositionaddon4)
        End Get
    End Property
    Public ReadOnly Property offerpositionaddon1 As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_offerpositionaddon1)
        End Get
    End Property
    Public ReadOnly Property offerpositionaddon2 As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_offerpositionaddon2)
        End Get
    End Property
    Public ReadOnly Property offerpositionaddon3 As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_offerpositionaddon3)
        End Get
    End Property
    Public ReadOnly Property offerpositionaddon4 As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_offerpositionaddon4)
        End Get
    End Property
    Public ReadOnly Property inquirypositionaddon1 As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_inquirypositionaddon1)
        End Get
    End Property
    Public ReadOnly Property inquirypositionaddon2 As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_inquirypositionaddon2)
        End Get
    End Property
    Public ReadOnly Property inquirypositionaddon3 As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_inquirypositionaddon3)
        End Get
    End Property
    Public ReadOnly Property inquirypositionaddon4 As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_inquirypositionaddon4)
        End Get
    End Property
    Public ReadOnly Property orderpositionbuttons1 As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_orderpositionbuttons1)
        End Get
    End Property
    Public ReadOnly Property orderpositionbuttons2 As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_orderpositionbuttons2)
        End Get
    End Property
    Public ReadOnly Property offerpositionbuttons1 As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_offerpositionbuttons1)
        End Get
    End Property
    Public ReadOnly Property offerpositionbuttons2 As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_offerpositionbuttons2)
        End Get
    End Property
    Public ReadOnly Property inquirypositionbuttons1 As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_inquirypositionbuttons1)
        End Get
    End Property
    Public ReadOnly Property inquirypositionbuttons2 As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_inquirypositionbuttons2)
        End Get
    End Property
    ''' <summary>
    ''' Reads the same Shared position as the veltemex-typed property in S10_vbap, so both address
    ''' one slot on the wrapped object.
    ''' </summary>
    Public ReadOnly Property mys10cis As Slot
        Get
            Return ic.SlotByIndex(S10_vbap.slotindex_mys10cis)
        End Get
    End Property
End Class

''' <summary>
''' Typed view of an object whose S10 class name is "vbapmini1", with twelve slots. It follows the
''' same pattern as S10_vbap: resolve positions once in Initialize_slotindex, then use typed ByIndex
''' accessors.
''' </summary>
Public Class S10_vbapmini1 : Inherits NormeLor.Any

    ''' <summary>
    ''' These Shared fields are separate from S10_vbap's fields of the same names (vbeln, posnr,
    ''' matnr, vrkme, spart). Each class resolves them against its own objects, so the same name can
    ''' map to different positions in the two classes.
    ''' </summary>
    Friend Shared slotindex_audat As Integer
    Friend Shared slotindex_vbeln As Integer
    Friend Shared slotindex_posnr As Integer
    Friend Shared slotindex_matnr As Integer
    Friend Shared slotindex_wktnr As Integer
    Friend Shared slotindex_kwmeng As Integer
    Friend Shared slotindex_vrkme As Integer
    Friend Shared slotindex_netwr As Integer
    Friend Shared slotindex_waerk As Integer
    Friend Shared slotindex_vkorg As Integer
    Friend Shared slotindex_vtweg As Integer
    Friend Shared slotindex_spart As Integer

    ''' <summary>
    ''' Sets only the class name; positions stay at whatever the Shared fields hold (0 until first
    ''' initialised) until Initialize_slotindex runs.
    ''' </summary>
    Public Sub New()
        MyBase.S10classname = "vbapmini1"
    End Sub

    ''' <summary>
    ''' Resolves all twelve names through the inherited ic and overwrites the Shared positions used
    ''' by every S10_vbapmini1 instance. For example, if "audat" comes back as 0 and "vbeln" as 1,
    ''' every instance from then on reads audat at 0 and vbeln at 1.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_audat = ic.IndexByName("audat")
        slotindex_vbeln = ic.IndexByName("vbeln")
        slotindex_posnr = ic.IndexByName("posnr")
        slotindex_matnr = ic.IndexByName("matnr")
        slotindex_wktnr = ic.IndexByName("wktnr")
        slotindex_kwmeng = ic.IndexByName("kwmeng")
        slotindex_vrkme = ic.IndexByName("vrkme")
        slotindex_netwr = ic.IndexByName("netwr")
        slotindex_waerk = ic.IndexByName("waerk")
        slotindex_vkorg = ic.IndexByName("vkorg")
        slotindex_vtweg = ic.IndexByName("vtweg")
        slotindex_spart = ic.IndexByName("spart")
    End Sub

    ''' <summary>
    ''' The only Date slot in this class; it goes through DateByIndex in both directions.
    ''' </summary>
    Public Property audat As Date
        Get
            Return ic.DateByIndex(slotindex_audat)
        End Get
        Set(ByVal value As Date)
            ic.DateByIndex(slotindex_audat) = value
        End Set
    End Property
    Public Property vbeln As String
        Get
            Return ic.StringByIndex(slotindex_vbeln)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vbeln) = value
        End Set
    End Property
    Public Property posnr As String
        Get
            Return ic.StringByIndex(slotindex_posnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_posnr) = value
        End Set
    End Property
    Public Property matnr As String
        Get
            Return ic.StringByIndex(slotindex_matnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_matnr) = value
        End Set
    End Property
    Public Property wktnr As String
        Get
            Return ic.StringByIndex(slotindex_wktnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_wktnr) = value
        End Set
    End Property
    ''' <summary>
    ''' kwmeng and netwr are Decimal and go through DecimalByIndex; the matching unit and currency
    ''' slots, vrkme and waerk, are plain strings that this class does not tie to them.
    ''' </summary>
    Public Property kwmeng As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_kwmeng)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_kwmeng) = value
        End Set
    End Property
    Public Property vrkme As String
        Get
            Return ic.StringByIndex(slotindex_vrkme)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vrkme) = value
        End Set
    End Property
    Public Property netwr As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_netwr)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_netwr) = value
        End Set
    End Property
    Public Property waerk As String
        Get
            Return ic.StringByIndex(slotindex_waerk)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_waerk) = value
        End Set
    End Property
    ''' <summary>
    ''' vkorg, vtweg and spart are three independent string slots; this class enforces no
    ''' combination of their values.
    ''' </summary>
    Public Property vkorg As String
        Get
            Return ic.StringByIndex(slotindex_vkorg)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vkorg) = value
        End Set
    End Property
    Public Property vtweg As String
        Get
            Return ic.StringByIndex(slotindex_vtweg)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vtweg) = value
        End Set
    End Property
    Public Property spart As String
        Get
            Return ic.StringByIndex(slotindex_spart)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spart) = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a new handle wrapper over this instance's ic on every call; nothing is cached
    ''' between calls.
    ''' </summary>
    Public Function Slot() As S10_Slots_vbapmini1
        Return New S10_Slots_vbapmini1(ic)
    End Function
End Class
