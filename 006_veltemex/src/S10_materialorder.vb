' Gives typed, named access to the materialorder slots by looking up each slot name once and
' keeping the resulting integer index in a shared field. Each property getter and setter then
' passes that index to the ic accessor for its type: StringByIndex, DateByIndex, IntegerByIndex,
' FolderByIndex or ObjectByIndex. Initialize_slotindex must run before any property is used,
' because until then every index field is the Integer default 0 and all properties would address
' the same index. Most item data comes in six numbered copies per column. Slot() wraps the same ic
' in a new S10_Slots_materialorder on each call.
Imports NormeLor
Imports sapdialogMain

''' <summary>
''' Inherits from NormeLor.Any, which supplies ic and S10classname; this class declares neither and
''' only adds the index fields, their initialisation and the typed properties.
''' </summary>
Public Class S10_materialorder
    Inherits NormeLor.Any
    ' only for the Slot indices 
    Friend Shared slotindex_matnr1 As Integer
    Friend Shared slotindex_matnr2 As Integer
    Friend Shared slotindex_matnr3 As Integer
    Friend Shared slotindex_matnr4 As Integer
    Friend Shared slotindex_matnr5 As Integer
    Friend Shared slotindex_matnr6 As Integer
    ''' <summary>
    ''' The item fields come in groups of six, numbered 1 to 6 (matnr, arktx, menge, meins, bstkd,
    ''' netwr, etdat, rsdat, rsdat…ymd, lgortdest). There is no array, so adding a seventh position
    ''' means adding a field, an IndexByName line and a property for each group by hand.
    ''' </summary>
    Friend Shared slotindex_arktx1 As Integer
    Friend Shared slotindex_arktx2 As Integer
    Friend Shared slotindex_arktx3 As Integer
    Friend Shared slotindex_arktx4 As Integer
    Friend Shared slotindex_arktx5 As Integer
    Friend Shared slotindex_arktx6 As Integer
    ''' <summary>
    ''' The menge group backs String properties, not numeric ones. Any calculation on these values
    ''' needs a conversion by the caller.
    ''' </summary>
    Friend Shared slotindex_menge1 As Integer
    Friend Shared slotindex_menge2 As Integer
    Friend Shared slotindex_menge3 As Integer
    Friend Shared slotindex_menge4 As Integer
    Friend Shared slotindex_menge5 As Integer
    Friend Shared slotindex_menge6 As Integer
    Friend Shared slotindex_meins1 As Integer
    Friend Shared slotindex_meins2 As Integer
    Friend Shared slotindex_meins3 As Integer
    Friend Shared slotindex_meins4 As Integer
    Friend Shared slotindex_meins5 As Integer
    Friend Shared slotindex_meins6 As Integer
    Friend Shared slotindex_bstkd1 As Integer
    Friend Shared slotindex_bstkd2 As Integer
    Friend Shared slotindex_bstkd3 As Integer
    Friend Shared slotindex_bstkd4 As Integer
    Friend Shared slotindex_bstkd5 As Integer
    Friend Shared slotindex_bstkd6 As Integer
    ''' <summary>
    ''' The netwr values are also read and written as String. No number formatting or parsing
    ''' happens here, so text is stored exactly as it is set.
    ''' </summary>
    Friend Shared slotindex_netwr1 As Integer
    Friend Shared slotindex_netwr2 As Integer
    Friend Shared slotindex_netwr3 As Integer
    Friend Shared slotindex_netwr4 As Integer
    Friend Shared slotindex_netwr5 As Integer
    Friend Shared slotindex_netwr6 As Integer
    ''' <summary>
    ''' The etdat group backs String properties, while the rsdat group below backs DateTime
    ''' properties through a different accessor. The two date-like groups are therefore not handled
    ''' the same way.
    ''' </summary>
    Friend Shared slotindex_etdat1 As Integer
    Friend Shared slotindex_etdat2 As Integer
    Friend Shared slotindex_etdat3 As Integer
    Friend Shared slotindex_etdat4 As Integer
    Friend Shared slotindex_etdat5 As Integer
    Friend Shared slotindex_etdat6 As Integer
    Friend Shared slotindex_rsdat1 As Integer
    Friend Shared slotindex_rsdat2 As Integer
    Friend Shared slotindex_rsdat3 As Integer
    Friend Shared slotindex_rsdat4 As Integer
    Friend Shared slotindex_rsdat5 As Integer
    Friend Shared slotindex_rsdat6 As Integer
    ''' <summary>
    ''' The rsdat…ymd fields are looked up as their own slots, separate from rsdat1 to rsdat6. The
    ''' code here never copies between a DateTime slot and its ymd string slot, so each must be set
    ''' on its own.
    ''' </summary>
    Friend Shared slotindex_rsdat1ymd As Integer
    Friend Shared slotindex_rsdat2ymd As Integer
    Friend Shared slotindex_rsdat3ymd As Integer
    Friend Shared slotindex_rsdat4ymd As Integer
    Friend Shared slotindex_rsdat5ymd As Integer
    Friend Shared slotindex_rsdat6ymd As Integer
    Friend Shared slotindex_lgortdest1 As Integer
    Friend Shared slotindex_lgortdest2 As Integer
    Friend Shared slotindex_lgortdest3 As Integer
    Friend Shared slotindex_lgortdest4 As Integer
    Friend Shared slotindex_lgortdest5 As Integer
    Friend Shared slotindex_lgortdest6 As Integer
    ''' <summary>
    ''' From here on each field backs a single slot rather than a numbered group.
    ''' </summary>
    Friend Shared slotindex_waerk As Integer
    Friend Shared slotindex_statusmessage As Integer
    Friend Shared slotindex_dialogpart As Integer
    Friend Shared slotindex_kunnr As Integer
    Friend Shared slotindex_kunn2 As Integer
    Friend Shared slotindex_name1 As Integer
    ''' <summary>
    ''' kunnr_out and kunn2_out are separate slots from kunnr and kunn2. Nothing in this class
    ''' copies values between an input slot and its _out counterpart.
    ''' </summary>
    Friend Shared slotindex_kunnr_out As Integer
    Friend Shared slotindex_kunn2_out As Integer
    Friend Shared slotindex_kvs As Integer
    Friend Shared slotindex_vkorg As Integer
    Friend Shared slotindex_vtweg As Integer
    Friend Shared slotindex_spart As Integer
    Friend Shared slotindex_lgortcar As Integer
    Friend Shared slotindex_lgortcartext As Integer
    Friend Shared slotindex_material_searchtext As Integer
    Friend Shared slotindex_material_searchtype As Integer
    Friend Shared slotindex_material_searchset As Integer
    Friend Shared slotindex_material_searchcomment As Integer
    Friend Shared slotindex_materialsearch_updatelevel As Integer
    ''' <summary>
    ''' These indices, together with kvs, all_meins and all_lgortdest, back read-only Folder
    ''' properties. They are resolved the same way as the string slots.
    ''' </summary>
    Friend Shared slotindex_allmard As Integer
    Friend Shared slotindex_allmsku As Integer
    Friend Shared slotindex_materialsearch As Integer
    Friend Shared slotindex_materialsearch2 As Integer
    Friend Shared slotindex_rfc_input As Integer
    Friend Shared slotindex_rfc_output As Integer
    Friend Shared slotindex_rfcmessages As Integer
    ''' <summary>
    ''' The only object slot. Its property casts the stored object to sapdialog from the imported
    ''' sapdialogMain namespace.
    ''' </summary>
    Friend Shared slotindex_mysapdialog As Integer
    ''' <summary>
    ''' changelevel and materialsearch_updatelevel are the only slots read and written through
    ''' IntegerByIndex.
    ''' </summary>
    Friend Shared slotindex_changelevel As Integer
    Friend Shared slotindex_dropdown_meins As Integer
    Friend Shared slotindex_all_meins As Integer
    Friend Shared slotindex_dropdown_lgortdest As Integer
    ''' <summary>
    ''' This is the last index field. Each field above needs a matching line in
    ''' Initialize_slotindex; without one it stays 0 and its property reads and writes index 0 with
    ''' no error.
    ''' </summary>
    Friend Shared slotindex_all_lgortdest As Integer

    ''' <summary>
    ''' The constructor only sets S10classname. It does not call Initialize_slotindex, so a new
    ''' instance sees whatever indices the last call left in the shared fields, or 0 for each if
    ''' none has run.
    ''' </summary>
    Public Sub New()
        ' The value is the class name without its S10_ prefix.
        Me.S10classname = "materialorder" ' for et this will replace class name in ctor
    End Sub
    ''' <summary>
    ''' Calls ic.IndexByName once per slot name and stores each result in the shared field with the
    ''' same suffix. Calling it again re-reads the same names and overwrites every field. Whatever
    ''' IndexByName returns for an unknown name is stored unchecked, and the property using that
    ''' field will pass the value straight to ic.
    ''' </summary>
    Public Sub Initialize_slotindex()
        ' Each string must match the slot name exactly. A typo still compiles but leaves the field
        ' holding whatever IndexByName returns for the misspelled name.
        slotindex_matnr1 = ic.IndexByName("matnr1")
        slotindex_matnr2 = ic.IndexByName("matnr2")
        slotindex_matnr3 = ic.IndexByName("matnr3")
        slotindex_matnr4 = ic.IndexByName("matnr4")
        slotindex_matnr5 = ic.IndexByName("matnr5")
        slotindex_matnr6 = ic.IndexByName("matnr6")
        slotindex_arktx1 = ic.IndexByName("arktx1")
        slotindex_arktx2 = ic.IndexByName("arktx2")
        slotindex_arktx3 = ic.IndexByName("arktx3")
        slotindex_arktx4 = ic.IndexByName("arktx4")
        slotindex_arktx5 = ic.IndexByName("arktx5")
        slotindex_arktx6 = ic.IndexByName("arktx6")
        slotindex_menge1 = ic.IndexByName("menge1")
        slotindex_menge2 = ic.IndexByName("menge2")
        slotindex_menge3 = ic.IndexByName("menge3")
        slotindex_menge4 = ic.IndexByName("menge4")
        slotindex_menge5 = ic.IndexByName("menge5")
        slotindex_menge6 = ic.IndexByName("menge6")
        slotindex_meins1 = ic.IndexByName("meins1")
        slotindex_meins2 = ic.IndexByName("meins2")
        slotindex_meins3 = ic.IndexByName("meins3")
        slotindex_meins4 = ic.IndexByName("meins4")
        slotindex_meins5 = ic.IndexByName("meins5")
        slotindex_meins6 = ic.IndexByName("meins6")
        slotindex_bstkd1 = ic.IndexByName("bstkd1")
        slotindex_bstkd2 = ic.IndexByName("bstkd2")
        slotindex_bstkd3 = ic.IndexByName("bstkd3")
        slotindex_bstkd4 = ic.IndexByName("bstkd4")
        slotindex_bstkd5 = ic.IndexByName("bstkd5")
        slotindex_bstkd6 = ic.IndexByName("bstkd6")
        slotindex_netwr1 = ic.IndexByName("netwr1")
        slotindex_netwr2 = ic.IndexByName("netwr2")
        slotindex_netwr3 = ic.IndexByName("netwr3")
        slotindex_netwr4 = ic.IndexByName("netwr4")
        slotindex_netwr5 = ic.IndexByName("netwr5")
        slotindex_netwr6 = ic.IndexByName("netwr6")
        slotindex_etdat1 = ic.IndexByName("etdat1")
        slotindex_etdat2 = ic.IndexByName("etdat2")
        slotindex_etdat3 = ic.IndexByName("etdat3")
        slotindex_etdat4 = ic.IndexByName("etdat4")
        slotindex_etdat5 = ic.IndexByName("etdat5")
        slotindex_etdat6 = ic.IndexByName("etdat6")
        ' rsdat1 to rsdat6 are looked up here and used only with DateByIndex in their properties.
        slotindex_rsdat1 = ic.IndexByName("rsdat1")
        slotindex_rsdat2 = ic.IndexByName("rsdat2")
        slotindex_rsdat3 = ic.IndexByName("rsdat3")
        slotindex_rsdat4 = ic.IndexByName("rsdat4")
        slotindex_rsdat5 = ic.IndexByName("rsdat5")
        slotindex_rsdat6 = ic.IndexByName("rsdat6")
        ' This looks up the ymd string slot independently of rsdat1 above. The two indices can
        ' differ, and changing one slot's value does not touch the other.
        slotindex_rsdat1ymd = ic.IndexByName("rsdat1ymd")
        slotindex_rsdat2ymd = ic.IndexByName("rsdat2ymd")
        slotindex_rsdat3ymd = ic.IndexByName("rsdat3ymd")
        slotindex_rsdat4ymd = ic.IndexByName("rsdat4ymd")
        slotindex_rsdat5ymd = ic.IndexByName("rsdat5ymd")
        slotindex_rsdat6ymd = ic.IndexByName("rsdat6ymd")
        slotindex_lgortdest1 = ic.IndexByName("lgortdest1")
        slotindex_lgortdest2 = ic.IndexByName("lgortdest2")
        slotindex_lgortdest3 = ic.IndexByName("lgortdest3")
        slotindex_lgortdest4 = ic.IndexByName("lgortdest4")
        slotindex_lgortdest5 = ic.IndexByName("lgortdest5")
        slotindex_lgortdest6 = ic.IndexByName("lgortdest6")
        slotindex_waerk = ic.IndexByName("waerk")
        slotindex_statusmessage = ic.IndexByName("statusmessage")
        slotindex_dialogpart = ic.IndexByName("dialogpart")
        slotindex_kunnr = ic.IndexByName("kunnr")
        slotindex_kunn2 = ic.IndexByName("kunn2")
        slotindex_name1 = ic.IndexByName("name1")
        slotindex_kunnr_out = ic.IndexByName("kunnr_out")
        slotindex_kunn2_out = ic.IndexByName("kunn2_out")
        ' IndexByName is called the same way for string, date, integer, folder and object slots.
        ' The type is chosen only by the accessor the property uses, and nothing here checks that
        ' the slot matches it.
        slotindex_kvs = ic.IndexByName("kvs")
        slotindex_vkorg = ic.IndexByName("vkorg")
        slotindex_vtweg = ic.IndexByName("vtweg")
        slotindex_spart = ic.IndexByName("spart")
        slotindex_lgortcar = ic.IndexByName("lgortcar")
        slotindex_lgortcartext = ic.IndexByName("lgortcartext")
        slotindex_material_searchtext = ic.IndexByName("material_searchtext")
        slotindex_material_searchtype = ic.IndexByName("material_searchtype")
        slotindex_material_searchset = ic.IndexByName("material_searchset")
        slotindex_material_searchcomment = ic.IndexByName("material_searchcomment")
        slotindex_materialsearch_updatelevel = ic.IndexByName("materialsearch_updatelevel")
        slotindex_allmard = ic.IndexByName("allmard")
        slotindex_allmsku = ic.IndexByName("allmsku")
        slotindex_materialsearch = ic.IndexByName("materialsearch")
        slotindex_materialsearch2 = ic.IndexByName("materialsearch2")
        slotindex_rfc_input = ic.IndexByName("rfc_input")
        slotindex_rfc_output = ic.IndexByName("rfc_output")
        slotindex_rfcmessages = ic.IndexByName("rfcmessages")
        ' The index for the object slot that mysapdialog casts to sapdialog.
        slotindex_mysapdialog = ic.IndexByName("mysapdialog")
        slotindex_changelevel = ic.IndexByName("changelevel")
        slotindex_dropdown_meins = ic.IndexByName("dropdown_meins")
        slotindex_all_meins = ic.IndexByName("all_meins")
        slotindex_dropdown_lgortdest = ic.IndexByName("dropdown_lgortdest")
        ' After this line every shared index field holds a looked-up value, so the properties
        ' below can be used from any instance.
        slotindex_all_lgortdest = ic.IndexByName("all_lgortdest")
   End Sub

    ' these are the property els for the s10 user defined slots - they must be added by the addin using the s10 toolbar 
    ' and by saving the des file (s10man) 
   Public Property matnr1() As String
        Get
            ' The getter and setter pass the same shared index. Example: while slotindex_matnr1
            ' and slotindex_matnr2 are both still 0, setting matnr1 = "A" and then reading matnr2
            ' both pass index 0, so the read addresses the slot the write just used.
            Return ic.StringByIndex(slotindex_matnr1)
        End Get
        Set(ByVal value As String)
            ' The value is handed to ic unchanged: no trimming, padding or validation happens
            ' here.
            ic.StringByIndex(slotindex_matnr1) = value
        End Set
    End Property
   Public Property matnr2() As String
        Get
            Return ic.StringByIndex(slotindex_matnr2)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_matnr2) = value
        End Set
    End Property
   Public Property matnr3() As String
        Get
            Return ic.StringByIndex(slotindex_matnr3)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_matnr3) = value
        End Set
    End Property
   Public Property matnr4() As String
        Get
            Return ic.StringByIndex(slotindex_matnr4)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_matnr4) = value
        End Set
    End Property
   Public Property matnr5() As String
        Get
            Return ic.StringByIndex(slotindex_matnr5)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_matnr5) = value
        End Set
    End Property
   Public Property matnr6() As String
        Get
            Return ic.StringByIndex(slotindex_matnr6)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_matnr6) = value
        End Set
    End Property
   ''' <summary>
   ''' Same pattern as matnr1, using slotindex_arktx1. The six numbered properties differ only in
   ''' the index field they pass.
   ''' </summary>
   Public Property arktx1() As String
        Get
            Return ic.StringByIndex(slotindex_arktx1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_arktx1) = value
        End Set
    End Property
   Public Property arktx2() As String
        Get
            Return ic.StringByIndex(slotindex_arktx2)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_arktx2) = value
        End Set
    End Property
   Public Property arktx3() As String
        Get
            Return ic.StringByIndex(slotindex_arktx3)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_arktx3) = value
        End Set
    End Property
   Public Property arktx4() As String
        Get
            Return ic.StringByIndex(slotindex_arktx4)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_arktx4) = value
        End Set
    End Property
   Public Property arktx5() As String
        Get
            Return ic.StringByIndex(slotindex_arktx5)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_arktx5) = value
        End Set
    End Property
   Public Property arktx6() As String
        Get
            Return ic.StringByIndex(slotindex_arktx6)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_arktx6) = value
        End Set
    End Property
   ''' <summary>
   ''' Returns the slot content as String, so a quantity such as "2,5" or "abc" comes back exactly
   ''' as stored, with no parsing here.
   ''' </summary>
   Public Property menge1() As String
        Get
            Return ic.StringByIndex(slotindex_menge1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_menge1) = value
        End Set
    End Property
   Public Property menge2() As String
        Get
            Return ic.StringByIndex(slotindex_menge2)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_menge2) = value
        End Set
    End Property
   Public Property menge3() As String
        Get
            Return ic.StringByIndex(slotindex_menge3)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_menge3) = value
        End Set
    End Property
   Public Property menge4() As String
        Get
            Return ic.StringByIndex(slotindex_menge4)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_menge4) = value
        End Set
    End Property
   Public Property menge5() As String
        Get
            Return ic.StringByIndex(slotindex_menge5)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_menge5) = value
        End Set
    End Property
   Public Property menge6() As String
        Get
            Return ic.StringByIndex(slotindex_menge6)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_menge6) = value
        End Set
    End Property
   ''' <summary>
   ''' Like the other numbered groups, meins1 reads and writes only its own index. The
   ''' dropdown_meins and all_meins slots further down are never touched by this property.
   ''' </summary>
   Public Property meins1() As String
        Get
            Return ic.StringByIndex(slotindex_meins1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_meins1) = value
        End Set
    End Property
   Public Property meins2() As String
        Get
            Return ic.StringByIndex(slotindex_meins2)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_meins2) = value
        End Set
    End Property
   Public Property meins3() As String
        Get
            Return ic.StringByIndex(slotindex_meins3)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_meins3) = value
        End Set
    End Property
   Public Property meins4() As String
        Get
            Return ic.StringByIndex(slotindex_meins4)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_meins4) = value
        End Set
    End Property
   Public Property meins5() As String
        Get
            Return ic.StringByIndex(slotindex_meins5)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_meins5) = value
        End Set
    End Property
   Public Property meins6() As String
        Get
            Return ic.StringByIndex(slotindex_meins6)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_meins6) = value
        End Set
    End Property
   ''' <summary>
   ''' Uses slotindex_bstkd1 for both get and set, so the getter returns whatever was last stored
   ''' under that index.
   ''' </summary>
   Public Property bstkd1() As String
        Get
            Return ic.StringByIndex(slotindex_bstkd1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bstkd1) = value
        End Set
    End Property
   Public Property bstkd2() As String
        Get
            Return ic.StringByIndex(slotindex_bstkd2)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bstkd2) = value
        End Set
    End Property
   Public Property bstkd3() As String
        Get
            Return ic.StringByIndex(slotindex_bstkd3)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bstkd3) = value
        End Set
    End Property
   Public Property bstkd4() As String
        Get
            Return ic.StringByIndex(slotindex_bstkd4)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bstkd4) = value
        End Set
    End Property
   Public Property bstkd5() As String
        Get
            Return ic.StringByIndex(slotindex_bstkd5)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bstkd5) = value
        End Set
    End Property
   Public Property bstkd6() As String
        Get
            Return ic.StringByIndex(slotindex_bstkd6)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bstkd6) = value
        End Set
    End Property
   ''' <summary>
   ''' Passes the net value as text. Any currency context would come from the separate waerk slot,
   ''' which this property does not read.
   ''' </summary>
   Public Property netwr1() As String
        Get
            Return ic.StringByIndex(slotindex_netwr1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_netwr1) = value
        End Set
    End Property
   Public Property netwr2() As String
        Get
            Return ic.StringByIndex(slotindex_netwr2)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_netwr2) = value
        End Set
    End Property
   Public Property netwr3() As String
        Get
            Return ic.StringByIndex(slotindex_netwr3)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_netwr3) = value
        End Set
    End Property
   Public Property netwr4() As String
        Get
            Return ic.StringByIndex(slotindex_netwr4)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_netwr4) = value
        End Set
    End Property
   Public Property netwr5() As String
        Get
            Return ic.StringByIndex(slotindex_netwr5)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_netwr5) = value
        End Set
    End Property
   Public Property netwr6() As String
        Get
            Return ic.StringByIndex(slotindex_netwr6)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_netwr6) = value
        End Set
    End Property
   ''' <summary>
   ''' Although the name resembles rsdat, this goes through StringByIndex and returns text, not a
   ''' DateTime.
   ''' </summary>
   Public Property etdat1() As String
        Get
            Return ic.StringByIndex(slotindex_etdat1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_etdat1) = value
        End Set
    End Property
   Public Property etdat2() As String
        Get
            Return ic.StringByIndex(slotindex_etdat2)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_etdat2) = value
        End Set
    End Property
   Public Property etdat3() As String
        Get
            Return ic.StringByIndex(slotindex_etdat3)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_etdat3) = value
        End Set
    End Property
   Public Property etdat4() As String
        Get
            Return ic.StringByIndex(slotindex_etdat4)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_etdat4) = value
        End Set
    End Property
   Public Property etdat5() As String
        Get
            Return ic.StringByIndex(slotindex_etdat5)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_etdat5) = value
        End Set
    End Property
   Public Property etdat6() As String
        Get
            Return ic.StringByIndex(slotindex_etdat6)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_etdat6) = value
        End Set
    End Property
   ''' <summary>
   ''' Uses DateByIndex, so values cross as DateTime with no string conversion. Setting rsdat1
   ''' leaves rsdat1ymd unchanged.
   ''' </summary>
   Public Property rsdat1() As DateTime
        Get
            Return ic.DateByIndex(slotindex_rsdat1)
        End Get
        Set(ByVal value As DateTime)
            ic.DateByIndex(slotindex_rsdat1) = value
        End Set
    End Property
   Public Property rsdat2() As DateTime
        Get
            Return ic.DateByIndex(slotindex_rsdat2)
        End Get
        Set(ByVal value As DateTime)
            ic.DateByIndex(slotindex_rsdat2) = value
        End Set
    End Property
   Public Property rsdat3() As DateTime
        Get
            Return ic.DateByIndex(slotindex_rsdat3)
        End Get
        Set(ByVal value As DateTime)
            ic.DateByIndex(slotindex_rsdat3) = value
        End Set
    End Property
   Public Property rsdat4() As DateTime
        Get
            Return ic.DateByIndex(slotindex_rsdat4)
        End Get
        Set(ByVal value As DateTime)
            ic.DateByIndex(slotindex_rsdat4) = value
        End Set
    End Property
   Public Property rsdat5() As DateTime
        Get
            Return ic.DateByIndex(slotindex_rsdat5)
        End Get
        Set(ByVal value As DateTime)
            ic.DateByIndex(slotindex_rsdat5) = value
        End Set
    End Property
   Public Property rsdat6() As DateTime
        Get
            Return ic.DateByIndex(slotindex_rsdat6)
        End Get
        Set(ByVal value As DateTime)
            ic.DateByIndex(slotindex_rsdat6) = value
        End Set
    End Property
   ''' <summary>
   ''' A plain String slot independent of rsdat1. A caller that changes rsdat1 must set this
   ''' property separately if the two are meant to agree.
   ''' </summary>
   Public Property rsdat1ymd() As String
        Get
            Return ic.StringByIndex(slotindex_rsdat1ymd)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_rsdat1ymd) = value
        End Set
    End Property
   Public Property rsdat2ymd() As String
        Get
            Return ic.StringByIndex(slotindex_rsdat2ymd)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_rsdat2ymd) = value
        End Set
    End Property
   Public Property rsdat3ymd() As String
        Get
            Return ic.StringByIndex(slotindex_rsdat3ymd)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_rsdat3ymd) = value
        End Set
    End Property
   Public Property rsdat4ymd() As String
        Get
            Return ic.StringByIndex(slotindex_rsdat4ymd)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_rsdat4ymd) = value
        End Set
    End Property
   Public Property rsdat5ymd() As String
        Get
            Return ic.StringByIndex(slotindex_rsdat5ymd)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_rsdat5ymd) = value
        End Set
    End Property
   Public Property rsdat6ymd() As String
        Get
            Return ic.StringByIndex(slotindex_rsdat6ymd)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_rsdat6ymd) = value
        End Set
    End Property
   ''' <summary>
   ''' Reads and writes only slotindex_lgortdest1. Nothing here checks the value against the
   ''' all_lgortdest folder.
   ''' </summary>
   Public Property lgortdest1() As String
        Get
            Return ic.StringByIndex(slotindex_lgortdest1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_lgortdest1) = value
        End Set
    End Property
   Public Property lgortdest2() As String
        Get
            Return ic.StringByIndex(slotindex_lgortdest2)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_lgortdest2) = value
        End Set
    End Property
   Public Property lgortdest3() As String
        Get
            Return ic.StringByIndex(slotindex_lgortdest3)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_lgortdest3) = value
        End Set
    End Property
   Public Property lgortdest4() As String
        Get
            Return ic.StringByIndex(slotindex_lgortdest4)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_lgortdest4) = value
        End Set
    End Property
   Public Property lgortdest5() As String
        Get
            Return ic.StringByIndex(slotindex_lgortdest5)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_lgortdest5) = value
        End Set
    End Property
   Public Property lgortdest6() As String
        Get
            Return ic.StringByIndex(slotindex_lgortdest6)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_lgortdest6) = value
        End Set
    End Property
   ''' <summary>
   ''' A single String slot with no numbered copies, unlike the item fields above.
   ''' </summary>
   Public Property waerk() As String
        Get
            Return ic.StringByIndex(slotindex_waerk)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_waerk) = value
        End Set
    End Property
   ''' <summary>
   ''' Getter and setter go through StringByIndex with no side effects, so setting it only changes
   ''' the stored text.
   ''' </summary>
   Public Property statusmessage() As String
        Get
            Return ic.StringByIndex(slotindex_statusmessage)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_statusmessage) = value
        End Set
    End Property
   Public Property dialogpart() As String
        Get
            Return ic.StringByIndex(slotindex_dialogpart)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dialogpart) = value
        End Set
    End Property
   ''' <summary>
   ''' kunnr and kunnr_out use separate indices, so writing this property leaves kunnr_out
   ''' unchanged.
   ''' </summary>
   Public Property kunnr() As String
        Get
            Return ic.StringByIndex(slotindex_kunnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kunnr) = value
        End Set
    End Property
   Public Property kunn2() As String
        Get
            Return ic.StringByIndex(slotindex_kunn2)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kunn2) = value
        End Set
    End Property
   Public Property name1() As String
        Get
            Return ic.StringByIndex(slotindex_name1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_name1) = value
        End Set
    End Property
   ''' <summary>
   ''' A separate slot from kunnr, read and written only through its own index.
   ''' </summary>
   Public Property kunnr_out() As String
        Get
            Return ic.StringByIndex(slotindex_kunnr_out)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kunnr_out) = value
        End Set
    End Property
   Public Property kunn2_out() As String
        Get
            Return ic.StringByIndex(slotindex_kunn2_out)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kunn2_out) = value
        End Set
    End Property
   ''' <summary>
   ''' Has no setter, so callers work with the Folder that is returned but cannot replace it through
   ''' this class. Each Get calls FolderByIndex again.
   ''' </summary>
   Public ReadOnly Property kvs() As Folder
      Get
            Return ic.FolderByIndex(slotindex_kvs)
      End Get
   End Property
   ''' <summary>
   ''' vkorg, vtweg and spart are three independent String slots, each with its own index.
   ''' </summary>
   Public Property vkorg() As String
        Get
            Return ic.StringByIndex(slotindex_vkorg)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vkorg) = value
        End Set
    End Property
   Public Property vtweg() As String
        Get
            Return ic.StringByIndex(slotindex_vtweg)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vtweg) = value
        End Set
    End Property
   Public Property spart() As String
        Get
            Return ic.StringByIndex(slotindex_spart)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spart) = value
        End Set
    End Property
   ''' <summary>
   ''' lgortcar and lgortcartext are stored separately, and setting one does not update the other.
   ''' </summary>
   Public Property lgortcar() As String
        Get
            Return ic.StringByIndex(slotindex_lgortcar)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_lgortcar) = value
        End Set
    End Property
   Public Property lgortcartext() As String
        Get
            Return ic.StringByIndex(slotindex_lgortcartext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_lgortcartext) = value
        End Set
    End Property
   ''' <summary>
   ''' The four material_search… properties are plain String slots, with no logic linking them to
   ''' the materialsearch folders below.
   ''' </summary>
   Public Property material_searchtext() As String
        Get
            Return ic.StringByIndex(slotindex_material_searchtext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_material_searchtext) = value
        End Set
    End Property
   Public Property material_searchtype() As String
        Get
            Return ic.StringByIndex(slotindex_material_searchtype)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_material_searchtype) = value
        End Set
    End Property
   Public Property material_searchset() As String
        Get
            Return ic.StringByIndex(slotindex_material_searchset)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_material_searchset) = value
        End Set
    End Property
   Public Property material_searchcomment() As String
        Get
            Return ic.StringByIndex(slotindex_material_searchcomment)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_material_searchcomment) = value
        End Set
    End Property
   ''' <summary>
   ''' An Integer slot read and written through IntegerByIndex. Like changelevel, its value is
   ''' whatever was last stored, with no increment done here.
   ''' </summary>
   Public Property materialsearch_updatelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_materialsearch_updatelevel)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_materialsearch_updatelevel) = value
        End Set
    End Property
   ''' <summary>
   ''' Read-only Folder, like kvs. The slot itself cannot be reassigned through this property.
   ''' </summary>
   Public ReadOnly Property allmard() As Folder
      Get
            Return ic.FolderByIndex(slotindex_allmard)
      End Get
   End Property
   Public ReadOnly Property allmsku() As Folder
      Get
            Return ic.FolderByIndex(slotindex_allmsku)
      End Get
   End Property
   Public ReadOnly Property materialsearch() As Folder
      Get
            Return ic.FolderByIndex(slotindex_materialsearch)
      End Get
   End Property
   ''' <summary>
   ''' A separate slot from materialsearch, with its own index and its own FolderByIndex call.
   ''' </summary>
   Public ReadOnly Property materialsearch2() As Folder
      Get
            Return ic.FolderByIndex(slotindex_materialsearch2)
      End Get
   End Property
   ''' <summary>
   ''' rfc_input, rfc_output and rfcmessages are three separate read-only Folder slots.
   ''' </summary>
   Public ReadOnly Property rfc_input() As Folder
      Get
            Return ic.FolderByIndex(slotindex_rfc_input)
      End Get
   End Property
   Public ReadOnly Property rfc_output() As Folder
      Get
            Return ic.FolderByIndex(slotindex_rfc_output)
      End Get
   End Property
   Public ReadOnly Property rfcmessages() As Folder
      Get
            Return ic.FolderByIndex(slotindex_rfcmessages)
      End Get
   End Property
   ''' <summary>
   ''' CType returns Nothing when the slot holds Nothing. It throws InvalidCastException when the
   ''' stored object cannot be converted to sapdialog. The setter stores the given object, including
   ''' Nothing, without any check.
   ''' </summary>
   Public Property mysapdialog() As sapdialog
        Get
            Return CType(ic.ObjectByIndex(slotindex_mysapdialog), sapdialog)
        End Get
        Set(ByVal value As sapdialog)
            ic.ObjectByIndex(slotindex_mysapdialog) = value
        End Set
    End Property
   ''' <summary>
   ''' Get and set go straight to IntegerByIndex. Updating it, for example from 3 to 4, is left to
   ''' the caller.
   ''' </summary>
   Public Property changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_changelevel)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_changelevel) = value
        End Set
    End Property
   ''' <summary>
   ''' A String slot kept apart from the all_meins folder.
   ''' </summary>
   Public Property dropdown_meins() As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_meins)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_meins) = value
        End Set
    End Property
   Public ReadOnly Property all_meins() As Folder
      Get
            Return ic.FolderByIndex(slotindex_all_meins)
      End Get
   End Property
   ''' <summary>
   ''' Like dropdown_meins, a String slot paired by name with a Folder slot, and neither property
   ''' reads the other.
   ''' </summary>
   Public Property dropdown_lgortdest() As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_lgortdest)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_lgortdest) = value
        End Set
    End Property
   ''' <summary>
   ''' The last Folder-backed property. It has no setter, like the other folder slots.
   ''' </summary>
   Public ReadOnly Property all_lgortdest() As Folder
      Get
            Return ic.FolderByIndex(slotindex_all_lgortdest)
      End Get
   End Property

   ''' <summary>
   ''' Creates a new S10_Slots_materialorder around ic on every call. Two calls give two distinct
   ''' objects, so comparing them with Is returns False.
   ''' </summary>
   Public Function Slot() As S10_Slots_materialorder
      Return New S10_Slots_materialorder(ic)
   End Function

End Class
