''' <summary>
''' Typed wrapper over one knvk record. Each property maps to a backend field by an index held in
''' shared fields. It exposes strings, two dates and one object reference, and no property validates
''' or transforms the value it passes on.
''' </summary>
Public Class S10_knvk
    Inherits NormeLor.Any

    ''' <summary>
    ''' Takes no arguments, and ic, which every property and Slot() dereference, is not assigned
    ''' anywhere in this class, so it has to be in place before any of them is used. Creating more
    ''' instances repeats no name lookup; the shared indices are filled only when some instance
    ''' calls Initialize_slotindex, and creating an instance afterwards does not reset them.
    ''' </summary>
    Public Sub New()
        ' Only the class name is set here. Slot indices are not resolved by the constructor, so
        ' Initialize_slotindex has to be called separately before the properties reach the right
        ' fields.
        S10classname = "knvk"
    End Sub
    ''' <summary>
    ''' Resolves every field name to its slot index once and stores it in shared fields, so a single
    ''' call serves all instances. Until it runs, every index keeps the Integer default of 0, and
    ''' every property below reads and writes slot 0 instead of its own field.
    ''' </summary>
    Public Sub Initialize_slotindex()
        ' The quoted names must match the backend field names exactly. Renaming a property does
        ' not change which field it is bound to; only these strings do.
        slotindex_parnr = ic.IndexByName("parnr")
        ' Each assignment stands alone, so the order of these lines does not matter; what matters
        ' is that every shared index gets one. Until then all indices are 0, so writing kunnr and
        ' then reading name1 returns the kunnr value, because both properties address slot 0 on
        ' the same ic.
        slotindex_kunnr = ic.IndexByName("kunnr")
        ' Nothing here checks that the results are distinct. If two names came back with the same
        ' index, the two typed properties and their two handles would all read and write one slot,
        ' and a write through either property would show up in both.
        slotindex_namev = ic.IndexByName("namev")
        ' Every lookup runs on the calling instance's ic, so that ic has to be set before the
        ' call. Because the targets are shared, the indices taken from this one object are then
        ' applied to the ic of every other instance and to every S10_Slots_knvk as well.
        slotindex_name1 = ic.IndexByName("name1")
        slotindex_ort01 = ic.IndexByName("ort01")
        slotindex_adrnd = ic.IndexByName("adrnd")
        slotindex_adrnp = ic.IndexByName("adrnp")
        slotindex_abtpa = ic.IndexByName("abtpa")
        slotindex_abtnr = ic.IndexByName("abtnr")
        slotindex_telf1 = ic.IndexByName("telf1")
        slotindex_anred = ic.IndexByName("anred")
        slotindex_pafkt = ic.IndexByName("pafkt")
        slotindex_parvo = ic.IndexByName("parvo")
        slotindex_pavip = ic.IndexByName("pavip")
        slotindex_parge = ic.IndexByName("parge")
        slotindex_parla = ic.IndexByName("parla")
        ' gbdat is resolved by the same IndexByName call as the text fields around it. The index
        ' carries no type; only the property decides, by calling DateByIndex, that this slot is
        ' handled as a Date.
        slotindex_gbdat = ic.IndexByName("gbdat")
        slotindex_parau = ic.IndexByName("parau")
        slotindex_moab1 = ic.IndexByName("moab1")
        slotindex_mobi1 = ic.IndexByName("mobi1")
        slotindex_moab2 = ic.IndexByName("moab2")
        slotindex_mobi2 = ic.IndexByName("mobi2")
        slotindex_diab1 = ic.IndexByName("diab1")
        slotindex_dibi1 = ic.IndexByName("dibi1")
        slotindex_diab2 = ic.IndexByName("diab2")
        slotindex_dibi2 = ic.IndexByName("dibi2")
        slotindex_miab1 = ic.IndexByName("miab1")
        slotindex_mibi1 = ic.IndexByName("mibi1")
        slotindex_miab2 = ic.IndexByName("miab2")
        slotindex_mibi2 = ic.IndexByName("mibi2")
        slotindex_doab1 = ic.IndexByName("doab1")
        slotindex_dobi1 = ic.IndexByName("dobi1")
        slotindex_doab2 = ic.IndexByName("doab2")
        slotindex_dobi2 = ic.IndexByName("dobi2")
        slotindex_frab1 = ic.IndexByName("frab1")
        slotindex_frbi1 = ic.IndexByName("frbi1")
        slotindex_frab2 = ic.IndexByName("frab2")
        slotindex_frbi2 = ic.IndexByName("frbi2")
        slotindex_saab1 = ic.IndexByName("saab1")
        slotindex_sabi1 = ic.IndexByName("sabi1")
        slotindex_saab2 = ic.IndexByName("saab2")
        slotindex_sabi2 = ic.IndexByName("sabi2")
        slotindex_soab1 = ic.IndexByName("soab1")
        slotindex_sobi1 = ic.IndexByName("sobi1")
        slotindex_soab2 = ic.IndexByName("soab2")
        slotindex_sobi2 = ic.IndexByName("sobi2")
        slotindex_sortl = ic.IndexByName("sortl")
        slotindex_famst = ic.IndexByName("famst")
        slotindex_spnam = ic.IndexByName("spnam")
        slotindex_titel_ap = ic.IndexByName("titel_ap")
        ' erdat, the second Date field, is resolved in the same way. Its handle in S10_Slots_knvk
        ' uses this same index, so a date binding and the typed erdat property meet in one slot.
        slotindex_erdat = ic.IndexByName("erdat")
        slotindex_ernam = ic.IndexByName("ernam")
        slotindex_duefl = ic.IndexByName("duefl")
        slotindex_lifnr = ic.IndexByName("lifnr")
        slotindex_loevm = ic.IndexByName("loevm")
        slotindex_kzherk = ic.IndexByName("kzherk")
        ' adrnp_2 gets its own lookup, so it can resolve to a different index than adrnp.
        slotindex_adrnp_2 = ic.IndexByName("adrnp_2")
        slotindex_prsnr = ic.IndexByName("prsnr")
        slotindex_fax_number = ic.IndexByName("fax_number")
        slotindex_email = ic.IndexByName("email")
        ' telm_numbr and telm_numbr_html are looked up separately, each by its full name, so the
        ' suffix alone makes them two fields with two indices here.
        slotindex_telm_numbr = ic.IndexByName("telm_numbr")
        slotindex_telm_numbr_html = ic.IndexByName("telm_numbr_html")
        slotindex_tel1_numbr_html = ic.IndexByName("tel1_numbr_html")
        ' mys10cis is the one object-valued field, yet its index comes from the same lookup as the
        ' strings; only its getter and setter differ, by calling ObjectByIndex with it.
        slotindex_mys10cis = ic.IndexByName("mys10cis")
        ' The two _text fields are looked up under their own exact names, not worked out from
        ' parge or parla, so each needs its own entry under that name for its property and handle
        ' to reach it.
        slotindex_parge_text = ic.IndexByName("parge_text")
        ' With this line there are 66 lookups, one for each shared index and for each property in
        ' both classes. A field added later needs a lookup here, a shared index, a typed property
        ' and a handle; if the lookup line is left out, the code still compiles and that index
        ' stays 0, so the new property reads and writes slot 0.
        slotindex_parla_text = ic.IndexByName("parla_text")
    End Sub
    ''' <summary>
    ''' These are shared, so all instances use one index table. Each call of Initialize_slotindex
    ''' overwrites all of them with the lookups made on the calling instance's ic.
    ''' </summary>
    Friend Shared slotindex_parnr As Integer
    ''' <summary>
    ''' Friend access lets any code in this assembly read or overwrite an index. S10_Slots_knvk
    ''' reads these fields on every access, so changing one redirects both the typed property and
    ''' the matching handle from their next call on.
    ''' </summary>
    Friend Shared slotindex_kunnr As Integer
    Friend Shared slotindex_namev As Integer
    Friend Shared slotindex_name1 As Integer
    Friend Shared slotindex_ort01 As Integer
    Friend Shared slotindex_adrnd As Integer
    Friend Shared slotindex_adrnp As Integer
    Friend Shared slotindex_abtpa As Integer
    Friend Shared slotindex_abtnr As Integer
    Friend Shared slotindex_telf1 As Integer
    Friend Shared slotindex_anred As Integer
    Friend Shared slotindex_pafkt As Integer
    Friend Shared slotindex_parvo As Integer
    Friend Shared slotindex_pavip As Integer
    Friend Shared slotindex_parge As Integer
    Friend Shared slotindex_parla As Integer
    Friend Shared slotindex_gbdat As Integer
    Friend Shared slotindex_parau As Integer
    Friend Shared slotindex_moab1 As Integer
    Friend Shared slotindex_mobi1 As Integer
    Friend Shared slotindex_moab2 As Integer
    Friend Shared slotindex_mobi2 As Integer
    Friend Shared slotindex_diab1 As Integer
    Friend Shared slotindex_dibi1 As Integer
    Friend Shared slotindex_diab2 As Integer
    Friend Shared slotindex_dibi2 As Integer
    Friend Shared slotindex_miab1 As Integer
    Friend Shared slotindex_mibi1 As Integer
    Friend Shared slotindex_miab2 As Integer
    Friend Shared slotindex_mibi2 As Integer
    Friend Shared slotindex_doab1 As Integer
    Friend Shared slotindex_dobi1 As Integer
    Friend Shared slotindex_doab2 As Integer
    Friend Shared slotindex_dobi2 As Integer
    Friend Shared slotindex_frab1 As Integer
    Friend Shared slotindex_frbi1 As Integer
    Friend Shared slotindex_frab2 As Integer
    Friend Shared slotindex_frbi2 As Integer
    Friend Shared slotindex_saab1 As Integer
    Friend Shared slotindex_sabi1 As Integer
    Friend Shared slotindex_saab2 As Integer
    Friend Shared slotindex_sabi2 As Integer
    Friend Shared slotindex_soab1 As Integer
    Friend Shared slotindex_sobi1 As Integer
    Friend Shared slotindex_soab2 As Integer
    Friend Shared slotindex_sobi2 As Integer
    Friend Shared slotindex_sortl As Integer
    Friend Shared slotindex_famst As Integer
    Friend Shared slotindex_spnam As Integer
    Friend Shared slotindex_titel_ap As Integer
    Friend Shared slotindex_erdat As Integer
    Friend Shared slotindex_ernam As Integer
    Friend Shared slotindex_duefl As Integer
    Friend Shared slotindex_lifnr As Integer
    Friend Shared slotindex_loevm As Integer
    Friend Shared slotindex_kzherk As Integer
    Friend Shared slotindex_adrnp_2 As Integer
    Friend Shared slotindex_prsnr As Integer
    Friend Shared slotindex_fax_number As Integer
    Friend Shared slotindex_email As Integer
    Friend Shared slotindex_telm_numbr As Integer
    Friend Shared slotindex_telm_numbr_html As Integer
    Friend Shared slotindex_tel1_numbr_html As Integer
    Friend Shared slotindex_mys10cis As Integer
    Friend Shared slotindex_parge_text As Integer
    ''' <summary>
    ''' The last of the 66 indices. Each is an Integer starting at 0 and nothing in this code resets
    ''' it, so after the first Initialize_slotindex the values stay as they are until the next call
    ''' replaces them.
    ''' </summary>
    Friend Shared slotindex_parla_text As Integer
    ''' <summary>
    ''' Every property reads and writes straight through ic by its shared index and keeps nothing of
    ''' its own. A read always goes back to ic, so a change made through a slot handle or another
    ''' wrapper on the same ic shows up on the next read.
    ''' </summary>
    Public Property parnr As String
        Get
            ' Returns StringByIndex's result as it comes. No trimming, default value or null
            ' handling is added, so an empty or unset field reaches the caller in whatever form
            ' that call gives it.
            Return ic.StringByIndex(slotindex_parnr)
        End Get
        Set(value As String)
            ' The value is passed on unchanged, Nothing and empty strings included. No length,
            ' format or emptiness check is made in this class, so any rejection of a value can
            ' only come from StringByIndex.
            ic.StringByIndex(slotindex_parnr) = value
        End Set
    End Property
    Public Property kunnr As String
        Get
            ' Reading a property twice calls ic twice. A caller that needs one consistent value
            ' while other code may write the same slot should read it once into a local.
            Return ic.StringByIndex(slotindex_kunnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kunnr) = value
        End Set
    End Property
    Public Property namev As String
        Get
            Return ic.StringByIndex(slotindex_namev)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_namev) = value
        End Set
    End Property
    Public Property name1 As String
        Get
            Return ic.StringByIndex(slotindex_name1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_name1) = value
        End Set
    End Property
    Public Property ort01 As String
        Get
            Return ic.StringByIndex(slotindex_ort01)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_ort01) = value
        End Set
    End Property
    Public Property adrnd As String
        Get
            Return ic.StringByIndex(slotindex_adrnd)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_adrnd) = value
        End Set
    End Property
    Public Property adrnp As String
        Get
            Return ic.StringByIndex(slotindex_adrnp)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_adrnp) = value
        End Set
    End Property
    Public Property abtpa As String
        Get
            Return ic.StringByIndex(slotindex_abtpa)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_abtpa) = value
        End Set
    End Property
    Public Property abtnr As String
        Get
            Return ic.StringByIndex(slotindex_abtnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_abtnr) = value
        End Set
    End Property
    Public Property telf1 As String
        Get
            Return ic.StringByIndex(slotindex_telf1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_telf1) = value
        End Set
    End Property
    Public Property anred As String
        Get
            Return ic.StringByIndex(slotindex_anred)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_anred) = value
        End Set
    End Property
    Public Property pafkt As String
        Get
            Return ic.StringByIndex(slotindex_pafkt)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_pafkt) = value
        End Set
    End Property
    Public Property parvo As String
        Get
            Return ic.StringByIndex(slotindex_parvo)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_parvo) = value
        End Set
    End Property
    Public Property pavip As String
        Get
            Return ic.StringByIndex(slotindex_pavip)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_pavip) = value
        End Set
    End Property
    Public Property parge As String
        Get
            ' Returns only the parge slot. The matching text sits behind parge_text, read through
            ' its own property and index, so code that shows both has to read both; nothing here
            ' looks the text up from this value.
            Return ic.StringByIndex(slotindex_parge)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_parge) = value
        End Set
    End Property
    Public Property parla As String
        Get
            Return ic.StringByIndex(slotindex_parla)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_parla) = value
        End Set
    End Property
    ''' <summary>
    ''' gbdat is read and written through DateByIndex, not as a string. It and erdat are the only
    ''' Date fields in this record.
    ''' </summary>
    Public Property gbdat As Date
        Get
            ' Date is a value type, so this getter never returns Nothing; an unset field can only
            ' reach the caller as some Date value, and by its type alone it cannot be told apart
            ' from a stored one.
            Return ic.DateByIndex(slotindex_gbdat)
        End Get
        Set(value As Date)
            ' Assigning Nothing to gbdat gives the Date default, Date.MinValue, so that value and
            ' not Nothing is what DateByIndex receives; whether it counts as empty is decided by
            ' DateByIndex, not here.
            ic.DateByIndex(slotindex_gbdat) = value
        End Set
    End Property
    Public Property parau As String
        Get
            Return ic.StringByIndex(slotindex_parau)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_parau) = value
        End Set
    End Property
    ''' <summary>
    ''' The weekday fields come in groups of four with the same prefix: ab1, bi1, ab2, bi2. All are
    ''' plain strings. This class neither parses them nor checks that a pair is complete or in
    ''' order, and no rule between them is enforced here.
    ''' </summary>
    Public Property moab1 As String
        Get
            ' The seven prefixes mo, di, mi, do, fr, sa and so each carry the same four suffixes,
            ' giving 28 properties. Each reads and writes only its own index, so setting moab1
            ' leaves mobi1, moab2 and mobi2 as they were.
            Return ic.StringByIndex(slotindex_moab1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_moab1) = value
        End Set
    End Property
    Public Property mobi1 As String
        Get
            Return ic.StringByIndex(slotindex_mobi1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mobi1) = value
        End Set
    End Property
    Public Property moab2 As String
        Get
            Return ic.StringByIndex(slotindex_moab2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_moab2) = value
        End Set
    End Property
    Public Property mobi2 As String
        Get
            Return ic.StringByIndex(slotindex_mobi2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mobi2) = value
        End Set
    End Property
    Public Property diab1 As String
        Get
            Return ic.StringByIndex(slotindex_diab1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_diab1) = value
        End Set
    End Property
    Public Property dibi1 As String
        Get
            Return ic.StringByIndex(slotindex_dibi1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dibi1) = value
        End Set
    End Property
    Public Property diab2 As String
        Get
            Return ic.StringByIndex(slotindex_diab2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_diab2) = value
        End Set
    End Property
    Public Property dibi2 As String
        Get
            Return ic.StringByIndex(slotindex_dibi2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dibi2) = value
        End Set
    End Property
    Public Property miab1 As String
        Get
            Return ic.StringByIndex(slotindex_miab1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_miab1) = value
        End Set
    End Property
    Public Property mibi1 As String
        Get
            Return ic.StringByIndex(slotindex_mibi1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mibi1) = value
        End Set
    End Property
    Public Property miab2 As String
        Get
            Return ic.StringByIndex(slotindex_miab2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_miab2) = value
        End Set
    End Property
    Public Property mibi2 As String
        Get
            Return ic.StringByIndex(slotindex_mibi2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mibi2) = value
        End Set
    End Property
    Public Property doab1 As String
        Get
            Return ic.StringByIndex(slotindex_doab1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_doab1) = value
        End Set
    End Property
    Public Property dobi1 As String
        Get
            Return ic.StringByIndex(slotindex_dobi1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dobi1) = value
        End Set
    End Property
    Public Property doab2 As String
        Get
            Return ic.StringByIndex(slotindex_doab2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_doab2) = value
        End Set
    End Property
    Public Property dobi2 As String
        Get
            Return ic.StringByIndex(slotindex_dobi2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dobi2) = value
        End Set
    End Property
    Public Property frab1 As String
        Get
            Return ic.StringByIndex(slotindex_frab1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_frab1) = value
        End Set
    End Property
    Public Property frbi1 As String
        Get
            Return ic.StringByIndex(slotindex_frbi1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_frbi1) = value
        End Set
    End Property
    Public Property frab2 As String
        Get
            Return ic.StringByIndex(slotindex_frab2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_frab2) = value
        End Set
    End Property
    Public Property frbi2 As String
        Get
            Return ic.StringByIndex(slotindex_frbi2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_frbi2) = value
        End Set
    End Property
    Public Property saab1 As String
        Get
            Return ic.StringByIndex(slotindex_saab1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_saab1) = value
        End Set
    End Property
    Public Property sabi1 As String
        Get
            Return ic.StringByIndex(slotindex_sabi1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_sabi1) = value
        End Set
    End Property
    Public Property saab2 As String
        Get
            Return ic.StringByIndex(slotindex_saab2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_saab2) = value
        End Set
    End Property
    Public Property sabi2 As String
        Get
            Return ic.StringByIndex(slotindex_sabi2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_sabi2) = value
        End Set
    End Property
    Public Property soab1 As String
        Get
            Return ic.StringByIndex(slotindex_soab1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_soab1) = value
        End Set
    End Property
    Public Property sobi1 As String
        Get
            Return ic.StringByIndex(slotindex_sobi1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_sobi1) = value
        End Set
    End Property
    Public Property soab2 As String
        Get
            Return ic.StringByIndex(slotindex_soab2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_soab2) = value
        End Set
    End Property
    Public Property sobi2 As String
        Get
            Return ic.StringByIndex(slotindex_sobi2)
        End Get
        Set(value As String)
            ' This ends the 28 weekday properties. A caller filling all four values of one prefix
            ' makes four separate writes; no member here sets them together or in one step.
            ic.StringByIndex(slotindex_sobi2) = value
        End Set
    End Property
    Public Property sortl As String
        Get
            Return ic.StringByIndex(slotindex_sortl)
        End Get
        Set(value As String)
            ' The write is handed on within this call; this class queues or batches nothing, so
            ' the next read asks ic again rather than any pending copy held here.
            ic.StringByIndex(slotindex_sortl) = value
        End Set
    End Property
    Public Property famst As String
        Get
            Return ic.StringByIndex(slotindex_famst)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_famst) = value
        End Set
    End Property
    Public Property spnam As String
        Get
            Return ic.StringByIndex(slotindex_spnam)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_spnam) = value
        End Set
    End Property
    Public Property titel_ap As String
        Get
            Return ic.StringByIndex(slotindex_titel_ap)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_titel_ap) = value
        End Set
    End Property
    ''' <summary>
    ''' Read through DateByIndex like gbdat; every other text field here goes through StringByIndex.
    ''' </summary>
    Public Property erdat As Date
        Get
            Return ic.DateByIndex(slotindex_erdat)
        End Get
        Set(value As Date)
            ' As with gbdat, assigning Nothing here passes the Date default to DateByIndex, not
            ' Nothing.
            ic.DateByIndex(slotindex_erdat) = value
        End Set
    End Property
    Public Property ernam As String
        Get
            Return ic.StringByIndex(slotindex_ernam)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_ernam) = value
        End Set
    End Property
    Public Property duefl As String
        Get
            Return ic.StringByIndex(slotindex_duefl)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_duefl) = value
        End Set
    End Property
    Public Property lifnr As String
        Get
            Return ic.StringByIndex(slotindex_lifnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_lifnr) = value
        End Set
    End Property
    Public Property loevm As String
        Get
            Return ic.StringByIndex(slotindex_loevm)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_loevm) = value
        End Set
    End Property
    Public Property kzherk As String
        Get
            Return ic.StringByIndex(slotindex_kzherk)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kzherk) = value
        End Set
    End Property
    ''' <summary>
    ''' adrnp_2 has its own slot index, separate from adrnp, so writing one does not change the
    ''' other here.
    ''' </summary>
    Public Property adrnp_2 As String
        Get
            Return ic.StringByIndex(slotindex_adrnp_2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_adrnp_2) = value
        End Set
    End Property
    Public Property prsnr As String
        Get
            Return ic.StringByIndex(slotindex_prsnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_prsnr) = value
        End Set
    End Property
    Public Property fax_number As String
        Get
            Return ic.StringByIndex(slotindex_fax_number)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_fax_number) = value
        End Set
    End Property
    Public Property email As String
        Get
            Return ic.StringByIndex(slotindex_email)
        End Get
        Set(value As String)
            ' Worked trace: if slotindex_email were 40, email = value calls ic.StringByIndex(40) =
            ' value, and the email handle in S10_Slots_knvk comes from ic.SlotByIndex(40), so the
            ' typed property and the handle address one field of one ic.
            ic.StringByIndex(slotindex_email) = value
        End Set
    End Property
    Public Property telm_numbr As String
        Get
            Return ic.StringByIndex(slotindex_telm_numbr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_telm_numbr) = value
        End Set
    End Property
    ''' <summary>
    ''' The _html fields are slots separate from telm_numbr and telf1. Nothing here derives one from
    ''' the other, so setting telm_numbr leaves telm_numbr_html as it was.
    ''' </summary>
    Public Property telm_numbr_html As String
        Get
            Return ic.StringByIndex(slotindex_telm_numbr_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_telm_numbr_html) = value
        End Set
    End Property
    ''' <summary>
    ''' Like telm_numbr_html, this is its own slot and is not computed from telf1 in this class.
    ''' </summary>
    Public Property tel1_numbr_html As String
        Get
            Return ic.StringByIndex(slotindex_tel1_numbr_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_tel1_numbr_html) = value
        End Set
    End Property
    ''' <summary>
    ''' Unlike the string and date fields, this one holds an object. The getter returns
    ''' ObjectByIndex's result typed as veltemex.
    ''' </summary>
    Public Property mys10cis As veltemex
        Get
            ' ObjectByIndex's result is returned as veltemex. A slot holding Nothing comes back as
            ' Nothing, so callers need to check before using the object.
            Return ic.ObjectByIndex(slotindex_mys10cis)
        End Get
        Set(value As veltemex)
            ' The reference is handed to ObjectByIndex as given; Nothing is passed on as Nothing,
            ' and the object's contents are not examined here.
            ic.ObjectByIndex(slotindex_mys10cis) = value
        End Set
    End Property
    ''' <summary>
    ''' parge_text is a slot separate from parge, and this class does not keep the two in step.
    ''' After parge is set, parge_text may still hold text that went with the earlier value.
    ''' </summary>
    Public Property parge_text As String
        Get
            Return ic.StringByIndex(slotindex_parge_text)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_parge_text) = value
        End Set
    End Property
    ''' <summary>
    ''' parla and parla_text follow the same pairing, and each is written independently.
    ''' </summary>
    Public Property parla_text As String
        Get
            Return ic.StringByIndex(slotindex_parla_text)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_parla_text) = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a new S10_Slots_knvk on every call, bound to the same ic. Two calls give distinct
    ''' wrapper objects over the same slots, so keep one when many handles are needed.
    ''' </summary>
    Public Function Slot() As S10_Slots_knvk
        ' The view receives the ic this wrapper holds at the moment of the call, so both then
        ' reach the same fields. Its handles still take their indices from the shared fields on
        ' every access, not from a copy made now.
        Return New S10_Slots_knvk(ic)
    End Function

End Class
''' <summary>
''' Slot-handle view of S10_knvk. Each property returns the NormeLor.Slot for one field instead of its
''' value, for binding. It holds only ic and reads S10_knvk's shared indices on every access, so it
''' also needs Initialize_slotindex to have run.
''' </summary>
Public Class S10_Slots_knvk
    ''' <summary>
    ''' Public and writable, so it can be replaced after construction. Every handle property reads
    ''' this field at access time, so replacing it sends all later handles to the new object, while
    ''' handles already taken stay with the old one.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject

    ''' <summary>
    ''' myic is not checked. The handles come from whatever object is passed, and the indices from
    ''' S10_knvk are applied to it whatever its class.
    ''' </summary>
    Public Sub New(myic As NormeLor.SmaragdObject)
        ' A Nothing argument is stored as it is, so the failure shows up at the first handle
        ' access rather than here.
        ic = myic
    End Sub
    ''' <summary>
    ''' Each handle is fetched anew from ic on every access; this wrapper caches nothing.
    ''' </summary>
    Public ReadOnly Property parnr As NormeLor.Slot
        Get
            ' The index is read from S10_knvk at call time. A handle fetched before
            ' Initialize_slotindex came from slot 0 and stays that slot's handle; a later call of
            ' Initialize_slotindex does not redirect handles already returned.
            Return ic.SlotByIndex(S10_knvk.slotindex_parnr)
        End Get
    End Property
    Public ReadOnly Property kunnr As NormeLor.Slot
        Get
            ' Same pattern as parnr: one shared index and one SlotByIndex call, so this handle and
            ' S10_knvk.kunnr always use the same index.
            Return ic.SlotByIndex(S10_knvk.slotindex_kunnr)
        End Get
    End Property
    Public ReadOnly Property namev As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_namev)
        End Get
    End Property
    Public ReadOnly Property name1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_name1)
        End Get
    End Property
    Public ReadOnly Property ort01 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_ort01)
        End Get
    End Property
    Public ReadOnly Property adrnd As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_adrnd)
        End Get
    End Property
    Public ReadOnly Property adrnp As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_adrnp)
        End Get
    End Property
    Public ReadOnly Property abtpa As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_abtpa)
        End Get
    End Property
    Public ReadOnly Property abtnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_abtnr)
        End Get
    End Property
    Public ReadOnly Property telf1 As NormeLor.Slot
        Get
            ' telf1 and tel1_numbr_html each have a handle of their own; binding this one leaves
            ' the _html slot unbound, and this class copies nothing from one into the other.
            Return ic.SlotByIndex(S10_knvk.slotindex_telf1)
        End Get
    End Property
    Public ReadOnly Property anred As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_anred)
        End Get
    End Property
    Public ReadOnly Property pafkt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_pafkt)
        End Get
    End Property
    Public ReadOnly Property parvo As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_parvo)
        End Get
    End Property
    Public ReadOnly Property pavip As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_pavip)
        End Get
    End Property
    Public ReadOnly Property parge As NormeLor.Slot
        Get
            ' This handle covers parge only; binding parge_text needs its own handle, found
            ' further down, since the two slots have separate indices.
            Return ic.SlotByIndex(S10_knvk.slotindex_parge)
        End Get
    End Property
    Public ReadOnly Property parla As NormeLor.Slot
        Get
            ' As with parge, binding parla does not bind parla_text; that field has its own handle
            ' at the end of this class.
            Return ic.SlotByIndex(S10_knvk.slotindex_parla)
        End Get
    End Property
    ''' <summary>
    ''' This handle refers to a Date field, which the typed gbdat property on S10_knvk reads through
    ''' DateByIndex, so bind it where a date is expected.
    ''' </summary>
    Public ReadOnly Property gbdat As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_gbdat)
        End Get
    End Property
    Public ReadOnly Property parau As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_parau)
        End Get
    End Property
    Public ReadOnly Property moab1 As NormeLor.Slot
        Get
            ' The 28 weekday handles mirror the seven-prefix, four-suffix layout of the typed
            ' properties, one handle per field, with no grouping by prefix.
            Return ic.SlotByIndex(S10_knvk.slotindex_moab1)
        End Get
    End Property
    Public ReadOnly Property mobi1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_mobi1)
        End Get
    End Property
    Public ReadOnly Property moab2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_moab2)
        End Get
    End Property
    Public ReadOnly Property mobi2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_mobi2)
        End Get
    End Property
    Public ReadOnly Property diab1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_diab1)
        End Get
    End Property
    Public ReadOnly Property dibi1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_dibi1)
        End Get
    End Property
    Public ReadOnly Property diab2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_diab2)
        End Get
    End Property
    Public ReadOnly Property dibi2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_dibi2)
        End Get
    End Property
    Public ReadOnly Property miab1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_miab1)
        End Get
    End Property
    Public ReadOnly Property mibi1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_mibi1)
        End Get
    End Property
    Public ReadOnly Property miab2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_miab2)
        End Get
    End Property
    Public ReadOnly Property mibi2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_mibi2)
        End Get
    End Property
    Public ReadOnly Property doab1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_doab1)
        End Get
    End Property
    Public ReadOnly Property dobi1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_dobi1)
        End Get
    End Property
    Public ReadOnly Property doab2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_doab2)
        End Get
    End Property
    Public ReadOnly Property dobi2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_dobi2)
        End Get
    End Property
    Public ReadOnly Property frab1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_frab1)
        End Get
    End Property
    Public ReadOnly Property frbi1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_frbi1)
        End Get
    End Property
    Public ReadOnly Property frab2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_frab2)
        End Get
    End Property
    Public ReadOnly Property frbi2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_frbi2)
        End Get
    End Property
    Public ReadOnly Property saab1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_saab1)
        End Get
    End Property
    Public ReadOnly Property sabi1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_sabi1)
        End Get
    End Property
    Public ReadOnly Property saab2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_saab2)
        End Get
    End Property
    Public ReadOnly Property sabi2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_sabi2)
        End Get
    End Property
    Public ReadOnly Property soab1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_soab1)
        End Get
    End Property
    Public ReadOnly Property sobi1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_sobi1)
        End Get
    End Property
    Public ReadOnly Property soab2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_soab2)
        End Get
    End Property
    Public ReadOnly Property sobi2 As NormeLor.Slot
        Get
            ' Last of the weekday handles. A binding that needs all four values for one prefix
            ' takes four handles, since nothing here returns them as a group.
            Return ic.SlotByIndex(S10_knvk.slotindex_sobi2)
        End Get
    End Property
    Public ReadOnly Property sortl As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_sortl)
        End Get
    End Property
    Public ReadOnly Property famst As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_famst)
        End Get
    End Property
    Public ReadOnly Property spnam As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_spnam)
        End Get
    End Property
    Public ReadOnly Property titel_ap As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_titel_ap)
        End Get
    End Property
    Public ReadOnly Property erdat As NormeLor.Slot
        Get
            ' erdat is the other Date field, which S10_knvk reads and writes through DateByIndex,
            ' so this handle, like gbdat's, belongs where a date is expected.
            Return ic.SlotByIndex(S10_knvk.slotindex_erdat)
        End Get
    End Property
    Public ReadOnly Property ernam As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_ernam)
        End Get
    End Property
    Public ReadOnly Property duefl As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_duefl)
        End Get
    End Property
    Public ReadOnly Property lifnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_lifnr)
        End Get
    End Property
    Public ReadOnly Property loevm As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_loevm)
        End Get
    End Property
    Public ReadOnly Property kzherk As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_kzherk)
        End Get
    End Property
    Public ReadOnly Property adrnp_2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_adrnp_2)
        End Get
    End Property
    Public ReadOnly Property prsnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_prsnr)
        End Get
    End Property
    Public ReadOnly Property fax_number As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_fax_number)
        End Get
    End Property
    Public ReadOnly Property email As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_email)
        End Get
    End Property
    Public ReadOnly Property telm_numbr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_telm_numbr)
        End Get
    End Property
    Public ReadOnly Property telm_numbr_html As NormeLor.Slot
        Get
            ' A separate handle from telm_numbr; because the two use separate indices, writes
            ' through one are not seen through the other.
            Return ic.SlotByIndex(S10_knvk.slotindex_telm_numbr_html)
        End Get
    End Property
    Public ReadOnly Property tel1_numbr_html As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_tel1_numbr_html)
        End Get
    End Property
    ''' <summary>
    ''' This handle is for the object-valued mys10cis field, not a string.
    ''' </summary>
    Public ReadOnly Property mys10cis As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvk.slotindex_mys10cis)
        End Get
    End Property
    Public ReadOnly Property parge_text As NormeLor.Slot
        Get
            ' Pairs with the parge handle only by name; each resolves through its own shared
            ' index, so both have to be bound when both are shown.
            Return ic.SlotByIndex(S10_knvk.slotindex_parge_text)
        End Get
    End Property
    Public ReadOnly Property parla_text As NormeLor.Slot
        Get
            ' The last of the 66 handles. Like all of them it relies on slotindex_parla_text
            ' having been set by Initialize_slotindex; before that it is the handle for slot 0,
            ' the same as every other unresolved handle here.
            Return ic.SlotByIndex(S10_knvk.slotindex_parla_text)
        End Get
    End Property
End Class
