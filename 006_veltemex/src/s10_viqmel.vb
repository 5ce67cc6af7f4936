' Gives typed, named access to a fixed set of values that live outside the object and are located
' by slot number. Initialize_slotindex resolves each name once through ic.IndexByName and keeps
' the number in a Shared field. Every instance then reads and writes through the same slot
' numbers, so that method has to run before any property is used. Each property reads or writes
' one slot by its number, using the accessor for its type: string, date, decimal, integer, object
' with a cast, or folder. Slot returns a separate S10_Slots_viqmel built over the same ic.
Imports NormeLor

''' <summary>
''' The class declares no instance field: every property goes through ic using a slot number from
''' the Shared fields below. Two objects therefore differ only in the ic each one reaches, never in
''' which slot a property addresses.
''' </summary>
Public Class S10_viqmel
  Inherits Any

  ''' <summary>
  ''' The slot numbers are Shared, so one call to Initialize_slotindex sets them for every instance.
  ''' Until it runs, each field holds the Integer default 0. Every property would then address that
  ''' same slot, whatever its name.
  ''' </summary>
  Friend Shared slotindex_qmnum As Integer
  Friend Shared slotindex_qmdat As Integer
  Friend Shared slotindex_ausvn As Integer
  Friend Shared slotindex_qmtxt As Integer
  Friend Shared slotindex_priok As Integer
  Friend Shared slotindex_matnr As Integer
  Friend Shared slotindex_equnr As Integer
  Friend Shared slotindex_myequnr As Integer
  Friend Shared slotindex_tplnr As Integer
  Friend Shared slotindex_mytplnr As Integer
  Friend Shared slotindex_qmdab As Integer
  Friend Shared slotindex_ls_kdauf As Integer
  Friend Shared slotindex_rkmng As Integer
  Friend Shared slotindex_mgein As Integer
  Friend Shared slotindex_qmart As Integer
  Friend Shared slotindex_vkorg As Integer
  Friend Shared slotindex_vtweg As Integer
  Friend Shared slotindex_spart As Integer
  Friend Shared slotindex_vkbur As Integer
  Friend Shared slotindex_qmcod As Integer
  Friend Shared slotindex_qmgrp As Integer
  Friend Shared slotindex_bstnk As Integer
  Friend Shared slotindex_kunum As Integer
  Friend Shared slotindex_mymatnr As Integer
  Friend Shared slotindex_mymatbez As Integer
  Friend Shared slotindex_mykdauf As Integer
  Friend Shared slotindex_myaudat As Integer
  Friend Shared slotindex_myvbeln As Integer
  Friend Shared slotindex_mylifdt As Integer
  Friend Shared slotindex_mymgein As Integer
  Friend Shared slotindex_mystatus As Integer
  Friend Shared slotindex_mystatuscodes As Integer
  Friend Shared slotindex_html_longtext As Integer
  Friend Shared slotindex_html_longtextreadonly As Integer
  Friend Shared slotindex_html_partners As Integer
  Friend Shared slotindex_longtext As Integer
  Friend Shared slotindex_eqktx As Integer
  Friend Shared slotindex_qmartx As Integer
  Friend Shared slotindex_status As Integer
  Friend Shared slotindex_isopen As Integer
  Friend Shared slotindex_mysapdialog As Integer
  Friend Shared slotindex_myvbapmini2 As Integer
  Friend Shared slotindex_mykdpos As Integer
  Friend Shared slotindex_myposnr As Integer
  Friend Shared slotindex_myvrkme As Integer
  Friend Shared slotindex_mylipsmini As Integer
  Friend Shared slotindex_mykunnr As Integer
  Friend Shared slotindex_mycustomer As Integer
  Friend Shared slotindex_contact_pernr_zm As Integer
  Friend Shared slotindex_dropdown_contact_zm As Integer
  Friend Shared slotindex_dropdown_myequnr As Integer
  Friend Shared slotindex_dropdown_spart As Integer
  Friend Shared slotindex_dropdown_vkbur As Integer
  Friend Shared slotindex_mymaramini As Integer
  Friend Shared slotindex_matkx As Integer
  Friend Shared slotindex_material_searchtext As Integer
  Friend Shared slotindex_material_searchtype As Integer
  Friend Shared slotindex_material_searchcomment As Integer
  Friend Shared slotindex_materialsearch_updatelevel As Integer
  Friend Shared slotindex_materialsearch As Integer
  Friend Shared slotindex_mytq80 As Integer
  Friend Shared slotindex_dropdown_priok As Integer
  Friend Shared slotindex_dropdown_codeandgroup As Integer
  Friend Shared slotindex_codeandgroup As Integer
  Friend Shared slotindex_priok_tab As Integer
  Friend Shared slotindex_qpgt_tab As Integer
  Friend Shared slotindex_qpct_tab As Integer
  Friend Shared slotindex_tvkbt_tab As Integer
  Friend Shared slotindex_tspat_tab As Integer
  Friend Shared slotindex_viqmel_input As Integer
  Friend Shared slotindex_viqmel_output As Integer
  Friend Shared slotindex_viqmel_input2 As Integer
  Friend Shared slotindex_viqmel_output2 As Integer
  Friend Shared slotindex_viqmel_input3 As Integer
  Friend Shared slotindex_viqmel_output3 As Integer
  Friend Shared slotindex_contacts_input As Integer
  Friend Shared slotindex_contacts_output As Integer
  Friend Shared slotindex_rfcmessages As Integer

  Public Sub New()
    S10classname = "viqmel"
  End Sub

  ''' <summary>
  ''' Stores the number ic.IndexByName returns for each literal in the matching Shared field. The
  ''' literal, not the property name, decides the slot. Renaming a property keeps it on the same
  ''' slot, while editing a literal moves it. For example, if IndexByName("qmnum") returned 4, the
  ''' qmnum getter of every instance would read StringByIndex(4). Calling this method again
  ''' overwrites the fields with whatever IndexByName returns at that moment, which changes the
  ''' slots used by all instances at once.
  ''' </summary>
  Public Sub Initialize_slotindex()
    slotindex_qmnum = ic.IndexByName("qmnum")
    slotindex_qmdat = ic.IndexByName("qmdat")
    slotindex_ausvn = ic.IndexByName("ausvn")
    slotindex_qmtxt = ic.IndexByName("qmtxt")
    slotindex_priok = ic.IndexByName("priok")
    slotindex_matnr = ic.IndexByName("matnr")
    ' equnr and myequnr are looked up under different names, so they are separate slots. The same
    ' holds for tplnr/mytplnr, matnr/mymatnr and mgein/mymgein, so writing one of a pair never
    ' changes the other.
    slotindex_equnr = ic.IndexByName("equnr")
    slotindex_myequnr = ic.IndexByName("myequnr")
    slotindex_tplnr = ic.IndexByName("tplnr")
    slotindex_mytplnr = ic.IndexByName("mytplnr")
    slotindex_qmdab = ic.IndexByName("qmdab")
    slotindex_ls_kdauf = ic.IndexByName("ls_kdauf")
    slotindex_rkmng = ic.IndexByName("rkmng")
    slotindex_mgein = ic.IndexByName("mgein")
    slotindex_qmart = ic.IndexByName("qmart")
    slotindex_vkorg = ic.IndexByName("vkorg")
    slotindex_vtweg = ic.IndexByName("vtweg")
    slotindex_spart = ic.IndexByName("spart")
    slotindex_vkbur = ic.IndexByName("vkbur")
    slotindex_qmcod = ic.IndexByName("qmcod")
    slotindex_qmgrp = ic.IndexByName("qmgrp")
    slotindex_bstnk = ic.IndexByName("bstnk")
    slotindex_kunum = ic.IndexByName("kunum")
    slotindex_mymatnr = ic.IndexByName("mymatnr")
    slotindex_mymatbez = ic.IndexByName("mymatbez")
    slotindex_mykdauf = ic.IndexByName("mykdauf")
    slotindex_myaudat = ic.IndexByName("myaudat")
    slotindex_myvbeln = ic.IndexByName("myvbeln")
    slotindex_mylifdt = ic.IndexByName("mylifdt")
    slotindex_mymgein = ic.IndexByName("mymgein")
    slotindex_mystatus = ic.IndexByName("mystatus")
    slotindex_mystatuscodes = ic.IndexByName("mystatuscodes")
    slotindex_html_longtext = ic.IndexByName("html_longtext")
    slotindex_html_longtextreadonly = ic.IndexByName("html_longtextreadonly")
    slotindex_html_partners = ic.IndexByName("html_partners")
    slotindex_longtext = ic.IndexByName("longtext")
    slotindex_eqktx = ic.IndexByName("eqktx")
    slotindex_qmartx = ic.IndexByName("qmartx")
    slotindex_status = ic.IndexByName("status")
    slotindex_isopen = ic.IndexByName("isopen")
    slotindex_mysapdialog = ic.IndexByName("mysapdialog")
    slotindex_myvbapmini2 = ic.IndexByName("myvbapmini2")
    slotindex_mykdpos = ic.IndexByName("mykdpos")
    slotindex_myposnr = ic.IndexByName("myposnr")
    slotindex_myvrkme = ic.IndexByName("myvrkme")
    slotindex_mylipsmini = ic.IndexByName("mylipsmini")
    slotindex_mykunnr = ic.IndexByName("mykunnr")
    slotindex_mycustomer = ic.IndexByName("mycustomer")
    slotindex_contact_pernr_zm = ic.IndexByName("contact_pernr_zm")
    slotindex_dropdown_contact_zm = ic.IndexByName("dropdown_contact_zm")
    slotindex_dropdown_myequnr = ic.IndexByName("dropdown_myequnr")
    slotindex_dropdown_spart = ic.IndexByName("dropdown_spart")
    slotindex_dropdown_vkbur = ic.IndexByName("dropdown_vkbur")
    slotindex_mymaramini = ic.IndexByName("mymaramini")
    slotindex_matkx = ic.IndexByName("matkx")
    slotindex_material_searchtext = ic.IndexByName("material_searchtext")
    slotindex_material_searchtype = ic.IndexByName("material_searchtype")
    slotindex_material_searchcomment = ic.IndexByName("material_searchcomment")
    slotindex_materialsearch_updatelevel = ic.IndexByName("materialsearch_updatelevel")
    slotindex_materialsearch = ic.IndexByName("materialsearch")
    slotindex_mytq80 = ic.IndexByName("mytq80")
    slotindex_dropdown_priok = ic.IndexByName("dropdown_priok")
    slotindex_dropdown_codeandgroup = ic.IndexByName("dropdown_codeandgroup")
    slotindex_codeandgroup = ic.IndexByName("codeandgroup")
    slotindex_priok_tab = ic.IndexByName("priok_tab")
    slotindex_qpgt_tab = ic.IndexByName("qpgt_tab")
    slotindex_qpct_tab = ic.IndexByName("qpct_tab")
    slotindex_tvkbt_tab = ic.IndexByName("tvkbt_tab")
    slotindex_tspat_tab = ic.IndexByName("tspat_tab")
    ' The input/output folder names are looked up exactly like the scalar names. The kind of slot
    ' a name refers to is decided only by the accessor its property later calls, not here.
    slotindex_viqmel_input = ic.IndexByName("viqmel_input")
    slotindex_viqmel_output = ic.IndexByName("viqmel_output")
    slotindex_viqmel_input2 = ic.IndexByName("viqmel_input2")
    slotindex_viqmel_output2 = ic.IndexByName("viqmel_output2")
    slotindex_viqmel_input3 = ic.IndexByName("viqmel_input3")
    slotindex_viqmel_output3 = ic.IndexByName("viqmel_output3")
    slotindex_contacts_input = ic.IndexByName("contacts_input")
    slotindex_contacts_output = ic.IndexByName("contacts_output")
    slotindex_rfcmessages = ic.IndexByName("rfcmessages")
  End Sub

  ''' <summary>
  ''' The class keeps no copy of the value. Each get asks ic again through StringByIndex, and each
  ''' set passes the value on at once, so what a get returns is whatever that slot holds at that
  ''' moment.
  ''' </summary>
  Public Property qmnum As String
    Get
      Return ic.StringByIndex(slotindex_qmnum)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_qmnum) = value
    End Set
  End Property

  ''' <summary>
  ''' The five Date properties (qmdat, ausvn, qmdab, myaudat and mylifdt) all read and write through
  ''' DateByIndex. A property's declared type must match the accessor it calls, or the value goes
  ''' through the wrong typed path for that slot.
  ''' </summary>
  Public Property qmdat As Date
    Get
      Return ic.DateByIndex(slotindex_qmdat)
    End Get
    Set(value As Date)
      ic.DateByIndex(slotindex_qmdat) = value
    End Set
  End Property

  Public Property ausvn As Date
    Get
      Return ic.DateByIndex(slotindex_ausvn)
    End Get
    Set(value As Date)
      ic.DateByIndex(slotindex_ausvn) = value
    End Set
  End Property

  Public Property qmtxt As String
    Get
      Return ic.StringByIndex(slotindex_qmtxt)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_qmtxt) = value
    End Set
  End Property

  Public Property priok As String
    Get
      Return ic.StringByIndex(slotindex_priok)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_priok) = value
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

  Public Property equnr As String
    Get
      Return ic.StringByIndex(slotindex_equnr)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_equnr) = value
    End Set
  End Property

  Public Property myequnr As String
    Get
      Return ic.StringByIndex(slotindex_myequnr)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_myequnr) = value
    End Set
  End Property

  Public Property tplnr As String
    Get
      Return ic.StringByIndex(slotindex_tplnr)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_tplnr) = value
    End Set
  End Property

  Public Property mytplnr As String
    Get
      Return ic.StringByIndex(slotindex_mytplnr)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_mytplnr) = value
    End Set
  End Property

  Public Property qmdab As Date
    Get
      Return ic.DateByIndex(slotindex_qmdab)
    End Get
    Set(value As Date)
      ic.DateByIndex(slotindex_qmdab) = value
    End Set
  End Property

  Public Property ls_kdauf As String
    Get
      Return ic.StringByIndex(slotindex_ls_kdauf)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_ls_kdauf) = value
    End Set
  End Property

  ''' <summary>
  ''' rkmng is the only Decimal property and uses DecimalByIndex in both directions. Fractional
  ''' amounts therefore stay Decimal and never pass through a floating-point type in this class.
  ''' </summary>
  Public Property rkmng As Decimal
    Get
      Return ic.DecimalByIndex(slotindex_rkmng)
    End Get
    Set(value As Decimal)
      ic.DecimalByIndex(slotindex_rkmng) = value
    End Set
  End Property

  Public Property mgein As String
    Get
      Return ic.StringByIndex(slotindex_mgein)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_mgein) = value
    End Set
  End Property

  Public Property qmart As String
    Get
      Return ic.StringByIndex(slotindex_qmart)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_qmart) = value
    End Set
  End Property

  Public Property vkorg As String
    Get
      Return ic.StringByIndex(slotindex_vkorg)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_vkorg) = value
    End Set
  End Property

  Public Property vtweg As String
    Get
      Return ic.StringByIndex(slotindex_vtweg)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_vtweg) = value
    End Set
  End Property

  Public Property spart As String
    Get
      Return ic.StringByIndex(slotindex_spart)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_spart) = value
    End Set
  End Property

  Public Property vkbur As String
    Get
      Return ic.StringByIndex(slotindex_vkbur)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_vkbur) = value
    End Set
  End Property

  Public Property qmcod As String
    Get
      Return ic.StringByIndex(slotindex_qmcod)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_qmcod) = value
    End Set
  End Property

  Public Property qmgrp As String
    Get
      Return ic.StringByIndex(slotindex_qmgrp)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_qmgrp) = value
    End Set
  End Property

  Public Property bstnk As String
    Get
      Return ic.StringByIndex(slotindex_bstnk)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_bstnk) = value
    End Set
  End Property

  Public Property kunum As String
    Get
      Return ic.StringByIndex(slotindex_kunum)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_kunum) = value
    End Set
  End Property

  Public Property mymatnr As String
    Get
      Return ic.StringByIndex(slotindex_mymatnr)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_mymatnr) = value
    End Set
  End Property

  Public Property mymatbez As String
    Get
      Return ic.StringByIndex(slotindex_mymatbez)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_mymatbez) = value
    End Set
  End Property

  Public Property mykdauf As String
    Get
      Return ic.StringByIndex(slotindex_mykdauf)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_mykdauf) = value
    End Set
  End Property

  Public Property myaudat As Date
    Get
      Return ic.DateByIndex(slotindex_myaudat)
    End Get
    Set(value As Date)
      ic.DateByIndex(slotindex_myaudat) = value
    End Set
  End Property

  Public Property myvbeln As String
    Get
      Return ic.StringByIndex(slotindex_myvbeln)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_myvbeln) = value
    End Set
  End Property

  Public Property mylifdt As Date
    Get
      Return ic.DateByIndex(slotindex_mylifdt)
    End Get
    Set(value As Date)
      ic.DateByIndex(slotindex_mylifdt) = value
    End Set
  End Property

  Public Property mymgein As String
    Get
      Return ic.StringByIndex(slotindex_mymgein)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_mymgein) = value
    End Set
  End Property

  Public Property mystatus As String
    Get
      Return ic.StringByIndex(slotindex_mystatus)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_mystatus) = value
    End Set
  End Property

  Public Property mystatuscodes As String
    Get
      Return ic.StringByIndex(slotindex_mystatuscodes)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_mystatuscodes) = value
    End Set
  End Property

  ''' <summary>
  ''' html_longtext, html_longtextreadonly and longtext are three separate slots. Setting one leaves
  ''' the other two untouched here, so nothing in this class keeps their contents related.
  ''' </summary>
  Public Property html_longtext As String
    Get
      Return ic.StringByIndex(slotindex_html_longtext)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_html_longtext) = value
    End Set
  End Property

  Public Property html_longtextreadonly As String
    Get
      Return ic.StringByIndex(slotindex_html_longtextreadonly)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_html_longtextreadonly) = value
    End Set
  End Property

  Public Property html_partners As String
    Get
      Return ic.StringByIndex(slotindex_html_partners)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_html_partners) = value
    End Set
  End Property

  Public Property longtext As String
    Get
      Return ic.StringByIndex(slotindex_longtext)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_longtext) = value
    End Set
  End Property

  Public Property eqktx As String
    Get
      Return ic.StringByIndex(slotindex_eqktx)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_eqktx) = value
    End Set
  End Property

  Public Property qmartx As String
    Get
      Return ic.StringByIndex(slotindex_qmartx)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_qmartx) = value
    End Set
  End Property

  Public Property status As String
    Get
      Return ic.StringByIndex(slotindex_status)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_status) = value
    End Set
  End Property

  ''' <summary>
  ''' isopen is typed String, not Boolean, and no conversion happens in either direction. A caller
  ''' compares text against whatever was stored rather than testing a flag.
  ''' </summary>
  Public Property isopen As String
    Get
      Return ic.StringByIndex(slotindex_isopen)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_isopen) = value
    End Set
  End Property

  ''' <summary>
  ''' Object slots are read with ObjectByIndex and cast with CType, which raises
  ''' InvalidCastException when the slot holds an object of another type. The setter stores the
  ''' value as given, with no check beyond the compile-time parameter type.
  ''' </summary>
  Public Property mysapdialog As sapdialog
    Get
      Return CType(ic.ObjectByIndex(slotindex_mysapdialog), sapdialog)
    End Get
    Set(value As sapdialog)
      ic.ObjectByIndex(slotindex_mysapdialog) = value
    End Set
  End Property

  ''' <summary>
  ''' Same object pattern as mysapdialog. The slot is independent of mykdpos and myposnr, so
  ''' assigning a vbapmini2 here changes neither string.
  ''' </summary>
  Public Property myvbapmini2 As vbapmini2
    Get
      Return CType(ic.ObjectByIndex(slotindex_myvbapmini2), vbapmini2)
    End Get
    Set(value As vbapmini2)
      ic.ObjectByIndex(slotindex_myvbapmini2) = value
    End Set
  End Property

  Public Property mykdpos As String
    Get
      Return ic.StringByIndex(slotindex_mykdpos)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_mykdpos) = value
    End Set
  End Property

  Public Property myposnr As String
    Get
      Return ic.StringByIndex(slotindex_myposnr)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_myposnr) = value
    End Set
  End Property

  Public Property myvrkme As String
    Get
      Return ic.StringByIndex(slotindex_myvrkme)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_myvrkme) = value
    End Set
  End Property

  ''' <summary>
  ''' A lipsmini is stored whole in its own object slot. Replacing it does not touch any of the
  ''' string slots that sit beside it.
  ''' </summary>
  Public Property mylipsmini As lipsmini
    Get
      Return CType(ic.ObjectByIndex(slotindex_mylipsmini), lipsmini)
    End Get
    Set(value As lipsmini)
      ic.ObjectByIndex(slotindex_mylipsmini) = value
    End Set
  End Property

  Public Property mykunnr As String
    Get
      Return ic.StringByIndex(slotindex_mykunnr)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_mykunnr) = value
    End Set
  End Property

  ''' <summary>
  ''' mykunnr and mycustomer are independent slots. Assigning a kna1 here does not update mykunnr,
  ''' and setting mykunnr does not replace the stored customer object.
  ''' </summary>
  Public Property mycustomer As kna1
    Get
      Return CType(ic.ObjectByIndex(slotindex_mycustomer), kna1)
    End Get
    Set(value As kna1)
      ic.ObjectByIndex(slotindex_mycustomer) = value
    End Set
  End Property

  Public Property contact_pernr_zm As String
    Get
      Return ic.StringByIndex(slotindex_contact_pernr_zm)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_contact_pernr_zm) = value
    End Set
  End Property

  ''' <summary>
  ''' The dropdown_ slots are plain strings like the others. This class neither parses nor validates
  ''' them, so their content is whatever was last written.
  ''' </summary>
  Public Property dropdown_contact_zm As String
    Get
      Return ic.StringByIndex(slotindex_dropdown_contact_zm)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_dropdown_contact_zm) = value
    End Set
  End Property

  Public Property dropdown_myequnr As String
    Get
      Return ic.StringByIndex(slotindex_dropdown_myequnr)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_dropdown_myequnr) = value
    End Set
  End Property

  Public Property dropdown_spart As String
    Get
      Return ic.StringByIndex(slotindex_dropdown_spart)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_dropdown_spart) = value
    End Set
  End Property

  Public Property dropdown_vkbur As String
    Get
      Return ic.StringByIndex(slotindex_dropdown_vkbur)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_dropdown_vkbur) = value
    End Set
  End Property

  ''' <summary>
  ''' Same object pattern as the other typed slots. It is not linked to mymatnr or matkx, which stay
  ''' separate string slots.
  ''' </summary>
  Public Property mymaramini As maramini
    Get
      Return CType(ic.ObjectByIndex(slotindex_mymaramini), maramini)
    End Get
    Set(value As maramini)
      ic.ObjectByIndex(slotindex_mymaramini) = value
    End Set
  End Property

  Public Property matkx As String
    Get
      Return ic.StringByIndex(slotindex_matkx)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_matkx) = value
    End Set
  End Property

  Public Property material_searchtext As String
    Get
      Return ic.StringByIndex(slotindex_material_searchtext)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_material_searchtext) = value
    End Set
  End Property

  Public Property material_searchtype As String
    Get
      Return ic.StringByIndex(slotindex_material_searchtype)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_material_searchtype) = value
    End Set
  End Property

  Public Property material_searchcomment As String
    Get
      Return ic.StringByIndex(slotindex_material_searchcomment)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_material_searchcomment) = value
    End Set
  End Property

  ''' <summary>
  ''' materialsearch_updatelevel is the only Integer property and uses IntegerByIndex. Any Integer,
  ''' including zero or a negative number, is passed through without a range check in this class.
  ''' </summary>
  Public Property materialsearch_updatelevel As Integer
    Get
      Return ic.IntegerByIndex(slotindex_materialsearch_updatelevel)
    End Get
    Set(value As Integer)
      ic.IntegerByIndex(slotindex_materialsearch_updatelevel) = value
    End Set
  End Property

  ''' <summary>
  ''' Folder slots are ReadOnly: a caller gets the Folder that FolderByIndex returns and works
  ''' inside it. Through this class, no different folder can be assigned to the slot.
  ''' </summary>
  Public ReadOnly Property materialsearch As Folder
    Get
      Return ic.FolderByIndex(slotindex_materialsearch)
    End Get
  End Property

  ''' <summary>
  ''' Cast on read like the other object slots, so a stored object that is not a tq80 makes the
  ''' getter raise InvalidCastException.
  ''' </summary>
  Public Property mytq80 As tq80
    Get
      Return CType(ic.ObjectByIndex(slotindex_mytq80), tq80)
    End Get
    Set(value As tq80)
      ic.ObjectByIndex(slotindex_mytq80) = value
    End Set
  End Property

  Public Property dropdown_priok As String
    Get
      Return ic.StringByIndex(slotindex_dropdown_priok)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_dropdown_priok) = value
    End Set
  End Property

  Public Property dropdown_codeandgroup As String
    Get
      Return ic.StringByIndex(slotindex_dropdown_codeandgroup)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_dropdown_codeandgroup) = value
    End Set
  End Property

  ''' <summary>
  ''' codeandgroup and dropdown_codeandgroup are distinct slots, just as priok and dropdown_priok
  ''' are. Writing either member of a pair leaves the other as it was.
  ''' </summary>
  Public Property codeandgroup As String
    Get
      Return ic.StringByIndex(slotindex_codeandgroup)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_codeandgroup) = value
    End Set
  End Property

  ''' <summary>
  ''' The five _tab folders (priok_tab, qpgt_tab, qpct_tab, tvkbt_tab and tspat_tab) follow the same
  ''' read-only pattern as materialsearch.
  ''' </summary>
  Public ReadOnly Property priok_tab As Folder
    Get
      Return ic.FolderByIndex(slotindex_priok_tab)
    End Get
  End Property

  Public ReadOnly Property qpgt_tab As Folder
    Get
      Return ic.FolderByIndex(slotindex_qpgt_tab)
    End Get
  End Property

  Public ReadOnly Property qpct_tab As Folder
    Get
      Return ic.FolderByIndex(slotindex_qpct_tab)
    End Get
  End Property

  Public ReadOnly Property tvkbt_tab As Folder
    Get
      Return ic.FolderByIndex(slotindex_tvkbt_tab)
    End Get
  End Property

  Public ReadOnly Property tspat_tab As Folder
    Get
      Return ic.FolderByIndex(slotindex_tspat_tab)
    End Get
  End Property

  ''' <summary>
  ''' viqmel_input, viqmel_output and their 2 and 3 variants are six distinct folder slots. Nothing
  ''' in this class copies data between an input folder and its output folder.
  ''' </summary>
  Public ReadOnly Property viqmel_input As Folder
    Get
      Return ic.FolderByIndex(slotindex_viqmel_input)
    End Get
  End Property

  Public ReadOnly Property viqmel_output As Folder
    Get
      Return ic.FolderByIndex(slotindex_viqmel_output)
    End Get
  End Property

  Public ReadOnly Property viqmel_input2 As Folder
    Get
      Return ic.FolderByIndex(slotindex_viqmel_input2)
    End Get
  End Property

  Public ReadOnly Property viqmel_output2 As Folder
    Get
      Return ic.FolderByIndex(slotindex_viqmel_output2)
    End Get
  End Property

  Public ReadOnly Property viqmel_input3 As Folder
    Get
      Return ic.FolderByIndex(slotindex_viqmel_input3)
    End Get
  End Property

  Public ReadOnly Property viqmel_output3 As Folder
    Get
      Return ic.FolderByIndex(slotindex_viqmel_output3)
    End Get
  End Property

  ''' <summary>
  ''' contacts_input and contacts_output are a further separate pair of folder slots, with no link
  ''' to the viqmel folders in this class.
  ''' </summary>
  Public ReadOnly Property contacts_input As Folder
    Get
      Return ic.FolderByIndex(slotindex_contacts_input)
    End Get
  End Property

  Public ReadOnly Property contacts_output As Folder
    Get
      Return ic.FolderByIndex(slotindex_contacts_output)
    End Get
  End Property

  ''' <summary>
  ''' Like every folder here, rfcmessages is fetched from ic on each get. Whether two reads give the
  ''' same Folder object depends on FolderByIndex.
  ''' </summary>
  Public ReadOnly Property rfcmessages As Folder
    Get
      Return ic.FolderByIndex(slotindex_rfcmessages)
    End Get
  End Property

  ''' <summary>
  ''' Builds a new S10_Slots_viqmel on every call, passing the same ic. Repeated calls give separate
  ''' objects over one ic, and this method reads none of the Shared slot numbers itself.
  ''' </summary>
  Public Function Slot() As S10_Slots_viqmel
    Return New S10_Slots_viqmel(ic)
  End Function

End Class
