' Wraps a filesearch object holding a folder name, a file name and a Folder. S10_Slots_filesearch,
' from Slot(), exposes the Slot objects, and both rely on Initialize_slotindex having set the
' shared indexes.
Imports NormeLor

Public Class S10_filesearch
  Inherits NormeLor.Any

  Public Sub New()
    S10classname = "filesearch"
  End Sub

  Friend Shared slotindex_foldername As Integer
  Friend Shared slotindex_filename As Integer
  Friend Shared slotindex_fstree As Integer

  ''' <summary>
  ''' Must run before any property below, because the shared indexes start at 0.
  ''' </summary>
  Public Sub Initialize_slotindex()
    slotindex_foldername = ic.IndexByName("foldername")
    slotindex_filename = ic.IndexByName("filename")
    slotindex_fstree = ic.IndexByName("fstree")
  End Sub

  Public Property foldername As String
    Get
      Return ic.StringByIndex(slotindex_foldername)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_foldername) = value
    End Set
  End Property

  Public Property filename As String
    Get
      Return ic.StringByIndex(slotindex_filename)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_filename) = value
    End Set
  End Property

  ''' <summary>
  ''' Read-only: the Folder comes from FolderByIndex, and there is no setter, so this wrapper cannot
  ''' replace the folder reference.
  ''' </summary>
  Public ReadOnly Property fstree As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_fstree)
    End Get
  End Property

  Public Function Slot() As S10_Slots_filesearch
    Return New S10_Slots_filesearch(ic)
  End Function

End Class

Public Class S10_Slots_filesearch

  Public ic As NormeLor.SmaragdObject
  Public Sub New(myic As NormeLor.SmaragdObject)
    ic = myic
  End Sub

  Public ReadOnly Property foldername As Slot
    Get
      Return ic.SlotByIndex(S10_filesearch.slotindex_foldername)
    End Get
  End Property

  Public ReadOnly Property filename As Slot
    Get
      Return ic.SlotByIndex(S10_filesearch.slotindex_filename)
    End Get
  End Property

  Public ReadOnly Property fstree As Slot
    Get
      Return ic.SlotByIndex(S10_filesearch.slotindex_fstree)
    End Get
  End Property

End Class
