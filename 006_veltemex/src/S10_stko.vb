Imports NormeLor
''' <summary>
''' Bill of material header (STKO), filled from CIS.BILL_OF_MATERIAL / CIS.EQUIPMENT_BOM rows;
''' matnr or equnr names the object the BOM belongs to.
''' </summary>
Public Class S10_stko
    Inherits NormeLor.Any
    ''' <summary>
    ''' The slot indexes are Shared, so one set serves every instance of the class;
    ''' Initialize_slotindex fills them, and until it runs each one keeps the Integer default 0,
    ''' making every property below address slot 0.
    ''' </summary>
    Friend Shared slotindex_stlnr As Integer 'Stückliste
    Friend Shared slotindex_stlal As Integer 'Alternative Stückliste
    Friend Shared slotindex_bmeng As Integer 'Basismenge
    Friend Shared slotindex_bmein As Integer 'Basismengeneinheit
    Friend Shared slotindex_stlan As Integer 'Stücklistenverwendung
    Friend Shared slotindex_stlan_text As Integer 'Text der Verwendung
    Friend Shared slotindex_bom_text As Integer 'Stücklistentext
    Friend Shared slotindex_alt_text As Integer 'Alternativtext
    Friend Shared slotindex_matnr As Integer 'Material
    Friend Shared slotindex_equnr As Integer 'Equipment
    ''' <summary>
    ''' The constructor only sets the inherited S10classname to "stko"; it does not fill the slot
    ''' indexes, so Initialize_slotindex must still be called before the properties are used.
    ''' </summary>
    Sub New()
        S10classname = "stko"
    End Sub
    ''' <summary>
    ''' Looks up each slot by its name through ic.IndexByName and stores the position in the shared
    ''' field; since the fields are shared, a call on any instance sets them for all instances, and
    ''' a later call overwrites them.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_stlnr = ic.IndexByName("stlnr")
        slotindex_stlal = ic.IndexByName("stlal")
        slotindex_bmeng = ic.IndexByName("bmeng")
        slotindex_bmein = ic.IndexByName("bmein")
        slotindex_stlan = ic.IndexByName("stlan")
        slotindex_stlan_text = ic.IndexByName("stlan_text")
        slotindex_bom_text = ic.IndexByName("bom_text")
        slotindex_alt_text = ic.IndexByName("alt_text")
        slotindex_matnr = ic.IndexByName("matnr")
        slotindex_equnr = ic.IndexByName("equnr")
    End Sub
    ''' <summary>
    ''' Each property reads and writes its slot through ic at the stored index, with no conversion
    ''' or check, so its value is whatever the slot holds.
    ''' </summary>
    Public Property stlnr() As String
        Get
            Return ic.StringByIndex(slotindex_stlnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_stlnr) = value
        End Set
    End Property
    Public Property stlal() As String
        Get
            Return ic.StringByIndex(slotindex_stlal)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_stlal) = value
        End Set
    End Property
    ''' <summary>
    ''' bmeng is the only Decimal property here; it goes through ic.DecimalByIndex instead of
    ''' ic.StringByIndex.
    ''' </summary>
    Public Property bmeng() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_bmeng)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_bmeng) = value
        End Set
    End Property
    Public Property bmein() As String
        Get
            Return ic.StringByIndex(slotindex_bmein)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bmein) = value
        End Set
    End Property
    Public Property stlan() As String
        Get
            Return ic.StringByIndex(slotindex_stlan)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_stlan) = value
        End Set
    End Property
    Public Property stlan_text() As String
        Get
            Return ic.StringByIndex(slotindex_stlan_text)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_stlan_text) = value
        End Set
    End Property
    Public Property bom_text() As String
        Get
            Return ic.StringByIndex(slotindex_bom_text)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bom_text) = value
        End Set
    End Property
    Public Property alt_text() As String
        Get
            Return ic.StringByIndex(slotindex_alt_text)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_alt_text) = value
        End Set
    End Property
    ''' <summary>
    ''' matnr and equnr are separate slots; nothing here sets one from the other or requires either
    ''' of them to be filled.
    ''' </summary>
    Public Property matnr() As String
        Get
            Return ic.StringByIndex(slotindex_matnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_matnr) = value
        End Set
    End Property
    Public Property equnr() As String
        Get
            Return ic.StringByIndex(slotindex_equnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_equnr) = value
        End Set
    End Property
End Class
