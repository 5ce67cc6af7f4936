Imports System.ComponentModel
''' <summary>
''' Typed view over the slots of a vbkpaka object. Every property reads or writes through ic by
''' a stored slot index. Initialize_slotindex must fill those indices before any property or
''' Slot() is used. Adding a field takes four matching edits: a shared index, its lookup in
''' Initialize_slotindex, the property here, and the slot property in S10_Slots_vbkpaka.
''' </summary>
Public Class S10_vbkpaka 
	Inherits NormeLor.Any
	''' <summary>
	''' The constructor sets only the class name. It fills none of the shared indices and does not
	''' assign ic, so an instance is not usable through its properties until Initialize_slotindex
	''' has run.
	''' </summary>
	Sub New()
		S10classname = "vbkpaka"
	End Sub

	''' <summary>
	''' These indices are Shared, so one set serves every instance. All instances must therefore
	''' share one slot layout, and each call of Initialize_slotindex overwrites the indices for
	''' all of them. Until it runs, every index is 0, so every accessor would address the same
	''' slot. They are Friend so that S10_Slots_vbkpaka can read them.
	''' </summary>
	Friend Shared slotindex_mandt As Integer
	''' <summary>
	''' The declaration order matches the lookup order below and the property order in both classes.
	''' The stored index values come from IndexByName and need not rise in that order.
	''' </summary>
	Friend Shared slotindex_kunde As Integer
	Friend Shared slotindex_parvw As Integer
	Friend Shared slotindex_trvog As Integer
	Friend Shared slotindex_vkorg As Integer
	Friend Shared slotindex_ktabg As Integer
	Friend Shared slotindex_ktaar As Integer
	Friend Shared slotindex_vbeln As Integer
	Friend Shared slotindex_erdat As Integer
	Friend Shared slotindex_erzet As Integer
	Friend Shared slotindex_ernam As Integer
	Friend Shared slotindex_aedat As Integer
	Friend Shared slotindex_aezet As Integer
	Friend Shared slotindex_aenam As Integer
	Friend Shared slotindex_vbtyp As Integer
	Friend Shared slotindex_vtweg As Integer
	Friend Shared slotindex_spart As Integer
	Friend Shared slotindex_vkbur As Integer
	Friend Shared slotindex_vkgrp As Integer
	Friend Shared slotindex_ktaen As Integer
	Friend Shared slotindex_ktabt As Integer
	Friend Shared slotindex_ktaet As Integer
	Friend Shared slotindex_ktagr As Integer
	Friend Shared slotindex_ktast As Integer
	Friend Shared slotindex_ktaer As Integer
	Friend Shared slotindex_ktaeb As Integer
	Friend Shared slotindex_ktext As Integer
	''' <summary>
	''' kta01 through kta10 are ten separate indices, each looked up by its own name. None is
	''' computed from kta01 plus an offset, so their slots need not be adjacent.
	''' </summary>
	Friend Shared slotindex_kta01 As Integer
	Friend Shared slotindex_kta02 As Integer
	Friend Shared slotindex_kta03 As Integer
	Friend Shared slotindex_kta04 As Integer
	Friend Shared slotindex_kta05 As Integer
	Friend Shared slotindex_kta06 As Integer
	Friend Shared slotindex_kta07 As Integer
	Friend Shared slotindex_kta08 As Integer
	Friend Shared slotindex_kta09 As Integer
	Friend Shared slotindex_kta10 As Integer
	Friend Shared slotindex_kunnr_string As Integer
	Friend Shared slotindex_kunnr_name1 As Integer
	''' <summary>
	''' The four _out indices are looked up under their own names. Each therefore points to whatever
	''' IndexByName returns for that name, whatever value the matching index without _out holds.
	''' </summary>
	Friend Shared slotindex_ktagr_out As Integer
	Friend Shared slotindex_ktabt_out As Integer
	Friend Shared slotindex_ktast_out As Integer
	Friend Shared slotindex_ktaer_out As Integer
	Friend Shared slotindex_admin_html As Integer
	Friend Shared slotindex_status_html As Integer
	''' <summary>
	''' cvtexts, pers1_ddl and pers2_ddl are the only three indices read through FolderByIndex
	''' rather than StringByIndex or DateByIndex.
	''' </summary>
	Friend Shared slotindex_cvtexts As Integer
	Friend Shared slotindex_pers1_ddl As Integer
	Friend Shared slotindex_pers2_ddl As Integer
	Friend Shared slotindex_pdf_texts As Integer

	''' <summary>
	''' Must run before any property or Slot() is used. Each name string has to match the slot
	''' name exactly. The result of IndexByName is stored as returned, with no check here.
	''' </summary>
	Public Sub Initialize_slotindex()
		' The lookups use this instance's ic, but the results land in Shared fields. The layout of
		' whichever object last ran this method therefore decides the indices for every instance
		' and every S10_Slots_vbkpaka wrapper. For example, if IndexByName("mandt") returns 4
		' here, mandt on any instance reads StringByIndex(4) of that instance's own ic.
		slotindex_mandt = ic.IndexByName("mandt")
		slotindex_kunde = ic.IndexByName("kunde")
		slotindex_parvw = ic.IndexByName("parvw")
		slotindex_trvog = ic.IndexByName("trvog")
		slotindex_vkorg = ic.IndexByName("vkorg")
		slotindex_ktabg = ic.IndexByName("ktabg")
		slotindex_ktaar = ic.IndexByName("ktaar")
		' Each lookup stands alone and does not use any earlier result, so reordering these lines
		' changes nothing.
		slotindex_vbeln = ic.IndexByName("vbeln")
		slotindex_erdat = ic.IndexByName("erdat")
		slotindex_erzet = ic.IndexByName("erzet")
		slotindex_ernam = ic.IndexByName("ernam")
		slotindex_aedat = ic.IndexByName("aedat")
		slotindex_aezet = ic.IndexByName("aezet")
		slotindex_aenam = ic.IndexByName("aenam")
		slotindex_vbtyp = ic.IndexByName("vbtyp")
		slotindex_vtweg = ic.IndexByName("vtweg")
		slotindex_spart = ic.IndexByName("spart")
		slotindex_vkbur = ic.IndexByName("vkbur")
		slotindex_vkgrp = ic.IndexByName("vkgrp")
		slotindex_ktaen = ic.IndexByName("ktaen")
		slotindex_ktabt = ic.IndexByName("ktabt")
		slotindex_ktaet = ic.IndexByName("ktaet")
		slotindex_ktagr = ic.IndexByName("ktagr")
		slotindex_ktast = ic.IndexByName("ktast")
		slotindex_ktaer = ic.IndexByName("ktaer")
		slotindex_ktaeb = ic.IndexByName("ktaeb")
		slotindex_ktext = ic.IndexByName("ktext")
		slotindex_kta01 = ic.IndexByName("kta01")
		slotindex_kta02 = ic.IndexByName("kta02")
		slotindex_kta03 = ic.IndexByName("kta03")
		slotindex_kta04 = ic.IndexByName("kta04")
		slotindex_kta05 = ic.IndexByName("kta05")
		slotindex_kta06 = ic.IndexByName("kta06")
		slotindex_kta07 = ic.IndexByName("kta07")
		slotindex_kta08 = ic.IndexByName("kta08")
		slotindex_kta09 = ic.IndexByName("kta09")
		slotindex_kta10 = ic.IndexByName("kta10")
		' The string passed here must be spelled exactly like the index suffix and the property
		' name. The four-edit rule for adding a field depends on these three staying identical.
		slotindex_kunnr_string = ic.IndexByName("kunnr_string")
		slotindex_kunnr_name1 = ic.IndexByName("kunnr_name1")
		slotindex_ktagr_out = ic.IndexByName("ktagr_out")
		slotindex_ktabt_out = ic.IndexByName("ktabt_out")
		slotindex_ktast_out = ic.IndexByName("ktast_out")
		slotindex_ktaer_out = ic.IndexByName("ktaer_out")
		slotindex_admin_html = ic.IndexByName("admin_html")
		slotindex_status_html = ic.IndexByName("status_html")
		slotindex_cvtexts = ic.IndexByName("cvtexts")
		slotindex_pers1_ddl = ic.IndexByName("pers1_ddl")
		slotindex_pers2_ddl = ic.IndexByName("pers2_ddl")
		slotindex_pdf_texts = ic.IndexByName("pdf_texts")
	End Sub

	''' <summary>
	''' Nothing is cached in this class. Each get and each set calls ic afresh, and neither
	''' direction converts or checks the value.
	''' </summary>
	Public Property mandt As String
		Get
			 Return ic.StringByIndex(slotindex_mandt)
		End Get
		Set(value As String)
			 ' The setter hands value straight to the indexed StringByIndex property. Nothing or
			 ' an empty string therefore reaches ic unchanged, and how it is stored is decided
			 ' there.
			 ic.StringByIndex(slotindex_mandt) = value
		End Set
	End Property
	Public Property kunde As String
		Get
			 Return ic.StringByIndex(slotindex_kunde)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_kunde) = value
		End Set
	End Property
	Public Property parvw As String
		Get
			 Return ic.StringByIndex(slotindex_parvw)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_parvw) = value
		End Set
	End Property
	Public Property trvog As String
		Get
			 Return ic.StringByIndex(slotindex_trvog)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_trvog) = value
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
	''' <summary>
	''' Date fields use DateByIndex and are typed DateTime: ktabg, erdat, aedat and ktaen. Every
	''' other scalar field goes through StringByIndex.
	''' </summary>
	Public Property ktabg As DateTime
		Get
			 ' DateByIndex yields a DateTime, which is a value type, so the getter returns a copy.
			 ' Changing the returned value leaves the slot as it was until the value is assigned
			 ' back through the setter.
			 Return ic.DateByIndex(slotindex_ktabg)
		End Get
		Set(value As DateTime)
			 ' The setter passes the full DateTime to DateByIndex. No date setter in this class
			 ' writes erzet or aezet.
			 ic.DateByIndex(slotindex_ktabg) = value
		End Set
	End Property
	Public Property ktaar As String
		Get
			 Return ic.StringByIndex(slotindex_ktaar)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_ktaar) = value
		End Set
	End Property
	Public Property vbeln As String
		Get
			 ' These accessors pass vbeln through unchanged, so no padding or trimming is applied
			 ' here.
			 Return ic.StringByIndex(slotindex_vbeln)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_vbeln) = value
		End Set
	End Property
	Public Property erdat As DateTime
		Get
			 Return ic.DateByIndex(slotindex_erdat)
		End Get
		Set(value As DateTime)
			 ic.DateByIndex(slotindex_erdat) = value
		End Set
	End Property
	''' <summary>
	''' The creation time is a String held in a separate slot from the erdat date. Any combined
	''' timestamp has to be built by the caller.
	''' </summary>
	Public Property erzet As String
		Get
			 Return ic.StringByIndex(slotindex_erzet)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_erzet) = value
		End Set
	End Property
	Public Property ernam As String
		Get
			 ' ernam is an ordinary String slot. Writing erdat does not fill it, and writing aedat
			 ' does not fill aenam.
			 Return ic.StringByIndex(slotindex_ernam)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_ernam) = value
		End Set
	End Property
	Public Property aedat As DateTime
		Get
			 ' No setter in this class updates aedat or aezet when another field changes. A change
			 ' date has to be written explicitly by the caller.
			 Return ic.DateByIndex(slotindex_aedat)
		End Get
		Set(value As DateTime)
			 ic.DateByIndex(slotindex_aedat) = value
		End Set
	End Property
	''' <summary>
	''' The change time is likewise a String, kept apart from the aedat date.
	''' </summary>
	Public Property aezet As String
		Get
			 Return ic.StringByIndex(slotindex_aezet)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_aezet) = value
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
	Public Property vbtyp As String
		Get
			 Return ic.StringByIndex(slotindex_vbtyp)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_vbtyp) = value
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
	Public Property vkgrp As String
		Get
			 Return ic.StringByIndex(slotindex_vkgrp)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_vkgrp) = value
		End Set
	End Property
	Public Property ktaen As DateTime
		Get
			 ' ktaen is the last DateTime property in the class. Every property after it, up to
			 ' pdf_texts, is a String or a Folder.
			 Return ic.DateByIndex(slotindex_ktaen)
		End Get
		Set(value As DateTime)
			 ic.DateByIndex(slotindex_ktaen) = value
		End Set
	End Property
	Public Property ktabt As String
		Get
			 ' ktabt sits between the date fields ktabg and ktaen but goes through StringByIndex.
			 ' A value assigned here gets no date typing from this class.
			 Return ic.StringByIndex(slotindex_ktabt)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_ktabt) = value
		End Set
	End Property
	Public Property ktaet As String
		Get
			 Return ic.StringByIndex(slotindex_ktaet)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_ktaet) = value
		End Set
	End Property
	Public Property ktagr As String
		Get
			 ' ktagr and ktagr_out are read independently. Reading ktagr_out never falls back to
			 ' ktagr when it is empty, and the reverse holds too.
			 Return ic.StringByIndex(slotindex_ktagr)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_ktagr) = value
		End Set
	End Property
	Public Property ktast As String
		Get
			 Return ic.StringByIndex(slotindex_ktast)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_ktast) = value
		End Set
	End Property
	Public Property ktaer As String
		Get
			 Return ic.StringByIndex(slotindex_ktaer)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_ktaer) = value
		End Set
	End Property
	Public Property ktaeb As String
		Get
			 Return ic.StringByIndex(slotindex_ktaeb)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_ktaeb) = value
		End Set
	End Property
	Public Property ktext As String
		Get
			 ' ktext is read and written like the other String fields, and these accessors apply
			 ' no length limit.
			 Return ic.StringByIndex(slotindex_ktext)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_ktext) = value
		End Set
	End Property
	Public Property kta01 As String
		Get
			 ' kta01 to kta10 each have their own property and there is no indexer over them. Code
			 ' that handles all ten must name each property.
			 Return ic.StringByIndex(slotindex_kta01)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_kta01) = value
		End Set
	End Property
	Public Property kta02 As String
		Get
			 Return ic.StringByIndex(slotindex_kta02)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_kta02) = value
		End Set
	End Property
	Public Property kta03 As String
		Get
			 Return ic.StringByIndex(slotindex_kta03)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_kta03) = value
		End Set
	End Property
	Public Property kta04 As String
		Get
			 Return ic.StringByIndex(slotindex_kta04)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_kta04) = value
		End Set
	End Property
	Public Property kta05 As String
		Get
			 Return ic.StringByIndex(slotindex_kta05)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_kta05) = value
		End Set
	End Property
	Public Property kta06 As String
		Get
			 Return ic.StringByIndex(slotindex_kta06)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_kta06) = value
		End Set
	End Property
	Public Property kta07 As String
		Get
			 Return ic.StringByIndex(slotindex_kta07)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_kta07) = value
		End Set
	End Property
	Public Property kta08 As String
		Get
			 Return ic.StringByIndex(slotindex_kta08)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_kta08) = value
		End Set
	End Property
	Public Property kta09 As String
		Get
			 Return ic.StringByIndex(slotindex_kta09)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_kta09) = value
		End Set
	End Property
	Public Property kta10 As String
		Get
			 Return ic.StringByIndex(slotindex_kta10)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_kta10) = value
		End Set
	End Property
	Public Property kunnr_string As String
		Get
			 ' kunnr_string and kunnr_name1 hold only what callers assign. Nothing in this class
			 ' fills them from kunde or from any other field.
			 Return ic.StringByIndex(slotindex_kunnr_string)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_kunnr_string) = value
		End Set
	End Property
	Public Property kunnr_name1 As String
		Get
			 Return ic.StringByIndex(slotindex_kunnr_name1)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_kunnr_name1) = value
		End Set
	End Property
	''' <summary>
	''' Each _out field has its own index, separate from ktagr, ktabt, ktast and ktaer. Writing
	''' one through this class never writes the other.
	''' </summary>
	Public Property ktagr_out As String
		Get
			 Return ic.StringByIndex(slotindex_ktagr_out)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_ktagr_out) = value
		End Set
	End Property
	Public Property ktabt_out As String
		Get
			 Return ic.StringByIndex(slotindex_ktabt_out)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_ktabt_out) = value
		End Set
	End Property
	Public Property ktast_out As String
		Get
			 Return ic.StringByIndex(slotindex_ktast_out)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_ktast_out) = value
		End Set
	End Property
	Public Property ktaer_out As String
		Get
			 Return ic.StringByIndex(slotindex_ktaer_out)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_ktaer_out) = value
		End Set
	End Property
	Public Property admin_html As String
		Get
			 ' admin_html and status_html are read and written as plain Strings. These accessors
			 ' neither encode nor inspect the content.
			 Return ic.StringByIndex(slotindex_admin_html)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_admin_html) = value
		End Set
	End Property
	Public Property status_html As String
		Get
			 Return ic.StringByIndex(slotindex_status_html)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_status_html) = value
		End Set
	End Property
	''' <summary>
	''' Read-only: there is no setter, so the folder in this slot cannot be replaced through
	''' this property. The same holds for pers1_ddl and pers2_ddl.
	''' </summary>
	Public ReadOnly Property cvtexts As NormeLor.Folder
		Get
			 ' Each read calls FolderByIndex again. This class keeps no reference to the folder
			 ' between reads.
			 Return ic.FolderByIndex(slotindex_cvtexts)
		End Get
	End Property
	Public ReadOnly Property pers1_ddl As NormeLor.Folder
		Get
			 Return ic.FolderByIndex(slotindex_pers1_ddl)
		End Get
	End Property
	Public ReadOnly Property pers2_ddl As NormeLor.Folder
		Get
			 Return ic.FolderByIndex(slotindex_pers2_ddl)
		End Get
	End Property
	''' <summary>
	''' Unlike cvtexts, this is a plain String slot, not a folder.
	''' </summary>
	Public Property pdf_texts As String
		Get
			 ' pdf_texts and cvtexts use separate indices, so setting pdf_texts leaves the cvtexts
			 ' folder untouched.
			 Return ic.StringByIndex(slotindex_pdf_texts)
		End Get
		Set(value As String)
			 ic.StringByIndex(slotindex_pdf_texts) = value
		End Set
	End Property

	''' <summary>
	''' Returns a new wrapper on every call, bound to the same ic. It gives the slot objects
	''' rather than their values. It relies on the same shared indices, so Initialize_slotindex
	''' must already have run.
	''' </summary>
	Public Function Slot() As S10_Slots_vbkpaka
		' Calling Slot() twice gives two distinct wrapper objects. Both address the same slots for
		' as long as each keeps the ic it was given. Reassigning one wrapper's public ic changes
		' neither this object's ic nor the other wrapper.
		Return New S10_Slots_vbkpaka(ic)
	End Function
	
End Class 'S10_vbkpaka

''' <summary>
''' Exposes each field as an NormeLor.Slot, in the same order as S10_vbkpaka. The indices come
''' from S10_vbkpaka's shared fields, so this class holds no index state of its own. ic is a
''' public field, and every property follows whatever it currently refers to.
''' </summary>
Public Class S10_Slots_vbkpaka
	''' <summary>
	''' Any caller can point a wrapper at another SmaragdObject, but the indices still come from
	''' S10_vbkpaka. The new object must have the same slot layout, or the properties will address
	''' the wrong slots.
	''' </summary>
	Public ic As NormeLor.SmaragdObject
	''' <summary>
	''' The constructor takes no index arguments and performs no lookups. Creating a wrapper on each
	''' Slot() call therefore costs only the allocation.
	''' </summary>
	Public Sub New(myic As NormeLor.SmaragdObject)
		' The object is stored as given. If it is Nothing, the error appears only at the first
		' property read.
		ic = myic
	End Sub

	Public ReadOnly Property mandt As NormeLor.Slot
		Get
			 ' SlotByIndex returns the slot object for the index rather than its value. The same
			 ' property pattern therefore serves String, DateTime and Folder fields alike.
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_mandt)
		End Get
	End Property
	Public ReadOnly Property kunde As NormeLor.Slot
		Get
			 ' Each index is qualified with S10_vbkpaka because the Shared fields live there and
			 ' are Friend. This class must stay in the same assembly as S10_vbkpaka.
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_kunde)
		End Get
	End Property
	Public ReadOnly Property parvw As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_parvw)
		End Get
	End Property
	Public ReadOnly Property trvog As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_trvog)
		End Get
	End Property
	Public ReadOnly Property vkorg As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_vkorg)
		End Get
	End Property
	Public ReadOnly Property ktabg As NormeLor.Slot
		Get
			 ' ktabg is a DateTime in S10_vbkpaka but comes out here as the same Slot type as the
			 ' String fields. The date typing exists only in the other class.
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_ktabg)
		End Get
	End Property
	Public ReadOnly Property ktaar As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_ktaar)
		End Get
	End Property
	Public ReadOnly Property vbeln As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_vbeln)
		End Get
	End Property
	Public ReadOnly Property erdat As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_erdat)
		End Get
	End Property
	Public ReadOnly Property erzet As NormeLor.Slot
		Get
			 ' erdat and erzet are separate Slot objects here as well, since each reads its own
			 ' stored index.
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_erzet)
		End Get
	End Property
	Public ReadOnly Property ernam As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_ernam)
		End Get
	End Property
	Public ReadOnly Property aedat As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_aedat)
		End Get
	End Property
	Public ReadOnly Property aezet As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_aezet)
		End Get
	End Property
	Public ReadOnly Property aenam As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_aenam)
		End Get
	End Property
	Public ReadOnly Property vbtyp As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_vbtyp)
		End Get
	End Property
	Public ReadOnly Property vtweg As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_vtweg)
		End Get
	End Property
	Public ReadOnly Property spart As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_spart)
		End Get
	End Property
	Public ReadOnly Property vkbur As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_vkbur)
		End Get
	End Property
	Public ReadOnly Property vkgrp As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_vkgrp)
		End Get
	End Property
	Public ReadOnly Property ktaen As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_ktaen)
		End Get
	End Property
	Public ReadOnly Property ktabt As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_ktabt)
		End Get
	End Property
	Public ReadOnly Property ktaet As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_ktaet)
		End Get
	End Property
	Public ReadOnly Property ktagr As NormeLor.Slot
		Get
			 ' ktagr and ktagr_out return slots for two independently looked-up indices. They are
			 ' different slots whenever IndexByName gave different numbers for the two names.
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_ktagr)
		End Get
	End Property
	Public ReadOnly Property ktast As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_ktast)
		End Get
	End Property
	Public ReadOnly Property ktaer As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_ktaer)
		End Get
	End Property
	Public ReadOnly Property ktaeb As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_ktaeb)
		End Get
	End Property
	Public ReadOnly Property ktext As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_ktext)
		End Get
	End Property
	Public ReadOnly Property kta01 As NormeLor.Slot
		Get
			 ' As in S10_vbkpaka, kta01 to kta10 each have their own property here, with no
			 ' indexer across the ten.
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_kta01)
		End Get
	End Property
	Public ReadOnly Property kta02 As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_kta02)
		End Get
	End Property
	Public ReadOnly Property kta03 As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_kta03)
		End Get
	End Property
	Public ReadOnly Property kta04 As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_kta04)
		End Get
	End Property
	Public ReadOnly Property kta05 As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_kta05)
		End Get
	End Property
	Public ReadOnly Property kta06 As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_kta06)
		End Get
	End Property
	Public ReadOnly Property kta07 As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_kta07)
		End Get
	End Property
	Public ReadOnly Property kta08 As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_kta08)
		End Get
	End Property
	Public ReadOnly Property kta09 As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_kta09)
		End Get
	End Property
	Public ReadOnly Property kta10 As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_kta10)
		End Get
	End Property
	Public ReadOnly Property kunnr_string As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_kunnr_string)
		End Get
	End Property
	Public ReadOnly Property kunnr_name1 As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_kunnr_name1)
		End Get
	End Property
	Public ReadOnly Property ktagr_out As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_ktagr_out)
		End Get
	End Property
	Public ReadOnly Property ktabt_out As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_ktabt_out)
		End Get
	End Property
	Public ReadOnly Property ktast_out As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_ktast_out)
		End Get
	End Property
	Public ReadOnly Property ktaer_out As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_ktaer_out)
		End Get
	End Property
	Public ReadOnly Property admin_html As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_admin_html)
		End Get
	End Property
	Public ReadOnly Property status_html As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_status_html)
		End Get
	End Property
	Public ReadOnly Property cvtexts As NormeLor.Slot
		Get
			 ' cvtexts, pers1_ddl and pers2_ddl are read-only Folder properties in S10_vbkpaka,
			 ' but here they are Slot properties like the rest. This class adds no restriction
			 ' beyond whatever Slot itself allows.
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_cvtexts)
		End Get
	End Property
	Public ReadOnly Property pers1_ddl As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_pers1_ddl)
		End Get
	End Property
	Public ReadOnly Property pers2_ddl As NormeLor.Slot
		Get
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_pers2_ddl)
		End Get
	End Property
	Public ReadOnly Property pdf_texts As NormeLor.Slot
		Get
			 ' pdf_texts ends the list in the same order as S10_vbkpaka. A field added there needs
			 ' a matching property here that reads the same S10_vbkpaka index.
			 Return ic.SlotByIndex(S10_vbkpaka.slotindex_pdf_texts)
		End Get
	End Property
End Class 'S10_Slots_vbkpaka
