' Gives typed access to the named slots of a cisuser object held in ic. Initialize_slotindex turns
' each slot name into an index once and stores it in Shared fields. Every instance, and the
' S10_Slots_cisuser companion, reuses those same indexes. The value properties read and write
' through ic's typed accessors at those indexes. Slot() returns a second view on the same ic whose
' properties give back the Slot objects themselves instead of their values.
Imports NormeLor
Public Class S10_cisuser : Inherits NormeLor.Any
    ''' <summary>
    ''' These are Shared, so one set of indexes serves all instances. Each stays 0 until
    ''' Initialize_slotindex runs, and until then every property addresses index 0.
    ''' </summary>
    Friend Shared slotindex_username As Integer
    Friend Shared slotindex_email As Integer
    Friend Shared slotindex_usergroup As Integer
    Friend Shared slotindex_logondate As Integer
    Friend Shared slotindex_logonipaddress As Integer
    Friend Shared slotindex_logonlanguage As Integer
    Friend Shared slotindex_logonusergroup As Integer
    Friend Shared slotindex_clientuseragent As Integer
    Friend Shared slotindex_logontime As Integer
    Friend Shared slotindex_ticketaction_html As Integer
    Friend Shared slotindex_tickets_html As Integer
    Friend Shared slotindex_rfcuserdetail As Integer
    Friend Shared slotindex_changelevel As Integer

    Sub new()
        ' This only records the class name. The slot indexes are not resolved here, so
        ' Initialize_slotindex must be called separately before any property is used.
        S10classname = "cisuser"
    End Sub
    ''' <summary>
    ''' Every name is looked up through ic, so ic must already be set. The results go into Shared
    ''' fields, so the latest call overwrites the indexes for all instances. That is correct only
    ''' while every cisuser object lays out its slots the same way.
    ''' </summary>
    Sub Initialize_slotindex()
        slotindex_username = ic.IndexByName("username")
        slotindex_email = ic.IndexByName("email")
        slotindex_usergroup = ic.IndexByName("usergroup")
        slotindex_logondate = ic.IndexByName("logondate")
        slotindex_logonipaddress = ic.IndexByName("logonipaddress")
        slotindex_logonlanguage = ic.IndexByName("logonlanguage")
        slotindex_logonusergroup = ic.IndexByName("logonusergroup")
        slotindex_clientuseragent = ic.IndexByName("clientuseragent")
        slotindex_logontime = ic.IndexByName("logontime")
        slotindex_ticketaction_html = ic.IndexByName("ticketaction_html")
        slotindex_tickets_html = ic.IndexByName("tickets_html")
        slotindex_rfcuserdetail = ic.IndexByName("rfcuserdetail")
        slotindex_changelevel = ic.IndexByName("changelevel")
    End Sub

    ''' <summary>
    ''' Each string property is a straight pass-through: the getter reads and the setter writes ic's
    ''' string storage at the cached index, with no checks or conversion here.
    ''' </summary>
    Property username As String
        Get
            Return ic.StringByIndex(slotindex_username)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_username) = value
        End Set
    End Property
    Property email As String
        Get
            Return ic.StringByIndex(slotindex_email)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_email) = value
        End Set
    End Property
    Property usergroup As String
        Get
            Return ic.StringByIndex(slotindex_usergroup)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_usergroup) = value
        End Set
    End Property
    ''' <summary>
    ''' This reads through DateByIndex rather than StringByIndex. logondate and logontime are kept
    ''' as two separate DateTime slots.
    ''' </summary>
    Property logondate As DateTime
        Get
            Return ic.DateByIndex(slotindex_logondate)
        End Get
        Set(value As DateTime)
            ic.DateByIndex(slotindex_logondate) = value
        End Set
    End Property
    Property logonipaddress As String
        Get
            Return ic.StringByIndex(slotindex_logonipaddress)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_logonipaddress) = value
        End Set
    End Property
    Property logonlanguage As String
        Get
            Return ic.StringByIndex(slotindex_logonlanguage)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_logonlanguage) = value
        End Set
    End Property
    Property logonusergroup As String
        Get
            Return ic.StringByIndex(slotindex_logonusergroup)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_logonusergroup) = value
        End Set
    End Property
    Property clientuseragent As String
        Get
            Return ic.StringByIndex(slotindex_clientuseragent)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clientuseragent) = value
        End Set
    End Property
    Property logontime As DateTime
        Get
            Return ic.DateByIndex(slotindex_logontime)
        End Get
        Set(value As DateTime)
            ic.DateByIndex(slotindex_logontime) = value
        End Set
    End Property
    Property ticketaction_html As String
        Get
            Return ic.StringByIndex(slotindex_ticketaction_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_ticketaction_html) = value
        End Set
    End Property
    Property tickets_html As String
        Get
            Return ic.StringByIndex(slotindex_tickets_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_tickets_html) = value
        End Set
    End Property
    ''' <summary>
    ''' This slot holds a structured object rather than a scalar, read and written through
    ''' ObjectByIndex, with the property typed as the RFC user-detail record.
    ''' </summary>
    Property rfcuserdetail As Global.veltemex.rfc_bapi_user_get_detail
        Get
            Return ic.ObjectByIndex(slotindex_rfcuserdetail)
        End Get
        Set(value As Global.veltemex.rfc_bapi_user_get_detail)
            ic.ObjectByIndex(slotindex_rfcuserdetail) = value
        End Set
    End Property
    ''' <summary>
    ''' This is an integer slot addressed only by its cached index, so using a different slot name
    ''' needs only the string in Initialize_slotindex changed.
    ''' </summary>
    Property changelevel As Integer
        Get
            Return ic.IntegerByIndex(slotindex_changelevel)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_changelevel) = value
        End Set
    End Property

    ''' <summary>
    ''' A new S10_Slots_cisuser is created on every call. It shares this object's ic, so both views
    ''' see the same underlying data.
    ''' </summary>
    Function Slot() As S10_Slots_cisuser
        Return New S10_Slots_cisuser(ic)
    End Function
End Class
''' <summary>
''' Exposes the Slot object behind each cisuser property instead of its value. It uses the index
''' fields of S10_cisuser, so those must already be initialized.
''' </summary>
Public Class S10_Slots_cisuser
    ''' <summary>
    ''' Set by the constructor; it is public, so callers can also replace it later.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    Sub new(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    ''' <summary>
    ''' Every property here returns SlotByIndex for the matching S10_cisuser index, and none of them
    ''' has a setter.
    ''' </summary>
    ReadOnly Property username As Slot
        Get
            Return ic.SlotByIndex(S10_cisuser.slotindex_username)
        End Get
    End Property
    ReadOnly Property email As Slot
        Get
            Return ic.SlotByIndex(S10_cisuser.slotindex_email)
        End Get
    End Property
    ReadOnly Property usergroup As Slot
        Get
            Return ic.SlotByIndex(S10_cisuser.slotindex_usergroup)
        End Get
    End Property
    ReadOnly Property logondate As Slot
        Get
            Return ic.SlotByIndex(S10_cisuser.slotindex_logondate)
        End Get
    End Property
    ReadOnly Property logonipaddress As Slot
        Get
            Return ic.SlotByIndex(S10_cisuser.slotindex_logonipaddress)
        End Get
    End Property
    ReadOnly Property logonlanguage As Slot
        Get
            Return ic.SlotByIndex(S10_cisuser.slotindex_logonlanguage)
        End Get
    End Property
    ReadOnly Property logonusergroup As Slot
        Get
            Return ic.SlotByIndex(S10_cisuser.slotindex_logonusergroup)
        End Get
    End Property
    ReadOnly Property clientuseragent As Slot
        Get
            Return ic.SlotByIndex(S10_cisuser.slotindex_clientuseragent)
        End Get
    End Property
    ReadOnly Property logontime As Slot
        Get
            Return ic.SlotByIndex(S10_cisuser.slotindex_logontime)
        End Get
    End Property
    ReadOnly Property ticketaction_html As Slot
        Get
            Return ic.SlotByIndex(S10_cisuser.slotindex_ticketaction_html)
        End Get
    End Property
    ReadOnly Property tickets_html As Slot
        Get
            Return ic.SlotByIndex(S10_cisuser.slotindex_tickets_html)
        End Get
    End Property
    ReadOnly Property rfcuserdetail As Slot
        Get
            Return ic.SlotByIndex(S10_cisuser.slotindex_rfcuserdetail)
        End Get
    End Property
    ReadOnly Property changelevel As Slot
        Get
            ' Adding a slot means adding a Shared index in S10_cisuser, its lookup in
            ' Initialize_slotindex, a value property there, and a matching property here.
            Return ic.SlotByIndex(S10_cisuser.slotindex_changelevel)
        End Get
    End Property

End Class
