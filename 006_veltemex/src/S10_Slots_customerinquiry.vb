''' <summary>
''' Typed wrapper over one NormeLor.obj. Each property looks up a slot by a class-level index on
''' S10_customerinquiry rather than by name, so the wrapper holds no state besides ic.
''' </summary>
Public Class S10_Slots_customerinquiry
    ''' <summary>
    ''' Every property reads through this field. Replacing it points all later lookups at the new
    ''' object, while Slot objects already handed out stay as they were returned.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    ''' <summary>
    ''' The argument is not checked. Passing Nothing only fails later, with a NullReferenceException
    ''' on the first property access.
    ''' </summary>
    Public Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    ''' <summary>
    ''' Verkaufsbelegnummer
    ''' </summary>
    Public ReadOnly Property vbeln As NormeLor.Slot
        Get
            ' SlotByIndex runs again on every get, so callers always get whatever ic yields for
            ' that index at that moment. The index value comes from S10_customerinquiry and is the
            ' same for every wrapper instance.
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_vbeln)
        End Get
    End Property
    ''' <summary>
    ''' Kundennummer
    ''' </summary>
    Public ReadOnly Property kunnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_kunnr)
        End Get
    End Property
    ''' <summary>
    ''' Verkaufsorganisation
    ''' </summary>
    Public ReadOnly Property vkorg As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_vkorg)
        End Get
    End Property
    ''' <summary>
    ''' Vertriebsweg
    ''' </summary>
    Public ReadOnly Property vtweg As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_vtweg)
        End Get
    End Property
    ''' <summary>
    ''' Spartencode
    ''' </summary>
    Public ReadOnly Property spart As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_spart)
        End Get
    End Property
    ''' <summary>
    ''' Belegart - Zeichenkette
    ''' </summary>
    Public ReadOnly Property auarttext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_auarttext)
        End Get
    End Property
    ''' <summary>
    ''' Bindefrist (für Angebote)
    ''' </summary>
    Public ReadOnly Property bnddt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_bnddt)
        End Get
    End Property
    ''' <summary>
    ''' Bindefrist in Monaten
    ''' </summary>
    Public ReadOnly Property bnddt_month As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_bnddt_month)
        End Get
    End Property
    ''' <summary>
    ''' Dropdownliste Bindefrist in Monaten
    ''' </summary>
    Public ReadOnly Property dropdown_bnddt_month As NormeLor.Slot
        Get
            ' The value and its dropdown list are separate slots with separate indices. Changing
            ' the list through this slot does not touch bnddt_month, and the reverse holds too.
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_dropdown_bnddt_month)
        End Get
    End Property
    ''' <summary>
    '''  Warenempfänger
    ''' </summary>
    Public ReadOnly Property wkunnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_wkunnr)
        End Get
    End Property
    ''' <summary>
    ''' Warenempfänger als Text
    ''' </summary>
    Public ReadOnly Property wkunnrtext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_wkunnrtext)
        End Get
    End Property
    ''' <summary>
    ''' Bestellnummer Kunde
    ''' </summary>
    Public ReadOnly Property bstkd As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_bstkd)
        End Get
    End Property
    ''' <summary>
    ''' Bestellart Kunde
    ''' </summary>
    Public ReadOnly Property bsark As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_bsark)
        End Get
    End Property
    ''' <summary>
    ''' Dropdownliste Bestellart
    ''' </summary>
    Public ReadOnly Property dropdown_bsark As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_dropdown_bsark)
        End Get
    End Property
    ''' <summary>
    ''' Incoterms (1)
    ''' </summary>
    Public ReadOnly Property inco1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_inco1)
        End Get
    End Property
    ''' <summary>
    ''' Dropdownliste Incoterms (1)
    ''' </summary>
    Public ReadOnly Property dropdown_inco1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_dropdown_inco1)
        End Get
    End Property
    ''' <summary>
    ''' Incoterms (2)
    ''' </summary>
    Public ReadOnly Property inco2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_inco2)
        End Get
    End Property
    ''' <summary>
    ''' Zahlungsbedingungen
    ''' </summary>
    Public ReadOnly Property zterm As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_zterm)
        End Get
    End Property
    ''' <summary>
    ''' Dropdownliste Zahlungsbedingungen
    ''' </summary>
    Public ReadOnly Property dropdown_zterm As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_dropdown_zterm)
        End Get
    End Property
    ''' <summary>
    ''' Anfragedatum
    ''' </summary>
    Public ReadOnly Property bstdk As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_bstdk)
        End Get
    End Property
    ''' <summary>
    ''' Anfragedatum in YYYY-MM-DD
    ''' </summary>
    Public ReadOnly Property bstdkymd As NormeLor.Slot
        Get
            ' This getter does no date conversion. bstdk and bstdkymd are read from two different
            ' indices, so each slot holds its own content and nothing here keeps them in step.
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_bstdkymd)
        End Get
    End Property
    ''' <summary>
    ''' Ihr Zeichen
    ''' </summary>
    Public ReadOnly Property ihrez As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_ihrez)
        End Get
    End Property
    ''' <summary>
    ''' Anfragedatum bis
    ''' </summary>
    Public ReadOnly Property ketdat As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_ketdat)
        End Get
    End Property
    ''' <summary>
    ''' Anfragedatum bis in YYYY-MM-DD
    ''' </summary>
    Public ReadOnly Property ketdatymd As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_ketdatymd)
        End Get
    End Property
    ''' <summary>
    ''' Preisdatum
    ''' </summary>
    Public ReadOnly Property prsdt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_prsdt)
        End Get
    End Property
    ''' <summary>
    ''' Preisdatum in YYYY-MM-DD
    ''' </summary>
    Public ReadOnly Property prsdtymd As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_prsdtymd)
        End Get
    End Property
    ''' <summary>
    ''' Teillieferung (Auftragsteil B)
    ''' </summary>
    Public ReadOnly Property autlf As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_autlf)
        End Get
    End Property
    ''' <summary>
    ''' Versandbedingung
    ''' </summary>
    Public ReadOnly Property vsbed As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_vsbed)
        End Get
    End Property
    ''' <summary>
    ''' Dropdownliste Versandbedingung
    ''' </summary>
    Public ReadOnly Property dropdown_vsbed As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_dropdown_vsbed)
        End Get
    End Property
    ''' <summary>
    ''' Transportart
    ''' </summary>
    Public ReadOnly Property vsart As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_vsart)
        End Get
    End Property
    ''' <summary>
    ''' Dropdownliste Transportart
    ''' </summary>
    Public ReadOnly Property dropdown_vsart As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_dropdown_vsart)
        End Get
    End Property
    ''' <summary>
    ''' Container
    ''' </summary>
    Public ReadOnly Property contn As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_contn)
        End Get
    End Property
    ''' <summary>
    ''' Dropdown Container
    ''' </summary>
    Public ReadOnly Property dropdown_contn As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_dropdown_contn)
        End Get
    End Property
    ''' <summary>
    ''' Verkäufer des Kunden
    ''' </summary>
    Public ReadOnly Property receiver As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_receiver)
        End Get
    End Property
    ''' <summary>
    ''' Dropdownliste Verkäufer des Kunden
    ''' </summary>
    Public ReadOnly Property dropdown_receiver As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_dropdown_receiver)
        End Get
    End Property
    ''' <summary>
    ''' Kompletter Vertreterstamm als XML
    ''' </summary>
    Public ReadOnly Property all_receivers As NormeLor.Slot
        Get
            ' This is a single slot like any other here, so the getter returns it unparsed and
            ' applies no XML handling.
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_all_receivers)
        End Get
    End Property
    ''' <summary>
    ''' User-Status
    ''' </summary>
    Public ReadOnly Property leads_userstatus As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_leads_userstatus)
        End Get
    End Property
    ''' <summary>
    ''' Dropdownliste User-Status
    ''' </summary>
    Public ReadOnly Property dropdown_leads_userstatus As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_dropdown_leads_userstatus)
        End Get
    End Property
    ''' <summary>
    ''' Kompletter User-Statusstamm als XML
    ''' </summary>
    Public ReadOnly Property all_leads_userstatus As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_all_leads_userstatus)
        End Get
    End Property
    ''' <summary>
    ''' Ansprechpartner beim Kunden
    ''' </summary>
    Public ReadOnly Property leads_contact As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_leads_contact)
        End Get
    End Property
    ''' <summary>
    ''' Dropdownliste Ansprechpartner beim Kunden
    ''' </summary>
    Public ReadOnly Property dropdown_leads_contact As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_dropdown_leads_contact)
        End Get
    End Property
    ''' <summary>
    ''' Interessentenstufe
    ''' </summary>
    Public ReadOnly Property leads_stufe As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_leads_stufe)
        End Get
    End Property
    ''' <summary>
    ''' Produkthierarchie
    ''' </summary>
    Public ReadOnly Property leads_prodh As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_leads_prodh)
        End Get
    End Property
    ''' <summary>
    ''' Dropdownliste Interessentenstufe
    ''' </summary>
    Public ReadOnly Property dropdown_leads_stufe As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_dropdown_leads_stufe)
        End Get
    End Property
    ''' <summary>
    ''' Dropdownliste Produkthierarchie
    ''' </summary>
    Public ReadOnly Property dropdown_leads_prodh As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_dropdown_leads_prodh)
        End Get
    End Property
    ''' <summary>
    ''' Partner der Anfrage
    ''' </summary>
    Public ReadOnly Property inquiry_partner As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_inquiry_partner)
        End Get
    End Property
    ''' <summary>
    ''' Anfragegrund
    ''' </summary>
    Public ReadOnly Property augru As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_augru)
        End Get
    End Property
    ''' <summary>
    ''' Dropdownliste Anfragegrund
    ''' </summary>
    Public ReadOnly Property dropdown_augru As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_dropdown_augru)
        End Get
    End Property
    ''' <summary>
    ''' Werk
    ''' </summary>
    Public ReadOnly Property dwerk As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_dwerk)
        End Get
    End Property
    ''' <summary>
    ''' Dropdownliste Werk
    ''' </summary>
    Public ReadOnly Property dropdown_dwerk As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_dropdown_dwerk)
        End Get
    End Property
    ''' <summary>
    ''' Lieferzeitpunkt
    ''' </summary>
    Public ReadOnly Property gwldt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_gwldt)
        End Get
    End Property
    ''' <summary>
    ''' Lieferzeitpunkt in YYYY-MM-DD
    ''' </summary>
    Public ReadOnly Property gwldtymd As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_gwldtymd)
        End Get
    End Property
    ''' <summary>
    ''' Ablehnungsgrund Anfrage
    ''' </summary>
    Public ReadOnly Property abgru As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_abgru)
        End Get
    End Property
    ''' <summary>
    ''' Dropdownliste Ablehnungsgrund Anfrage
    ''' </summary>
    Public ReadOnly Property dropdown_abgru As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_dropdown_abgru)
        End Get
    End Property
    ''' <summary>
    ''' Vertriebsbelegart
    ''' </summary>
    Public ReadOnly Property auart As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_auart)
        End Get
    End Property
    ''' <summary>
    ''' Anzahl der Positionen
    ''' </summary>
    Public ReadOnly Property poscount As NormeLor.Slot
        Get
            ' This is not computed from the positions slot. The count is whatever ic holds at this
            ' index, and the getter adds no check that the two agree.
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_poscount)
        End Get
    End Property
    ''' <summary>
    ''' Gesamtsumme
    ''' </summary>
    Public ReadOnly Property netwr As NormeLor.Slot
        Get
            ' This is read as stored. No sum over positions and no link to the waerk currency
            ' happens in this class.
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_netwr)
        End Get
    End Property
    ''' <summary>
    ''' Währung in der das Gesamtvolumen ausgedruckt wird.
    ''' </summary>
    Public ReadOnly Property waerk As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_waerk)
        End Get
    End Property
    ''' <summary>
    ''' Suchtext im Substring Modus
    ''' </summary>
    Public ReadOnly Property material_searchtext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_material_searchtext)
        End Get
    End Property
    ''' <summary>
    ''' Suchart - Materialnummer oder Materialbezeichnung
    ''' </summary>
    Public ReadOnly Property material_searchtype As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_material_searchtype)
        End Get
    End Property
    ''' <summary>
    ''' Kommentartext
    ''' </summary>
    Public ReadOnly Property material_searchcomment As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_material_searchcomment)
        End Get
    End Property
    ''' <summary>
    ''' Liste der neuesten Materialinformationen per Suchbegriff
    ''' </summary>
    Public ReadOnly Property materialsearch_updatelevel As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_materialsearch_updatelevel)
        End Get
    End Property
    ''' <summary>
    ''' Sachbearbeiter
    ''' </summary>
    Public ReadOnly Property awahr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_awahr)
        End Get
    End Property
    ''' <summary>
    ''' Welcher Slot ruft die Suchmaske auf
    ''' </summary>
    Public ReadOnly Property calling_screen As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_calling_screen)
        End Get
    End Property
    ''' <summary>
    ''' Input/Ouput für Addon
    ''' </summary>
    Public ReadOnly Property addon As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_addon)
        End Get
    End Property
    ''' <summary>
    ''' Positionstabelle (Output)
    ''' </summary>
    Public ReadOnly Property positions As NormeLor.Slot
        Get
            ' This returns the slot for the whole table in one piece, and row access goes through
            ' the returned Slot.
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_positions)
        End Get
    End Property
    ''' <summary>
    ''' Ergebnis der Materialsuche (Materialstamm-Änderungen)
    ''' </summary>
    Public ReadOnly Property materialsearch As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_materialsearch)
        End Get
    End Property
    ''' <summary>
    ''' Input ddl_contacts
    ''' </summary>
    Public ReadOnly Property contacts_input As NormeLor.Slot
        Get
            ' The input and output for ddl_contacts are two distinct indices. Writing
            ' contacts_input does not by itself change contacts_output through this class.
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_contacts_input)
        End Get
    End Property
    ''' <summary>
    ''' Output ddl_contacts
    ''' </summary>
    Public ReadOnly Property contacts_output As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_contacts_output)
        End Get
    End Property
    ''' <summary>
    ''' Dropdown Contactliste
    ''' </summary>
    Public ReadOnly Property ddl As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_ddl)
        End Get
    End Property
    ''' <summary>
    ''' Input dwerk
    ''' </summary>
    Public ReadOnly Property dwerk_input As NormeLor.Slot
        Get
            ' The same input/output split as the contacts pair applies here, and both are kept
            ' apart from dwerk and dropdown_dwerk.
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_dwerk_input)
        End Get
    End Property
    ''' <summary>
    ''' Output dwerk
    ''' </summary>
    Public ReadOnly Property dwerk_output As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_dwerk_output)
        End Get
    End Property
    ''' <summary>
    ''' Verbindung zum ABAP all_tvagt
    ''' </summary>
    Public ReadOnly Property all_tvagt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_all_tvagt)
        End Get
    End Property
    ''' <summary>
    ''' Verbindung zum ABAP all_t173t
    ''' </summary>
    Public ReadOnly Property all_t173t As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_all_t173t)
        End Get
    End Property
    ''' <summary>
    ''' Verbindung zum ABAP all_t176t
    ''' </summary>
    Public ReadOnly Property all_t176t As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_all_t176t)
        End Get
    End Property
    ''' <summary>
    ''' Verbindung zum ABAP all_tinct (Incoterms)
    ''' </summary>
    Public ReadOnly Property all_tinct As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_all_tinct)
        End Get
    End Property
    ''' <summary>
    ''' Verbindung zum ABAP all_tvzbt (Zahlungsbedingungen)
    ''' </summary>
    Public ReadOnly Property all_tvzbt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_all_tvzbt)
        End Get
    End Property
    ''' <summary>
    ''' Verbindung zum ABAP all_t179 (Produktgruppe)
    ''' </summary>
    Public ReadOnly Property all_t179 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_all_t179)
        End Get
    End Property
    ''' <summary>
    ''' Verbindung zum ABAP all_t179t (Produktgruppe)
    ''' </summary>
    Public ReadOnly Property all_t179t As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_all_t179t)
        End Get
    End Property
    ''' <summary>
    ''' Bidirektionale Schnittstelle für zeilenorientierte Texte aller Art 
    ''' </summary>
    Public ReadOnly Property texts As NormeLor.Slot
        Get
            ' A single slot serves both reading and writing texts, so the same index is used in
            ' both directions.
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_texts)
        End Get
    End Property
#Region "standard service faces"
    ''' <summary>
    ''' Input an RFC/BAPI
    ''' </summary>
    Public ReadOnly Property rfc_input As NormeLor.Slot
        Get
            ' rfc_input and rfc_output are separate slots. This class moves no data between them
            ' and triggers no call.
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_rfc_input)
        End Get
    End Property
    ''' <summary>
    ''' Output von RFC/BAPI
    ''' </summary>
    Public ReadOnly Property rfc_output As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_rfc_output)
        End Get
    End Property
    ''' <summary>
    ''' Componentmessages (completion messages during update)
    ''' </summary>
    Public ReadOnly Property compmsg As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_compmsg)
        End Get
    End Property
    ''' <summary>
    ''' Messageslot for Logs, Status, Fehlermeldungen
    ''' </summary>
    Public ReadOnly Property rfcmessages As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_rfcmessages)
        End Get
    End Property
    ''' <summary>
    ''' Schnittstelle zu Systemdialogen
    ''' </summary>
    Public ReadOnly Property mysapdialog As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerinquiry.slotindex_mysapdialog)
        End Get
    End Property
#End Region
End Class
