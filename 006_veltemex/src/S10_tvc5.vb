' Gives a tvc5 object typed String access to five slots. Initialize_slotindex resolves each name
' once through ic.IndexByName into a Shared field. The properties pass that number to
' StringByIndex. S10_Slots_tvc5, made by Slot(), passes the same number to SlotByIndex to return
' the Slot objects.
Option Strict Off
Option Explicit On
Imports NormeLor

Public Class S10_tvc5
    Inherits NormeLor.Any
    ''' <summary>
    ''' The class has one Shared set of fields, 0 until filled. slotindex_ktast is separate from the
    ''' fields of the same name in S10_calvisit and S10_tvc3.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_stgru As Integer
    Friend Shared slotindex_ktast As Integer
    Friend Shared slotindex_gbstk As Integer
    Friend Shared slotindex_lfdnr As Integer
    Public Sub New()
        S10classname = "tvc5"
    End Sub

    ''' <summary>
    ''' Call once before use. A repeat call overwrites all five numbers from the current instance's
    ''' ic, and every instance uses the latest ones.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_stgru = ic.IndexByName("stgru")
        slotindex_ktast = ic.IndexByName("ktast")
        slotindex_gbstk = ic.IndexByName("gbstk")
        slotindex_lfdnr = ic.IndexByName("lfdnr")
    End Sub

    ''' <summary>
    ''' Each accessor only passes its cached index and value to ic, with no checks or conversions in
    ''' between.
    ''' </summary>
    Public Property mandt() As String
        Get
            mandt = ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property

    Public Property stgru() As String
        Get
            stgru = ic.StringByIndex(slotindex_stgru)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_stgru) = value
        End Set
    End Property

    Public Property ktast() As String
        Get
            ktast = ic.StringByIndex(slotindex_ktast)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ktast) = value
        End Set
    End Property

    Public Property gbstk() As String
        Get
            gbstk = ic.StringByIndex(slotindex_gbstk)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_gbstk) = value
        End Set
    End Property

    Public Property lfdnr() As String
        Get
            lfdnr = ic.StringByIndex(slotindex_lfdnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_lfdnr) = value
        End Set
    End Property

    ''' <summary>
    ''' Each call makes a new S10_Slots_tvc5 over the same ic.
    ''' </summary>
    Public Function Slot() As S10_Slots_tvc5
        Slot = New S10_Slots_tvc5(ic)
    End Function
End Class
''' <summary>
''' Its properties read S10_tvc5's Shared fields at call time, so they follow whatever
''' Initialize_slotindex last stored.
''' </summary>
Public Class S10_Slots_tvc5
    Public ic As NormeLor.SmaragdObject

    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            mandt = ic.SlotByIndex(S10_tvc5.slotindex_mandt)
        End Get
    End Property

    Public ReadOnly Property stgru() As NormeLor.Slot
        Get
            stgru = ic.SlotByIndex(S10_tvc5.slotindex_stgru)
        End Get
    End Property

    Public ReadOnly Property ktast() As NormeLor.Slot
        Get
            ktast = ic.SlotByIndex(S10_tvc5.slotindex_ktast)
        End Get
    End Property

    Public ReadOnly Property gbstk() As NormeLor.Slot
        Get
            gbstk = ic.SlotByIndex(S10_tvc5.slotindex_gbstk)
        End Get
    End Property

    Public ReadOnly Property lfdnr() As NormeLor.Slot
        Get
            lfdnr = ic.SlotByIndex(S10_tvc5.slotindex_lfdnr)
        End Get
    End Property
End Class
