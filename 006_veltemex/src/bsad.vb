' Gives typed property access to three kinds of named-slot objects, "bapisdstat",
' "bapi_salesorder_getlist" and "bsad", each as a pair of classes. The first class of a pair
' resolves its slot names once in Initialize_slotindex and keeps the positions in Shared fields.
' It then maps each property onto a typed ic accessor at that position. The second, S10_Slots_
' class wraps a SmaragdObject and returns the Slot object at the same positions, read from its
' partner through Friend access. The partner's Initialize_slotindex must therefore run before
' either class of a pair is used.
Imports NormeLor

''' <summary>
''' Wraps a "bapisdstat" object with 16 typed properties, all String, Date or Decimal; it has no
''' object or folder slots.
''' </summary>
Public Class S10_bapisdstat
    Inherits Any

    ''' <summary>
    ''' These Shared positions belong to this class alone. S10_Slots_bapisdstat reads them directly,
    ''' so renaming one means changing both classes. All of them stay 0 until Initialize_slotindex
    ''' runs.
    ''' </summary>
    Friend Shared slotindex_req_date_h As Integer
    Friend Shared slotindex_itm_number As Integer
    Friend Shared slotindex_material As Integer
    Friend Shared slotindex_short_text As Integer
    Friend Shared slotindex_req_qty As Integer
    Friend Shared slotindex_cum_cf_qty As Integer
    Friend Shared slotindex_sales_unit As Integer
    Friend Shared slotindex_net_price As Integer
    Friend Shared slotindex_net_value As Integer
    Friend Shared slotindex_deliv_date As Integer
    Friend Shared slotindex_dlv_qty As Integer
    Friend Shared slotindex_curr_iso As Integer
    Friend Shared slotindex_rea_for_re As Integer
    Friend Shared slotindex_awahr As Integer
    Friend Shared slotindex_itm_number_short As Integer
    Friend Shared slotindex_materialnumber As Integer

    ''' <summary>
    ''' Sets S10classname to "bapisdstat" and nothing else; the positions stay as they are, whether
    ''' still 0 or already filled by an earlier instance.
    ''' </summary>
    Public Sub New()
        S10classname = "bapisdstat"
    End Sub

    ''' <summary>
    ''' Fills all 16 positions from ic.IndexByName. The results go into Shared fields, so one call
    ''' from any instance serves all later instances and the S10_Slots_bapisdstat getters. A later
    ''' call from an instance whose ic reports different positions silently replaces them for
    ''' everyone.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_req_date_h = ic.IndexByName("req_date_h")
        slotindex_itm_number = ic.IndexByName("itm_number")
        slotindex_material = ic.IndexByName("material")
        slotindex_short_text = ic.IndexByName("short_text")
        slotindex_req_qty = ic.IndexByName("req_qty")
        slotindex_cum_cf_qty = ic.IndexByName("cum_cf_qty")
        slotindex_sales_unit = ic.IndexByName("sales_unit")
        slotindex_net_price = ic.IndexByName("net_price")
        slotindex_net_value = ic.IndexByName("net_value")
        slotindex_deliv_date = ic.IndexByName("deliv_date")
        slotindex_dlv_qty = ic.IndexByName("dlv_qty")
        slotindex_curr_iso = ic.IndexByName("curr_iso")
        slotindex_rea_for_re = ic.IndexByName("rea_for_re")
        slotindex_awahr = ic.IndexByName("awahr")
        slotindex_itm_number_short = ic.IndexByName("itm_number_short")
        slotindex_materialnumber = ic.IndexByName("materialnumber")
    End Sub

    ''' <summary>
    ''' req_date_h and deliv_date are the two Date properties of this class, both read and written
    ''' through DateByIndex.
    ''' </summary>
    Public Property req_date_h() As Date
        Get
            Return ic.DateByIndex(slotindex_req_date_h)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_req_date_h) = value
        End Set
    End Property

    ''' <summary>
    ''' itm_number and itm_number_short are separate slots with separate positions; writing one does
    ''' not update the other here.
    ''' </summary>
    Public Property itm_number() As String
        Get
            Return ic.StringByIndex(slotindex_itm_number)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_itm_number) = value
        End Set
    End Property

    Public Property material() As String
        Get
            Return ic.StringByIndex(slotindex_material)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_material) = value
        End Set
    End Property

    Public Property short_text() As String
        Get
            Return ic.StringByIndex(slotindex_short_text)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_short_text) = value
        End Set
    End Property

    ''' <summary>
    ''' req_qty, cum_cf_qty, net_price, net_value and dlv_qty use DecimalByIndex. Nothing here ties
    ''' net_value to net_price times a quantity; each value is stored as given. For example, setting
    ''' net_price = 2.50D and req_qty = 4D leaves net_value unchanged until it is set itself.
    ''' </summary>
    Public Property req_qty() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_req_qty)
        End Get
        Set(value As Decimal)
            ic.DecimalByIndex(slotindex_req_qty) = value
        End Set
    End Property

    Public Property cum_cf_qty() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_cum_cf_qty)
        End Get
        Set(value As Decimal)
            ic.DecimalByIndex(slotindex_cum_cf_qty) = value
        End Set
    End Property

    Public Property sales_unit() As String
        Get
            Return ic.StringByIndex(slotindex_sales_unit)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_sales_unit) = value
        End Set
    End Property

    Public Property net_price() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_net_price)
        End Get
        Set(value As Decimal)
            ic.DecimalByIndex(slotindex_net_price) = value
        End Set
    End Property

    Public Property net_value() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_net_value)
        End Get
        Set(value As Decimal)
            ic.DecimalByIndex(slotindex_net_value) = value
        End Set
    End Property

    Public Property deliv_date() As Date
        Get
            Return ic.DateByIndex(slotindex_deliv_date)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_deliv_date) = value
        End Set
    End Property

    Public Property dlv_qty() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_dlv_qty)
        End Get
        Set(value As Decimal)
            ic.DecimalByIndex(slotindex_dlv_qty) = value
        End Set
    End Property

    Public Property curr_iso() As String
        Get
            Return ic.StringByIndex(slotindex_curr_iso)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_curr_iso) = value
        End Set
    End Property

    Public Property rea_for_re() As String
        Get
            Return ic.StringByIndex(slotindex_rea_for_re)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_rea_for_re) = value
        End Set
    End Property

    Public Property awahr() As String
        Get
            Return ic.StringByIndex(slotindex_awahr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_awahr) = value
        End Set
    End Property

    Public Property itm_number_short() As String
        Get
            Return ic.StringByIndex(slotindex_itm_number_short)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_itm_number_short) = value
        End Set
    End Property

    ''' <summary>
    ''' materialnumber is its own slot next to material; the two are read and written independently.
    ''' </summary>
    Public Property materialnumber() As String
        Get
            Return ic.StringByIndex(slotindex_materialnumber)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_materialnumber) = value
        End Set
    End Property

    ''' <summary>
    ''' Returns a new S10_Slots_bapisdstat over ic on each call, for code that needs the Slot
    ''' objects rather than their values.
    ''' </summary>
    Public Function Slot() As S10_Slots_bapisdstat
        Return New S10_Slots_bapisdstat(ic)
    End Function

End Class


''' <summary>
''' Exposes each bapisdstat slot as a Slot object instead of a typed value. It has no
''' Initialize_slotindex of its own and reuses the Shared positions of S10_bapisdstat, so both
''' classes see one position per name.
''' </summary>
Public Class S10_Slots_bapisdstat

    ''' <summary>
    ''' The field is Public, so code outside the class can read or replace it after construction;
    ''' every getter below reads through whatever it holds at that moment.
    ''' </summary>
    Public ic As SmaragdObject

    ''' <summary>
    ''' Stores the given object as ic without any check and without copying the slot positions; the
    ''' positions are always read from S10_bapisdstat when a getter runs.
    ''' </summary>
    Public Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub

    ''' <summary>
    ''' Each getter passes the current Shared position to SlotByIndex, so the Slot returned depends
    ''' on Initialize_slotindex having run; before that, every getter here asks for position 0.
    ''' </summary>
    Public ReadOnly Property req_date_h() As Slot
        Get
            Return ic.SlotByIndex(S10_bapisdstat.slotindex_req_date_h)
        End Get
    End Property

    Public ReadOnly Property itm_number() As Slot
        Get
            Return ic.SlotByIndex(S10_bapisdstat.slotindex_itm_number)
        End Get
    End Property

    Public ReadOnly Property material() As Slot
        Get
            Return ic.SlotByIndex(S10_bapisdstat.slotindex_material)
        End Get
    End Property

    Public ReadOnly Property short_text() As Slot
        Get
            Return ic.SlotByIndex(S10_bapisdstat.slotindex_short_text)
        End Get
    End Property

    Public ReadOnly Property req_qty() As Slot
        Get
            Return ic.SlotByIndex(S10_bapisdstat.slotindex_req_qty)
        End Get
    End Property

    Public ReadOnly Property cum_cf_qty() As Slot
        Get
            Return ic.SlotByIndex(S10_bapisdstat.slotindex_cum_cf_qty)
        End Get
    End Property

    Public ReadOnly Property sales_unit() As Slot
        Get
            Return ic.SlotByIndex(S10_bapisdstat.slotindex_sales_unit)
        End Get
    End Property

    Public ReadOnly Property net_price() As Slot
        Get
            Return ic.SlotByIndex(S10_bapisdstat.slotindex_net_price)
        End Get
    End Property

    Public ReadOnly Property net_value() As Slot
        Get
            Return ic.SlotByIndex(S10_bapisdstat.slotindex_net_value)
        End Get
    End Property

    Public ReadOnly Property deliv_date() As Slot
        Get
            Return ic.SlotByIndex(S10_bapisdstat.slotindex_deliv_date)
        End Get
    End Property

    Public ReadOnly Property dlv_qty() As Slot
        Get
            Return ic.SlotByIndex(S10_bapisdstat.slotindex_dlv_qty)
        End Get
    End Property

    Public ReadOnly Property curr_iso() As Slot
        Get
            Return ic.SlotByIndex(S10_bapisdstat.slotindex_curr_iso)
        End Get
    End Property

    Public ReadOnly Property rea_for_re() As Slot
        Get
            Return ic.SlotByIndex(S10_bapisdstat.slotindex_rea_for_re)
        End Get
    End Property

    Public ReadOnly Property awahr() As Slot
        Get
            Return ic.SlotByIndex(S10_bapisdstat.slotindex_awahr)
        End Get
    End Property

    Public ReadOnly Property itm_number_short() As Slot
        Get
            Return ic.SlotByIndex(S10_bapisdstat.slotindex_itm_number_short)
        End Get
    End Property

    ''' <summary>
    ''' materialnumber is the last of the 16 Slot getters, which match the 16 typed properties of
    ''' S10_bapisdstat one to one.
    ''' </summary>
    Public ReadOnly Property materialnumber() As Slot
        Get
            Return ic.SlotByIndex(S10_bapisdstat.slotindex_materialnumber)
        End Get
    End Property

End Class

''' <summary>
''' Wraps a "bapi_salesorder_getlist" object. Besides String and Date values it holds one object
''' slot, [return], and one folder slot, sales_orders, so it mixes value, object and folder
''' accessors of ic.
''' </summary>
Public Class S10_bapi_salesorder_getlist
    Inherits Any

    ''' <summary>
    ''' Ten Shared positions for this class. slotindex_material here is a different field from
    ''' S10_bapisdstat.slotindex_material and is resolved separately, so the two may hold different
    ''' numbers.
    ''' </summary>
    Friend Shared slotindex_customer_number As Integer
    Friend Shared slotindex_document_date As Integer
    Friend Shared slotindex_document_date_to As Integer
    Friend Shared slotindex_material As Integer
    Friend Shared slotindex_purchase_order As Integer
    Friend Shared slotindex_purchase_order_number As Integer
    Friend Shared slotindex_sales_organization As Integer
    Friend Shared slotindex_transaction_group As Integer
    Friend Shared slotindex_return As Integer
    Friend Shared slotindex_sales_orders As Integer

    Public Sub New()
        S10classname = "bapi_salesorder_getlist"
    End Sub

    ''' <summary>
    ''' Looks up the ten names, including the literal "return", which is an ordinary string here
    ''' even though Return is a keyword in code.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_customer_number = ic.IndexByName("customer_number")
        slotindex_document_date = ic.IndexByName("document_date")
        slotindex_document_date_to = ic.IndexByName("document_date_to")
        slotindex_material = ic.IndexByName("material")
        slotindex_purchase_order = ic.IndexByName("purchase_order")
        slotindex_purchase_order_number = ic.IndexByName("purchase_order_number")
        slotindex_sales_organization = ic.IndexByName("sales_organization")
        slotindex_transaction_group = ic.IndexByName("transaction_group")
        slotindex_return = ic.IndexByName("return")
        slotindex_sales_orders = ic.IndexByName("sales_orders")
    End Sub

    Public Property customer_number() As String
        Get
            Return ic.StringByIndex(slotindex_customer_number)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_customer_number) = value
        End Set
    End Property

    ''' <summary>
    ''' document_date and document_date_to are two independent Date slots. Nothing here checks that
    ''' the second is not earlier than the first, so a reversed pair is stored as given.
    ''' </summary>
    Public Property document_date() As Date
        Get
            Return ic.DateByIndex(slotindex_document_date)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_document_date) = value
        End Set
    End Property

    Public Property document_date_to() As Date
        Get
            Return ic.DateByIndex(slotindex_document_date_to)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_document_date_to) = value
        End Set
    End Property

    Public Property material() As String
        Get
            Return ic.StringByIndex(slotindex_material)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_material) = value
        End Set
    End Property

    Public Property purchase_order() As String
        Get
            Return ic.StringByIndex(slotindex_purchase_order)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_purchase_order) = value
        End Set
    End Property

    Public Property purchase_order_number() As String
        Get
            Return ic.StringByIndex(slotindex_purchase_order_number)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_purchase_order_number) = value
        End Set
    End Property

    Public Property sales_organization() As String
        Get
            Return ic.StringByIndex(slotindex_sales_organization)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_sales_organization) = value
        End Set
    End Property

    Public Property transaction_group() As String
        Get
            Return ic.StringByIndex(slotindex_transaction_group)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_transaction_group) = value
        End Set
    End Property

    ''' <summary>
    ''' The brackets let the keyword Return serve as the property name. The getter hands back what
    ''' ObjectByIndex returns as a bapireturn, and the setter stores the given bapireturn at the
    ''' same position.
    ''' </summary>
    Public Property [return]() As bapireturn
        Get
            Return ic.ObjectByIndex(slotindex_return)
        End Get
        Set(value As bapireturn)
            ic.ObjectByIndex(slotindex_return) = value
        End Set
    End Property

    ''' <summary>
    ''' This property is ReadOnly: callers get the Folder at this position and work on it, but
    ''' cannot replace it through this class.
    ''' </summary>
    Public ReadOnly Property sales_orders() As Folder
        Get
            Return ic.FolderByIndex(slotindex_sales_orders)
        End Get
    End Property

    ''' <summary>
    ''' Each call builds a new S10_Slots_bapi_salesorder_getlist over ic.
    ''' </summary>
    Public Function Slot() As S10_Slots_bapi_salesorder_getlist
        Return New S10_Slots_bapi_salesorder_getlist(ic)
    End Function

End Class


''' <summary>
''' Gives slot-level access to the same ten names. It also covers [return] and sales_orders, whose
''' typed properties are an object and a folder, and returns them as plain Slot values like the
''' rest.
''' </summary>
Public Class S10_Slots_bapi_salesorder_getlist

    Public ic As SmaragdObject

    Public Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub

    Public ReadOnly Property customer_number() As Slot
        Get
            Return ic.SlotByIndex(S10_bapi_salesorder_getlist.slotindex_customer_number)
        End Get
    End Property

    Public ReadOnly Property document_date() As Slot
        Get
            Return ic.SlotByIndex(S10_bapi_salesorder_getlist.slotindex_document_date)
        End Get
    End Property

    Public ReadOnly Property document_date_to() As Slot
        Get
            Return ic.SlotByIndex(S10_bapi_salesorder_getlist.slotindex_document_date_to)
        End Get
    End Property

    Public ReadOnly Property material() As Slot
        Get
            Return ic.SlotByIndex(S10_bapi_salesorder_getlist.slotindex_material)
        End Get
    End Property

    Public ReadOnly Property purchase_order() As Slot
        Get
            Return ic.SlotByIndex(S10_bapi_salesorder_getlist.slotindex_purchase_order)
        End Get
    End Property

    Public ReadOnly Property purchase_order_number() As Slot
        Get
            Return ic.SlotByIndex(S10_bapi_salesorder_getlist.slotindex_purchase_order_number)
        End Get
    End Property

    Public ReadOnly Property sales_organization() As Slot
        Get
            Return ic.SlotByIndex(S10_bapi_salesorder_getlist.slotindex_sales_organization)
        End Get
    End Property

    Public ReadOnly Property transaction_group() As Slot
        Get
            Return ic.SlotByIndex(S10_bapi_salesorder_getlist.slotindex_transaction_group)
        End Get
    End Property

    ''' <summary>
    ''' Brackets are needed again because Return is a keyword; the Slot comes from the same position
    ''' as the typed [return] property.
    ''' </summary>
    Public ReadOnly Property [return]() As Slot
        Get
            Return ic.SlotByIndex(S10_bapi_salesorder_getlist.slotindex_return)
        End Get
    End Property

    ''' <summary>
    ''' Returns the Slot for sales_orders even though S10_bapi_salesorder_getlist exposes only a
    ''' getter for its Folder.
    ''' </summary>
    Public ReadOnly Property sales_orders() As Slot
        Get
            Return ic.SlotByIndex(S10_bapi_salesorder_getlist.slotindex_sales_orders)
        End Get
    End Property

End Class


''' <summary>
''' Wraps a "bsad" object with 16 properties. The first 15 names match S10_bsid, yet this class
''' keeps its own Shared positions and looks them up itself, so the same name may sit at a different
''' position in each class. vbeln is the one slot that S10_bsid does not have.
''' </summary>
Public Class S10_bsad
    Inherits Any

    Friend Shared slotindex_bukrs As Integer
    Friend Shared slotindex_kunnr As Integer
    Friend Shared slotindex_umsks As Integer
    Friend Shared slotindex_umskz As Integer
    Friend Shared slotindex_augdt As Integer
    Friend Shared slotindex_augbl As Integer
    Friend Shared slotindex_zuonr As Integer
    Friend Shared slotindex_gjahr As Integer
    Friend Shared slotindex_belnr As Integer
    Friend Shared slotindex_buzei As Integer
    Friend Shared slotindex_budat As Integer
    Friend Shared slotindex_blart As Integer
    Friend Shared slotindex_bschl As Integer
    Friend Shared slotindex_shkzg As Integer
    Friend Shared slotindex_dmbtr As Integer
    Friend Shared slotindex_vbeln As Integer

    Public Sub New()
        S10classname = "bsad"
    End Sub

    ''' <summary>
    ''' Resolves all 16 names for this class only. Running S10_bsid.Initialize_slotindex does not
    ''' fill these fields, and the reverse holds as well.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_bukrs = ic.IndexByName("bukrs")
        slotindex_kunnr = ic.IndexByName("kunnr")
        slotindex_umsks = ic.IndexByName("umsks")
        slotindex_umskz = ic.IndexByName("umskz")
        slotindex_augdt = ic.IndexByName("augdt")
        slotindex_augbl = ic.IndexByName("augbl")
        slotindex_zuonr = ic.IndexByName("zuonr")
        slotindex_gjahr = ic.IndexByName("gjahr")
        slotindex_belnr = ic.IndexByName("belnr")
        slotindex_buzei = ic.IndexByName("buzei")
        slotindex_budat = ic.IndexByName("budat")
        slotindex_blart = ic.IndexByName("blart")
        slotindex_bschl = ic.IndexByName("bschl")
        slotindex_shkzg = ic.IndexByName("shkzg")
        slotindex_dmbtr = ic.IndexByName("dmbtr")
        slotindex_vbeln = ic.IndexByName("vbeln")
    End Sub

    Public Property bukrs() As String
        Get
            Return ic.StringByIndex(slotindex_bukrs)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_bukrs) = value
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

    Public Property umsks() As String
        Get
            Return ic.StringByIndex(slotindex_umsks)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_umsks) = value
        End Set
    End Property

    Public Property umskz() As String
        Get
            Return ic.StringByIndex(slotindex_umskz)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_umskz) = value
        End Set
    End Property

    ''' <summary>
    ''' augdt and budat are the only Date slots here, dmbtr is the only Decimal one, and the other
    ''' 13 are String.
    ''' </summary>
    Public Property augdt() As Date
        Get
            Return ic.DateByIndex(slotindex_augdt)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_augdt) = value
        End Set
    End Property

    Public Property augbl() As String
        Get
            Return ic.StringByIndex(slotindex_augbl)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_augbl) = value
        End Set
    End Property

    Public Property zuonr() As String
        Get
            Return ic.StringByIndex(slotindex_zuonr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_zuonr) = value
        End Set
    End Property

    Public Property gjahr() As String
        Get
            Return ic.StringByIndex(slotindex_gjahr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_gjahr) = value
        End Set
    End Property

    Public Property belnr() As String
        Get
            Return ic.StringByIndex(slotindex_belnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_belnr) = value
        End Set
    End Property

    Public Property buzei() As String
        Get
            Return ic.StringByIndex(slotindex_buzei)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_buzei) = value
        End Set
    End Property

    Public Property budat() As Date
        Get
            Return ic.DateByIndex(slotindex_budat)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_budat) = value
        End Set
    End Property

    Public Property blart() As String
        Get
            Return ic.StringByIndex(slotindex_blart)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_blart) = value
        End Set
    End Property

    Public Property bschl() As String
        Get
            Return ic.StringByIndex(slotindex_bschl)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_bschl) = value
        End Set
    End Property

    Public Property shkzg() As String
        Get
            Return ic.StringByIndex(slotindex_shkzg)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_shkzg) = value
        End Set
    End Property

    Public Property dmbtr() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_dmbtr)
        End Get
        Set(value As Decimal)
            ic.DecimalByIndex(slotindex_dmbtr) = value
        End Set
    End Property

    ''' <summary>
    ''' vbeln is read and written like the other String slots. Its position is whatever IndexByName
    ''' gave it, not necessarily 15 just because it is declared last.
    ''' </summary>
    Public Property vbeln() As String
        Get
            Return ic.StringByIndex(slotindex_vbeln)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_vbeln) = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a new S10_Slots_bsad over ic on each call.
    ''' </summary>
    Public Function Slot() As S10_Slots_bsad
        Return New S10_Slots_bsad(ic)
    End Function

End Class


''' <summary>
''' Gives slot-level access to the 16 bsad names, using S10_bsad's Shared positions through Friend
''' access, which works because both classes are compiled into the same assembly.
''' </summary>
Public Class S10_Slots_bsad

    Public ic As SmaragdObject

    Public Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub

    ''' <summary>
    ''' bukrs here reads S10_bsad.slotindex_bukrs, not the S10_bsid field of the same name, so
    ''' initializing S10_bsid alone leaves it at 0.
    ''' </summary>
    Public ReadOnly Property bukrs() As Slot
        Get
            Return ic.SlotByIndex(S10_bsad.slotindex_bukrs)
        End Get
    End Property

    Public ReadOnly Property kunnr() As Slot
        Get
            Return ic.SlotByIndex(S10_bsad.slotindex_kunnr)
        End Get
    End Property

    Public ReadOnly Property umsks() As Slot
        Get
            Return ic.SlotByIndex(S10_bsad.slotindex_umsks)
        End Get
    End Property

    Public ReadOnly Property umskz() As Slot
        Get
            Return ic.SlotByIndex(S10_bsad.slotindex_umskz)
        End Get
    End Property

    Public ReadOnly Property augdt() As Slot
        Get
            Return ic.SlotByIndex(S10_bsad.slotindex_augdt)
        End Get
    End Property

    Public ReadOnly Property augbl() As Slot
        Get
            Return ic.SlotByIndex(S10_bsad.slotindex_augbl)
        End Get
    End Property

    Public ReadOnly Property zuonr() As Slot
        Get
            Return ic.SlotByIndex(S10_bsad.slotindex_zuonr)
        End Get
    End Property

    Public ReadOnly Property gjahr() As Slot
        Get
            Return ic.SlotByIndex(S10_bsad.slotindex_gjahr)
        End Get
    End Property

    Public ReadOnly Property belnr() As Slot
        Get
            Return ic.SlotByIndex(S10_bsad.slotindex_belnr)
        End Get
    End Property

    Public ReadOnly Property buzei() As Slot
        Get
            Return ic.SlotByIndex(S10_bsad.slotindex_buzei)
        End Get
    End Property

    Public ReadOnly Property budat() As Slot
        Get
            Return ic.SlotByIndex(S10_bsad.slotindex_budat)
        End Get
    End Property

    Public ReadOnly Property blart() As Slot
        Get
            Return ic.SlotByIndex(S10_bsad.slotindex_blart)
        End Get
    End Property

    Public ReadOnly Property bschl() As Slot
        Get
            Return ic.SlotByIndex(S10_bsad.slotindex_bschl)
        End Get
    End Property

    Public ReadOnly Property shkzg() As Slot
        Get
            Return ic.SlotByIndex(S10_bsad.slotindex_shkzg)
        End Get
    End Property

    Public ReadOnly Property dmbtr() As Slot
        Get
            Return ic.SlotByIndex(S10_bsad.slotindex_dmbtr)
        End Get
    End Property

    ''' <summary>
    ''' vbeln has no counterpart in S10_bsid; like every getter in this class, it returns a Slot
    ''' rather than the String value.
    ''' </summary>
    Public ReadOnly Property vbeln() As Slot
        Get
            Return ic.SlotByIndex(S10_bsad.slotindex_vbeln)
        End Get
    End Property

End Class
