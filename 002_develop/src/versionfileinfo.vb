Option Strict Off

Imports System
Imports System.IO.Packaging

''' <summary>
''' Gives typed access to five fields of the wrapped ic, each read and written through a slot index.
''' The indexes are looked up by name and shared by every instance.
''' </summary>
Public Class S10_versionfileinfo
    Inherits Normelor.Any
    ''' <summary>
    ''' Shared Integers start at 0, so until Initialize_slotindex runs, every property here and in
    ''' S10_Slots_versionfileinfo addresses slot index 0.
    ''' </summary>
    Friend Shared slotindex_filename As Integer
    Friend Shared slotindex_creationdate1 As Integer
    Friend Shared slotindex_creationdate2 As Integer
    Friend Shared slotindex_length1 As Integer
    Friend Shared slotindex_length2 As Integer

    Sub New()
        S10classname = "versionfileinfo"
    End Sub

    Sub Initialize_slotindex()
        ' Each index comes from ic.IndexByName on the field's name. Because the fields are shared,
        ' one call sets the indexes for all instances at once.
        slotindex_filename = ic.IndexByName("filename")
        slotindex_creationdate1 = ic.IndexByName("creationdate1")
        slotindex_creationdate2 = ic.IndexByName("creationdate2")
        slotindex_length1 = ic.IndexByName("length1")
        slotindex_length2 = ic.IndexByName("length2")
    End Sub

    ''' <summary>
    ''' String fields pass through ic.StringByIndex unchanged in both directions; the length fields
    ''' use ic.IntegerByIndex.
    ''' </summary>
    Public Property filename() As String
        Get
            Return ic.StringByIndex(slotindex_filename)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_filename) = value
        End Set
    End Property

    Public Property creationdate1() As String
        Get
            Return ic.StringByIndex(slotindex_creationdate1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_creationdate1) = value
        End Set
    End Property

    Public Property creationdate2() As String
        Get
            Return ic.StringByIndex(slotindex_creationdate2)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_creationdate2) = value
        End Set
    End Property

    Public Property length1() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_length1)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_length1) = value
        End Set
    End Property

    Public Property length2() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_length2)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_length2) = value
        End Set
    End Property

    ''' <summary>
    ''' Returns a new wrapper over the same ic on each call, giving the slot objects themselves, for
    ''' display settings, rather than their values.
    ''' </summary>
    Function Slot() As S10_Slots_versionfileinfo
        Return New S10_Slots_versionfileinfo(ic)
    End Function

End Class

''' <summary>
''' Exposes the slot objects for the same five fields, using the shared indexes of
''' S10_versionfileinfo, so it also depends on Initialize_slotindex having run.
''' </summary>
Public Class S10_Slots_versionfileinfo
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    Public ReadOnly Property filename As NormeLor.slot
        Get
            Return ic.SlotByIndex(S10_versionfileinfo.slotindex_filename)
        End Get
    End Property

    Public ReadOnly Property creationdate1 As NormeLor.slot
        Get
            Return ic.SlotByIndex(S10_versionfileinfo.slotindex_creationdate1)
        End Get
    End Property

    Public ReadOnly Property creationdate2 As NormeLor.slot
        Get
            Return ic.SlotByIndex(S10_versionfileinfo.slotindex_creationdate2)
        End Get
    End Property

    Public ReadOnly Property length1 As NormeLor.slot
        Get
            Return ic.SlotByIndex(S10_versionfileinfo.slotindex_length1)
        End Get
    End Property

    Public ReadOnly Property length2 As NormeLor.slot
        Get
            Return ic.SlotByIndex(S10_versionfileinfo.slotindex_length2)
        End Get
    End Property

End Class
