' Wraps a NormeLor object of the class named "launchpad" so its five slots can be read and written
' as typed properties. Initialize_slotindex looks up each slot name once and stores the position
' in a Shared field. Every accessor then passes that position to ic, so Initialize_slotindex must
' run before any property or Slot() call. S10_Slots_launchpad reuses the same Shared positions to
' return the Slot objects themselves rather than their values.
Imports NormeLor

Public Class S10_launchpad
    Inherits Any

    Sub New()
        MyBase.S10classname = "launchpad"
    End Sub

    ''' <summary>
    ''' These fields are Shared, so one resolved position serves every instance of this class. Until
    ''' Initialize_slotindex runs, each one holds 0 and every accessor would pass 0.
    ''' </summary>
    Friend Shared slotindex_change_level As Integer
    Friend Shared slotindex_rfcmessages As Integer
    Friend Shared slotindex_mytiles As Integer
    Friend Shared slotindex_current_kunnr As Integer
    Friend Shared slotindex_current_name1 As Integer


    Sub Initialize_slotindex()
        slotindex_change_level = ic.IndexByName("change_level")
        slotindex_rfcmessages = ic.IndexByName("rfcmessages")
        slotindex_mytiles = ic.IndexByName("mytiles")
        slotindex_current_kunnr = ic.IndexByName("current_kunnr")
        slotindex_current_name1 = ic.IndexByName("current_name1")
    End Sub


    Public Property change_level As Integer
        Get
            ' This is the only Integer field here; it is read and written through IntegerByIndex.
            Return ic.IntegerByIndex(slotindex_change_level)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_change_level) = value
        End Set
    End Property


    ''' <summary>
    ''' There is no setter, so this class can fetch the slot's Folder but never replace it.
    ''' </summary>
    Public ReadOnly Property rfcmessages As Folder
        Get
            Return ic.FolderByIndex(slotindex_rfcmessages)
        End Get
    End Property


    Public ReadOnly Property mytiles As Folder
        Get
            Return ic.FolderByIndex(slotindex_mytiles)
        End Get
    End Property


    Public Property current_kunnr As String
        Get
            Return ic.StringByIndex(slotindex_current_kunnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_current_kunnr) = value
        End Set
    End Property


    Public Property current_name1 As String
        Get
            Return ic.StringByIndex(slotindex_current_name1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_current_name1) = value
        End Set
    End Property


    ''' <summary>
    ''' The wrapper gets the ic held at this moment and uses the same Shared positions, so
    ''' Initialize_slotindex must already have run.
    ''' </summary>
    Function Slot() As S10_Slots_launchpad
        Return New S10_Slots_launchpad(ic)
    End Function
End Class
Public Class S10_Slots_launchpad
    Public ic As NormeLor.SmaragdObject
    Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub


    Public ReadOnly Property change_level As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_launchpad.slotindex_change_level)
        End Get
    End Property

    Public ReadOnly Property rfcmessages As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_launchpad.slotindex_rfcmessages)
        End Get
    End Property

    Public ReadOnly Property mytiles As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_launchpad.slotindex_mytiles)
        End Get
    End Property

    Public ReadOnly Property current_kunnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_launchpad.slotindex_current_kunnr)
        End Get
    End Property

    Public ReadOnly Property current_name1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_launchpad.slotindex_current_name1)
        End Get
    End Property
End Class
