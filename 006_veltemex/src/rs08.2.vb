' Carries four search parameters on a NormeLor "rs08" object: a search string, a search type and
' two dates. It offers typed properties plus an S10_Slots_rs08 wrapper that hands out the
' underlying Slot objects. Both read the Friend Shared indices that S10_rs08.Initialize_slotindex
' sets by name, so that call has to come before any use; without it each index stays 0.
Imports NormeLor

''' <summary>
''' Suchparameter Interface zwischen Mobile Ansicht und Search Module
''' </summary>
Public Class S10_rs08
    Inherits NormeLor.Any


    Public Sub New()

        Me.S10classname = "rs08"

    End Sub

    ''' <summary>
    ''' The two date slots are read through DateByIndex and the other two through StringByIndex, so
    ''' the field types here must match the property types below.
    ''' </summary>
    Public Sub Initialize_slotindex()

        slotindex_searchstring = ic.IndexByName("searchstring")
        slotindex_searchtype = ic.IndexByName("searchtype")
        slotindex_date1 = ic.IndexByName("date1")
        slotindex_date2 = ic.IndexByName("date2")

    End Sub

    ''' <summary>
    ''' Input in Suchfeld
    ''' </summary>
    Public Property searchstring() As String
        Get
            Return ic.StringByIndex(slotindex_searchstring)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_searchstring) = value
        End Set
    End Property
    Friend Shared slotindex_searchstring As Integer

    ''' <summary>
    ''' Suchtyp - erp_calibration, erp_order ...
    ''' </summary>
    Public Property searchtype() As String
        Get
            Return ic.StringByIndex(slotindex_searchtype)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_searchtype) = value
        End Set
    End Property
    Friend Shared slotindex_searchtype As Integer

    ''' <summary>
    ''' Zeitraum Von
    ''' </summary>
    Public Property date1() As Date
        Get
            ' date1 and date2 are independent slots. Nothing here checks that date1 is not later
            ' than date2, so a range entered in reverse is stored as given.
            Return ic.DateByIndex(slotindex_date1)
        End Get
        Set(ByVal value As Date)
            ic.DateByIndex(slotindex_date1) = value
        End Set
    End Property
    Friend Shared slotindex_date1 As Integer

    ''' <summary>
    ''' Zeitraum Bis
    ''' </summary>
    Public Property date2() As Date
        Get
            Return ic.DateByIndex(slotindex_date2)
        End Get
        Set(ByVal value As Date)
            ic.DateByIndex(slotindex_date2) = value
        End Set
    End Property
    Friend Shared slotindex_date2 As Integer

    Public Function Slot() As S10_Slots_rs08

        Slot = New S10_Slots_rs08(ic)

    End Function

End Class

''' <summary>
''' Slot access
''' </summary>
Public Class S10_Slots_rs08

    ' Object
    Public ic As NormeLor.SmaragdObject

    ''' <summary>
    ''' The wrapper keeps no indices of its own. Each property reads S10_rs08's shared fields at the
    ''' moment it is accessed.
    ''' </summary>
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)

        ic = myic

    End Sub

    ''' <summary>
    ''' Input in Suchfeld
    ''' </summary>
    Public ReadOnly Property searchstring As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs08.slotindex_searchstring)
        End Get
    End Property

    ''' <summary>
    ''' Suchtyp - erp_calibration, erp_order ...
    ''' </summary>
    Public ReadOnly Property searchtype As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs08.slotindex_searchtype)
        End Get
    End Property

    ''' <summary>
    ''' Zeitraum Von
    ''' </summary>
    Public ReadOnly Property date1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs08.slotindex_date1)
        End Get
    End Property

    ''' <summary>
    ''' Zeitraum Bis
    ''' </summary>
    Public ReadOnly Property date2 As NormeLor.Slot
        Get
            ' Before Initialize_slotindex has run, this passes index 0, just as the other three
            ' wrapper properties do.
            Return ic.SlotByIndex(S10_rs08.slotindex_date2)
        End Get
    End Property


End Class
