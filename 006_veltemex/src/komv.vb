' Gives typed access to one komv row through ic. Most columns are String properties, while kbetr
' and kwert go through ic.DecimalByIndex as Decimal. It follows the same pattern as the knvp
' wrapper: Initialize_slotindex stores each column's position in Shared fields, the properties
' read and write by position, and Slot() returns a S10_Slots_komv that yields the columns as
' NormeLor.Slot objects. Initialize_slotindex must run before any property or slot is used.
Option Explicit On
Imports NormeLor
Imports System.Web.UI.WebControls
''' <summary>
''' A Class for working with the SAP table: komv
''' </summary>
Public Class S10_komv : Inherits Any
#Region "member variables"
#Enable Warning BC40008 ' Der Typ oder das Member ist veraltet.
    ''' <summary>
    ''' Shared across all S10_komv and S10_Slots_komv instances. Each starts at the Integer default
    ''' 0, so before Initialize_slotindex runs both mandt and vtext would address position 0.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_knumv As Integer
    Friend Shared slotindex_kposn As Integer
    Friend Shared slotindex_kschl As Integer
    Friend Shared slotindex_koein As Integer
    Friend Shared slotindex_kpein As Integer
    Friend Shared slotindex_kmein As Integer
    Friend Shared slotindex_kbetr As Integer
    Friend Shared slotindex_kwert As Integer
    Friend Shared slotindex_xkomv_waerk As Integer
    Friend Shared slotindex_vtext As Integer
#Enable Warning BC40008 ' Der Typ oder das Member ist veraltet.
#End Region

    ''' <summary>
    ''' Only names the table on the base class. Column positions stay unresolved until
    ''' Initialize_slotindex is called.
    ''' </summary>
    Public Sub New()
        MyBase.S10classname = "komv"
    End Sub
    ''' <summary>
    ''' Writes all eleven Shared positions from this instance's ic with one IndexByName call per
    ''' column. A later call on another instance replaces the positions that every instance uses.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_knumv = ic.IndexByName("knumv")
        slotindex_kposn = ic.IndexByName("kposn")
        slotindex_kschl = ic.IndexByName("kschl")
        slotindex_koein = ic.IndexByName("koein")
        slotindex_kpein = ic.IndexByName("kpein")
        slotindex_kmein = ic.IndexByName("kmein")
        slotindex_kbetr = ic.IndexByName("kbetr")
        slotindex_kwert = ic.IndexByName("kwert")
        slotindex_xkomv_waerk = ic.IndexByName("xkomv_waerk")
        slotindex_vtext = ic.IndexByName("vtext")
    End Sub

#Region "fields of table komv"
    ''' <summary>
    ''' String columns are read and written through ic.StringByIndex at the stored position. A value
    ''' set through one property is read back by its getter from that same position.
    ''' </summary>
    Public Property mandt() As String
        Get
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property
    Public Property knumv() As String
        Get
            Return ic.StringByIndex(slotindex_knumv)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_knumv) = value
        End Set
    End Property
    Public Property kposn() As String
        Get
            Return ic.StringByIndex(slotindex_kposn)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kposn) = value
        End Set
    End Property
    Public Property kschl() As String
        Get
            Return ic.StringByIndex(slotindex_kschl)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kschl) = value
        End Set
    End Property
    Public Property koein() As String
        Get
            Return ic.StringByIndex(slotindex_koein)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_koein) = value
        End Set
    End Property
    Public Property kpein() As String
        Get
            Return ic.StringByIndex(slotindex_kpein)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kpein) = value
        End Set
    End Property
    Public Property kmein() As String
        Get
            Return ic.StringByIndex(slotindex_kmein)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kmein) = value
        End Set
    End Property
    ''' <summary>
    ''' kbetr and kwert use DecimalByIndex instead of StringByIndex, so they return and accept
    ''' Decimal. Moving a column between the two kinds means changing both accessors of its
    ''' property.
    ''' </summary>
    Public Property kbetr() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_kbetr)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_kbetr) = value
        End Set
    End Property
    Public Property kwert() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_kwert)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_kwert) = value
        End Set
    End Property
    Public Property xkomv_waerk() As String
        Get
            Return ic.StringByIndex(slotindex_xkomv_waerk)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_xkomv_waerk) = value
        End Set
    End Property
    Public Property vtext() As String
        Get
            Return ic.StringByIndex(slotindex_vtext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vtext) = value
        End Set
    End Property
#End Region

#Region "function to access allways slot objects"
    ''' <summary>
    ''' Each call returns a new S10_Slots_komv over Me.ic and nothing is cached. Callers that read
    ''' several slots can keep one result instead of building a wrapper per access.
    ''' </summary>
    Public Function Slot() As S10_Slots_komv
        Return New S10_Slots_komv(Me.ic)
    End Function
#End Region

End Class
''' <summary>
''' Exposes each komv column as a raw NormeLor.Slot for binding. The indices come from S10_komv's
''' Friend Shared fields, so this class only works inside the same assembly and with the column
''' names resolved there.
''' </summary>
Public Class S10_Slots_komv
    ''' <summary>
    ''' Only the constructor sets this here, but it is Public. A caller can point the wrapper at
    ''' another SmaragdObject, and later slot reads will follow it.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
#Region "slots of table komv"
    ''' <summary>
    ''' Each read calls ic.SlotByIndex at the moment of access, so the Slot is not stored in this
    ''' wrapper. A change to ic or to the Shared positions shows up on the next read.
    ''' </summary>
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_komv.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property knumv() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_komv.slotindex_knumv)
        End Get
    End Property
    Public ReadOnly Property kposn() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_komv.slotindex_kposn)
        End Get
    End Property
    Public ReadOnly Property kschl() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_komv.slotindex_kschl)
        End Get
    End Property
    Public ReadOnly Property koein() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_komv.slotindex_koein)
        End Get
    End Property
    Public ReadOnly Property kpein() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_komv.slotindex_kpein)
        End Get
    End Property
    Public ReadOnly Property kmein() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_komv.slotindex_kmein)
        End Get
    End Property
    ''' <summary>
    ''' In this view kbetr and kwert come back as NormeLor.Slot like every other column, unlike
    ''' their Decimal properties in S10_komv.
    ''' </summary>
    Public ReadOnly Property kbetr() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_komv.slotindex_kbetr)
        End Get
    End Property
    Public ReadOnly Property kwert() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_komv.slotindex_kwert)
        End Get
    End Property
    Public ReadOnly Property xkomv_waerk() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_komv.slotindex_xkomv_waerk)
        End Get
    End Property
    Public ReadOnly Property vtext() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_komv.slotindex_vtext)
        End Get
    End Property
#End Region

End Class
