''' <summary>
''' Gives typed, named access to the slots of the object held in the inherited ic member for the
''' kna1 record kind. Initialize_slotindex looks up each slot name once and stores its position in a
''' Shared field. Every property then reads or writes ic by that stored index instead of by name.
''' String slots get read-write properties and folder slots get read-only ones. Slot() hands the
''' same ic to S10_Slots_kna1, which uses the same Shared indices to return the slot objects
''' themselves rather than their values, so both classes depend on Initialize_slotindex having run
''' first.
''' </summary>
Public Class S10_kna1
	Inherits NormeLor.Any	
	''' <summary>
	''' Only records the class name and does not resolve any slot index. Construction alone leaves
	''' every slotindex field as it was, which is zero until Initialize_slotindex runs for the first
	''' time.
	''' </summary>
	Public Sub New()
		S10classname = "kna1"
	End Sub

	''' <summary>
	''' Resolves every slot name against the current ic and stores the position in the Shared fields
	''' below. Because the fields are Shared, one call on any instance sets the indices used by all
	''' kna1 instances and by S10_Slots_kna1. It therefore assumes every kna1 object has the same
	''' slot layout as the one it ran on, and calling it again on an object with a different layout
	''' redirects the properties of all instances. Each line is an independent lookup, so their
	''' order does not matter.
	''' </summary>
	Public Sub Initialize_slotindex()
		' Each string passed to IndexByName must match a slot name exactly as ic knows it. The
		' property names below mirror these strings, but renaming a property does not change which
		' slot it reaches; only this string does.
		slotindex_kunnr = ic.IndexByName("kunnr")
		slotindex_land1 = ic.IndexByName("land1")
		slotindex_name1 = ic.IndexByName("name1")
		slotindex_name2 = ic.IndexByName("name2")
		slotindex_name3 = ic.IndexByName("name3")
		slotindex_name4 = ic.IndexByName("name4")
		slotindex_ort01 = ic.IndexByName("ort01")
		slotindex_pstlz = ic.IndexByName("pstlz")
		slotindex_stras = ic.IndexByName("stras")
		slotindex_telf1 = ic.IndexByName("telf1")
		slotindex_telfx = ic.IndexByName("telfx")
		slotindex_adrnr = ic.IndexByName("adrnr")
		slotindex_brsch = ic.IndexByName("brsch")
		slotindex_spras = ic.IndexByName("spras")
		slotindex_stceg = ic.IndexByName("stceg")
		slotindex_loevm = ic.IndexByName("loevm")
		slotindex_cassd = ic.IndexByName("cassd")
		slotindex_aufsd = ic.IndexByName("aufsd")
		slotindex_lifsd = ic.IndexByName("lifsd")
		slotindex_faksd = ic.IndexByName("faksd")
		slotindex_vkorg = ic.IndexByName("vkorg")
		slotindex_vtweg = ic.IndexByName("vtweg")
		slotindex_spart = ic.IndexByName("spart")
		' The _html, _out, _input and _output names are looked up as slots of their own and are
		' not derived from a base slot. For example, brsch and brsch_html get two separate
		' indices.
		slotindex_brsch_html = ic.IndexByName("brsch_html")
		slotindex_mycustomer_input = ic.IndexByName("mycustomer_input")
		slotindex_mycustomer_output = ic.IndexByName("mycustomer_output")
		slotindex_uri_srch = ic.IndexByName("uri_srch")
		slotindex_uri_srch_html = ic.IndexByName("uri_srch_html")
		slotindex_name_html = ic.IndexByName("name_html")
		slotindex_spras_html = ic.IndexByName("spras_html")
		slotindex_telf1_out = ic.IndexByName("telf1_out")
		slotindex_telfx_out = ic.IndexByName("telfx_out")
		slotindex_partners_input = ic.IndexByName("partners_input")
		slotindex_partners_output = ic.IndexByName("partners_output")
		slotindex_partners = ic.IndexByName("partners")
		slotindex_partners_html = ic.IndexByName("partners_html")
	End Sub

	''' <summary>
	''' Stays 0, the Integer default, until Initialize_slotindex runs, so reading kunnr before that
	''' passes index 0 to ic. It is Friend so that S10_Slots_kna1 can read it.
	''' </summary>
	Friend Shared slotindex_kunnr As Integer
	''' <summary>
	''' Get and Set go straight to ic with no caching or conversion. A value set here is read back
	''' through any other wrapper of the same ic, and whatever StringByIndex does with Nothing or an
	''' empty string applies unchanged.
	''' </summary>
	Property kunnr As String
		Get
			Return ic.StringByIndex(slotindex_kunnr)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_kunnr) = value
		End Set
	End Property

	Friend Shared slotindex_land1 As Integer
	Property land1 As String
		Get
			Return ic.StringByIndex(slotindex_land1)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_land1) = value
		End Set
	End Property

	Friend Shared slotindex_name1 As Integer
	Property name1 As String
		Get
			Return ic.StringByIndex(slotindex_name1)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_name1) = value
		End Set
	End Property

	Friend Shared slotindex_name2 As Integer
	Property name2 As String
		Get
			Return ic.StringByIndex(slotindex_name2)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_name2) = value
		End Set
	End Property

	Friend Shared slotindex_name3 As Integer
	Property name3 As String
		Get
			Return ic.StringByIndex(slotindex_name3)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_name3) = value
		End Set
	End Property

	Friend Shared slotindex_name4 As Integer
	Property name4 As String
		Get
			Return ic.StringByIndex(slotindex_name4)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_name4) = value
		End Set
	End Property

	Friend Shared slotindex_ort01 As Integer
	Property ort01 As String
		Get
			Return ic.StringByIndex(slotindex_ort01)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_ort01) = value
		End Set
	End Property

	Friend Shared slotindex_pstlz As Integer
	Property pstlz As String
		Get
			Return ic.StringByIndex(slotindex_pstlz)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_pstlz) = value
		End Set
	End Property

	Friend Shared slotindex_stras As Integer
	Property stras As String
		Get
			Return ic.StringByIndex(slotindex_stras)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_stras) = value
		End Set
	End Property

	Friend Shared slotindex_telf1 As Integer
	Property telf1 As String
		Get
			Return ic.StringByIndex(slotindex_telf1)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_telf1) = value
		End Set
	End Property

	Friend Shared slotindex_telfx As Integer
	Property telfx As String
		Get
			Return ic.StringByIndex(slotindex_telfx)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_telfx) = value
		End Set
	End Property

	Friend Shared slotindex_adrnr As Integer
	Property adrnr As String
		Get
			Return ic.StringByIndex(slotindex_adrnr)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_adrnr) = value
		End Set
	End Property

	Friend Shared slotindex_brsch As Integer
	Property brsch As String
		Get
			Return ic.StringByIndex(slotindex_brsch)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_brsch) = value
		End Set
	End Property

	Friend Shared slotindex_spras As Integer
	Property spras As String
		Get
			Return ic.StringByIndex(slotindex_spras)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_spras) = value
		End Set
	End Property

	Friend Shared slotindex_stceg As Integer
	Property stceg As String
		Get
			Return ic.StringByIndex(slotindex_stceg)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_stceg) = value
		End Set
	End Property

	Friend Shared slotindex_loevm As Integer
	Property loevm As String
		Get
			Return ic.StringByIndex(slotindex_loevm)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_loevm) = value
		End Set
	End Property

	Friend Shared slotindex_cassd As Integer
	Property cassd As String
		Get
			Return ic.StringByIndex(slotindex_cassd)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_cassd) = value
		End Set
	End Property

	Friend Shared slotindex_aufsd As Integer
	Property aufsd As String
		Get
			Return ic.StringByIndex(slotindex_aufsd)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_aufsd) = value
		End Set
	End Property

	Friend Shared slotindex_lifsd As Integer
	Property lifsd As String
		Get
			Return ic.StringByIndex(slotindex_lifsd)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_lifsd) = value
		End Set
	End Property

	Friend Shared slotindex_faksd As Integer
	Property faksd As String
		Get
			Return ic.StringByIndex(slotindex_faksd)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_faksd) = value
		End Set
	End Property

	Friend Shared slotindex_vkorg As Integer
	Property vkorg As String
		Get
			Return ic.StringByIndex(slotindex_vkorg)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_vkorg) = value
		End Set
	End Property

	Friend Shared slotindex_vtweg As Integer
	Property vtweg As String
		Get
			Return ic.StringByIndex(slotindex_vtweg)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_vtweg) = value
		End Set
	End Property

	Friend Shared slotindex_spart As Integer
	Property spart As String
		Get
			Return ic.StringByIndex(slotindex_spart)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_spart) = value
		End Set
	End Property

	''' <summary>
	''' Set writes only the brsch_html slot, and nothing in this class updates it when brsch
	''' changes. Code that changes brsch must refresh this slot itself if the two should agree.
	''' </summary>
	Friend Shared slotindex_brsch_html As Integer
	Property brsch_html As String
		Get
			Return ic.StringByIndex(slotindex_brsch_html)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_brsch_html) = value
		End Set
	End Property

	Friend Shared slotindex_mycustomer_input As Integer
	''' <summary>
	''' Folder slots have no setter. Callers get the Folder that ic returns for this index and can
	''' work on it, but they cannot replace it through this property.
	''' </summary>
	ReadOnly Property mycustomer_input As NormeLor.Folder
		Get
			Return ic.FolderByIndex(slotindex_mycustomer_input)
		End Get
	End Property

	Friend Shared slotindex_mycustomer_output As Integer
	ReadOnly Property mycustomer_output As NormeLor.Folder
		Get
			Return ic.FolderByIndex(slotindex_mycustomer_output)
		End Get
	End Property

	Friend Shared slotindex_uri_srch As Integer
	Property uri_srch As String
		Get
			Return ic.StringByIndex(slotindex_uri_srch)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_uri_srch) = value
		End Set
	End Property

	Friend Shared slotindex_uri_srch_html As Integer
	Property uri_srch_html As String
		Get
			Return ic.StringByIndex(slotindex_uri_srch_html)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_uri_srch_html) = value
		End Set
	End Property

	Friend Shared slotindex_name_html As Integer
	Property name_html As String
		Get
			Return ic.StringByIndex(slotindex_name_html)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_name_html) = value
		End Set
	End Property

	Friend Shared slotindex_spras_html As Integer
	Property spras_html As String
		Get
			Return ic.StringByIndex(slotindex_spras_html)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_spras_html) = value
		End Set
	End Property

	''' <summary>
	''' A separate slot from telf1: writing telf1 leaves this one unchanged, and the reverse also
	''' holds.
	''' </summary>
	Friend Shared slotindex_telf1_out As Integer
	Property telf1_out As String
		Get
			Return ic.StringByIndex(slotindex_telf1_out)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_telf1_out) = value
		End Set
	End Property

	Friend Shared slotindex_telfx_out As Integer
	Property telfx_out As String
		Get
			Return ic.StringByIndex(slotindex_telfx_out)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_telfx_out) = value
		End Set
	End Property

	Friend Shared slotindex_partners_input As Integer
	ReadOnly Property partners_input As NormeLor.Folder
		Get
			Return ic.FolderByIndex(slotindex_partners_input)
		End Get
	End Property

	Friend Shared slotindex_partners_output As Integer
	ReadOnly Property partners_output As NormeLor.Folder
		Get
			Return ic.FolderByIndex(slotindex_partners_output)
		End Get
	End Property

	Friend Shared slotindex_partners As Integer
	''' <summary>
	''' partners, partners_input and partners_output are three distinct folder slots with three
	''' indices, and this property returns only the one named partners.
	''' </summary>
	ReadOnly Property partners As NormeLor.Folder
		Get
			Return ic.FolderByIndex(slotindex_partners)
		End Get
	End Property

	''' <summary>
	''' A string slot, not a folder, even though partners is a folder. No code here reads the
	''' partners folder to build this value, so filling it is left to callers.
	''' </summary>
	Friend Shared slotindex_partners_html As Integer
	Property partners_html As String
		Get
			Return ic.StringByIndex(slotindex_partners_html)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_partners_html) = value
		End Set
	End Property

	''' <summary>
	''' Builds a new S10_Slots_kna1 around ic on every call, for code that needs the slot objects
	''' rather than their values. The wrapper reads the Shared indices of this class, so it gives
	''' valid results only after Initialize_slotindex has run.
	''' </summary>
	Public Function Slot() As S10_Slots_kna1
		Return New S10_Slots_kna1(ic)
	End Function
End Class

''' <summary>
''' A parallel view of a kna1 object that returns NormeLor.Slot objects instead of values, with one
''' read-only property per slot of S10_kna1, including the folder slots. It keeps no indices of its
''' own and reads S10_kna1's Shared fields on every access, so a later Initialize_slotindex call
''' changes what existing wrappers return.
''' </summary>
Public Class S10_Slots_kna1
	''' <summary>
	''' Public and writable, so callers can point an existing wrapper at another object. Every
	''' property reads this field at call time.
	''' </summary>
	Public ic As NormeLor.SmaragdObject
	''' <summary>
	''' Takes the object as given with no check, so a wrapper built with Nothing fails only when one
	''' of its properties is read.
	''' </summary>
	Public Sub New(ByVal myic As NormeLor.SmaragdObject)
		ic = myic
	End Sub

	ReadOnly Property kunnr As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_kunnr)
		End Get
	End Property

	ReadOnly Property land1 As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_land1)
		End Get
	End Property

	ReadOnly Property name1 As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_name1)
		End Get
	End Property

	ReadOnly Property name2 As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_name2)
		End Get
	End Property

	ReadOnly Property name3 As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_name3)
		End Get
	End Property

	ReadOnly Property name4 As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_name4)
		End Get
	End Property

	ReadOnly Property ort01 As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_ort01)
		End Get
	End Property

	ReadOnly Property pstlz As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_pstlz)
		End Get
	End Property

	ReadOnly Property stras As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_stras)
		End Get
	End Property

	ReadOnly Property telf1 As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_telf1)
		End Get
	End Property

	ReadOnly Property telfx As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_telfx)
		End Get
	End Property

	ReadOnly Property adrnr As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_adrnr)
		End Get
	End Property

	ReadOnly Property brsch As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_brsch)
		End Get
	End Property

	ReadOnly Property spras As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_spras)
		End Get
	End Property

	ReadOnly Property stceg As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_stceg)
		End Get
	End Property

	ReadOnly Property loevm As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_loevm)
		End Get
	End Property

	ReadOnly Property cassd As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_cassd)
		End Get
	End Property

	ReadOnly Property aufsd As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_aufsd)
		End Get
	End Property

	ReadOnly Property lifsd As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_lifsd)
		End Get
	End Property

	ReadOnly Property faksd As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_faksd)
		End Get
	End Property

	ReadOnly Property vkorg As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_vkorg)
		End Get
	End Property

	ReadOnly Property vtweg As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_vtweg)
		End Get
	End Property

	ReadOnly Property spart As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_spart)
		End Get
	End Property

	ReadOnly Property brsch_html As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_brsch_html)
		End Get
	End Property

	''' <summary>
	''' Returns the slot of the mycustomer_input folder. By contrast, S10_kna1.mycustomer_input
	''' returns the folder itself through FolderByIndex.
	''' </summary>
	ReadOnly Property mycustomer_input As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_mycustomer_input)
		End Get
	End Property

	ReadOnly Property mycustomer_output As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_mycustomer_output)
		End Get
	End Property

	ReadOnly Property uri_srch As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_uri_srch)
		End Get
	End Property

	ReadOnly Property uri_srch_html As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_uri_srch_html)
		End Get
	End Property

	ReadOnly Property name_html As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_name_html)
		End Get
	End Property

	ReadOnly Property spras_html As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_spras_html)
		End Get
	End Property

	ReadOnly Property telf1_out As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_telf1_out)
		End Get
	End Property

	ReadOnly Property telfx_out As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_telfx_out)
		End Get
	End Property

	ReadOnly Property partners_input As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_partners_input)
		End Get
	End Property

	ReadOnly Property partners_output As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_partners_output)
		End Get
	End Property

	ReadOnly Property partners As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_partners)
		End Get
	End Property

	''' <summary>
	''' This is the last of the slots resolved in Initialize_slotindex. To be reachable through both
	''' classes, a new slot needs its own index field, its name lookup and a property in S10_kna1,
	''' plus a matching property here.
	''' </summary>
	ReadOnly Property partners_html As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_kna1.slotindex_partners_html)
		End Get
	End Property
End Class
