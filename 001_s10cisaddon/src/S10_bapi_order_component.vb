Imports NormeLor

''' <summary>
''' Typed view of a "bapi_order_component" object with 35 slots. Most are Strings; req_date is a
''' Date, and five quantities are Decimal.
''' </summary>
Public Class S10_bapi_order_component
    Inherits NormeLor.Any
    ''' <summary>
    ''' The constructor only records the class name. It neither binds ic nor runs
    ''' Initialize_slotindex, so a fresh instance still needs both before any property below is
    ''' used.
    ''' </summary>
    Public Sub New()
        ' This class name decides which slot names exist for Initialize_slotindex to resolve.
        MyBase.S10classname = "bapi_order_component"
    End Sub
    ''' <summary>
    ''' All 35 indexes are Shared. One Initialize_slotindex call sets them for every instance;
    ''' before it each is 0, and every property would address slot 0.
    ''' </summary>
    Friend Shared slotindex_reservation_number As Integer
    ''' <summary>
    ''' These fields are Friend rather than Private so that S10_Slots_bapi_order_component, in the
    ''' same assembly, can read the indexes directly instead of looking the names up again.
    ''' </summary>
    Friend Shared slotindex_reservation_item As Integer
    Friend Shared slotindex_reservation_type As Integer
    Friend Shared slotindex_deletion_indicator As Integer
    ''' <summary>
    ''' material, material_external, material_guid and material_version each get their own index.
    ''' Nothing in this class keeps their contents consistent with one another.
    ''' </summary>
    Friend Shared slotindex_material As Integer
    Friend Shared slotindex_prod_plant As Integer
    Friend Shared slotindex_storage_location As Integer
    Friend Shared slotindex_supply_area As Integer
    Friend Shared slotindex_batch As Integer
    Friend Shared slotindex_special_stock As Integer
    ''' <summary>
    ''' The typed property reads this index through DateByIndex, and the raw wrapper reads it
    ''' through SlotByIndex. Both reach the same slot in ic.
    ''' </summary>
    Friend Shared slotindex_req_date As Integer
    ''' <summary>
    ''' req_quan, withdrawn_quantity, entry_quantity, commited_quantity and shortage are the five
    ''' indexes used with DecimalByIndex. Of the other 30, all but req_date go through
    ''' StringByIndex.
    ''' </summary>
    Friend Shared slotindex_req_quan As Integer
    Friend Shared slotindex_base_uom As Integer
    Friend Shared slotindex_base_uom_iso As Integer
    Friend Shared slotindex_withdrawn_quantity As Integer
    Friend Shared slotindex_entry_quantity As Integer
    Friend Shared slotindex_entry_uom As Integer
    Friend Shared slotindex_entry_uom_iso As Integer
    ''' <summary>
    ''' Nothing in either class assumes the numbers returned by IndexByName are contiguous or follow
    ''' this declaration order. Each field is used only as an opaque index.
    ''' </summary>
    Friend Shared slotindex_order_number As Integer
    Friend Shared slotindex_movement_type As Integer
    Friend Shared slotindex_item_category As Integer
    Friend Shared slotindex_item_number As Integer
    Friend Shared slotindex_sequence As Integer
    Friend Shared slotindex_operation As Integer
    Friend Shared slotindex_backflush As Integer
    Friend Shared slotindex_valuation_spec_stock As Integer
    ''' <summary>
    ''' Because each index is Shared, two instances whose ic objects numbered their slots
    ''' differently could not both be served correctly. Whichever instance ran Initialize_slotindex
    ''' last decides the numbers for both.
    ''' </summary>
    Friend Shared slotindex_system_status As Integer
    Friend Shared slotindex_material_description As Integer
    Friend Shared slotindex_commited_quantity As Integer
    Friend Shared slotindex_shortage As Integer
    Friend Shared slotindex_purchase_req_no As Integer
    Friend Shared slotindex_purchase_req_item As Integer
    Friend Shared slotindex_material_external As Integer
    Friend Shared slotindex_material_guid As Integer
    ''' <summary>
    ''' Adding a slot takes four matching edits: a field here, a lookup in Initialize_slotindex, a
    ''' typed property, and a raw property in S10_Slots_bapi_order_component.
    ''' </summary>
    Friend Shared slotindex_material_version As Integer
    ''' <summary>
    ''' Call this once ic is bound and before any property or Slot() access. Calling it again
    ''' overwrites all 35 indexes with what that call's ic returns.
    ''' </summary>
    Public Sub Initialize_slotindex()
        ' Each line is an independent lookup, so their order does not matter. What matters is that
        ' each field receives the lookup for its own name, because a swapped pair would silently
        ' cross two properties.
        slotindex_reservation_number = ic.IndexByName("reservation_number")
        slotindex_reservation_item = ic.IndexByName("reservation_item")
        slotindex_reservation_type = ic.IndexByName("reservation_type")
        slotindex_deletion_indicator = ic.IndexByName("deletion_indicator")
        ' The string passed to IndexByName decides which slot is bound, not the field or property
        ' name. Renaming a property leaves its binding unchanged.
        slotindex_material = ic.IndexByName("material")
        slotindex_prod_plant = ic.IndexByName("prod_plant")
        slotindex_storage_location = ic.IndexByName("storage_location")
        slotindex_supply_area = ic.IndexByName("supply_area")
        slotindex_batch = ic.IndexByName("batch")
        slotindex_special_stock = ic.IndexByName("special_stock")
        ' Both the typed and the raw view depend on this result. If the lookup name changes,
        ' req_date in S10_Slots_bapi_order_component follows it at once.
        slotindex_req_date = ic.IndexByName("req_date")
        slotindex_req_quan = ic.IndexByName("req_quan")
        slotindex_base_uom = ic.IndexByName("base_uom")
        slotindex_base_uom_iso = ic.IndexByName("base_uom_iso")
        slotindex_withdrawn_quantity = ic.IndexByName("withdrawn_quantity")
        slotindex_entry_quantity = ic.IndexByName("entry_quantity")
        slotindex_entry_uom = ic.IndexByName("entry_uom")
        slotindex_entry_uom_iso = ic.IndexByName("entry_uom_iso")
        slotindex_order_number = ic.IndexByName("order_number")
        slotindex_movement_type = ic.IndexByName("movement_type")
        slotindex_item_category = ic.IndexByName("item_category")
        slotindex_item_number = ic.IndexByName("item_number")
        slotindex_sequence = ic.IndexByName("sequence")
        slotindex_operation = ic.IndexByName("operation")
        slotindex_backflush = ic.IndexByName("backflush")
        slotindex_valuation_spec_stock = ic.IndexByName("valuation_spec_stock")
        slotindex_system_status = ic.IndexByName("system_status")
        slotindex_material_description = ic.IndexByName("material_description")
        ' The slot is looked up by the name exactly as written here, so the S10 slot must carry
        ' the same spelling.
        slotindex_commited_quantity = ic.IndexByName("commited_quantity")
        slotindex_shortage = ic.IndexByName("shortage")
        slotindex_purchase_req_no = ic.IndexByName("purchase_req_no")
        slotindex_purchase_req_item = ic.IndexByName("purchase_req_item")
        slotindex_material_external = ic.IndexByName("material_external")
        slotindex_material_guid = ic.IndexByName("material_guid")
        ' After this last assignment all 35 indexes are set. No step here checks their values, so
        ' whatever IndexByName returned is used as is.
        slotindex_material_version = ic.IndexByName("material_version")
    End Sub
    ''' <summary>
    ''' Identifiers such as reservation_number and reservation_item are Strings. Leading zeros are
    ''' kept and ordering is textual, so "10" sorts before "9".
    ''' </summary>
    Public Property reservation_number() As String
        Get
            ' Each read goes back to ic through the Shared index, and no value is cached in this
            ' class. A change made through the raw slot therefore shows up on the next read.
            Return ic.StringByIndex(slotindex_reservation_number)
        End Get
        Set(ByVal value As String)
            ' The value is written straight to ic with no trimming, padding or length check here,
            ' so "0001" and "1" are stored as different texts.
            ic.StringByIndex(slotindex_reservation_number) = value
        End Set
    End Property
    Public Property reservation_item() As String
        Get
            ' This follows the same read-through pattern as reservation_number, using its own
            ' index.
            Return ic.StringByIndex(slotindex_reservation_item)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_reservation_item) = value
        End Set
    End Property
    Public Property reservation_type() As String
        Get
            Return ic.StringByIndex(slotindex_reservation_type)
        End Get
        Set(ByVal value As String)
            ' Like every String setter in this class, this writes through to ic immediately. There
            ' is no batching, so each assignment is a separate call on ic.
            ic.StringByIndex(slotindex_reservation_type) = value
        End Set
    End Property
    ''' <summary>
    ''' deletion_indicator is a String, not a Boolean, so test its text rather than a truth value.
    ''' </summary>
    Public Property deletion_indicator() As String
        Get
            Return ic.StringByIndex(slotindex_deletion_indicator)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_deletion_indicator) = value
        End Set
    End Property
    Public Property material() As String
        Get
            ' material is held as text, so a material number with leading zeros keeps them exactly
            ' as assigned.
            Return ic.StringByIndex(slotindex_material)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_material) = value
        End Set
    End Property
    Public Property prod_plant() As String
        Get
            ' prod_plant, storage_location and supply_area are separate String slots. Setting one
            ' does not check that it fits the others.
            Return ic.StringByIndex(slotindex_prod_plant)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_prod_plant) = value
        End Set
    End Property
    Public Property storage_location() As String
        Get
            Return ic.StringByIndex(slotindex_storage_location)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_storage_location) = value
        End Set
    End Property
    Public Property supply_area() As String
        Get
            Return ic.StringByIndex(slotindex_supply_area)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_supply_area) = value
        End Set
    End Property
    Public Property batch() As String
        Get
            ' batch is read and written as a String with no format check in this class.
            Return ic.StringByIndex(slotindex_batch)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_batch) = value
        End Set
    End Property
    Public Property special_stock() As String
        Get
            ' special_stock is passed through unchanged; nothing here links it to
            ' valuation_spec_stock.
            Return ic.StringByIndex(slotindex_special_stock)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_special_stock) = value
        End Set
    End Property
    ''' <summary>
    ''' req_date is the only Date slot in this record.
    ''' </summary>
    Public Property req_date() As Date
        Get
            ' DateByIndex yields a VB Date, which always includes a time of day. Comparing two
            ' req_date values with = therefore compares the time as well as the day.
            Return ic.DateByIndex(slotindex_req_date)
        End Get
        Set(ByVal value As Date)
            ' Assigning Nothing to this Date property passes Date's default value, midnight on 1
            ' January of year 1, rather than an empty marker.
            ic.DateByIndex(slotindex_req_date) = value
        End Set
    End Property
    ''' <summary>
    ''' req_quan is Decimal. Its unit lives in a separate String slot, and nothing here converts
    ''' between units.
    ''' </summary>
    Public Property req_quan() As Decimal
        Get
            ' Decimal keeps base-ten fractions exact, so adding 0.1 and 0.2 yields exactly 0.3,
            ' where a Double would not.
            Return ic.DecimalByIndex(slotindex_req_quan)
        End Get
        Set(ByVal value As Decimal)
            ' The setter writes the Decimal through unchanged. Here, no rounding to a number of
            ' places is applied.
            ic.DecimalByIndex(slotindex_req_quan) = value
        End Set
    End Property
    ''' <summary>
    ''' base_uom and base_uom_iso are independent slots. Writing one leaves the other as it was.
    ''' </summary>
    Public Property base_uom() As String
        Get
            ' base_uom is free text here; nothing checks it against base_uom_iso or against a list
            ' of units.
            Return ic.StringByIndex(slotindex_base_uom)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_base_uom) = value
        End Set
    End Property
    Public Property base_uom_iso() As String
        Get
            ' The ISO form is read the same way, so each of the two unit slots can be filled or
            ' empty independently.
            Return ic.StringByIndex(slotindex_base_uom_iso)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_base_uom_iso) = value
        End Set
    End Property
    ''' <summary>
    ''' withdrawn_quantity is stored, not computed: it is not derived from req_quan here.
    ''' </summary>
    Public Property withdrawn_quantity() As Decimal
        Get
            ' Any difference such as req_quan minus withdrawn_quantity is left to callers. For
            ' example, 10 and 4 must be subtracted outside this class to get 6.
            Return ic.DecimalByIndex(slotindex_withdrawn_quantity)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_withdrawn_quantity) = value
        End Set
    End Property
    ''' <summary>
    ''' entry_quantity pairs with entry_uom. This wrapper does not convert it into base_uom or
    ''' compare it with req_quan.
    ''' </summary>
    Public Property entry_quantity() As Decimal
        Get
            ' entry_quantity is read through DecimalByIndex, the same as the other four
            ' quantities.
            Return ic.DecimalByIndex(slotindex_entry_quantity)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_entry_quantity) = value
        End Set
    End Property
    Public Property entry_uom() As String
        Get
            ' entry_uom is the text unit written alongside entry_quantity. Assigning it does not
            ' rescale the quantity.
            Return ic.StringByIndex(slotindex_entry_uom)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_entry_uom) = value
        End Set
    End Property
    Public Property entry_uom_iso() As String
        Get
            Return ic.StringByIndex(slotindex_entry_uom_iso)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_entry_uom_iso) = value
        End Set
    End Property
    Public Property order_number() As String
        Get
            ' order_number is a String, so comparing two order numbers with different zero padding
            ' finds them unequal.
            Return ic.StringByIndex(slotindex_order_number)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_order_number) = value
        End Set
    End Property
    Public Property movement_type() As String
        Get
            ' movement_type is held as text and not validated here.
            Return ic.StringByIndex(slotindex_movement_type)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_movement_type) = value
        End Set
    End Property
    Public Property item_category() As String
        Get
            ' item_category passes through unchanged in both directions.
            Return ic.StringByIndex(slotindex_item_category)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_item_category) = value
        End Set
    End Property
    ''' <summary>
    ''' item_number, sequence and operation are Strings too, so ordering them as text puts "0020"
    ''' after "0010" only because both keep their zeros.
    ''' </summary>
    Public Property item_number() As String
        Get
            Return ic.StringByIndex(slotindex_item_number)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_item_number) = value
        End Set
    End Property
    Public Property sequence() As String
        Get
            ' sequence is read through StringByIndex like item_number.
            Return ic.StringByIndex(slotindex_sequence)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_sequence) = value
        End Set
    End Property
    Public Property operation() As String
        Get
            ' operation is text as well, so "10" and "0010" are different values.
            Return ic.StringByIndex(slotindex_operation)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_operation) = value
        End Set
    End Property
    ''' <summary>
    ''' backflush is held as text, like deletion_indicator.
    ''' </summary>
    Public Property backflush() As String
        Get
            Return ic.StringByIndex(slotindex_backflush)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_backflush) = value
        End Set
    End Property
    Public Property valuation_spec_stock() As String
        Get
            ' valuation_spec_stock is independent of special_stock; setting one leaves the other
            ' as it was.
            Return ic.StringByIndex(slotindex_valuation_spec_stock)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_valuation_spec_stock) = value
        End Set
    End Property
    Public Property system_status() As String
        Get
            ' system_status is returned as one String with no splitting or parsing here.
            Return ic.StringByIndex(slotindex_system_status)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_system_status) = value
        End Set
    End Property
    Public Property material_description() As String
        Get
            ' material_description is text read straight from ic with no length limit applied in
            ' this class.
            Return ic.StringByIndex(slotindex_material_description)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_material_description) = value
        End Set
    End Property
    ''' <summary>
    ''' commited_quantity and shortage are their own Decimal slots. Setting req_quan to 10 leaves
    ''' both unchanged.
    ''' </summary>
    Public Property commited_quantity() As Decimal
        Get
            ' This index comes from the lookup of "commited_quantity" in Initialize_slotindex, and
            ' this getter reads it through DecimalByIndex.
            Return ic.DecimalByIndex(slotindex_commited_quantity)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_commited_quantity) = value
        End Set
    End Property
    Public Property shortage() As Decimal
        Get
            ' shortage is a stored Decimal. It is not computed from commited_quantity or req_quan
            ' here.
            Return ic.DecimalByIndex(slotindex_shortage)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_shortage) = value
        End Set
    End Property
    Public Property purchase_req_no() As String
        Get
            ' purchase_req_no and purchase_req_item are Strings like the reservation keys, so
            ' "0010" and "10" are distinct values.
            Return ic.StringByIndex(slotindex_purchase_req_no)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_purchase_req_no) = value
        End Set
    End Property
    Public Property purchase_req_item() As String
        Get
            Return ic.StringByIndex(slotindex_purchase_req_item)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_purchase_req_item) = value
        End Set
    End Property
    Public Property material_external() As String
        Get
            ' material_external is separate from material; writing one never copies into the
            ' other.
            Return ic.StringByIndex(slotindex_material_external)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_material_external) = value
        End Set
    End Property
    ''' <summary>
    ''' material_guid is kept as a String. No Guid parsing or format check happens here.
    ''' </summary>
    Public Property material_guid() As String
        Get
            Return ic.StringByIndex(slotindex_material_guid)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_material_guid) = value
        End Set
    End Property
    Public Property material_version() As String
        Get
            ' material_version is text, so "10" sorts before "9" when versions are ordered as
            ' strings.
            Return ic.StringByIndex(slotindex_material_version)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_material_version) = value
        End Set
    End Property

    ''' <summary>
    ''' Each call wraps the same ic in a new object that exposes the 35 raw slots.
    ''' </summary>
    Public Function Slot() As S10_Slots_bapi_order_component
        ' Each call builds a fresh wrapper, so two calls return different references even though
        ' both reach the same slots. Keeping one wrapper avoids allocating again.
        Return New S10_Slots_bapi_order_component(ic)
    End Function
End Class

''' <summary>
''' Resolves each slot through S10_bapi_order_component's Shared indexes when a property is read.
''' Those indexes are valid only after that class's Initialize_slotindex has run.
''' </summary>
Public Class S10_Slots_bapi_order_component
    ''' <summary>
    ''' Public and replaceable, so the wrapper reads whatever object this field holds at the moment
    ''' of each property read.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    ''' <summary>
    ''' The constructor stores myic with no check. A Nothing passed here is not noticed until a
    ''' property tries to read from it.
    ''' </summary>
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    ''' <summary>
    ''' This returns the NormeLor.Slot itself rather than its String value. A caller can work with
    ''' the slot object, where the typed property gives only the converted value.
    ''' </summary>
    Public ReadOnly Property reservation_number() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_reservation_number)
        End Get
    End Property
    Public ReadOnly Property reservation_item() As NormeLor.Slot
        Get
            ' Every raw property reads the Shared index on each call, so a later
            ' Initialize_slotindex changes what existing wrappers return.
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_reservation_item)
        End Get
    End Property
    Public ReadOnly Property reservation_type() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_reservation_type)
        End Get
    End Property
    Public ReadOnly Property deletion_indicator() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_deletion_indicator)
        End Get
    End Property
    Public ReadOnly Property material() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_material)
        End Get
    End Property
    Public ReadOnly Property prod_plant() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_prod_plant)
        End Get
    End Property
    Public ReadOnly Property storage_location() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_storage_location)
        End Get
    End Property
    Public ReadOnly Property supply_area() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_supply_area)
        End Get
    End Property
    Public ReadOnly Property batch() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_batch)
        End Get
    End Property
    Public ReadOnly Property special_stock() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_special_stock)
        End Get
    End Property
    ''' <summary>
    ''' The raw view of req_date uses the same SlotByIndex call as the text slots. The Date
    ''' conversion happens only in the typed property.
    ''' </summary>
    Public ReadOnly Property req_date() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_req_date)
        End Get
    End Property
    Public ReadOnly Property req_quan() As NormeLor.Slot
        Get
            ' This yields the slot object for req_quan, not a Decimal. Converting it is up to
            ' whatever uses the returned Slot.
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_req_quan)
        End Get
    End Property
    Public ReadOnly Property base_uom() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_base_uom)
        End Get
    End Property
    Public ReadOnly Property base_uom_iso() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_base_uom_iso)
        End Get
    End Property
    Public ReadOnly Property withdrawn_quantity() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_withdrawn_quantity)
        End Get
    End Property
    Public ReadOnly Property entry_quantity() As NormeLor.Slot
        Get
            ' As with every property here, the index is taken from S10_bapi_order_component, so
            ' both views agree on which slot is meant.
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_entry_quantity)
        End Get
    End Property
    Public ReadOnly Property entry_uom() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_entry_uom)
        End Get
    End Property
    Public ReadOnly Property entry_uom_iso() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_entry_uom_iso)
        End Get
    End Property
    Public ReadOnly Property order_number() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_order_number)
        End Get
    End Property
    Public ReadOnly Property movement_type() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_movement_type)
        End Get
    End Property
    Public ReadOnly Property item_category() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_item_category)
        End Get
    End Property
    Public ReadOnly Property item_number() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_item_number)
        End Get
    End Property
    Public ReadOnly Property sequence() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_sequence)
        End Get
    End Property
    Public ReadOnly Property operation() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_operation)
        End Get
    End Property
    Public ReadOnly Property backflush() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_backflush)
        End Get
    End Property
    Public ReadOnly Property valuation_spec_stock() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_valuation_spec_stock)
        End Get
    End Property
    Public ReadOnly Property system_status() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_system_status)
        End Get
    End Property
    Public ReadOnly Property material_description() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_material_description)
        End Get
    End Property
    Public ReadOnly Property commited_quantity() As NormeLor.Slot
        Get
            ' The raw view uses the same Shared field as the typed property. Renaming that field
            ' in S10_bapi_order_component stops this line from compiling until it is updated too.
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_commited_quantity)
        End Get
    End Property
    Public ReadOnly Property shortage() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_shortage)
        End Get
    End Property
    Public ReadOnly Property purchase_req_no() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_purchase_req_no)
        End Get
    End Property
    Public ReadOnly Property purchase_req_item() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_purchase_req_item)
        End Get
    End Property
    Public ReadOnly Property material_external() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_material_external)
        End Get
    End Property
    Public ReadOnly Property material_guid() As NormeLor.Slot
        Get
            ' material_guid is exposed as a plain Slot, so no Guid parsing happens on this path
            ' either.
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_material_guid)
        End Get
    End Property
    Public ReadOnly Property material_version() As NormeLor.Slot
        Get
            ' This is the last of the 35 raw properties. Each one mirrors a typed property of the
            ' same name, in the same order as the index fields.
            Return ic.SlotByIndex(S10_bapi_order_component.slotindex_material_version)
        End Get
    End Property
End Class
