''' <summary>
''' Wraps an object with six string values that are read and written by slot position.
''' Initialize_slotindex fills six shared fields with those positions. The typed properties and the
''' S10_Slots_schedule wrapper from Slot both depend on those fields, so it has to run first. Every
''' value is a String, and nothing here parses, formats or checks it.
''' </summary>
Public Class S10_schedule
    Inherits NormeLor.Any
    Public Sub New()
        S10classname = "schedule"
    End Sub
    Friend Shared slotindex_etdat As Integer
    Friend Shared slotindex_wmeng As Integer
    Friend Shared slotindex_bmeng As Integer
    Friend Shared slotindex_vrkme As Integer
    Friend Shared slotindex_ettyp As Integer
    Friend Shared slotindex_vrkme2 As Integer
    ''' <summary>
    ''' These are shared fields: a call on any instance sets the positions for all instances, and a
    ''' later call replaces them.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_etdat = ic.IndexByName("etdat")
        slotindex_wmeng = ic.IndexByName("wmeng")
        slotindex_bmeng = ic.IndexByName("bmeng")
        slotindex_vrkme = ic.IndexByName("vrkme")
        slotindex_ettyp = ic.IndexByName("ettyp")
        slotindex_vrkme2 = ic.IndexByName("vrkme2")
    End Sub
    Public Property etdat() As String
        Get
            Return ic.StringByIndex(slotindex_etdat)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_etdat) = value
        End Set
    End Property
    ''' <summary>
    ''' wmeng and bmeng are separate slots. Setting one leaves the other untouched because each
    ''' setter writes only its own index.
    ''' </summary>
    Public Property wmeng() As String
        Get
            Return ic.StringByIndex(slotindex_wmeng)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_wmeng) = value
        End Set
    End Property
    Public Property bmeng() As String
        Get
            Return ic.StringByIndex(slotindex_bmeng)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bmeng) = value
        End Set
    End Property
    Public Property vrkme() As String
        Get
            Return ic.StringByIndex(slotindex_vrkme)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vrkme) = value
        End Set
    End Property
    Public Property ettyp() As String
        Get
            Return ic.StringByIndex(slotindex_ettyp)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ettyp) = value
        End Set
    End Property
    ''' <summary>
    ''' vrkme2 has its own index, separate from vrkme, and this class does not copy values between
    ''' them.
    ''' </summary>
    Public Property vrkme2() As String
        Get
            Return ic.StringByIndex(slotindex_vrkme2)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vrkme2) = value
        End Set
    End Property
    ''' <summary>
    ''' This creates a new wrapper per call that shares this instance's ic.
    ''' </summary>
    Public Function [Slot]() As S10_Slots_schedule
        Return New S10_Slots_schedule(Me.ic)
    End Function
End Class
Public Class S10_Slots_schedule
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        Me.ic = myic
    End Sub
    Public ReadOnly Property etdat() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_schedule.slotindex_etdat)
        End Get
    End Property
    Public ReadOnly Property wmeng() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_schedule.slotindex_wmeng)
        End Get
    End Property
    Public ReadOnly Property bmeng() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_schedule.slotindex_bmeng)
        End Get
    End Property
    Public ReadOnly Property vrkme() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_schedule.slotindex_vrkme)
        End Get
    End Property
    Public ReadOnly Property ettyp() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_schedule.slotindex_ettyp)
        End Get
    End Property
    ''' <summary>
    ''' Like the rest, the wrapper's last property reads the shared index at each call rather than
    ''' keeping its own copy.
    ''' </summary>
    Public ReadOnly Property vrkme2() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_schedule.slotindex_vrkme2)
        End Get
    End Property
End Class
