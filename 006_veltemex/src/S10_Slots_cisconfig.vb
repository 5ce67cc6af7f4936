' Wraps one NormeLor.SmaragdObject, given to the constructor, and exposes its settings as named
' read-only properties. Each property corresponds to one S10_cisconfig.slotindex_ constant. A
' caller builds the view once and then reads properties such as smtp_host or tab_orders, and each
' getter forwards its own constant to SlotByIndex on the ic field. The ic field is the only state.
' Because ic is Public and is read again on every access, assigning another object to it sends all
' later reads to that object. The only ordering rule is that construction, or an assignment to ic,
' must come before the first property read.
Imports System.Web

''' <summary>
''' Typed view over one NormeLor.obj: every property returns the Slot at a fixed index constant from
''' S10_cisconfig. No value is converted, checked or cached here, so each access calls
''' ic.SlotByIndex again and returns the Slot object itself rather than its content.
''' </summary>
Public Class S10_Slots_cisconfig
    ''' <summary>
    ''' This is the only state the view holds. Getters read this field at the moment they are
    ''' called, not a value captured in New. If another object is assigned here after construction,
    ''' every later property read comes from that object. Slot references that callers already hold
    ''' are not touched by the reassignment.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    ''' <summary>
    ''' Takes the object to wrap. The argument is stored as given, with no check for Nothing, so the
    ''' constructor succeeds for any argument. Any problem with the wrapped object shows up only on
    ''' the first property read, when SlotByIndex is called through ic.
    ''' </summary>
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    ''' <summary>
    ''' Every property in the class follows the same shape: a ReadOnly getter that passes its
    ''' matching S10_cisconfig constant to ic.SlotByIndex. The property name always equals the
    ''' constant name without its slotindex_ prefix, so myuser pairs with slotindex_myuser.
    ''' </summary>
    ReadOnly Property myuser As NormeLor.Slot
        Get
            ' There is no Try block here or in any other getter. Whatever SlotByIndex raises for
            ' this constant reaches the caller of myuser directly, and no fallback slot is tried.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_myuser)
        End Get
    End Property

    ''' <summary>
    ''' The slot projekt returns depends only on the value of slotindex_projekt, not on where this
    ''' property sits in the class. Reordering or regrouping properties here never changes what any
    ''' of them returns.
    ''' </summary>
    ReadOnly Property projekt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_projekt)
        End Get
    End Property
    ''' <summary>
    ''' rootpath and configpath map to two separate constants. Reading one neither reads nor changes
    ''' the other, and neither is built from the other here.
    ''' </summary>
    ReadOnly Property rootpath As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_rootpath)
        End Get
    End Property

    ReadOnly Property configpath As NormeLor.Slot
        Get
            ' Each read is a fresh call. Code that reads configpath three times in a loop makes
            ' three SlotByIndex calls with the same constant. A caller that needs the slot
            ' repeatedly can keep the returned Slot in a local variable instead.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_configpath)
        End Get
    End Property
    ''' <summary>
    ''' The run of properties ending in _default, from here down to iwart_default, differs only in
    ''' the constant each getter passes. None of them falls back to another slot or supplies a
    ''' substitute, because no getter here reads more than one index.
    ''' </summary>
    ReadOnly Property bukrs_default As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_bukrs_default)
        End Get
    End Property
    ReadOnly Property maber_default As NormeLor.Slot
        Get
            ' Like its neighbours, maber_default is declared without an access modifier. In a
            ' Visual Basic class such a property is Public, so callers anywhere can read it.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_maber_default)
        End Get
    End Property
    ''' <summary>
    ''' vtweg_default and vkorg_default are independent lookups. No pairing between them is enforced
    ''' in this class, so keeping their contents consistent is up to whoever writes the two slots.
    ''' </summary>
    ReadOnly Property vtweg_default As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_vtweg_default)
        End Get
    End Property
    ReadOnly Property vkorg_default As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_vkorg_default)
        End Get
    End Property
    ReadOnly Property spart_default As NormeLor.Slot
        Get
            ' Because the property is ReadOnly, an assignment such as view.spart_default = x does
            ' not compile. Any change to this setting has to go through the returned Slot or
            ' through ic.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_spart_default)
        End Get
    End Property
    ReadOnly Property kkber_default As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_kkber_default)
        End Get
    End Property
    ReadOnly Property hci_default As NormeLor.Slot
        Get
            ' hci_default is fetched by its own constant, slotindex_hci_default, and nothing else
            ' in the class reads that constant.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_hci_default)
        End Get
    End Property
    ReadOnly Property reportcond_default As NormeLor.Slot
        Get
            ' The getter passes the Slot through without looking at it. An empty slot and a filled
            ' slot are returned in the same way, and the caller decides what an empty
            ' reportcond_default means.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_reportcond_default)
        End Get
    End Property
    ''' <summary>
    ''' auartva01_default and auartva01list_default below use distinct constants, so the single slot
    ''' and the list-named slot are read separately. The view does not check that the first appears
    ''' in the second.
    ''' </summary>
    ReadOnly Property auartva01_default As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_auartva01_default)
        End Get
    End Property
    ReadOnly Property auartva01list_default As NormeLor.Slot
        Get
            ' Reading auartva01list_default does not also read auartva01list2_default. A caller
            ' that needs both must read both properties, which makes two SlotByIndex calls.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_auartva01list_default)
        End Get
    End Property
    ReadOnly Property auartva02list_default As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_auartva02list_default)
        End Get
    End Property
    ReadOnly Property auartva01list2_default As NormeLor.Slot
        Get
            ' auartva01list2_default has its own constant and is never merged with
            ' auartva01list_default by this class.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_auartva01list2_default)
        End Get
    End Property
    ReadOnly Property auartva11list_default As NormeLor.Slot
        Get
            ' The four properties auartva11list_default, auartva12list_default,
            ' auartva21list_default and auartva22list_default differ only in their constant.
            ' Adding a fifth one means adding a slotindex_ constant in S10_cisconfig and a
            ' matching getter here, and nothing else in this class.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_auartva11list_default)
        End Get
    End Property
    ReadOnly Property auartva12list_default As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_auartva12list_default)
        End Get
    End Property
    ReadOnly Property auartva21list_default As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_auartva21list_default)
        End Get
    End Property
    ReadOnly Property auartva22list_default As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_auartva22list_default)
        End Get
    End Property

    ''' <summary>
    ''' parvw_ve_default and parvw_zm_default are two separate slots. Neither getter knows about the
    ''' other, and no role value is chosen between them here.
    ''' </summary>
    ReadOnly Property parvw_ve_default As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_parvw_ve_default)
        End Get
    End Property
    ReadOnly Property parvw_zm_default As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_parvw_zm_default)
        End Get
    End Property
    ReadOnly Property relationships_default As NormeLor.Slot
        Get
            ' relationships_default returns its slot like every other getter, with no parsing. If
            ' the content is a list, splitting it is done by the caller.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_relationships_default)
        End Get
    End Property
    ReadOnly Property matnrzeropad_default As NormeLor.Slot
        Get
            ' Any interpretation of what matnrzeropad_default holds, whether as a number, a flag
            ' or text, happens after the read, since the getter only forwards the Slot.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_matnrzeropad_default)
        End Get
    End Property
    ''' <summary>
    ''' maxdisplay_default and maxdisplaymobile_default are separate slots. The view never picks
    ''' between them, so choosing which one applies to a given request is left to the caller.
    ''' </summary>
    ReadOnly Property maxdisplay_default As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_maxdisplay_default)
        End Get
    End Property
    ReadOnly Property maxdisplaymobile_default As NormeLor.Slot
        Get
            ' maxdisplaymobile_default does not fall back to maxdisplay_default when its slot is
            ' empty. Each getter reads exactly one index.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_maxdisplaymobile_default)
        End Get
    End Property
    ''' <summary>
    ''' The five userselection_ properties each have their own constant. userselection_visits and
    ''' userselection_allvisits in particular are distinct slots, and reading one tells nothing
    ''' about the other.
    ''' </summary>
    ReadOnly Property userselection_visits As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_userselection_visits)
        End Get
    End Property
    ReadOnly Property userselection_allvisits As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_userselection_allvisits)
        End Get
    End Property
    ReadOnly Property userselection_inquiries As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_userselection_inquiries)
        End Get
    End Property
    ReadOnly Property userselection_offers As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_userselection_offers)
        End Get
    End Property
    ReadOnly Property userselection_orders As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_userselection_orders)
        End Get
    End Property
    ''' <summary>
    ''' pernrselection_inquiries and pernrselection_offers parallel userselection_inquiries and
    ''' userselection_offers above, but they use different constants. The two pairs are never read
    ''' together by this class.
    ''' </summary>
    ReadOnly Property pernrselection_inquiries As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_pernrselection_inquiries)
        End Get
    End Property
    ReadOnly Property pernrselection_offers As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_pernrselection_offers)
        End Get
    End Property
    ReadOnly Property reportcurrentcustomer As NormeLor.Slot
        Get
            ' reportcurrentcustomer is a single lookup with its own constant,
            ' slotindex_reportcurrentcustomer, and it is unrelated to reportcond_default above.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_reportcurrentcustomer)
        End Get
    End Property
    ''' <summary>
    ''' qmart_default and iwart_default are fetched separately. Neither depends on the complaint or
    ''' notification lists that appear later in the class.
    ''' </summary>
    ReadOnly Property qmart_default As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_qmart_default)
        End Get
    End Property
    ReadOnly Property iwart_default As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_iwart_default)
        End Get
    End Property
    '# Business partners
    ReadOnly Property contact_ktaar_default As NormeLor.Slot
        Get
            ' contact_ktaar_default_ext has its own constant, slotindex_contact_ktaar_default_ext,
            ' and is not looked up through contact_ktaar_default. persons_default_ext and
            ' campaigns_ext further down follow the same rule.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_contact_ktaar_default)
        End Get
    End Property
    ReadOnly Property contact_ktaar_default_ext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_contact_ktaar_default_ext)
        End Get
    End Property
    ''' <summary>
    ''' contact_class_default and contact_klart_default are two independent slots. No check here
    ''' ties one value to the other.
    ''' </summary>
    ReadOnly Property contact_class_default As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_contact_class_default)
        End Get
    End Property
    ReadOnly Property contact_klart_default As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_contact_klart_default)
        End Get
    End Property

    ReadOnly Property persons_default As NormeLor.Slot
        Get
            ' persons_default and contact_ktaar_default above are separate settings with separate
            ' constants. Changing the content of one slot has no effect on what the other property
            ' returns.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_persons_default)
        End Get
    End Property

    ReadOnly Property persons_default_ext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_persons_default_ext)
        End Get
    End Property

    ReadOnly Property persons_class_default As NormeLor.Slot
        Get
            ' persons_class_default and persons_klart_default mirror contact_class_default and
            ' contact_klart_default, but each of the four reads its own index.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_persons_class_default)
        End Get
    End Property

    ReadOnly Property persons_klart_default As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_persons_klart_default)
        End Get
    End Property
    ReadOnly Property persons_partnertype_default As NormeLor.Slot
        Get
            ' persons_partnertype_default and persons_partnergroup_default are read one at a time.
            ' A caller that needs both makes two property reads.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_persons_partnertype_default)
        End Get
    End Property
    ReadOnly Property persons_partnergroup_default As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_persons_partnergroup_default)
        End Get
    End Property
    '# Archiv
    ReadOnly Property archive_objtype_inquiry_default As NormeLor.Slot
        Get
            ' The four archive_objtype_ slots and the four archive_maxcount_ slots below come in
            ' matching sets for inquiry, offer, order and visit. Nothing here ties a type to its
            ' count, and each of the eight is fetched alone.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_archive_objtype_inquiry_default)
        End Get
    End Property
    ReadOnly Property archive_objtype_offer_default As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_archive_objtype_offer_default)
        End Get
    End Property
    ReadOnly Property archive_objtype_order_default As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_archive_objtype_order_default)
        End Get
    End Property
    ReadOnly Property archive_objtype_visit_default As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_archive_objtype_visit_default)
        End Get
    End Property

    ReadOnly Property archive_maxcount_inquiry_default As NormeLor.Slot
        Get
            ' This value comes back as a Slot, not an integer. A caller that uses
            ' archive_maxcount_inquiry_default as a count has to convert it itself, and must
            ' decide what an empty or non-numeric slot means, because no check is made on the way
            ' through.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_archive_maxcount_inquiry_default)
        End Get
    End Property
    ReadOnly Property archive_maxcount_offer_default As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_archive_maxcount_offer_default)
        End Get
    End Property
    ReadOnly Property archive_maxcount_order_default As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_archive_maxcount_order_default)
        End Get
    End Property
    ReadOnly Property archive_maxcount_visit_default As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_archive_maxcount_visit_default)
        End Get
    End Property
    ''' <summary>
    ''' Starting here, each kind of object (customer, visit, inquiry, offer, order, sales, contract,
    ''' complaint, notification and user) gets its own vkorg, vtweg and spart slots. A caller
    ''' filtering one kind reads that kind's properties, because no shared list is returned in their
    ''' place.
    ''' </summary>
    ReadOnly Property customervkorglist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_customervkorglist)
        End Get
    End Property
    ReadOnly Property customervtweglist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_customervtweglist)
        End Get
    End Property
    ReadOnly Property customerspartlist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_customerspartlist)
        End Get
    End Property
    ''' <summary>
    ''' maststlanlist and eqststlanlist are two separate slots. Neither is derived from the customer
    ''' lists above.
    ''' </summary>
    ReadOnly Property maststlanlist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_maststlanlist)
        End Get
    End Property
    ReadOnly Property eqststlanlist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_eqststlanlist)
        End Get
    End Property
    '# Besuch
    ReadOnly Property visitvkorglist As NormeLor.Slot
        Get
            ' visitvkorglist is not linked to customervkorglist. If the visit slot is empty, the
            ' getter still returns it and does not fall back to the customer slot.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_visitvkorglist)
        End Get
    End Property
    ReadOnly Property visitvtweglist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_visitvtweglist)
        End Get
    End Property
    ReadOnly Property visitspartlist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_visitspartlist)
        End Get
    End Property
    ReadOnly Property inquiryvkorglist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_inquiryvkorglist)
        End Get
    End Property
    ReadOnly Property inquiryvtweglist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_inquiryvtweglist)
        End Get
    End Property
    ReadOnly Property inquiryspartlist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_inquiryspartlist)
        End Get
    End Property
    ''' <summary>
    ''' In this run only inquiry, offer and order have an auart list property. Visit, sales,
    ''' contract and user have none, and complaint and notification have qmart lists instead.
    ''' </summary>
    ReadOnly Property inquiryauartlist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_inquiryauartlist)
        End Get
    End Property
    ReadOnly Property offervkorglist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_offervkorglist)
        End Get
    End Property
    ReadOnly Property offervtweglist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_offervtweglist)
        End Get
    End Property
    ReadOnly Property offerspartlist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_offerspartlist)
        End Get
    End Property
    ReadOnly Property offerauartlist As NormeLor.Slot
        Get
            ' offerauartlist and inquiryauartlist are distinct constants, even when callers treat
            ' their contents alike.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_offerauartlist)
        End Get
    End Property
    ReadOnly Property ordervkorglist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_ordervkorglist)
        End Get
    End Property
    ReadOnly Property ordervtweglist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_ordervtweglist)
        End Get
    End Property
    ReadOnly Property orderspartlist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_orderspartlist)
        End Get
    End Property
    ReadOnly Property orderauartlist As NormeLor.Slot
        Get
            ' orderauartlist completes the three auart lists. Each is read with one SlotByIndex
            ' call and no merging.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_orderauartlist)
        End Get
    End Property
    ReadOnly Property salesvkorglist As NormeLor.Slot
        Get
            ' The sales, contract and user groups each have exactly the vkorg, vtweg and spart
            ' properties, and nothing more.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_salesvkorglist)
        End Get
    End Property
    ReadOnly Property salesvtweglist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_salesvtweglist)
        End Get
    End Property
    ReadOnly Property salesspartlist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_salesspartlist)
        End Get
    End Property
    ReadOnly Property contractvkorglist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_contractvkorglist)
        End Get
    End Property
    ReadOnly Property contractvtweglist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_contractvtweglist)
        End Get
    End Property
    ReadOnly Property contractspartlist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_contractspartlist)
        End Get
    End Property
    ReadOnly Property complaintvkorglist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_complaintvkorglist)
        End Get
    End Property
    ReadOnly Property complaintvtweglist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_complaintvtweglist)
        End Get
    End Property
    ReadOnly Property complaintspartlist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_complaintspartlist)
        End Get
    End Property
    ''' <summary>
    ''' complaintqmartlist is separate from qmart_default above. The view does not check that the
    ''' default appears in the list.
    ''' </summary>
    ReadOnly Property complaintqmartlist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_complaintqmartlist)
        End Get
    End Property
    ReadOnly Property complaintmaxage As NormeLor.Slot
        Get
            ' complaintmaxage and notificationmaxage below are read as Slots, like the list
            ' properties around them. Any numeric conversion, and the handling of an empty value,
            ' is done by the caller.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_complaintmaxage)
        End Get
    End Property
    ReadOnly Property notificationvkorglist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_notificationvkorglist)
        End Get
    End Property
    ReadOnly Property notificationvtweglist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_notificationvtweglist)
        End Get
    End Property
    ReadOnly Property notificationspartlist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_notificationspartlist)
        End Get
    End Property
    ReadOnly Property notificationqmartlist As NormeLor.Slot
        Get
            ' notificationqmartlist and complaintqmartlist use different constants, so the two
            ' kinds of object can hold different lists.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_notificationqmartlist)
        End Get
    End Property
    ReadOnly Property notificationmaxage As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_notificationmaxage)
        End Get
    End Property
    ReadOnly Property uservkorglist As NormeLor.Slot
        Get
            ' uservkorglist, uservtweglist and userspartlist complete the per-object lists. Like
            ' the other groups, they are independent reads.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_uservkorglist)
        End Get
    End Property
    ReadOnly Property uservtweglist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_uservtweglist)
        End Get
    End Property
    ReadOnly Property userspartlist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_userspartlist)
        End Get
    End Property
    '# Kampagnen
    ReadOnly Property campaigns As NormeLor.Slot
        Get
            ' campaigns and campaigns_ext are two separate lookups, so reading one never makes the
            ' other available.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_campaigns)
        End Get
    End Property

    ReadOnly Property campaigns_ext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_campaigns_ext)
        End Get
    End Property

    ReadOnly Property campaigns_charstatus As NormeLor.Slot
        Get
            ' campaigns_charstatus is fetched by its own constant and is not read as part of the
            ' campaigns slot.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_campaigns_charstatus)
        End Get
    End Property


    ReadOnly Property campaigns_longtext As NormeLor.Slot
        Get
            ' campaigns_longtext, campaigns_textid and campaigns_language are three independent
            ' lookups. Code that uses them together reads each property and combines the results
            ' itself.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_campaigns_longtext)
        End Get
    End Property

    ReadOnly Property campaigns_textid As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_campaigns_textid)
        End Get
    End Property

    ReadOnly Property campaigns_language As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_campaigns_language)
        End Get
    End Property

    ReadOnly Property campaigns_mycustomers As NormeLor.Slot
        Get
            ' campaigns_mycustomers and restriction_mycustomers, further down, use different
            ' constants. Changing one slot's content has no effect on what the other property
            ' returns.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_campaigns_mycustomers)
        End Get
    End Property
    '# Leads
    ReadOnly Property leads_inquirytype As NormeLor.Slot
        Get
            ' leads_inquirytype is unrelated to inquiryauartlist above. The two getters pass
            ' different constants.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_leads_inquirytype)
        End Get
    End Property

    ReadOnly Property leads_partnerroles As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_leads_partnerroles)
        End Get
    End Property

    ''' <summary>
    ''' leads_receiverrole and leads_senderrole are separate from leads_partnerroles. The view does
    ''' not check that either role appears in the partner-roles slot.
    ''' </summary>
    ReadOnly Property leads_receiverrole As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_leads_receiverrole)
        End Get
    End Property

    ReadOnly Property leads_senderrole As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_leads_senderrole)
        End Get
    End Property

    ReadOnly Property leads_statusprofile As NormeLor.Slot
        Get
            ' leads_statusprofile is a single lookup, and nothing in this class reads it together
            ' with other leads_ properties.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_leads_statusprofile)
        End Get
    End Property
    '# Openitems
    ReadOnly Property openitembukrslist As NormeLor.Slot
        Get
            ' openitembukrslist is separate from bukrs_default at the top of the class, and
            ' openitemumskzlist stands alone as well.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_openitembukrslist)
        End Get
    End Property
    ReadOnly Property openitemumskzlist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_openitemumskzlist)
        End Get
    End Property
    ''' <summary>
    ''' sapconnect, sapconnectclient, sapconnectuser and sapconnectpassword are four separate slots.
    ''' Code that builds a connection from them has to read all four, because no combined value is
    ''' offered.
    ''' </summary>
    ReadOnly Property sapconnect As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_sapconnect)
        End Get
    End Property
    ReadOnly Property sapconnectclient As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_sapconnectclient)
        End Get
    End Property


    ReadOnly Property sapconnectuser As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_sapconnectuser)
        End Get
    End Property



    ReadOnly Property sapconnectpassword As NormeLor.Slot
        Get
            ' Like every other getter, this one returns the slot without altering its content. How
            ' that content is stored or displayed is not handled in this class.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_sapconnectpassword)
        End Get
    End Property

    ''' <summary>
    ''' The SMTP settings are spread over seven properties, from smtp_host to smtp_ssl_enabled. Code
    ''' that sends mail reads each of them.
    ''' </summary>
    ReadOnly Property smtp_host As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_smtp_host)
        End Get
    End Property


    ReadOnly Property smtp_port As NormeLor.Slot
        Get
            ' smtp_port comes back as a Slot. Any conversion to a number, and any range check,
            ' must happen after the read.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_smtp_port)
        End Get
    End Property


    ReadOnly Property smtp_username As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_smtp_username)
        End Get
    End Property


    ReadOnly Property smtp_password As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_smtp_password)
        End Get
    End Property


    ReadOnly Property smtp_sender_email As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_smtp_sender_email)
        End Get
    End Property

    ReadOnly Property smtp_sender_name As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_smtp_sender_name)
        End Get
    End Property

    ReadOnly Property smtp_ssl_enabled As NormeLor.Slot
        Get
            ' smtp_ssl_enabled is likewise a Slot and not a Boolean. Turning its content into true
            ' or false, and deciding what an empty slot means, is the caller's job.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_smtp_ssl_enabled)
        End Get
    End Property



    ReadOnly Property calendar_sync_tool As NormeLor.Slot
        Get
            ' calendar_sync_tool is read independently. No getter in this class uses it to choose
            ' between the exchange_ slots that follow.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_calendar_sync_tool)
        End Get
    End Property


    ReadOnly Property exchange_url As NormeLor.Slot
        Get
            ' exchange_url and exchange_365_service_url are separate slots. The view does not
            ' choose between them, because no getter here reads more than one index.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_exchange_url)
        End Get
    End Property


    ReadOnly Property exchange_username As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_exchange_username)
        End Get
    End Property

    ReadOnly Property exchange_password As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_exchange_password)
        End Get
    End Property

    ''' <summary>
    ''' exchange_impersonation is a single slot, fetched without reference to exchange_username.
    ''' </summary>
    ReadOnly Property exchange_impersonation As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_exchange_impersonation)
        End Get
    End Property

    ReadOnly Property exhange_showdebuginfo As NormeLor.Slot
        Get
            ' Both the property and its constant are spelled exhange here. Callers must use
            ' exhange_showdebuginfo, and renaming either name means updating every reference to
            ' it.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_exhange_showdebuginfo)
        End Get
    End Property

    ReadOnly Property exchange_send_email As NormeLor.Slot
        Get
            ' exchange_send_email is separate from the smtp_ settings. The two mail-related groups
            ' share no slot.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_exchange_send_email)
        End Get
    End Property

    ReadOnly Property exchange_365_service_url As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_exchange_365_service_url)
        End Get
    End Property

    ReadOnly Property exchange_client_id As NormeLor.Slot
        Get
            ' exchange_client_id, exchange_tenant_id and exchange_client_secret are three
            ' independent reads. Whatever uses them together must read all three.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_exchange_client_id)
        End Get
    End Property


    ReadOnly Property exchange_tenant_id As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_exchange_tenant_id)
        End Get
    End Property


    ReadOnly Property exchange_client_secret As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_exchange_client_secret)
        End Get
    End Property

    ReadOnly Property viss001_default As NormeLor.Slot
        Get
            ' viss001_default and viss001material_default are separate constants. Neither property
            ' falls back to the other.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_viss001_default)
        End Get
    End Property
    ReadOnly Property viss001material_default As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_viss001material_default)
        End Get
    End Property
    ReadOnly Property administrators As NormeLor.Slot
        Get
            ' administrators is returned as a single Slot. Any splitting of its content into
            ' entries, or any membership test, is done by the caller.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_administrators)
        End Get
    End Property

    ReadOnly Property firmenname As NormeLor.Slot
        Get
            ' Each of the properties from firmenname to email reads its own index. Reading one
            ' never reads the others.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_firmenname)
        End Get
    End Property

    ReadOnly Property strasse As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_strasse)
        End Get
    End Property

    ReadOnly Property postleitzahl As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_postleitzahl)
        End Get
    End Property
    ReadOnly Property ort As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_ort)
        End Get
    End Property

    ReadOnly Property land As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_land)
        End Get
    End Property
    ReadOnly Property telefon1 As NormeLor.Slot
        Get
            ' telefon1 and telefon2, like fax1 and fax2, use separate constants. The second of
            ' each pair never falls back to the first when its slot is empty.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_telefon1)
        End Get
    End Property
    ReadOnly Property fax1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_fax1)
        End Get
    End Property
    ReadOnly Property internet As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_internet)
        End Get
    End Property
    ReadOnly Property ansprechpartner As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_ansprechpartner)
        End Get
    End Property
    ReadOnly Property sonstiges As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_sonstiges)
        End Get
    End Property
    ReadOnly Property telefon2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_telefon2)
        End Get
    End Property
    ReadOnly Property mobil As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_mobil)
        End Get
    End Property
    ReadOnly Property fax2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_fax2)
        End Get
    End Property
    ReadOnly Property email As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_email)
        End Get
    End Property

    ''' <summary>
    ''' ufilename, logo and logosrc, and ufilename2, logonbild and logonbildsrc, form two parallel
    ''' sets of three slots. The view keeps no link between a file-name slot and its src slot, so
    ''' keeping them in step is up to whoever writes them.
    ''' </summary>
    ReadOnly Property ufilename As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_ufilename)
        End Get
    End Property

    ReadOnly Property logo As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_logo)
        End Get
    End Property

    ReadOnly Property logosrc As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_logosrc)
        End Get
    End Property

    ReadOnly Property ufilename2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_ufilename2)
        End Get
    End Property
    ReadOnly Property logonbild As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_logonbild)
        End Get
    End Property
    ReadOnly Property logonbildsrc As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_logonbildsrc)
        End Get
    End Property
    ReadOnly Property path_logonscreens As NormeLor.Slot
        Get
            ' path_logonscreens is a separate slot from rootpath and configpath. No path is joined
            ' or resolved in this getter.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_path_logonscreens)
        End Get
    End Property
    ' Kundenportal
    ReadOnly Property tickets_validindays As NormeLor.Slot
        Get
            ' tickets_validindays and tickets_onlynewestvalid are read separately. Any rule that
            ' combines them is applied by the caller.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_tickets_validindays)
        End Get
    End Property
    ReadOnly Property tickets_onlynewestvalid As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_tickets_onlynewestvalid)
        End Get
    End Property
    ''' <summary>
    ''' tickets_generate_minlength and tickets_generate_maxlength are read independently, and
    ''' nothing here compares them. A caller generating with both must itself handle, for example, a
    ''' minimum of 12 with a maximum of 8.
    ''' </summary>
    ReadOnly Property tickets_generate_minlength As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_tickets_generate_minlength)
        End Get
    End Property
    ReadOnly Property tickets_generate_maxlength As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_tickets_generate_maxlength)
        End Get
    End Property
    ReadOnly Property tickets_generate_usedigits As NormeLor.Slot
        Get
            ' tickets_generate_usedigits and tickets_generate_usecapital are separate slots. Each
            ' has to be converted to a yes or no value by the caller.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_tickets_generate_usedigits)
        End Get
    End Property
    ReadOnly Property tickets_generate_usecapital As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_tickets_generate_usecapital)
        End Get
    End Property
    ReadOnly Property tickets_accept_addon As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_tickets_accept_addon)
        End Get
    End Property
    ReadOnly Property tickets_deactivated As NormeLor.Slot
        Get
            ' tickets_deactivated is one more independent slot. Reading it does not stop the other
            ' tickets_ properties from returning their slots.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_tickets_deactivated)
        End Get
    End Property
    ReadOnly Property restriction_mycustomers As NormeLor.Slot
        Get
            ' restriction_mycustomers sits with the tickets_ group in the file, but its index
            ' comes only from its own constant, so its position here has no effect on what it
            ' returns.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_restriction_mycustomers)
        End Get
    End Property
    ' Expenses
    ReadOnly Property expenses_morei As NormeLor.Slot
        Get
            ' expenses_morei, expenses_schem and expenses_tabkostl are three plain lookups with no
            ' shared state.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_expenses_morei)
        End Get
    End Property
    ReadOnly Property expenses_schem As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_expenses_schem)
        End Get
    End Property
    ReadOnly Property expenses_tabkostl As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_expenses_tabkostl)
        End Get
    End Property
    ' Service
    Public ReadOnly Property service_werks As NormeLor.Slot
        Get
            ' From here through service_contacts_we, the properties are declared Public
            ' explicitly. In a Visual Basic class a property with no modifier is already Public,
            ' so these and the unmarked properties elsewhere are equally visible to callers.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_werks)
        End Get
    End Property
    Public ReadOnly Property service_werkslist As NormeLor.Slot
        Get
            ' service_werkslist is separate from service_werks. The view does not check that the
            ' single value is contained in the list.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_werkslist)
        End Get
    End Property
    Public ReadOnly Property service_verwe As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_verwe)
        End Get
    End Property
    Public ReadOnly Property service_auartlist As NormeLor.Slot
        Get
            ' service_auartlist and service_auartlist2 use different constants, and neither is
            ' merged with the other here.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_auartlist)
        End Get
    End Property
    Public ReadOnly Property service_auartlist2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_auartlist2)
        End Get
    End Property
    Public ReadOnly Property service_auartevent As NormeLor.Slot
        Get
            ' service_auartevent, service_auartlistconf and service_auartlistrefurb are each
            ' fetched on their own. A caller needing several of them reads each one.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_auartevent)
        End Get
    End Property
    Public ReadOnly Property service_auartlistconf As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_auartlistconf)
        End Get
    End Property
    Public ReadOnly Property service_auartlistrefurb As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_auartlistrefurb)
        End Get
    End Property
    Public ReadOnly Property service_refreshtime As NormeLor.Slot
        Get
            ' service_refreshtime comes back as a Slot. A caller that uses it as an interval has
            ' to convert it and choose a unit and a minimum, because a zero or empty value passes
            ' through unchanged.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_refreshtime)
        End Get
    End Property
    Public ReadOnly Property service_lstarlist As NormeLor.Slot
        Get
            ' The service_lstar properties from here to service_lstarselect each read their own
            ' index. service_lstartravel and service_lstartravellist are distinct slots, as are
            ' service_lstarlist and service_lstarlistetc.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_lstarlist)
        End Get
    End Property
    Public ReadOnly Property service_lstarlistetc As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_lstarlistetc)
        End Get
    End Property
    Public ReadOnly Property service_lstartravel As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_lstartravel)
        End Get
    End Property
    Public ReadOnly Property service_bemottravel As NormeLor.Slot
        Get
            ' service_bemottravel is read alone, even though its name sits among the lstar travel
            ' settings.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_bemottravel)
        End Get
    End Property
    Public ReadOnly Property service_lstarholiday As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_lstarholiday)
        End Get
    End Property
    Public ReadOnly Property service_lstartravellist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_lstartravellist)
        End Get
    End Property
    Public ReadOnly Property service_lstargroupabs As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_lstargroupabs)
        End Get
    End Property
    Public ReadOnly Property service_lstarselect As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_lstarselect)
        End Get
    End Property
    Public ReadOnly Property service_spartspareparts As NormeLor.Slot
        Get
            ' service_spartspareparts and service_auartspareparts are separate slots, and neither
            ' is linked to the spart or auart lists above.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_spartspareparts)
        End Get
    End Property
    Public ReadOnly Property service_auartspareparts As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_auartspareparts)
        End Get
    End Property
    Public ReadOnly Property service_deliveryplant As NormeLor.Slot
        Get
            ' service_deliveryplant, service_carplant, service_carlgort and service_lgortcentral
            ' are four independent lookups. No plant or storage location is derived from another.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_deliveryplant)
        End Get
    End Property
    Public ReadOnly Property service_carplant As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_carplant)
        End Get
    End Property
    Public ReadOnly Property service_carlgort As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_carlgort)
        End Get
    End Property
    Public ReadOnly Property service_lgortcentral As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_lgortcentral)
        End Get
    End Property
    Public ReadOnly Property service_auartconsi As NormeLor.Slot
        Get
            ' service_auartconsi and service_blartconsi are fetched separately, although their
            ' names share a suffix.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_auartconsi)
        End Get
    End Property
    Public ReadOnly Property service_blartconsi As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_blartconsi)
        End Get
    End Property
    Public ReadOnly Property service_bwartres As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_bwartres)
        End Get
    End Property
    Public ReadOnly Property service_bwartord As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_bwartord)
        End Get
    End Property
    Public ReadOnly Property service_bwartcar As NormeLor.Slot
        Get
            ' service_bwartcar, service_bwartcar1 and service_bwartcar2 are three separate
            ' constants. The numbered ones do not fall back to service_bwartcar when empty.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_bwartcar)
        End Get
    End Property
    Public ReadOnly Property service_bwartcar1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_bwartcar1)
        End Get
    End Property
    Public ReadOnly Property service_bwartcar2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_bwartcar2)
        End Get
    End Property
    Public ReadOnly Property service_bwartlist As NormeLor.Slot
        Get
            ' service_bwartlist and service_bwartpdf are independent of the single bwart
            ' properties above, and no membership check is made between them.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_bwartlist)
        End Get
    End Property
    Public ReadOnly Property service_bwartpdf As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_bwartpdf)
        End Get
    End Property
    Public ReadOnly Property service_sysstatlist As NormeLor.Slot
        Get
            ' service_sysstatlist and service_appstatlist are separate slots, each returned as
            ' fetched.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_sysstatlist)
        End Get
    End Property
    Public ReadOnly Property service_appstatlist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_appstatlist)
        End Get
    End Property
    ''' <summary>
    ''' The seven service_appstat_ properties (new, acc, wrk, cls, rev, res and sto) are each a
    ''' separate slot next to service_appstatlist. Nothing here checks that any of them appears in
    ''' that list.
    ''' </summary>
    Public ReadOnly Property service_appstat_new As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_appstat_new)
        End Get
    End Property
    Public ReadOnly Property service_appstat_acc As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_appstat_acc)
        End Get
    End Property
    Public ReadOnly Property service_appstat_wrk As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_appstat_wrk)
        End Get
    End Property
    Public ReadOnly Property service_appstat_cls As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_appstat_cls)
        End Get
    End Property
    Public ReadOnly Property service_appstat_rev As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_appstat_rev)
        End Get
    End Property
    Public ReadOnly Property service_appstat_res As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_appstat_res)
        End Get
    End Property
    Public ReadOnly Property service_appstat_sto As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_appstat_sto)
        End Get
    End Property
    Public ReadOnly Property service_statlanguage As NormeLor.Slot
        Get
            ' service_statlanguage and service_statlongtext, two properties below, are read
            ' independently.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_statlanguage)
        End Get
    End Property
    Public ReadOnly Property service_emailaddress As NormeLor.Slot
        Get
            ' service_emailaddress and service_neworder_emailaddress use different constants. An
            ' empty new-order slot does not fall back to the general one.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_emailaddress)
        End Get
    End Property
    Public ReadOnly Property service_statlongtext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_statlongtext)
        End Get
    End Property

    Public ReadOnly Property service_neworder_emailaddress As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_neworder_emailaddress)
        End Get
    End Property

    Public ReadOnly Property service_contacts_ag As NormeLor.Slot
        Get
            ' service_contacts_ag and service_contacts_we are two separate lookups, and reading
            ' one does not return the other.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_contacts_ag)
        End Get
    End Property

    Public ReadOnly Property service_contacts_we As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_service_contacts_we)
        End Get
    End Property
    'Tab-Steuerung
    ReadOnly Property tab_suche As NormeLor.Slot
        Get
            ' The seventeen tab_ properties from tab_suche to tab_reports each have their own
            ' constant. tab_visibility, further down, is also a separate slot, and no getter here
            ' combines it with any tab_ slot.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_tab_suche)
        End Get
    End Property
    ReadOnly Property tab_monitor As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_tab_monitor)
        End Get
    End Property
    ReadOnly Property tab_calendar As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_tab_calendar)
        End Get
    End Property
    ReadOnly Property tab_visits As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_tab_visits)
        End Get
    End Property
    ReadOnly Property tab_inquiries As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_tab_inquiries)
        End Get
    End Property
    ReadOnly Property tab_offers As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_tab_offers)
        End Get
    End Property
    ReadOnly Property tab_orders As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_tab_orders)
        End Get
    End Property
    ReadOnly Property tab_material As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_tab_material)
        End Get
    End Property
    ReadOnly Property tab_spesen As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_tab_spesen)
        End Get
    End Property
    ReadOnly Property tab_serviceorder As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_tab_serviceorder)
        End Get
    End Property
    ReadOnly Property tab_absence As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_tab_absence)
        End Get
    End Property
    ReadOnly Property tab_matres As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_tab_matres)
        End Get
    End Property
    ReadOnly Property tab_servicelist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_tab_servicelist)
        End Get
    End Property
    ReadOnly Property tab_faktura As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_tab_faktura)
        End Get
    End Property
    ReadOnly Property tab_campaigns As NormeLor.Slot
        Get
            ' tab_campaigns and the campaigns property above are unrelated constants, so reading
            ' one never returns the other's slot.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_tab_campaigns)
        End Get
    End Property
    ReadOnly Property tab_drucker As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_tab_drucker)
        End Get
    End Property
    ReadOnly Property tab_reports As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_tab_reports)
        End Get
    End Property
    ReadOnly Property customersearch_selcount_default As NormeLor.Slot
        Get
            ' The customersearch_ properties are five independent lookups. Any search that uses
            ' several of them reads each one.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_customersearch_selcount_default)
        End Get
    End Property
    ReadOnly Property customersearch_country_default As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_customersearch_country_default)
        End Get
    End Property
    ReadOnly Property customersearch_braco_default As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_customersearch_braco_default)
        End Get
    End Property
    ReadOnly Property customersearch_lifsd_default As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_customersearch_lifsd_default)
        End Get
    End Property
    ReadOnly Property customersearch_loevm_default As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_customersearch_loevm_default)
        End Get
    End Property
    ReadOnly Property materialsearch_inquiry_default As NormeLor.Slot
        Get
            ' materialsearch_inquiry_default is separate from the customersearch_ group, and
            ' nothing links it to them.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_materialsearch_inquiry_default)
        End Get
    End Property
    ReadOnly Property layout_page_tiles As NormeLor.Slot
        Get
            ' The layout_page_ properties from tiles to pdf each read one slot, with no shared or
            ' inherited layout.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_layout_page_tiles)
        End Get
    End Property
    ReadOnly Property layout_page_customers As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_layout_page_customers)
        End Get
    End Property
    ReadOnly Property layout_page_overview As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_layout_page_overview)
        End Get
    End Property
    ReadOnly Property layout_page_product As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_layout_page_product)
        End Get
    End Property
    ReadOnly Property layout_page_account As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_layout_page_account)
        End Get
    End Property
    ReadOnly Property layout_page_pdf As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_layout_page_pdf)
        End Get
    End Property
    ReadOnly Property layout_object_inquiry As NormeLor.Slot
        Get
            ' Each layout_object_ property reads only its own slot. Nothing here falls back from a
            ' specific layout to a general one.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_layout_object_inquiry)
        End Get
    End Property
    ReadOnly Property layout_object_offer As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_layout_object_offer)
        End Get
    End Property
    ReadOnly Property layout_object_order As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_layout_object_order)
        End Get
    End Property
    ReadOnly Property layout_object_material As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_layout_object_material)
        End Get
    End Property
    ReadOnly Property layout_object_equipment As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_layout_object_equipment)
        End Get
    End Property
    ReadOnly Property layout_object_inquiry_item As NormeLor.Slot
        Get
            ' The _item properties for inquiry, offer and order are separate from
            ' layout_object_inquiry, layout_object_offer and layout_object_order. The header and
            ' item slots are never read together here.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_layout_object_inquiry_item)
        End Get
    End Property
    ReadOnly Property layout_object_offer_item As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_layout_object_offer_item)
        End Get
    End Property
    ReadOnly Property layout_object_order_item As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_layout_object_order_item)
        End Get
    End Property
    ReadOnly Property layout_object_visit As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_layout_object_visit)
        End Get
    End Property
    ReadOnly Property layout_object_contact As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_layout_object_contact)
        End Get
    End Property
    ReadOnly Property layout_change_contact As NormeLor.Slot
        Get
            ' layout_change_contact sits among the layout_object_ properties, but its constant,
            ' slotindex_layout_change_contact, is distinct from slotindex_layout_object_contact.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_layout_change_contact)
        End Get
    End Property
    ReadOnly Property layout_object_complaint As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_layout_object_complaint)
        End Get
    End Property
    ReadOnly Property layout_object_customerinfo As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_layout_object_customerinfo)
        End Get
    End Property
    ReadOnly Property layout_object_equipmentorder As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_layout_object_equipmentorder)
        End Get
    End Property
    ReadOnly Property no_contact_selection As NormeLor.Slot
        Get
            ' no_contact_selection is a single slot, and it is not read by any other getter in the
            ' class.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_no_contact_selection)
        End Get
    End Property

    ReadOnly Property show_layout_parts As NormeLor.Slot
        Get
            ' show_layout_parts is returned without looking at any layout_ slot.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_show_layout_parts)
        End Get
    End Property
    ReadOnly Property snnn_sales As NormeLor.Slot
        Get
            ' snnn_ordercount, snnn_years and snnn_factor, like snnn_sales and snnn_orderentry,
            ' come back as Slots. If they are used in arithmetic, the caller converts each one,
            ' and how an empty slot counts is decided there.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_snnn_sales)
        End Get
    End Property
    ReadOnly Property snnn_orderentry As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_snnn_orderentry)
        End Get
    End Property
    ReadOnly Property snnn_ordercount As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_snnn_ordercount)
        End Get
    End Property
    ReadOnly Property snnn_years As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_snnn_years)
        End Get
    End Property
    ReadOnly Property snnn_factor As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_snnn_factor)
        End Get
    End Property
    ReadOnly Property snnn_prodh As NormeLor.Slot
        Get
            ' snnn_prodh is independent of the other snnn_ slots and is fetched with its own
            ' constant.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_snnn_prodh)
        End Get
    End Property
    ReadOnly Property tab_visibility As NormeLor.Slot
        Get
            ' tab_visibility is read apart from the tab_ properties above. A caller that needs it
            ' must read it in addition to those.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_tab_visibility)
        End Get
    End Property
    ReadOnly Property search_country As NormeLor.Slot
        Get
            ' search_country is separate from customersearch_country_default. The two getters pass
            ' different constants.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_search_country)
        End Get
    End Property
    ReadOnly Property search_attributes As NormeLor.Slot
        Get
            ' search_attributes and search_precondition are two independent slots, and neither one
            ' is applied to the other here.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_search_attributes)
        End Get
    End Property
    ReadOnly Property search_precondition As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_search_precondition)
        End Get
    End Property
    ReadOnly Property languages As NormeLor.Slot
        Get
            ' languages is distinct from campaigns_language and service_statlanguage, and each of
            ' the three reads its own index.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_languages)
        End Get
    End Property
    ReadOnly Property customer_hierarchy As NormeLor.Slot
        Get
            ' customer_hierarchy and customer_hierarchy_sub use two constants. The sub slot is not
            ' derived from the main one.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_customer_hierarchy)
        End Get
    End Property
    ReadOnly Property customer_hierarchy_sub As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_customer_hierarchy_sub)
        End Get
    End Property
    ReadOnly Property trace_scripting As NormeLor.Slot
        Get
            ' trace_scripting is read like any other setting. Calling this getter does not switch
            ' any tracing on or off.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_trace_scripting)
        End Get
    End Property
    ReadOnly Property userdefined As NormeLor.Slot
        Get
            ' userdefined and usertext_id are two separate slots, with no link made between them
            ' here.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_userdefined)
        End Get
    End Property
    ReadOnly Property usertext_id As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cisconfig.slotindex_usertext_id)
        End Get
    End Property
    ReadOnly Property demo_default_kunnr As NormeLor.Slot
        Get
            ' This is the last lookup in the class. A further setting is added by defining its
            ' slotindex_ constant in S10_cisconfig and writing a getter of the same form, whose
            ' name is that constant without the prefix.
            Return ic.SlotByIndex(S10_cisconfig.slotindex_demo_default_kunnr)
        End Get
    End Property
End Class
