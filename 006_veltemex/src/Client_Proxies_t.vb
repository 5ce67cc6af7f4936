' Typed client-side proxies: each S10_ class inherits NormeLor.Any, gives its class name to the
' base in its constructor, and exposes its fields as String properties that read and write
' MyBase.ic by numeric slot index. The indices live in Shared Friend fields, one set per class,
' and Initialize_slotindex fills them by looking each field name up with IndexByName. Until that
' call runs, every index holds Integer's default 0. Slot() wraps the same ic in a companion
' S10_Slots_ class whose read-only properties return NormeLor.Slot objects through SlotByIndex,
' reusing the owner class's shared indices. The required order is: construct, make sure ic is set,
' call Initialize_slotindex, and only then use the properties or Slot().
Imports NormeLor
'Class mit init-Funktion und Elementen
Public Class S10_t003o
 Inherits NormeLor.Any
 Public Sub New()
  ' The constructor only stores the class name in the base; it resolves no slot indices, so
  ' Initialize_slotindex must still be called before any property here returns the intended field.
  MyBase.S10classname = "t003o"
 End Sub
 ''' <summary>
 ''' These indices are Shared, so one lookup serves every S10_t003o instance. They are correct for
 ''' an instance only if its ic maps "auart", "stsma" and "vrg_stsma" to the same positions as the
 ''' ic used during initialization.
 ''' </summary>
 Friend Shared slotindex_auart As Integer
 Friend Shared slotindex_stsma As Integer
 Friend Shared slotindex_vrg_stsma As Integer
 ''' <summary>
 ''' This reads MyBase.ic, so it fails with a NullReferenceException if ic is Nothing. Each call
 ''' overwrites the Shared indices for the whole class, which means the last instance to initialize
 ''' decides the layout that every other instance uses.
 ''' </summary>
 Public Sub Initialize_slotindex()
  slotindex_auart = MyBase.ic.IndexByName("auart")
  slotindex_stsma = MyBase.ic.IndexByName("stsma")
  slotindex_vrg_stsma = MyBase.ic.IndexByName("vrg_stsma")
 End Sub
 ''' <summary>
 ''' This getter goes through the cached index and never looks the name up again. If
 ''' Initialize_slotindex has not run, slotindex_auart is 0, and this reads whatever field sits at
 ''' position 0.
 ''' </summary>
 Public Property auart() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_auart)
  End Get
  Set
   ' The write lands at the cached index. Before initialization, all three indices are 0, so
   ' setting auart, stsma or vrg_stsma would each overwrite the same slot.
   MyBase.ic.StringByIndex(slotindex_auart) = Value
  End Set
 End Property
 ''' <summary>
 ''' If IndexByName("stsma") had returned 1, this getter reads StringByIndex(1), and
 ''' S10_Slots_t003o.stsma returns SlotByIndex(1): the same field seen as a string and as a Slot.
 ''' </summary>
 Public Property stsma() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_stsma)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_stsma) = Value
  End Set
 End Property
 Public Property vrg_stsma() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_vrg_stsma)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_vrg_stsma) = Value
  End Set
 End Property
 ''' <summary>
 ''' Each call builds a new S10_Slots_t003o around the current MyBase.ic. The wrapper keeps the ic
 ''' it was given, so a wrapper obtained earlier still points at that ic even if the base later
 ''' holds another one.
 ''' </summary>
 Public Function Slot() As S10_Slots_t003o
  Return New S10_Slots_t003o(MyBase.ic)
 End Function
End Class
''' <summary>
''' This class has no slot indices of its own. It relies on S10_t003o's Shared fields, so those must
''' be initialized before any property here is read.
''' </summary>
Public Class S10_Slots_t003o
 ''' <summary>
 ''' ic is a public, reassignable field. Changing it redirects all three Slot properties to the new
 ''' object while they keep using S10_t003o's indices.
 ''' </summary>
 Public ic As NormeLor.SmaragdObject
 ''' <summary>
 ''' The constructor has no access modifier, so it is Public. Slot() is still the usual way to get
 ''' an instance, because it passes the proxy's own ic.
 ''' </summary>
 Sub New(ByVal myic As NormeLor.SmaragdObject)
  ic = myic
 End Sub
 ''' <summary>
 ''' ReadOnly only stops the property from being reassigned. What the returned Slot allows is up to
 ''' NormeLor.
 ''' </summary>
 Public ReadOnly Property auart() As NormeLor.Slot
  Get
   ' The index is qualified with S10_t003o. Copying this class for another table without changing
   ' that qualifier would silently use the wrong table's index.
   Return ic.SlotByIndex(S10_t003o.slotindex_auart)
  End Get
 End Property
 Public ReadOnly Property stsma() As NormeLor.Slot
  Get
   ' Reads the same Shared index as the stsma string property, so both views track a single field.
   Return ic.SlotByIndex(S10_t003o.slotindex_stsma)
  End Get
 End Property
 Public ReadOnly Property vrg_stsma() As NormeLor.Slot
  Get
   ' vrg_stsma and stsma are resolved separately by IndexByName. Each keeps its own cached index
   ' even though the names share a suffix.
   Return ic.SlotByIndex(S10_t003o.slotindex_vrg_stsma)
  End Get
 End Property
End Class
'Client-Proxy Class mit Function für alle Elemente
Public Class S10_t003p
 Inherits NormeLor.Any
 Public Sub New()
  ' Same constructor pattern, giving the base the name "t003p". Field indices still come only from
  ' Initialize_slotindex.
  MyBase.S10classname = "t003p"
 End Sub
 Friend Shared slotindex_spras As Integer
 ''' <summary>
 ''' This is separate from S10_t003o.slotindex_auart even though the name is the same. Each class
 ''' keeps its own Shared copy, so initializing one table leaves the other's index at 0.
 ''' </summary>
 Friend Shared slotindex_auart As Integer
 Friend Shared slotindex_txt As Integer
 ''' <summary>
 ''' Resolves spras, auart and txt for the whole S10_t003p class. It must run on an instance whose
 ''' ic is set before any of the three properties or Slot wrappers are used.
 ''' </summary>
 Public Sub Initialize_slotindex()
  slotindex_spras = MyBase.ic.IndexByName("spras")
  slotindex_auart = MyBase.ic.IndexByName("auart")
  slotindex_txt = MyBase.ic.IndexByName("txt")
 End Sub
 ''' <summary>
 ''' Like every property in this file, this one moves plain strings. Any conversion or validation
 ''' happens inside ic.StringByIndex, if at all.
 ''' </summary>
 Public Property spras() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_spras)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_spras) = Value
  End Set
 End Property
 Public Property auart() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_auart)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_auart) = Value
  End Set
 End Property
 ''' <summary>
 ''' txt uses its own cached index. Before initialization, it shares position 0 with spras and
 ''' auart.
 ''' </summary>
 Public Property txt() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_txt)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_txt) = Value
  End Set
 End Property
 ''' <summary>
 ''' Returns a new wrapper each call. Two calls give two distinct S10_Slots_t003p objects over the
 ''' same ic.
 ''' </summary>
 Public Function Slot() As S10_Slots_t003p
  Return New S10_Slots_t003p(MyBase.ic)
 End Function
End Class
''' <summary>
''' This wrapper reads S10_t003p's indices, not S10_t003o's, so it is correct only after
''' S10_t003p.Initialize_slotindex has run.
''' </summary>
Public Class S10_Slots_t003p
 Public ic As NormeLor.SmaragdObject
 Sub New(ByVal myic As NormeLor.SmaragdObject)
  ic = myic
 End Sub
 Public ReadOnly Property spras() As NormeLor.Slot
  Get
   ' Hands out the Slot object at spras's cached position rather than the string value.
   Return ic.SlotByIndex(S10_t003p.slotindex_spras)
  End Get
 End Property
 Public ReadOnly Property auart() As NormeLor.Slot
  Get
   ' The index is qualified with S10_t003p, which keeps this auart separate from the t003o table's
   ' auart.
   Return ic.SlotByIndex(S10_t003p.slotindex_auart)
  End Get
 End Property
 Public ReadOnly Property txt() As NormeLor.Slot
  Get
   ' Hands out the Slot object at txt's cached position.
   Return ic.SlotByIndex(S10_t003p.slotindex_txt)
  End Get
 End Property
End Class
'Class mit init-Funktion und Elementen
Public Class S10_t005
 Inherits NormeLor.Any
 Public Sub New()
  ' Gives the base the name "t005". This class has eight fields, all resolved later by
  ' Initialize_slotindex.
  MyBase.S10classname = "t005"
 End Sub
 ''' <summary>
 ''' Eight Shared indices, all 0 until initialization, so before Initialize_slotindex every property
 ''' in this class addresses the same position.
 ''' </summary>
 Friend Shared slotindex_mandt As Integer
 Friend Shared slotindex_spras As Integer
 Friend Shared slotindex_land1 As Integer
 Friend Shared slotindex_landx As Integer
 Friend Shared slotindex_natio As Integer
 Friend Shared slotindex_landx50 As Integer
 Friend Shared slotindex_natio50 As Integer
 Friend Shared slotindex_prq_spregt As Integer
 ''' <summary>
 ''' Performs eight IndexByName lookups, one per field. If ic does not know one of the names, only
 ''' that field's index is affected, in whatever way IndexByName reports a missing name.
 ''' </summary>
 Public Sub Initialize_slotindex()
  slotindex_mandt = MyBase.ic.IndexByName("mandt")
  slotindex_spras = MyBase.ic.IndexByName("spras")
  slotindex_land1 = MyBase.ic.IndexByName("land1")
  slotindex_landx = MyBase.ic.IndexByName("landx")
  slotindex_natio = MyBase.ic.IndexByName("natio")
  slotindex_landx50 = MyBase.ic.IndexByName("landx50")
  slotindex_natio50 = MyBase.ic.IndexByName("natio50")
  slotindex_prq_spregt = MyBase.ic.IndexByName("prq_spregt")
 End Sub
 ''' <summary>
 ''' mandt is the first field resolved. Its value is read through the index stored by
 ''' Initialize_slotindex.
 ''' </summary>
 Public Property mandt() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_mandt)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_mandt) = Value
  End Set
 End Property
 Public Property spras() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_spras)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_spras) = Value
  End Set
 End Property
 ''' <summary>
 ''' land1 and landx are looked up independently. A similar name does not imply neighbouring slot
 ''' positions.
 ''' </summary>
 Public Property land1() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_land1)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_land1) = Value
  End Set
 End Property
 Public Property landx() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_landx)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_landx) = Value
  End Set
 End Property
 Public Property natio() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_natio)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_natio) = Value
  End Set
 End Property
 ''' <summary>
 ''' landx50 has its own index, separate from landx, so writing one does not change the other once
 ''' both are initialized.
 ''' </summary>
 Public Property landx50() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_landx50)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_landx50) = Value
  End Set
 End Property
 Public Property natio50() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_natio50)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_natio50) = Value
  End Set
 End Property
 ''' <summary>
 ''' This is the last of the eight properties, and it follows the same get/set pattern through its
 ''' cached index.
 ''' </summary>
 Public Property prq_spregt() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_prq_spregt)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_prq_spregt) = Value
  End Set
 End Property
 ''' <summary>
 ''' Wraps MyBase.ic for Slot-level access to all eight t005 fields.
 ''' </summary>
 Public Function Slot() As S10_Slots_t005
  Return New S10_Slots_t005(MyBase.ic)
 End Function
End Class
''' <summary>
''' Reads S10_t005's Shared indices, so S10_t005 must be initialized first.
''' </summary>
Public Class S10_Slots_t005
 Public ic As NormeLor.SmaragdObject
 Sub New(ByVal myic As NormeLor.SmaragdObject)
  ic = myic
 End Sub
 Public ReadOnly Property mandt() As NormeLor.Slot
  Get
   ' Returns the Slot at mandt's cached position in whichever ic this wrapper holds.
   Return ic.SlotByIndex(S10_t005.slotindex_mandt)
  End Get
 End Property
 Public ReadOnly Property spras() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t005.slotindex_spras)
  End Get
 End Property
 Public ReadOnly Property land1() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t005.slotindex_land1)
  End Get
 End Property
 Public ReadOnly Property landx() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t005.slotindex_landx)
  End Get
 End Property
 Public ReadOnly Property natio() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t005.slotindex_natio)
  End Get
 End Property
 Public ReadOnly Property landx50() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t005.slotindex_landx50)
  End Get
 End Property
 Public ReadOnly Property natio50() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t005.slotindex_natio50)
  End Get
 End Property
 Public ReadOnly Property prq_spregt() As NormeLor.Slot
  Get
   ' This is the last Slot accessor for t005, and it uses the index prq_spregt received during
   ' initialization.
   Return ic.SlotByIndex(S10_t005.slotindex_prq_spregt)
  End Get
 End Property
End Class
'Class mit init-Funktion und Elementen
Public Class S10_t006a
 Inherits NormeLor.Any
 Public Sub New()
  ' Gives the base the name "t006a". Unlike the t005 table, this table has no mandt field.
  MyBase.S10classname = "t006a"
 End Sub
 Friend Shared slotindex_spras As Integer
 Friend Shared slotindex_msehi As Integer
 Friend Shared slotindex_mseh3 As Integer
 Friend Shared slotindex_mseht As Integer
 Friend Shared slotindex_msehl As Integer
 ''' <summary>
 ''' Resolves five names. msehi, mseh3, mseht and msehl each get their own index despite the shared
 ''' prefix.
 ''' </summary>
 Public Sub Initialize_slotindex()
  slotindex_spras = MyBase.ic.IndexByName("spras")
  slotindex_msehi = MyBase.ic.IndexByName("msehi")
  slotindex_mseh3 = MyBase.ic.IndexByName("mseh3")
  slotindex_mseht = MyBase.ic.IndexByName("mseht")
  slotindex_msehl = MyBase.ic.IndexByName("msehl")
 End Sub
 Public Property spras() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_spras)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_spras) = Value
  End Set
 End Property
 Public Property msehi() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_msehi)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_msehi) = Value
  End Set
 End Property
 ''' <summary>
 ''' mseh3 is addressed by its own cached index. The digit is just part of the name that IndexByName
 ''' looks up.
 ''' </summary>
 Public Property mseh3() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_mseh3)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_mseh3) = Value
  End Set
 End Property
 Public Property mseht() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_mseht)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_mseht) = Value
  End Set
 End Property
 Public Property msehl() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_msehl)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_msehl) = Value
  End Set
 End Property
 ''' <summary>
 ''' Returns a new S10_Slots_t006a over the current ic.
 ''' </summary>
 Public Function Slot() As S10_Slots_t006a
  Return New S10_Slots_t006a(MyBase.ic)
 End Function
End Class
''' <summary>
''' Depends on S10_t006a's Shared indices having been filled.
''' </summary>
Public Class S10_Slots_t006a
 Public ic As NormeLor.SmaragdObject
 Sub New(ByVal myic As NormeLor.SmaragdObject)
  ic = myic
 End Sub
 Public ReadOnly Property spras() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t006a.slotindex_spras)
  End Get
 End Property
 Public ReadOnly Property msehi() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t006a.slotindex_msehi)
  End Get
 End Property
 Public ReadOnly Property mseh3() As NormeLor.Slot
  Get
   ' Returns the Slot for mseh3 using S10_t006a's cached index.
   Return ic.SlotByIndex(S10_t006a.slotindex_mseh3)
  End Get
 End Property
 Public ReadOnly Property mseht() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t006a.slotindex_mseht)
  End Get
 End Property
 Public ReadOnly Property msehl() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t006a.slotindex_msehl)
  End Get
 End Property
End Class
'Class mit init-Funktion und Elementen
Public Class S10_t016t
 Inherits NormeLor.Any
 Public Sub New()
  ' Gives the base the name "t016t". Its four fields are resolved by Initialize_slotindex below.
  MyBase.S10classname = "t016t"
 End Sub
 Friend Shared slotindex_mandt As Integer
 Friend Shared slotindex_spras As Integer
 Friend Shared slotindex_brsch As Integer
 Friend Shared slotindex_brtxt As Integer
 ''' <summary>
 ''' Four lookups that fill S10_t016t's Shared indices. They are independent of the identically
 ''' named mandt and spras indices in other classes.
 ''' </summary>
 Public Sub Initialize_slotindex()
  slotindex_mandt = MyBase.ic.IndexByName("mandt")
  slotindex_spras = MyBase.ic.IndexByName("spras")
  slotindex_brsch = MyBase.ic.IndexByName("brsch")
  slotindex_brtxt = MyBase.ic.IndexByName("brtxt")
 End Sub
 Public Property mandt() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_mandt)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_mandt) = Value
  End Set
 End Property
 Public Property spras() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_spras)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_spras) = Value
  End Set
 End Property
 Public Property brsch() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_brsch)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_brsch) = Value
  End Set
 End Property
 Public Property brtxt() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_brtxt)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_brtxt) = Value
  End Set
 End Property
 ''' <summary>
 ''' Returns a new S10_Slots_t016t over MyBase.ic.
 ''' </summary>
 Public Function Slot() As S10_Slots_t016t
  Return New S10_Slots_t016t(MyBase.ic)
 End Function
End Class
''' <summary>
''' Uses S10_t016t's indices, so it is valid only after that class has been initialized.
''' </summary>
Public Class S10_Slots_t016t
 Public ic As NormeLor.SmaragdObject
 Sub New(ByVal myic As NormeLor.SmaragdObject)
  ic = myic
 End Sub
 Public ReadOnly Property mandt() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t016t.slotindex_mandt)
  End Get
 End Property
 Public ReadOnly Property spras() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t016t.slotindex_spras)
  End Get
 End Property
 Public ReadOnly Property brsch() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t016t.slotindex_brsch)
  End Get
 End Property
 Public ReadOnly Property brtxt() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t016t.slotindex_brtxt)
  End Get
 End Property
End Class
'Class mit init-Funktion und Elementen
Public Class S10_t023t
 Inherits NormeLor.Any
 Public Sub New()
  ' Gives the base the name "t023t". This table has five fields, including wgbez and wgbez60.
  MyBase.S10classname = "t023t"
 End Sub
 Friend Shared slotindex_mandt As Integer
 Friend Shared slotindex_spras As Integer
 Friend Shared slotindex_matkl As Integer
 Friend Shared slotindex_wgbez As Integer
 Friend Shared slotindex_wgbez60 As Integer
 ''' <summary>
 ''' wgbez and wgbez60 are looked up separately. Each stores its own position, even if the
 ''' underlying values look alike.
 ''' </summary>
 Public Sub Initialize_slotindex()
  slotindex_mandt = MyBase.ic.IndexByName("mandt")
  slotindex_spras = MyBase.ic.IndexByName("spras")
  slotindex_matkl = MyBase.ic.IndexByName("matkl")
  slotindex_wgbez = MyBase.ic.IndexByName("wgbez")
  slotindex_wgbez60 = MyBase.ic.IndexByName("wgbez60")
 End Sub
 Public Property mandt() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_mandt)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_mandt) = Value
  End Set
 End Property
 Public Property spras() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_spras)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_spras) = Value
  End Set
 End Property
 Public Property matkl() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_matkl)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_matkl) = Value
  End Set
 End Property
 Public Property wgbez() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_wgbez)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_wgbez) = Value
  End Set
 End Property
 Public Property wgbez60() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_wgbez60)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_wgbez60) = Value
  End Set
 End Property
 ''' <summary>
 ''' Returns a new S10_Slots_t023t over MyBase.ic.
 ''' </summary>
 Public Function Slot() As S10_Slots_t023t
  Return New S10_Slots_t023t(MyBase.ic)
 End Function
End Class
''' <summary>
''' Depends on S10_t023t's Shared indices having been filled.
''' </summary>
Public Class S10_Slots_t023t
 Public ic As NormeLor.SmaragdObject
 Sub New(ByVal myic As NormeLor.SmaragdObject)
  ic = myic
 End Sub
 Public ReadOnly Property mandt() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t023t.slotindex_mandt)
  End Get
 End Property
 Public ReadOnly Property spras() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t023t.slotindex_spras)
  End Get
 End Property
 Public ReadOnly Property matkl() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t023t.slotindex_matkl)
  End Get
 End Property
 Public ReadOnly Property wgbez() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t023t.slotindex_wgbez)
  End Get
 End Property
 Public ReadOnly Property wgbez60() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t023t.slotindex_wgbez60)
  End Get
 End Property
End Class
'Class mit init-Funktion und Elementen
Public Class S10_t040t
 Inherits NormeLor.Any
 Public Sub New()
  ' Gives the base the name "t040t". This table has four fields.
  MyBase.S10classname = "t040t"
 End Sub
 Friend Shared slotindex_mandt As Integer
 Friend Shared slotindex_spras As Integer
 Friend Shared slotindex_mansp As Integer
 Friend Shared slotindex_text1 As Integer
 ''' <summary>
 ''' Resolves mandt, spras, mansp and text1 for the whole class.
 ''' </summary>
 Public Sub Initialize_slotindex()
  slotindex_mandt = MyBase.ic.IndexByName("mandt")
  slotindex_spras = MyBase.ic.IndexByName("spras")
  slotindex_mansp = MyBase.ic.IndexByName("mansp")
  slotindex_text1 = MyBase.ic.IndexByName("text1")
 End Sub
 Public Property mandt() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_mandt)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_mandt) = Value
  End Set
 End Property
 Public Property spras() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_spras)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_spras) = Value
  End Set
 End Property
 Public Property mansp() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_mansp)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_mansp) = Value
  End Set
 End Property
 Public Property text1() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_text1)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_text1) = Value
  End Set
 End Property
 ''' <summary>
 ''' Returns a new S10_Slots_t040t over MyBase.ic.
 ''' </summary>
 Public Function Slot() As S10_Slots_t040t
  Return New S10_Slots_t040t(MyBase.ic)
 End Function
End Class
''' <summary>
''' Depends on S10_t040t's Shared indices having been filled.
''' </summary>
Public Class S10_Slots_t040t
 Public ic As NormeLor.SmaragdObject
 Sub New(ByVal myic As NormeLor.SmaragdObject)
  ic = myic
 End Sub
 Public ReadOnly Property mandt() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t040t.slotindex_mandt)
  End Get
 End Property
 Public ReadOnly Property spras() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t040t.slotindex_spras)
  End Get
 End Property
 Public ReadOnly Property mansp() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t040t.slotindex_mansp)
  End Get
 End Property
 Public ReadOnly Property text1() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t040t.slotindex_text1)
  End Get
 End Property
End Class
'Class mit init-Funktion und Elementen
Public Class S10_t173t
 Inherits NormeLor.Any
 Public Sub New()
  ' Gives the base the name "t173t". Its fields follow the same four-field pattern as the t040t
  ' table.
  MyBase.S10classname = "t173t"
 End Sub
 Friend Shared slotindex_mandt As Integer
 Friend Shared slotindex_spras As Integer
 Friend Shared slotindex_vsart As Integer
 Friend Shared slotindex_bezei As Integer
 ''' <summary>
 ''' Fills S10_t173t's four Shared indices. Later calls on any instance overwrite them class-wide.
 ''' </summary>
 Public Sub Initialize_slotindex()
  slotindex_mandt = MyBase.ic.IndexByName("mandt")
  slotindex_spras = MyBase.ic.IndexByName("spras")
  slotindex_vsart = MyBase.ic.IndexByName("vsart")
  slotindex_bezei = MyBase.ic.IndexByName("bezei")
 End Sub
 Public Property mandt() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_mandt)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_mandt) = Value
  End Set
 End Property
 Public Property spras() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_spras)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_spras) = Value
  End Set
 End Property
 Public Property vsart() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_vsart)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_vsart) = Value
  End Set
 End Property
 Public Property bezei() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_bezei)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_bezei) = Value
  End Set
 End Property
 Public Function Slot() As S10_Slots_t173t
  Return New S10_Slots_t173t(MyBase.ic)
 End Function
End Class
''' <summary>
''' Depends on S10_t173t's Shared indices having been filled.
''' </summary>
Public Class S10_Slots_t173t
 Public ic As NormeLor.SmaragdObject
 Sub New(ByVal myic As NormeLor.SmaragdObject)
  ic = myic
 End Sub
 Public ReadOnly Property mandt() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t173t.slotindex_mandt)
  End Get
 End Property
 Public ReadOnly Property spras() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t173t.slotindex_spras)
  End Get
 End Property
 Public ReadOnly Property vsart() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t173t.slotindex_vsart)
  End Get
 End Property
 Public ReadOnly Property bezei() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t173t.slotindex_bezei)
  End Get
 End Property
End Class
'Class mit init-Funktion und Elementen
Public Class S10_t176t
 Inherits NormeLor.Any
 Public Sub New()
  ' Gives the base the name "t176t".
  MyBase.S10classname = "t176t"
 End Sub
 Friend Shared slotindex_mandt As Integer
 Friend Shared slotindex_spras As Integer
 Friend Shared slotindex_bsark As Integer
 Friend Shared slotindex_vtext As Integer
 ''' <summary>
 ''' Resolves four names for the whole S10_t176t class. vtext here is independent of vtext in t178t,
 ''' t179t and t188t.
 ''' </summary>
 Public Sub Initialize_slotindex()
  slotindex_mandt = MyBase.ic.IndexByName("mandt")
  slotindex_spras = MyBase.ic.IndexByName("spras")
  slotindex_bsark = MyBase.ic.IndexByName("bsark")
  slotindex_vtext = MyBase.ic.IndexByName("vtext")
 End Sub
 Public Property mandt() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_mandt)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_mandt) = Value
  End Set
 End Property
 Public Property spras() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_spras)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_spras) = Value
  End Set
 End Property
 Public Property bsark() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_bsark)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_bsark) = Value
  End Set
 End Property
 Public Property vtext() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_vtext)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_vtext) = Value
  End Set
 End Property
 Public Function Slot() As S10_Slots_t176t
  Return New S10_Slots_t176t(MyBase.ic)
 End Function
End Class
''' <summary>
''' Depends on S10_t176t's Shared indices having been filled.
''' </summary>
Public Class S10_Slots_t176t
 Public ic As NormeLor.SmaragdObject
 Sub New(ByVal myic As NormeLor.SmaragdObject)
  ic = myic
 End Sub
 Public ReadOnly Property mandt() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t176t.slotindex_mandt)
  End Get
 End Property
 Public ReadOnly Property spras() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t176t.slotindex_spras)
  End Get
 End Property
 Public ReadOnly Property bsark() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t176t.slotindex_bsark)
  End Get
 End Property
 Public ReadOnly Property vtext() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t176t.slotindex_vtext)
  End Get
 End Property
End Class
'Class mit init-Funktion und Elementen
Public Class S10_t178t
 Inherits NormeLor.Any
 Public Sub New()
  ' Gives the base the name "t178t".
  MyBase.S10classname = "t178t"
 End Sub
 Friend Shared slotindex_mandt As Integer
 Friend Shared slotindex_spras As Integer
 Friend Shared slotindex_kondm As Integer
 Friend Shared slotindex_vtext As Integer
 ''' <summary>
 ''' Fills S10_t178t's own Shared indices, including its own separate vtext index.
 ''' </summary>
 Public Sub Initialize_slotindex()
  slotindex_mandt = MyBase.ic.IndexByName("mandt")
  slotindex_spras = MyBase.ic.IndexByName("spras")
  slotindex_kondm = MyBase.ic.IndexByName("kondm")
  slotindex_vtext = MyBase.ic.IndexByName("vtext")
 End Sub
 Public Property mandt() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_mandt)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_mandt) = Value
  End Set
 End Property
 Public Property spras() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_spras)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_spras) = Value
  End Set
 End Property
 Public Property kondm() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_kondm)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_kondm) = Value
  End Set
 End Property
 Public Property vtext() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_vtext)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_vtext) = Value
  End Set
 End Property
 Public Function Slot() As S10_Slots_t178t
  Return New S10_Slots_t178t(MyBase.ic)
 End Function
End Class
''' <summary>
''' Depends on S10_t178t's Shared indices having been filled.
''' </summary>
Public Class S10_Slots_t178t
 Public ic As NormeLor.SmaragdObject
 Sub New(ByVal myic As NormeLor.SmaragdObject)
  ic = myic
 End Sub
 Public ReadOnly Property mandt() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t178t.slotindex_mandt)
  End Get
 End Property
 Public ReadOnly Property spras() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t178t.slotindex_spras)
  End Get
 End Property
 Public ReadOnly Property kondm() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t178t.slotindex_kondm)
  End Get
 End Property
 Public ReadOnly Property vtext() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t178t.slotindex_vtext)
  End Get
 End Property
End Class
'Class mit init-Funktion und Elementen
Public Class S10_t179
 Inherits NormeLor.Any
 Public Sub New()
  ' Gives the base the name "t179". This table has three fields and, unlike most classes here, no
  ' spras.
  MyBase.S10classname = "t179"
 End Sub
 Friend Shared slotindex_mandt As Integer
 Friend Shared slotindex_prodh As Integer
 Friend Shared slotindex_stufe As Integer
 ''' <summary>
 ''' Only three lookups, so calling this never touches S10_t179t's indices for the same names.
 ''' </summary>
 Public Sub Initialize_slotindex()
  slotindex_mandt = MyBase.ic.IndexByName("mandt")
  slotindex_prodh = MyBase.ic.IndexByName("prodh")
  slotindex_stufe = MyBase.ic.IndexByName("stufe")
 End Sub
 Public Property mandt() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_mandt)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_mandt) = Value
  End Set
 End Property
 Public Property prodh() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_prodh)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_prodh) = Value
  End Set
 End Property
 Public Property stufe() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_stufe)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_stufe) = Value
  End Set
 End Property
 Public Function Slot() As S10_Slots_t179
  Return New S10_Slots_t179(MyBase.ic)
 End Function
End Class
''' <summary>
''' Depends on S10_t179's Shared indices having been filled.
''' </summary>
Public Class S10_Slots_t179
 Public ic As NormeLor.SmaragdObject
 Sub New(ByVal myic As NormeLor.SmaragdObject)
  ic = myic
 End Sub
 Public ReadOnly Property mandt() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t179.slotindex_mandt)
  End Get
 End Property
 Public ReadOnly Property prodh() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t179.slotindex_prodh)
  End Get
 End Property
 Public ReadOnly Property stufe() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t179.slotindex_stufe)
  End Get
 End Property
End Class
'Class mit init-Funktion und Elementen
Public Class S10_t179t
 Inherits NormeLor.Any
 Public Sub New()
  ' Gives the base the name "t179t". It shares mandt and prodh names with t179 but keeps its own
  ' indices.
  MyBase.S10classname = "t179t"
 End Sub
 Friend Shared slotindex_mandt As Integer
 Friend Shared slotindex_spras As Integer
 Friend Shared slotindex_prodh As Integer
 Friend Shared slotindex_vtext As Integer
 ''' <summary>
 ''' Fills S10_t179t's four Shared indices. Initializing S10_t179 does not set these.
 ''' </summary>
 Public Sub Initialize_slotindex()
  slotindex_mandt = MyBase.ic.IndexByName("mandt")
  slotindex_spras = MyBase.ic.IndexByName("spras")
  slotindex_prodh = MyBase.ic.IndexByName("prodh")
  slotindex_vtext = MyBase.ic.IndexByName("vtext")
 End Sub
 Public Property mandt() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_mandt)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_mandt) = Value
  End Set
 End Property
 Public Property spras() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_spras)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_spras) = Value
  End Set
 End Property
 Public Property prodh() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_prodh)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_prodh) = Value
  End Set
 End Property
 Public Property vtext() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_vtext)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_vtext) = Value
  End Set
 End Property
 Public Function Slot() As S10_Slots_t179t
  Return New S10_Slots_t179t(MyBase.ic)
 End Function
End Class
''' <summary>
''' Depends on S10_t179t's Shared indices having been filled, not on S10_t179's.
''' </summary>
Public Class S10_Slots_t179t
 Public ic As NormeLor.SmaragdObject
 Sub New(ByVal myic As NormeLor.SmaragdObject)
  ic = myic
 End Sub
 Public ReadOnly Property mandt() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t179t.slotindex_mandt)
  End Get
 End Property
 Public ReadOnly Property spras() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t179t.slotindex_spras)
  End Get
 End Property
 Public ReadOnly Property prodh() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t179t.slotindex_prodh)
  End Get
 End Property
 Public ReadOnly Property vtext() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t179t.slotindex_vtext)
  End Get
 End Property
End Class
'Class mit init-Funktion und Elementen
Public Class S10_t188t
 Inherits NormeLor.Any
 Public Sub New()
  ' Gives the base the name "t188t".
  MyBase.S10classname = "t188t"
 End Sub
 Friend Shared slotindex_mandt As Integer
 Friend Shared slotindex_spras As Integer
 Friend Shared slotindex_konda As Integer
 Friend Shared slotindex_vtext As Integer
 ''' <summary>
 ''' Resolves mandt, spras, konda and vtext into S10_t188t's Shared fields.
 ''' </summary>
 Public Sub Initialize_slotindex()
  slotindex_mandt = MyBase.ic.IndexByName("mandt")
  slotindex_spras = MyBase.ic.IndexByName("spras")
  slotindex_konda = MyBase.ic.IndexByName("konda")
  slotindex_vtext = MyBase.ic.IndexByName("vtext")
 End Sub
 Public Property mandt() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_mandt)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_mandt) = Value
  End Set
 End Property
 Public Property spras() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_spras)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_spras) = Value
  End Set
 End Property
 Public Property konda() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_konda)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_konda) = Value
  End Set
 End Property
 Public Property vtext() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_vtext)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_vtext) = Value
  End Set
 End Property
 Public Function Slot() As S10_Slots_t188t
  Return New S10_Slots_t188t(MyBase.ic)
 End Function
End Class
''' <summary>
''' Depends on S10_t188t's Shared indices having been filled.
''' </summary>
Public Class S10_Slots_t188t
 Public ic As NormeLor.SmaragdObject
 Sub New(ByVal myic As NormeLor.SmaragdObject)
  ic = myic
 End Sub
 Public ReadOnly Property mandt() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t188t.slotindex_mandt)
  End Get
 End Property
 Public ReadOnly Property spras() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t188t.slotindex_spras)
  End Get
 End Property
 Public ReadOnly Property konda() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t188t.slotindex_konda)
  End Get
 End Property
 Public ReadOnly Property vtext() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t188t.slotindex_vtext)
  End Get
 End Property
End Class
'Class mit init-Funktion und Elementen
Public Class S10_t189t
 Inherits NormeLor.Any
 Public Sub New()
  ' Gives the base the name "t189t".
  MyBase.S10classname = "t189t"
 End Sub
 Friend Shared slotindex_mandt As Integer
 Friend Shared slotindex_spras As Integer
 Friend Shared slotindex_pltyp As Integer
 Friend Shared slotindex_ptext As Integer
 ''' <summary>
 ''' Resolves four names into S10_t189t's Shared fields. pltyp and ptext are looked up separately.
 ''' </summary>
 Public Sub Initialize_slotindex()
  slotindex_mandt = MyBase.ic.IndexByName("mandt")
  slotindex_spras = MyBase.ic.IndexByName("spras")
  slotindex_pltyp = MyBase.ic.IndexByName("pltyp")
  slotindex_ptext = MyBase.ic.IndexByName("ptext")
 End Sub
 Public Property mandt() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_mandt)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_mandt) = Value
  End Set
 End Property
 Public Property spras() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_spras)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_spras) = Value
  End Set
 End Property
 Public Property pltyp() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_pltyp)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_pltyp) = Value
  End Set
 End Property
 Public Property ptext() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_ptext)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_ptext) = Value
  End Set
 End Property
 Public Function Slot() As S10_Slots_t189t
  Return New S10_Slots_t189t(MyBase.ic)
 End Function
End Class
''' <summary>
''' Depends on S10_t189t's Shared indices having been filled.
''' </summary>
Public Class S10_Slots_t189t
 Public ic As NormeLor.SmaragdObject
 Sub New(ByVal myic As NormeLor.SmaragdObject)
  ic = myic
 End Sub
 Public ReadOnly Property mandt() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t189t.slotindex_mandt)
  End Get
 End Property
 Public ReadOnly Property spras() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t189t.slotindex_spras)
  End Get
 End Property
 Public ReadOnly Property pltyp() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t189t.slotindex_pltyp)
  End Get
 End Property
 Public ReadOnly Property ptext() As NormeLor.Slot
  Get
   Return ic.SlotByIndex(S10_t189t.slotindex_ptext)
  End Get
 End Property
End Class
'Class mit init-Funktion und Elementen
Public Class S10_t356_t
 Inherits NormeLor.Any
 Public Sub New()
  ' Gives the base the name "t356_t", with the underscore kept as part of the stored string.
  MyBase.S10classname = "t356_t"
 End Sub
 Friend Shared slotindex_mandt As Integer
 Friend Shared slotindex_spras As Integer
 Friend Shared slotindex_artpr As Integer
 Friend Shared slotindex_priok As Integer
 Friend Shared slotindex_priokx As Integer
 ''' <summary>
 ''' Resolves five names. priok and priokx get separate indices, so each property addresses its own
 ''' field once initialized.
 ''' </summary>
 Public Sub Initialize_slotindex()
  slotindex_mandt = MyBase.ic.IndexByName("mandt")
  slotindex_spras = MyBase.ic.IndexByName("spras")
  slotindex_artpr = MyBase.ic.IndexByName("artpr")
  slotindex_priok = MyBase.ic.IndexByName("priok")
  slotindex_priokx = MyBase.ic.IndexByName("priokx")
 End Sub
 Public Property mandt() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_mandt)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_mandt) = Value
  End Set
 End Property
 Public Property spras() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_spras)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_spras) = Value
  End Set
 End Property
 Public Property artpr() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_artpr)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_artpr) = Value
  End Set
 End Property
 Public Property priok() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_priok)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_priok) = Value
  End Set
 End Property
 ''' <summary>
 ''' priokx reads and writes at its own cached index. Before initialization, it collides with the
 ''' other four fields at position 0.
 ''' </summary>
 Public Property priokx() As String
  Get
   Return MyBase.ic.StringByIndex(slotindex_priokx)
  End Get
  Set
   MyBase.ic.StringByIndex(slotindex_priokx) = Value
  End Set
 End Property
 ''' <summary>
 ''' Like every Slot() in this file, this builds a new wrapper around MyBase.ic, and that wrapper
 ''' relies on this class's Shared indices being initialized.
 ''' </summary>
 Public Function Slot() As S10_Slots_t356_t
  Return New S10_Slots_t356_t(MyBase.ic)
 End Function
End Class
