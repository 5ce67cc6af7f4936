' Gives the rest of S10_veltemex named, typed properties over numbered slots reached through
' Me.ic, so callers use names instead of slot indexes. Each property is tied to the slotindex_
' value of the same name and passes that index to the accessor that matches its type:
' FolderByIndex for folders, IntegerByIndex for integers, StringByIndex for text and ObjectByIndex
' for typed objects. No property keeps a backing field, so every read goes back to its slot and
' every write lands there, where any code using the same index sees it. Folder properties have no
' setter, so callers work inside the folder they get back and cannot replace it through this
' class.
Imports NormeLor

Partial Public Class S10_veltemex
    Inherits NormeLor.Any

    ''' <summary>
    ''' Read-only, like every folder property here. Callers can change what the returned folder
    ''' holds but cannot point contact_details_output at another folder through this property.
    ''' </summary>
    Public ReadOnly Property contact_details_output As NormeLor.Folder
        Get
            ' Nothing is cached, so each read calls FolderByIndex again. A local variable that
            ' kept an earlier result is not refreshed by this getter if the slot later yields a
            ' different folder.
            Return Me.ic.FolderByIndex(slotindex_contact_details_output)
        End Get
    End Property

    ''' <summary>
    ''' The input and output attachment folders come from two separately named slot indexes. Nothing
    ''' in these getters moves or copies items between them, so any transfer from input to output is
    ''' done by the code that calls them.
    ''' </summary>
    Public ReadOnly Property attachments_input As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_attachments_input)
        End Get
    End Property

    Public ReadOnly Property attachments_output As NormeLor.Folder
        Get
            ' Returns whatever FolderByIndex yields for the output index, with no check here for
            ' Nothing or an empty folder. Callers that iterate the result must handle both cases
            ' themselves.
            Return Me.ic.FolderByIndex(slotindex_attachments_output)
        End Get
    End Property

    ''' <summary>
    ''' customerpartners has three variants, _input, _output and the plain name, each read from its
    ''' own slot. Which property a caller uses decides which folder it changes, since none of the
    ''' three getters reads or writes the others.
    ''' </summary>
    Public ReadOnly Property customerpartners_input As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_customerpartners_input)
        End Get
    End Property

    Public ReadOnly Property customerpartners_output As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_customerpartners_output)
        End Get
    End Property

    ''' <summary>
    ''' The plain customerpartners folder is separate from both the _input and _output folders.
    ''' Filling _output does not fill this one unless some caller copies the items across.
    ''' </summary>
    Public ReadOnly Property customerpartners As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_customerpartners)
        End Get
    End Property

    ''' <summary>
    ''' customerrelationships follows the same three-slot layout as customerpartners: _input,
    ''' _output and a plain folder, each independent of the other two.
    ''' </summary>
    Public ReadOnly Property customerrelationships_input As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_customerrelationships_input)
        End Get
    End Property

    Public ReadOnly Property customerrelationships_output As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_customerrelationships_output)
        End Get
    End Property

    Public ReadOnly Property customerrelationships As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_customerrelationships)
        End Get
    End Property

    ''' <summary>
    ''' The setter stores any Integer unchanged, negatives included, because no range check is made
    ''' here. An increment that reaches Integer.MaxValue fails in the caller, which raises
    ''' OverflowException under VB's default checked arithmetic, before the setter is called.
    ''' </summary>
    Public Property customer_additionalinfo_changelevel As Integer
        Get
            ' A compound assignment such as customer_additionalinfo_changelevel += 1 runs this
            ' getter and then the setter as two separate calls. A stored 4 becomes 5 only if
            ' nothing else writes the slot between the read and the write.
            Return Me.ic.IntegerByIndex(slotindex_customer_additionalinfo_changelevel)
        End Get
        Set(value As Integer)
            Me.ic.IntegerByIndex(slotindex_customer_additionalinfo_changelevel) = value
        End Set
    End Property

    ''' <summary>
    ''' Read-only folder with a name that gives no hint of its contents. The property only selects
    ''' slotindex_dd04ttab and implies nothing about what the folder holds.
    ''' </summary>
    Public ReadOnly Property dd04ttab As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_dd04ttab)
        End Get
    End Property

    ''' <summary>
    ''' The mycustomers_googlemap group holds several text slots and one integer slot. Writing any
    ''' of the strings leaves mycustomers_googlemap_changelevel untouched, so code that depends on
    ''' that integer must set it itself.
    ''' </summary>
    Public Property mycustomers_googlemap As String
        Get
            Return Me.ic.StringByIndex(slotindex_mycustomers_googlemap)
        End Get
        Set(value As String)
            ' The value, Nothing included, is passed straight to StringByIndex. This setter
            ' neither trims, validates nor escapes the text.
            Me.ic.StringByIndex(slotindex_mycustomers_googlemap) = value
        End Set
    End Property

    ''' <summary>
    ''' The address text is kept apart from mycustomers_googlemap. Setting one of the two strings
    ''' does not rebuild or clear the other.
    ''' </summary>
    Public Property mycustomers_googlemap_addresses As String
        Get
            Return Me.ic.StringByIndex(slotindex_mycustomers_googlemap_addresses)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_mycustomers_googlemap_addresses) = value
        End Set
    End Property

    ''' <summary>
    ''' Its own slot, separate from mycustomers_roundtrip_changelevel. Changing one of these two
    ''' integers leaves the other at its previous value.
    ''' </summary>
    Public Property mycustomers_googlemap_changelevel As Integer
        Get
            Return Me.ic.IntegerByIndex(slotindex_mycustomers_googlemap_changelevel)
        End Get
        Set(value As Integer)
            Me.ic.IntegerByIndex(slotindex_mycustomers_googlemap_changelevel) = value
        End Set
    End Property

    ''' <summary>
    ''' Roundtrip addresses are stored as a single string, not a folder. Splitting the string into
    ''' individual addresses, and handling an empty or Nothing value, is left to whatever reads it.
    ''' </summary>
    Public Property mycustomers_roundtrip_addresses As String
        Get
            Return Me.ic.StringByIndex(slotindex_mycustomers_roundtrip_addresses)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_mycustomers_roundtrip_addresses) = value
        End Set
    End Property

    Public Property mycustomers_roundtrip_changelevel As Integer
        Get
            Return Me.ic.IntegerByIndex(slotindex_mycustomers_roundtrip_changelevel)
        End Get
        Set(value As Integer)
            Me.ic.IntegerByIndex(slotindex_mycustomers_roundtrip_changelevel) = value
        End Set
    End Property

    ''' <summary>
    ''' The image text has its own slot and is not derived from mycustomers_googlemap or its address
    ''' string. It keeps its old content until it is written again.
    ''' </summary>
    Public Property mycustomers_googleimg As String
        Get
            Return Me.ic.StringByIndex(slotindex_mycustomers_googleimg)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_mycustomers_googleimg) = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the selection input as plain text. No parsing or validation takes place on the way in
    ''' or out.
    ''' </summary>
    Public Property mycustomers_googlemapselectioninput As String
        Get
            Return Me.ic.StringByIndex(slotindex_mycustomers_googlemapselectioninput)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_mycustomers_googlemapselectioninput) = value
        End Set
    End Property

    ''' <summary>
    ''' The mode is free text, not an enumeration, so any string can be stored. Code that compares
    ''' it must match the exact stored text, including case under the default Option Compare Binary.
    ''' </summary>
    Public Property mycustomers_roundtripmode As String
        Get
            Return Me.ic.StringByIndex(slotindex_mycustomers_roundtripmode)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_mycustomers_roundtripmode) = value
        End Set
    End Property

    ''' <summary>
    ''' The start address is spread over four string slots: country, city, street and plz. Each is
    ''' written by a separate setter call, so a reader running between those calls can see new and
    ''' old parts mixed together.
    ''' </summary>
    Public Property mycustomers_roundtrip_startcountry As String
        Get
            Return Me.ic.StringByIndex(slotindex_mycustomers_roundtrip_startcountry)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_mycustomers_roundtrip_startcountry) = value
        End Set
    End Property

    Public Property mycustomers_roundtrip_startcity As String
        Get
            Return Me.ic.StringByIndex(slotindex_mycustomers_roundtrip_startcity)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_mycustomers_roundtrip_startcity) = value
        End Set
    End Property

    Public Property mycustomers_roundtrip_startstreet As String
        Get
            Return Me.ic.StringByIndex(slotindex_mycustomers_roundtrip_startstreet)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_mycustomers_roundtrip_startstreet) = value
        End Set
    End Property

    ''' <summary>
    ''' The postal code is kept as a String, so leading zeros survive. For example "01234" stays
    ''' "01234", whereas converting it to an Integer would give 1234.
    ''' </summary>
    Public Property mycustomers_roundtrip_startplz As String
        Get
            Return Me.ic.StringByIndex(slotindex_mycustomers_roundtrip_startplz)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_mycustomers_roundtrip_startplz) = value
        End Set
    End Property

    ''' <summary>
    ''' Typed object slot. The setter accepts only a mara at compile time, and Nothing is passed
    ''' through to ObjectByIndex as it is.
    ''' </summary>
    Public Property material As mara
        Get
            Return Me.ic.ObjectByIndex(slotindex_material)
        End Get
        Set(value As mara)
            Me.ic.ObjectByIndex(slotindex_material) = value
        End Set
    End Property

    ''' <summary>
    ''' materials follows the same input, output and plain three-folder layout as customerpartners,
    ''' with each folder read from its own slot.
    ''' </summary>
    Public ReadOnly Property materials_input As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_materials_input)
        End Get
    End Property

    Public ReadOnly Property materials_output As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_materials_output)
        End Get
    End Property

    Public ReadOnly Property materials As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_materials)
        End Get
    End Property

    ''' <summary>
    ''' A single folder, with no _input or _output counterpart in this class.
    ''' </summary>
    Public ReadOnly Property matstocks As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_matstocks)
        End Get
    End Property

    ''' <summary>
    ''' matpositions has four folders: _input, _output, the plain one and _diagram. All four are
    ''' independent slots, so filling matpositions does not populate matpositions_diagram.
    ''' </summary>
    Public ReadOnly Property matpositions_input As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_matpositions_input)
        End Get
    End Property

    Public ReadOnly Property matpositions_output As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_matpositions_output)
        End Get
    End Property

    Public ReadOnly Property matpositions As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_matpositions)
        End Get
    End Property

    Public ReadOnly Property matpositions_diagram As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_matpositions_diagram)
        End Get
    End Property

    ''' <summary>
    ''' materialsearch, materialsearch2 and materialsearch3 are three separate slots. Code that
    ''' chooses between them picks the folder, and nothing here links their contents.
    ''' </summary>
    Public ReadOnly Property materialsearch As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_materialsearch)
        End Get
    End Property

    Public ReadOnly Property materialsearch2 As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_materialsearch2)
        End Get
    End Property

    Public ReadOnly Property materialsearch3 As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_materialsearch3)
        End Get
    End Property

    ''' <summary>
    ''' materialsearch has both a _changelevel and an _updatelevel integer in separate slots, and
    ''' neither setter touches the other. If code compares them, for example 3 against 2, the
    ''' difference remains until something writes one of them.
    ''' </summary>
    Public Property materialsearch_changelevel As Integer
        Get
            Return Me.ic.IntegerByIndex(slotindex_materialsearch_changelevel)
        End Get
        Set(value As Integer)
            Me.ic.IntegerByIndex(slotindex_materialsearch_changelevel) = value
        End Set
    End Property

    ''' <summary>
    ''' Like its sibling, this stores any Integer without a range check. Keeping the two
    ''' materialsearch integers in step is the caller's job.
    ''' </summary>
    Public Property materialsearch_updatelevel As Integer
        Get
            Return Me.ic.IntegerByIndex(slotindex_materialsearch_updatelevel)
        End Get
        Set(value As Integer)
            Me.ic.IntegerByIndex(slotindex_materialsearch_updatelevel) = value
        End Set
    End Property

    ''' <summary>
    ''' Search text, type and comment are three independent slots. Setting material_searchtext alone
    ''' leaves the other two as they were, so a search built from all three can combine a new text
    ''' with an old type.
    ''' </summary>
    Public Property material_searchtext As String
        Get
            Return Me.ic.StringByIndex(slotindex_material_searchtext)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_material_searchtext) = value
        End Set
    End Property

    ''' <summary>
    ''' The search type is free text and is not limited to a fixed set of values here.
    ''' </summary>
    Public Property material_searchtype As String
        Get
            Return Me.ic.StringByIndex(slotindex_material_searchtype)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_material_searchtype) = value
        End Set
    End Property

    Public Property material_searchcomment As String
        Get
            Return Me.ic.StringByIndex(slotindex_material_searchcomment)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_material_searchcomment) = value
        End Set
    End Property

    ''' <summary>
    ''' Although its name reads like a flag, this is a String. Any text can be stored, and code that
    ''' tests it must compare it against the exact string that was written.
    ''' </summary>
    Public Property materials_from_orders_displayed As String
        Get
            Return Me.ic.StringByIndex(slotindex_materials_from_orders_displayed)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_materials_from_orders_displayed) = value
        End Set
    End Property

    ''' <summary>
    ''' The price-conditions pair works like the materialsearch pair: two integer slots, each
    ''' changed only through its own setter.
    ''' </summary>
    Public Property materialpriceconditions_changelevel As Integer
        Get
            Return Me.ic.IntegerByIndex(slotindex_materialpriceconditions_changelevel)
        End Get
        Set(value As Integer)
            Me.ic.IntegerByIndex(slotindex_materialpriceconditions_changelevel) = value
        End Set
    End Property

    Public Property materialpriceconditions_updatelevel As Integer
        Get
            Return Me.ic.IntegerByIndex(slotindex_materialpriceconditions_updatelevel)
        End Get
        Set(value As Integer)
            Me.ic.IntegerByIndex(slotindex_materialpriceconditions_updatelevel) = value
        End Set
    End Property

    ''' <summary>
    ''' BOM heads and BOM components are two separate folders. Nothing here ties a component entry
    ''' to its head, so any matching between them happens outside these properties.
    ''' </summary>
    Public ReadOnly Property material_bom_heads As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_material_bom_heads)
        End Get
    End Property

    Public ReadOnly Property material_bom_components As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_material_bom_components)
        End Get
    End Property

    ''' <summary>
    ''' materials_years is an Integer, but orders_years, offers_years and inquiries_years are
    ''' Strings. Moving a value across needs a conversion: CInt("3") gives 3, while a non-numeric
    ''' string makes CInt throw InvalidCastException.
    ''' </summary>
    Public Property materials_years As Integer
        Get
            Return Me.ic.IntegerByIndex(slotindex_materials_years)
        End Get
        Set(value As Integer)
            Me.ic.IntegerByIndex(slotindex_materials_years) = value
        End Set
    End Property

    ''' <summary>
    ''' The count is stored on its own and is not computed from the materials folder. It matches
    ''' that folder's contents only if code sets it, and adding items to the folder leaves it
    ''' unchanged.
    ''' </summary>
    Public Property materials_count As Integer
        Get
            Return Me.ic.IntegerByIndex(slotindex_materials_count)
        End Get
        Set(value As Integer)
            Me.ic.IntegerByIndex(slotindex_materials_count) = value
        End Set
    End Property

    ''' <summary>
    ''' The sort setting is plain text. Its format is not checked here, so an unexpected value is
    ''' stored as given.
    ''' </summary>
    Public Property materials_sort As String
        Get
            Return Me.ic.StringByIndex(slotindex_materials_sort)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_materials_sort) = value
        End Set
    End Property

    ''' <summary>
    ''' A String, unlike materials_years. Empty text and Nothing both pass through unchanged, so
    ''' code that reads it must handle both.
    ''' </summary>
    Public Property orders_years As String
        Get
            Return Me.ic.StringByIndex(slotindex_orders_years)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_orders_years) = value
        End Set
    End Property

    ''' <summary>
    ''' orders, offers and inquiries each keep a _years and a _sort string in their own slots.
    ''' Changing one area's sort leaves the sort of the other two areas unchanged.
    ''' </summary>
    Public Property orders_sort As String
        Get
            Return Me.ic.StringByIndex(slotindex_orders_sort)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_orders_sort) = value
        End Set
    End Property

    Public Property offers_years As String
        Get
            Return Me.ic.StringByIndex(slotindex_offers_years)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_offers_years) = value
        End Set
    End Property

    Public Property offers_sort As String
        Get
            Return Me.ic.StringByIndex(slotindex_offers_sort)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_offers_sort) = value
        End Set
    End Property

    Public Property inquiries_years As String
        Get
            Return Me.ic.StringByIndex(slotindex_inquiries_years)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_inquiries_years) = value
        End Set
    End Property

    Public Property inquiries_sort As String
        Get
            Return Me.ic.StringByIndex(slotindex_inquiries_sort)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_inquiries_sort) = value
        End Set
    End Property

    ''' <summary>
    ''' Typed object slot that holds a spesenbeleg. Assigning a new instance replaces the reference
    ''' stored in the slot.
    ''' </summary>
    Public Property myspesenbeleg As spesenbeleg
        Get
            Return Me.ic.ObjectByIndex(slotindex_myspesenbeleg)
        End Get
        Set(value As spesenbeleg)
            Me.ic.ObjectByIndex(slotindex_myspesenbeleg) = value
        End Set
    End Property

    ''' <summary>
    ''' A folder slot with no paired integer property in this class.
    ''' </summary>
    Public ReadOnly Property rfcmessages As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_rfcmessages)
        End Get
    End Property

    ''' <summary>
    ''' HTML text stored unchanged. No encoding or escaping is applied by the setter.
    ''' </summary>
    Public Property htmlbasic As String
        Get
            Return Me.ic.StringByIndex(slotindex_htmlbasic)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_htmlbasic) = value
        End Set
    End Property

    ''' <summary>
    ''' The current contact object. It is independent of contacts_html, so replacing mycontact does
    ''' not regenerate that text.
    ''' </summary>
    Public Property mycontact As contact
        Get
            Return Me.ic.ObjectByIndex(slotindex_mycontact)
        End Get
        Set(value As contact)
            Me.ic.ObjectByIndex(slotindex_mycontact) = value
        End Set
    End Property

    ''' <summary>
    ''' myvisit holds the visit object, while the visit_* strings below sit in their own slots.
    ''' Setting myvisit does not fill or clear those strings.
    ''' </summary>
    Public Property myvisit As customervisit
        Get
            Return Me.ic.ObjectByIndex(slotindex_myvisit)
        End Get
        Set(value As customervisit)
            Me.ic.ObjectByIndex(slotindex_myvisit) = value
        End Set
    End Property

    ''' <summary>
    ''' Nine visit_* strings follow: details, attendees, attributes, admin, status, texts, change,
    ''' createnext and print, each in a separate slot. Every one must be written on its own, since
    ''' none of these setters touches another.
    ''' </summary>
    Public Property visit_details As String
        Get
            Return Me.ic.StringByIndex(slotindex_visit_details)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_visit_details) = value
        End Set
    End Property

    Public Property visit_attendees As String
        Get
            Return Me.ic.StringByIndex(slotindex_visit_attendees)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_visit_attendees) = value
        End Set
    End Property

    Public Property visit_attributes As String
        Get
            Return Me.ic.StringByIndex(slotindex_visit_attributes)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_visit_attributes) = value
        End Set
    End Property

    Public Property visit_admin As String
        Get
            Return Me.ic.StringByIndex(slotindex_visit_admin)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_visit_admin) = value
        End Set
    End Property

    ''' <summary>
    ''' Status is free text, so any value can be stored, and comparisons must match the exact string
    ''' that was written.
    ''' </summary>
    Public Property visit_status As String
        Get
            Return Me.ic.StringByIndex(slotindex_visit_status)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_visit_status) = value
        End Set
    End Property

    Public Property visit_texts As String
        Get
            Return Me.ic.StringByIndex(slotindex_visit_texts)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_visit_texts) = value
        End Set
    End Property

    Public Property visit_change As String
        Get
            Return Me.ic.StringByIndex(slotindex_visit_change)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_visit_change) = value
        End Set
    End Property

    ''' <summary>
    ''' Though its name reads like an action, this is only a stored string. Setting it runs no other
    ''' code in this class.
    ''' </summary>
    Public Property visit_createnext As String
        Get
            Return Me.ic.StringByIndex(slotindex_visit_createnext)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_visit_createnext) = value
        End Set
    End Property

    Public Property visit_print As String
        Get
            Return Me.ic.StringByIndex(slotindex_visit_print)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_visit_print) = value
        End Set
    End Property

    ''' <summary>
    ''' Three separate integers follow for visit details, visiting times and visit customer info.
    ''' Raising one leaves the other two as they were.
    ''' </summary>
    Public Property visit_details_changelevel As Integer
        Get
            Return Me.ic.IntegerByIndex(slotindex_visit_details_changelevel)
        End Get
        Set(value As Integer)
            Me.ic.IntegerByIndex(slotindex_visit_details_changelevel) = value
        End Set
    End Property

    Public Property visitingtimes_changelevel As Integer
        Get
            Return Me.ic.IntegerByIndex(slotindex_visitingtimes_changelevel)
        End Get
        Set(value As Integer)
            Me.ic.IntegerByIndex(slotindex_visitingtimes_changelevel) = value
        End Set
    End Property

    Public Property visitcustomerinfo_changelevel As Integer
        Get
            Return Me.ic.IntegerByIndex(slotindex_visitcustomerinfo_changelevel)
        End Get
        Set(value As Integer)
            Me.ic.IntegerByIndex(slotindex_visitcustomerinfo_changelevel) = value
        End Set
    End Property

    ''' <summary>
    ''' selected_visit_id and selected_visit_number are independent strings. After selected_visit_id
    ''' changes, the number keeps its previous text until it is set as well.
    ''' </summary>
    Public Property selected_visit_id As String
        Get
            Return Me.ic.StringByIndex(slotindex_selected_visit_id)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_selected_visit_id) = value
        End Set
    End Property

    Public Property selected_visit_number As String
        Get
            Return Me.ic.StringByIndex(slotindex_selected_visit_number)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_selected_visit_number) = value
        End Set
    End Property

    ''' <summary>
    ''' Details text and its _changelevel integer are separate slots. Assigning new details does not
    ''' raise the integer, so any code that relies on it must update both.
    ''' </summary>
    Public Property mycustomer_details As String
        Get
            Return Me.ic.StringByIndex(slotindex_mycustomer_details)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_mycustomer_details) = value
        End Set
    End Property

    Public Property mycustomer_details_changelevel As Integer
        Get
            Return Me.ic.IntegerByIndex(slotindex_mycustomer_details_changelevel)
        End Get
        Set(value As Integer)
            Me.ic.IntegerByIndex(slotindex_mycustomer_details_changelevel) = value
        End Set
    End Property

    ''' <summary>
    ''' The performance details pair works the same way as mycustomer_details: a text slot and an
    ''' integer slot, written independently.
    ''' </summary>
    Public Property mycustomer_performance_details As String
        Get
            Return Me.ic.StringByIndex(slotindex_mycustomer_performance_details)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_mycustomer_performance_details) = value
        End Set
    End Property

    Public Property mycustomer_performance_details_changelevel As Integer
        Get
            Return Me.ic.IntegerByIndex(slotindex_mycustomer_performance_details_changelevel)
        End Get
        Set(value As Integer)
            Me.ic.IntegerByIndex(slotindex_mycustomer_performance_details_changelevel) = value
        End Set
    End Property

    ''' <summary>
    ''' Inquiry, offer and order each have their own typed slot. Assigning one of them leaves the
    ''' other two unchanged.
    ''' </summary>
    Public Property mycustomerinquiry As customerinquiry
        Get
            Return Me.ic.ObjectByIndex(slotindex_mycustomerinquiry)
        End Get
        Set(value As customerinquiry)
            Me.ic.ObjectByIndex(slotindex_mycustomerinquiry) = value
        End Set
    End Property

    Public Property mycustomeroffer As customeroffer
        Get
            Return Me.ic.ObjectByIndex(slotindex_mycustomeroffer)
        End Get
        Set(value As customeroffer)
            Me.ic.ObjectByIndex(slotindex_mycustomeroffer) = value
        End Set
    End Property

    Public Property mycustomerorder As customerorder
        Get
            Return Me.ic.ObjectByIndex(slotindex_mycustomerorder)
        End Get
        Set(value As customerorder)
            Me.ic.ObjectByIndex(slotindex_mycustomerorder) = value
        End Set
    End Property

    ''' <summary>
    ''' mymaterialorder and component_materialorder share the type materialorder but use different
    ''' slot indexes. Setting one does not set the other, so both can hold different orders at once.
    ''' </summary>
    Public Property mymaterialorder As materialorder
        Get
            Return Me.ic.ObjectByIndex(slotindex_mymaterialorder)
        End Get
        Set(value As materialorder)
            Me.ic.ObjectByIndex(slotindex_mymaterialorder) = value
        End Set
    End Property

    Public Property mycomplete_operation As complete_operation
        Get
            Return Me.ic.ObjectByIndex(slotindex_mycomplete_operation)
        End Get
        Set(value As complete_operation)
            Me.ic.ObjectByIndex(slotindex_mycomplete_operation) = value
        End Set
    End Property

    Public Property component_materialorder As materialorder
        Get
            Return Me.ic.ObjectByIndex(slotindex_component_materialorder)
        End Get
        Set(value As materialorder)
            Me.ic.ObjectByIndex(slotindex_component_materialorder) = value
        End Set
    End Property

    ''' <summary>
    ''' Pairs by name with component_materialorder, but the two are written separately, and nothing
    ''' here keeps them consistent with each other.
    ''' </summary>
    Public Property component_complete_operation As complete_operation
        Get
            Return Me.ic.ObjectByIndex(slotindex_component_complete_operation)
        End Get
        Set(value As complete_operation)
            Me.ic.ObjectByIndex(slotindex_component_complete_operation) = value
        End Set
    End Property

    ''' <summary>
    ''' The property name and its type sdcustview differ. The setter accepts only an sdcustview,
    ''' whatever the name might suggest.
    ''' </summary>
    Public Property sapkna1_search As sdcustview
        Get
            Return Me.ic.ObjectByIndex(slotindex_sapkna1_search)
        End Get
        Set(value As sdcustview)
            Me.ic.ObjectByIndex(slotindex_sapkna1_search) = value
        End Set
    End Property

    Public ReadOnly Property mydebitors As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_mydebitors)
        End Get
    End Property

    ''' <summary>
    ''' Sort setting for mydebitors. It is stored as text and is not applied to the folder by this
    ''' property.
    ''' </summary>
    Public Property mydebitors_sort As String
        Get
            Return Me.ic.StringByIndex(slotindex_mydebitors_sort)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_mydebitors_sort) = value
        End Set
    End Property

    ''' <summary>
    ''' Two customer selection folders and one material selection folder, each in its own slot.
    ''' Clearing customerselection leaves customerselection2 as it is.
    ''' </summary>
    Public ReadOnly Property customerselection As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_customerselection)
        End Get
    End Property

    Public ReadOnly Property customerselection2 As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_customerselection2)
        End Get
    End Property

    Public ReadOnly Property materialselection As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_materialselection)
        End Get
    End Property

    ''' <summary>
    ''' Typed object slot holding a kna1. It is separate from the mydebitors folder, so setting it
    ''' does not add that object to the folder.
    ''' </summary>
    Public Property mydebitor As kna1
        Get
            Return Me.ic.ObjectByIndex(slotindex_mydebitor)
        End Get
        Set(value As kna1)
            Me.ic.ObjectByIndex(slotindex_mydebitor) = value
        End Set
    End Property

    ''' <summary>
    ''' Changed only through this setter. Assigning mydebitor does not touch this integer.
    ''' </summary>
    Public Property mydebitor_details_changelevel As Integer
        Get
            Return Me.ic.IntegerByIndex(slotindex_mydebitor_details_changelevel)
        End Get
        Set(value As Integer)
            Me.ic.IntegerByIndex(slotindex_mydebitor_details_changelevel) = value
        End Set
    End Property

    ''' <summary>
    ''' Ten classification_value_N strings, with N from 0 to 9, are fixed properties rather than an
    ''' array. Code that loops over them has to name each one, and there is no property for index
    ''' 10.
    ''' </summary>
    Public Property classification_value_0 As String
        Get
            Return Me.ic.StringByIndex(slotindex_classification_value_0)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_classification_value_0) = value
        End Set
    End Property

    Public Property classification_value_1 As String
        Get
            Return Me.ic.StringByIndex(slotindex_classification_value_1)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_classification_value_1) = value
        End Set
    End Property

    Public Property classification_value_2 As String
        Get
            Return Me.ic.StringByIndex(slotindex_classification_value_2)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_classification_value_2) = value
        End Set
    End Property

    Public Property classification_value_3 As String
        Get
            Return Me.ic.StringByIndex(slotindex_classification_value_3)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_classification_value_3) = value
        End Set
    End Property

    Public Property classification_value_4 As String
        Get
            Return Me.ic.StringByIndex(slotindex_classification_value_4)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_classification_value_4) = value
        End Set
    End Property

    ''' <summary>
    ''' Each numbered value has its own slot index. For example, writing classification_value_5
    ''' leaves values 0 to 4 and 6 to 9 unchanged.
    ''' </summary>
    Public Property classification_value_5 As String
        Get
            Return Me.ic.StringByIndex(slotindex_classification_value_5)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_classification_value_5) = value
        End Set
    End Property

    Public Property classification_value_6 As String
        Get
            Return Me.ic.StringByIndex(slotindex_classification_value_6)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_classification_value_6) = value
        End Set
    End Property

    Public Property classification_value_7 As String
        Get
            Return Me.ic.StringByIndex(slotindex_classification_value_7)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_classification_value_7) = value
        End Set
    End Property

    Public Property classification_value_8 As String
        Get
            Return Me.ic.StringByIndex(slotindex_classification_value_8)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_classification_value_8) = value
        End Set
    End Property

    Public Property classification_value_9 As String
        Get
            Return Me.ic.StringByIndex(slotindex_classification_value_9)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_classification_value_9) = value
        End Set
    End Property

    ''' <summary>
    ''' dropdown_classification_0 to 9 run in parallel with classification_value_0 to 9, but each
    ''' sits in its own slot. Setting dropdown_classification_3 leaves classification_value_3
    ''' unchanged, so keeping a pair aligned is up to the code that sets them.
    ''' </summary>
    Public Property dropdown_classification_0 As String
        Get
            Return Me.ic.StringByIndex(slotindex_dropdown_classification_0)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_dropdown_classification_0) = value
        End Set
    End Property

    Public Property dropdown_classification_1 As String
        Get
            Return Me.ic.StringByIndex(slotindex_dropdown_classification_1)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_dropdown_classification_1) = value
        End Set
    End Property

    Public Property dropdown_classification_2 As String
        Get
            Return Me.ic.StringByIndex(slotindex_dropdown_classification_2)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_dropdown_classification_2) = value
        End Set
    End Property

    Public Property dropdown_classification_3 As String
        Get
            Return Me.ic.StringByIndex(slotindex_dropdown_classification_3)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_dropdown_classification_3) = value
        End Set
    End Property

    Public Property dropdown_classification_4 As String
        Get
            Return Me.ic.StringByIndex(slotindex_dropdown_classification_4)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_dropdown_classification_4) = value
        End Set
    End Property

    Public Property dropdown_classification_5 As String
        Get
            Return Me.ic.StringByIndex(slotindex_dropdown_classification_5)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_dropdown_classification_5) = value
        End Set
    End Property

    Public Property dropdown_classification_6 As String
        Get
            Return Me.ic.StringByIndex(slotindex_dropdown_classification_6)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_dropdown_classification_6) = value
        End Set
    End Property

    Public Property dropdown_classification_7 As String
        Get
            Return Me.ic.StringByIndex(slotindex_dropdown_classification_7)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_dropdown_classification_7) = value
        End Set
    End Property

    Public Property dropdown_classification_8 As String
        Get
            Return Me.ic.StringByIndex(slotindex_dropdown_classification_8)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_dropdown_classification_8) = value
        End Set
    End Property

    Public Property dropdown_classification_9 As String
        Get
            Return Me.ic.StringByIndex(slotindex_dropdown_classification_9)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_dropdown_classification_9) = value
        End Set
    End Property

    ''' <summary>
    ''' A third parallel series, classification_atinn_0 to 9, again as ten separate string slots. A
    ''' matching digit across the three series is a naming convention only, not a link made by this
    ''' code.
    ''' </summary>
    Public Property classification_atinn_0 As String
        Get
            Return Me.ic.StringByIndex(slotindex_classification_atinn_0)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_classification_atinn_0) = value
        End Set
    End Property

    Public Property classification_atinn_1 As String
        Get
            Return Me.ic.StringByIndex(slotindex_classification_atinn_1)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_classification_atinn_1) = value
        End Set
    End Property

    Public Property classification_atinn_2 As String
        Get
            Return Me.ic.StringByIndex(slotindex_classification_atinn_2)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_classification_atinn_2) = value
        End Set
    End Property

    Public Property classification_atinn_3 As String
        Get
            Return Me.ic.StringByIndex(slotindex_classification_atinn_3)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_classification_atinn_3) = value
        End Set
    End Property

    Public Property classification_atinn_4 As String
        Get
            Return Me.ic.StringByIndex(slotindex_classification_atinn_4)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_classification_atinn_4) = value
        End Set
    End Property

    Public Property classification_atinn_5 As String
        Get
            Return Me.ic.StringByIndex(slotindex_classification_atinn_5)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_classification_atinn_5) = value
        End Set
    End Property

    Public Property classification_atinn_6 As String
        Get
            Return Me.ic.StringByIndex(slotindex_classification_atinn_6)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_classification_atinn_6) = value
        End Set
    End Property

    Public Property classification_atinn_7 As String
        Get
            Return Me.ic.StringByIndex(slotindex_classification_atinn_7)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_classification_atinn_7) = value
        End Set
    End Property

    Public Property classification_atinn_8 As String
        Get
            Return Me.ic.StringByIndex(slotindex_classification_atinn_8)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_classification_atinn_8) = value
        End Set
    End Property

    ''' <summary>
    ''' Last of the atinn series. Like the others, it accepts any text, Nothing included, without a
    ''' check.
    ''' </summary>
    Public Property classification_atinn_9 As String
        Get
            Return Me.ic.StringByIndex(slotindex_classification_atinn_9)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_classification_atinn_9) = value
        End Set
    End Property

    ''' <summary>
    ''' Read-only folder whose name is kept as it stands. The property selects slotindex_sapm_vknka
    ''' and nothing more.
    ''' </summary>
    Public ReadOnly Property sapm_vknka As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_sapm_vknka)
        End Get
    End Property

    ''' <summary>
    ''' Stored HTML text that is not derived from mycontact or the rfccont object. It changes only
    ''' when something writes it.
    ''' </summary>
    Public Property contacts_html As String
        Get
            Return Me.ic.StringByIndex(slotindex_contacts_html)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_contacts_html) = value
        End Set
    End Property

    Public ReadOnly Property salesareas As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_salesareas)
        End Get
    End Property

    ''' <summary>
    ''' active_salesarea is text kept apart from the salesareas folder. Nothing here checks that it
    ''' names an entry in that folder, so a non-empty value can sit next to an empty folder.
    ''' </summary>
    Public Property active_salesarea As String
        Get
            Return Me.ic.StringByIndex(slotindex_active_salesarea)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_active_salesarea) = value
        End Set
    End Property

    Public Property salesareas_sort As String
        Get
            Return Me.ic.StringByIndex(slotindex_salesareas_sort)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_salesareas_sort) = value
        End Set
    End Property

    ''' <summary>
    ''' Company and sales office are separate typed slots. Setting mycompany does not change
    ''' mysalesoffice.
    ''' </summary>
    Public Property mycompany As company
        Get
            Return Me.ic.ObjectByIndex(slotindex_mycompany)
        End Get
        Set(value As company)
            Me.ic.ObjectByIndex(slotindex_mycompany) = value
        End Set
    End Property

    Public Property mysalesoffice As salesoffice
        Get
            Return Me.ic.ObjectByIndex(slotindex_mysalesoffice)
        End Get
        Set(value As salesoffice)
            Me.ic.ObjectByIndex(slotindex_mysalesoffice) = value
        End Set
    End Property

    ''' <summary>
    ''' rfccont, rfcsales and rfcmaterial each hold a different type in a separate slot. The setters
    ''' accept only their declared type, so the three cannot be swapped for one another at compile
    ''' time.
    ''' </summary>
    Public Property rfccont As rfc_bapi_customer_getcontactlist
        Get
            Return Me.ic.ObjectByIndex(slotindex_rfccont)
        End Get
        Set(value As rfc_bapi_customer_getcontactlist)
            Me.ic.ObjectByIndex(slotindex_rfccont) = value
        End Set
    End Property

    Public Property rfcsales As bapi_salesorder_getlist
        Get
            Return Me.ic.ObjectByIndex(slotindex_rfcsales)
        End Get
        Set(value As bapi_salesorder_getlist)
            Me.ic.ObjectByIndex(slotindex_rfcsales) = value
        End Set
    End Property

    Public Property rfcmaterial As rfc_bapi_cust_sareas_materials_get
        Get
            Return Me.ic.ObjectByIndex(slotindex_rfcmaterial)
        End Get
        Set(value As rfc_bapi_cust_sareas_materials_get)
            Me.ic.ObjectByIndex(slotindex_rfcmaterial) = value
        End Set
    End Property

    ''' <summary>
    ''' mycustomers, _all, _all_start, _performance, _performance_all and _temp are six independent
    ''' folder slots. Nothing in these getters copies items from one to another.
    ''' </summary>
    Public ReadOnly Property mycustomers As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_mycustomers)
        End Get
    End Property

    Public ReadOnly Property mycustomers_all As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_mycustomers_all)
        End Get
    End Property

    Public ReadOnly Property mycustomers_all_start As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_mycustomers_all_start)
        End Get
    End Property

    Public ReadOnly Property mycustomers_performance As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_mycustomers_performance)
        End Get
    End Property

    Public ReadOnly Property mycustomers_performance_all As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_mycustomers_performance_all)
        End Get
    End Property

    ''' <summary>
    ''' The average is a single mycustomer object in its own slot, not an entry of
    ''' mycustomers_performance. Changing that folder leaves this object as it was until it is
    ''' assigned again.
    ''' </summary>
    Public Property mycustomers_performance_average As mycustomer
        Get
            Return Me.ic.ObjectByIndex(slotindex_mycustomers_performance_average)
        End Get
        Set(value As mycustomer)
            Me.ic.ObjectByIndex(slotindex_mycustomers_performance_average) = value
        End Set
    End Property

    ''' <summary>
    ''' Although its name marks it as temporary, this getter never clears it. It keeps whatever its
    ''' slot yields until other code empties it.
    ''' </summary>
    Public ReadOnly Property mycustomers_temp As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_mycustomers_temp)
        End Get
    End Property

    ''' <summary>
    ''' Two independent dropdown strings. Setting dropdown_kunnr_filter does not change
    ''' dropdown_kunnr_all, and no filtering takes place here.
    ''' </summary>
    Public Property dropdown_kunnr_all As String
        Get
            Return Me.ic.StringByIndex(slotindex_dropdown_kunnr_all)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_dropdown_kunnr_all) = value
        End Set
    End Property

    Public Property dropdown_kunnr_filter As String
        Get
            Return Me.ic.StringByIndex(slotindex_dropdown_kunnr_filter)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_dropdown_kunnr_filter) = value
        End Set
    End Property

    ''' <summary>
    ''' customerhierarchy has a view folder, an all folder, an input folder, an output folder and an
    ''' HTML string. The HTML is not rebuilt from any of the folders when they change.
    ''' </summary>
    Public ReadOnly Property customerhierarchy_view As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_customerhierarchy_view)
        End Get
    End Property

    Public ReadOnly Property customerhierarchy_all As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_customerhierarchy_all)
        End Get
    End Property

    Public Property customerhierarchy_html As String
        Get
            Return Me.ic.StringByIndex(slotindex_customerhierarchy_html)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_customerhierarchy_html) = value
        End Set
    End Property

    Public ReadOnly Property customerhierarchy_input As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_customerhierarchy_input)
        End Get
    End Property

    Public ReadOnly Property customerhierarchy_output As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_customerhierarchy_output)
        End Get
    End Property

    ''' <summary>
    ''' Two calendar folders in separate slots. Filling mycontactscalendar does not fill
    ''' mycontactscalendar2.
    ''' </summary>
    Public ReadOnly Property mycontactscalendar As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_mycontactscalendar)
        End Get
    End Property

    Public ReadOnly Property mycontactscalendar2 As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(slotindex_mycontactscalendar2)
        End Get
    End Property

    ''' <summary>
    ''' The calendar dropdown and search_calendar are plain text slots. Neither setter filters the
    ''' calendar folders, so applying them is left to the code that reads them.
    ''' </summary>
    Public Property dropdown_kunnr_calendar As String
        Get
            Return Me.ic.StringByIndex(slotindex_dropdown_kunnr_calendar)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_dropdown_kunnr_calendar) = value
        End Set
    End Property

    Public Property search_calendar As String
        Get
            Return Me.ic.StringByIndex(slotindex_search_calendar)
        End Get
        Set(value As String)
            Me.ic.StringByIndex(slotindex_search_calendar) = value
        End Set
    End Property

End Class
