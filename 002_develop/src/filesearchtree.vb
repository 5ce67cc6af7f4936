' Wraps a filesearchtree node object. Its label, icon and path are strings, its status and level
' are integers, its active flag is a Boolean, and nodetree is a Folder. Values go straight through
' ic by index. S10_Slots_filesearchtree, from Slot(), hands out the Slot objects.
' Initialize_slotindex must resolve the shared indexes by name first.
Imports NormeLor

Public Class S10_filesearchtree
  Inherits NormeLor.Any

  Public Sub New()
    S10classname = "filesearchtree"
  End Sub

  ''' <summary>
  ''' Seven indexes shared by every instance. Each stays 0 until Initialize_slotindex assigns it.
  ''' </summary>
  Friend Shared slotindex_nodestatus As Integer
  Friend Shared slotindex_nodelabel As Integer
  Friend Shared slotindex_nodeactive As Integer
  Friend Shared slotindex_nodeicon As Integer
  Friend Shared slotindex_path As Integer
  Friend Shared slotindex_level As Integer
  Friend Shared slotindex_nodetree As Integer

  Public Sub Initialize_slotindex()
    slotindex_nodestatus = ic.IndexByName("nodestatus")
    slotindex_nodelabel = ic.IndexByName("nodelabel")
    slotindex_nodeactive = ic.IndexByName("nodeactive")
    slotindex_nodeicon = ic.IndexByName("nodeicon")
    slotindex_path = ic.IndexByName("path")
    slotindex_level = ic.IndexByName("level")
    slotindex_nodetree = ic.IndexByName("nodetree")
  End Sub

  ''' <summary>
  ''' nodestatus and level are plain integers. No range is checked here, so any Integer value is
  ''' stored as given.
  ''' </summary>
  Public Property nodestatus As Integer
    Get
      Return ic.IntegerByIndex(slotindex_nodestatus)
    End Get
    Set(value As Integer)
      ic.IntegerByIndex(slotindex_nodestatus) = value
    End Set
  End Property

  Public Property nodelabel As String
    Get
      Return ic.StringByIndex(slotindex_nodelabel)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_nodelabel) = value
    End Set
  End Property

  Public Property nodeactive As Boolean
    Get
      Return ic.BooleanByIndex(slotindex_nodeactive)
    End Get
    Set(value As Boolean)
      ic.BooleanByIndex(slotindex_nodeactive) = value
    End Set
  End Property

  Public Property nodeicon As String
    Get
      Return ic.StringByIndex(slotindex_nodeicon)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_nodeicon) = value
    End Set
  End Property

  Public Property path As String
    Get
      Return ic.StringByIndex(slotindex_path)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_path) = value
    End Set
  End Property

  Public Property level As Integer
    Get
      Return ic.IntegerByIndex(slotindex_level)
    End Get
    Set(value As Integer)
      ic.IntegerByIndex(slotindex_level) = value
    End Set
  End Property

  ''' <summary>
  ''' The only field without a setter. The Folder is fetched through FolderByIndex on every read, so
  ''' the reference cannot be reassigned through this property.
  ''' </summary>
  Public ReadOnly Property nodetree As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_nodetree)
    End Get
  End Property

  Public Function Slot() As S10_Slots_filesearchtree
    Return New S10_Slots_filesearchtree(ic)
  End Function

End Class

''' <summary>
''' Slot view over the same ic, using the indexes owned by S10_filesearchtree.
''' </summary>
Public Class S10_Slots_filesearchtree

  Public ic As NormeLor.SmaragdObject
  Public Sub New(myic As NormeLor.SmaragdObject)
    ic = myic
  End Sub

  Public ReadOnly Property nodestatus As Slot
    Get
      Return ic.SlotByIndex(S10_filesearchtree.slotindex_nodestatus)
    End Get
  End Property

  Public ReadOnly Property nodelabel As Slot
    Get
      Return ic.SlotByIndex(S10_filesearchtree.slotindex_nodelabel)
    End Get
  End Property

  Public ReadOnly Property nodeactive As Slot
    Get
      Return ic.SlotByIndex(S10_filesearchtree.slotindex_nodeactive)
    End Get
  End Property

  Public ReadOnly Property nodeicon As Slot
    Get
      Return ic.SlotByIndex(S10_filesearchtree.slotindex_nodeicon)
    End Get
  End Property

  Public ReadOnly Property path As Slot
    Get
      Return ic.SlotByIndex(S10_filesearchtree.slotindex_path)
    End Get
  End Property

  Public ReadOnly Property level As Slot
    Get
      Return ic.SlotByIndex(S10_filesearchtree.slotindex_level)
    End Get
  End Property

  Public ReadOnly Property nodetree As Slot
    Get
      Return ic.SlotByIndex(S10_filesearchtree.slotindex_nodetree)
    End Get
  End Property

End Class
