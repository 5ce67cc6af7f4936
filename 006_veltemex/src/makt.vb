' Gives typed String access to the five slots of a NormeLor object of the class named "makt".
' Initialize_slotindex resolves the positions once by name and stores them in Shared fields.
' S10_Slots_makt uses those same positions to return the Slot objects, so both classes depend on
' Initialize_slotindex having run.
Imports NormeLor

Public Class S10_makt
    Inherits Any

    Sub New()
        MyBase.S10classname = "makt"
    End Sub

    ''' <summary>
    ''' These Shared positions belong to this class alone. S10_lipsmini keeps its own mandt and
    ''' matnr positions, which need not match these.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_matnr As Integer
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_maktx As Integer
    Friend Shared slotindex_maktg As Integer


    ''' <summary>
    ''' Until this runs, every position is 0, so each property would read or write position 0.
    ''' </summary>
    Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_matnr = ic.IndexByName("matnr")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_maktx = ic.IndexByName("maktx")
        slotindex_maktg = ic.IndexByName("maktg")
    End Sub


    Public Property mandt As String
        Get
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mandt) = value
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


    Public Property spras As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property


    Public Property maktx As String
        Get
            Return ic.StringByIndex(slotindex_maktx)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_maktx) = value
        End Set
    End Property


    Public Property maktg As String
        Get
            Return ic.StringByIndex(slotindex_maktg)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_maktg) = value
        End Set
    End Property


    ''' <summary>
    ''' The wrapper gets the ic held now plus the Shared positions, giving Slot objects for the same
    ''' fields the properties above read.
    ''' </summary>
    Function Slot() As S10_Slots_makt
        Return New S10_Slots_makt(ic)
    End Function
End Class
Public Class S10_Slots_makt
    Public ic As NormeLor.SmaragdObject
    Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub


    ''' <summary>
    ''' This returns the Slot at S10_makt's stored position. If ic is Nothing, reading any of these
    ''' properties raises a NullReferenceException.
    ''' </summary>
    Public ReadOnly Property mandt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_makt.slotindex_mandt)
        End Get
    End Property

    Public ReadOnly Property matnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_makt.slotindex_matnr)
        End Get
    End Property

    Public ReadOnly Property spras As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_makt.slotindex_spras)
        End Get
    End Property

    Public ReadOnly Property maktx As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_makt.slotindex_maktx)
        End Get
    End Property

    Public ReadOnly Property maktg As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_makt.slotindex_maktg)
        End Get
    End Property

End Class
