' Exposes the stored state of S10_veltemex as typed properties, each of which reads and writes one
' slot of ic selected by the slotindex_ constant whose suffix matches the property name. String
' properties go through StringByIndex, Integer properties through IntegerByIndex, the single
' Decimal property through DecimalByIndex, and Folder properties through FolderByIndex. None of
' these accessors keeps its own field, caches, converts or validates, so every read goes back to
' ic and every write goes straight into it. Any rule that ties two properties together, such as a
' display range lying inside a total, or a selection matching a list, is not enforced here and
' must be kept by callers. Folder properties have no setter, so through them callers can only
' obtain the object held in a slot, never put a different one in.
Imports NormeLor

Partial Public Class S10_veltemex
    Inherits NormeLor.Any


    ''' <summary>
    ''' ordertype is a plain String slot. The getter and setter both name slotindex_ordertype, and
    ''' that shared constant is the only thing tying a write to a later read, so changing the
    ''' constant in one accessor but not the other would make reads and writes land in different
    ''' slots.
    ''' </summary>
    Public Property ordertype As String
        Get
            ' The value is returned exactly as StringByIndex gives it. No trimming, default or
            ' Nothing check is applied here, so callers must be ready for whatever the slot holds,
            ' including an empty string or Nothing.
            Return ic.StringByIndex(slotindex_ordertype)
        End Get
        Set(value As String)
            ' value is passed to the slot as given. Nothing, an empty string or an unexpected code
            ' are all stored without complaint, because no check sits between the caller and ic.
            ic.StringByIndex(slotindex_ordertype) = value
        End Set
    End Property

    ''' <summary>
    ''' dropdown_ordertype is indexed by a different constant from ordertype, and neither accessor
    ''' copies into the other. Code that expects the dropdown and the chosen value to stay in step
    ''' has to write both itself.
    ''' </summary>
    Public Property dropdown_ordertype As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_ordertype)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_ordertype) = value
        End Set
    End Property


    ''' <summary>
    ''' orders_ernam follows the same shape as ordertype, with its own constant. It has no link in
    ''' this code to visits_ernam or dropdown_visits_ernam, even though the names share a suffix.
    ''' </summary>
    Public Property orders_ernam As String
        Get
            Return ic.StringByIndex(slotindex_orders_ernam)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_orders_ernam) = value
        End Set
    End Property

    ''' <summary>
    ''' dropdown_orders_ernam is stored apart from orders_ernam, under
    ''' slotindex_dropdown_orders_ernam. Setting one leaves the other as it was, since these
    ''' accessors copy nothing between them.
    ''' </summary>
    Public Property dropdown_orders_ernam As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_orders_ernam)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_orders_ernam) = value
        End Set
    End Property


    ''' <summary>
    ''' selected_order_vbeln and selected_order_number are two independent String slots. Nothing
    ''' here derives one from the other, so code that changes the selected order and reads both
    ''' afterwards must set both first.
    ''' </summary>
    Public Property selected_order_vbeln As String
        Get
            Return ic.StringByIndex(slotindex_selected_order_vbeln)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_selected_order_vbeln) = value
        End Set
    End Property

    ''' <summary>
    ''' selected_order_number is kept as a String, not an Integer, so any numeric comparison or sort
    ''' needs a conversion by the caller, and a value that does not parse is stored anyway.
    ''' </summary>
    Public Property selected_order_number As String
        Get
            Return ic.StringByIndex(slotindex_selected_order_number)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_selected_order_number) = value
        End Set
    End Property


    ''' <summary>
    ''' dropdown_region is one of three String slots, with dropdown_pstlz and dropdown_ort01, that
    ''' stand side by side with the mycustomers_region, mycustomers_pstlz and mycustomers_ort01
    ''' slots further down. Each uses its own constant and none updates another.
    ''' </summary>
    Public Property dropdown_region As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_region)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_region) = value
        End Set
    End Property

    ''' <summary>
    ''' dropdown_pstlz uses slotindex_dropdown_pstlz in both accessors; keep the two uses identical
    ''' when editing, or a value written here would be read back from a different slot.
    ''' </summary>
    Public Property dropdown_pstlz As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_pstlz)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_pstlz) = value
        End Set
    End Property

    ''' <summary>
    ''' dropdown_ort01 is stored exactly as given; no length or format rule is applied before the
    ''' write.
    ''' </summary>
    Public Property dropdown_ort01 As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_ort01)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_ort01) = value
        End Set
    End Property

    ''' <summary>
    ''' The five dropdown_kvgr properties, numbered 1 to 5, differ only in their index constant.
    ''' Adding a sixth means adding a matching slotindex_ constant and repeating this getter and
    ''' setter shape with that same constant in both accessors.
    ''' </summary>
    Public Property dropdown_kvgr1 As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_kvgr1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_kvgr1) = value
        End Set
    End Property

    Public Property dropdown_kvgr2 As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_kvgr2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_kvgr2) = value
        End Set
    End Property

    ''' <summary>
    ''' dropdown_kvgr3, like its siblings, is read straight from its slot on each access; a caller
    ''' that needs a stable value across several steps should read it once into a local.
    ''' </summary>
    Public Property dropdown_kvgr3 As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_kvgr3)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_kvgr3) = value
        End Set
    End Property

    Public Property dropdown_kvgr4 As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_kvgr4)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_kvgr4) = value
        End Set
    End Property

    ''' <summary>
    ''' dropdown_kvgr5 closes the first kvgr group. The same five numbers recur in
    ''' dropdown_search_kvgr, search_kvgr, colhead_kvgr, label_kvgr and mycustomers_kvgr, so a
    ''' change to the numbering touches six groups.
    ''' </summary>
    Public Property dropdown_kvgr5 As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_kvgr5)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_kvgr5) = value
        End Set
    End Property


    ''' <summary>
    ''' dropdown_search_kvgr1 to 5 are indexed by constants different from the dropdown_kvgr ones,
    ''' so filling one group does not fill the other; any sharing has to be done by callers.
    ''' </summary>
    Public Property dropdown_search_kvgr1 As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_search_kvgr1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_search_kvgr1) = value
        End Set
    End Property

    Public Property dropdown_search_kvgr2 As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_search_kvgr2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_search_kvgr2) = value
        End Set
    End Property

    ''' <summary>
    ''' dropdown_search_kvgr3 is a plain String pass-through; the setter keeps no history and the
    ''' getter has no fallback when the slot is empty.
    ''' </summary>
    Public Property dropdown_search_kvgr3 As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_search_kvgr3)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_search_kvgr3) = value
        End Set
    End Property

    Public Property dropdown_search_kvgr4 As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_search_kvgr4)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_search_kvgr4) = value
        End Set
    End Property

    ''' <summary>
    ''' dropdown_search_kvgr5 ends the search dropdown group; its partner search_kvgr5 below holds a
    ''' separate value under its own constant.
    ''' </summary>
    Public Property dropdown_search_kvgr5 As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_search_kvgr5)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_search_kvgr5) = value
        End Set
    End Property

    ''' <summary>
    ''' search_kvgr1 to 5 hold the search values themselves, each under its own constant. Nothing
    ''' here checks that a search value appears in the matching dropdown_search_kvgr string.
    ''' </summary>
    Public Property search_kvgr1 As String
        Get
            Return ic.StringByIndex(slotindex_search_kvgr1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_search_kvgr1) = value
        End Set
    End Property

    Public Property search_kvgr2 As String
        Get
            Return ic.StringByIndex(slotindex_search_kvgr2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_search_kvgr2) = value
        End Set
    End Property

    ''' <summary>
    ''' search_kvgr3 is written as given; an empty string is stored like any other value, and what
    ''' it means to the search is decided outside these accessors.
    ''' </summary>
    Public Property search_kvgr3 As String
        Get
            Return ic.StringByIndex(slotindex_search_kvgr3)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_search_kvgr3) = value
        End Set
    End Property

    Public Property search_kvgr4 As String
        Get
            Return ic.StringByIndex(slotindex_search_kvgr4)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_search_kvgr4) = value
        End Set
    End Property

    ''' <summary>
    ''' search_kvgr5 follows the same pass-through pattern as search_kvgr1 to 4.
    ''' </summary>
    Public Property search_kvgr5 As String
        Get
            Return ic.StringByIndex(slotindex_search_kvgr5)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_search_kvgr5) = value
        End Set
    End Property


    ''' <summary>
    ''' colhead_kvgr1 to 5 are String slots alongside label_kvgr1 to 5. The two groups use separate
    ''' constants, so setting a column heading does not set the label of the same number.
    ''' </summary>
    Public Property colhead_kvgr1 As String
        Get
            Return ic.StringByIndex(slotindex_colhead_kvgr1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_colhead_kvgr1) = value
        End Set
    End Property

    Public Property colhead_kvgr2 As String
        Get
            Return ic.StringByIndex(slotindex_colhead_kvgr2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_colhead_kvgr2) = value
        End Set
    End Property

    ''' <summary>
    ''' colhead_kvgr3 returns whatever text was last stored in its slot; no default heading is
    ''' supplied here when the slot is empty.
    ''' </summary>
    Public Property colhead_kvgr3 As String
        Get
            Return ic.StringByIndex(slotindex_colhead_kvgr3)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_colhead_kvgr3) = value
        End Set
    End Property

    Public Property colhead_kvgr4 As String
        Get
            Return ic.StringByIndex(slotindex_colhead_kvgr4)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_colhead_kvgr4) = value
        End Set
    End Property

    ''' <summary>
    ''' colhead_kvgr5 ends the heading group; each of the five properties must keep its own constant
    ''' in both getter and setter.
    ''' </summary>
    Public Property colhead_kvgr5 As String
        Get
            Return ic.StringByIndex(slotindex_colhead_kvgr5)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_colhead_kvgr5) = value
        End Set
    End Property


    ''' <summary>
    ''' label_kvgr1 to 5 are independent String slots with no conversion or fallback; a caller that
    ''' fills headings and labels from the same source must write both groups.
    ''' </summary>
    Public Property label_kvgr1 As String
        Get
            Return ic.StringByIndex(slotindex_label_kvgr1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_label_kvgr1) = value
        End Set
    End Property

    Public Property label_kvgr2 As String
        Get
            Return ic.StringByIndex(slotindex_label_kvgr2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_label_kvgr2) = value
        End Set
    End Property

    ''' <summary>
    ''' label_kvgr3 is stored unchanged; Nothing passes through to the slot like any other value.
    ''' </summary>
    Public Property label_kvgr3 As String
        Get
            Return ic.StringByIndex(slotindex_label_kvgr3)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_label_kvgr3) = value
        End Set
    End Property

    Public Property label_kvgr4 As String
        Get
            Return ic.StringByIndex(slotindex_label_kvgr4)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_label_kvgr4) = value
        End Set
    End Property

    ''' <summary>
    ''' label_kvgr5 closes the label group and the String slots that come in sets of five before the
    ''' Folder properties begin.
    ''' </summary>
    Public Property label_kvgr5 As String
        Get
            Return ic.StringByIndex(slotindex_label_kvgr5)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_label_kvgr5) = value
        End Set
    End Property

    ''' <summary>
    ''' all_tvv1t is read-only: it returns the Folder held in its slot and has no setter. Any change
    ''' has to be made through the returned object, since these properties cannot swap in another
    ''' Folder.
    ''' </summary>
    Public ReadOnly Property all_tvv1t As Folder
        Get
            Return ic.FolderByIndex(slotindex_all_tvv1t)
        End Get
    End Property

    ''' <summary>
    ''' all_tvv2t to all_tvv5t repeat the all_tvv1t shape, each with its own FolderByIndex constant;
    ''' the five are not linked to one another by this code.
    ''' </summary>
    Public ReadOnly Property all_tvv2t As Folder
        Get
            Return ic.FolderByIndex(slotindex_all_tvv2t)
        End Get
    End Property

    Public ReadOnly Property all_tvv3t As Folder
        Get
            Return ic.FolderByIndex(slotindex_all_tvv3t)
        End Get
    End Property

    Public ReadOnly Property all_tvv4t As Folder
        Get
            Return ic.FolderByIndex(slotindex_all_tvv4t)
        End Get
    End Property

    ''' <summary>
    ''' all_tvv5t uses FolderByIndex rather than StringByIndex, so its slot index must point at a
    ''' folder slot; mixing up the kind of accessor for a constant would read the wrong kind of
    ''' slot.
    ''' </summary>
    Public ReadOnly Property all_tvv5t As Folder
        Get
            Return ic.FolderByIndex(slotindex_all_tvv5t)
        End Get
    End Property

    ''' <summary>
    ''' dropdown_performance_region is stored apart from dropdown_region and myperformance_region;
    ''' each has its own constant and nothing here copies between them.
    ''' </summary>
    Public Property dropdown_performance_region As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_performance_region)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_performance_region) = value
        End Set
    End Property

    ''' <summary>
    ''' dropdown_producttype is a String, while all_producttypes below is a read-only Folder; the
    ''' two come from different slots and are not synchronised here.
    ''' </summary>
    Public Property dropdown_producttype As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_producttype)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_producttype) = value
        End Set
    End Property

    ''' <summary>
    ''' all_producttypes returns the Folder in its slot on every access; there is no setter, and the
    ''' property itself keeps no reference between calls.
    ''' </summary>
    Public ReadOnly Property all_producttypes As Folder
        Get
            Return ic.FolderByIndex(slotindex_all_producttypes)
        End Get
    End Property

    ''' <summary>
    ''' dropdown_clist is a single String slot with no Folder partner among these properties.
    ''' </summary>
    Public Property dropdown_clist As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_clist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_clist) = value
        End Set
    End Property


    ''' <summary>
    ''' mycustomers_region, mycustomers_ort01 and mycustomers_pstlz are plain String slots; they are
    ''' separate from the dropdown_ properties of the same suffix and are read and written only
    ''' through their own constants.
    ''' </summary>
    Public Property mycustomers_region As String
        Get
            Return ic.StringByIndex(slotindex_mycustomers_region)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mycustomers_region) = value
        End Set
    End Property

    Public Property mycustomers_ort01 As String
        Get
            Return ic.StringByIndex(slotindex_mycustomers_ort01)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mycustomers_ort01) = value
        End Set
    End Property

    Public Property mycustomers_pstlz As String
        Get
            Return ic.StringByIndex(slotindex_mycustomers_pstlz)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mycustomers_pstlz) = value
        End Set
    End Property

    ''' <summary>
    ''' mycustomers_kvgr1 to 5 are a further independent group of kvgr strings. Writing search_kvgr
    ''' or dropdown_kvgr values does not change these, and the reverse also holds for these
    ''' accessors.
    ''' </summary>
    Public Property mycustomers_kvgr1 As String
        Get
            Return ic.StringByIndex(slotindex_mycustomers_kvgr1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mycustomers_kvgr1) = value
        End Set
    End Property

    Public Property mycustomers_kvgr2 As String
        Get
            Return ic.StringByIndex(slotindex_mycustomers_kvgr2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mycustomers_kvgr2) = value
        End Set
    End Property

    Public Property mycustomers_kvgr3 As String
        Get
            Return ic.StringByIndex(slotindex_mycustomers_kvgr3)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mycustomers_kvgr3) = value
        End Set
    End Property

    Public Property mycustomers_kvgr4 As String
        Get
            Return ic.StringByIndex(slotindex_mycustomers_kvgr4)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mycustomers_kvgr4) = value
        End Set
    End Property

    ''' <summary>
    ''' mycustomers_kvgr5 ends the mycustomers kvgr group; all five follow the same unchecked
    ''' pass-through.
    ''' </summary>
    Public Property mycustomers_kvgr5 As String
        Get
            Return ic.StringByIndex(slotindex_mycustomers_kvgr5)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mycustomers_kvgr5) = value
        End Set
    End Property


    ''' <summary>
    ''' dropdown_neworders_auart, all_neworders_auart and neworders_auart form a trio with three
    ''' constants; nothing in these accessors checks that neworders_auart matches an entry in either
    ''' of the others.
    ''' </summary>
    Public Property dropdown_neworders_auart As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_neworders_auart)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_neworders_auart) = value
        End Set
    End Property

    ''' <summary>
    ''' all_neworders_auart is read-only and returns the Folder currently held in its slot.
    ''' </summary>
    Public ReadOnly Property all_neworders_auart As Folder
        Get
            Return ic.FolderByIndex(slotindex_all_neworders_auart)
        End Get
    End Property

    ''' <summary>
    ''' myperformance_region and myperformance_producttype are String slots separate from
    ''' dropdown_performance_region and dropdown_producttype.
    ''' </summary>
    Public Property myperformance_region As String
        Get
            Return ic.StringByIndex(slotindex_myperformance_region)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_myperformance_region) = value
        End Set
    End Property

    Public Property myperformance_producttype As String
        Get
            Return ic.StringByIndex(slotindex_myperformance_producttype)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_myperformance_producttype) = value
        End Set
    End Property

    ''' <summary>
    ''' mycustomers_max_display opens a group of five Integer slots: max, total, from, to and step.
    ''' No check ties them together, so from may exceed to, to may exceed total, and step may be
    ''' zero or negative; all are stored as given.
    ''' </summary>
    Public Property mycustomers_max_display As Integer
        Get
            Return ic.IntegerByIndex(slotindex_mycustomers_max_display)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_mycustomers_max_display) = value
        End Set
    End Property

    ''' <summary>
    ''' mycustomers_total_display is stored, not computed: it does not count anything itself, so it
    ''' stays as last written even if the data it describes changes.
    ''' </summary>
    Public Property mycustomers_total_display As Integer
        Get
            Return ic.IntegerByIndex(slotindex_mycustomers_total_display)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_mycustomers_total_display) = value
        End Set
    End Property

    ''' <summary>
    ''' mycustomers_display_from and mycustomers_display_to are separate slots; a caller moving to
    ''' another page must write both, or one end of the range keeps its old value.
    ''' </summary>
    Public Property mycustomers_display_from As Integer
        Get
            Return ic.IntegerByIndex(slotindex_mycustomers_display_from)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_mycustomers_display_from) = value
        End Set
    End Property

    Public Property mycustomers_display_to As Integer
        Get
            Return ic.IntegerByIndex(slotindex_mycustomers_display_to)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_mycustomers_display_to) = value
        End Set
    End Property

    ''' <summary>
    ''' mycustomers_display_step is passed through unchanged; code that adds it to display_from has
    ''' to guard against zero itself.
    ''' </summary>
    Public Property mycustomers_display_step As Integer
        Get
            Return ic.IntegerByIndex(slotindex_mycustomers_display_step)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_mycustomers_display_step) = value
        End Set
    End Property

    ' ------------------------------------------------------
    ' myperformance page
    ' ------------------------------------------------------

    Public Property myperformance_max_display As Integer
        Get
            ' myperformance_max_display opens a group of the same five-name shape as mycustomers,
            ' with its own constants, so the two lists can be paged independently.
            Return ic.IntegerByIndex(slotindex_myperformance_max_display)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_myperformance_max_display) = value
        End Set
    End Property

    Public Property myperformance_total_display As Integer
        Get
            ' The myperformance total is read from IntegerByIndex as stored; no arithmetic on
            ' from, to or step happens in these accessors.
            Return ic.IntegerByIndex(slotindex_myperformance_total_display)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_myperformance_total_display) = value
        End Set
    End Property

    Public Property myperformance_display_from As Integer
        Get
            Return ic.IntegerByIndex(slotindex_myperformance_display_from)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_myperformance_display_from) = value
        End Set
    End Property

    Public Property myperformance_display_to As Integer
        Get
            ' myperformance_display_to is not clamped to myperformance_total_display or
            ' myperformance_max_display when read or written.
            Return ic.IntegerByIndex(slotindex_myperformance_display_to)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_myperformance_display_to) = value
        End Set
    End Property

    Public Property myperformance_display_step As Integer
        Get
            ' myperformance_display_step is stored as given, with no lower bound.
            Return ic.IntegerByIndex(slotindex_myperformance_display_step)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_myperformance_display_step) = value
        End Set
    End Property

    ' ------------------------------------------------------
    ' myperformance page
    ' ------------------------------------------------------

    Public Property myperformance_display_from_cust As Integer
        Get
            ' myperformance_display_from_cust, myperformance_display_to_cust and
            ' myperformance_total_display_cust form a second range for the same page; unlike the
            ' other groups it has no max_display or display_step property beside it.
            Return ic.IntegerByIndex(slotindex_myperformance_display_from_cust)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_myperformance_display_from_cust) = value
        End Set
    End Property

    Public Property myperformance_display_to_cust As Integer
        Get
            Return ic.IntegerByIndex(slotindex_myperformance_display_to_cust)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_myperformance_display_to_cust) = value
        End Set
    End Property

    Public Property myperformance_total_display_cust As Integer
        Get
            ' myperformance_total_display_cust is an Integer slot separate from
            ' myperformance_total_display, so the two totals can differ.
            Return ic.IntegerByIndex(slotindex_myperformance_total_display_cust)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_myperformance_total_display_cust) = value
        End Set
    End Property

    ' ------------------------------------------------------
    ' newinquiries page
    ' ------------------------------------------------------

    Public Property newinquiries_max_display As Integer
        Get
            ' newinquiries_max_display opens the newinquiries paging group, again max, total,
            ' from, to and step, each an unchecked Integer slot with its own constant.
            Return ic.IntegerByIndex(slotindex_newinquiries_max_display)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_newinquiries_max_display) = value
        End Set
    End Property

    Public Property newinquiries_total_display As Integer
        Get
            Return ic.IntegerByIndex(slotindex_newinquiries_total_display)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_newinquiries_total_display) = value
        End Set
    End Property

    Public Property newinquiries_display_from As Integer
        Get
            ' newinquiries_display_from is stored as written; nothing keeps it at or below
            ' newinquiries_display_to.
            Return ic.IntegerByIndex(slotindex_newinquiries_display_from)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_newinquiries_display_from) = value
        End Set
    End Property

    Public Property newinquiries_display_to As Integer
        Get
            Return ic.IntegerByIndex(slotindex_newinquiries_display_to)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_newinquiries_display_to) = value
        End Set
    End Property

    Public Property newinquiries_display_step As Integer
        Get
            Return ic.IntegerByIndex(slotindex_newinquiries_display_step)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_newinquiries_display_step) = value
        End Set
    End Property
    ' ------------------------------------------------------
    ' newoffers page
    ' ------------------------------------------------------

    Public Property newoffers_max_display As Integer
        Get
            ' The newoffers paging group repeats the same five Integer properties under newoffers_
            ' constants; it shares no slot index name with newinquiries.
            Return ic.IntegerByIndex(slotindex_newoffers_max_display)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_newoffers_max_display) = value
        End Set
    End Property

    Public Property newoffers_total_display As Integer
        Get
            Return ic.IntegerByIndex(slotindex_newoffers_total_display)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_newoffers_total_display) = value
        End Set
    End Property

    Public Property newoffers_display_from As Integer
        Get
            ' newoffers_display_from and newoffers_display_to are written separately; a caller
            ' that pages must set both.
            Return ic.IntegerByIndex(slotindex_newoffers_display_from)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_newoffers_display_from) = value
        End Set
    End Property

    Public Property newoffers_display_to As Integer
        Get
            Return ic.IntegerByIndex(slotindex_newoffers_display_to)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_newoffers_display_to) = value
        End Set
    End Property

    Public Property newoffers_display_step As Integer
        Get
            Return ic.IntegerByIndex(slotindex_newoffers_display_step)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_newoffers_display_step) = value
        End Set
    End Property
    ' ------------------------------------------------------
    ' neworders page
    ' ------------------------------------------------------

    Public Property neworders_max_display As Integer
        Get
            ' The neworders paging group follows the same five-property shape under neworders_
            ' constants.
            Return ic.IntegerByIndex(slotindex_neworders_max_display)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_neworders_max_display) = value
        End Set
    End Property

    Public Property neworders_total_display As Integer
        Get
            Return ic.IntegerByIndex(slotindex_neworders_total_display)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_neworders_total_display) = value
        End Set
    End Property

    Public Property neworders_display_from As Integer
        Get
            Return ic.IntegerByIndex(slotindex_neworders_display_from)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_neworders_display_from) = value
        End Set
    End Property

    Public Property neworders_display_to As Integer
        Get
            Return ic.IntegerByIndex(slotindex_neworders_display_to)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_neworders_display_to) = value
        End Set
    End Property

    Public Property neworders_display_step As Integer
        Get
            ' neworders_display_step is returned as stored; a zero value is not replaced by a
            ' default.
            Return ic.IntegerByIndex(slotindex_neworders_display_step)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_neworders_display_step) = value
        End Set
    End Property

    Public Property visits_years As Integer
        Get
            ' visits_years is an Integer, while newinquiries_years and newoffers_years are
            ' Strings, so code moving a year count between them must convert and handle text that
            ' does not parse.
            Return ic.IntegerByIndex(slotindex_visits_years)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_visits_years) = value
        End Set
    End Property

    Public Property visits_pernr As String
        Get
            ' visits_pernr, visits_parnr, visits_ktaar and visits_ernam each pair with a
            ' dropdown_visits_ property under a different constant; neither side updates the other
            ' here.
            Return ic.StringByIndex(slotindex_visits_pernr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_visits_pernr) = value
        End Set
    End Property


    Public Property visits_parnr As String
        Get
            ' visits_parnr is a plain String slot; no check ties it to visits_pernr.
            Return ic.StringByIndex(slotindex_visits_parnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_visits_parnr) = value
        End Set
    End Property


    Public Property visits_ktaar As String
        Get
            ' visits_ktaar is held as a String slot, separate from the visits_ktaar_tab Folder
            ' further down.
            Return ic.StringByIndex(slotindex_visits_ktaar)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_visits_ktaar) = value
        End Set
    End Property

    Public Property visits_ernam As String
        Get
            ' visits_ernam is independent of orders_ernam; the two use different constants.
            Return ic.StringByIndex(slotindex_visits_ernam)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_visits_ernam) = value
        End Set
    End Property

    Public Property dropdown_visits_pernr As String
        Get
            ' The dropdown_visits_ properties hold strings of their own; writing visits_pernr
            ' leaves dropdown_visits_pernr unchanged and the reverse.
            Return ic.StringByIndex(slotindex_dropdown_visits_pernr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_visits_pernr) = value
        End Set
    End Property


    Public Property dropdown_visits_parnr As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_visits_parnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_visits_parnr) = value
        End Set
    End Property


    Public Property dropdown_visits_ktaar As String
        Get
            ' dropdown_visits_ktaar has no matching _ddl Folder, unlike ktagr, ktast and ktaer
            ' below.
            Return ic.StringByIndex(slotindex_dropdown_visits_ktaar)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_visits_ktaar) = value
        End Set
    End Property

    Public Property dropdown_visits_ernam As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_visits_ernam)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_visits_ernam) = value
        End Set
    End Property


    Public Property visits_ktagr As String
        Get
            ' visits_ktagr, visits_ktast and visits_ktaer each come with a myvisits_ String, a
            ' _ddl Folder and a _tab Folder, all under separate constants and none kept in step by
            ' these accessors.
            Return ic.StringByIndex(slotindex_visits_ktagr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_visits_ktagr) = value
        End Set
    End Property

    Public Property visits_ktast As String
        Get
            Return ic.StringByIndex(slotindex_visits_ktast)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_visits_ktast) = value
        End Set
    End Property

    Public Property visits_ktaer As String
        Get
            Return ic.StringByIndex(slotindex_visits_ktaer)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_visits_ktaer) = value
        End Set
    End Property

    Public Property myvisits_ktagr As String
        Get
            ' myvisits_ktagr, myvisits_ktast and myvisits_ktaer are stored apart from the visits_
            ' versions, so the same code can hold a different value in each.
            Return ic.StringByIndex(slotindex_myvisits_ktagr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_myvisits_ktagr) = value
        End Set
    End Property

    Public Property myvisits_ktast As String
        Get
            Return ic.StringByIndex(slotindex_myvisits_ktast)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_myvisits_ktast) = value
        End Set
    End Property

    Public Property myvisits_ktaer As String
        Get
            Return ic.StringByIndex(slotindex_myvisits_ktaer)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_myvisits_ktaer) = value
        End Set
    End Property

    Public ReadOnly Property visits_ktagr_ddl As Folder
        Get
            ' visits_ktagr_ddl, visits_ktast_ddl and visits_ktaer_ddl are read-only Folders; they
            ' are distinct from the _tab Folders of the same suffix.
            Return ic.FolderByIndex(slotindex_visits_ktagr_ddl)
        End Get
    End Property

    Public ReadOnly Property visits_ktast_ddl As Folder
        Get
            Return ic.FolderByIndex(slotindex_visits_ktast_ddl)
        End Get
    End Property

    Public ReadOnly Property visits_ktaer_ddl As Folder
        Get
            Return ic.FolderByIndex(slotindex_visits_ktaer_ddl)
        End Get
    End Property

    Public ReadOnly Property visits_ktaar_tab As Folder
        Get
            ' visits_ktaar_tab to visits_ttxit_tab are five read-only Folders; ttxit appears only
            ' as a _tab folder, with no String or _ddl partner among these properties.
            Return ic.FolderByIndex(slotindex_visits_ktaar_tab)
        End Get
    End Property

    Public ReadOnly Property visits_ktaer_tab As Folder
        Get
            Return ic.FolderByIndex(slotindex_visits_ktaer_tab)
        End Get
    End Property

    Public ReadOnly Property visits_ktagr_tab As Folder
        Get
            Return ic.FolderByIndex(slotindex_visits_ktagr_tab)
        End Get
    End Property

    Public ReadOnly Property visits_ktast_tab As Folder
        Get
            Return ic.FolderByIndex(slotindex_visits_ktast_tab)
        End Get
    End Property

    Public ReadOnly Property visits_ttxit_tab As Folder
        Get
            Return ic.FolderByIndex(slotindex_visits_ttxit_tab)
        End Get
    End Property

    ' ------------------------------------------------------
    ' iw_viqmel, performance
    ' ------------------------------------------------------

    Public ReadOnly Property viqmel_input As Folder
        Get
            ' viqmel_input and viqmel_output, like the iwviqmel, stats001 and performance pairs
            ' below, are two separate read-only Folders. Nothing here fills the output from the
            ' input; that happens outside these accessors.
            Return ic.FolderByIndex(slotindex_viqmel_input)
        End Get
    End Property

    Public ReadOnly Property viqmel_output As Folder
        Get
            Return ic.FolderByIndex(slotindex_viqmel_output)
        End Get
    End Property

    Public ReadOnly Property iwviqmel_input As Folder
        Get
            ' iwviqmel_input is indexed separately from viqmel_input, so the two input folders can
            ' hold different content.
            Return ic.FolderByIndex(slotindex_iwviqmel_input)
        End Get
    End Property

    Public ReadOnly Property iwviqmel_output As Folder
        Get
            Return ic.FolderByIndex(slotindex_iwviqmel_output)
        End Get
    End Property

    Public ReadOnly Property stats001_input As Folder
        Get
            ' stats001_input and stats001_output follow the same input/output pairing with no
            ' setters.
            Return ic.FolderByIndex(slotindex_stats001_input)
        End Get
    End Property

    Public ReadOnly Property stats001_output As Folder
        Get
            Return ic.FolderByIndex(slotindex_stats001_output)
        End Get
    End Property

    Public ReadOnly Property performance_sales_input As Folder
        Get
            ' performance_sales, performance_complaints and performance_visits each have an input
            ' and an output Folder under their own constants.
            Return ic.FolderByIndex(slotindex_performance_sales_input)
        End Get
    End Property

    Public ReadOnly Property performance_sales_output As Folder
        Get
            Return ic.FolderByIndex(slotindex_performance_sales_output)
        End Get
    End Property

    Public ReadOnly Property performance_complaints_input As Folder
        Get
            Return ic.FolderByIndex(slotindex_performance_complaints_input)
        End Get
    End Property

    Public ReadOnly Property performance_complaints_output As Folder
        Get
            Return ic.FolderByIndex(slotindex_performance_complaints_output)
        End Get
    End Property

    Public ReadOnly Property performance_visits_input As Folder
        Get
            Return ic.FolderByIndex(slotindex_performance_visits_input)
        End Get
    End Property

    Public ReadOnly Property performance_visits_output As Folder
        Get
            Return ic.FolderByIndex(slotindex_performance_visits_output)
        End Get
    End Property

    ' ------------------------------------------------------
    ' newinquiries
    ' ------------------------------------------------------

    Public ReadOnly Property newinquiries As Folder
        Get
            ' newinquiries and newinquiriesdb are two read-only Folders with different constants;
            ' nothing here copies between them.
            Return ic.FolderByIndex(slotindex_newinquiries)
        End Get
    End Property

    Public ReadOnly Property newinquiriesdb As Folder
        Get
            Return ic.FolderByIndex(slotindex_newinquiriesdb)
        End Get
    End Property

    Public Property newinquiries_years As String
        Get
            ' newinquiries_years is a String; any numeric use needs a conversion by the caller,
            ' and these accessors do not check its format.
            Return ic.StringByIndex(slotindex_newinquiries_years)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_newinquiries_years) = value
        End Set
    End Property

    Public Property newinquiries_sort As String
        Get
            ' newinquiries_sort is stored as given; its allowed values are not checked here.
            Return ic.StringByIndex(slotindex_newinquiries_sort)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_newinquiries_sort) = value
        End Set
    End Property

    ' ------------------------------------------------------
    ' newoffers
    ' ------------------------------------------------------

    Public ReadOnly Property newoffers As Folder
        Get
            ' newoffers and newoffersdb mirror the newinquiries folder pair, each with its own
            ' constant.
            Return ic.FolderByIndex(slotindex_newoffers)
        End Get
    End Property

    Public ReadOnly Property newoffersdb As Folder
        Get
            Return ic.FolderByIndex(slotindex_newoffersdb)
        End Get
    End Property

    Public Property newoffers_years As String
        Get
            ' newoffers_years and newoffers_sort are unchecked String slots, like their
            ' newinquiries counterparts.
            Return ic.StringByIndex(slotindex_newoffers_years)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_newoffers_years) = value
        End Set
    End Property

    Public Property newoffers_sort As String
        Get
            Return ic.StringByIndex(slotindex_newoffers_sort)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_newoffers_sort) = value
        End Set
    End Property


    ' ------------------------------------------------------
    ' neworders
    ' ------------------------------------------------------

    Public ReadOnly Property neworders As Folder
        Get
            ' neworders and newordersdb are two read-only Folders indexed separately.
            Return ic.FolderByIndex(slotindex_neworders)
        End Get
    End Property

    Public ReadOnly Property newordersdb As Folder
        Get
            Return ic.FolderByIndex(slotindex_newordersdb)
        End Get
    End Property

    Public Property neworders_days As String
        Get
            ' neworders_days and neworders_minvalue are Strings, so arithmetic or comparisons need
            ' a parse by the caller, and text that is not a number is stored without error.
            Return ic.StringByIndex(slotindex_neworders_days)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_neworders_days) = value
        End Set
    End Property

    Public Property neworders_minvalue As String
        Get
            Return ic.StringByIndex(slotindex_neworders_minvalue)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_neworders_minvalue) = value
        End Set
    End Property

    Public Property neworders_auart As String
        Get
            ' neworders_auart is independent of dropdown_neworders_auart; nothing here checks it
            ' against all_neworders_auart.
            Return ic.StringByIndex(slotindex_neworders_auart)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_neworders_auart) = value
        End Set
    End Property

    Public Property neworders_sort As String
        Get
            ' neworders_sort is passed through unchanged.
            Return ic.StringByIndex(slotindex_neworders_sort)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_neworders_sort) = value
        End Set
    End Property

    ' ------------------------------------------------------
    ' admlist
    ' ------------------------------------------------------

    Public ReadOnly Property admlist_input As Folder
        Get
            ' admlist_input and admlist_output are a read-only input/output Folder pair with their
            ' own constants.
            Return ic.FolderByIndex(slotindex_admlist_input)
        End Get
    End Property

    Public ReadOnly Property admlist_output As Folder
        Get
            Return ic.FolderByIndex(slotindex_admlist_output)
        End Get
    End Property

    ' ------------------------------------------------------
    ' userlist
    ' ------------------------------------------------------

    Public ReadOnly Property userlist_input As Folder
        Get
            ' userlist_input and userlist_output follow the same pairing.
            Return ic.FolderByIndex(slotindex_userlist_input)
        End Get
    End Property

    Public ReadOnly Property userlist_output As Folder
        Get
            Return ic.FolderByIndex(slotindex_userlist_output)
        End Get
    End Property

    ' ============================================================
    ' Data needed for the customersearch 
    ' ============================================================

    Public Property dropdown_customersearch_countries As String
        Get
            ' dropdown_customersearch_countries is a String slot with no all_ Folder beside it,
            ' unlike bracos and brschs below.
            Return ic.StringByIndex(slotindex_dropdown_customersearch_countries)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_customersearch_countries) = value
        End Set
    End Property


    Public Property dropdown_customersearch_bracos As String
        Get
            ' dropdown_customersearch_bracos and all_bracos use different constants; the String is
            ' not rebuilt from the Folder by these accessors.
            Return ic.StringByIndex(slotindex_dropdown_customersearch_bracos)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_customersearch_bracos) = value
        End Set
    End Property

    Public ReadOnly Property all_bracos As Folder
        Get
            Return ic.FolderByIndex(slotindex_all_bracos)
        End Get
    End Property


    Public Property dropdown_customersearch_brschs As String
        Get
            ' dropdown_customersearch_brschs and all_brschs are likewise independent slots.
            Return ic.StringByIndex(slotindex_dropdown_customersearch_brschs)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_customersearch_brschs) = value
        End Set
    End Property

    Public ReadOnly Property all_brschs As Folder
        Get
            Return ic.FolderByIndex(slotindex_all_brschs)
        End Get
    End Property

    ' ============================================================
    ' Orders
    ' ============================================================

    Public ReadOnly Property orders_input As Folder
        Get
            ' orders_input, orders_output and the orderpos_detail, orderpos_docflow and vbaktext
            ' pairs each expose an input and an output Folder, read-only and indexed separately.
            Return ic.FolderByIndex(slotindex_orders_input)
        End Get
    End Property

    Public ReadOnly Property orders_output As Folder
        Get
            Return ic.FolderByIndex(slotindex_orders_output)
        End Get
    End Property

    Public ReadOnly Property orderpos_detail_input As Folder
        Get
            Return ic.FolderByIndex(slotindex_orderpos_detail_input)
        End Get
    End Property

    Public ReadOnly Property orderpos_detail_output As Folder
        Get
            Return ic.FolderByIndex(slotindex_orderpos_detail_output)
        End Get
    End Property


    Public ReadOnly Property orderpos_docflow_input As Folder
        Get
            ' orderpos_docflow_input has its own constant, distinct from orderpos_detail_input.
            Return ic.FolderByIndex(slotindex_orderpos_docflow_input)
        End Get
    End Property

    Public ReadOnly Property orderpos_docflow_output As Folder
        Get
            Return ic.FolderByIndex(slotindex_orderpos_docflow_output)
        End Get
    End Property


    Public ReadOnly Property vbaktext_input As Folder
        Get
            ' vbaktext_input and vbaktext_output follow the same input/output pairing.
            Return ic.FolderByIndex(slotindex_vbaktext_input)
        End Get
    End Property

    Public ReadOnly Property vbaktext_output As Folder
        Get
            Return ic.FolderByIndex(slotindex_vbaktext_output)
        End Get
    End Property

    Public ReadOnly Property vpersons As Folder
        Get
            ' vpersons is a single read-only Folder with no input or output counterpart.
            Return ic.FolderByIndex(slotindex_vpersons)
        End Get
    End Property

    Public ReadOnly Property openitems1 As Folder
        Get
            ' openitems1 and openitems2 are two separate read-only Folders.
            Return ic.FolderByIndex(slotindex_openitems1)
        End Get
    End Property

    Public ReadOnly Property openitems2 As Folder
        Get
            Return ic.FolderByIndex(slotindex_openitems2)
        End Get
    End Property

    Public Property openitems_selection As Integer
        Get
            ' openitems_selection is an Integer slot; no range is enforced, so negative or
            ' out-of-range values are stored as given.
            Return ic.IntegerByIndex(slotindex_openitems_selection)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_openitems_selection) = value
        End Set
    End Property

    Public Property openitems2_sort As String
        Get
            ' openitems2_sort is stored as given.
            Return ic.StringByIndex(slotindex_openitems2_sort)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_openitems2_sort) = value
        End Set
    End Property

    Public Property openitems2_total As Decimal
        Get
            ' The parentheses leave the value unchanged. openitems2_total is read as stored, not
            ' summed from openitems2, so it keeps its last written value until a caller sets it
            ' again.
            Return (ic.DecimalByIndex(slotindex_openitems2_total))
        End Get
        Set(value As Decimal)
            ic.DecimalByIndex(slotindex_openitems2_total) = value
        End Set
    End Property

    Public ReadOnly Property contacts_input As Folder
        Get
            ' contacts_input and contacts_output are a read-only Folder pair with separate
            ' constants.
            Return ic.FolderByIndex(slotindex_contacts_input)
        End Get
    End Property

    Public ReadOnly Property contacts_output As Folder
        Get
            Return ic.FolderByIndex(slotindex_contacts_output)
        End Get
    End Property

    Public ReadOnly Property contact_details_input As Folder
        Get
            ' contact_details_input is read-only and has no _output partner among these
            ' properties.
            Return ic.FolderByIndex(slotindex_contact_details_input)
        End Get
    End Property

End Class
