''' <summary>
''' Wraps an object holding ten string values and three folder values, each reached by a slot
''' position cached in a shared field. Initialize_slotindex must run first because it resolves all
''' thirteen names. The string properties, the read-only folder properties and the
''' S10_Slots_salesoffice wrapper all index with those fields. The string properties pass values
''' through in both directions. The three folder properties only return what FolderByIndex gives
''' back and have no setter.
''' </summary>
Public Class S10_salesoffice
    Inherits NormeLor.Any
    Public Sub New()
        ' Like the other wrappers, the constructor only records the class name string and leaves
        ' the slot positions untouched.
        S10classname = "salesoffice"
    End Sub
    ''' <summary>
    ''' There are thirteen shared positions. The first ten are used with StringByIndex and the last
    ''' three with FolderByIndex. Moving a slot from one group to the other means changing both the
    ''' accessor call and the property type below.
    ''' </summary>
    Friend Shared slotindex_firmenname As Integer
    Friend Shared slotindex_strasse As Integer
    Friend Shared slotindex_postleitzahl As Integer
    Friend Shared slotindex_ort As Integer
    Friend Shared slotindex_land As Integer
    Friend Shared slotindex_telefon1 As Integer
    Friend Shared slotindex_fax1 As Integer
    Friend Shared slotindex_internet As Integer
    Friend Shared slotindex_address_small_html As Integer
    Friend Shared slotindex_address_normal_html As Integer
    Friend Shared slotindex_rfc_input As Integer
    Friend Shared slotindex_rfc_output As Integer
    Friend Shared slotindex_rfcmessages As Integer
    ''' <summary>
    ''' Every field, folder ones included, is set in one pass. If a name is absent from the object's
    ''' layout, the stored position is whatever IndexByName returns, and each property passes it on
    ''' without checking.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_firmenname = ic.IndexByName("firmenname")
        slotindex_strasse = ic.IndexByName("strasse")
        slotindex_postleitzahl = ic.IndexByName("postleitzahl")
        slotindex_ort = ic.IndexByName("ort")
        slotindex_land = ic.IndexByName("land")
        slotindex_telefon1 = ic.IndexByName("telefon1")
        slotindex_fax1 = ic.IndexByName("fax1")
        slotindex_internet = ic.IndexByName("internet")
        ' The two HTML address values are plain stored strings. Nothing in this class builds them
        ' from firmenname, strasse, ort or the other address parts, so they change only when set
        ' directly.
        slotindex_address_small_html = ic.IndexByName("address_small_html")
        slotindex_address_normal_html = ic.IndexByName("address_normal_html")
        slotindex_rfc_input = ic.IndexByName("rfc_input")
        slotindex_rfc_output = ic.IndexByName("rfc_output")
        slotindex_rfcmessages = ic.IndexByName("rfcmessages")
    End Sub
    ''' <summary>
    ''' All ten string properties follow one pattern: get and set go through the same shared index,
    ''' with no validation or trimming of the value.
    ''' </summary>
    Public Property firmenname() As String
        Get
            Return ic.StringByIndex(slotindex_firmenname)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_firmenname) = value
        End Set
    End Property
    Public Property strasse() As String
        Get
            Return ic.StringByIndex(slotindex_strasse)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_strasse) = value
        End Set
    End Property
    Public Property postleitzahl() As String
        Get
            Return ic.StringByIndex(slotindex_postleitzahl)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_postleitzahl) = value
        End Set
    End Property
    Public Property ort() As String
        Get
            Return ic.StringByIndex(slotindex_ort)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ort) = value
        End Set
    End Property
    Public Property land() As String
        Get
            Return ic.StringByIndex(slotindex_land)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_land) = value
        End Set
    End Property
    Public Property telefon1() As String
        Get
            Return ic.StringByIndex(slotindex_telefon1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_telefon1) = value
        End Set
    End Property
    Public Property fax1() As String
        Get
            Return ic.StringByIndex(slotindex_fax1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_fax1) = value
        End Set
    End Property
    Public Property internet() As String
        Get
            Return ic.StringByIndex(slotindex_internet)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_internet) = value
        End Set
    End Property
    Public Property address_small_html() As String
        Get
            Return ic.StringByIndex(slotindex_address_small_html)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_address_small_html) = value
        End Set
    End Property
    Public Property address_normal_html() As String
        Get
            Return ic.StringByIndex(slotindex_address_normal_html)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_address_normal_html) = value
        End Set
    End Property
    ''' <summary>
    ''' There is no setter. This class offers no way to replace the folder in this slot, only to
    ''' obtain it through FolderByIndex.
    ''' </summary>
    Public ReadOnly Property rfc_input() As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_rfc_input)
        End Get
    End Property
    ''' <summary>
    ''' rfc_output and rfcmessages work the same way as rfc_input, each with its own shared index.
    ''' </summary>
    Public ReadOnly Property rfc_output() As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_rfc_output)
        End Get
    End Property
    Public ReadOnly Property rfcmessages() As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_rfcmessages)
        End Get
    End Property
    ''' <summary>
    ''' This builds a new wrapper on every call; nothing is cached.
    ''' </summary>
    Public Function [Slot]() As S10_Slots_salesoffice
        Return New S10_Slots_salesoffice(Me.ic)
    End Function
End Class
''' <summary>
''' Unlike S10_salesoffice, this exposes the three folder slots as NormeLor.Slot as well. All thirteen
''' slots are reachable the same way here.
''' </summary>
Public Class S10_Slots_salesoffice
    ''' <summary>
    ''' The object passed in is kept here and never reassigned within this class, though the field
    ''' is public and callers can change it.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        Me.ic = myic
    End Sub
    Public ReadOnly Property firmenname() As NormeLor.Slot
        Get
            ' Each property reads S10_salesoffice's shared index at call time, so initialization
            ' done after the wrapper was created still takes effect.
            Return ic.SlotByIndex(S10_salesoffice.slotindex_firmenname)
        End Get
    End Property
    Public ReadOnly Property strasse() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_salesoffice.slotindex_strasse)
        End Get
    End Property
    Public ReadOnly Property postleitzahl() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_salesoffice.slotindex_postleitzahl)
        End Get
    End Property
    Public ReadOnly Property ort() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_salesoffice.slotindex_ort)
        End Get
    End Property
    Public ReadOnly Property land() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_salesoffice.slotindex_land)
        End Get
    End Property
    Public ReadOnly Property telefon1() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_salesoffice.slotindex_telefon1)
        End Get
    End Property
    Public ReadOnly Property fax1() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_salesoffice.slotindex_fax1)
        End Get
    End Property
    Public ReadOnly Property internet() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_salesoffice.slotindex_internet)
        End Get
    End Property
    Public ReadOnly Property address_small_html() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_salesoffice.slotindex_address_small_html)
        End Get
    End Property
    Public ReadOnly Property address_normal_html() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_salesoffice.slotindex_address_normal_html)
        End Get
    End Property
    Public ReadOnly Property rfc_input() As NormeLor.Slot
        Get
            ' The folder positions go to SlotByIndex here, the same call used for the string
            ' slots.
            Return ic.SlotByIndex(S10_salesoffice.slotindex_rfc_input)
        End Get
    End Property
    Public ReadOnly Property rfc_output() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_salesoffice.slotindex_rfc_output)
        End Get
    End Property
    Public ReadOnly Property rfcmessages() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_salesoffice.slotindex_rfcmessages)
        End Get
    End Property
End Class
