' Typed wrappers over NormeLor.SmaragdObject instances. S10_rs11, S10_rs12 and S10_s001display
' each set a class name in their constructor. Each then turns slot names into positions once,
' through Initialize_slotindex, and stores them in Shared integer fields. Their String, Decimal or
' DateTime properties read and write ic at those positions. Each of these classes has a Slot
' function that returns a companion S10_Slots_ class on the same ic, whose read-only getters
' return the NormeLor.Slot objects at the same positions. S10_Slots_rs10 follows that pattern
' using positions held by S10_rs10. Because the positions are Shared, Initialize_slotindex must
' run before either class of a pair is used, and one call serves all instances.
Imports NormeLor


''' <summary>
''' Exposes the slots of one rs10 object as NormeLor.Slot values, found by the Shared positions kept
''' on S10_rs10, so those positions must be resolved before any getter here runs. Nothing is cached:
''' each getter calls ic.SlotByIndex again.
''' </summary>
Public Class S10_Slots_rs10
    ''' <summary>
    ''' Public and writable; assigning another object here points every getter of this wrapper at
    ''' it, while the positions stay the ones resolved on S10_rs10.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    ''' <summary>
    ''' Every getter goes through the object passed here, but the positions come from S10_rs10, not
    ''' from this object.
    ''' </summary>
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property matnr As NormeLor.Slot
        Get
            ' S10_rs10.slotindex_matnr is read at each call, so this getter follows whatever
            ' position S10_rs10 last resolved.
            Return ic.SlotByIndex(S10_rs10.slotindex_matnr)
        End Get
    End Property
    Public ReadOnly Property maktx As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs10.slotindex_maktx)
        End Get
    End Property
    Public ReadOnly Property charg As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs10.slotindex_charg)
        End Get
    End Property
    Public ReadOnly Property menge As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs10.slotindex_menge)
        End Get
    End Property
    Public ReadOnly Property bdmng As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs10.slotindex_bdmng)
        End Get
    End Property
    Public ReadOnly Property rmeng As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs10.slotindex_rmeng)
        End Get
    End Property
    Public ReadOnly Property omeng As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs10.slotindex_omeng)
        End Get
    End Property
    Public ReadOnly Property meins As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs10.slotindex_meins)
        End Get
    End Property
    Public ReadOnly Property bemot As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs10.slotindex_bemot)
        End Get
    End Property
    Public ReadOnly Property lgort As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs10.slotindex_lgort)
        End Get
    End Property
    Public ReadOnly Property nbest As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs10.slotindex_nbest)
        End Get
    End Property
    Public ReadOnly Property mblnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs10.slotindex_mblnr)
        End Get
    End Property
    Public ReadOnly Property mjahr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs10.slotindex_mjahr)
        End Get
    End Property
    Public ReadOnly Property werks As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs10.slotindex_werks)
        End Get
    End Property
    Public ReadOnly Property budat As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs10.slotindex_budat)
        End Get
    End Property
    Public ReadOnly Property lgort_source As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs10.slotindex_lgort_source)
        End Get
    End Property
    Public ReadOnly Property lgort_target As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs10.slotindex_lgort_target)
        End Get
    End Property
    Public ReadOnly Property bwart As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs10.slotindex_bwart)
        End Get
    End Property
    Public ReadOnly Property wempf As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs10.slotindex_wempf)
        End Get
    End Property
    Public ReadOnly Property matnr_out As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs10.slotindex_matnr_out)
        End Get
    End Property
    Public ReadOnly Property meins_out As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs10.slotindex_meins_out)
        End Get
    End Property
    Public ReadOnly Property action As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs10.slotindex_action)
        End Get
    End Property
    Public ReadOnly Property action_completed As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs10.slotindex_action_completed)
        End Get
    End Property
    Public ReadOnly Property meins_pdf_out As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs10.slotindex_meins_pdf_out)
        End Get
    End Property
    Public ReadOnly Property maktx_pdf_out As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs10.slotindex_maktx_pdf_out)
        End Get
    End Property
    Public ReadOnly Property vbelnconsi As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs10.slotindex_vbelnconsi)
        End Get
    End Property
    Public ReadOnly Property aufnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs10.slotindex_aufnr)
        End Get
    End Property
    Public ReadOnly Property vornr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs10.slotindex_vornr)
        End Get
    End Property
    ''' <summary>
    ''' Like every getter in this class, kunnr does no name lookup at call time and returns what
    ''' ic.SlotByIndex yields for the stored position.
    ''' </summary>
    Public ReadOnly Property kunnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs10.slotindex_kunnr)
        End Get
    End Property
End Class
''' <summary>
''' Typed view of an rs11 object: each read-write property converts through the String, Decimal or
''' DateTime accessor of ic that matches its slot.
''' </summary>
Public Class S10_rs11
    Inherits NormeLor.Any
    Sub New()
        ' Sets the class name to rs11; slot positions are not resolved here but in
        ' Initialize_slotindex.
        S10classname = "rs11"
    End Sub
    ''' <summary>
    ''' Slot positions are Shared, so there is one value per field for all rs11 instances, and each
    ''' is 0 until Initialize_slotindex assigns it; before that call every property addresses
    ''' position 0.
    ''' </summary>
    Friend Shared slotindex_rsnum As Integer
    Friend Shared slotindex_matnr As Integer
    Friend Shared slotindex_maktx As Integer
    Friend Shared slotindex_rspos As Integer
    Friend Shared slotindex_rsart As Integer
    Friend Shared slotindex_umwrk As Integer
    Friend Shared slotindex_umlgo As Integer
    Friend Shared slotindex_bwart As Integer
    Friend Shared slotindex_bdmng As Integer
    Friend Shared slotindex_meins As Integer
    Friend Shared slotindex_bdter As Integer
    Friend Shared slotindex_matnr_out As Integer
    Friend Shared slotindex_rsnum_out As Integer
    Friend Shared slotindex_meins_out As Integer
    ''' <summary>
    ''' Resolves each slot name through the current ic and stores the position for the whole class.
    ''' A call on any one instance sets the positions used by all rs11 wrappers and by
    ''' S10_Slots_rs11, so other rs11 objects work correctly only if they share the same slot
    ''' layout. Calling it again overwrites the positions with the latest lookup.
    ''' </summary>
    Public Sub Initialize_slotindex()
        ' Example: if IndexByName returns 2 for rsnum, then both the rsnum property and
        ' Slot().rsnum work on position 2 of ic from then on.
        slotindex_rsnum = ic.IndexByName("rsnum")
        slotindex_matnr = ic.IndexByName("matnr")
        slotindex_maktx = ic.IndexByName("maktx")
        slotindex_rspos = ic.IndexByName("rspos")
        slotindex_rsart = ic.IndexByName("rsart")
        slotindex_umwrk = ic.IndexByName("umwrk")
        slotindex_umlgo = ic.IndexByName("umlgo")
        slotindex_bwart = ic.IndexByName("bwart")
        slotindex_bdmng = ic.IndexByName("bdmng")
        slotindex_meins = ic.IndexByName("meins")
        slotindex_bdter = ic.IndexByName("bdter")
        slotindex_matnr_out = ic.IndexByName("matnr_out")
        slotindex_rsnum_out = ic.IndexByName("rsnum_out")
        slotindex_meins_out = ic.IndexByName("meins_out")
    End Sub
    ''' <summary>
    ''' Getter and setter pass straight through to ic at the resolved position; turning the stored
    ''' value into a String happens inside StringByIndex.
    ''' </summary>
    Public Property rsnum As String
        Get
            Return ic.StringByIndex(slotindex_rsnum)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_rsnum) = value
        End Set
    End Property
    Public Property matnr As String
        Get
            Return ic.StringByIndex(slotindex_matnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_matnr) = value
        End Set
    End Property
    Public Property maktx As String
        Get
            Return ic.StringByIndex(slotindex_maktx)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_maktx) = value
        End Set
    End Property
    Public Property rspos As String
        Get
            Return ic.StringByIndex(slotindex_rspos)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_rspos) = value
        End Set
    End Property
    Public Property rsart As String
        Get
            Return ic.StringByIndex(slotindex_rsart)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_rsart) = value
        End Set
    End Property
    Public Property umwrk As String
        Get
            Return ic.StringByIndex(slotindex_umwrk)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_umwrk) = value
        End Set
    End Property
    Public Property umlgo As String
        Get
            Return ic.StringByIndex(slotindex_umlgo)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_umlgo) = value
        End Set
    End Property
    Public Property bwart As String
        Get
            Return ic.StringByIndex(slotindex_bwart)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_bwart) = value
        End Set
    End Property
    ''' <summary>
    ''' bdmng is the only Decimal property of rs11; it goes through DecimalByIndex instead of
    ''' StringByIndex, so the value travels as a Decimal, not as text.
    ''' </summary>
    Public Property bdmng As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_bdmng)
        End Get
        Set(value As Decimal)
            ic.DecimalByIndex(slotindex_bdmng) = value
        End Set
    End Property
    Public Property meins As String
        Get
            Return ic.StringByIndex(slotindex_meins)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_meins) = value
        End Set
    End Property
    ''' <summary>
    ''' bdter uses DateByIndex and is typed DateTime, so the setter takes a full date-and-time value
    ''' and the getter returns one.
    ''' </summary>
    Public Property bdter As DateTime
        Get
            Return ic.DateByIndex(slotindex_bdter)
        End Get
        Set(value As DateTime)
            ic.DateByIndex(slotindex_bdter) = value
        End Set
    End Property
    ''' <summary>
    ''' The _out properties have their own slot names and positions, resolved separately from those
    ''' of matnr, rsnum and meins.
    ''' </summary>
    Public Property matnr_out As String
        Get
            Return ic.StringByIndex(slotindex_matnr_out)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_matnr_out) = value
        End Set
    End Property
    Public Property rsnum_out As String
        Get
            Return ic.StringByIndex(slotindex_rsnum_out)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_rsnum_out) = value
        End Set
    End Property
    Public Property meins_out As String
        Get
            Return ic.StringByIndex(slotindex_meins_out)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_meins_out) = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a new S10_Slots_rs11 on the same ic at each call, giving access to the Slot objects
    ''' behind these properties; it uses the same Shared positions, so Initialize_slotindex must
    ''' have run first.
    ''' </summary>
    Public Function Slot() As S10_Slots_rs11
        Return New S10_Slots_rs11(ic)
    End Function
End Class
''' <summary>
''' Companion to S10_rs11 that returns NormeLor.Slot objects rather than values, using the positions
''' held in the Shared fields of S10_rs11.
''' </summary>
Public Class S10_Slots_rs11
    ''' <summary>
    ''' Set by the constructor to the ic of the S10_rs11 whose Slot function created this wrapper;
    ''' public and replaceable.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    ''' <summary>
    ''' Each getter reads the S10_rs11.slotindex_ field when called, so a later Initialize_slotindex
    ''' call changes which slot it returns.
    ''' </summary>
    Public ReadOnly Property rsnum As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs11.slotindex_rsnum)
        End Get
    End Property
    Public ReadOnly Property matnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs11.slotindex_matnr)
        End Get
    End Property
    Public ReadOnly Property maktx As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs11.slotindex_maktx)
        End Get
    End Property
    Public ReadOnly Property rspos As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs11.slotindex_rspos)
        End Get
    End Property
    Public ReadOnly Property rsart As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs11.slotindex_rsart)
        End Get
    End Property
    Public ReadOnly Property umwrk As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs11.slotindex_umwrk)
        End Get
    End Property
    Public ReadOnly Property umlgo As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs11.slotindex_umlgo)
        End Get
    End Property
    Public ReadOnly Property bwart As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs11.slotindex_bwart)
        End Get
    End Property
    Public ReadOnly Property bdmng As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs11.slotindex_bdmng)
        End Get
    End Property
    Public ReadOnly Property meins As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs11.slotindex_meins)
        End Get
    End Property
    Public ReadOnly Property bdter As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs11.slotindex_bdter)
        End Get
    End Property
    Public ReadOnly Property matnr_out As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs11.slotindex_matnr_out)
        End Get
    End Property
    Public ReadOnly Property rsnum_out As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs11.slotindex_rsnum_out)
        End Get
    End Property
    Public ReadOnly Property meins_out As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs11.slotindex_meins_out)
        End Get
    End Property
End Class
''' <summary>
''' Typed view of an rs12 object with three slots: two String slots and one DateTime slot.
''' </summary>
Public Class S10_rs12
    Inherits NormeLor.Any
    Sub New()
        ' Only sets the class name; Initialize_slotindex must follow before hocid, hdate or htext
        ' are read or written.
        S10classname = "rs12"
    End Sub
    ''' <summary>
    ''' Shared across all rs12 instances and 0 until Initialize_slotindex runs.
    ''' </summary>
    Friend Shared slotindex_hocid As Integer
    Friend Shared slotindex_hdate As Integer
    Friend Shared slotindex_htext As Integer
    ''' <summary>
    ''' Looks up the three slot names in ic and stores their positions for every rs12 wrapper and
    ''' for S10_Slots_rs12.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_hocid = ic.IndexByName("hocid")
        slotindex_hdate = ic.IndexByName("hdate")
        slotindex_htext = ic.IndexByName("htext")
    End Sub
    Public Property hocid As String
        Get
            Return ic.StringByIndex(slotindex_hocid)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_hocid) = value
        End Set
    End Property
    ''' <summary>
    ''' hdate converts through DateByIndex, unlike the two String slots beside it.
    ''' </summary>
    Public Property hdate As DateTime
        Get
            Return ic.DateByIndex(slotindex_hdate)
        End Get
        Set(value As DateTime)
            ic.DateByIndex(slotindex_hdate) = value
        End Set
    End Property
    Public Property htext As String
        Get
            Return ic.StringByIndex(slotindex_htext)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_htext) = value
        End Set
    End Property
    ''' <summary>
    ''' Builds a new S10_Slots_rs12 over the same ic at each call.
    ''' </summary>
    Public Function Slot() As S10_Slots_rs12
        Return New S10_Slots_rs12(ic)
    End Function
End Class
''' <summary>
''' Slot-level companion for rs12; its getters read the Shared positions on S10_rs12.
''' </summary>
Public Class S10_Slots_rs12
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property hocid As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs12.slotindex_hocid)
        End Get
    End Property
    Public ReadOnly Property hdate As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs12.slotindex_hdate)
        End Get
    End Property
    Public ReadOnly Property htext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs12.slotindex_htext)
        End Get
    End Property
End Class
''' <summary>
''' Typed view of an s001display object with ten slots: five String slots (text, prodh, prodhtext,
''' waers, statsalestype) and five Decimal slots, netwr0 to netwr4.
''' </summary>
Public Class S10_s001display
    Inherits NormeLor.Any
    Sub New()
        ' Sets the class name to s001display; positions come later from Initialize_slotindex.
        S10classname = "s001display"
    End Sub
    Friend Shared slotindex_text As Integer
    Friend Shared slotindex_prodh As Integer
    Friend Shared slotindex_prodhtext As Integer
    ''' <summary>
    ''' netwr0 to netwr4 are five separate slots, each resolved by its own name; nothing here
    ''' indexes them as a sequence.
    ''' </summary>
    Friend Shared slotindex_netwr0 As Integer
    Friend Shared slotindex_netwr1 As Integer
    Friend Shared slotindex_netwr2 As Integer
    Friend Shared slotindex_netwr3 As Integer
    Friend Shared slotindex_netwr4 As Integer
    Friend Shared slotindex_waers As Integer
    Friend Shared slotindex_statsalestype As Integer
    ''' <summary>
    ''' Resolves all ten slot names at once; because the fields are Shared, the result applies to
    ''' every s001display wrapper. Example: if IndexByName gives 5 for netwr2, the netwr2 property
    ''' and Slot().netwr2 both use position 5.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_text = ic.IndexByName("text")
        slotindex_prodh = ic.IndexByName("prodh")
        slotindex_prodhtext = ic.IndexByName("prodhtext")
        slotindex_netwr0 = ic.IndexByName("netwr0")
        slotindex_netwr1 = ic.IndexByName("netwr1")
        slotindex_netwr2 = ic.IndexByName("netwr2")
        slotindex_netwr3 = ic.IndexByName("netwr3")
        slotindex_netwr4 = ic.IndexByName("netwr4")
        slotindex_waers = ic.IndexByName("waers")
        slotindex_statsalestype = ic.IndexByName("statsalestype")
    End Sub
    Public Property text As String
        Get
            Return ic.StringByIndex(slotindex_text)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_text) = value
        End Set
    End Property
    Public Property prodh As String
        Get
            Return ic.StringByIndex(slotindex_prodh)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_prodh) = value
        End Set
    End Property
    Public Property prodhtext As String
        Get
            Return ic.StringByIndex(slotindex_prodhtext)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_prodhtext) = value
        End Set
    End Property
    ''' <summary>
    ''' The five netwr properties read and write through DecimalByIndex, while the neighbouring
    ''' properties such as waers go through StringByIndex.
    ''' </summary>
    Public Property netwr0 As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_netwr0)
        End Get
        Set(value As Decimal)
            ic.DecimalByIndex(slotindex_netwr0) = value
        End Set
    End Property
    Public Property netwr1 As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_netwr1)
        End Get
        Set(value As Decimal)
            ic.DecimalByIndex(slotindex_netwr1) = value
        End Set
    End Property
    Public Property netwr2 As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_netwr2)
        End Get
        Set(value As Decimal)
            ic.DecimalByIndex(slotindex_netwr2) = value
        End Set
    End Property
    Public Property netwr3 As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_netwr3)
        End Get
        Set(value As Decimal)
            ic.DecimalByIndex(slotindex_netwr3) = value
        End Set
    End Property
    Public Property netwr4 As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_netwr4)
        End Get
        Set(value As Decimal)
            ic.DecimalByIndex(slotindex_netwr4) = value
        End Set
    End Property
    Public Property waers As String
        Get
            Return ic.StringByIndex(slotindex_waers)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_waers) = value
        End Set
    End Property
    Public Property statsalestype As String
        Get
            Return ic.StringByIndex(slotindex_statsalestype)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_statsalestype) = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a new S10_Slots_s001display over the same ic for slot-level access.
    ''' </summary>
    Public Function Slot() As S10_Slots_s001display
        Return New S10_Slots_s001display(ic)
    End Function
End Class
''' <summary>
''' Slot-level companion for s001display; each getter finds the Slot at the matching Shared position
''' on S10_s001display when called.
''' </summary>
Public Class S10_Slots_s001display
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property text As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_s001display.slotindex_text)
        End Get
    End Property
    Public ReadOnly Property prodh As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_s001display.slotindex_prodh)
        End Get
    End Property
    Public ReadOnly Property prodhtext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_s001display.slotindex_prodhtext)
        End Get
    End Property
    Public ReadOnly Property netwr0 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_s001display.slotindex_netwr0)
        End Get
    End Property
    Public ReadOnly Property netwr1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_s001display.slotindex_netwr1)
        End Get
    End Property
    Public ReadOnly Property netwr2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_s001display.slotindex_netwr2)
        End Get
    End Property
    Public ReadOnly Property netwr3 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_s001display.slotindex_netwr3)
        End Get
    End Property
    Public ReadOnly Property netwr4 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_s001display.slotindex_netwr4)
        End Get
    End Property
    Public ReadOnly Property waers As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_s001display.slotindex_waers)
        End Get
    End Property
    ''' <summary>
    ''' As with the other getters, if Initialize_slotindex has not run and the position is still 0,
    ''' this returns the slot at position 0.
    ''' </summary>
    Public ReadOnly Property statsalestype As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_s001display.slotindex_statsalestype)
        End Get
    End Property
End Class
