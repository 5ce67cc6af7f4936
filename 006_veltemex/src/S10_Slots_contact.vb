''' <summary>
''' Hands out NormeLor.Slot objects for contact fields. Every property calls SlotByIndex on the
''' SmaragdObject given to the constructor, using the index that S10_contact keeps as slotindex_
''' plus the property name. No index is computed or cached here, so each getter uses whatever value
''' S10_contact holds at the moment it runs. All properties are read-only and follow the same
''' one-line pattern, so the class only points at slots. Adding a contact field means adding a
''' getter here alongside the matching index on S10_contact.
''' </summary>
Public Class S10_Slots_contact
    ''' <summary>
    ''' Public and writable: pointing it at another SmaragdObject makes every getter below read that
    ''' object with the same indexes.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject

    ''' <summary>
    ''' The object is stored as passed; Nothing is accepted here and fails only when a getter calls
    ''' SlotByIndex on it.
    ''' </summary>
    Public Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    ''' <summary>
    ''' Each read calls SlotByIndex with the index kept on S10_contact, and this class stores no
    ''' Slot, so repeated reads repeat the call.
    ''' </summary>
    Public ReadOnly Property partner As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_partner)
        End Get
    End Property
    Public ReadOnly Property customer As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_customer)
        End Get
    End Property
    Public ReadOnly Property lastname As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_lastname)
        End Get
    End Property
    Public ReadOnly Property firstname As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_firstname)
        End Get
    End Property
    Public ReadOnly Property title_p As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_title_p)
        End Get
    End Property
    ''' <summary>
    ''' tel1_numbr and tel1_numbr_html are distinct slots with separate indexes, as are telm_numbr
    ''' with telm_numbr_html and fax_number with fax_number_html; this class links none of them.
    ''' </summary>
    Public ReadOnly Property tel1_numbr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_tel1_numbr)
        End Get
    End Property
    Public ReadOnly Property tel1_numbr_html As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_tel1_numbr_html)
        End Get
    End Property
    Public ReadOnly Property telm_numbr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_telm_numbr)
        End Get
    End Property
    Public ReadOnly Property telm_numbr_html As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_telm_numbr_html)
        End Get
    End Property
    Public ReadOnly Property fax_number As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_fax_number)
        End Get
    End Property
    Public ReadOnly Property fax_number_html As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_fax_number_html)
        End Get
    End Property
    ''' <summary>
    ''' Square brackets escape the Visual Basic keyword Function so the property can be named
    ''' function; the index it reads is S10_contact.slotindex_function, written without brackets.
    ''' </summary>
    Public ReadOnly Property [function] As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_function)
        End Get
    End Property
    Public ReadOnly Property email As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_email)
        End Get
    End Property
    Public ReadOnly Property parau As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_parau)
        End Get
    End Property
    ''' <summary>
    ''' active and valid are separate slots, each with its own index.
    ''' </summary>
    Public ReadOnly Property active As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_active)
        End Get
    End Property
    Public ReadOnly Property valid As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_valid)
        End Get
    End Property
    Public ReadOnly Property attendee As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_attendee)
        End Get
    End Property
    ''' <summary>
    ''' pavip, abtnr, pafkt, parvo and famst each have an _all counterpart further down, with a
    ''' separate index.
    ''' </summary>
    Public ReadOnly Property pavip As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_pavip)
        End Get
    End Property
    Public ReadOnly Property abtnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_abtnr)
        End Get
    End Property
    Public ReadOnly Property pafkt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_pafkt)
        End Get
    End Property
    Public ReadOnly Property parvo As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_parvo)
        End Get
    End Property
    ''' <summary>
    ''' gbdat and gbdatymd are two separate slots, and this class does no conversion between them.
    ''' </summary>
    Public ReadOnly Property gbdat As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_gbdat)
        End Get
    End Property
    Public ReadOnly Property gbdatymd As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_gbdatymd)
        End Get
    End Property
    Public ReadOnly Property famst As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_famst)
        End Get
    End Property
    ''' <summary>
    ''' langu and langu_text are separate slots, and langu_all further down is a third.
    ''' </summary>
    Public ReadOnly Property langu As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_langu)
        End Get
    End Property
    Public ReadOnly Property langu_text As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_langu_text)
        End Get
    End Property
    ''' <summary>
    ''' title is separate from title_p above and title_all below, each with its own index.
    ''' </summary>
    Public ReadOnly Property title As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_title)
        End Get
    End Property
    Public ReadOnly Property parnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_parnr)
        End Get
    End Property
    ''' <summary>
    ''' Twenty-eight slots follow one pattern: mo, di, mi, do, fr, sa and so, each with ab1, bi1,
    ''' ab2 and bi2. Every one reads its own index, so adding or removing one means changing
    ''' S10_contact as well.
    ''' </summary>
    Public ReadOnly Property moab1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_moab1)
        End Get
    End Property
    Public ReadOnly Property mobi1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_mobi1)
        End Get
    End Property
    Public ReadOnly Property moab2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_moab2)
        End Get
    End Property
    Public ReadOnly Property mobi2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_mobi2)
        End Get
    End Property
    Public ReadOnly Property diab1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_diab1)
        End Get
    End Property
    Public ReadOnly Property dibi1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_dibi1)
        End Get
    End Property
    Public ReadOnly Property diab2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_diab2)
        End Get
    End Property
    Public ReadOnly Property dibi2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_dibi2)
        End Get
    End Property
    Public ReadOnly Property miab1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_miab1)
        End Get
    End Property
    Public ReadOnly Property mibi1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_mibi1)
        End Get
    End Property
    Public ReadOnly Property miab2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_miab2)
        End Get
    End Property
    Public ReadOnly Property mibi2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_mibi2)
        End Get
    End Property
    Public ReadOnly Property doab1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_doab1)
        End Get
    End Property
    Public ReadOnly Property dobi1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_dobi1)
        End Get
    End Property
    Public ReadOnly Property doab2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_doab2)
        End Get
    End Property
    Public ReadOnly Property dobi2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_dobi2)
        End Get
    End Property
    Public ReadOnly Property frab1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_frab1)
        End Get
    End Property
    Public ReadOnly Property frbi1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_frbi1)
        End Get
    End Property
    Public ReadOnly Property frab2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_frab2)
        End Get
    End Property
    Public ReadOnly Property frbi2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_frbi2)
        End Get
    End Property
    Public ReadOnly Property saab1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_saab1)
        End Get
    End Property
    Public ReadOnly Property sabi1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_sabi1)
        End Get
    End Property
    Public ReadOnly Property saab2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_saab2)
        End Get
    End Property
    Public ReadOnly Property sabi2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_sabi2)
        End Get
    End Property
    Public ReadOnly Property soab1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_soab1)
        End Get
    End Property
    Public ReadOnly Property sobi1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_sobi1)
        End Get
    End Property
    Public ReadOnly Property soab2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_soab2)
        End Get
    End Property
    Public ReadOnly Property sobi2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_sobi2)
        End Get
    End Property
    ''' <summary>
    ''' The classification slots and atnamlist are plain Slot getters like the rest; this class
    ''' neither builds nor parses their content.
    ''' </summary>
    Public ReadOnly Property classification_html As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_classification_html)
        End Get
    End Property
    Public ReadOnly Property classification_input_html As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_classification_input_html)
        End Get
    End Property
    Public ReadOnly Property atnamlist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_atnamlist)
        End Get
    End Property
    Public ReadOnly Property classification_values As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_classification_values)
        End Get
    End Property
    ''' <summary>
    ''' fullname, linktel and linkemail are read as their own slots; nothing here derives them from
    ''' lastname, firstname, tel1_numbr or email.
    ''' </summary>
    Public ReadOnly Property fullname As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_fullname)
        End Get
    End Property
    Public ReadOnly Property linktel As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_linktel)
        End Get
    End Property
    Public ReadOnly Property linkemail As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_linkemail)
        End Get
    End Property
    Public ReadOnly Property department As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_department)
        End Get
    End Property
    ''' <summary>
    ''' texts, visits and rfcmessages come back as NormeLor.Slot like every other property here;
    ''' unlike S10_contacttext, this class offers no Folder-typed access.
    ''' </summary>
    Public ReadOnly Property texts As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_texts)
        End Get
    End Property
    Public ReadOnly Property visits As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_visits)
        End Get
    End Property
    Public ReadOnly Property rfcmessages As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_rfcmessages)
        End Get
    End Property
    ''' <summary>
    ''' mys10cis, ddl and lfunction each read their own index on S10_contact.
    ''' </summary>
    Public ReadOnly Property mys10cis As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_mys10cis)
        End Get
    End Property
    Public ReadOnly Property ddl As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_ddl)
        End Get
    End Property
    Public ReadOnly Property lfunction As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_lfunction)
        End Get
    End Property
    ''' <summary>
    ''' rfc_input and rfc_output are two slots with two indexes, and this class does not connect
    ''' them.
    ''' </summary>
    Public ReadOnly Property rfc_input As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_rfc_input)
        End Get
    End Property
    Public ReadOnly Property rfc_output As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_rfc_output)
        End Get
    End Property
    ''' <summary>
    ''' mysapdialog and cvtexts follow the same one-call pattern on their own indexes.
    ''' </summary>
    Public ReadOnly Property mysapdialog As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_mysapdialog)
        End Get
    End Property
    Public ReadOnly Property cvtexts As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_cvtexts)
        End Get
    End Property
    ''' <summary>
    ''' Nine slots carry an _all suffix. Seven pair by name with an unsuffixed slot above, such as
    ''' pavip_all with pavip, yet each has its own index; nmail_all and tdidx_all have no unsuffixed
    ''' counterpart in this class.
    ''' </summary>
    Public ReadOnly Property pavip_all As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_pavip_all)
        End Get
    End Property
    Public ReadOnly Property abtnr_all As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_abtnr_all)
        End Get
    End Property
    Public ReadOnly Property pafkt_all As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_pafkt_all)
        End Get
    End Property
    Public ReadOnly Property parvo_all As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_parvo_all)
        End Get
    End Property
    Public ReadOnly Property famst_all As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_famst_all)
        End Get
    End Property
    Public ReadOnly Property nmail_all As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_nmail_all)
        End Get
    End Property
    Public ReadOnly Property langu_all As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_langu_all)
        End Get
    End Property
    Public ReadOnly Property title_all As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_title_all)
        End Get
    End Property
    ''' <summary>
    ''' This is the last getter; the class itself has no method that writes to ic.
    ''' </summary>
    Public ReadOnly Property tdidx_all As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contact.slotindex_tdidx_all)
        End Get
    End Property

End Class
