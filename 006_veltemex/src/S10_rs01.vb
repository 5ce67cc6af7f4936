''' <summary>
''' Gives typed access to the twenty-two slots of an object of the s10 class rs01: three integers,
''' one boolean and eighteen strings. Initialize_slotindex resolves every slot name once into a
''' Shared index field, and each property passes its field to the ic accessor that matches its type,
''' so reads and writes go straight to the underlying object and nothing is kept in this class.
''' Slot() returns an S10_Slots_rs01 over the same ic, which hands out the slot objects by the same
''' indices, so both classes depend on Initialize_slotindex having run first.
''' </summary>
Public Class S10_rs01
    Inherits NormeLor.Any

    '********************************************************************************************************************************************************************************************************   
    Public Sub New()
        ' Stores rs01 as the s10 class name on the base NormeLor.Any; the twenty-two names
        ' resolved in Initialize_slotindex are slot names of that class.
        MyBase.S10classname = "rs01"
    End Sub

    ' the following code in Initialize_slotindex must be placed (manually) in the initialize procedure of the s10 class
    Public Sub Initialize_slotindex()
        ' The lookups are independent and each result lands only in its own Shared field, so
        ' adding a slot takes one line here, one field below, one typed property and one property
        ' in S10_Slots_rs01, with the quoted name spelled exactly as the slot.
        slotindex_arbid = ic.IndexByName("arbid")
        slotindex_arbpl = ic.IndexByName("arbpl")
        slotindex_ktext = ic.IndexByName("ktext")
        ' color1, color2 and hatchcolor are resolved here like the strings; their type only
        ' matters later, in which accessor the property uses.
        slotindex_color1 = ic.IndexByName("color1")
        slotindex_color2 = ic.IndexByName("color2")
        slotindex_hatchcolor = ic.IndexByName("hatchcolor")
        slotindex_suppress = ic.IndexByName("suppress")
        slotindex_pernr = ic.IndexByName("pernr")
        slotindex_vorna = ic.IndexByName("vorna")
        slotindex_nachn = ic.IndexByName("nachn")
        slotindex_pstlz = ic.IndexByName("pstlz")
        slotindex_ort01 = ic.IndexByName("ort01")
        slotindex_stras = ic.IndexByName("stras")
        slotindex_land1 = ic.IndexByName("land1")
        slotindex_telnr = ic.IndexByName("telnr")
        slotindex_num01 = ic.IndexByName("num01")
        slotindex_num02 = ic.IndexByName("num02")
        slotindex_kunnr = ic.IndexByName("kunnr")
        slotindex_skill = ic.IndexByName("skill")
        ' color gets its own lookup, separate from color1 and color2; if two lines passed the same
        ' name, both fields would hold one index and two properties would address one slot.
        slotindex_color = ic.IndexByName("color")
        slotindex_email = ic.IndexByName("email")
        slotindex_hocid = ic.IndexByName("hocid")
    End Sub

    ''' <summary>
    ''' Friend Shared: visible to S10_Slots_rs01 in the same assembly and common to every rs01
    ''' wrapper; each holds 0 until Initialize_slotindex assigns it, which would point every
    ''' property at index 0.
    ''' </summary>
    Friend Shared slotindex_arbid As Integer
    Friend Shared slotindex_arbpl As Integer
    Friend Shared slotindex_ktext As Integer
    Friend Shared slotindex_color1 As Integer
    Friend Shared slotindex_color2 As Integer
    Friend Shared slotindex_hatchcolor As Integer
    Friend Shared slotindex_suppress As Integer
    Friend Shared slotindex_pernr As Integer
    Friend Shared slotindex_vorna As Integer
    Friend Shared slotindex_nachn As Integer
    Friend Shared slotindex_pstlz As Integer
    Friend Shared slotindex_ort01 As Integer
    Friend Shared slotindex_stras As Integer
    Friend Shared slotindex_land1 As Integer
    Friend Shared slotindex_telnr As Integer
    Friend Shared slotindex_num01 As Integer
    Friend Shared slotindex_num02 As Integer
    Friend Shared slotindex_kunnr As Integer
    Friend Shared slotindex_skill As Integer
    Friend Shared slotindex_color As Integer
    Friend Shared slotindex_email As Integer
    Friend Shared slotindex_hocid As Integer

    '********************************************************************************************************************************************************************************************************   
    Public Property arbid() As String
        Get
            ' Reads the slot in ic on every call and keeps no copy, so changes made through
            ' S10_Slots_rs01 or elsewhere on ic show up here.
            Return ic.StringByIndex(slotindex_arbid)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_arbid) = value
        End Set
    End Property

    Public Property arbpl() As String
        Get
            Return ic.StringByIndex(slotindex_arbpl)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_arbpl) = value
        End Set
    End Property

    Public Property ktext() As String
        Get
            Return ic.StringByIndex(slotindex_ktext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ktext) = value
        End Set
    End Property

    ''' <summary>
    ''' color1 uses IntegerByIndex, unlike color further down, which uses StringByIndex, so
    ''' similarly named slots come back as different types.
    ''' </summary>
    Public Property color1() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_color1)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_color1) = value
        End Set
    End Property

    Public Property color2() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_color2)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_color2) = value
        End Set
    End Property

    Public Property hatchcolor() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_hatchcolor)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_hatchcolor) = value
        End Set
    End Property

    ''' <summary>
    ''' suppress is the one slot read and written as Boolean, through BooleanByIndex.
    ''' </summary>
    Public Property suppress() As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_suppress)
        End Get
        Set(ByVal value As Boolean)
            ic.BooleanByIndex(slotindex_suppress) = value
        End Set
    End Property

    ''' <summary>
    ''' pernr and the text slots that follow use StringByIndex, and the setter hands the value to ic
    ''' as given, including Nothing or an empty string.
    ''' </summary>
    Public Property pernr() As String
        Get
            Return ic.StringByIndex(slotindex_pernr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_pernr) = value
        End Set
    End Property

    Public Property vorna() As String
        Get
            Return ic.StringByIndex(slotindex_vorna)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vorna) = value
        End Set
    End Property

    Public Property nachn() As String
        Get
            Return ic.StringByIndex(slotindex_nachn)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_nachn) = value
        End Set
    End Property

    Public Property pstlz() As String
        Get
            Return ic.StringByIndex(slotindex_pstlz)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_pstlz) = value
        End Set
    End Property

    Public Property ort01() As String
        Get
            Return ic.StringByIndex(slotindex_ort01)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ort01) = value
        End Set
    End Property

    Public Property stras() As String
        Get
            Return ic.StringByIndex(slotindex_stras)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_stras) = value
        End Set
    End Property

    Public Property land1() As String
        Get
            Return ic.StringByIndex(slotindex_land1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_land1) = value
        End Set
    End Property

    Public Property telnr() As String
        Get
            Return ic.StringByIndex(slotindex_telnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_telnr) = value
        End Set
    End Property

    ''' <summary>
    ''' num01 and num02 go through StringByIndex, so they are read and written as String, not as a
    ''' number type.
    ''' </summary>
    Public Property num01() As String
        Get
            Return ic.StringByIndex(slotindex_num01)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_num01) = value
        End Set
    End Property

    Public Property num02() As String
        Get
            Return ic.StringByIndex(slotindex_num02)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_num02) = value
        End Set
    End Property

    Public Property kunnr() As String
        Get
            Return ic.StringByIndex(slotindex_kunnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kunnr) = value
        End Set
    End Property

    Public Property skill() As String
        Get
            Return ic.StringByIndex(slotindex_skill)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_skill) = value
        End Set
    End Property


    ''' <summary>
    ''' Though named like color1 and color2, color goes through StringByIndex and so holds text
    ''' rather than an Integer.
    ''' </summary>
    Public Property color() As String
        Get
            Return ic.StringByIndex(slotindex_color)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_color) = value
        End Set
    End Property

    Public Property email() As String
        Get
            Return ic.StringByIndex(slotindex_email)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_email) = value
        End Set
    End Property

    ''' <summary>
    ''' hocid is the last of the twenty-two slots; its index comes from the last IndexByName call in
    ''' Initialize_slotindex.
    ''' </summary>
    Public Property hocid() As String
        Get
            Return ic.StringByIndex(slotindex_hocid)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_hocid) = value
        End Set
    End Property


    '********************************************************************************************************************************************************************************************************   
    Public Function Slot() As S10_Slots_rs01
        ' Builds a fresh S10_Slots_rs01 on each call over the same ic, so two calls give distinct
        ' wrappers that address the same slots.
        Return New S10_Slots_rs01(ic)
    End Function
End Class

''' <summary>
''' Returns the slot objects themselves instead of their values, each found through ic.SlotByIndex
''' with the shared index of S10_rs01; the constructor keeps the given SmaragdObject as is.
''' </summary>
Public Class S10_Slots_rs01
    Public ic As NormeLor.SmaragdObject

    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    ''' <summary>
    ''' The index is read from S10_rs01 each time the property is read, not copied at construction,
    ''' so a later Initialize_slotindex call is picked up by wrappers already made.
    ''' </summary>
    Public ReadOnly Property arbid() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs01.slotindex_arbid)
        End Get
    End Property

    Public ReadOnly Property arbpl() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs01.slotindex_arbpl)
        End Get
    End Property

    Public ReadOnly Property ktext() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs01.slotindex_ktext)
        End Get
    End Property

    ''' <summary>
    ''' Same lookup regardless of slot type; color1, hatchcolor and suppress come back as a Slot
    ''' just like the string slots.
    ''' </summary>
    Public ReadOnly Property color1() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs01.slotindex_color1)
        End Get
    End Property

    Public ReadOnly Property color2() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs01.slotindex_color2)
        End Get
    End Property

    Public ReadOnly Property hatchcolor() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs01.slotindex_hatchcolor)
        End Get
    End Property

    Public ReadOnly Property suppress() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs01.slotindex_suppress)
        End Get
    End Property

    Public ReadOnly Property pernr() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs01.slotindex_pernr)
        End Get
    End Property

    Public ReadOnly Property vorna() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs01.slotindex_vorna)
        End Get
    End Property

    Public ReadOnly Property nachn() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs01.slotindex_nachn)
        End Get
    End Property

    Public ReadOnly Property pstlz() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs01.slotindex_pstlz)
        End Get
    End Property

    Public ReadOnly Property ort01() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs01.slotindex_ort01)
        End Get
    End Property

    Public ReadOnly Property stras() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs01.slotindex_stras)
        End Get
    End Property

    Public ReadOnly Property land1() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs01.slotindex_land1)
        End Get
    End Property

    Public ReadOnly Property telnr() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs01.slotindex_telnr)
        End Get
    End Property

    Public ReadOnly Property num01() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs01.slotindex_num01)
        End Get
    End Property

    Public ReadOnly Property num02() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs01.slotindex_num02)
        End Get
    End Property

    Public ReadOnly Property kunnr() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs01.slotindex_kunnr)
        End Get
    End Property

    Public ReadOnly Property skill() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs01.slotindex_skill)
        End Get
    End Property


    ''' <summary>
    ''' Returns the slot for color, which is distinct from the color1 and color2 slots above.
    ''' </summary>
    Public ReadOnly Property color() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs01.slotindex_color)
        End Get
    End Property

    Public ReadOnly Property email() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs01.slotindex_email)
        End Get
    End Property

    ''' <summary>
    ''' Last of the twenty-two slot properties, matching hocid in S10_rs01; any slot added there
    ''' needs a matching property here.
    ''' </summary>
    Public ReadOnly Property hocid() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs01.slotindex_hocid)
        End Get
    End Property

End Class
