''' <summary>
''' Klasse til eksternt objekt: eqkt
''' </summary>
Public Class S10_eqkt
    Inherits NormeLor.Any

    ''' <summary>
    ''' Only tags the object with the class name "eqkt" on the inherited field. The indexes come
    ''' from Initialize_slotindex, which has to run before the properties are used.
    ''' </summary>
    Public Sub New()
        S10classname = "eqkt"
    End Sub

    ''' <summary>
    ''' These five Friend Shared fields are read by both S10_eqkt and S10_Slots_eqkt. Until they are
    ''' set, each holds the Integer default of 0.
    ''' </summary>
    Friend Shared slotindex_equnr As Integer
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_eqktx As Integer
    Friend Shared slotindex_kzltx As Integer
    Friend Shared slotindex_txasp As Integer
    ''' <summary>
    ''' Slots i objektet initialiseres
    ''' </summary>
    Public Sub Initialize_slotindex()
        ' The string passed to IndexByName is the slot's name in ic and must equal it exactly; the
        ' property name plays no part in the lookup.
        slotindex_equnr = ic.IndexByName("equnr")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_eqktx = ic.IndexByName("eqktx")
        slotindex_kzltx = ic.IndexByName("kzltx")
        slotindex_txasp = ic.IndexByName("txasp")

    End Sub


    ''' <summary>
    ''' Every property is a string view over ic: the getter returns ic.StringByIndex at the stored
    ''' index and the setter assigns to it, with no conversion in between.
    ''' </summary>
    Public Property equnr() As String
        Get
            Return ic.StringByIndex(slotindex_equnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_equnr) = value
        End Set
    End Property


    Public Property spras() As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property


    Public Property eqktx() As String
        Get
            Return ic.StringByIndex(slotindex_eqktx)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_eqktx) = value
        End Set
    End Property


    Public Property kzltx() As String
        Get
            Return ic.StringByIndex(slotindex_kzltx)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kzltx) = value
        End Set
    End Property


    Public Property txasp() As String
        Get
            Return ic.StringByIndex(slotindex_txasp)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_txasp) = value
        End Set
    End Property


    ''' <summary>
    ''' Returns a fresh slot wrapper sharing this object's ic, for callers that need the Slot
    ''' objects for equnr, spras, eqktx, kzltx and txasp rather than their string values.
    ''' </summary>
    Public Function Slot() As S10_Slots_eqkt
        Slot = New S10_Slots_eqkt(ic)
    End Function


End Class



''' <summary>
''' Klasse til slots: eqkt
''' </summary>
Public Class S10_Slots_eqkt
    ''' <summary>
    ''' Only a reference to the object is kept; the wrapper holds no index of its own.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property equnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eqkt.slotindex_equnr)
        End Get
    End Property


    Public ReadOnly Property spras As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eqkt.slotindex_spras)
        End Get
    End Property


    Public ReadOnly Property eqktx As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eqkt.slotindex_eqktx)
        End Get
    End Property


    Public ReadOnly Property kzltx As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eqkt.slotindex_kzltx)
        End Get
    End Property


    ''' <summary>
    ''' Because the index is read from S10_eqkt at each access, a slot taken before
    ''' Initialize_slotindex and one taken after can point at different positions.
    ''' </summary>
    Public ReadOnly Property txasp As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eqkt.slotindex_txasp)
        End Get
    End Property


End Class
