' Gives typed property access to the named slots of an object whose class name is set to
' "consignment" when it is constructed. Initialize_slotindex looks up each slot name once through
' ic.IndexByName and keeps the position in a Shared field, so later reads and writes use the
' position and skip the name lookup. Each property passes its stored position to the ic accessor
' that matches its type: string, decimal or date. Initialize_slotindex has to run before any
' property is used, because until then every index field holds the Integer default of 0. Slot()
' hands the same ic to a separate S10_Slots_consignment object.
Option Explicit On

Imports NormeLor

Public Class S10_consignment
    Inherits NormeLor.Any
#Region "constructors"
    ''' <summary>
    ''' Only records the class name in the base class. Slot indices are not resolved here, so a new
    ''' instance still depends on Initialize_slotindex having been called on some instance.
    ''' </summary>
    Public Sub New()
        MyBase.S10classname = "consignment"
    End Sub
#End Region
#Region "slot access"
    ''' <summary>
    ''' Each index field is Shared, so one resolved position serves every instance, and the code
    ''' assumes that each instance's ic keeps a given slot name at the same position. Friend scope
    ''' lets other classes in the same assembly read these indices directly.
    ''' </summary>
    Shared Friend slotindex_mandt As Integer
    Shared Friend slotindex_matnr As Integer
    Shared Friend slotindex_werks As Integer
    Shared Friend slotindex_charg As Integer
    Shared Friend slotindex_sobkz As Integer
    Shared Friend slotindex_kunnr As Integer
    Shared Friend slotindex_lfgja As Integer
    Shared Friend slotindex_lfmon As Integer
    Shared Friend slotindex_kuspr As Integer
    Shared Friend slotindex_kulab As Integer
    Shared Friend slotindex_kuins As Integer
    Shared Friend slotindex_kuvla As Integer
    Shared Friend slotindex_kuvin As Integer
    Shared Friend slotindex_kuill As Integer
    Shared Friend slotindex_kuilq As Integer
    Shared Friend slotindex_kuvll As Integer
    Shared Friend slotindex_kuvlq As Integer
    Shared Friend slotindex_kufll As Integer
    Shared Friend slotindex_kuflq As Integer
    Shared Friend slotindex_kudll As Integer
    Shared Friend slotindex_kuein As Integer
    Shared Friend slotindex_kuvei As Integer
    Shared Friend slotindex_ersda As Integer
    Shared Friend slotindex_kujin As Integer
    Shared Friend slotindex_kurue As Integer
    Shared Friend slotindex_kuuml As Integer
    Shared Friend slotindex_sobkz_text As Integer
    Shared Friend slotindex_maktx As Integer
    Shared Friend slotindex_meins As Integer
    Shared Friend slotindex_isconsi As Integer
    ''' <summary>
    ''' Writes all thirty Shared index fields from the names spelled here, so calling it on any
    ''' instance overwrites the values seen by all instances. Each string must match the slot name
    ''' exactly. For example, if IndexByName("matnr") returns 1, every later matnr read becomes
    ''' ic.StringByIndex(1).
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_matnr = ic.IndexByName("matnr")
        slotindex_werks = ic.IndexByName("werks")
        slotindex_charg = ic.IndexByName("charg")
        slotindex_sobkz = ic.IndexByName("sobkz")
        slotindex_kunnr = ic.IndexByName("kunnr")
        slotindex_lfgja = ic.IndexByName("lfgja")
        slotindex_lfmon = ic.IndexByName("lfmon")
        slotindex_kuspr = ic.IndexByName("kuspr")
        slotindex_kulab = ic.IndexByName("kulab")
        slotindex_kuins = ic.IndexByName("kuins")
        slotindex_kuvla = ic.IndexByName("kuvla")
        slotindex_kuvin = ic.IndexByName("kuvin")
        slotindex_kuill = ic.IndexByName("kuill")
        slotindex_kuilq = ic.IndexByName("kuilq")
        slotindex_kuvll = ic.IndexByName("kuvll")
        slotindex_kuvlq = ic.IndexByName("kuvlq")
        slotindex_kufll = ic.IndexByName("kufll")
        slotindex_kuflq = ic.IndexByName("kuflq")
        slotindex_kudll = ic.IndexByName("kudll")
        slotindex_kuein = ic.IndexByName("kuein")
        slotindex_kuvei = ic.IndexByName("kuvei")
        slotindex_ersda = ic.IndexByName("ersda")
        slotindex_kujin = ic.IndexByName("kujin")
        slotindex_kurue = ic.IndexByName("kurue")
        slotindex_kuuml = ic.IndexByName("kuuml")
        slotindex_sobkz_text = ic.IndexByName("sobkz_text")
        slotindex_maktx = ic.IndexByName("maktx")
        slotindex_meins = ic.IndexByName("meins")
        slotindex_isconsi = ic.IndexByName("isconsi")
    End Sub
    ''' <summary>
    ''' String slots are read and written with StringByIndex at the stored index, and the value
    ''' passes through unchanged: this class does no trimming or checking.
    ''' </summary>
    Public Property mandt() As String
        Get
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(value As String)
            ' Setters write straight into ic at the resolved index. Nothing here validates the
            ' value or marks the instance as changed.
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property
    Public Property matnr() As String
        Get
            Return ic.StringByIndex(slotindex_matnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_matnr) = value
        End Set
    End Property
    Public Property werks() As String
        Get
            Return ic.StringByIndex(slotindex_werks)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_werks) = value
        End Set
    End Property
    Public Property charg() As String
        Get
            Return ic.StringByIndex(slotindex_charg)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_charg) = value
        End Set
    End Property
    Public Property sobkz() As String
        Get
            Return ic.StringByIndex(slotindex_sobkz)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_sobkz) = value
        End Set
    End Property
    Public Property kunnr() As String
        Get
            Return ic.StringByIndex(slotindex_kunnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kunnr) = value
        End Set
    End Property
    ''' <summary>
    ''' lfgja and lfmon are typed String, so their contents come back as text and no range is
    ''' enforced here.
    ''' </summary>
    Public Property lfgja() As String
        Get
            Return ic.StringByIndex(slotindex_lfgja)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_lfgja) = value
        End Set
    End Property
    Public Property lfmon() As String
        Get
            Return ic.StringByIndex(slotindex_lfmon)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_lfmon) = value
        End Set
    End Property
    Public Property kuspr() As String
        Get
            Return ic.StringByIndex(slotindex_kuspr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kuspr) = value
        End Set
    End Property
    ''' <summary>
    ''' The typed accessor has to match the property type. The Decimal properties kulab, kuins,
    ''' kuvla, kuvin, kuein, kuvei and kuuml all go through DecimalByIndex.
    ''' </summary>
    Public Property kulab() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_kulab)
        End Get
        Set(value As Decimal)
            ic.DecimalByIndex(slotindex_kulab) = value
        End Set
    End Property
    Public Property kuins() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_kuins)
        End Get
        Set(value As Decimal)
            ic.DecimalByIndex(slotindex_kuins) = value
        End Set
    End Property
    Public Property kuvla() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_kuvla)
        End Get
        Set(value As Decimal)
            ic.DecimalByIndex(slotindex_kuvla) = value
        End Set
    End Property
    Public Property kuvin() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_kuvin)
        End Get
        Set(value As Decimal)
            ic.DecimalByIndex(slotindex_kuvin) = value
        End Set
    End Property
    ''' <summary>
    ''' kuill, kuilq, kuvll, kuvlq, kufll and kuflq are read as String, unlike the Decimal slots
    ''' around them. Callers get the text form, and no conversion happens here.
    ''' </summary>
    Public Property kuill() As String
        Get
            Return ic.StringByIndex(slotindex_kuill)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kuill) = value
        End Set
    End Property
    Public Property kuilq() As String
        Get
            Return ic.StringByIndex(slotindex_kuilq)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kuilq) = value
        End Set
    End Property
    Public Property kuvll() As String
        Get
            Return ic.StringByIndex(slotindex_kuvll)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kuvll) = value
        End Set
    End Property
    Public Property kuvlq() As String
        Get
            Return ic.StringByIndex(slotindex_kuvlq)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kuvlq) = value
        End Set
    End Property
    Public Property kufll() As String
        Get
            Return ic.StringByIndex(slotindex_kufll)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kufll) = value
        End Set
    End Property
    Public Property kuflq() As String
        Get
            Return ic.StringByIndex(slotindex_kuflq)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kuflq) = value
        End Set
    End Property
    ''' <summary>
    ''' kudll and ersda are the only Date properties, and both go through DateByIndex.
    ''' </summary>
    Public Property kudll() As Date
        Get
            Return ic.DateByIndex(slotindex_kudll)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_kudll) = value
        End Set
    End Property
    Public Property kuein() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_kuein)
        End Get
        Set(value As Decimal)
            ic.DecimalByIndex(slotindex_kuein) = value
        End Set
    End Property
    Public Property kuvei() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_kuvei)
        End Get
        Set(value As Decimal)
            ic.DecimalByIndex(slotindex_kuvei) = value
        End Set
    End Property
    ''' <summary>
    ''' Whatever DateByIndex returns for this index is passed straight back, because the property
    ''' adds no default of its own.
    ''' </summary>
    Public Property ersda() As Date
        Get
            Return ic.DateByIndex(slotindex_ersda)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_ersda) = value
        End Set
    End Property
    Public Property kujin() As String
        Get
            Return ic.StringByIndex(slotindex_kujin)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kujin) = value
        End Set
    End Property
    Public Property kurue() As String
        Get
            Return ic.StringByIndex(slotindex_kurue)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kurue) = value
        End Set
    End Property
    Public Property kuuml() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_kuuml)
        End Get
        Set(value As Decimal)
            ic.DecimalByIndex(slotindex_kuuml) = value
        End Set
    End Property
    ''' <summary>
    ''' sobkz_text, maktx, meins and isconsi are resolved and accessed like the other string slots.
    ''' isconsi is declared String, not Boolean, so its value comes back as text.
    ''' </summary>
    Public Property sobkz_text() As String
        Get
            Return ic.StringByIndex(slotindex_sobkz_text)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_sobkz_text) = value
        End Set
    End Property
    Public Property maktx() As String
        Get
            Return ic.StringByIndex(slotindex_maktx)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_maktx) = value
        End Set
    End Property
    Public Property meins() As String
        Get
            Return ic.StringByIndex(slotindex_meins)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_meins) = value
        End Set
    End Property
    Public Property isconsi() As String
        Get
            Return ic.StringByIndex(slotindex_isconsi)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_isconsi) = value
        End Set
    End Property
#End Region
#Region "slot access via Slot() object"
    ''' <summary>
    ''' Builds a new S10_Slots_consignment around the same ic on every call, so repeated calls
    ''' create separate wrapper objects. A caller that needs several slots can keep the returned
    ''' object instead of calling this each time.
    ''' </summary>
    Public Function Slot() As S10_Slots_consignment
        Return New S10_Slots_consignment(MyBase.ic)
    End Function
#End Region
End Class
