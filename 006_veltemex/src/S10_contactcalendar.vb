' Gives a contactcalendar object typed String access to ten slots. Initialize_slotindex caches
' each name's index from ic.IndexByName in a Shared field, and every property then reads or writes
' that slot with StringByIndex. S10_Slots_contactcalendar, created by Slot(), reuses those Shared
' indexes to return the Slot objects. The indexes belong to this class alone, so
' Initialize_slotindex here must run even when S10_calvisit has already looked up slots with the
' same names.
Option Strict Off
Option Explicit On
Imports NormeLor

Public Class S10_contactcalendar
    Inherits NormeLor.Any
    ''' <summary>
    ''' Shared for the class and 0 until Initialize_slotindex fills them. kunnr and name1 here are
    ''' separate from the fields of the same names in S10_calvisit.
    ''' </summary>
    Friend Shared slotindex_kunnr As Integer
    Friend Shared slotindex_parnr As Integer
    Friend Shared slotindex_name1 As Integer
    Friend Shared slotindex_namev As Integer
    Friend Shared slotindex_titel_ap As Integer
    Friend Shared slotindex_telf1 As Integer
    Friend Shared slotindex_telfm As Integer
    Friend Shared slotindex_active As Integer
    Friend Shared slotindex_telf1_out As Integer
    Friend Shared slotindex_telfm_out As Integer
    ''' <summary>
    ''' Sets only the inherited S10classname; the Shared indexes still need Initialize_slotindex.
    ''' </summary>
    Public Sub New()
        S10classname = "contactcalendar"
    End Sub

    ''' <summary>
    ''' The numbers come from this instance's ic and are then used for every instance and for
    ''' S10_Slots_contactcalendar, so all of them must share that layout. Calling it again
    ''' overwrites them.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_kunnr = ic.IndexByName("kunnr")
        slotindex_parnr = ic.IndexByName("parnr")
        slotindex_name1 = ic.IndexByName("name1")
        slotindex_namev = ic.IndexByName("namev")
        slotindex_titel_ap = ic.IndexByName("titel_ap")
        slotindex_telf1 = ic.IndexByName("telf1")
        slotindex_telfm = ic.IndexByName("telfm")
        slotindex_active = ic.IndexByName("active")
        slotindex_telf1_out = ic.IndexByName("telf1_out")
        slotindex_telfm_out = ic.IndexByName("telfm_out")
    End Sub

    Public Property kunnr() As String
        Get
            kunnr = ic.StringByIndex(slotindex_kunnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kunnr) = value
        End Set
    End Property

    Public Property parnr() As String
        Get
            parnr = ic.StringByIndex(slotindex_parnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_parnr) = value
        End Set
    End Property

    Public Property name1() As String
        Get
            name1 = ic.StringByIndex(slotindex_name1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_name1) = value
        End Set
    End Property

    Public Property namev() As String
        Get
            namev = ic.StringByIndex(slotindex_namev)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_namev) = value
        End Set
    End Property

    Public Property titel_ap() As String
        Get
            titel_ap = ic.StringByIndex(slotindex_titel_ap)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_titel_ap) = value
        End Set
    End Property

    ''' <summary>
    ''' telf1 and telfm are the inputs that contactcalendar.build_telf1_out and build_telfm_out pass
    ''' through the contact helpers to fill telf1_out and telfm_out.
    ''' </summary>
    Public Property telf1() As String
        Get
            telf1 = ic.StringByIndex(slotindex_telf1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_telf1) = value
        End Set
    End Property

    Public Property telfm() As String
        Get
            telfm = ic.StringByIndex(slotindex_telfm)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_telfm) = value
        End Set
    End Property

    Public Property active() As String
        Get
            active = ic.StringByIndex(slotindex_active)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_active) = value
        End Set
    End Property

    ''' <summary>
    ''' Written by contactcalendar.build_telf1_out. This class only stores the value and does not
    ''' derive it from telf1.
    ''' </summary>
    Public Property telf1_out() As String
        Get
            telf1_out = ic.StringByIndex(slotindex_telf1_out)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_telf1_out) = value
        End Set
    End Property

    Public Property telfm_out() As String
        Get
            telfm_out = ic.StringByIndex(slotindex_telfm_out)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_telfm_out) = value
        End Set
    End Property

    ''' <summary>
    ''' Makes a new S10_Slots_contactcalendar over the same ic on each call.
    ''' </summary>
    Public Function Slot() As S10_Slots_contactcalendar
        Slot = New S10_Slots_contactcalendar(ic)
    End Function
End Class
Public Class S10_Slots_contactcalendar
    ''' <summary>
    ''' Public and reassignable. The properties index whatever object it holds at the moment they
    ''' are called.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject

    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    Public ReadOnly Property kunnr() As NormeLor.Slot
        Get
            kunnr = ic.SlotByIndex(S10_contactcalendar.slotindex_kunnr)
        End Get
    End Property

    Public ReadOnly Property parnr() As NormeLor.Slot
        Get
            parnr = ic.SlotByIndex(S10_contactcalendar.slotindex_parnr)
        End Get
    End Property

    Public ReadOnly Property name1() As NormeLor.Slot
        Get
            name1 = ic.SlotByIndex(S10_contactcalendar.slotindex_name1)
        End Get
    End Property

    Public ReadOnly Property namev() As NormeLor.Slot
        Get
            namev = ic.SlotByIndex(S10_contactcalendar.slotindex_namev)
        End Get
    End Property

    Public ReadOnly Property titel_ap() As NormeLor.Slot
        Get
            titel_ap = ic.SlotByIndex(S10_contactcalendar.slotindex_titel_ap)
        End Get
    End Property

    Public ReadOnly Property telf1() As NormeLor.Slot
        Get
            telf1 = ic.SlotByIndex(S10_contactcalendar.slotindex_telf1)
        End Get
    End Property

    Public ReadOnly Property telfm() As NormeLor.Slot
        Get
            telfm = ic.SlotByIndex(S10_contactcalendar.slotindex_telfm)
        End Get
    End Property

    Public ReadOnly Property active() As NormeLor.Slot
        Get
            active = ic.SlotByIndex(S10_contactcalendar.slotindex_active)
        End Get
    End Property

    Public ReadOnly Property telf1_out() As NormeLor.Slot
        Get
            telf1_out = ic.SlotByIndex(S10_contactcalendar.slotindex_telf1_out)
        End Get
    End Property

    Public ReadOnly Property telfm_out() As NormeLor.Slot
        Get
            telfm_out = ic.SlotByIndex(S10_contactcalendar.slotindex_telfm_out)
        End Get
    End Property
End Class
