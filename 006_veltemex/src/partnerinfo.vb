''' <summary>
''' Gives typed access to the eight partner fields of the inherited `ic` object, from "parvw"
''' through "city1", by reading and writing them as strings at slot positions.
''' `Initialize_slotindex` looks up each field name once and stores its index in shared fields. The
''' string properties and the `S10_Slots_partnerinfo` companion both read those indices. It
''' therefore has to run before any property or slot accessor is used.
''' </summary>
Public Class S10_partnerinfo
    Inherits NormeLor.Any 'Erforderliche Klassendeklaration.

    Public Sub New()
        MyBase.S10classname = "partnerinfo"
    End Sub
    ''' <summary>
    ''' Shared Integer fields start at 0, so until `Initialize_slotindex` runs every accessor here
    ''' and in `S10_Slots_partnerinfo` addresses index 0 rather than its own field.
    ''' </summary>
    Friend Shared slotindex_parvw As Integer
    Friend Shared slotindex_parvw_text As Integer
    Friend Shared slotindex_partner As Integer
    Friend Shared slotindex_partner_ext As Integer
    Friend Shared slotindex_name1 As Integer
    Friend Shared slotindex_street As Integer
    Friend Shared slotindex_post_code1 As Integer
    Friend Shared slotindex_city1 As Integer
    ''' <summary>
    ''' Although it is an instance method, it writes shared fields. The indices found on this
    ''' instance's `ic` are then used by every instance, which assumes all of them expose the same
    ''' field layout. Calling it again overwrites the stored indices.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_parvw = ic.IndexByName("parvw")
        slotindex_parvw_text = ic.IndexByName("parvw_text")
        slotindex_partner = ic.IndexByName("partner")
        slotindex_partner_ext = ic.IndexByName("partner_ext")
        slotindex_name1 = ic.IndexByName("name1")
        slotindex_street = ic.IndexByName("street")
        slotindex_post_code1 = ic.IndexByName("post_code1")
        slotindex_city1 = ic.IndexByName("city1")
    End Sub
    ''' <summary>
    ''' Each property below follows one pattern. It reads or writes the value at its cached index
    ''' through `ic.StringByIndex`, so it acts directly on the underlying object.
    ''' </summary>
    Property parvw() As String
        Get
            Return ic.StringByIndex(slotindex_parvw)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_parvw) = value
        End Set
    End Property
    Property parvw_text() As String
        Get
            Return ic.StringByIndex(slotindex_parvw_text)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_parvw_text) = value
        End Set
    End Property
    Property partner() As String
        Get
            Return ic.StringByIndex(slotindex_partner)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_partner) = value
        End Set
    End Property
    Property partner_ext() As String
        Get
            Return ic.StringByIndex(slotindex_partner_ext)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_partner_ext) = value
        End Set
    End Property
    Property name1() As String
        Get
            Return ic.StringByIndex(slotindex_name1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_name1) = value
        End Set
    End Property
    Property street() As String
        Get
            Return ic.StringByIndex(slotindex_street)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_street) = value
        End Set
    End Property
    Property post_code1() As String
        Get
            Return ic.StringByIndex(slotindex_post_code1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_post_code1) = value
        End Set
    End Property
    Property city1() As String
        Get
            Return ic.StringByIndex(slotindex_city1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_city1) = value
        End Set
    End Property
    ''' <summary>
    ''' Builds a new `S10_Slots_partnerinfo` around this instance's `ic` on each call. Callers get
    ''' `Slot` objects for the same fields rather than their string values.
    ''' </summary>
    Overloads Function Slot() As S10_Slots_partnerinfo
        Return New S10_Slots_partnerinfo(Me.ic)
    End Function
End Class
''' <summary>
''' Companion view that exposes each field as a `NormeLor.Slot`. It uses the indices cached on
''' `S10_partnerinfo`, not indices of its own.
''' </summary>
Public Class S10_Slots_partnerinfo
    ''' <summary>
    ''' Public and reassignable, so the slots returned always come from whichever object is held
    ''' here at the moment of access.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    Public Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    ''' <summary>
    ''' Each getter fetches the slot anew from `ic` on every access, with no cache in this class.
    ''' </summary>
    ReadOnly Property parvw() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_partnerinfo.slotindex_parvw)
        End Get
    End Property
    ReadOnly Property parvw_text() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_partnerinfo.slotindex_parvw_text)
        End Get
    End Property
    ReadOnly Property partner() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_partnerinfo.slotindex_partner)
        End Get
    End Property
    ReadOnly Property partner_ext() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_partnerinfo.slotindex_partner_ext)
        End Get
    End Property
    ReadOnly Property name1() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_partnerinfo.slotindex_name1)
        End Get
    End Property
    ReadOnly Property street() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_partnerinfo.slotindex_street)
        End Get
    End Property
    ReadOnly Property post_code1() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_partnerinfo.slotindex_post_code1)
        End Get
    End Property
    ReadOnly Property city1() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_partnerinfo.slotindex_city1)
        End Get
    End Property
End Class
