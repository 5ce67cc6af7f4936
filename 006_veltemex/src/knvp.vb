' Gives typed String access to one knvp row through ic. Slot() offers a second view of the same
' columns as NormeLor.Slot objects. Initialize_slotindex looks up each column's position by name
' once and stores it in Shared fields. From then on every instance reads and writes by those
' stored positions, with no lookup by name on each access. An instance must have
' Initialize_slotindex called before any property or any Slot() result is used.
Option Explicit On
Imports NormeLor
Imports System.Web.UI.WebControls
''' <summary>
''' A Class for working with the SAP table: knvp
''' </summary>
Public Class S10_knvp : Inherits Any
#Region "member variables"
#Enable Warning BC40008 ' Der Typ oder das Member ist veraltet.
    ''' <summary>
    ''' These are Shared, so one set of positions serves every S10_knvp and every S10_Slots_knvp.
    ''' Until Initialize_slotindex assigns them, each holds the Integer default 0. In that state
    ''' mandt, kunnr and every other property would all address position 0 instead of their own
    ''' columns.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_kunnr As Integer
    Friend Shared slotindex_vkorg As Integer
    Friend Shared slotindex_vtweg As Integer
    Friend Shared slotindex_spart As Integer
    Friend Shared slotindex_parvw As Integer
    Friend Shared slotindex_parza As Integer
    Friend Shared slotindex_kunn2 As Integer
    Friend Shared slotindex_lifnr As Integer
    Friend Shared slotindex_pernr As Integer
    Friend Shared slotindex_parnr As Integer
    Friend Shared slotindex_knref As Integer
    Friend Shared slotindex_defpa As Integer
#Enable Warning BC40008 ' Der Typ oder das Member ist veraltet.
#End Region

    ''' <summary>
    ''' Only sets the base class's S10classname to the table name. Column positions are not resolved
    ''' here, so Initialize_slotindex still has to be called afterwards.
    ''' </summary>
    Public Sub New()
        MyBase.S10classname = "knvp"
    End Sub
    ''' <summary>
    ''' Makes one ic.IndexByName call per column and overwrites the Shared positions. Because they
    ''' are Shared, calling this on any one instance changes the positions used by all instances.
    ''' Calling it again resolves them anew from that instance's ic.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_kunnr = ic.IndexByName("kunnr")
        slotindex_vkorg = ic.IndexByName("vkorg")
        slotindex_vtweg = ic.IndexByName("vtweg")
        slotindex_spart = ic.IndexByName("spart")
        slotindex_parvw = ic.IndexByName("parvw")
        slotindex_parza = ic.IndexByName("parza")
        slotindex_kunn2 = ic.IndexByName("kunn2")
        slotindex_lifnr = ic.IndexByName("lifnr")
        slotindex_pernr = ic.IndexByName("pernr")
        slotindex_parnr = ic.IndexByName("parnr")
        slotindex_knref = ic.IndexByName("knref")
        slotindex_defpa = ic.IndexByName("defpa")
    End Sub

#Region "fields of table knvp"
    ''' <summary>
    ''' Each property maps one column by its stored position. The getter reads ic.StringByIndex at
    ''' that position, and the setter assigns through the same indexed property. The result is right
    ''' only once Initialize_slotindex has filled in the position.
    ''' </summary>
    Public Property mandt() As String
        Get
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property
    Public Property kunnr() As String
        Get
            Return ic.StringByIndex(slotindex_kunnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kunnr) = value
        End Set
    End Property
    Public Property vkorg() As String
        Get
            Return ic.StringByIndex(slotindex_vkorg)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vkorg) = value
        End Set
    End Property
    Public Property vtweg() As String
        Get
            Return ic.StringByIndex(slotindex_vtweg)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vtweg) = value
        End Set
    End Property
    Public Property spart() As String
        Get
            Return ic.StringByIndex(slotindex_spart)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spart) = value
        End Set
    End Property
    Public Property parvw() As String
        Get
            Return ic.StringByIndex(slotindex_parvw)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_parvw) = value
        End Set
    End Property
    Public Property parza() As String
        Get
            Return ic.StringByIndex(slotindex_parza)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_parza) = value
        End Set
    End Property
    Public Property kunn2() As String
        Get
            Return ic.StringByIndex(slotindex_kunn2)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kunn2) = value
        End Set
    End Property
    Public Property lifnr() As String
        Get
            Return ic.StringByIndex(slotindex_lifnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_lifnr) = value
        End Set
    End Property
    Public Property pernr() As String
        Get
            Return ic.StringByIndex(slotindex_pernr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_pernr) = value
        End Set
    End Property
    Public Property parnr() As String
        Get
            Return ic.StringByIndex(slotindex_parnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_parnr) = value
        End Set
    End Property
    Public Property knref() As String
        Get
            Return ic.StringByIndex(slotindex_knref)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_knref) = value
        End Set
    End Property
    Public Property defpa() As String
        Get
            Return ic.StringByIndex(slotindex_defpa)
        End Get
        Set(ByVal value As String)
            ' As with every setter in this region, the value goes straight to ic.StringByIndex
            ' with no check of its length or content.
            ic.StringByIndex(slotindex_defpa) = value
        End Set
    End Property
#End Region

#Region "function to access allways slot objects"
    ''' <summary>
    ''' Builds a fresh S10_Slots_knvp around Me.ic on every call, so repeated calls return distinct
    ''' wrappers over the same ic. The wrapper holds no positions of its own and relies on the
    ''' Shared ones.
    ''' </summary>
    Public Function Slot() As S10_Slots_knvp
        Return New S10_Slots_knvp(Me.ic)
    End Function
#End Region

End Class
''' <summary>
''' Exposes each knvp column as a raw NormeLor.Slot for binding. It reads S10_knvp's Friend Shared
''' indices, so it only works within the same assembly and after Initialize_slotindex has run.
''' </summary>
Public Class S10_Slots_knvp
    ''' <summary>
    ''' Public and assignable, so each slot property takes its slot from whatever SmaragdObject this
    ''' field holds at the moment of the call.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
#Region "slots of table knvp"
    ''' <summary>
    ''' Each property returns ic.SlotByIndex at the position S10_knvp stored. Before resolution all
    ''' thirteen properties ask for position 0 and so return the same slot.
    ''' </summary>
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvp.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property kunnr() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvp.slotindex_kunnr)
        End Get
    End Property
    Public ReadOnly Property vkorg() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvp.slotindex_vkorg)
        End Get
    End Property
    Public ReadOnly Property vtweg() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvp.slotindex_vtweg)
        End Get
    End Property
    Public ReadOnly Property spart() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvp.slotindex_spart)
        End Get
    End Property
    Public ReadOnly Property parvw() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvp.slotindex_parvw)
        End Get
    End Property
    Public ReadOnly Property parza() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvp.slotindex_parza)
        End Get
    End Property
    Public ReadOnly Property kunn2() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvp.slotindex_kunn2)
        End Get
    End Property
    Public ReadOnly Property lifnr() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvp.slotindex_lifnr)
        End Get
    End Property
    Public ReadOnly Property pernr() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvp.slotindex_pernr)
        End Get
    End Property
    Public ReadOnly Property parnr() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvp.slotindex_parnr)
        End Get
    End Property
    Public ReadOnly Property knref() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvp.slotindex_knref)
        End Get
    End Property
    Public ReadOnly Property defpa() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvp.slotindex_defpa)
        End Get
    End Property
#End Region

End Class
