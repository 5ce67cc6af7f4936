' Binds the adr12 class to a slot-based object through two views. S10_adr12 exposes typed
' properties that pass reads and writes to ic at positions resolved by name: String for most
' fields and Date for date_from. S10_Slots_adr12 returns the raw Slot at those same positions.
' Both classes read the Shared slotindex fields of S10_adr12, so Initialize_slotindex must run on
' some instance before either is used. Slot() builds the second view from the first one's ic.
Imports NormeLor

Public Class S10_adr12
    Inherits NormeLor.Any
    ''' <summary>
    ''' Only sets S10classname and leaves the slot indexes alone, so the accessors of a new instance
    ''' rely on Initialize_slotindex having run at least once.
    ''' </summary>
    Sub New()
        S10classname = "adr12"
    End Sub
    ''' <summary>
    ''' The name strings here must match the slot names ic knows. The positions found are written to
    ''' Shared fields and reused by S10_Slots_adr12 as well.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_client = ic.IndexByName("client")
        slotindex_addrnumber = ic.IndexByName("addrnumber")
        slotindex_persnumber = ic.IndexByName("persnumber")
        slotindex_date_from = ic.IndexByName("date_from")
        slotindex_consnumber = ic.IndexByName("consnumber")
        slotindex_flgdefault = ic.IndexByName("flgdefault")
        slotindex_flg_nouse = ic.IndexByName("flg_nouse")
        slotindex_home_flag = ic.IndexByName("home_flag")
        slotindex_uri_type = ic.IndexByName("uri_type")
        slotindex_uri_srch = ic.IndexByName("uri_srch")
        slotindex_dft_receiv = ic.IndexByName("dft_receiv")
        slotindex_uri_length = ic.IndexByName("uri_length")
        slotindex_uri_addr = ic.IndexByName("uri_addr")
    End Sub
    ''' <summary>
    ''' Shared and Friend, so one set of positions serves every S10_adr12 instance and can be read
    ''' by S10_Slots_adr12 in the same assembly. Each one is 0 until it is resolved.
    ''' </summary>
    Friend Shared slotindex_client As Integer
    Friend Shared slotindex_addrnumber As Integer
    Friend Shared slotindex_persnumber As Integer
    Friend Shared slotindex_date_from As Integer
    Friend Shared slotindex_consnumber As Integer
    Friend Shared slotindex_flgdefault As Integer
    Friend Shared slotindex_flg_nouse As Integer
    Friend Shared slotindex_home_flag As Integer
    Friend Shared slotindex_uri_type As Integer
    Friend Shared slotindex_uri_srch As Integer
    Friend Shared slotindex_dft_receiv As Integer
    Friend Shared slotindex_uri_length As Integer
    Friend Shared slotindex_uri_addr As Integer
    ''' <summary>
    ''' Assigning to the property name in Get sets VB's return value. Set writes straight through to
    ''' ic, so this class caches nothing.
    ''' </summary>
    Public Property client As String
        Get
            client = ic.StringByIndex(slotindex_client)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_client) = value
        End Set
    End Property
    Public Property addrnumber As String
        Get
            addrnumber = ic.StringByIndex(slotindex_addrnumber)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_addrnumber) = value
        End Set
    End Property
    Public Property persnumber As String
        Get
            persnumber = ic.StringByIndex(slotindex_persnumber)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_persnumber) = value
        End Set
    End Property
    ''' <summary>
    ''' The one Date field: it goes through DateByIndex rather than StringByIndex. Its counterpart
    ''' in S10_Slots_adr12 is typed Slot, not Date.
    ''' </summary>
    Public Property date_from As Date
        Get
            date_from = ic.DateByIndex(slotindex_date_from)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_date_from) = value
        End Set
    End Property
    Public Property consnumber As String
        Get
            consnumber = ic.StringByIndex(slotindex_consnumber)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_consnumber) = value
        End Set
    End Property
    Public Property flgdefault As String
        Get
            flgdefault = ic.StringByIndex(slotindex_flgdefault)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_flgdefault) = value
        End Set
    End Property
    Public Property flg_nouse As String
        Get
            flg_nouse = ic.StringByIndex(slotindex_flg_nouse)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_flg_nouse) = value
        End Set
    End Property
    Public Property home_flag As String
        Get
            home_flag = ic.StringByIndex(slotindex_home_flag)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_home_flag) = value
        End Set
    End Property
    Public Property uri_type As String
        Get
            uri_type = ic.StringByIndex(slotindex_uri_type)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_uri_type) = value
        End Set
    End Property
    Public Property uri_srch As String
        Get
            uri_srch = ic.StringByIndex(slotindex_uri_srch)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_uri_srch) = value
        End Set
    End Property
    Public Property dft_receiv As String
        Get
            dft_receiv = ic.StringByIndex(slotindex_dft_receiv)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dft_receiv) = value
        End Set
    End Property
    ''' <summary>
    ''' uri_length is held as a String, not a number, so callers that need arithmetic have to
    ''' convert it themselves.
    ''' </summary>
    Public Property uri_length As String
        Get
            uri_length = ic.StringByIndex(slotindex_uri_length)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_uri_length) = value
        End Set
    End Property
    Public Property uri_addr As String
        Get
            uri_addr = ic.StringByIndex(slotindex_uri_addr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_uri_addr) = value
        End Set
    End Property

    Public Function Slot() As S10_Slots_adr12
        Slot = New S10_Slots_adr12(ic)
    End Function
End Class
''' <summary>
''' Untyped view over the same fields. Every property returns the Slot at a position cached in
''' S10_adr12, so it gives meaningful results only after that class's Initialize_slotindex has run.
''' </summary>
Public Class S10_Slots_adr12
    ''' <summary>
    ''' Set by the constructor; S10_adr12.Slot() passes its own ic here.
    ''' </summary>
    Public ic As SmaragdObject
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary>
    ''' Read-only because it hands back the slot at the shared position rather than its value, so
    ''' type conversion is left to the caller.
    ''' </summary>
    Public ReadOnly Property client As Slot
        Get
            client = ic.SlotByIndex(S10_adr12.slotindex_client)
        End Get
        End Property
    Public ReadOnly Property addrnumber As Slot
        Get
            addrnumber = ic.SlotByIndex(S10_adr12.slotindex_addrnumber)
        End Get
        End Property
    Public ReadOnly Property persnumber As Slot
        Get
            persnumber = ic.SlotByIndex(S10_adr12.slotindex_persnumber)
        End Get
        End Property
    ''' <summary>
    ''' Returns the same Slot type as the String fields; only S10_adr12 applies the Date typing of
    ''' date_from.
    ''' </summary>
    Public ReadOnly Property date_from As Slot
        Get
            date_from = ic.SlotByIndex(S10_adr12.slotindex_date_from)
        End Get
        End Property
    Public ReadOnly Property consnumber As Slot
        Get
            consnumber = ic.SlotByIndex(S10_adr12.slotindex_consnumber)
        End Get
        End Property
    Public ReadOnly Property flgdefault As Slot
        Get
            flgdefault = ic.SlotByIndex(S10_adr12.slotindex_flgdefault)
        End Get
        End Property
    Public ReadOnly Property flg_nouse As Slot
        Get
            flg_nouse = ic.SlotByIndex(S10_adr12.slotindex_flg_nouse)
        End Get
        End Property
    Public ReadOnly Property home_flag As Slot
        Get
            home_flag = ic.SlotByIndex(S10_adr12.slotindex_home_flag)
        End Get
        End Property
    Public ReadOnly Property uri_type As Slot
        Get
            uri_type = ic.SlotByIndex(S10_adr12.slotindex_uri_type)
        End Get
        End Property
    Public ReadOnly Property uri_srch As Slot
        Get
            uri_srch = ic.SlotByIndex(S10_adr12.slotindex_uri_srch)
        End Get
        End Property
    Public ReadOnly Property dft_receiv As Slot
        Get
            dft_receiv = ic.SlotByIndex(S10_adr12.slotindex_dft_receiv)
        End Get
        End Property
    Public ReadOnly Property uri_length As Slot
        Get
            uri_length = ic.SlotByIndex(S10_adr12.slotindex_uri_length)
        End Get
        End Property
    ''' <summary>
    ''' The names behind these indexes must stay in step with the lookups in
    ''' S10_adr12.Initialize_slotindex, or this view loses fields.
    ''' </summary>
    Public ReadOnly Property uri_addr As Slot
        Get
            uri_addr = ic.SlotByIndex(S10_adr12.slotindex_uri_addr)
        End Get
        End Property
End Class
'!ADR12
