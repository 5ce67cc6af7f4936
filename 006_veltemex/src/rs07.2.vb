' Gives typed string access to the five slots of a NormeLor "rs07" object. The S10_Slots_rs07
' wrapper returns the NormeLor.Slot objects themselves rather than their values. Both classes use
' the Friend Shared indices that S10_rs07.Initialize_slotindex resolves by name, so that method
' has to run before either is used; until then each index is 0.
Imports NormeLor

Public Class S10_rs07
    Inherits NormeLor.Any


    Public Sub New()

        Me.S10classname = "rs07"

    End Sub

    ''' <summary>
    ''' All five slots are strings. The order of the lookups does not matter, since each statement
    ''' sets its own field independently.
    ''' </summary>
    Public Sub Initialize_slotindex()

        slotindex_stsma = ic.IndexByName("stsma")
        slotindex_stonr = ic.IndexByName("stonr")
        slotindex_estat = ic.IndexByName("estat")
        slotindex_txt04 = ic.IndexByName("txt04")
        slotindex_txt30 = ic.IndexByName("txt30")

    End Sub

    ''' <summary>
    ''' Systemstatus
    ''' </summary>
    Public Property stsma() As String
        Get
            Return ic.StringByIndex(slotindex_stsma)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_stsma) = value
        End Set
    End Property
    Friend Shared slotindex_stsma As Integer

    ''' <summary>
    ''' Statusgruppe
    ''' </summary>
    Public Property stonr() As String
        Get
            Return ic.StringByIndex(slotindex_stonr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_stonr) = value
        End Set
    End Property
    Friend Shared slotindex_stonr As Integer

    ''' <summary>
    ''' estat and txt30 have no summary but follow the same pattern of string access through a
    ''' shared index.
    ''' </summary>
    Public Property estat() As String
        Get
            Return ic.StringByIndex(slotindex_estat)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_estat) = value
        End Set
    End Property
    Friend Shared slotindex_estat As Integer

    ''' <summary>
    ''' Allgemeiner Status.
    ''' </summary>
    Public Property txt04() As String
        Get
            Return ic.StringByIndex(slotindex_txt04)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_txt04) = value
        End Set
    End Property
    Friend Shared slotindex_txt04 As Integer

    Public Property txt30() As String
        Get
            Return ic.StringByIndex(slotindex_txt30)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_txt30) = value
        End Set
    End Property
    Friend Shared slotindex_txt30 As Integer

    ''' <summary>
    ''' Builds a wrapper over this instance's ic for callers that need the Slot objects rather than
    ''' their string values.
    ''' </summary>
    Public Function Slot() As S10_Slots_rs07

        Slot = New S10_Slots_rs07(ic)

    End Function

End Class

''' <summary>
''' Slot access
''' </summary>
Public Class S10_Slots_rs07

    ' Object
    Public ic As NormeLor.SmaragdObject

    ''' <summary>
    ''' The passed object is kept as is, with no check for Nothing. A Nothing argument therefore
    ''' only fails when a property calls ic.SlotByIndex and the call raises a
    ''' NullReferenceException.
    ''' </summary>
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)

        ic = myic

    End Sub

    ''' <summary>
    ''' Systemstatus
    ''' </summary>
    Public ReadOnly Property stsma As NormeLor.Slot
        Get
            ' The index is read from S10_rs07's shared field at each access, which is why those
            ' fields are Friend. A wrapper created before Initialize_slotindex ran therefore picks
            ' up the resolved index once it has run.
            Return ic.SlotByIndex(S10_rs07.slotindex_stsma)
        End Get
    End Property

    ''' <summary>
    ''' Statusgruppe
    ''' </summary>
    Public ReadOnly Property stonr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs07.slotindex_stonr)
        End Get
    End Property

    Public ReadOnly Property estat As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs07.slotindex_estat)
        End Get
    End Property

    ''' <summary>
    ''' Allgemeiner Status.
    ''' </summary>
    Public ReadOnly Property txt04 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs07.slotindex_txt04)
        End Get
    End Property

    Public ReadOnly Property txt30 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs07.slotindex_txt30)
        End Get
    End Property


End Class
