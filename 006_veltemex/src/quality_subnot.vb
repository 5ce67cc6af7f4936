''' <summary>
''' Wraps one object's ic and hands out its fields as NormeLor.Slot objects rather than values, so
''' callers can work with the slot itself. Every getter looks up a Shared index in S10_viqmel, so
''' those indexes must already be resolved before any property here is read.
''' </summary>
Public Class S10_Slots_viqmel
    ''' <summary>
    ''' Held by reference, not copied, so every Slot returned reads the live object that created
    ''' this wrapper.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject

    ''' <summary>
    ''' Keeps the caller's reference exactly as given, with no check; if Nothing is passed,
    ''' construction still succeeds and the first property read throws a NullReferenceException.
    ''' </summary>
    Public Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub



    Public ReadOnly Property qmnum As NormeLor.Slot
        Get
            ' Integer fields default to 0, so reading before the indexes are resolved returns
            ' whatever slot sits at index 0 for every property.
            Return ic.SlotByIndex(S10_viqmel.slotindex_qmnum)
        End Get
    End Property
    ''' <summary>
    ''' Each getter asks ic again on every read, using the current value of the Shared index, and
    ''' stores nothing in this wrapper. If the indexes are resolved again later, the next read
    ''' already uses the new numbers.
    ''' </summary>
    Public ReadOnly Property qmdat As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_qmdat)
        End Get
    End Property
    ''' <summary>
    ''' ausvn reads its own index. No getter here depends on another one having been read first, so
    ''' the properties can be read in any order.
    ''' </summary>
    Public ReadOnly Property ausvn As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_ausvn)
        End Get
    End Property
    ''' <summary>
    ''' This index is a different Shared field from S10_viqmelequi.slotindex_qmtxt. Each class
    ''' resolves its own, so the two numbers need not be equal, and one must not be used in place of
    ''' the other.
    ''' </summary>
    Public ReadOnly Property qmtxt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_qmtxt)
        End Get
    End Property
    ''' <summary>
    ''' priok, dropdown_priok and priok_tab are reached through three separate indexes. The Slot
    ''' returned here gives no access to the other two.
    ''' </summary>
    Public ReadOnly Property priok As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_priok)
        End Get
    End Property
    ''' <summary>
    ''' matnr and mymatnr are different slots with their own indexes. Writing through one of them
    ''' does not change what the other returns.
    ''' </summary>
    Public ReadOnly Property matnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_matnr)
        End Get
    End Property
    ''' <summary>
    ''' equnr, myequnr and dropdown_myequnr each read a separate index, so code that fills one of
    ''' them does not fill the others.
    ''' </summary>
    Public ReadOnly Property equnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_equnr)
        End Get
    End Property
    Public ReadOnly Property myequnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_myequnr)
        End Get
    End Property
    ''' <summary>
    ''' tplnr and mytplnr resolve to different slots, in the same way as the equnr and myequnr pair.
    ''' </summary>
    Public ReadOnly Property tplnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_tplnr)
        End Get
    End Property
    Public ReadOnly Property mytplnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_mytplnr)
        End Get
    End Property
    ''' <summary>
    ''' qmdab has one index, and nothing in this class turns its slot into a Date or a String;
    ''' callers convert it themselves.
    ''' </summary>
    Public ReadOnly Property qmdab As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_qmdab)
        End Get
    End Property
    ''' <summary>
    ''' Names with an underscore, such as ls_kdauf, are used unchanged. The index field name is
    ''' built by putting slotindex_ in front of the property name.
    ''' </summary>
    Public ReadOnly Property ls_kdauf As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_ls_kdauf)
        End Get
    End Property
    ''' <summary>
    ''' rkmng and mgein are separate slots. mymgein is a third one, reached through its own index.
    ''' </summary>
    Public ReadOnly Property rkmng As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_rkmng)
        End Get
    End Property
    Public ReadOnly Property mgein As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_mgein)
        End Get
    End Property
    ''' <summary>
    ''' qmart and qmartx are two different slots, even though their names differ by only one letter.
    ''' </summary>
    Public ReadOnly Property qmart As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_qmart)
        End Get
    End Property
    ''' <summary>
    ''' vkorg, vtweg, spart and vkbur each have their own index. spart and vkbur also have dropdown
    ''' slots, but vkorg and vtweg have none in this class.
    ''' </summary>
    Public ReadOnly Property vkorg As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_vkorg)
        End Get
    End Property
    Public ReadOnly Property vtweg As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_vtweg)
        End Get
    End Property
    Public ReadOnly Property spart As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_spart)
        End Get
    End Property
    Public ReadOnly Property vkbur As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_vkbur)
        End Get
    End Property
    ''' <summary>
    ''' qmcod, qmgrp, codeandgroup and dropdown_codeandgroup are four independent slots. Reading one
    ''' does not fill or check any of the others.
    ''' </summary>
    Public ReadOnly Property qmcod As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_qmcod)
        End Get
    End Property
    Public ReadOnly Property qmgrp As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_qmgrp)
        End Get
    End Property
    Public ReadOnly Property bstnk As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_bstnk)
        End Get
    End Property
    ''' <summary>
    ''' kunum reads a separate slot from mykunnr and mycustomer further down, because each of the
    ''' three uses a different Shared index.
    ''' </summary>
    Public ReadOnly Property kunum As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_kunum)
        End Get
    End Property
    ''' <summary>
    ''' The my-prefixed slots from mymatnr to mymgein each have their own index. If any of these
    ''' names is missing from the backend class, only S10_viqmel's resolution step decides which
    ''' number this getter receives.
    ''' </summary>
    Public ReadOnly Property mymatnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_mymatnr)
        End Get
    End Property
    Public ReadOnly Property mymatbez As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_mymatbez)
        End Get
    End Property
    Public ReadOnly Property mykdauf As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_mykdauf)
        End Get
    End Property
    ''' <summary>
    ''' myaudat, like qmdat and mylifdt, is returned as a plain Slot. Here the slot is not read as a
    ''' Date, unlike qmdat in S10_viqmelequi.
    ''' </summary>
    Public ReadOnly Property myaudat As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_myaudat)
        End Get
    End Property
    Public ReadOnly Property myvbeln As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_myvbeln)
        End Get
    End Property
    Public ReadOnly Property mylifdt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_mylifdt)
        End Get
    End Property
    Public ReadOnly Property mymgein As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_mymgein)
        End Get
    End Property
    ''' <summary>
    ''' mystatus, mystatuscodes and status are three separate slots. A caller that updates one must
    ''' update the others itself if they need to agree.
    ''' </summary>
    Public ReadOnly Property mystatus As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_mystatus)
        End Get
    End Property
    Public ReadOnly Property mystatuscodes As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_mystatuscodes)
        End Get
    End Property
    ''' <summary>
    ''' html_longtext, html_longtextreadonly and longtext are distinct slots. This wrapper does not
    ''' copy between them.
    ''' </summary>
    Public ReadOnly Property html_longtext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_html_longtext)
        End Get
    End Property
    Public ReadOnly Property html_longtextreadonly As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_html_longtextreadonly)
        End Get
    End Property
    Public ReadOnly Property html_partners As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_html_partners)
        End Get
    End Property
    ''' <summary>
    ''' longtext is read through an index of its own. It is not derived from html_longtext.
    ''' </summary>
    Public ReadOnly Property longtext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_longtext)
        End Get
    End Property
    Public ReadOnly Property eqktx As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_eqktx)
        End Get
    End Property
    Public ReadOnly Property qmartx As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_qmartx)
        End Get
    End Property
    Public ReadOnly Property status As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_status)
        End Get
    End Property
    ''' <summary>
    ''' isopen is returned as a Slot like all the others. This class applies no Boolean typing to
    ''' it.
    ''' </summary>
    Public ReadOnly Property isopen As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_isopen)
        End Get
    End Property
    Public ReadOnly Property mysapdialog As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_mysapdialog)
        End Get
    End Property
    ''' <summary>
    ''' The mini-suffixed slots, myvbapmini2, mylipsmini and mymaramini, are plain Slot lookups
    ''' here. Whatever structure they hold is visible only through the Slot API.
    ''' </summary>
    Public ReadOnly Property myvbapmini2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_myvbapmini2)
        End Get
    End Property
    Public ReadOnly Property mykdpos As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_mykdpos)
        End Get
    End Property
    Public ReadOnly Property myposnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_myposnr)
        End Get
    End Property
    Public ReadOnly Property myvrkme As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_myvrkme)
        End Get
    End Property
    Public ReadOnly Property mylipsmini As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_mylipsmini)
        End Get
    End Property
    Public ReadOnly Property mykunnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_mykunnr)
        End Get
    End Property
    ''' <summary>
    ''' mykunnr and mycustomer use different indexes, so a lookup that sets one of them leaves the
    ''' other as it was.
    ''' </summary>
    Public ReadOnly Property mycustomer As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_mycustomer)
        End Get
    End Property
    ''' <summary>
    ''' contact_pernr_zm and dropdown_contact_zm form a value-and-dropdown pair of separate slots,
    ''' and nothing here links them.
    ''' </summary>
    Public ReadOnly Property contact_pernr_zm As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_contact_pernr_zm)
        End Get
    End Property
    Public ReadOnly Property dropdown_contact_zm As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_dropdown_contact_zm)
        End Get
    End Property
    ''' <summary>
    ''' The dropdown_ slots sit next to the value slots with the matching name suffix, but each one
    ''' is resolved independently.
    ''' </summary>
    Public ReadOnly Property dropdown_myequnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_dropdown_myequnr)
        End Get
    End Property
    Public ReadOnly Property dropdown_spart As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_dropdown_spart)
        End Get
    End Property
    Public ReadOnly Property dropdown_vkbur As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_dropdown_vkbur)
        End Get
    End Property
    Public ReadOnly Property mymaramini As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_mymaramini)
        End Get
    End Property
    ''' <summary>
    ''' matkx has its own index and is not tied to mymatnr or mymaramini in this class.
    ''' </summary>
    Public ReadOnly Property matkx As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_matkx)
        End Get
    End Property
    ''' <summary>
    ''' The five material-search slots, from material_searchtext to materialsearch, are read
    ''' independently, and this wrapper does not enforce any order in which they are filled.
    ''' </summary>
    Public ReadOnly Property material_searchtext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_material_searchtext)
        End Get
    End Property
    Public ReadOnly Property material_searchtype As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_material_searchtype)
        End Get
    End Property
    Public ReadOnly Property material_searchcomment As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_material_searchcomment)
        End Get
    End Property
    Public ReadOnly Property materialsearch_updatelevel As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_materialsearch_updatelevel)
        End Get
    End Property
    Public ReadOnly Property materialsearch As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_materialsearch)
        End Get
    End Property
    ''' <summary>
    ''' mytq80 is one more direct lookup, with no special handling.
    ''' </summary>
    Public ReadOnly Property mytq80 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_mytq80)
        End Get
    End Property
    Public ReadOnly Property dropdown_priok As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_dropdown_priok)
        End Get
    End Property
    Public ReadOnly Property dropdown_codeandgroup As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_dropdown_codeandgroup)
        End Get
    End Property
    Public ReadOnly Property codeandgroup As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_codeandgroup)
        End Get
    End Property
    ''' <summary>
    ''' The _tab slots each have their own index. They are returned as Slot objects, not as folders,
    ''' even where the backend may hold rows in them.
    ''' </summary>
    Public ReadOnly Property priok_tab As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_priok_tab)
        End Get
    End Property
    Public ReadOnly Property qpgt_tab As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_qpgt_tab)
        End Get
    End Property
    Public ReadOnly Property qpct_tab As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_qpct_tab)
        End Get
    End Property
    Public ReadOnly Property tvkbt_tab As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_tvkbt_tab)
        End Get
    End Property
    Public ReadOnly Property tspat_tab As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_tspat_tab)
        End Get
    End Property
    ''' <summary>
    ''' The input/output pairs are separate slots for each call. Using the wrong pair mixes the data
    ''' of two backend requests.
    ''' </summary>
    Public ReadOnly Property viqmel_input As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_viqmel_input)
        End Get
    End Property
    Public ReadOnly Property viqmel_output As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_viqmel_output)
        End Get
    End Property
    ''' <summary>
    ''' This is the second input/output pair. Its indexes differ from the first pair's, so each pair
    ''' keeps its own data in the same object.
    ''' </summary>
    Public ReadOnly Property viqmel_input2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_viqmel_input2)
        End Get
    End Property
    Public ReadOnly Property viqmel_output2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_viqmel_output2)
        End Get
    End Property
    ''' <summary>
    ''' This is the third pair, with the same rule: viqmel_input3 goes only with viqmel_output3.
    ''' </summary>
    Public ReadOnly Property viqmel_input3 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_viqmel_input3)
        End Get
    End Property
    Public ReadOnly Property viqmel_output3 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_viqmel_output3)
        End Get
    End Property
    ''' <summary>
    ''' The contacts pair follows the same pattern, and its index numbers are separate from all the
    ''' viqmel pairs.
    ''' </summary>
    Public ReadOnly Property contacts_input As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_contacts_input)
        End Get
    End Property
    Public ReadOnly Property contacts_output As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmel.slotindex_contacts_output)
        End Get
    End Property
    ''' <summary>
    ''' Receives the messages returned by the backend calls made for this object.
    ''' </summary>
    Public ReadOnly Property rfcmessages As NormeLor.Slot
        Get
            ' This wrapper exposes one messages slot for all the input/output pairs above.
            Return ic.SlotByIndex(S10_viqmel.slotindex_rfcmessages)
        End Get
    End Property
End Class

''' <summary>
''' Typed access to the viqmelequi fields. Slot indexes are Shared, so they are resolved once and
''' reused by every instance. This assumes all viqmelequi objects have the same slot layout.
''' </summary>
Public Class S10_viqmelequi
    Inherits NormeLor.Any
    ' id table for a Any.object
    Friend Shared slotindex_qmnum As Integer
    ''' <summary>
    ''' Each index stays 0 until Initialize_slotindex runs.
    ''' </summary>
    Friend Shared slotindex_equnr As Integer
    ''' <summary>
    ''' These fields are Friend, so code in the same assembly, including S10_Slots_viqmelequi, can
    ''' read and even reassign them directly.
    ''' </summary>
    Friend Shared slotindex_qmart As Integer
    Friend Shared slotindex_qmtxt As Integer
    Friend Shared slotindex_qmdat As Integer
    Friend Shared slotindex_aufnr As Integer
    ' constructor
    Public Sub New()
        ' Sets the backend class name this object binds to. The slot names looked up below must
        ' exist in that class.
        S10classname = "viqmelequi"
    End Sub
    ''' <summary>
    ''' Call this once, after ic is bound and before any property is used. Otherwise every accessor
    ''' reads and writes index 0. Calling it again only reassigns the same Shared values.
    ''' </summary>
    Public Sub Initialize_slotindex()
        ' The names are resolved against this instance's ic, but the results go into Shared
        ' fields, so the object used for the first call fixes the numbers for every instance. The
        ' six assignments do not depend on each other, so their order does not matter.
        slotindex_qmnum = ic.IndexByName("qmnum")
        slotindex_equnr = ic.IndexByName("equnr")
        slotindex_qmart = ic.IndexByName("qmart")
        slotindex_qmtxt = ic.IndexByName("qmtxt")
        slotindex_qmdat = ic.IndexByName("qmdat")
        slotindex_aufnr = ic.IndexByName("aufnr")
    End Sub
    ' slots
    Public Property qmnum() As String
        Get
            ' In Visual Basic, assigning to the property name sets the getter's return value.
            ' There is no cache: each read goes back to ic.
            qmnum = ic.StringByIndex(slotindex_qmnum)
        End Get
        Set(value As String)
            ' The setter writes straight into ic, so S10_Slots_viqmelequi and any other view over
            ' the same ic see the new value at once.
            ic.StringByIndex(slotindex_qmnum) = value
        End Set
    End Property
    Public Property equnr() As String
        Get
            ' Before initialization, equnr, qmnum and the other four getters all read index 0. For
            ' example, setting qmnum to a value would then make equnr return that same value.
            equnr = ic.StringByIndex(slotindex_equnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_equnr) = value
        End Set
    End Property
    Public Property qmart() As String
        Get
            ' qmart goes through StringByIndex like the other string fields. Only the index
            ' differs.
            qmart = ic.StringByIndex(slotindex_qmart)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_qmart) = value
        End Set
    End Property
    Public Property qmtxt() As String
        Get
            qmtxt = ic.StringByIndex(slotindex_qmtxt)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_qmtxt) = value
        End Set
    End Property
    ''' <summary>
    ''' The only field read and written as Date rather than String.
    ''' </summary>
    Public Property qmdat() As Date
        Get
            ' DateByIndex does the conversion. Changing this field to String would mean changing
            ' both accessors and every caller that assigns a Date.
            qmdat = ic.DateByIndex(slotindex_qmdat)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_qmdat) = value
        End Set
    End Property
    Public Property aufnr() As String
        Get
            ' aufnr is the last index resolved in Initialize_slotindex. It works the same way as
            ' the other string fields.
            aufnr = ic.StringByIndex(slotindex_aufnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_aufnr) = value
        End Set
    End Property
    ' Slot function
    Public Function Slot() As S10_Slots_viqmelequi
        ' A fresh wrapper on each call, over the same ic, so values read through it are never out
        ' of date.
        Return New S10_Slots_viqmelequi(ic)
    End Function
End Class

''' <summary>
''' Slot view of S10_viqmelequi. It depends on that class's Shared indexes having been initialized.
''' </summary>
Public Class S10_Slots_viqmelequi
    ''' <summary>
    ''' ic is a Public field, so callers can replace it after construction. Later property reads
    ''' then use the new object.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject

    Public Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub



    ''' <summary>
    ''' Every getter in this class uses an index from S10_viqmelequi, so the Slot returned matches
    ''' the field that the typed String property reads.
    ''' </summary>
    Public ReadOnly Property qmnum As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmelequi.slotindex_qmnum)
        End Get
    End Property
    Public ReadOnly Property equnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmelequi.slotindex_equnr)
        End Get
    End Property
    Public ReadOnly Property qmart As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmelequi.slotindex_qmart)
        End Get
    End Property
    Public ReadOnly Property qmtxt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmelequi.slotindex_qmtxt)
        End Get
    End Property
    ''' <summary>
    ''' qmdat comes back as a Slot here, so the Date conversion done by S10_viqmelequi.qmdat does
    ''' not happen on this path.
    ''' </summary>
    Public ReadOnly Property qmdat As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmelequi.slotindex_qmdat)
        End Get
    End Property
    ''' <summary>
    ''' aufnr uses the same Shared index as the typed setter. Writing through this Slot and reading
    ''' through S10_viqmelequi.aufnr should show the same data.
    ''' </summary>
    Public ReadOnly Property aufnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmelequi.slotindex_aufnr)
        End Get
    End Property
End Class

''' <summary>
''' Typed access to the viqmsm fields. Most are strings. The three RFC members are folders that hold
''' the call input, output and messages.
''' </summary>
Public Class S10_viqmsm
    Inherits NormeLor.Any

    ' id table for a Any.object
    Friend Shared slotindex_mandt As Integer
    ''' <summary>
    ''' Shared across all instances and 0 until Initialize_slotindex runs.
    ''' </summary>
    Friend Shared slotindex_qmnum As Integer
    ''' <summary>
    ''' These are separate from the fields of the same name in S10_viqmelequi, so qmnum and parvw
    ''' are resolved once for each class.
    ''' </summary>
    Friend Shared slotindex_manum As Integer
    Friend Shared slotindex_mnkat As Integer
    Friend Shared slotindex_mngrp As Integer
    Friend Shared slotindex_mncod As Integer
    Friend Shared slotindex_mnver As Integer
    Friend Shared slotindex_matxt As Integer
    Friend Shared slotindex_objnr As Integer
    Friend Shared slotindex_parvw As Integer
    Friend Shared slotindex_parnr As Integer
    Friend Shared slotindex_kurztext As Integer
    Friend Shared slotindex_myistat As Integer
    Friend Shared slotindex_statustext As Integer
    Friend Shared slotindex_partnername As Integer
    Friend Shared slotindex_html_longtext As Integer
    ''' <summary>
    ''' The three rfc indexes are used both by the Folder properties below and by the Slot
    ''' properties in S10_Slots_viqmsm.
    ''' </summary>
    Friend Shared slotindex_rfc_input As Integer
    Friend Shared slotindex_rfc_output As Integer
    Friend Shared slotindex_rfcmessages As Integer

    ' constructor
    Public Sub New()
        ' Sets the backend class name this object binds to. The slot names looked up below must
        ' exist in that class.
        S10classname = "viqmsm"
    End Sub
    ''' <summary>
    ''' Must run once, after ic is bound and before the first property access, so that the shared
    ''' indexes point at the right slots.
    ''' </summary>
    Public Sub Initialize_slotindex()
        ' All 19 indexes are resolved from this instance's ic. If this never runs, mandt and qmnum
        ' both stay 0, so writing qmnum and then reading mandt returns the same value.
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_qmnum = ic.IndexByName("qmnum")
        slotindex_manum = ic.IndexByName("manum")
        slotindex_mnkat = ic.IndexByName("mnkat")
        slotindex_mngrp = ic.IndexByName("mngrp")
        slotindex_mncod = ic.IndexByName("mncod")
        slotindex_mnver = ic.IndexByName("mnver")
        slotindex_matxt = ic.IndexByName("matxt")
        slotindex_objnr = ic.IndexByName("objnr")
        slotindex_parvw = ic.IndexByName("parvw")
        slotindex_parnr = ic.IndexByName("parnr")
        slotindex_kurztext = ic.IndexByName("kurztext")
        slotindex_myistat = ic.IndexByName("myistat")
        slotindex_statustext = ic.IndexByName("statustext")
        slotindex_partnername = ic.IndexByName("partnername")
        slotindex_html_longtext = ic.IndexByName("html_longtext")
        slotindex_rfc_input = ic.IndexByName("rfc_input")
        slotindex_rfc_output = ic.IndexByName("rfc_output")
        slotindex_rfcmessages = ic.IndexByName("rfcmessages")
    End Sub
    ' slots
    Public Property mandt() As String
        Get
            ' Each read goes back to ic. Nothing is cached in this object between calls.
            mandt = ic.StringByIndex(slotindex_mandt)
        End Get
        Set(value As String)
            ' This writes through to ic, which S10_Slots_viqmsm objects over the same ic share.
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property
    Public Property qmnum() As String
        Get
            qmnum = ic.StringByIndex(slotindex_qmnum)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_qmnum) = value
        End Set
    End Property
    Public Property manum() As String
        Get
            manum = ic.StringByIndex(slotindex_manum)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_manum) = value
        End Set
    End Property
    Public Property mnkat() As String
        Get
            mnkat = ic.StringByIndex(slotindex_mnkat)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mnkat) = value
        End Set
    End Property
    Public Property mngrp() As String
        Get
            mngrp = ic.StringByIndex(slotindex_mngrp)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mngrp) = value
        End Set
    End Property
    ''' <summary>
    ''' mnkat, mngrp, mncod and mnver are four independent string slots, and no setter here checks
    ''' that they are consistent with one another.
    ''' </summary>
    Public Property mncod() As String
        Get
            mncod = ic.StringByIndex(slotindex_mncod)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mncod) = value
        End Set
    End Property
    Public Property mnver() As String
        Get
            mnver = ic.StringByIndex(slotindex_mnver)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mnver) = value
        End Set
    End Property
    Public Property matxt() As String
        Get
            matxt = ic.StringByIndex(slotindex_matxt)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_matxt) = value
        End Set
    End Property
    Public Property objnr() As String
        Get
            objnr = ic.StringByIndex(slotindex_objnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_objnr) = value
        End Set
    End Property
    ''' <summary>
    ''' parvw and parnr are separate slots, and so is partnername. Setting one does not look up or
    ''' change the others.
    ''' </summary>
    Public Property parvw() As String
        Get
            parvw = ic.StringByIndex(slotindex_parvw)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_parvw) = value
        End Set
    End Property
    Public Property parnr() As String
        Get
            parnr = ic.StringByIndex(slotindex_parnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_parnr) = value
        End Set
    End Property
    Public Property kurztext() As String
        Get
            kurztext = ic.StringByIndex(slotindex_kurztext)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kurztext) = value
        End Set
    End Property
    ''' <summary>
    ''' myistat and statustext are both plain strings, each written without any link to the other.
    ''' </summary>
    Public Property myistat() As String
        Get
            myistat = ic.StringByIndex(slotindex_myistat)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_myistat) = value
        End Set
    End Property
    Public Property statustext() As String
        Get
            statustext = ic.StringByIndex(slotindex_statustext)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_statustext) = value
        End Set
    End Property
    Public Property partnername() As String
        Get
            partnername = ic.StringByIndex(slotindex_partnername)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_partnername) = value
        End Set
    End Property
    ''' <summary>
    ''' Here html_longtext is a String property. The same index is returned as a Slot by
    ''' S10_Slots_viqmsm.html_longtext.
    ''' </summary>
    Public Property html_longtext() As String
        Get
            html_longtext = ic.StringByIndex(slotindex_html_longtext)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_html_longtext) = value
        End Set
    End Property
    ''' <summary>
    ''' Exposed as a Folder, a table of rows, not a string. There is no setter, so callers change
    ''' its contents but never replace it.
    ''' </summary>
    Public ReadOnly Property rfc_input As NormeLor.Folder
        Get
            ' FolderByIndex returns the folder stored at the index. Callers read it again on each
            ' access, so they should not assume they get the same wrapper object each time.
            Return ic.FolderByIndex(slotindex_rfc_input)
        End Get
    End Property
    Public ReadOnly Property rfc_output As NormeLor.Folder
        Get
            ' rfc_output follows the same read-only folder rule as rfc_input.
            Return ic.FolderByIndex(slotindex_rfc_output)
        End Get
    End Property
    Public ReadOnly Property rfcmessages As NormeLor.Folder
        Get
            ' rfcmessages is the third folder. It uses the same index that
            ' S10_Slots_viqmsm.rfcmessages uses.
            Return ic.FolderByIndex(slotindex_rfcmessages)
        End Get
    End Property
    ' Slot function
    Public Function Slot() As S10_Slots_viqmsm
        ' A fresh wrapper on each call, over the same live ic.
        Return New S10_Slots_viqmsm(ic)
    End Function
End Class

''' <summary>
''' Slot view of S10_viqmsm. Here the folder fields are also returned as plain Slot objects.
''' </summary>
Public Class S10_Slots_viqmsm
    ''' <summary>
    ''' This is a Public field like the other Slot views, so it can be reassigned, and later reads
    ''' then use the new object.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject

    Public Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub



    Public ReadOnly Property mandt As NormeLor.Slot
        Get
            ' Every getter in this class uses a Shared index from S10_viqmsm, so
            ' S10_viqmsm.Initialize_slotindex must already have run.
            Return ic.SlotByIndex(S10_viqmsm.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property qmnum As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmsm.slotindex_qmnum)
        End Get
    End Property
    Public ReadOnly Property manum As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmsm.slotindex_manum)
        End Get
    End Property
    Public ReadOnly Property mnkat As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmsm.slotindex_mnkat)
        End Get
    End Property
    Public ReadOnly Property mngrp As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmsm.slotindex_mngrp)
        End Get
    End Property
    Public ReadOnly Property mncod As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmsm.slotindex_mncod)
        End Get
    End Property
    Public ReadOnly Property mnver As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmsm.slotindex_mnver)
        End Get
    End Property
    Public ReadOnly Property matxt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmsm.slotindex_matxt)
        End Get
    End Property
    Public ReadOnly Property objnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmsm.slotindex_objnr)
        End Get
    End Property
    ''' <summary>
    ''' parvw uses S10_viqmsm.slotindex_parvw, not the S10_vperson field with the same name. The two
    ''' are resolved separately.
    ''' </summary>
    Public ReadOnly Property parvw As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmsm.slotindex_parvw)
        End Get
    End Property
    Public ReadOnly Property parnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmsm.slotindex_parnr)
        End Get
    End Property
    Public ReadOnly Property kurztext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmsm.slotindex_kurztext)
        End Get
    End Property
    Public ReadOnly Property myistat As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmsm.slotindex_myistat)
        End Get
    End Property
    Public ReadOnly Property statustext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmsm.slotindex_statustext)
        End Get
    End Property
    Public ReadOnly Property partnername As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmsm.slotindex_partnername)
        End Get
    End Property
    Public ReadOnly Property html_longtext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_viqmsm.slotindex_html_longtext)
        End Get
    End Property
    ''' <summary>
    ''' The same index as the Folder property in S10_viqmsm, exposed as a Slot instead.
    ''' </summary>
    Public ReadOnly Property rfc_input As NormeLor.Slot
        Get
            ' This returns a Slot for the index that S10_viqmsm.rfc_input reads with
            ' FolderByIndex, so both point at the same stored data.
            Return ic.SlotByIndex(S10_viqmsm.slotindex_rfc_input)
        End Get
    End Property
    Public ReadOnly Property rfc_output As NormeLor.Slot
        Get
            ' rfc_output works the same way: it has the same index as the Folder property but is
            ' reached through SlotByIndex.
            Return ic.SlotByIndex(S10_viqmsm.slotindex_rfc_output)
        End Get
    End Property
    Public ReadOnly Property rfcmessages As NormeLor.Slot
        Get
            ' rfcmessages follows the same pattern as the other two rfc members.
            Return ic.SlotByIndex(S10_viqmsm.slotindex_rfcmessages)
        End Get
    End Property
End Class


''' <summary>
''' Typed access to the vperson fields, all strings. Indexes are Shared and resolved once by
''' Initialize_slotindex.
''' </summary>
Public Class S10_vperson
    Inherits NormeLor.Any

    ' id table for a Any.object
    Friend Shared slotindex_vbeln As Integer
    ''' <summary>
    ''' Like the other index fields, these are Friend Shared Integers, so S10_Slots_vperson can read
    ''' them and they start at 0.
    ''' </summary>
    Friend Shared slotindex_parvw As Integer
    Friend Shared slotindex_kunde As Integer
    Friend Shared slotindex_nachn As Integer
    Friend Shared slotindex_vorna As Integer
    ' constructor
    Public Sub New()
        ' The vperson class name sets which backend class the names in Initialize_slotindex must
        ' exist in.
        S10classname = "vperson"
    End Sub
    ''' <summary>
    ''' Must run once, after ic is bound and before any property access. Until then every index is
    ''' 0.
    ''' </summary>
    Public Sub Initialize_slotindex()
        ' The five names are resolved from this instance's ic into Shared fields. Any later
        ' instance reuses these numbers without resolving them again.
        slotindex_vbeln = ic.IndexByName("vbeln")
        slotindex_parvw = ic.IndexByName("parvw")
        slotindex_kunde = ic.IndexByName("kunde")
        slotindex_nachn = ic.IndexByName("nachn")
        slotindex_vorna = ic.IndexByName("vorna")
    End Sub
    ' slots
    Public Property vbeln() As String
        Get
            ' Reads go back to ic each time. Nothing is held in this object between calls.
            vbeln = ic.StringByIndex(slotindex_vbeln)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_vbeln) = value
        End Set
    End Property
    Public Property parvw() As String
        Get
            ' This parvw index belongs only to S10_vperson. It is not shared with
            ' S10_viqmsm.slotindex_parvw.
            parvw = ic.StringByIndex(slotindex_parvw)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_parvw) = value
        End Set
    End Property
    Public Property kunde() As String
        Get
            kunde = ic.StringByIndex(slotindex_kunde)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kunde) = value
        End Set
    End Property
    Public Property nachn() As String
        Get
            nachn = ic.StringByIndex(slotindex_nachn)
        End Get
        Set(value As String)
            ' nachn and vorna are independent string slots, and neither setter changes the other.
            ic.StringByIndex(slotindex_nachn) = value
        End Set
    End Property
    Public Property vorna() As String
        Get
            vorna = ic.StringByIndex(slotindex_vorna)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_vorna) = value
        End Set
    End Property
    ' Slot function
    Public Function Slot() As S10_Slots_vperson
        ' A fresh wrapper on each call, over the same live ic.
        Return New S10_Slots_vperson(ic)
    End Function
End Class

''' <summary>
''' Slot view of S10_vperson. It depends on that class's Shared indexes having been initialized.
''' </summary>
Public Class S10_Slots_vperson
    Public ic As NormeLor.SmaragdObject

    ''' <summary>
    ''' This stores the given reference without checking it. A Nothing fails only when a property is
    ''' first read.
    ''' </summary>
    Public Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub



    ''' <summary>
    ''' Every getter here reads an S10_vperson index, so that class's Initialize_slotindex must have
    ''' run first.
    ''' </summary>
    Public ReadOnly Property vbeln As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_vperson.slotindex_vbeln)
        End Get
    End Property
    Public ReadOnly Property parvw As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_vperson.slotindex_parvw)
        End Get
    End Property
    Public ReadOnly Property kunde As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_vperson.slotindex_kunde)
        End Get
    End Property
    ''' <summary>
    ''' nachn here and the typed S10_vperson.nachn use the same Shared index, so both reach the same
    ''' stored value.
    ''' </summary>
    Public ReadOnly Property nachn As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_vperson.slotindex_nachn)
        End Get
    End Property
    Public ReadOnly Property vorna As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_vperson.slotindex_vorna)
        End Get
    End Property
End Class
