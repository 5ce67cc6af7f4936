'''<summary>
'''Hozzáférési osztály
'''</summary>
Public Class fordlul
    Inherits S10_fordlul
End Class

'''<summary>
'''PartnerObject osztály.
'''</summary>
Public Class S10_fordlul
    Inherits NormeLor.Any
    ''' <summary>
    ''' Sets only the inherited S10classname to "fordlul"; the shared indices are filled separately
    ''' by Initialize_slotindex, which must run before any property below is read or written.
    ''' </summary>
    Sub New()
        S10classname = "fordlul"
    End Sub

    ''' <summary>
    ''' Shared across all fordlul instances and S10_Slots_fordlul, so the index taken from one
    ''' instance's ic is applied to every instance; all instances must therefore share the same
    ''' name-to-index layout.
    ''' </summary>
    Friend Shared slotindex_fzz As Integer
    Friend Shared slotindex_nfp As Integer
    Friend Shared slotindex_af As Integer
    Friend Shared slotindex_kl As Integer
    Friend Shared slotindex_zb As Integer
    Friend Shared slotindex_ms As Integer
    ''' <summary>
    ''' Each text field gets its own index, distinct from its base field (ms and ms_text are looked
    ''' up separately), so writing one never changes the other in this class.
    ''' </summary>
    Friend Shared slotindex_ms_text As Integer
    Friend Shared slotindex_as As Integer
    Friend Shared slotindex_as_text As Integer
    Friend Shared slotindex_ls As Integer
    Friend Shared slotindex_ls_text As Integer
    Friend Shared slotindex_fs As Integer
    Friend Shared slotindex_fs_text As Integer


    '''<summary>
    ''' Tételek beállítása
    '''</summary>
    Public Shadows Sub Initialize_slotindex()
        ' Shadows hides the base member, so this lookup runs only when called through an
        ' S10_fordlul or derived reference, not through an NormeLor.Any reference. Adding a property
        ' here means adding its index field and its lookup line, or it keeps index 0.
        slotindex_fzz = ic.IndexByName("fzz")
        ' The lookup order carries no meaning here; each index depends only on the name string
        ' passed, which must be the name ic uses for that slot.
        slotindex_nfp = ic.IndexByName("nfp")
        slotindex_af = ic.IndexByName("af")
        slotindex_kl = ic.IndexByName("kl")
        slotindex_zb = ic.IndexByName("zb")
        slotindex_ms = ic.IndexByName("ms")
        slotindex_ms_text = ic.IndexByName("ms_text")
        slotindex_as = ic.IndexByName("as")
        slotindex_as_text = ic.IndexByName("as_text")
        slotindex_ls = ic.IndexByName("ls")
        slotindex_ls_text = ic.IndexByName("ls_text")
        slotindex_fs = ic.IndexByName("fs")
        slotindex_fs_text = ic.IndexByName("fs_text")

    End Sub


    ''' <summary>
    ''' The first four properties (fzz, nfp, af, kl) go through DecimalByIndex and the rest through
    ''' StringByIndex; the accessor must match the slot's type in ic, so moving a field between the
    ''' two groups means changing both Get and Set.
    ''' </summary>
    Public Property fzz() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_fzz)
        End Get
        Set(ByVal Value As Decimal)
            ic.DecimalByIndex(slotindex_fzz) = Value
        End Set
    End Property

    Public Property nfp() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_nfp)
        End Get
        Set(ByVal Value As Decimal)
            ic.DecimalByIndex(slotindex_nfp) = Value
        End Set
    End Property

    Public Property af() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_af)
        End Get
        Set(ByVal Value As Decimal)
            ic.DecimalByIndex(slotindex_af) = Value
        End Set
    End Property

    Public Property kl() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_kl)
        End Get
        Set(ByVal Value As Decimal)
            ic.DecimalByIndex(slotindex_kl) = Value
        End Set
    End Property

    ''' <summary>
    ''' Strings are passed straight to ic without trimming or null checks here, so whatever ic does
    ''' with Nothing or an empty string applies unchanged.
    ''' </summary>
    Public Property zb() As String
        Get
            Return ic.StringByIndex(slotindex_zb)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_zb) = Value
        End Set
    End Property

    Public Property ms() As String
        Get
            Return ic.StringByIndex(slotindex_ms)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_ms) = Value
        End Set
    End Property

    Public Property ms_text() As String
        Get
            Return ic.StringByIndex(slotindex_ms_text)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_ms_text) = Value
        End Set
    End Property

    ''' <summary>
    ''' The brackets are needed because As is a Visual Basic keyword; the slot name passed to
    ''' IndexByName is still the plain "as".
    ''' </summary>
    Public Property [as]() As String
        Get
            Return ic.StringByIndex(slotindex_as)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_as) = Value
        End Set
    End Property

    Public Property as_text() As String
        Get
            Return ic.StringByIndex(slotindex_as_text)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_as_text) = Value
        End Set
    End Property

    Public Property ls() As String
        Get
            Return ic.StringByIndex(slotindex_ls)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_ls) = Value
        End Set
    End Property

    Public Property ls_text() As String
        Get
            Return ic.StringByIndex(slotindex_ls_text)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_ls_text) = Value
        End Set
    End Property

    Public Property fs() As String
        Get
            Return ic.StringByIndex(slotindex_fs)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_fs) = Value
        End Set
    End Property

    Public Property fs_text() As String
        Get
            Return ic.StringByIndex(slotindex_fs_text)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_fs_text) = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns a fresh S10_Slots_fordlul over the same ic on every call; the wrapper holds no state
    ''' of its own beyond that reference.
    ''' </summary>
    Public Function Slot() As S10_Slots_fordlul
        Slot = New S10_Slots_fordlul(Me.ic)
    End Function
End Class


''' <summary>
''' Gives access to the slot objects rather than their values, for the same thirteen names as
''' S10_fordlul, by reading S10_fordlul's Friend shared indices; it therefore needs the same
''' assembly and a prior S10_fordlul.Initialize_slotindex call.
''' </summary>
Public Class S10_Slots_fordlul
    ''' <summary>
    ''' Public and writable, so replacing ic after construction redirects every slot property to
    ''' another object.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    ''' <summary>
    ''' Each getter calls ic.SlotByIndex anew with no caching, so a changed ic or a rerun
    ''' Initialize_slotindex takes effect on the next read.
    ''' </summary>
    Public ReadOnly Property fzz() As NormeLor.Slot
        Get
            fzz = ic.SlotByIndex(S10_fordlul.slotindex_fzz)
        End Get
    End Property
    Public ReadOnly Property nfp() As NormeLor.Slot
        Get
            nfp = ic.SlotByIndex(S10_fordlul.slotindex_nfp)
        End Get
    End Property
    Public ReadOnly Property af() As NormeLor.Slot
        Get
            af = ic.SlotByIndex(S10_fordlul.slotindex_af)
        End Get
    End Property
    Public ReadOnly Property kl() As NormeLor.Slot
        Get
            kl = ic.SlotByIndex(S10_fordlul.slotindex_kl)
        End Get
    End Property
    Public ReadOnly Property zb() As NormeLor.Slot
        Get
            zb = ic.SlotByIndex(S10_fordlul.slotindex_zb)
        End Get
    End Property
    Public ReadOnly Property ms() As NormeLor.Slot
        Get
            ms = ic.SlotByIndex(S10_fordlul.slotindex_ms)
        End Get
    End Property
    Public ReadOnly Property ms_text() As NormeLor.Slot
        Get
            ms_text = ic.SlotByIndex(S10_fordlul.slotindex_ms_text)
        End Get
    End Property
    ''' <summary>
    ''' Bracketed for the same keyword reason as S10_fordlul.[as]; it reads the same slotindex_as.
    ''' </summary>
    Public ReadOnly Property [as]() As NormeLor.Slot
        Get
            [as] = ic.SlotByIndex(S10_fordlul.slotindex_as)
        End Get
    End Property
    Public ReadOnly Property as_text() As NormeLor.Slot
        Get
            as_text = ic.SlotByIndex(S10_fordlul.slotindex_as_text)
        End Get
    End Property
    Public ReadOnly Property ls() As NormeLor.Slot
        Get
            ls = ic.SlotByIndex(S10_fordlul.slotindex_ls)
        End Get
    End Property
    Public ReadOnly Property ls_text() As NormeLor.Slot
        Get
            ls_text = ic.SlotByIndex(S10_fordlul.slotindex_ls_text)
        End Get
    End Property
    Public ReadOnly Property fs() As NormeLor.Slot
        Get
            fs = ic.SlotByIndex(S10_fordlul.slotindex_fs)
        End Get
    End Property
    ''' <summary>
    ''' Adding a field to S10_fordlul means adding a matching getter here too, or that slot is
    ''' reachable only through its value property.
    ''' </summary>
    Public ReadOnly Property fs_text() As NormeLor.Slot
        Get
            fs_text = ic.SlotByIndex(S10_fordlul.slotindex_fs_text)
        End Get
    End Property

End Class
