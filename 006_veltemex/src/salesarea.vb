''' <summary>
''' Exposes seven string values of an object: three codes, a text value for each and an id.
''' Initialize_slotindex resolves each name once into shared fields. The getters, the setters and
''' the S10_Slots_salesarea wrapper returned by Slot all read those fields, so it has to run before
''' any of them. Values pass straight to and from the object with no checks or conversion.
''' </summary>
Public Class S10_salesarea
    Inherits NormeLor.Any
    Public Sub New()
        S10classname = "salesarea"
    End Sub
    Friend Shared slotindex_vkorg As Integer
    Friend Shared slotindex_vtweg As Integer
    Friend Shared slotindex_spart As Integer
    Friend Shared slotindex_vkorgtext As Integer
    Friend Shared slotindex_vtwegtext As Integer
    Friend Shared slotindex_sparttext As Integer
    Friend Shared slotindex_salesareaid As Integer
    ''' <summary>
    ''' The order of lookups does not matter because each name is resolved on its own. Whatever
    ''' IndexByName returns for a name is stored unchanged and later used as is.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_vkorg = ic.IndexByName("vkorg")
        slotindex_vtweg = ic.IndexByName("vtweg")
        slotindex_spart = ic.IndexByName("spart")
        slotindex_vkorgtext = ic.IndexByName("vkorgtext")
        slotindex_vtwegtext = ic.IndexByName("vtwegtext")
        slotindex_sparttext = ic.IndexByName("sparttext")
        slotindex_salesareaid = ic.IndexByName("salesareaid")
    End Sub
    ''' <summary>
    ''' The getter and setter share one index, so both address the same slot.
    ''' </summary>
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
    ''' <summary>
    ''' Nothing here links vkorg to vkorgtext. Each setter writes only its own slot, so keeping a
    ''' code and its text in step is left to the caller.
    ''' </summary>
    Public Property vkorgtext() As String
        Get
            Return ic.StringByIndex(slotindex_vkorgtext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vkorgtext) = value
        End Set
    End Property
    Public Property vtwegtext() As String
        Get
            Return ic.StringByIndex(slotindex_vtwegtext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vtwegtext) = value
        End Set
    End Property
    Public Property sparttext() As String
        Get
            Return ic.StringByIndex(slotindex_sparttext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_sparttext) = value
        End Set
    End Property
    Public Property salesareaid() As String
        Get
            Return ic.StringByIndex(slotindex_salesareaid)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_salesareaid) = value
        End Set
    End Property
    ''' <summary>
    ''' This returns a fresh wrapper over this instance's ic on every call.
    ''' </summary>
    Public Function [Slot]() As S10_Slots_salesarea
        Return New S10_Slots_salesarea(Me.ic)
    End Function
End Class
Public Class S10_Slots_salesarea
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        Me.ic = myic
    End Sub
    ''' <summary>
    ''' The wrapper hands back slot objects instead of strings, using the same shared indexes as
    ''' S10_salesarea.
    ''' </summary>
    Public ReadOnly Property vkorg() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_salesarea.slotindex_vkorg)
        End Get
    End Property
    Public ReadOnly Property vtweg() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_salesarea.slotindex_vtweg)
        End Get
    End Property
    Public ReadOnly Property spart() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_salesarea.slotindex_spart)
        End Get
    End Property
    Public ReadOnly Property vkorgtext() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_salesarea.slotindex_vkorgtext)
        End Get
    End Property
    Public ReadOnly Property vtwegtext() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_salesarea.slotindex_vtwegtext)
        End Get
    End Property
    Public ReadOnly Property sparttext() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_salesarea.slotindex_sparttext)
        End Get
    End Property
    Public ReadOnly Property salesareaid() As NormeLor.Slot
        Get
            ' Like the others, this uses S10_salesarea's shared index, so using it before
            ' initialization passes index 0.
            Return ic.SlotByIndex(S10_salesarea.slotindex_salesareaid)
        End Get
    End Property
End Class
