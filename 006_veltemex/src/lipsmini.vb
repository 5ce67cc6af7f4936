' Exposes a NormeLor object of the class named "lipsmini" as twenty typed properties, one per
' slot, plus a companion class that returns the underlying Slot objects. Initialize_slotindex
' resolves slot names to positions once and keeps them in Shared fields. Every getter and setter
' then reaches ic by that position rather than by name. The positions are filled from this class's
' own layout, so the Slots companion and any other caller must use S10_lipsmini's fields, and only
' after Initialize_slotindex has run.
Imports NormeLor

Public Class S10_lipsmini
    Inherits Any

    ''' <summary>
    ''' This only records the class name on the base; slot positions are resolved in
    ''' Initialize_slotindex, not here.
    ''' </summary>
    Sub New()
        MyBase.S10classname = "lipsmini"
    End Sub

    ''' <summary>
    ''' Because these positions are Shared, resolving them on one instance fixes them for every
    ''' instance of this class. That holds only if all such objects have the same slot layout.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_vbeln As Integer
    Friend Shared slotindex_posnr As Integer
    Friend Shared slotindex_pstyv As Integer
    Friend Shared slotindex_ernam As Integer
    Friend Shared slotindex_erzet As Integer
    Friend Shared slotindex_erdat As Integer
    Friend Shared slotindex_matnr As Integer
    Friend Shared slotindex_matwa As Integer
    Friend Shared slotindex_matkl As Integer
    Friend Shared slotindex_werks As Integer
    Friend Shared slotindex_lgort As Integer
    Friend Shared slotindex_charg As Integer
    Friend Shared slotindex_lichn As Integer
    Friend Shared slotindex_kdmat As Integer
    Friend Shared slotindex_aufnr As Integer
    Friend Shared slotindex_posnr_pp As Integer
    Friend Shared slotindex_kdauf As Integer
    Friend Shared slotindex_kdpos As Integer
    Friend Shared slotindex_vrkme As Integer


    ''' <summary>
    ''' Each name is looked up once so that later accesses go by position instead of by name.
    ''' Calling this again overwrites the positions with whatever the current ic reports, which
    ''' changes them for all instances at once.
    ''' </summary>
    Sub Initialize_slotindex()
        ' Whatever IndexByName returns for a name is stored here without any check.
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_vbeln = ic.IndexByName("vbeln")
        slotindex_posnr = ic.IndexByName("posnr")
        slotindex_pstyv = ic.IndexByName("pstyv")
        slotindex_ernam = ic.IndexByName("ernam")
        slotindex_erzet = ic.IndexByName("erzet")
        slotindex_erdat = ic.IndexByName("erdat")
        slotindex_matnr = ic.IndexByName("matnr")
        slotindex_matwa = ic.IndexByName("matwa")
        slotindex_matkl = ic.IndexByName("matkl")
        slotindex_werks = ic.IndexByName("werks")
        slotindex_lgort = ic.IndexByName("lgort")
        slotindex_charg = ic.IndexByName("charg")
        slotindex_lichn = ic.IndexByName("lichn")
        slotindex_kdmat = ic.IndexByName("kdmat")
        slotindex_aufnr = ic.IndexByName("aufnr")
        slotindex_posnr_pp = ic.IndexByName("posnr_pp")
        slotindex_kdauf = ic.IndexByName("kdauf")
        slotindex_kdpos = ic.IndexByName("kdpos")
        slotindex_vrkme = ic.IndexByName("vrkme")
    End Sub


    ''' <summary>
    ''' Like every accessor below, the getter and setter go straight to ic with the stored position
    ''' and add no checking or conversion of their own. Any value given, including an empty string
    ''' or Nothing, is handed to ic as is.
    ''' </summary>
    Public Property mandt As String
        Get
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property


    Public Property vbeln As String
        Get
            Return ic.StringByIndex(slotindex_vbeln)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_vbeln) = value
        End Set
    End Property


    Public Property posnr As String
        Get
            Return ic.StringByIndex(slotindex_posnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_posnr) = value
        End Set
    End Property


    Public Property pstyv As String
        Get
            Return ic.StringByIndex(slotindex_pstyv)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_pstyv) = value
        End Set
    End Property


    Public Property ernam As String
        Get
            Return ic.StringByIndex(slotindex_ernam)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_ernam) = value
        End Set
    End Property


    ''' <summary>
    ''' This field is read with StringByIndex and so is typed String, while erdat below uses
    ''' DateByIndex. Changing a field's type means changing both the property type and the ByIndex
    ''' call together.
    ''' </summary>
    Public Property erzet As String
        Get
            Return ic.StringByIndex(slotindex_erzet)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_erzet) = value
        End Set
    End Property


    ''' <summary>
    ''' This is the only property here that uses DateByIndex; the other nineteen all use
    ''' StringByIndex.
    ''' </summary>
    Public Property erdat As Date
        Get
            Return ic.DateByIndex(slotindex_erdat)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_erdat) = value
        End Set
    End Property


    Public Property matnr As String
        Get
            Return ic.StringByIndex(slotindex_matnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_matnr) = value
        End Set
    End Property


    Public Property matwa As String
        Get
            Return ic.StringByIndex(slotindex_matwa)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_matwa) = value
        End Set
    End Property


    Public Property matkl As String
        Get
            Return ic.StringByIndex(slotindex_matkl)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_matkl) = value
        End Set
    End Property


    Public Property werks As String
        Get
            Return ic.StringByIndex(slotindex_werks)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_werks) = value
        End Set
    End Property


    Public Property lgort As String
        Get
            Return ic.StringByIndex(slotindex_lgort)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_lgort) = value
        End Set
    End Property


    Public Property charg As String
        Get
            Return ic.StringByIndex(slotindex_charg)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_charg) = value
        End Set
    End Property


    Public Property lichn As String
        Get
            Return ic.StringByIndex(slotindex_lichn)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_lichn) = value
        End Set
    End Property


    Public Property kdmat As String
        Get
            Return ic.StringByIndex(slotindex_kdmat)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kdmat) = value
        End Set
    End Property


    Public Property aufnr As String
        Get
            Return ic.StringByIndex(slotindex_aufnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_aufnr) = value
        End Set
    End Property


    ''' <summary>
    ''' posnr_pp is a separate slot from posnr with its own resolved position, and this code does
    ''' not link the two.
    ''' </summary>
    Public Property posnr_pp As String
        Get
            Return ic.StringByIndex(slotindex_posnr_pp)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_posnr_pp) = value
        End Set
    End Property


    Public Property kdauf As String
        Get
            Return ic.StringByIndex(slotindex_kdauf)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kdauf) = value
        End Set
    End Property


    Public Property kdpos As String
        Get
            Return ic.StringByIndex(slotindex_kdpos)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kdpos) = value
        End Set
    End Property


    Public Property vrkme As String
        Get
            Return ic.StringByIndex(slotindex_vrkme)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_vrkme) = value
        End Set
    End Property


    ''' <summary>
    ''' Each call wraps the current ic in a new S10_Slots_lipsmini. Repeated calls therefore give
    ''' separate wrappers over the same ic.
    ''' </summary>
    Function Slot() As S10_Slots_lipsmini
        Return New S10_Slots_lipsmini(ic)
    End Function
End Class
''' <summary>
''' Returns NormeLor.Slot objects rather than field values. ic is a public field, so callers can
''' reassign it after construction.
''' </summary>
Public Class S10_Slots_lipsmini
    ''' <summary>
    ''' The constructor sets this field, and every property below reads from it. If it is Nothing,
    ''' reading any property raises a NullReferenceException.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub


    ''' <summary>
    ''' Each property here returns the Slot itself rather than its value, using S10_lipsmini's
    ''' Shared positions. Before S10_lipsmini.Initialize_slotindex has run, those positions are 0
    ''' and every property asks ic for position 0.
    ''' </summary>
    Public ReadOnly Property mandt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_lipsmini.slotindex_mandt)
        End Get
    End Property

    Public ReadOnly Property vbeln As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_lipsmini.slotindex_vbeln)
        End Get
    End Property

    Public ReadOnly Property posnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_lipsmini.slotindex_posnr)
        End Get
    End Property

    Public ReadOnly Property pstyv As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_lipsmini.slotindex_pstyv)
        End Get
    End Property

    Public ReadOnly Property ernam As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_lipsmini.slotindex_ernam)
        End Get
    End Property

    Public ReadOnly Property erzet As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_lipsmini.slotindex_erzet)
        End Get
    End Property

    ''' <summary>
    ''' This returns a Slot like the rest, so the Date typing of S10_lipsmini.erdat does not apply
    ''' here.
    ''' </summary>
    Public ReadOnly Property erdat As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_lipsmini.slotindex_erdat)
        End Get
    End Property

    ''' <summary>
    ''' This must use S10_lipsmini.slotindex_matnr, not S10_makt.slotindex_matnr. Each class
    ''' resolves its positions from its own objects, so the numbers can differ.
    ''' </summary>
    Public ReadOnly Property matnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_lipsmini.slotindex_matnr)
        End Get
    End Property

    Public ReadOnly Property matwa As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_lipsmini.slotindex_matwa)
        End Get
    End Property

    Public ReadOnly Property matkl As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_lipsmini.slotindex_matkl)
        End Get
    End Property

    Public ReadOnly Property werks As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_lipsmini.slotindex_werks)
        End Get
    End Property

    Public ReadOnly Property lgort As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_lipsmini.slotindex_lgort)
        End Get
    End Property

    Public ReadOnly Property charg As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_lipsmini.slotindex_charg)
        End Get
    End Property

    Public ReadOnly Property lichn As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_lipsmini.slotindex_lichn)
        End Get
    End Property

    Public ReadOnly Property kdmat As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_lipsmini.slotindex_kdmat)
        End Get
    End Property

    Public ReadOnly Property aufnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_lipsmini.slotindex_aufnr)
        End Get
    End Property

    Public ReadOnly Property posnr_pp As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_lipsmini.slotindex_posnr_pp)
        End Get
    End Property

    Public ReadOnly Property kdauf As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_lipsmini.slotindex_kdauf)
        End Get
    End Property

    Public ReadOnly Property kdpos As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_lipsmini.slotindex_kdpos)
        End Get
    End Property

    Public ReadOnly Property vrkme As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_lipsmini.slotindex_vrkme)
        End Get
    End Property

End Class
