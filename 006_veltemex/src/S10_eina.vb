''' <summary>
''' Klasse til eksternt objekt: eina
''' </summary>
Public Class S10_eina
    Inherits NormeLor.Any

    ''' <summary>
    ''' Sets only the inherited class name to "eina". The properties give meaningful results only
    ''' after Initialize_slotindex has filled the shared indexes.
    ''' </summary>
    Public Sub New()
        S10classname = "eina"
    End Sub

    ''' <summary>
    ''' One index per slot, shared by all eina instances. As Integer fields they start at 0, so
    ''' before initialization infnr through idnlf would all map to index 0.
    ''' </summary>
    Friend Shared slotindex_infnr As Integer
    Friend Shared slotindex_matnr As Integer
    Friend Shared slotindex_matkl As Integer
    Friend Shared slotindex_lifnr As Integer
    Friend Shared slotindex_idnlf As Integer
    ''' <summary>
    ''' Slots i objektet initialiseres
    ''' </summary>
    Public Sub Initialize_slotindex()
        ' The five names are looked up in ic one by one and must match the slot names exactly as
        ' written. Calling this again simply overwrites the stored indexes for every instance.
        slotindex_infnr = ic.IndexByName("infnr")
        slotindex_matnr = ic.IndexByName("matnr")
        slotindex_matkl = ic.IndexByName("matkl")
        slotindex_lifnr = ic.IndexByName("lifnr")
        slotindex_idnlf = ic.IndexByName("idnlf")

    End Sub


    ''' <summary>
    ''' The getters and setters keep no copy of the value; they read and write ic directly, so two
    ''' S10_eina objects holding the same ic see each other's changes.
    ''' </summary>
    Public Property infnr() As String
        Get
            Return ic.StringByIndex(slotindex_infnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_infnr) = value
        End Set
    End Property


    Public Property matnr() As String
        Get
            Return ic.StringByIndex(slotindex_matnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_matnr) = value
        End Set
    End Property


    Public Property matkl() As String
        Get
            Return ic.StringByIndex(slotindex_matkl)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_matkl) = value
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


    Public Property idnlf() As String
        Get
            Return ic.StringByIndex(slotindex_idnlf)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_idnlf) = value
        End Set
    End Property


    ''' <summary>
    ''' A new S10_Slots_eina is made on every call. It keeps only the reference to ic, so every
    ''' wrapper returned refers to the same data.
    ''' </summary>
    Public Function Slot() As S10_Slots_eina
        Slot = New S10_Slots_eina(ic)
    End Function


End Class



''' <summary>
''' Klasse til slots: eina
''' </summary>
Public Class S10_Slots_eina
    ''' <summary>
    ''' Set by the constructor. The wrapper reads S10_eina's shared indexes at each property access
    ''' rather than capturing them, so it follows a later Initialize_slotindex.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property infnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eina.slotindex_infnr)
        End Get
    End Property


    Public ReadOnly Property matnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eina.slotindex_matnr)
        End Get
    End Property


    Public ReadOnly Property matkl As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eina.slotindex_matkl)
        End Get
    End Property


    Public ReadOnly Property lifnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eina.slotindex_lifnr)
        End Get
    End Property


    ''' <summary>
    ''' Adding a slot means adding a shared index, its lookup in Initialize_slotindex, and a
    ''' property in both S10_eina and this class.
    ''' </summary>
    Public ReadOnly Property idnlf As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eina.slotindex_idnlf)
        End Get
    End Property


End Class
