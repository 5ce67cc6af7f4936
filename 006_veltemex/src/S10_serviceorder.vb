Imports NormeLor

''' <summary>
''' Typed view of one serviceorder object. Every property reads or writes through a slot index
''' looked up by name, so the index fields below must be filled before any property is used.
''' </summary>
Public Class S10_serviceorder : Inherits Any

 ''' <summary>
 ''' These indexes are Shared, so one set serves every instance. They stay 0, the Integer default,
 ''' until Initialize_slotindex runs, and until then every property uses the same index 0. Being
 ''' Friend, they can also be assigned from elsewhere in the assembly.
 ''' </summary>
 Friend Shared slotindex_aufnr As Integer
 ''' <summary>
 ''' The index fields are declared in the same sequence as the lookups in Initialize_slotindex and
 ''' as the properties further down. Keeping the three lists in step makes a missing entry easy to
 ''' spot by comparing them, though nothing in the compiler requires this order.
 ''' </summary>
 Friend Shared slotindex_aufpl As Integer
 Friend Shared slotindex_aplzl As Integer
 Friend Shared slotindex_tplnr As Integer
 Friend Shared slotindex_strno As Integer
 Friend Shared slotindex_artpr As Integer
 Friend Shared slotindex_arbid As Integer
 Friend Shared slotindex_priok As Integer
 Friend Shared slotindex_equnr As Integer
 Friend Shared slotindex_iloan As Integer
 Friend Shared slotindex_iloai As Integer
 ''' <summary>
 ''' The field itself carries no type. Whether a slot is read as String, DateTime, Decimal, Folder
 ''' or attachment depends only on which ByIndex accessor the matching property calls with this
 ''' number.
 ''' </summary>
 Friend Shared slotindex_kunum As Integer
 Friend Shared slotindex_qmnum As Integer
 Friend Shared slotindex_serialnr As Integer
 Friend Shared slotindex_sermat As Integer
 Friend Shared slotindex_auart As Integer
 Friend Shared slotindex_autyp As Integer
 Friend Shared slotindex_refnr As Integer
 Friend Shared slotindex_ernam As Integer
 Friend Shared slotindex_erdat As Integer
 Friend Shared slotindex_aenam As Integer
 Friend Shared slotindex_aedat As Integer
 Friend Shared slotindex_ktext As Integer
 Friend Shared slotindex_ltext As Integer
 Friend Shared slotindex_bukrs As Integer
 Friend Shared slotindex_werks As Integer
 Friend Shared slotindex_gsber As Integer
 Friend Shared slotindex_kokrs As Integer
 Friend Shared slotindex_objid As Integer
 Friend Shared slotindex_objnr As Integer
 Friend Shared slotindex_erfzeit As Integer
 Friend Shared slotindex_aezeit As Integer
 Friend Shared slotindex_vkorg As Integer
 Friend Shared slotindex_vtweg As Integer
 Friend Shared slotindex_spart As Integer
 ''' <summary>
 ''' The underscore is part of the slot name. The field, the string passed to IndexByName and the
 ''' property all share the spelling adrnr_iloa, so a rename has to touch all three to stay aligned.
 ''' </summary>
 Friend Shared slotindex_adrnr_iloa As Integer
 Friend Shared slotindex_vornr As Integer
 Friend Shared slotindex_ltxa1 As Integer
 Friend Shared slotindex_rsanz As Integer
 Friend Shared slotindex_larnt As Integer
 Friend Shared slotindex_rueck As Integer
 Friend Shared slotindex_rmzhl As Integer
 ''' <summary>
 ''' The index for v_objnr is separate from slotindex_objnr. After initialization the two properties
 ''' read distinct slots, but before it both hold 0 like every other index.
 ''' </summary>
 Friend Shared slotindex_v_objnr As Integer
 Friend Shared slotindex_wempf As Integer
 ''' <summary>
 ''' arbei and ismnw use these indexes with DecimalByIndex. If such an index pointed at a slot meant
 ''' for text, the mismatch would only show when the accessor runs, not at compile time.
 ''' </summary>
 Friend Shared slotindex_arbei As Integer
 Friend Shared slotindex_arbeh As Integer
 Friend Shared slotindex_ismnw As Integer
 Friend Shared slotindex_fsavd As Integer
 Friend Shared slotindex_fsavz As Integer
 Friend Shared slotindex_fsedd As Integer
 Friend Shared slotindex_fsedz As Integer
 Friend Shared slotindex_ssavd As Integer
 Friend Shared slotindex_ssavz As Integer
 Friend Shared slotindex_ssedd As Integer
 Friend Shared slotindex_ssedz As Integer
 Friend Shared slotindex_isdd As Integer
 Friend Shared slotindex_isdz As Integer
 Friend Shared slotindex_iedd As Integer
 Friend Shared slotindex_iedz As Integer
 Friend Shared slotindex_ntanf As Integer
 Friend Shared slotindex_ntanz As Integer
 Friend Shared slotindex_ntend As Integer
 Friend Shared slotindex_ntenz As Integer
 Friend Shared slotindex_date1out As Integer
 Friend Shared slotindex_time1out As Integer
 Friend Shared slotindex_date2out As Integer
 Friend Shared slotindex_time2out As Integer
 ''' <summary>
 ''' longtext and longtextoperation share a prefix but have their own fields and their own lookup
 ''' strings, so they never share a slot once initialized.
 ''' </summary>
 Friend Shared slotindex_longtext As Integer
 Friend Shared slotindex_longtextoperation As Integer
 Friend Shared slotindex_arbpl As Integer
 Friend Shared slotindex_arbpltext As Integer
 ''' <summary>
 ''' From here to the end, the indexes serve Folder properties and the single attachment property
 ''' instead of scalar values. They are still plain Integers filled by the same IndexByName call.
 ''' </summary>
 Friend Shared slotindex_confirmations As Integer
 Friend Shared slotindex_materials As Integer
 Friend Shared slotindex_ordermaterials As Integer
 Friend Shared slotindex_attachments As Integer
 ''' <summary>
 ''' slotindex_attachment differs from slotindex_attachments by one letter. Mixing them up in a
 ''' property would make ObjectByIndex or FolderByIndex read the other kind's slot.
 ''' </summary>
 Friend Shared slotindex_attachment As Integer
 Friend Shared slotindex_pdf_confirmations As Integer
 ''' <summary>
 ''' confirmations2 has its own index, its own lookup string and its own read-only property. It does
 ''' not alias confirmations.
 ''' </summary>
 Friend Shared slotindex_confirmations2 As Integer
 Friend Shared slotindex_pdf_materials As Integer
 Friend Shared slotindex_additionalservicesview As Integer
 ''' <summary>
 ''' Adding a slot takes three edits: a field here, a lookup in Initialize_slotindex and a property.
 ''' If the lookup is left out, the new index stays at 0 and shares that slot with any other index
 ''' still at 0.
 ''' </summary>
 Friend Shared slotindex_pdf_additionalservices As Integer

''' <summary>
''' Only the class name is set here. No slot index is looked up, so a new instance's properties are
''' not usable until Initialize_slotindex has run at least once.
''' </summary>
Public Sub New()
' Every instance gets the same literal, and the constructor touches nothing else, so no shared
' index changes when an object is created.
S10classname = "serviceorder"
End Sub
''' <summary>
''' Fills every shared index from its slot name. Although this is an instance method, it overwrites
''' values that all instances read, so calling it again affects every existing object. Each lookup
''' stands alone, so the order of these lines does not matter.
''' </summary>
Public Sub Initialize_slotindex()
 ' The quoted string, not the property name, selects the slot. Renaming a property keeps its slot,
 ' while changing a string here redirects every property that uses that index.
 slotindex_aufnr = ic.IndexByName("aufnr")
 ' Each assignment replaces the stored index outright. A second run leaves an index as it was only
 ' if IndexByName returns the same number for the same name again.
 slotindex_aufpl = ic.IndexByName("aufpl")
 slotindex_aplzl = ic.IndexByName("aplzl")
 slotindex_tplnr = ic.IndexByName("tplnr")
 slotindex_strno = ic.IndexByName("strno")
 slotindex_artpr = ic.IndexByName("artpr")
 slotindex_arbid = ic.IndexByName("arbid")
 slotindex_priok = ic.IndexByName("priok")
 slotindex_equnr = ic.IndexByName("equnr")
 slotindex_iloan = ic.IndexByName("iloan")
 slotindex_iloai = ic.IndexByName("iloai")
 slotindex_kunum = ic.IndexByName("kunum")
 slotindex_qmnum = ic.IndexByName("qmnum")
 slotindex_serialnr = ic.IndexByName("serialnr")
 slotindex_sermat = ic.IndexByName("sermat")
 slotindex_auart = ic.IndexByName("auart")
 slotindex_autyp = ic.IndexByName("autyp")
 slotindex_refnr = ic.IndexByName("refnr")
 slotindex_ernam = ic.IndexByName("ernam")
 slotindex_erdat = ic.IndexByName("erdat")
 slotindex_aenam = ic.IndexByName("aenam")
 slotindex_aedat = ic.IndexByName("aedat")
 slotindex_ktext = ic.IndexByName("ktext")
 slotindex_ltext = ic.IndexByName("ltext")
 slotindex_bukrs = ic.IndexByName("bukrs")
 slotindex_werks = ic.IndexByName("werks")
 slotindex_gsber = ic.IndexByName("gsber")
 slotindex_kokrs = ic.IndexByName("kokrs")
 slotindex_objid = ic.IndexByName("objid")
 ' "objnr" is looked up here and "v_objnr" further down. If a typo made the two strings equal,
 ' both properties would read and write one slot.
 slotindex_objnr = ic.IndexByName("objnr")
 slotindex_erfzeit = ic.IndexByName("erfzeit")
 slotindex_aezeit = ic.IndexByName("aezeit")
 slotindex_vkorg = ic.IndexByName("vkorg")
 slotindex_vtweg = ic.IndexByName("vtweg")
 slotindex_spart = ic.IndexByName("spart")
 ' The string includes the underscore exactly as the field name does. This is the only lookup name
 ' here that joins two parts with an underscore apart from v_objnr and the pdf_ names.
 slotindex_adrnr_iloa = ic.IndexByName("adrnr_iloa")
 slotindex_vornr = ic.IndexByName("vornr")
 slotindex_ltxa1 = ic.IndexByName("ltxa1")
 slotindex_rsanz = ic.IndexByName("rsanz")
 slotindex_larnt = ic.IndexByName("larnt")
 slotindex_rueck = ic.IndexByName("rueck")
 slotindex_rmzhl = ic.IndexByName("rmzhl")
 slotindex_v_objnr = ic.IndexByName("v_objnr")
 slotindex_wempf = ic.IndexByName("wempf")
 slotindex_arbei = ic.IndexByName("arbei")
 slotindex_arbeh = ic.IndexByName("arbeh")
 slotindex_ismnw = ic.IndexByName("ismnw")
 ' The scheduling pairs are looked up one name at a time: "fsavd" and "fsavz" are separate calls,
 ' so a date and its time field get independent indexes.
 slotindex_fsavd = ic.IndexByName("fsavd")
 slotindex_fsavz = ic.IndexByName("fsavz")
 slotindex_fsedd = ic.IndexByName("fsedd")
 slotindex_fsedz = ic.IndexByName("fsedz")
 slotindex_ssavd = ic.IndexByName("ssavd")
 slotindex_ssavz = ic.IndexByName("ssavz")
 slotindex_ssedd = ic.IndexByName("ssedd")
 slotindex_ssedz = ic.IndexByName("ssedz")
 slotindex_isdd = ic.IndexByName("isdd")
 slotindex_isdz = ic.IndexByName("isdz")
 slotindex_iedd = ic.IndexByName("iedd")
 slotindex_iedz = ic.IndexByName("iedz")
 slotindex_ntanf = ic.IndexByName("ntanf")
 slotindex_ntanz = ic.IndexByName("ntanz")
 slotindex_ntend = ic.IndexByName("ntend")
 slotindex_ntenz = ic.IndexByName("ntenz")
 ' "date1out" through "time2out" are looked up in the same date-then-time order as the scheduling
 ' pairs above.
 slotindex_date1out = ic.IndexByName("date1out")
 slotindex_time1out = ic.IndexByName("time1out")
 slotindex_date2out = ic.IndexByName("date2out")
 slotindex_time2out = ic.IndexByName("time2out")
 slotindex_longtext = ic.IndexByName("longtext")
 ' The whole string "longtextoperation" is passed, separately from "longtext" on the line above.
 ' Changing either string redirects only its own property.
 slotindex_longtextoperation = ic.IndexByName("longtextoperation")
 slotindex_arbpl = ic.IndexByName("arbpl")
 slotindex_arbpltext = ic.IndexByName("arbpltext")
 ' Folder slots go through the same IndexByName call as scalar slots. Nothing in this method tells
 ' a folder name from a text name.
 slotindex_confirmations = ic.IndexByName("confirmations")
 slotindex_materials = ic.IndexByName("materials")
 slotindex_ordermaterials = ic.IndexByName("ordermaterials")
 slotindex_attachments = ic.IndexByName("attachments")
 ' This lookup is for "attachment", singular, one line after "attachments". The two indexes feed
 ' different accessors, ObjectByIndex and FolderByIndex.
 slotindex_attachment = ic.IndexByName("attachment")
 slotindex_pdf_confirmations = ic.IndexByName("pdf_confirmations")
 ' "confirmations2" is its own lookup, so confirmations2 gets a slot index independent of
 ' "confirmations" looked up above.
 slotindex_confirmations2 = ic.IndexByName("confirmations2")
 slotindex_pdf_materials = ic.IndexByName("pdf_materials")
 slotindex_additionalservicesview = ic.IndexByName("additionalservicesview")
 ' This is the last lookup. Any slot added later needs its line here too, or its property keeps
 ' index 0, or whatever value an earlier assignment left.
 slotindex_pdf_additionalservices = ic.IndexByName("pdf_additionalservices")
End Sub

 ''' <summary>
 ''' Every scalar property has this shape: getter and setter use the same index and the same typed
 ''' accessor. A value that is set is read back from that slot with no conversion or checking in
 ''' this class.
 ''' </summary>
 Public Property aufnr As String
  Get
   Return ic.StringByIndex(slotindex_aufnr)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_aufnr) = value
  End Set
 End Property
 ''' <summary>
 ''' String setters pass value on exactly as given, Nothing included. This class adds no default,
 ''' trimming or length check before the accessor call.
 ''' </summary>
 Public Property aufpl As String
  Get
   Return ic.StringByIndex(slotindex_aufpl)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_aufpl) = value
  End Set
 End Property
 Public Property aplzl As String
  Get
   Return ic.StringByIndex(slotindex_aplzl)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_aplzl) = value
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
 Public Property strno As String
  Get
   Return ic.StringByIndex(slotindex_strno)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_strno) = value
  End Set
 End Property
 Public Property artpr As String
  Get
   Return ic.StringByIndex(slotindex_artpr)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_artpr) = value
  End Set
 End Property
 Public Property arbid As String
  Get
   Return ic.StringByIndex(slotindex_arbid)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_arbid) = value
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
 Public Property equnr As String
  Get
   Return ic.StringByIndex(slotindex_equnr)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_equnr) = value
  End Set
 End Property
 Public Property iloan As String
  Get
   Return ic.StringByIndex(slotindex_iloan)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_iloan) = value
  End Set
 End Property
 Public Property iloai As String
  Get
   Return ic.StringByIndex(slotindex_iloai)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_iloai) = value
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
 Public Property qmnum As String
  Get
   Return ic.StringByIndex(slotindex_qmnum)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_qmnum) = value
  End Set
 End Property
 Public Property serialnr As String
  Get
   Return ic.StringByIndex(slotindex_serialnr)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_serialnr) = value
  End Set
 End Property
 Public Property sermat As String
  Get
   Return ic.StringByIndex(slotindex_sermat)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_sermat) = value
  End Set
 End Property
 Public Property auart As String
  Get
   Return ic.StringByIndex(slotindex_auart)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_auart) = value
  End Set
 End Property
 Public Property autyp As String
  Get
   Return ic.StringByIndex(slotindex_autyp)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_autyp) = value
  End Set
 End Property
 Public Property refnr As String
  Get
   Return ic.StringByIndex(slotindex_refnr)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_refnr) = value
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
 ''' <summary>
 ''' Dates are DateTime, while the matching creation time, erfzeit, is a separate String property. A
 ''' full point in time needs both.
 ''' </summary>
 Public Property erdat As DateTime
  Get
   ' DateTime is a value type, so the setter never receives Nothing. In VB, assigning Nothing to
   ' erdat stores DateTime.MinValue, which reads back the same as an explicit DateTime.MinValue.
   Return ic.DateByIndex(slotindex_erdat)
  End Get
  Set(value As DateTime)
   ic.DateByIndex(slotindex_erdat) = value
  End Set
 End Property
 Public Property aenam As String
  Get
   Return ic.StringByIndex(slotindex_aenam)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_aenam) = value
  End Set
 End Property
 Public Property aedat As DateTime
  Get
   ' aenam, aedat and aezeit are three independent slots. Setting aedat leaves aenam and aezeit as
   ' they were, so a caller updating one has to set the others itself.
   Return ic.DateByIndex(slotindex_aedat)
  End Get
  Set(value As DateTime)
   ic.DateByIndex(slotindex_aedat) = value
  End Set
 End Property
 Public Property ktext As String
  Get
   Return ic.StringByIndex(slotindex_ktext)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_ktext) = value
  End Set
 End Property
 Public Property ltext As String
  Get
   Return ic.StringByIndex(slotindex_ltext)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_ltext) = value
  End Set
 End Property
 Public Property bukrs As String
  Get
   Return ic.StringByIndex(slotindex_bukrs)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_bukrs) = value
  End Set
 End Property
 Public Property werks As String
  Get
   Return ic.StringByIndex(slotindex_werks)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_werks) = value
  End Set
 End Property
 Public Property gsber As String
  Get
   Return ic.StringByIndex(slotindex_gsber)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_gsber) = value
  End Set
 End Property
 Public Property kokrs As String
  Get
   Return ic.StringByIndex(slotindex_kokrs)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_kokrs) = value
  End Set
 End Property
 Public Property objid As String
  Get
   Return ic.StringByIndex(slotindex_objid)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_objid) = value
  End Set
 End Property
 Public Property objnr As String
  Get
   Return ic.StringByIndex(slotindex_objnr)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_objnr) = value
  End Set
 End Property
 ''' <summary>
 ''' Stored as a String and not combined with erdat. Nothing in this class checks its format.
 ''' </summary>
 Public Property erfzeit As String
  Get
   Return ic.StringByIndex(slotindex_erfzeit)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_erfzeit) = value
  End Set
 End Property
 Public Property aezeit As String
  Get
   Return ic.StringByIndex(slotindex_aezeit)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_aezeit) = value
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
 Public Property adrnr_iloa As String
  Get
   Return ic.StringByIndex(slotindex_adrnr_iloa)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_adrnr_iloa) = value
  End Set
 End Property
 Public Property vornr As String
  Get
   Return ic.StringByIndex(slotindex_vornr)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_vornr) = value
  End Set
 End Property
 Public Property ltxa1 As String
  Get
   Return ic.StringByIndex(slotindex_ltxa1)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_ltxa1) = value
  End Set
 End Property
 Public Property rsanz As String
  Get
   Return ic.StringByIndex(slotindex_rsanz)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_rsanz) = value
  End Set
 End Property
 Public Property larnt As String
  Get
   Return ic.StringByIndex(slotindex_larnt)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_larnt) = value
  End Set
 End Property
 Public Property rueck As String
  Get
   Return ic.StringByIndex(slotindex_rueck)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_rueck) = value
  End Set
 End Property
 Public Property rmzhl As String
  Get
   Return ic.StringByIndex(slotindex_rmzhl)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_rmzhl) = value
  End Set
 End Property
 Public Property v_objnr As String
  Get
   Return ic.StringByIndex(slotindex_v_objnr)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_v_objnr) = value
  End Set
 End Property
 Public Property wempf As String
  Get
   Return ic.StringByIndex(slotindex_wempf)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_wempf) = value
  End Set
 End Property
 ''' <summary>
 ''' arbei and ismnw are the only Decimal properties. If the type changes, the getter and setter
 ''' must switch to the matching ByIndex accessor together.
 ''' </summary>
 Public Property arbei As Decimal
  Get
   ' Assigning Nothing to arbei stores 0D, the Decimal default. On a later read, that value cannot
   ' be told apart from a deliberate 0.
   Return ic.DecimalByIndex(slotindex_arbei)
  End Get
  Set(value As Decimal)
   ic.DecimalByIndex(slotindex_arbei) = value
  End Set
 End Property
 ''' <summary>
 ''' Held in its own String slot, apart from arbei. The number and this text are set separately, and
 ''' nothing here keeps them consistent.
 ''' </summary>
 Public Property arbeh As String
  Get
   Return ic.StringByIndex(slotindex_arbeh)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_arbeh) = value
  End Set
 End Property
 Public Property ismnw As Decimal
  Get
   ' The Decimal is passed straight to DecimalByIndex with no rounding in this class. For example,
   ' 1.25 is handed on as 1.25 and 1.250 keeps its own scale.
   Return ic.DecimalByIndex(slotindex_ismnw)
  End Get
  Set(value As Decimal)
   ic.DecimalByIndex(slotindex_ismnw) = value
  End Set
 End Property
 ''' <summary>
 ''' From here on, each DateTime property is followed by a String property for its time, for example
 ''' fsavd with fsavz and ntanf with ntanz. Setting only the date half leaves the time slot
 ''' unchanged.
 ''' </summary>
 Public Property fsavd As DateTime
  Get
   ' The full DateTime value, including any time-of-day part, goes to DateByIndex. This class does
   ' not strip that part, and it does not reconcile it with the separate fsavz string.
   Return ic.DateByIndex(slotindex_fsavd)
  End Get
  Set(value As DateTime)
   ic.DateByIndex(slotindex_fsavd) = value
  End Set
 End Property
 Public Property fsavz As String
  Get
   Return ic.StringByIndex(slotindex_fsavz)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_fsavz) = value
  End Set
 End Property
 Public Property fsedd As DateTime
  Get
   Return ic.DateByIndex(slotindex_fsedd)
  End Get
  Set(value As DateTime)
   ic.DateByIndex(slotindex_fsedd) = value
  End Set
 End Property
 Public Property fsedz As String
  Get
   Return ic.StringByIndex(slotindex_fsedz)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_fsedz) = value
  End Set
 End Property
 Public Property ssavd As DateTime
  Get
   Return ic.DateByIndex(slotindex_ssavd)
  End Get
  Set(value As DateTime)
   ic.DateByIndex(slotindex_ssavd) = value
  End Set
 End Property
 Public Property ssavz As String
  Get
   Return ic.StringByIndex(slotindex_ssavz)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_ssavz) = value
  End Set
 End Property
 Public Property ssedd As DateTime
  Get
   ' ssedd is written on its own. To move this end date and its time, ssedd and ssedz must both be
   ' set, in either order, since neither setter touches the other slot.
   Return ic.DateByIndex(slotindex_ssedd)
  End Get
  Set(value As DateTime)
   ic.DateByIndex(slotindex_ssedd) = value
  End Set
 End Property
 Public Property ssedz As String
  Get
   Return ic.StringByIndex(slotindex_ssedz)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_ssedz) = value
  End Set
 End Property
 Public Property isdd As DateTime
  Get
   Return ic.DateByIndex(slotindex_isdd)
  End Get
  Set(value As DateTime)
   ic.DateByIndex(slotindex_isdd) = value
  End Set
 End Property
 Public Property isdz As String
  Get
   Return ic.StringByIndex(slotindex_isdz)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_isdz) = value
  End Set
 End Property
 Public Property iedd As DateTime
  Get
   Return ic.DateByIndex(slotindex_iedd)
  End Get
  Set(value As DateTime)
   ic.DateByIndex(slotindex_iedd) = value
  End Set
 End Property
 Public Property iedz As String
  Get
   Return ic.StringByIndex(slotindex_iedz)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_iedz) = value
  End Set
 End Property
 ''' <summary>
 ''' Like the other dates, ntanf = Nothing stores DateTime.MinValue and leaves ntanz unchanged.
 ''' </summary>
 Public Property ntanf As DateTime
  Get
   Return ic.DateByIndex(slotindex_ntanf)
  End Get
  Set(value As DateTime)
   ic.DateByIndex(slotindex_ntanf) = value
  End Set
 End Property
 Public Property ntanz As String
  Get
   Return ic.StringByIndex(slotindex_ntanz)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_ntanz) = value
  End Set
 End Property
 Public Property ntend As DateTime
  Get
   Return ic.DateByIndex(slotindex_ntend)
  End Get
  Set(value As DateTime)
   ic.DateByIndex(slotindex_ntend) = value
  End Set
 End Property
 Public Property ntenz As String
  Get
   Return ic.StringByIndex(slotindex_ntenz)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_ntenz) = value
  End Set
 End Property
 ''' <summary>
 ''' Same split as the scheduling fields: date1out pairs with time1out and date2out with time2out.
 ''' </summary>
 Public Property date1out As DateTime
  Get
   ' date1out follows the same DateByIndex pattern. A DateTime.MinValue read here can mean either
   ' that MinValue or Nothing was assigned earlier.
   Return ic.DateByIndex(slotindex_date1out)
  End Get
  Set(value As DateTime)
   ic.DateByIndex(slotindex_date1out) = value
  End Set
 End Property
 Public Property time1out As String
  Get
   Return ic.StringByIndex(slotindex_time1out)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_time1out) = value
  End Set
 End Property
 Public Property date2out As DateTime
  Get
   Return ic.DateByIndex(slotindex_date2out)
  End Get
  Set(value As DateTime)
   ic.DateByIndex(slotindex_date2out) = value
  End Set
 End Property
 Public Property time2out As String
  Get
   Return ic.StringByIndex(slotindex_time2out)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_time2out) = value
  End Set
 End Property
 Public Property longtext As String
  Get
   ' longtext uses the same StringByIndex accessor as the short text fields. This class sets no
   ' size limit, so long and short texts are treated alike here.
   Return ic.StringByIndex(slotindex_longtext)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_longtext) = value
  End Set
 End Property
 Public Property longtextoperation As String
  Get
   Return ic.StringByIndex(slotindex_longtextoperation)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_longtextoperation) = value
  End Set
 End Property
 Public Property arbpl As String
  Get
   ' arbpl and arbpltext are separate slots. Setting arbpl does not refresh arbpltext, so the text
   ' stays whatever was last stored until it is set explicitly.
   Return ic.StringByIndex(slotindex_arbpl)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_arbpl) = value
  End Set
 End Property
 Public Property arbpltext As String
  Get
   Return ic.StringByIndex(slotindex_arbpltext)
  End Get
  Set(value As String)
   ic.StringByIndex(slotindex_arbpltext) = value
  End Set
 End Property
 ''' <summary>
 ''' Folder properties have no setter. The folder held in a slot cannot be replaced through this
 ''' class, and any change goes through the returned Folder.
 ''' </summary>
 Public ReadOnly Property confirmations As Folder
  Get
   ' Each read calls FolderByIndex again. A caller working through many items can hold the
   ' returned Folder in a variable instead of reading the property repeatedly.
   Return ic.FolderByIndex(slotindex_confirmations)
  End Get
 End Property
 Public ReadOnly Property materials As Folder
  Get
   Return ic.FolderByIndex(slotindex_materials)
  End Get
 End Property
 Public ReadOnly Property ordermaterials As Folder
  Get
   Return ic.FolderByIndex(slotindex_ordermaterials)
  End Get
 End Property
 Public ReadOnly Property attachments As Folder
  Get
   Return ic.FolderByIndex(slotindex_attachments)
  End Get
 End Property
 ''' <summary>
 ''' The only object-valued property with a setter. It holds a single attachment in its own slot,
 ''' apart from the attachments folder.
 ''' </summary>
 Public Property attachment As attachment
  Get
   ' The getter's declared type is attachment, so whatever ObjectByIndex yields must convert to
   ' that type for the read to succeed.
   Return ic.ObjectByIndex(slotindex_attachment)
  End Get
  Set(value As attachment)
   ' Because the parameter is typed attachment, only an attachment, a type derived from it, or
   ' Nothing can be passed. The compiler enforces this before ObjectByIndex is reached.
   ic.ObjectByIndex(slotindex_attachment) = value
  End Set
 End Property
 Public ReadOnly Property pdf_confirmations As Folder
  Get
   ' pdf_confirmations has its own index, so it is a different slot from confirmations and
   ' confirmations2, even though all three are read through FolderByIndex.
   Return ic.FolderByIndex(slotindex_pdf_confirmations)
  End Get
 End Property
 Public ReadOnly Property confirmations2 As Folder
  Get
   Return ic.FolderByIndex(slotindex_confirmations2)
  End Get
 End Property
 Public ReadOnly Property pdf_materials As Folder
  Get
   Return ic.FolderByIndex(slotindex_pdf_materials)
  End Get
 End Property
 Public ReadOnly Property additionalservicesview As Folder
  Get
   ' additionalservicesview and pdf_additionalservices use separate indexes. Reading one never
   ' returns the other's folder once Initialize_slotindex has run.
   Return ic.FolderByIndex(slotindex_additionalservicesview)
  End Get
 End Property
 Public ReadOnly Property pdf_additionalservices As Folder
  Get
   Return ic.FolderByIndex(slotindex_pdf_additionalservices)
  End Get
 End Property
 ''' <summary>
 ''' Creates a new S10_Slots_serviceorder on every call, passing ic. A caller that needs it
 ''' repeatedly can keep the returned object instead of calling again.
 ''' </summary>
 Public Function Slot() As S10_Slots_serviceorder
  ' Assigning to the function name works like Return here because nothing follows it. The new
  ' object is given this instance's ic, the same member every property above reads through.
  Slot = New S10_Slots_serviceorder(ic)
 End Function

End Class
