' Follows the same pattern for a "qpgt" record. Initialize_slotindex caches each field's position
' from ic in shared integers, and the properties read and write ic by those positions. Slot()
' returns an S10_Slots_qpgt that uses the same positions to hand back Slot objects.
' Initialize_slotindex must run on some instance before the properties or the wrapper are used.
Imports NormeLor

Public Class S10_qpgt
    Inherits NormeLor.Any

    Sub New()
        MyBase.S10classname = "qpgt"
    End Sub

    ''' <summary>
    ''' These positions are shared across all S10_qpgt instances and are read by S10_Slots_qpgt;
    ''' each is 0 until Initialize_slotindex runs. The first field is looked up as "mandant" here,
    ''' where S10_qpct uses "mandt", so the string passed to IndexByName is what decides the field.
    ''' </summary>
    Friend Shared slotindex_mandant As Integer
    Friend Shared slotindex_katalogart As Integer
    Friend Shared slotindex_codegruppe As Integer
    Friend Shared slotindex_sprache As Integer
    Friend Shared slotindex_kurztext As Integer
    Friend Shared slotindex_ltextv As Integer
    Friend Shared slotindex_inaktiv As Integer


    ''' <summary>
    ''' Calling this again overwrites the positions for every instance at once, since they are
    ''' Shared.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandant = ic.IndexByName("mandant")
        slotindex_katalogart = ic.IndexByName("katalogart")
        slotindex_codegruppe = ic.IndexByName("codegruppe")
        slotindex_sprache = ic.IndexByName("sprache")
        slotindex_kurztext = ic.IndexByName("kurztext")
        slotindex_ltextv = ic.IndexByName("ltextv")
        slotindex_inaktiv = ic.IndexByName("inaktiv")
    End Sub

    ''' <summary>
    ''' All seven properties here are strings; none converts or validates its value before passing
    ''' it to StringByIndex.
    ''' </summary>
    Public Property mandant() As String
        Get
            Return ic.StringByIndex(slotindex_mandant)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_mandant) = value
        End Set
    End Property
    Public Property katalogart() As String
        Get
            Return ic.StringByIndex(slotindex_katalogart)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_katalogart) = value
        End Set
    End Property
    Public Property codegruppe() As String
        Get
            Return ic.StringByIndex(slotindex_codegruppe)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_codegruppe) = value
        End Set
    End Property
    Public Property sprache() As String
        Get
            Return ic.StringByIndex(slotindex_sprache)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_sprache) = value
        End Set
    End Property
    Public Property kurztext() As String
        Get
            Return ic.StringByIndex(slotindex_kurztext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kurztext) = value
        End Set
    End Property
    Public Property ltextv() As String
        Get
            Return ic.StringByIndex(slotindex_ltextv)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ltextv) = value
        End Set
    End Property
    Public Property inaktiv() As String
        Get
            Return ic.StringByIndex(slotindex_inaktiv)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_inaktiv) = value
        End Set
    End Property

    ''' <summary>
    ''' Returns a fresh wrapper over this object's ic on each call.
    ''' </summary>
    Public Function Slot() As S10_Slots_qpgt
        Return New S10_Slots_qpgt(ic)
    End Function
End Class

''' <summary>
''' Gives read-only Slot access to the qpgt fields, indexed by S10_qpgt's shared positions rather
''' than by any lookup of its own.
''' </summary>
Public Class S10_Slots_qpgt
    Public ic As NormeLor.SmaragdObject

    Public Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary>
    ''' Each get indexes ic anew, so the wrapper caches nothing besides ic.
    ''' </summary>
    Public ReadOnly Property mandant() As Slot
        Get
            Return ic.SlotByIndex(S10_qpgt.slotindex_mandant)
        End Get
    End Property
    Public ReadOnly Property katalogart() As Slot
        Get
            Return ic.SlotByIndex(S10_qpgt.slotindex_katalogart)
        End Get
    End Property
    Public ReadOnly Property codegruppe() As Slot
        Get
            Return ic.SlotByIndex(S10_qpgt.slotindex_codegruppe)
        End Get
    End Property
    Public ReadOnly Property sprache() As Slot
        Get
            Return ic.SlotByIndex(S10_qpgt.slotindex_sprache)
        End Get
    End Property
    Public ReadOnly Property kurztext() As Slot
        Get
            Return ic.SlotByIndex(S10_qpgt.slotindex_kurztext)
        End Get
    End Property
    Public ReadOnly Property ltextv() As Slot
        Get
            Return ic.SlotByIndex(S10_qpgt.slotindex_ltextv)
        End Get
    End Property
    Public ReadOnly Property inaktiv() As Slot
        Get
            Return ic.SlotByIndex(S10_qpgt.slotindex_inaktiv)
        End Get
    End Property
End Class
