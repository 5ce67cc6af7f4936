' Exposes the state of S10_veltemex as named, typed properties, each tied to one slotindex_ value
' and one of ic's by-index accessors: FolderByIndex, ObjectByIndex, IntegerByIndex, StringByIndex
' or BooleanByIndex. The class keeps no fields of its own, so every get calls ic again with the
' matching slot, and every set passes nc_value straight to the same slot. Folder properties have
' only a getter, so callers work on the folder they get back instead of replacing it. Object,
' Integer, String and Boolean properties can be both read and written. No accessor validates a
' value, and none needs another to be called first.
Imports NormeLor

Partial Public Class S10_veltemex
    Inherits NormeLor.Any

    ' ------------------------------------------------------------- Folder equipments_output ---------------------------------------------
    Public ReadOnly Property equipments_output() As NormeLor.Folder
        Get
            ' Each read calls ic.FolderByIndex again with slotindex_equipments_output and nothing
            ' is cached. A caller that needs one stable reference across several steps should keep
            ' the returned Folder in a local.
            Dim ret As NormeLor.Folder
            ret = ic.FolderByIndex(slotindex_equipments_output)
            Return ret
        End Get
    End Property
    ' ------------------------------------------------------------- iEquipment equipment_detail --------------------------------------------
    Public Property equipment_detail() As equipment
        Get
            ' The ObjectByIndex result is assigned to a variable typed equipment. The slot must
            ' hold an equipment or Nothing for this getter to return normally, and the setter
            ' below accepts only equipment values.
            Dim ret As equipment
            ret = ic.ObjectByIndex(slotindex_equipment_detail)
            Return ret
        End Get
        Set(ByVal nc_value As equipment)
            ' nc_value is handed to ObjectByIndex without a null check, so assigning Nothing is
            ' passed on as it is.
            ic.ObjectByIndex(slotindex_equipment_detail) = nc_value
        End Set
    End Property
    ' ------------------------------------------------------------- Integer equipment_changelevel ---------------------------------------------
    Public Property equipment_changelevel() As Integer
        Get
            Dim ret As Integer
            ' The change level is a plain Integer, and the accessor holds no logic. To move from
            ' level 4 to level 5, a caller reads 4 here and writes 5 through the setter, because
            ' the property never increments anything itself.
            ret = ic.IntegerByIndex(slotindex_equipment_changelevel)
            Return ret
        End Get
        Set(ByVal nc_value As Integer)
            ' No range check is made here. Zero, negative values and Integer.MaxValue all reach
            ' IntegerByIndex exactly as they were passed.
            ic.IntegerByIndex(slotindex_equipment_changelevel) = nc_value
        End Set
    End Property
    ' ------------------------------------------------------------- Integer equipmenthistory_changelevel ---------------------------------------------
    Public Property equipmenthistory_changelevel() As Integer
        Get
            Dim ret As Integer
            ' This reads slotindex_equipmenthistory_changelevel, not the equipment slot. The
            ' history level and the equipment level are therefore written through separate calls,
            ' and one setter updates only its own index.
            ret = ic.IntegerByIndex(slotindex_equipmenthistory_changelevel)
            Return ret
        End Get
        Set(ByVal nc_value As Integer)
            ' The value is written verbatim. A caller that compares the old level with the new one
            ' has to do it before calling this setter.
            ic.IntegerByIndex(slotindex_equipmenthistory_changelevel) = nc_value
        End Set
    End Property
    ' ------------------------------------------------------------- Integer equipmentmeasurings_changelevel ---------------------------------------------
    Public Property equipmentmeasurings_changelevel() As Integer
        Get
            Dim ret As Integer
            ' This number has its own Integer slot, apart from the equipmentmeasurings folder.
            ' Changing that folder does not change this value through these accessors, so a caller
            ' sets it explicitly.
            ret = ic.IntegerByIndex(slotindex_equipmentmeasurings_changelevel)
            Return ret
        End Get
        Set(ByVal nc_value As Integer)
            ' This writes straight to slotindex_equipmentmeasurings_changelevel with no comparison
            ' against the previous level.
            ic.IntegerByIndex(slotindex_equipmentmeasurings_changelevel) = nc_value
        End Set
    End Property
    ' ------------------------------------------------------------- Folder equipmentmeasurings ---------------------------------------------
    Public ReadOnly Property equipmentmeasurings() As NormeLor.Folder
        Get
            ' This property has no setter. Callers change the measurings by working on the Folder
            ' object returned here, never by assigning a replacement through this class.
            Dim ret As NormeLor.Folder
            ret = ic.FolderByIndex(slotindex_equipmentmeasurings)
            Return ret
        End Get
    End Property
    ' ------------------------------------------------------------- Folder equipmentmeasurings_all ---------------------------------------------
    Public ReadOnly Property equipmentmeasurings_all() As NormeLor.Folder
        Get
            ' This is a different slot index from equipmentmeasurings, so the two properties are
            ' two separate lookups. Nothing in either getter derives one folder from the other.
            Dim ret As NormeLor.Folder
            ret = ic.FolderByIndex(slotindex_equipmentmeasurings_all)
            Return ret
        End Get
    End Property
    ' ------------------------------------------------------------- Folder equipmentmeasuringpoints ---------------------------------------------
    Public ReadOnly Property equipmentmeasuringpoints() As NormeLor.Folder
        Get
            Dim ret As NormeLor.Folder
            ' The returned reference comes straight from FolderByIndex for
            ' slotindex_equipmentmeasuringpoints. Any change a caller makes is made on that
            ' returned object.
            ret = ic.FolderByIndex(slotindex_equipmentmeasuringpoints)
            Return ret
        End Get
    End Property
    ' ------------------------------------------------------------- Folder equipment_bom_heads ---------------------------------------------
    Public ReadOnly Property equipment_bom_heads() As NormeLor.Folder
        Get
            Dim ret As NormeLor.Folder
            ' Heads and components of the equipment bill of materials use two separate slots. This
            ' getter returns only the heads, and no accessor here links a head to its components.
            ret = ic.FolderByIndex(slotindex_equipment_bom_heads)
            Return ret
        End Get
    End Property
    ' ------------------------------------------------------------- Folder equipment_bom_components ---------------------------------------------
    Public ReadOnly Property equipment_bom_components() As NormeLor.Folder
        Get
            Dim ret As NormeLor.Folder
            ' This returns only the components folder. With no setter, the folder in
            ' slotindex_equipment_bom_components cannot be swapped through this property.
            ret = ic.FolderByIndex(slotindex_equipment_bom_components)
            Return ret
        End Get
    End Property
    ' ------------------------------------------------------------- Folder consignments ---------------------------------------------
    Public ReadOnly Property consignments() As NormeLor.Folder
        Get
            Dim ret As NormeLor.Folder
            ' Three consignment folders follow, each with its own slot index. This one is looked
            ' up on its own, separately from the _input and _output variants.
            ret = ic.FolderByIndex(slotindex_consignments)
            Return ret
        End Get
    End Property
    ' ------------------------------------------------------------- Folder consignments_input ---------------------------------------------
    Public ReadOnly Property consignments_input() As NormeLor.Folder
        Get
            Dim ret As NormeLor.Folder
            ' The input folder is a separate slot from consignments_output, so none of these
            ' getters copies anything placed here into the output folder.
            ret = ic.FolderByIndex(slotindex_consignments_input)
            Return ret
        End Get
    End Property
    ' ------------------------------------------------------------- Folder consignments_output ---------------------------------------------
    Public ReadOnly Property consignments_output() As NormeLor.Folder
        Get
            Dim ret As NormeLor.Folder
            ' Like its input counterpart, this is getter-only. Results are read from the Folder it
            ' returns, not assigned to the property.
            ret = ic.FolderByIndex(slotindex_consignments_output)
            Return ret
        End Get
    End Property
    ' ------------------------------------------------------------- Integer consignment_changelevel ---------------------------------------------
    Public Property consignment_changelevel() As Integer
        Get
            Dim ret As Integer
            ' This Integer level belongs to consignments and is stored apart from the equipment
            ' and service order levels. Each level is read through its own slot.
            ret = ic.IntegerByIndex(slotindex_consignment_changelevel)
            Return ret
        End Get
        Set(ByVal nc_value As Integer)
            ' Any Integer is accepted, and the previous level is not consulted before writing.
            ic.IntegerByIndex(slotindex_consignment_changelevel) = nc_value
        End Set
    End Property
    ' ------------------------------------------------------------- String consignments_sort ---------------------------------------------
    Public Property consignments_sort() As String
        Get
            Dim ret As String
            ' The sort setting is free text. The getter returns the String from StringByIndex
            ' without parsing it, so its meaning rests entirely on the code that reads it.
            ret = ic.StringByIndex(slotindex_consignments_sort)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' Nothing is validated on write. Nothing (the null value), or a string that names no
            ' real sort key, is passed to StringByIndex as given.
            ic.StringByIndex(slotindex_consignments_sort) = nc_value
        End Set
    End Property
    ' ------------------------------------------------------------- Object iRemoteservice myservice ---------------------------------------------
    Public Property myservice() As remoteservice
        Get
            Dim ret As remoteservice
            ' The slot's content is assigned to a remoteservice variable. For this getter to
            ' return normally, the slot must hold a remoteservice or Nothing.
            ret = ic.ObjectByIndex(slotindex_myservice)
            Return ret
        End Get
        Set(ByVal nc_value As remoteservice)
            ' The setter accepts only remoteservice, which keeps writes made through this property
            ' compatible with the typed getter above.
            ic.ObjectByIndex(slotindex_myservice) = nc_value
        End Set
    End Property
    ' ------------------------------------------------------------- iRs02 myoperation ---------------------------------------------
    Public Property myoperation() As rs02
        Get
            Dim ret As rs02
            ' The result is typed as rs02. The getter adds no check of its own beyond assigning
            ' the value to that type.
            ret = ic.ObjectByIndex(slotindex_myoperation)
            Return ret
        End Get
        Set(ByVal nc_value As rs02)
            ' This replaces the reference in slotindex_myoperation without a null check.
            ic.ObjectByIndex(slotindex_myoperation) = nc_value
        End Set
    End Property
    ' ------------------------------------------------------------- iServiceorder myserviceorder ---------------------------------------------
    Public Property myserviceorder() As serviceorder
        Get
            Dim ret As serviceorder
            ' myserviceorder and myserviceoperation share the serviceorder type but use different
            ' slot indices, so each returns its own reference.
            ret = ic.ObjectByIndex(slotindex_myserviceorder)
            Return ret
        End Get
        Set(ByVal nc_value As serviceorder)
            ' Writing here updates only slotindex_myserviceorder. myserviceoperation is not
            ' written by this setter.
            ic.ObjectByIndex(slotindex_myserviceorder) = nc_value
        End Set
    End Property
    ' ------------------------------------------------------------- iServiceorder myserviceoperation ---------------------------------------------
    Public Property myserviceoperation() As serviceorder
        Get
            Dim ret As serviceorder
            ' This has the same type as myserviceorder but reads slotindex_myserviceoperation.
            ' Mixing the two properties up would compile and quietly return the other object.
            ret = ic.ObjectByIndex(slotindex_myserviceoperation)
            Return ret
        End Get
        Set(ByVal nc_value As serviceorder)
            ' Assigning here leaves myserviceorder unwritten. A caller that needs both references
            ' set must call both setters.
            ic.ObjectByIndex(slotindex_myserviceoperation) = nc_value
        End Set
    End Property
    ' ------------------------------------------------------------- Folder myserviceoperations ---------------------------------------------
    Public ReadOnly Property myserviceoperations() As NormeLor.Folder
        Get
            Dim ret As NormeLor.Folder
            ' This folder slot is separate from the single myserviceoperation object. Nothing here
            ' requires the current operation to be one of this folder's entries.
            ret = ic.FolderByIndex(slotindex_myserviceoperations)
            Return ret
        End Get
    End Property
    ' ------------------------------------------------------------- Integer serviceorder_changelevel ---------------------------------------------
    Public Property serviceorder_changelevel() As Integer
        Get
            Dim ret As Integer
            ' This service order level is only a stored number. Callers compare it and raise it
            ' themselves.
            ret = ic.IntegerByIndex(slotindex_serviceorder_changelevel)
            Return ret
        End Get
        Set(ByVal nc_value As Integer)
            ' There is no range check, so the Integer reaches IntegerByIndex unchanged.
            ic.IntegerByIndex(slotindex_serviceorder_changelevel) = nc_value
        End Set
    End Property
    ' ------------------------------------------------------------- Integer serviceoperation_changelevel ---------------------------------------------
    Public Property serviceoperation_changelevel() As Integer
        Get
            Dim ret As Integer
            ' This slot is separate from serviceorder_changelevel. Setting the order level never
            ' sets the operation level through these accessors, and the reverse holds too.
            ret = ic.IntegerByIndex(slotindex_serviceoperation_changelevel)
            Return ret
        End Get
        Set(ByVal nc_value As Integer)
            ' The value is stored verbatim in slotindex_serviceoperation_changelevel.
            ic.IntegerByIndex(slotindex_serviceoperation_changelevel) = nc_value
        End Set
    End Property
    ' ------------------------------------------------------------- String location_button ---------------------------------------------
    Public Property location_button() As String
        Get
            Dim ret As String
            ' The button text is passed in and handed back with no formatting or escaping by the
            ' property. Any markup it contains travels through untouched.
            ret = ic.StringByIndex(slotindex_location_button)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' Nothing is accepted and forwarded to StringByIndex without a check.
            ic.StringByIndex(slotindex_location_button) = nc_value
        End Set
    End Property
    ' ------------------------------------------------------------- String pdflink ---------------------------------------------
    Public Property pdflink() As String
        Get
            Dim ret As String
            ' pdflink and pdfembedded live in separate slots, so writing one property does not
            ' write the other.
            ret = ic.StringByIndex(slotindex_pdflink)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The link text is written as given, with no check that it is well formed.
            ic.StringByIndex(slotindex_pdflink) = nc_value
        End Set
    End Property
    ' ------------------------------------------------------------- String pdfembedded ---------------------------------------------
    Public Property pdfembedded() As String
        Get
            Dim ret As String
            ' This reads slotindex_pdfembedded, which is not the slot behind pdf_embedded_html
            ' further down, despite the similar name.
            ret = ic.StringByIndex(slotindex_pdfembedded)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' Only slotindex_pdfembedded is written, so pdf_embedded_html keeps its own value.
            ic.StringByIndex(slotindex_pdfembedded) = nc_value
        End Set
    End Property
    ' ------------------------------------------------------------- String orders_head --------------------------------------------- 
    Public Property orders_head() As String
        Get
            Dim ret As String
            ' The value is returned exactly as StringByIndex yields it. The getter does no
            ' trimming or parsing.
            ret = ic.StringByIndex(slotindex_orders_head)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The setter does not inspect nc_value before storing it.
            ic.StringByIndex(slotindex_orders_head) = nc_value
        End Set
    End Property
    ' -------------------------------------------------------------- String html2pdfcode ---------------------------------------------
    Public Property html2pdfcode() As String
        Get
            Dim ret As String
            ' The value is held as text. The getter neither runs nor interprets it; it only
            ' returns the String.
            ret = ic.StringByIndex(slotindex_html2pdfcode)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' nc_value is forwarded without inspection, so an empty or malformed value is stored
            ' like any other.
            ic.StringByIndex(slotindex_html2pdfcode) = nc_value
        End Set
    End Property
    ' ------------------------------------------------------------- String pdfs_download_html ---------------------------------------------
    Public Property pdfs_download_html() As String
        Get
            Dim ret As String
            ' This slot is separate from pdf_embedded_html and monitor_pdfhtml. Each HTML string
            ' has its own index, so building one does not fill another.
            ret = ic.StringByIndex(slotindex_pdfs_download_html)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The whole String replaces the slot's value in a single write; no append or merge
            ' happens here.
            ic.StringByIndex(slotindex_pdfs_download_html) = nc_value
        End Set
    End Property
    ' ------------------------------------------------------------- String pdfdocuments_sort ---------------------------------------------
    Public Property pdfdocuments_sort() As String
        Get
            Dim ret As String
            ' This sort text belongs to the PDF documents and is kept apart from
            ' consignments_sort. Writing one sort string does not write the other.
            ret = ic.StringByIndex(slotindex_pdfdocuments_sort)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The sort text is stored unvalidated, so a misspelled key is not caught here.
            ic.StringByIndex(slotindex_pdfdocuments_sort) = nc_value
        End Set
    End Property
    ' ------------------------------------------------------------- String pdfsearchtitle ---------------------------------------------
    Public Property pdfsearchtitle() As String
        Get
            Dim ret As String
            ' The search title is returned as raw text. Any matching against documents happens
            ' outside this accessor.
            ret = ic.StringByIndex(slotindex_pdfsearchtitle)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The title is written directly, with no trimming of surrounding spaces.
            ic.StringByIndex(slotindex_pdfsearchtitle) = nc_value
        End Set
    End Property
    ' ------------------------------------------------------------- String pdfjobid ---------------------------------------------
    Public Property pdfjobid() As String
        Get
            Dim ret As String
            ' The job id is stored as a String, not an Integer, so comparing ids compares text.
            ' For example, "007" and "7" are different values.
            ret = ic.StringByIndex(slotindex_pdfjobid)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The job id is replaced as a whole, and Nothing is accepted without a check.
            ic.StringByIndex(slotindex_pdfjobid) = nc_value
        End Set
    End Property
    ' ------------------------------------------------------------- Folder pdfdocuments_all ---------------------------------------------
    Public ReadOnly Property pdfdocuments_all() As NormeLor.Folder
        Get
            Dim ret As NormeLor.Folder
            ' pdfdocuments_all and pdfdocuments are two separate slots. Neither getter builds one
            ' folder from the other.
            ret = ic.FolderByIndex(slotindex_pdfdocuments_all)
            Return ret
        End Get
    End Property
    ' ------------------------------------------------------------- Folder pdfdocuments ---------------------------------------------
    Public ReadOnly Property pdfdocuments() As NormeLor.Folder
        Get
            Dim ret As NormeLor.Folder
            ' This is getter-only. Code fills or reads the returned Folder and cannot reassign the
            ' slot through this property.
            ret = ic.FolderByIndex(slotindex_pdfdocuments)
            Return ret
        End Get
    End Property
    ' ------------------------------------------------------------- String pdf_embedded_html ---------------------------------------------
    Public Property pdf_embedded_html() As String
        Get
            Dim ret As String
            ' This slot is distinct from pdfembedded above. The two properties hold separate
            ' strings even though their names look alike.
            ret = ic.StringByIndex(slotindex_pdf_embedded_html)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The HTML is stored without escaping or length checks.
            ic.StringByIndex(slotindex_pdf_embedded_html) = nc_value
        End Set
    End Property
    ' ------------------------------------------------------------- Integer pdf_embedded_changelevel ---------------------------------------------
    Public Property pdf_embedded_changelevel() As Integer
        Get
            Dim ret As Integer
            ' This level has its own slot and does not follow pdf_embedded_html automatically.
            ' Writing new HTML leaves this number as it was unless a caller also sets it.
            ret = ic.IntegerByIndex(slotindex_pdf_embedded_changelevel)
            Return ret
        End Get
        Set(ByVal nc_value As Integer)
            ' Any Integer, including zero and negative values, is written as given.
            ic.IntegerByIndex(slotindex_pdf_embedded_changelevel) = nc_value
        End Set
    End Property
    ' ------------------------------------------------------------- iAddonprintoffer printoffer ---------------------------------------------- 
    Public Property printoffer() As s10cisaddon.addonprintoffer
        Get
            Dim ret As s10cisaddon.addonprintoffer
            ' The type is written out in full from the s10cisaddon namespace. The slot must hold
            ' an addonprintoffer or Nothing for this assignment to succeed.
            ret = ic.ObjectByIndex(slotindex_printoffer)
            Return ret
        End Get
        Set(ByVal nc_value As s10cisaddon.addonprintoffer)
            ' Only an s10cisaddon.addonprintoffer can be assigned here. Nothing is forwarded
            ' without a check.
            ic.ObjectByIndex(slotindex_printoffer) = nc_value
        End Set
    End Property
    ' -------------------------------------------------------------- Boolean monitor_loaded ---------------------------------------------
    Public Property monitor_loaded() As Boolean
        Get
            Dim ret As Boolean
            ' This flag is a plain Boolean. The getter reports the slot's value and loads nothing
            ' itself, so True only means some caller set it.
            ret = ic.BooleanByIndex(slotindex_monitor_loaded)
            Return ret
        End Get
        Set(ByVal nc_value As Boolean)
            ' Setting False writes only this flag. monitor_pdfhtml and both monitor diagram
            ' strings keep their slots until they are set separately.
            ic.BooleanByIndex(slotindex_monitor_loaded) = nc_value
        End Set
    End Property
    ' -------------------------------------------------------------- String monitor_pdfhtml ---------------------------------------------
    Public Property monitor_pdfhtml() As String
        Get
            Dim ret As String
            ' This HTML is read independently of monitor_loaded, so the getter returns whatever
            ' string is stored even when the flag is False.
            ret = ic.StringByIndex(slotindex_monitor_pdfhtml)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The setter writes the HTML only; it does not set monitor_loaded to True.
            ic.StringByIndex(slotindex_monitor_pdfhtml) = nc_value
        End Set
    End Property
    ' -------------------------------------------------------------- String monitor_pdfdiagram1 ---------------------------------------------
    Public Property monitor_pdfdiagram1() As String
        Get
            Dim ret As String
            ' This section keeps two diagram strings, and this getter reads only the first.
            ret = ic.StringByIndex(slotindex_monitor_pdfdiagram1)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' Writing the first diagram leaves monitor_pdfdiagram2 untouched.
            ic.StringByIndex(slotindex_monitor_pdfdiagram1) = nc_value
        End Set
    End Property
    ' -------------------------------------------------------------- String monitor_pdfdiagram2 ---------------------------------------------
    Public Property monitor_pdfdiagram2() As String
        Get
            Dim ret As String
            ' The second monitor diagram has its own slot index and is not derived from the first.
            ret = ic.StringByIndex(slotindex_monitor_pdfdiagram2)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The string is replaced as a whole, and Nothing is forwarded unchanged.
            ic.StringByIndex(slotindex_monitor_pdfdiagram2) = nc_value
        End Set
    End Property
    ' -------------------------------------------------------------- Boolean visits_loaded ---------------------------------------------
    Public Property visits_loaded() As Boolean
        Get
            Dim ret As Boolean
            ' This Boolean is independent of monitor_loaded. Each section's loaded state is read
            ' separately.
            ret = ic.BooleanByIndex(slotindex_visits_loaded)
            Return ret
        End Get
        Set(ByVal nc_value As Boolean)
            ' Only the visits flag is written, and visits_pdfhtml and visits_pdfdiagram are not
            ' cleared.
            ic.BooleanByIndex(slotindex_visits_loaded) = nc_value
        End Set
    End Property
    ' -------------------------------------------------------------- String contacts_texts_pdfhtml ---------------------------------------------
    Public Property contacts_texts_pdfhtml() As String
        Get
            Dim ret As String
            ' The getter returns the stored text whatever the Boolean pdf_select_ flags hold; it
            ' makes no selection check.
            ret = ic.StringByIndex(slotindex_contacts_texts_pdfhtml)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The text is written without checks, and Nothing is accepted.
            ic.StringByIndex(slotindex_contacts_texts_pdfhtml) = nc_value
        End Set
    End Property
    ' -------------------------------------------------------------- String visits_pdfhtml ---------------------------------------------
    Public Property visits_pdfhtml() As String
        Get
            Dim ret As String
            ' The visits HTML is read apart from its diagram, and each uses its own slot.
            ret = ic.StringByIndex(slotindex_visits_pdfhtml)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The HTML string is written by itself; visits_loaded is not updated by this setter.
            ic.StringByIndex(slotindex_visits_pdfhtml) = nc_value
        End Set
    End Property
    ' -------------------------------------------------------------- String visits_pdfdiagram ---------------------------------------------
    Public Property visits_pdfdiagram() As String
        Get
            Dim ret As String
            ' Unlike the monitor and faktura sections, visits keeps a single diagram string.
            ret = ic.StringByIndex(slotindex_visits_pdfdiagram)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The diagram text replaces the slot's value in one write.
            ic.StringByIndex(slotindex_visits_pdfdiagram) = nc_value
        End Set
    End Property
    ' -------------------------------------------------------------- Boolean offers_loaded ---------------------------------------------
    Public Property offers_loaded() As Boolean
        Get
            Dim ret As Boolean
            ' This flag is read without reference to offers_pdfhtml, so it can be True while the
            ' HTML slot holds anything.
            ret = ic.BooleanByIndex(slotindex_offers_loaded)
            Return ret
        End Get
        Set(ByVal nc_value As Boolean)
            ' Only this Boolean is written; the offer HTML and diagram slots are not changed.
            ic.BooleanByIndex(slotindex_offers_loaded) = nc_value
        End Set
    End Property
    ' -------------------------------------------------------------- String offers_pdfhtml ---------------------------------------------
    Public Property offers_pdfhtml() As String
        Get
            Dim ret As String
            ' The offers HTML is returned raw and is not combined with the diagram string here.
            ret = ic.StringByIndex(slotindex_offers_pdfhtml)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' nc_value is forwarded to StringByIndex unchanged.
            ic.StringByIndex(slotindex_offers_pdfhtml) = nc_value
        End Set
    End Property
    ' -------------------------------------------------------------- String offers_pdfdiagram ---------------------------------------------
    Public Property offers_pdfdiagram() As String
        Get
            Dim ret As String
            ' The diagram for offers has its own slot, separate from the HTML above.
            ret = ic.StringByIndex(slotindex_offers_pdfdiagram)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The setter does no validation of the diagram text.
            ic.StringByIndex(slotindex_offers_pdfdiagram) = nc_value
        End Set
    End Property
    ' -------------------------------------------------------------- Boolean inquiries_loaded ---------------------------------------------
    Public Property inquiries_loaded() As Boolean
        Get
            Dim ret As Boolean
            ' The inquiries flag follows the same pattern as the other loaded flags: it is a
            ' stored Boolean that the getter does not compute.
            ret = ic.BooleanByIndex(slotindex_inquiries_loaded)
            Return ret
        End Get
        Set(ByVal nc_value As Boolean)
            ' Setting this flag does not clear inquiries_pdfhtml or inquiries_pdfdiagram.
            ic.BooleanByIndex(slotindex_inquiries_loaded) = nc_value
        End Set
    End Property
    ' -------------------------------------------------------------- String inquiries_pdfhtml ---------------------------------------------
    Public Property inquiries_pdfhtml() As String
        Get
            Dim ret As String
            ' The inquiries HTML is read independently of its loaded flag.
            ret = ic.StringByIndex(slotindex_inquiries_pdfhtml)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' Only the HTML slot is written, and inquiries_loaded stays as it was set.
            ic.StringByIndex(slotindex_inquiries_pdfhtml) = nc_value
        End Set
    End Property
    ' -------------------------------------------------------------- String inquiries_pdfdiagram ---------------------------------------------
    Public Property inquiries_pdfdiagram() As String
        Get
            Dim ret As String
            ' The diagram string sits in its own slot, apart from the inquiries HTML.
            ret = ic.StringByIndex(slotindex_inquiries_pdfdiagram)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The diagram text is written unchanged, and Nothing is accepted.
            ic.StringByIndex(slotindex_inquiries_pdfdiagram) = nc_value
        End Set
    End Property
    ' -------------------------------------------------------------- Boolean orders_loaded ---------------------------------------------
    Public Property orders_loaded() As Boolean
        Get
            Dim ret As Boolean
            ' The orders flag is a plain stored Boolean; the getter triggers no loading.
            ret = ic.BooleanByIndex(slotindex_orders_loaded)
            Return ret
        End Get
        Set(ByVal nc_value As Boolean)
            ' Only slotindex_orders_loaded is written by this setter.
            ic.BooleanByIndex(slotindex_orders_loaded) = nc_value
        End Set
    End Property
    ' -------------------------------------------------------------- String orders_pdfhtml ---------------------------------------------
    Public Property orders_pdfhtml() As String
        Get
            Dim ret As String
            ' This HTML slot is distinct from orders_head, so the two order strings are set and
            ' read separately.
            ret = ic.StringByIndex(slotindex_orders_pdfhtml)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The setter writes nc_value as given, without escaping.
            ic.StringByIndex(slotindex_orders_pdfhtml) = nc_value
        End Set
    End Property
    ' -------------------------------------------------------------- String orders_pdfdiagram ---------------------------------------------
    Public Property orders_pdfdiagram() As String
        Get
            Dim ret As String
            ' The orders diagram is read from its own slot, independent of the orders HTML.
            ret = ic.StringByIndex(slotindex_orders_pdfdiagram)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The diagram string is replaced as a whole.
            ic.StringByIndex(slotindex_orders_pdfdiagram) = nc_value
        End Set
    End Property
    ' -------------------------------------------------------------- Boolean basic_loaded ---------------------------------------------
    Public Property basic_loaded() As Boolean
        Get
            Dim ret As Boolean
            ' This flag and basic_pdfhtml are set through separate calls. They can disagree unless
            ' callers update both.
            ret = ic.BooleanByIndex(slotindex_basic_loaded)
            Return ret
        End Get
        Set(ByVal nc_value As Boolean)
            ' Writing the flag leaves basic_pdfhtml unwritten.
            ic.BooleanByIndex(slotindex_basic_loaded) = nc_value
        End Set
    End Property
    ' -------------------------------------------------------------- String basic_pdfhtml ---------------------------------------------
    Public Property basic_pdfhtml() As String
        Get
            Dim ret As String
            ' The basic section keeps only an HTML string; no diagram property accompanies it
            ' here.
            ret = ic.StringByIndex(slotindex_basic_pdfhtml)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The HTML is forwarded to StringByIndex without checks.
            ic.StringByIndex(slotindex_basic_pdfhtml) = nc_value
        End Set
    End Property
    ' -------------------------------------------------------------- Boolean artikel_loaded ---------------------------------------------
    Public Property artikel_loaded() As Boolean
        Get
            Dim ret As Boolean
            ' The artikel flag reports the stored Boolean only; it does not inspect
            ' artikel_pdfhtml.
            ret = ic.BooleanByIndex(slotindex_artikel_loaded)
            Return ret
        End Get
        Set(ByVal nc_value As Boolean)
            ' Only this flag's slot is written.
            ic.BooleanByIndex(slotindex_artikel_loaded) = nc_value
        End Set
    End Property
    ' -------------------------------------------------------------- String artikel_pdfhtml ---------------------------------------------
    Public Property artikel_pdfhtml() As String
        Get
            Dim ret As String
            ' The artikel HTML is returned exactly as StringByIndex yields it.
            ret = ic.StringByIndex(slotindex_artikel_pdfhtml)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The setter does not touch artikel_loaded.
            ic.StringByIndex(slotindex_artikel_pdfhtml) = nc_value
        End Set
    End Property
    ' -------------------------------------------------------------- String artikel_pdfdiagram ---------------------------------------------
    Public Property artikel_pdfdiagram() As String
        Get
            Dim ret As String
            ' The artikel diagram has its own slot, apart from the HTML.
            ret = ic.StringByIndex(slotindex_artikel_pdfdiagram)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The diagram string is written verbatim.
            ic.StringByIndex(slotindex_artikel_pdfdiagram) = nc_value
        End Set
    End Property
    ' -------------------------------------------------------------- Boolean faktura_loaded ---------------------------------------------
    Public Property faktura_loaded() As Boolean
        Get
            Dim ret As Boolean
            ' The faktura loaded flag is independent of the faktura HTML and its two diagram
            ' strings.
            ret = ic.BooleanByIndex(slotindex_faktura_loaded)
            Return ret
        End Get
        Set(ByVal nc_value As Boolean)
            ' Writing False here does not reset any of the three faktura string slots.
            ic.BooleanByIndex(slotindex_faktura_loaded) = nc_value
        End Set
    End Property
    ' -------------------------------------------------------------- String faktura_pdfhtml ---------------------------------------------
    Public Property faktura_pdfhtml() As String
        Get
            Dim ret As String
            ' The faktura HTML is read without regard to faktura_loaded.
            ret = ic.StringByIndex(slotindex_faktura_pdfhtml)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The HTML is replaced as a whole by each write.
            ic.StringByIndex(slotindex_faktura_pdfhtml) = nc_value
        End Set
    End Property
    ' -------------------------------------------------------------- String faktura_pdfdiagram1 ---------------------------------------------
    Public Property faktura_pdfdiagram1() As String
        Get
            Dim ret As String
            ' The faktura section keeps two diagram strings in separate slots, like the monitor
            ' section. This is the first.
            ret = ic.StringByIndex(slotindex_faktura_pdfdiagram1)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' Writing the first diagram does not write faktura_pdfdiagram2.
            ic.StringByIndex(slotindex_faktura_pdfdiagram1) = nc_value
        End Set
    End Property
    ' -------------------------------------------------------------- String faktura_pdfdiagram2 ---------------------------------------------
    Public Property faktura_pdfdiagram2() As String
        Get
            Dim ret As String
            ' The second faktura diagram is read from its own index and is not built from the
            ' first.
            ret = ic.StringByIndex(slotindex_faktura_pdfdiagram2)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' nc_value is written unchanged, and Nothing is accepted.
            ic.StringByIndex(slotindex_faktura_pdfdiagram2) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Boolean pdfhead_loaded --------------------------------------------- 
    Public Property pdfhead_loaded() As Boolean
        Get
            Dim ret As Boolean
            ' This header flag is a Boolean, while the small header's loaded value below is an
            ' Integer. The two are not interchangeable.
            ret = ic.BooleanByIndex(slotindex_pdfhead_loaded)
            Return ret
        End Get
        Set(ByVal nc_value As Boolean)
            ' Only the large header's flag is written.
            ic.BooleanByIndex(slotindex_pdfhead_loaded) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- String pdfhead_pdfhtml --------------------------------------------- 
    Public Property pdfhead_pdfhtml() As String
        Get
            Dim ret As String
            ' The full header HTML is stored apart from pdfheadsmall_pdfhtml, and each header
            ' variant has its own slot.
            ret = ic.StringByIndex(slotindex_pdfhead_pdfhtml)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The header HTML is written without escaping.
            ic.StringByIndex(slotindex_pdfhead_pdfhtml) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- String pdfheadsmall_pdfhtml --------------------------------------------- 
    Public Property pdfheadsmall_pdfhtml() As String
        Get
            Dim ret As String
            ' The small header HTML is read separately from the full header, so setting one leaves
            ' the other unwritten.
            ret = ic.StringByIndex(slotindex_pdfheadsmall_pdfhtml)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The string is forwarded to StringByIndex as given.
            ic.StringByIndex(slotindex_pdfheadsmall_pdfhtml) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Integer pdfheadsmall_loaded --------------------------------------------- 
    Public Property pdfheadsmall_loaded() As Integer
        Get
            Dim ret As Integer
            ' Unlike pdfhead_loaded, this loaded value is an Integer. Callers store and compare
            ' numbers here rather than True or False.
            ret = ic.IntegerByIndex(slotindex_pdfheadsmall_loaded)
            Return ret
        End Get
        Set(ByVal nc_value As Integer)
            ' Any Integer is accepted, and the property attaches no meaning to particular numbers.
            ic.IntegerByIndex(slotindex_pdfheadsmall_loaded) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Boolean pdfhead_vkbur_loaded --------------------------------------------- 
    Public Property pdfhead_vkbur_loaded() As Boolean
        Get
            Dim ret As Boolean
            ' The sales-office header variant keeps its own Boolean flag, separate from
            ' pdfhead_loaded.
            ret = ic.BooleanByIndex(slotindex_pdfhead_vkbur_loaded)
            Return ret
        End Get
        Set(ByVal nc_value As Boolean)
            ' Writing this flag does not change pdfhead_loaded or the vkbur HTML slots.
            ic.BooleanByIndex(slotindex_pdfhead_vkbur_loaded) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- String pdfhead_vkbur_pdfhtml --------------------------------------------- 
    Public Property pdfhead_vkbur_pdfhtml() As String
        Get
            Dim ret As String
            ' The vkbur header HTML has its own slot and is not derived from pdfhead_pdfhtml.
            ret = ic.StringByIndex(slotindex_pdfhead_vkbur_pdfhtml)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The HTML is written unchanged.
            ic.StringByIndex(slotindex_pdfhead_vkbur_pdfhtml) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- String pdfheadsmall_vkbur_pdfhtml --------------------------------------------- 
    Public Property pdfheadsmall_vkbur_pdfhtml() As String
        Get
            Dim ret As String
            ' The small vkbur header HTML is stored separately from the full vkbur header.
            ret = ic.StringByIndex(slotindex_pdfheadsmall_vkbur_pdfhtml)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The setter writes only slotindex_pdfheadsmall_vkbur_pdfhtml.
            ic.StringByIndex(slotindex_pdfheadsmall_vkbur_pdfhtml) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Integer pdfheadsmall_vkbur_loaded --------------------------------------------- 
    Public Property pdfheadsmall_vkbur_loaded() As Integer
        Get
            Dim ret As Integer
            ' Like pdfheadsmall_loaded, this value is an Integer, not a Boolean, so it pairs in
            ' type with the small header rather than with pdfhead_vkbur_loaded.
            ret = ic.IntegerByIndex(slotindex_pdfheadsmall_vkbur_loaded)
            Return ret
        End Get
        Set(ByVal nc_value As Integer)
            ' The number is forwarded with no range check.
            ic.IntegerByIndex(slotindex_pdfheadsmall_vkbur_loaded) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- String diagram_html --------------------------------------------- 
    Public Property diagram_html() As String
        Get
            Dim ret As String
            ' This single HTML string for diagrams is separate from every section-specific
            ' pdfdiagram string above.
            ret = ic.StringByIndex(slotindex_diagram_html)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The string is written as given, and Nothing is accepted.
            ic.StringByIndex(slotindex_diagram_html) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Integer diagram_balanceyears_changelevel --------------------------------------------- 
    Public Property diagram_balanceyears_changelevel() As Integer
        Get
            Dim ret As Integer
            ' Each diagram has its own change level in a separate Integer slot. Raising the
            ' balance-years level leaves every other diagram level unwritten.
            ret = ic.IntegerByIndex(slotindex_diagram_balanceyears_changelevel)
            Return ret
        End Get
        Set(ByVal nc_value As Integer)
            ' The new level is stored verbatim. For example, writing 3 after 2 is a plain
            ' assignment, and the accessor computes no difference.
            ic.IntegerByIndex(slotindex_diagram_balanceyears_changelevel) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Integer diagram_balanceperiods_changelevel --------------------------------------------- 
    Public Property diagram_balanceperiods_changelevel() As Integer
        Get
            Dim ret As Integer
            ' The balance-periods level is stored apart from balance years, so the two are raised
            ' independently.
            ret = ic.IntegerByIndex(slotindex_diagram_balanceperiods_changelevel)
            Return ret
        End Get
        Set(ByVal nc_value As Integer)
            ' Any Integer is accepted without comparison.
            ic.IntegerByIndex(slotindex_diagram_balanceperiods_changelevel) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Integer diagram_visitstimetable_changelevel --------------------------------------------- 
    Public Property diagram_visitstimetable_changelevel() As Integer
        Get
            Dim ret As Integer
            ' The visits timetable level is read from its own slot.
            ret = ic.IntegerByIndex(slotindex_diagram_visitstimetable_changelevel)
            Return ret
        End Get
        Set(ByVal nc_value As Integer)
            ' The setter writes only this diagram's level.
            ic.IntegerByIndex(slotindex_diagram_visitstimetable_changelevel) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Integer diagram_overdueitems_changelevel --------------------------------------------- 
    Public Property diagram_overdueitems_changelevel() As Integer
        Get
            Dim ret As Integer
            ' The overdue items level has its own index and is not tied to any other diagram.
            ret = ic.IntegerByIndex(slotindex_diagram_overdueitems_changelevel)
            Return ret
        End Get
        Set(ByVal nc_value As Integer)
            ' The value is forwarded to IntegerByIndex unchanged.
            ic.IntegerByIndex(slotindex_diagram_overdueitems_changelevel) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Integer diagram_orderstimetable_changelevel --------------------------------------------- 
    Public Property diagram_orderstimetable_changelevel() As Integer
        Get
            Dim ret As Integer
            ' The orders timetable level is kept separate from diagram_neworders_changelevel, even
            ' though both concern orders.
            ret = ic.IntegerByIndex(slotindex_diagram_orderstimetable_changelevel)
            Return ret
        End Get
        Set(ByVal nc_value As Integer)
            ' Writing here does not raise the new-orders level.
            ic.IntegerByIndex(slotindex_diagram_orderstimetable_changelevel) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Integer diagram_inquiriestimetable_changelevel --------------------------------------------- 
    Public Property diagram_inquiriestimetable_changelevel() As Integer
        Get
            Dim ret As Integer
            ' The inquiries timetable level is stored apart from diagram_newinquiries_changelevel.
            ret = ic.IntegerByIndex(slotindex_diagram_inquiriestimetable_changelevel)
            Return ret
        End Get
        Set(ByVal nc_value As Integer)
            ' Only this slot is written.
            ic.IntegerByIndex(slotindex_diagram_inquiriestimetable_changelevel) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Integer diagram_offerstimetable_changelevel --------------------------------------------- 
    Public Property diagram_offerstimetable_changelevel() As Integer
        Get
            Dim ret As Integer
            ' The offers timetable level is independent of diagram_newoffers_changelevel.
            ret = ic.IntegerByIndex(slotindex_diagram_offerstimetable_changelevel)
            Return ret
        End Get
        Set(ByVal nc_value As Integer)
            ' The level is written without a range check.
            ic.IntegerByIndex(slotindex_diagram_offerstimetable_changelevel) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Integer diagram_materialssales_changelevel --------------------------------------------- 
    Public Property diagram_materialssales_changelevel() As Integer
        Get
            Dim ret As Integer
            ' The materials sales level has its own slot.
            ret = ic.IntegerByIndex(slotindex_diagram_materialssales_changelevel)
            Return ret
        End Get
        Set(ByVal nc_value As Integer)
            ' nc_value is stored as given.
            ic.IntegerByIndex(slotindex_diagram_materialssales_changelevel) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Integer diagram_customerstimetable_changelevel --------------------------------------------- 
    Public Property diagram_customerstimetable_changelevel() As Integer
        Get
            Dim ret As Integer
            ' The customers timetable level is read independently of every other diagram level.
            ret = ic.IntegerByIndex(slotindex_diagram_customerstimetable_changelevel)
            Return ret
        End Get
        Set(ByVal nc_value As Integer)
            ' Any Integer is written unchanged.
            ic.IntegerByIndex(slotindex_diagram_customerstimetable_changelevel) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Integer diagram_stats001_changelevel --------------------------------------------- 
    Public Property diagram_stats001_changelevel() As Integer
        Get
            Dim ret As Integer
            ' The stats001 level is stored like the others, as a plain Integer with no logic in
            ' the accessor.
            ret = ic.IntegerByIndex(slotindex_diagram_stats001_changelevel)
            Return ret
        End Get
        Set(ByVal nc_value As Integer)
            ' The setter writes only slotindex_diagram_stats001_changelevel.
            ic.IntegerByIndex(slotindex_diagram_stats001_changelevel) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Integer diagram_newoffers_changelevel --------------------------------------------- 
    Public Property diagram_newoffers_changelevel() As Integer
        Get
            Dim ret As Integer
            ' The new-offers level is separate from the offers timetable level above.
            ret = ic.IntegerByIndex(slotindex_diagram_newoffers_changelevel)
            Return ret
        End Get
        Set(ByVal nc_value As Integer)
            ' Writing here does not change diagram_offerstimetable_changelevel.
            ic.IntegerByIndex(slotindex_diagram_newoffers_changelevel) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Integer diagram_newinquiries_changelevel --------------------------------------------- 
    Public Property diagram_newinquiries_changelevel() As Integer
        Get
            Dim ret As Integer
            ' The new-inquiries level has its own slot, apart from the inquiries timetable.
            ret = ic.IntegerByIndex(slotindex_diagram_newinquiries_changelevel)
            Return ret
        End Get
        Set(ByVal nc_value As Integer)
            ' The value is forwarded without comparison.
            ic.IntegerByIndex(slotindex_diagram_newinquiries_changelevel) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Integer diagram_neworders_changelevel --------------------------------------------- 
    Public Property diagram_neworders_changelevel() As Integer
        Get
            Dim ret As Integer
            ' The new-orders level is stored apart from diagram_orderstimetable_changelevel.
            ret = ic.IntegerByIndex(slotindex_diagram_neworders_changelevel)
            Return ret
        End Get
        Set(ByVal nc_value As Integer)
            ' Only this level's slot is written.
            ic.IntegerByIndex(slotindex_diagram_neworders_changelevel) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Integer diagram_compaignstotal_changelevel --------------------------------------------- 
    Public Property diagram_compaignstotal_changelevel() As Integer
        Get
            Dim ret As Integer
            ' compaignstotal and compaigntotal below differ by a single letter but use different
            ' slot indices. Mixing them up would read the other level without any error.
            ret = ic.IntegerByIndex(slotindex_diagram_compaignstotal_changelevel)
            Return ret
        End Get
        Set(ByVal nc_value As Integer)
            ' This writes slotindex_diagram_compaignstotal_changelevel only.
            ic.IntegerByIndex(slotindex_diagram_compaignstotal_changelevel) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Integer diagram_compaigntotal_changelevel --------------------------------------------- 
    Public Property diagram_compaigntotal_changelevel() As Integer
        Get
            Dim ret As Integer
            ' This is the singular compaigntotal slot, distinct from compaignstotal above.
            ret = ic.IntegerByIndex(slotindex_diagram_compaigntotal_changelevel)
            Return ret
        End Get
        Set(ByVal nc_value As Integer)
            ' Writing here leaves diagram_compaignstotal_changelevel unwritten.
            ic.IntegerByIndex(slotindex_diagram_compaigntotal_changelevel) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Boolean pdf_select_suche --------------------------------------------- 
    Public Property pdf_select_suche() As Boolean
        Get
            Dim ret As Boolean
            ' Each pdf_select_ flag is its own Boolean slot. This one reads only the suche
            ' selection.
            ret = ic.BooleanByIndex(slotindex_pdf_select_suche)
            Return ret
        End Get
        Set(ByVal nc_value As Boolean)
            ' Only this selection flag is written.
            ic.BooleanByIndex(slotindex_pdf_select_suche) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Boolean pdf_select_monitor --------------------------------------------- 
    Public Property pdf_select_monitor() As Boolean
        Get
            Dim ret As Boolean
            ' The monitor selection is separate from monitor_loaded. Selecting a section and
            ' having it loaded are two different stored values.
            ret = ic.BooleanByIndex(slotindex_pdf_select_monitor)
            Return ret
        End Get
        Set(ByVal nc_value As Boolean)
            ' Setting this flag does not set monitor_loaded.
            ic.BooleanByIndex(slotindex_pdf_select_monitor) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Boolean pdf_select_visits --------------------------------------------- 
    Public Property pdf_select_visits() As Boolean
        Get
            Dim ret As Boolean
            ' The visits selection is read independently of visits_loaded.
            ret = ic.BooleanByIndex(slotindex_pdf_select_visits)
            Return ret
        End Get
        Set(ByVal nc_value As Boolean)
            ' Only slotindex_pdf_select_visits is written.
            ic.BooleanByIndex(slotindex_pdf_select_visits) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Boolean pdf_select_inquiries --------------------------------------------- 
    Public Property pdf_select_inquiries() As Boolean
        Get
            Dim ret As Boolean
            ' The inquiries selection is stored apart from inquiries_loaded.
            ret = ic.BooleanByIndex(slotindex_pdf_select_inquiries)
            Return ret
        End Get
        Set(ByVal nc_value As Boolean)
            ' The Boolean is written as given.
            ic.BooleanByIndex(slotindex_pdf_select_inquiries) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Boolean pdf_select_offers --------------------------------------------- 
    Public Property pdf_select_offers() As Boolean
        Get
            Dim ret As Boolean
            ' The offers selection flag has its own slot.
            ret = ic.BooleanByIndex(slotindex_pdf_select_offers)
            Return ret
        End Get
        Set(ByVal nc_value As Boolean)
            ' Writing this flag does not change offers_loaded.
            ic.BooleanByIndex(slotindex_pdf_select_offers) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Boolean pdf_select_orders --------------------------------------------- 
    Public Property pdf_select_orders() As Boolean
        Get
            Dim ret As Boolean
            ' The orders selection is read apart from orders_loaded.
            ret = ic.BooleanByIndex(slotindex_pdf_select_orders)
            Return ret
        End Get
        Set(ByVal nc_value As Boolean)
            ' Only this flag's slot is written.
            ic.BooleanByIndex(slotindex_pdf_select_orders) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Boolean pdf_select_basic --------------------------------------------- 
    Public Property pdf_select_basic() As Boolean
        Get
            Dim ret As Boolean
            ' The basic selection flag is separate from basic_loaded.
            ret = ic.BooleanByIndex(slotindex_pdf_select_basic)
            Return ret
        End Get
        Set(ByVal nc_value As Boolean)
            ' The flag is written without side effects on other slots.
            ic.BooleanByIndex(slotindex_pdf_select_basic) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Boolean pdf_select_artikel --------------------------------------------- 
    Public Property pdf_select_artikel() As Boolean
        Get
            Dim ret As Boolean
            ' The artikel selection is read from its own slot.
            ret = ic.BooleanByIndex(slotindex_pdf_select_artikel)
            Return ret
        End Get
        Set(ByVal nc_value As Boolean)
            ' Setting this flag does not change artikel_loaded.
            ic.BooleanByIndex(slotindex_pdf_select_artikel) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Boolean pdf_select_faktura --------------------------------------------- 
    Public Property pdf_select_faktura() As Boolean
        Get
            Dim ret As Boolean
            ' The faktura selection is independent of faktura_loaded.
            ret = ic.BooleanByIndex(slotindex_pdf_select_faktura)
            Return ret
        End Get
        Set(ByVal nc_value As Boolean)
            ' Only slotindex_pdf_select_faktura is written.
            ic.BooleanByIndex(slotindex_pdf_select_faktura) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Boolean pdf_select_contacts_withtexts --------------------------------------------- 
    Public Property pdf_select_contacts_withtexts() As Boolean
        Get
            Dim ret As Boolean
            ' The contacts-with-texts selection is read without any check of
            ' contacts_texts_pdfhtml.
            ret = ic.BooleanByIndex(slotindex_pdf_select_contacts_withtexts)
            Return ret
        End Get
        Set(ByVal nc_value As Boolean)
            ' The flag is stored as given.
            ic.BooleanByIndex(slotindex_pdf_select_contacts_withtexts) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- String pdf_orders_years --------------------------------------------- 
    Public Property pdf_orders_years() As String
        Get
            Dim ret As String
            ' The orders years are kept as a String, while pdf_visits_years below is an Integer.
            ' Code that moves values between them needs a conversion.
            ret = ic.StringByIndex(slotindex_pdf_orders_years)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The text is written unparsed, so the setter does not check that it holds a number.
            ic.StringByIndex(slotindex_pdf_orders_years) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Integer pdf_visits_years --------------------------------------------- 
    Public Property pdf_visits_years() As Integer
        Get
            Dim ret As Integer
            ' The visits years are an Integer, unlike the String years for orders, offers and
            ' inquiries.
            ret = ic.IntegerByIndex(slotindex_pdf_visits_years)
            Return ret
        End Get
        Set(ByVal nc_value As Integer)
            ' Any Integer is accepted, including zero and negative values.
            ic.IntegerByIndex(slotindex_pdf_visits_years) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- String pdf_orders_sort --------------------------------------------- 
    Public Property pdf_orders_sort() As String
        Get
            Dim ret As String
            ' The orders sort is free text, stored apart from pdfdocuments_sort and
            ' consignments_sort.
            ret = ic.StringByIndex(slotindex_pdf_orders_sort)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The sort string is written without validation.
            ic.StringByIndex(slotindex_pdf_orders_sort) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- String pdf_offers_years --------------------------------------------- 
    Public Property pdf_offers_years() As String
        Get
            Dim ret As String
            ' The offers years are a String, like the orders years, and are not parsed here.
            ret = ic.StringByIndex(slotindex_pdf_offers_years)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The value is forwarded unchanged.
            ic.StringByIndex(slotindex_pdf_offers_years) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- String pdf_inquiries_years --------------------------------------------- 
    Public Property pdf_inquiries_years() As String
        Get
            Dim ret As String
            ' The inquiries years are stored as text in their own slot.
            ret = ic.StringByIndex(slotindex_pdf_inquiries_years)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The setter does not check that the text is numeric.
            ic.StringByIndex(slotindex_pdf_inquiries_years) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- String pdf_offers_sort --------------------------------------------- 
    Public Property pdf_offers_sort() As String
        Get
            Dim ret As String
            ' The offers sort text is read from its own slot, separate from the orders and
            ' inquiries sort.
            ret = ic.StringByIndex(slotindex_pdf_offers_sort)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The string is written as given.
            ic.StringByIndex(slotindex_pdf_offers_sort) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- String pdf_inquiries_sort --------------------------------------------- 
    Public Property pdf_inquiries_sort() As String
        Get
            Dim ret As String
            ' The inquiries sort is stored apart from the other sort strings.
            ret = ic.StringByIndex(slotindex_pdf_inquiries_sort)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' Nothing is forwarded without a check.
            ic.StringByIndex(slotindex_pdf_inquiries_sort) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Integer pdf_materials_years --------------------------------------------- 
    Public Property pdf_materials_years() As Integer
        Get
            Dim ret As Integer
            ' The materials years are an Integer, like pdf_visits_years.
            ret = ic.IntegerByIndex(slotindex_pdf_materials_years)
            Return ret
        End Get
        Set(ByVal nc_value As Integer)
            ' No range check is made, so 0 or a negative count reaches IntegerByIndex as is.
            ic.IntegerByIndex(slotindex_pdf_materials_years) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Integer pdf_materials_count --------------------------------------------- 
    Public Property pdf_materials_count() As Integer
        Get
            Dim ret As Integer
            ' The materials count is a separate Integer from pdf_materials_years, so the number of
            ' years and the number of materials are set independently.
            ret = ic.IntegerByIndex(slotindex_pdf_materials_count)
            Return ret
        End Get
        Set(ByVal nc_value As Integer)
            ' The count is written verbatim, and the property does not cap it.
            ic.IntegerByIndex(slotindex_pdf_materials_count) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- String pdf_materials_sort --------------------------------------------- 
    Public Property pdf_materials_sort() As String
        Get
            Dim ret As String
            ' The materials sort is free text in its own slot.
            ret = ic.StringByIndex(slotindex_pdf_materials_sort)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The sort string is stored without validation.
            ic.StringByIndex(slotindex_pdf_materials_sort) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Integer pdf_openitems_selection --------------------------------------------- 
    Public Property pdf_openitems_selection() As Integer
        Get
            Dim ret As Integer
            ' The open-items selection is an Integer, not a Boolean, so callers choose among
            ' numeric values here.
            ret = ic.IntegerByIndex(slotindex_pdf_openitems_selection)
            Return ret
        End Get
        Set(ByVal nc_value As Integer)
            ' Any Integer is accepted, and the property defines no valid range.
            ic.IntegerByIndex(slotindex_pdf_openitems_selection) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Boolean pdf_with_diagrams --------------------------------------------- 
    Public Property pdf_with_diagrams() As Boolean
        Get
            Dim ret As Boolean
            ' This single Boolean is stored apart from every section's diagram strings.
            ret = ic.BooleanByIndex(slotindex_pdf_with_diagrams)
            Return ret
        End Get
        Set(ByVal nc_value As Boolean)
            ' Setting this flag does not clear any pdfdiagram slot.
            ic.BooleanByIndex(slotindex_pdf_with_diagrams) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Boolean pdf_select_alle --------------------------------------------- 
    Public Property pdf_select_alle() As Boolean
        Get
            Dim ret As Boolean
            ' The alle flag has its own slot. Reading True here says nothing about the other
            ' pdf_select_ flags, which are read separately.
            ret = ic.BooleanByIndex(slotindex_pdf_select_alle)
            Return ret
        End Get
        Set(ByVal nc_value As Boolean)
            ' Setting this flag does not set or clear the individual pdf_select_ flags through
            ' these accessors.
            ic.BooleanByIndex(slotindex_pdf_select_alle) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Boolean pdf_use_vkbur --------------------------------------------- 
    Public Property pdf_use_vkbur() As Boolean
        Get
            Dim ret As Boolean
            ' This flag is read by itself. The _vkbur HTML and loaded properties return their own
            ' slots whatever this flag holds.
            ret = ic.BooleanByIndex(slotindex_pdf_use_vkbur)
            Return ret
        End Get
        Set(ByVal nc_value As Boolean)
            ' Only slotindex_pdf_use_vkbur is written.
            ic.BooleanByIndex(slotindex_pdf_use_vkbur) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- Boolean pdf_send_email --------------------------------------------- 
    Public Property pdf_send_email() As Boolean
        Get
            Dim ret As Boolean
            ' The email choice is a plain stored Boolean; the getter sends nothing.
            ret = ic.BooleanByIndex(slotindex_pdf_send_email)
            Return ret
        End Get
        Set(ByVal nc_value As Boolean)
            ' Writing True only stores the flag and triggers no sending in this accessor.
            ic.BooleanByIndex(slotindex_pdf_send_email) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- String offerpdf --------------------------------------------- 
    Public Property offerpdf() As String
        Get
            Dim ret As String
            ' The offer PDF value is returned as a String exactly as StringByIndex yields it.
            ret = ic.StringByIndex(slotindex_offerpdf)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The setter does no check on the content it stores.
            ic.StringByIndex(slotindex_offerpdf) = nc_value
        End Set
    End Property
    ' ------------------------------------------------------------- Folder tcode_input ---------------------------------------------
    Public ReadOnly Property tcode_input() As NormeLor.Folder
        Get
            Dim ret As NormeLor.Folder
            ' The tcode input and output folders use two slots, and this getter returns only the
            ' input one.
            ret = ic.FolderByIndex(slotindex_tcode_input)
            Return ret
        End Get
    End Property
    ' ------------------------------------------------------------- Folder tcode_output ---------------------------------------------
    Public ReadOnly Property tcode_output() As NormeLor.Folder
        Get
            Dim ret As NormeLor.Folder
            ' The output folder is getter-only and is separate from tcode_input.
            ret = ic.FolderByIndex(slotindex_tcode_output)
            Return ret
        End Get
    End Property
    ' ------------------------------------------------------------- Folder rfc_input ---------------------------------------------
    Public ReadOnly Property rfc_input() As NormeLor.Folder
        Get
            Dim ret As NormeLor.Folder
            ' This is the rfc input folder, and it is distinct from the text variant
            ' rfc_input_text.
            ret = ic.FolderByIndex(slotindex_rfc_input)
            Return ret
        End Get
    End Property
    ' ------------------------------------------------------------- Folder rfc_output ---------------------------------------------
    Public ReadOnly Property rfc_output() As NormeLor.Folder
        Get
            Dim ret As NormeLor.Folder
            ' The rfc output folder is read from its own slot, apart from rfc_output_text.
            ret = ic.FolderByIndex(slotindex_rfc_output)
            Return ret
        End Get
    End Property
    ' ------------------------------------------------------------- Folder rfc_input_text ---------------------------------------------
    Public ReadOnly Property rfc_input_text() As NormeLor.Folder
        Get
            Dim ret As NormeLor.Folder
            ' The text input folder has its own slot index and is not derived from rfc_input.
            ret = ic.FolderByIndex(slotindex_rfc_input_text)
            Return ret
        End Get
    End Property
    ' ------------------------------------------------------------- Folder rfc_output_text ---------------------------------------------
    Public ReadOnly Property rfc_output_text() As NormeLor.Folder
        Get
            Dim ret As NormeLor.Folder
            ' The text output folder is getter-only; callers work on the Folder it returns.
            ret = ic.FolderByIndex(slotindex_rfc_output_text)
            Return ret
        End Get
    End Property
    ' --------------------------------------------------------------- String customerinfobuttons1 --------------------------------------------- 
    Public Property customerinfobuttons1() As String
        Get
            Dim ret As String
            ' The three customerinfobuttons strings use three separate slots, and this is the
            ' first.
            ret = ic.StringByIndex(slotindex_customerinfobuttons1)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' Only slotindex_customerinfobuttons1 is written.
            ic.StringByIndex(slotindex_customerinfobuttons1) = nc_value
        End Set
    End Property    ' --------------------------------------------------------------- String customerinfobuttons2 --------------------------------------------- 
    ''' <summary>
    ''' The second button string reads its own slot, independent of the first and third.
    ''' </summary>
    Public Property customerinfobuttons2() As String
        Get
            Dim ret As String
            ret = ic.StringByIndex(slotindex_customerinfobuttons2)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ic.StringByIndex(slotindex_customerinfobuttons2) = nc_value
        End Set
    End Property
    ' --------------------------------------------------------------- String customerinfobuttons3 --------------------------------------------- 
    Public Property customerinfobuttons3() As String
        Get
            Dim ret As String
            ' The third button string is stored apart from the other two.
            ret = ic.StringByIndex(slotindex_customerinfobuttons3)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ic.StringByIndex(slotindex_customerinfobuttons3) = nc_value
        End Set
    End Property    ' ----------------------------------------------------------- Sting customeraddon1 ---------------------------------------------
    ''' <summary>
    ''' customeraddon1 to customeraddon3 are separate String slots, and customeraddon4 and
    ''' customeraddon5 near the end are further independent slots.
    ''' </summary>
    Public Property customeraddon1() As String
        Get
            Dim ret As String
            ret = ic.StringByIndex(slotindex_customeraddon1)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ic.StringByIndex(slotindex_customeraddon1) = nc_value
        End Set
    End Property
    ' ----------------------------------------------------------- Sting customeraddon2 ---------------------------------------------
    Public Property customeraddon2() As String
        Get
            Dim ret As String
            ' The second addon string is read without regard to customeraddon1.
            ret = ic.StringByIndex(slotindex_customeraddon2)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ic.StringByIndex(slotindex_customeraddon2) = nc_value
        End Set
    End Property
    ' ----------------------------------------------------------- Sting customeraddon3 ---------------------------------------------
    Public Property customeraddon3() As String
        Get
            Dim ret As String
            ' The third addon string has its own index.
            ret = ic.StringByIndex(slotindex_customeraddon3)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ic.StringByIndex(slotindex_customeraddon3) = nc_value
        End Set
    End Property
    ' ----------------------------------------------------------- Integer tabchangecount --------------------------------------------- 
    Public Property tabchangecount() As Integer
        Get
            Dim ret As Integer
            ' The tab change count is a plain Integer. The accessor does not increment it, so a
            ' caller raising it from 7 to 8 reads 7 here and writes 8.
            ret = ic.IntegerByIndex(slotindex_tabchangecount)
            Return ret
        End Get
        Set(ByVal nc_value As Integer)
            ' The count is written verbatim with no overflow guard of its own.
            ic.IntegerByIndex(slotindex_tabchangecount) = nc_value
        End Set
    End Property
    ' ----------------------------------------------------------- String mycustomersbuttons1 --------------------------------------------- 
    Public Property mycustomersbuttons1() As String
        Get
            Dim ret As String
            ' The two mycustomersbuttons strings are separate slots, and this getter reads the
            ' first.
            ret = ic.StringByIndex(slotindex_mycustomersbuttons1)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ic.StringByIndex(slotindex_mycustomersbuttons1) = nc_value
        End Set
    End Property
    ' ----------------------------------------------------------- String mycustomersbuttons2 --------------------------------------------- 
    Public Property mycustomersbuttons2() As String
        Get
            Dim ret As String
            ' The second string is read independently of mycustomersbuttons1.
            ret = ic.StringByIndex(slotindex_mycustomersbuttons2)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ic.StringByIndex(slotindex_mycustomersbuttons2) = nc_value
        End Set
    End Property
    ' ----------------------------------------------------------- String contactbuttons1 --------------------------------------------- 
    Public Property contactbuttons1() As String
        Get
            Dim ret As String
            ' The contact button strings each have their own slot, apart from the customer button
            ' strings.
            ret = ic.StringByIndex(slotindex_contactbuttons1)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ic.StringByIndex(slotindex_contactbuttons1) = nc_value
        End Set
    End Property
    ' ----------------------------------------------------------- String contactbuttons2 --------------------------------------------- 
    Public Property contactbuttons2() As String
        Get
            Dim ret As String
            ' The second contact button string reads its own index.
            ret = ic.StringByIndex(slotindex_contactbuttons2)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ic.StringByIndex(slotindex_contactbuttons2) = nc_value
        End Set
    End Property
    ' ----------------------------------------------------------- String contactaddon1 --------------------------------------------- 
    Public Property contactaddon1() As String
        Get
            Dim ret As String
            ' The contact addon strings are stored separately from the customer addon strings
            ' above.
            ret = ic.StringByIndex(slotindex_contactaddon1)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ic.StringByIndex(slotindex_contactaddon1) = nc_value
        End Set
    End Property
    ' ----------------------------------------------------------- String contactaddon2 --------------------------------------------- 
    Public Property contactaddon2() As String
        Get
            Dim ret As String
            ' The second contact addon has its own slot.
            ret = ic.StringByIndex(slotindex_contactaddon2)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ic.StringByIndex(slotindex_contactaddon2) = nc_value
        End Set
    End Property
    ' ----------------------------------------------------------- String customervisitprintaddon1 -------------------------------------------- 
    Public Property customervisitprintaddon1() As String
        Get
            Dim ret As String
            ' The visit print addon strings use two independent slots, and this is the first.
            ret = ic.StringByIndex(slotindex_customervisitprintaddon1)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ic.StringByIndex(slotindex_customervisitprintaddon1) = nc_value
        End Set
    End Property
    ' ----------------------------------------------------------- String customervisitprintaddon2 -------------------------------------------- 
    Public Property customervisitprintaddon2() As String
        Get
            Dim ret As String
            ' The second print addon is read without reference to the first.
            ret = ic.StringByIndex(slotindex_customervisitprintaddon2)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ic.StringByIndex(slotindex_customervisitprintaddon2) = nc_value
        End Set
    End Property
    ' ----------------------------------------------------------- String customerdetailbuttons1 -------------------------------------------- 
    Public Property customerdetailbuttons1() As String
        Get
            Dim ret As String
            ' The customer detail button string is stored apart from customerinfobuttons1 to
            ' customerinfobuttons3.
            ret = ic.StringByIndex(slotindex_customerdetailbuttons1)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ic.StringByIndex(slotindex_customerdetailbuttons1) = nc_value
        End Set
    End Property
    ' ----------------------------------------------------------- String customerdetailaddon1 -------------------------------------------- 
    Public Property customerdetailaddon1() As String
        Get
            Dim ret As String
            ' The customer detail addon is separate from customeraddon1 to customeraddon5.
            ret = ic.StringByIndex(slotindex_customerdetailaddon1)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ic.StringByIndex(slotindex_customerdetailaddon1) = nc_value
        End Set
    End Property
    ' ----------------------------------------------------------- String materialsinfoaddon1 -------------------------------------------- 
    Public Property materialsinfoaddon1() As String
        Get
            Dim ret As String
            ' The materials info addon string is read from its own slot.
            ret = ic.StringByIndex(slotindex_materialsinfoaddon1)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ic.StringByIndex(slotindex_materialsinfoaddon1) = nc_value
        End Set
    End Property
    ' ----------------------------------------------------------- String customeraddon4 -------------------------------------------- 
    Public Property customeraddon4() As String
        Get
            Dim ret As String
            ' Despite sitting far below customeraddon3, this continues the same naming set but
            ' uses its own slot index.
            ret = ic.StringByIndex(slotindex_customeraddon4)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' Only slotindex_customeraddon4 is written.
            ic.StringByIndex(slotindex_customeraddon4) = nc_value
        End Set
    End Property
    ' ----------------------------------------------------------- String customeraddon5 -------------------------------------------- 
    Public Property customeraddon5() As String
        Get
            Dim ret As String
            ' The fifth addon string is independent of the other four.
            ret = ic.StringByIndex(slotindex_customeraddon5)
            Return ret
        End Get
        Set(ByVal nc_value As String)
            ' The string is forwarded unchanged, and Nothing is accepted.
            ic.StringByIndex(slotindex_customeraddon5) = nc_value
        End Set
    End Property
End Class
