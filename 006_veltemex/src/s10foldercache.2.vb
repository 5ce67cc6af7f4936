''' <summary>
''' Gives typed access to four string values of an object by slot position rather than by name.
''' Initialize_slotindex looks each position up once and stores it in shared fields. The typed
''' properties and the companion S10_Slots_s10foldercache class both read those fields, so it must
''' run before either is used. The folderkey and thisfolderkey pairs are handled the same way; the
''' code treats them no differently.
''' </summary>
Public Class S10_s10foldercache
    Inherits NormeLor.Any
    Public Sub New()
        ' The constructor only records the class name string. Slot positions are not resolved
        ' here, so a new instance sees the shared indexes at their Integer default of 0 unless
        ' some instance already ran Initialize_slotindex.
        S10classname = "s10foldercache"
    End Sub
    ''' <summary>
    ''' These are shared by all instances and Friend so the Slots class in this assembly can read
    ''' them. One call to Initialize_slotindex on any instance sets them for every instance.
    ''' </summary>
    Friend Shared slotindex_folderkey As Integer
    Friend Shared slotindex_folderstream As Integer
    Friend Shared slotindex_thisfolderkey As Integer
    Friend Shared slotindex_thisfolderstream As Integer
    Public Sub Initialize_slotindex()
        ' Each later call overwrites these with the positions that instance's ic reports, so the
        ' last instance initialized decides the positions every instance uses.
        slotindex_folderkey = ic.IndexByName("folderkey")
        slotindex_folderstream = ic.IndexByName("folderstream")
        slotindex_thisfolderkey = ic.IndexByName("thisfolderkey")
        slotindex_thisfolderstream = ic.IndexByName("thisfolderstream")
    End Sub
    Public Property folderkey() As String
        Get
            Return ic.StringByIndex(slotindex_folderkey)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_folderkey) = value
        End Set
    End Property
    Public Property folderstream() As String
        Get
            Return ic.StringByIndex(slotindex_folderstream)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_folderstream) = value
        End Set
    End Property
    Public Property thisfolderkey() As String
        Get
            Return ic.StringByIndex(slotindex_thisfolderkey)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_thisfolderkey) = value
        End Set
    End Property
    Public Property thisfolderstream() As String
        Get
            Return ic.StringByIndex(slotindex_thisfolderstream)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_thisfolderstream) = value
        End Set
    End Property
    ''' <summary>
    ''' Every call passes this instance's ic to a new wrapper; nothing is cached.
    ''' </summary>
    Public Function [Slot]() As S10_Slots_s10foldercache
        Return New S10_Slots_s10foldercache(Me.ic)
    End Function
End Class
Public Class S10_Slots_s10foldercache
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        Me.ic = myic
    End Sub
    Public ReadOnly Property folderkey() As NormeLor.Slot
        Get
            ' This reads the shared index from S10_s10foldercache at call time, so the result
            ' depends on that class having been initialized first.
            Return ic.SlotByIndex(S10_s10foldercache.slotindex_folderkey)
        End Get
    End Property
    Public ReadOnly Property folderstream() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_s10foldercache.slotindex_folderstream)
        End Get
    End Property
    Public ReadOnly Property thisfolderkey() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_s10foldercache.slotindex_thisfolderkey)
        End Get
    End Property
    Public ReadOnly Property thisfolderstream() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_s10foldercache.slotindex_thisfolderstream)
        End Get
    End Property
End Class
