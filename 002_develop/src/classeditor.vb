' Gives typed access to the fields of a classeditor object held in ic. All eight fields are
' strings, read and written through StringByIndex. S10_Slots_classeditor, returned by Slot(),
' exposes the matching Slot objects. Both classes depend on the shared indexes that
' Initialize_slotindex resolves by name, so that call has to happen before any property is
' touched.
Imports NormeLor

Public Class S10_classeditor
  Inherits NormeLor.Any

  Public Sub New()
    S10classname = "classeditor"
  End Sub

  ''' <summary>
  ''' One index per field, shared across all instances and visible to S10_Slots_classeditor. Each
  ''' stays 0 until Initialize_slotindex assigns it.
  ''' </summary>
  Friend Shared slotindex_foldername As Integer
  Friend Shared slotindex_filename As Integer
  Friend Shared slotindex_name As Integer
  Friend Shared slotindex_project As Integer
  Friend Shared slotindex_newname As Integer
  Friend Shared slotindex_newproject As Integer
  Friend Shared slotindex_tabid As Integer
  Friend Shared slotindex_source As Integer

  ''' <summary>
  ''' Resolves each field name against this instance's ic. A repeated call simply overwrites the
  ''' shared indexes with whatever the latest ic reports.
  ''' </summary>
  Public Sub Initialize_slotindex()
    slotindex_foldername = ic.IndexByName("foldername")
    slotindex_filename = ic.IndexByName("filename")
    slotindex_name = ic.IndexByName("name")
    slotindex_project = ic.IndexByName("project")
    slotindex_newname = ic.IndexByName("newname")
    slotindex_newproject = ic.IndexByName("newproject")
    slotindex_tabid = ic.IndexByName("tabid")
    slotindex_source = ic.IndexByName("source")
  End Sub

  ''' <summary>
  ''' Each property is a direct pass-through to ic, so reading one right after setting it returns
  ''' the stored value, with no copy kept in this class.
  ''' </summary>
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

  Public Property name As String
    Get
      Return ic.StringByIndex(slotindex_name)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_name) = value
    End Set
  End Property

  Public Property project As String
    Get
      Return ic.StringByIndex(slotindex_project)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_project) = value
    End Set
  End Property

  ''' <summary>
  ''' newname and newproject are separate slots from name and project. Setting one pair leaves the
  ''' other pair unchanged.
  ''' </summary>
  Public Property newname As String
    Get
      Return ic.StringByIndex(slotindex_newname)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_newname) = value
    End Set
  End Property

  Public Property newproject As String
    Get
      Return ic.StringByIndex(slotindex_newproject)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_newproject) = value
    End Set
  End Property

  Public Property tabid As String
    Get
      Return ic.StringByIndex(slotindex_tabid)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_tabid) = value
    End Set
  End Property

  Public Property source As String
    Get
      Return ic.StringByIndex(slotindex_source)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_source) = value
    End Set
  End Property

  ''' <summary>
  ''' Returns a fresh wrapper over the same ic on every call.
  ''' </summary>
  Public Function Slot() As S10_Slots_classeditor
    Return New S10_Slots_classeditor(ic)
  End Function

End Class

''' <summary>
''' Exposes the classeditor fields as Slot objects, looked up with the indexes held by
''' S10_classeditor.
''' </summary>
Public Class S10_Slots_classeditor

  Public ic As NormeLor.SmaragdObject
  Public Sub New(myic As NormeLor.SmaragdObject)
    ic = myic
  End Sub

  Public ReadOnly Property foldername As Slot
    Get
      Return ic.SlotByIndex(S10_classeditor.slotindex_foldername)
    End Get
  End Property

  Public ReadOnly Property filename As Slot
    Get
      Return ic.SlotByIndex(S10_classeditor.slotindex_filename)
    End Get
  End Property

  Public ReadOnly Property name As Slot
    Get
      Return ic.SlotByIndex(S10_classeditor.slotindex_name)
    End Get
  End Property

  Public ReadOnly Property project As Slot
    Get
      Return ic.SlotByIndex(S10_classeditor.slotindex_project)
    End Get
  End Property

  Public ReadOnly Property newname As Slot
    Get
      Return ic.SlotByIndex(S10_classeditor.slotindex_newname)
    End Get
  End Property

  Public ReadOnly Property newproject As Slot
    Get
      Return ic.SlotByIndex(S10_classeditor.slotindex_newproject)
    End Get
  End Property

  Public ReadOnly Property tabid As Slot
    Get
      Return ic.SlotByIndex(S10_classeditor.slotindex_tabid)
    End Get
  End Property

  Public ReadOnly Property source As Slot
    Get
      Return ic.SlotByIndex(S10_classeditor.slotindex_source)
    End Get
  End Property

End Class
