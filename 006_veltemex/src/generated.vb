''' <summary>
''' Exposes each field of an NormeLor.obj as an NormeLor.Slot instead of a typed value. The indices come
''' from the shared fields of S10_vbapmini1, so that class must fill them before any property here
''' is read.
''' </summary>
Public Class S10_Slots_vbapmini1
''' <summary>
''' Held in a public field and read again on every property access, so assigning a different object
''' here makes all later slot lookups of this view go to that object, still using the indices shared
''' by every S10_vbapmini1 instance.
''' </summary>
Public ic As NormeLor.SmaragdObject
''' <summary>
''' Only stores the object it is given; nothing here checks it or looks up indices, so building the
''' view does not depend on the indices being ready, but reading any property does.
''' </summary>
Public Sub New(myic As NormeLor.SmaragdObject)
ic = myic
End Sub
''' <summary>
''' Each getter forwards the shared index to ic.SlotByIndex. If the audat lookup in S10_vbapmini1
''' had stored 4, this getter would become ic.SlotByIndex(4) for any object placed in ic.
''' </summary>
Public ReadOnly Property audat() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbapmini1.slotindex_audat)
End Get
End Property
Public ReadOnly Property vbeln() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbapmini1.slotindex_vbeln)
End Get
End Property
Public ReadOnly Property posnr() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbapmini1.slotindex_posnr)
End Get
End Property
Public ReadOnly Property matnr() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbapmini1.slotindex_matnr)
End Get
End Property
Public ReadOnly Property wktnr() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbapmini1.slotindex_wktnr)
End Get
End Property
Public ReadOnly Property kwmeng() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbapmini1.slotindex_kwmeng)
End Get
End Property
Public ReadOnly Property vrkme() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbapmini1.slotindex_vrkme)
End Get
End Property
Public ReadOnly Property netwr() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbapmini1.slotindex_netwr)
End Get
End Property
Public ReadOnly Property waerk() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbapmini1.slotindex_waerk)
End Get
End Property
Public ReadOnly Property vkorg() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbapmini1.slotindex_vkorg)
End Get
End Property
Public ReadOnly Property vtweg() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbapmini1.slotindex_vtweg)
End Get
End Property
Public ReadOnly Property spart() As NormeLor.Slot
Get
 ' Like every property here, this keeps no cached Slot and builds no state of its own, so each
 ' read asks ic again with the index stored at that moment.
 Return ic.SlotByIndex(S10_vbapmini1.slotindex_spart)
End Get
End Property
End Class
''' <summary>
''' Typed view of the vbapmini2 record with five string fields. The ic object comes from NormeLor.Any;
''' this class adds only index lookups and accessors.
''' </summary>
Public Class S10_vbapmini2
Inherits NormeLor.Any
''' <summary>
''' Sets only the inherited S10classname to the record name; ic is not touched and no slot indices
''' are looked up. Initialize_slotindex must be called separately before any property is used.
''' </summary>
Public Sub New()
  MyBase.S10classname = "vbapmini2"
End Sub
''' <summary>
''' Shared fields hold one value per class across all instances, and Friend gives
''' S10_Slots_vbapmini2 access to them within the assembly. Until Initialize_slotindex runs, each
''' one holds the Integer default 0, so every property would address index 0.
''' </summary>
Friend Shared slotindex_vbeln As Integer
Friend Shared slotindex_posnr As Integer
Friend Shared slotindex_matnr As Integer
Friend Shared slotindex_waerk As Integer
Friend Shared slotindex_vrkme As Integer
''' <summary>
''' An instance method that writes shared fields. It needs an instance whose inherited ic is already
''' set, and each call overwrites all five indices with the lookups of that instance's ic, for every
''' instance of the class. The order of the lookups does not affect the result, because each index
''' comes from its name and not from its position in this list.
''' </summary>
Public Sub Initialize_slotindex()
slotindex_vbeln = ic.IndexByName("vbeln")
slotindex_posnr = ic.IndexByName("posnr")
slotindex_matnr = ic.IndexByName("matnr")
slotindex_waerk = ic.IndexByName("waerk")
slotindex_vrkme = ic.IndexByName("vrkme")
End Sub
''' <summary>
''' The getter and setter both reach ic through the shared index. For example, if the vbeln lookup
''' had stored 2, reading gives ic.StringByIndex(2) and assigning writes the value back through
''' ic.StringByIndex(2) on this instance's object.
''' </summary>
Public Property vbeln() As String
   Get
     Return ic.StringByIndex(slotindex_vbeln)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_vbeln) = value
   End Set
End Property
Public Property posnr() As String
   Get
     Return ic.StringByIndex(slotindex_posnr)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_posnr) = value
   End Set
End Property
Public Property matnr() As String
   Get
     Return ic.StringByIndex(slotindex_matnr)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_matnr) = value
   End Set
End Property
Public Property waerk() As String
   Get
     Return ic.StringByIndex(slotindex_waerk)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_waerk) = value
   End Set
End Property
Public Property vrkme() As String
   Get
     Return ic.StringByIndex(slotindex_vrkme)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_vrkme) = value
   End Set
End Property
''' <summary>
''' Each call returns a new view, handed the ic this instance holds at that moment. The view keeps
''' its own field, so assigning a different ic to this instance afterwards does not change views
''' that were already returned.
''' </summary>
Public Function Slot() As S10_Slots_vbapmini2
Return New S10_Slots_vbapmini2(ic)
End Function
End Class
''' <summary>
''' Wraps an object and returns NormeLor.Slot values instead of strings. It takes its indices from
''' the shared fields of S10_vbapmini2, so those must be filled before any property here is read.
''' </summary>
Public Class S10_Slots_vbapmini2
''' <summary>
''' Public and reassignable; every property reads it again, so the view follows whatever object is
''' currently stored.
''' </summary>
Public ic As NormeLor.SmaragdObject
Public Sub New(myic As NormeLor.SmaragdObject)
ic = myic
End Sub
''' <summary>
''' Uses the index that S10_vbapmini2 shares under the same field name. The string accessor and this
''' slot accessor therefore address the same position in ic, for example index 2 for both if the
''' vbeln lookup had stored 2.
''' </summary>
Public ReadOnly Property vbeln() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbapmini2.slotindex_vbeln)
End Get
End Property
Public ReadOnly Property posnr() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbapmini2.slotindex_posnr)
End Get
End Property
Public ReadOnly Property matnr() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbapmini2.slotindex_matnr)
End Get
End Property
Public ReadOnly Property waerk() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbapmini2.slotindex_waerk)
End Get
End Property
Public ReadOnly Property vrkme() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbapmini2.slotindex_vrkme)
End Get
End Property
End Class
''' <summary>
''' Typed record with fourteen fields. Most go through string accessors; four use dates and two use
''' decimals. The constructor only names the record, so Initialize_slotindex must run on an instance
''' with ic set before any property is used.
''' </summary>
Public Class S10_vbep
Inherits NormeLor.Any
Public Sub New()
  MyBase.S10classname = "vbep"
End Sub
''' <summary>
''' Each index is shared by every S10_vbep instance and is separate from the fields of the same name
''' in the other classes. Until initialized, each holds 0.
''' </summary>
Friend Shared slotindex_mandt As Integer
Friend Shared slotindex_vbeln As Integer
Friend Shared slotindex_posnr As Integer
Friend Shared slotindex_etenr As Integer
Friend Shared slotindex_ettyp As Integer
Friend Shared slotindex_lfrel As Integer
Friend Shared slotindex_edatu As Integer
Friend Shared slotindex_ezeit As Integer
Friend Shared slotindex_wmeng As Integer
Friend Shared slotindex_bmeng As Integer
Friend Shared slotindex_vrkme As Integer
Friend Shared slotindex_mbdat As Integer
Friend Shared slotindex_lddat As Integer
Friend Shared slotindex_wadat As Integer
''' <summary>
''' Runs fourteen name lookups, one for each shared index, and replaces all of them on every call. A
''' field name that IndexByName resolves differently in a later object changes the position used by
''' all existing S10_vbep instances and S10_Slots_vbep views.
''' </summary>
Public Sub Initialize_slotindex()
slotindex_mandt = ic.IndexByName("mandt")
slotindex_vbeln = ic.IndexByName("vbeln")
slotindex_posnr = ic.IndexByName("posnr")
slotindex_etenr = ic.IndexByName("etenr")
slotindex_ettyp = ic.IndexByName("ettyp")
slotindex_lfrel = ic.IndexByName("lfrel")
slotindex_edatu = ic.IndexByName("edatu")
slotindex_ezeit = ic.IndexByName("ezeit")
slotindex_wmeng = ic.IndexByName("wmeng")
slotindex_bmeng = ic.IndexByName("bmeng")
slotindex_vrkme = ic.IndexByName("vrkme")
slotindex_mbdat = ic.IndexByName("mbdat")
slotindex_lddat = ic.IndexByName("lddat")
slotindex_wadat = ic.IndexByName("wadat")
End Sub
Public Property mandt() As String
   Get
     Return ic.StringByIndex(slotindex_mandt)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_mandt) = value
   End Set
End Property
Public Property vbeln() As String
   Get
     Return ic.StringByIndex(slotindex_vbeln)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_vbeln) = value
   End Set
End Property
Public Property posnr() As String
   Get
     Return ic.StringByIndex(slotindex_posnr)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_posnr) = value
   End Set
End Property
Public Property etenr() As String
   Get
     Return ic.StringByIndex(slotindex_etenr)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_etenr) = value
   End Set
End Property
Public Property ettyp() As String
   Get
     Return ic.StringByIndex(slotindex_ettyp)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_ettyp) = value
   End Set
End Property
Public Property lfrel() As String
   Get
     Return ic.StringByIndex(slotindex_lfrel)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_lfrel) = value
   End Set
End Property
''' <summary>
''' A date field, so both directions use DateByIndex rather than StringByIndex. Choosing the wrong
''' accessor family here would address the slot with a different value type.
''' </summary>
Public Property edatu() As DateTime
   Get
     Return ic.DateByIndex(slotindex_edatu)
   End Get
   Set(value as DateTime)
     ic.DateByIndex(slotindex_edatu) = value
   End Set
End Property
''' <summary>
''' Declared as String, unlike the four date fields of this record, so this time field goes through
''' StringByIndex.
''' </summary>
Public Property ezeit() As String
   Get
     Return ic.StringByIndex(slotindex_ezeit)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_ezeit) = value
   End Set
End Property
''' <summary>
''' Read and written through DecimalByIndex; bmeng below is the only other decimal field in this
''' record.
''' </summary>
Public Property wmeng() As Decimal
   Get
     Return ic.DecimalByIndex(slotindex_wmeng)
   End Get
   Set(value as Decimal)
     ic.DecimalByIndex(slotindex_wmeng) = value
   End Set
End Property
Public Property bmeng() As Decimal
   Get
     Return ic.DecimalByIndex(slotindex_bmeng)
   End Get
   Set(value as Decimal)
     ic.DecimalByIndex(slotindex_bmeng) = value
   End Set
End Property
Public Property vrkme() As String
   Get
     Return ic.StringByIndex(slotindex_vrkme)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_vrkme) = value
   End Set
End Property
Public Property mbdat() As DateTime
   Get
     Return ic.DateByIndex(slotindex_mbdat)
   End Get
   Set(value as DateTime)
     ic.DateByIndex(slotindex_mbdat) = value
   End Set
End Property
Public Property lddat() As DateTime
   Get
     Return ic.DateByIndex(slotindex_lddat)
   End Get
   Set(value as DateTime)
     ic.DateByIndex(slotindex_lddat) = value
   End Set
End Property
Public Property wadat() As DateTime
   Get
     Return ic.DateByIndex(slotindex_wadat)
   End Get
   Set(value as DateTime)
     ic.DateByIndex(slotindex_wadat) = value
   End Set
End Property
''' <summary>
''' Returns a fresh S10_Slots_vbep each time, handed this instance's current ic. It depends on the
''' same shared indices as the typed properties.
''' </summary>
Public Function Slot() As S10_Slots_vbep
Return New S10_Slots_vbep(ic)
End Function
End Class
''' <summary>
''' Gives slot access to the fourteen vbep fields. Every index comes from S10_vbep, whatever the
''' value type of the field; the typed read or write happens only in S10_vbep, not here.
''' </summary>
Public Class S10_Slots_vbep
Public ic As NormeLor.SmaragdObject
Public Sub New(myic As NormeLor.SmaragdObject)
ic = myic
End Sub
Public ReadOnly Property mandt() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbep.slotindex_mandt)
End Get
End Property
Public ReadOnly Property vbeln() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbep.slotindex_vbeln)
End Get
End Property
Public ReadOnly Property posnr() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbep.slotindex_posnr)
End Get
End Property
Public ReadOnly Property etenr() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbep.slotindex_etenr)
End Get
End Property
Public ReadOnly Property ettyp() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbep.slotindex_ettyp)
End Get
End Property
Public ReadOnly Property lfrel() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbep.slotindex_lfrel)
End Get
End Property
''' <summary>
''' Even though the typed edatu property uses DateByIndex, this getter returns the slot through the
''' same SlotByIndex call as the string fields; only the index differs.
''' </summary>
Public ReadOnly Property edatu() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbep.slotindex_edatu)
End Get
End Property
Public ReadOnly Property ezeit() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbep.slotindex_ezeit)
End Get
End Property
Public ReadOnly Property wmeng() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbep.slotindex_wmeng)
End Get
End Property
Public ReadOnly Property bmeng() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbep.slotindex_bmeng)
End Get
End Property
Public ReadOnly Property vrkme() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbep.slotindex_vrkme)
End Get
End Property
Public ReadOnly Property mbdat() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbep.slotindex_mbdat)
End Get
End Property
Public ReadOnly Property lddat() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbep.slotindex_lddat)
End Get
End Property
Public ReadOnly Property wadat() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbep.slotindex_wadat)
End Get
End Property
End Class
''' <summary>
''' Typed record with eight fields, vdate being the only date. It follows the same order as the
''' other record classes: construct, set ic, call Initialize_slotindex, then use the properties or
''' Slot().
''' </summary>
Public Class S10_vbkpa
Inherits NormeLor.Any
Public Sub New()
  MyBase.S10classname = "vbkpa"
End Sub
Friend Shared slotindex_mandt As Integer
Friend Shared slotindex_kunde As Integer
Friend Shared slotindex_parvw As Integer
Friend Shared slotindex_trvog As Integer
Friend Shared slotindex_vkorg As Integer
Friend Shared slotindex_vdate As Integer
Friend Shared slotindex_ktaar As Integer
Friend Shared slotindex_vbeln As Integer
''' <summary>
''' Fills the eight shared indices by name. vbeln is looked up last, but its index is whatever
''' IndexByName returns for that name, not its place in this list.
''' </summary>
Public Sub Initialize_slotindex()
slotindex_mandt = ic.IndexByName("mandt")
slotindex_kunde = ic.IndexByName("kunde")
slotindex_parvw = ic.IndexByName("parvw")
slotindex_trvog = ic.IndexByName("trvog")
slotindex_vkorg = ic.IndexByName("vkorg")
slotindex_vdate = ic.IndexByName("vdate")
slotindex_ktaar = ic.IndexByName("ktaar")
slotindex_vbeln = ic.IndexByName("vbeln")
End Sub
Public Property mandt() As String
   Get
     Return ic.StringByIndex(slotindex_mandt)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_mandt) = value
   End Set
End Property
Public Property kunde() As String
   Get
     Return ic.StringByIndex(slotindex_kunde)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_kunde) = value
   End Set
End Property
Public Property parvw() As String
   Get
     Return ic.StringByIndex(slotindex_parvw)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_parvw) = value
   End Set
End Property
Public Property trvog() As String
   Get
     Return ic.StringByIndex(slotindex_trvog)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_trvog) = value
   End Set
End Property
Public Property vkorg() As String
   Get
     Return ic.StringByIndex(slotindex_vkorg)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_vkorg) = value
   End Set
End Property
''' <summary>
''' The only field in this record that uses DateByIndex; all others use StringByIndex.
''' </summary>
Public Property vdate() As DateTime
   Get
     Return ic.DateByIndex(slotindex_vdate)
   End Get
   Set(value as DateTime)
     ic.DateByIndex(slotindex_vdate) = value
   End Set
End Property
Public Property ktaar() As String
   Get
     Return ic.StringByIndex(slotindex_ktaar)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_ktaar) = value
   End Set
End Property
Public Property vbeln() As String
   Get
     Return ic.StringByIndex(slotindex_vbeln)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_vbeln) = value
   End Set
End Property
''' <summary>
''' Each call builds a new S10_Slots_vbkpa from this instance's current ic; indices are not looked
''' up again.
''' </summary>
Public Function Slot() As S10_Slots_vbkpa
Return New S10_Slots_vbkpa(ic)
End Function
End Class
''' <summary>
''' Slot view for vbkpa. Its properties read the shared indices of S10_vbkpa, so they give valid
''' positions only after that class has been initialized.
''' </summary>
Public Class S10_Slots_vbkpa
Public ic As NormeLor.SmaragdObject
Public Sub New(myic As NormeLor.SmaragdObject)
ic = myic
End Sub
Public ReadOnly Property mandt() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbkpa.slotindex_mandt)
End Get
End Property
Public ReadOnly Property kunde() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbkpa.slotindex_kunde)
End Get
End Property
Public ReadOnly Property parvw() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbkpa.slotindex_parvw)
End Get
End Property
Public ReadOnly Property trvog() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbkpa.slotindex_trvog)
End Get
End Property
Public ReadOnly Property vkorg() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbkpa.slotindex_vkorg)
End Get
End Property
Public ReadOnly Property vdate() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbkpa.slotindex_vdate)
End Get
End Property
Public ReadOnly Property ktaar() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbkpa.slotindex_ktaar)
End Get
End Property
Public ReadOnly Property vbeln() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbkpa.slotindex_vbeln)
End Get
End Property
End Class
''' <summary>
''' Typed record with fourteen fields, all read and written as strings. As in the other record
''' classes, its shared indices are filled only by an explicit Initialize_slotindex call.
''' </summary>
Public Class S10_vbpa
Inherits NormeLor.Any
Public Sub New()
  MyBase.S10classname = "vbpa"
End Sub
Friend Shared slotindex_mandt As Integer
Friend Shared slotindex_vbeln As Integer
Friend Shared slotindex_posnr As Integer
Friend Shared slotindex_parvw As Integer
Friend Shared slotindex_kunnr As Integer
Friend Shared slotindex_lifnr As Integer
Friend Shared slotindex_pernr As Integer
Friend Shared slotindex_parnr As Integer
Friend Shared slotindex_adrnr As Integer
Friend Shared slotindex_land1 As Integer
Friend Shared slotindex_histunr As Integer
Friend Shared slotindex_knref As Integer
''' <summary>
''' The index for the name parvw_ff, kept apart from slotindex_parvw; the two properties can address
''' different positions.
''' </summary>
Friend Shared slotindex_parvw_ff As Integer
Friend Shared slotindex_adrnp As Integer
''' <summary>
''' Replaces all fourteen shared indices with the lookups of this instance's ic, for every S10_vbpa
''' instance and every S10_Slots_vbpa view.
''' </summary>
Public Sub Initialize_slotindex()
slotindex_mandt = ic.IndexByName("mandt")
slotindex_vbeln = ic.IndexByName("vbeln")
slotindex_posnr = ic.IndexByName("posnr")
slotindex_parvw = ic.IndexByName("parvw")
slotindex_kunnr = ic.IndexByName("kunnr")
slotindex_lifnr = ic.IndexByName("lifnr")
slotindex_pernr = ic.IndexByName("pernr")
slotindex_parnr = ic.IndexByName("parnr")
slotindex_adrnr = ic.IndexByName("adrnr")
slotindex_land1 = ic.IndexByName("land1")
slotindex_histunr = ic.IndexByName("histunr")
slotindex_knref = ic.IndexByName("knref")
slotindex_parvw_ff = ic.IndexByName("parvw_ff")
slotindex_adrnp = ic.IndexByName("adrnp")
End Sub
Public Property mandt() As String
   Get
     Return ic.StringByIndex(slotindex_mandt)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_mandt) = value
   End Set
End Property
Public Property vbeln() As String
   Get
     Return ic.StringByIndex(slotindex_vbeln)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_vbeln) = value
   End Set
End Property
Public Property posnr() As String
   Get
     Return ic.StringByIndex(slotindex_posnr)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_posnr) = value
   End Set
End Property
Public Property parvw() As String
   Get
     Return ic.StringByIndex(slotindex_parvw)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_parvw) = value
   End Set
End Property
Public Property kunnr() As String
   Get
     Return ic.StringByIndex(slotindex_kunnr)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_kunnr) = value
   End Set
End Property
Public Property lifnr() As String
   Get
     Return ic.StringByIndex(slotindex_lifnr)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_lifnr) = value
   End Set
End Property
Public Property pernr() As String
   Get
     Return ic.StringByIndex(slotindex_pernr)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_pernr) = value
   End Set
End Property
Public Property parnr() As String
   Get
     Return ic.StringByIndex(slotindex_parnr)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_parnr) = value
   End Set
End Property
Public Property adrnr() As String
   Get
     Return ic.StringByIndex(slotindex_adrnr)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_adrnr) = value
   End Set
End Property
Public Property land1() As String
   Get
     Return ic.StringByIndex(slotindex_land1)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_land1) = value
   End Set
End Property
Public Property histunr() As String
   Get
     Return ic.StringByIndex(slotindex_histunr)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_histunr) = value
   End Set
End Property
Public Property knref() As String
   Get
     Return ic.StringByIndex(slotindex_knref)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_knref) = value
   End Set
End Property
''' <summary>
''' Goes through its own shared index slotindex_parvw_ff, so changing this value leaves parvw as it
''' is unless both names resolve to the same index.
''' </summary>
Public Property parvw_ff() As String
   Get
     Return ic.StringByIndex(slotindex_parvw_ff)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_parvw_ff) = value
   End Set
End Property
Public Property adrnp() As String
   Get
     Return ic.StringByIndex(slotindex_adrnp)
   End Get
   Set(value as string)
     ic.StringByIndex(slotindex_adrnp) = value
   End Set
End Property
''' <summary>
''' Returns a new view over this instance's current ic. Later changes to this instance's ic field
''' are not seen by the view.
''' </summary>
Public Function Slot() As S10_Slots_vbpa
Return New S10_Slots_vbpa(ic)
End Function
End Class
''' <summary>
''' Slot view for vbpa. Its properties return NormeLor.Slot objects, not the string values the
''' S10_vbpa properties give.
''' </summary>
Public Class S10_Slots_vbpa
''' <summary>
''' Read by each property below on every access, so reassigning it retargets the whole view without
''' building a new one.
''' </summary>
Public ic As NormeLor.SmaragdObject
''' <summary>
''' Stores the given object without checking it; a missing object shows up only when a property
''' calls SlotByIndex on it.
''' </summary>
Public Sub New(myic As NormeLor.SmaragdObject)
ic = myic
End Sub
Public ReadOnly Property mandt() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbpa.slotindex_mandt)
End Get
End Property
Public ReadOnly Property vbeln() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbpa.slotindex_vbeln)
End Get
End Property
Public ReadOnly Property posnr() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbpa.slotindex_posnr)
End Get
End Property
Public ReadOnly Property parvw() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbpa.slotindex_parvw)
End Get
End Property
Public ReadOnly Property kunnr() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbpa.slotindex_kunnr)
End Get
End Property
Public ReadOnly Property lifnr() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbpa.slotindex_lifnr)
End Get
End Property
Public ReadOnly Property pernr() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbpa.slotindex_pernr)
End Get
End Property
Public ReadOnly Property parnr() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbpa.slotindex_parnr)
End Get
End Property
Public ReadOnly Property adrnr() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbpa.slotindex_adrnr)
End Get
End Property
Public ReadOnly Property land1() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbpa.slotindex_land1)
End Get
End Property
Public ReadOnly Property histunr() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbpa.slotindex_histunr)
End Get
End Property
Public ReadOnly Property knref() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbpa.slotindex_knref)
End Get
End Property
Public ReadOnly Property parvw_ff() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbpa.slotindex_parvw_ff)
End Get
End Property
''' <summary>
''' Uses S10_vbpa.slotindex_adrnp. If that shared index was last set from an object with a different
''' layout, this view addresses whatever slot that index gives in its own ic.
''' </summary>
Public ReadOnly Property adrnp() As NormeLor.Slot
Get
 Return ic.SlotByIndex(S10_vbpa.slotindex_adrnp)
End Get
End Property
End Class
