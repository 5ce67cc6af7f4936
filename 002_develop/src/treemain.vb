' Gives typed access to a treemain object's node slots: status, label, active flag, icon, object
' type, level, folder name and class name, plus the nodetree folder. Initialize_slotindex resolves
' each slot name once into Shared positions. The properties here and the S10_Slots_treemain
' wrapper from Slot() then address ic only by those positions. Until it runs, every position is 0.
Imports NormeLor

Public Class S10_treemain : Inherits Any
    Sub New()
        S10classname = "treemain"
    End Sub
    ''' <summary>
    ''' Shared by every treemain instance and readable by the wrapper class. A second initialization
    ''' from any instance replaces them for all instances.
    ''' </summary>
    Friend Shared slotindex_nodestatus As integer
    Friend Shared slotindex_nodelabel As integer
    Friend Shared slotindex_nodeactive As integer
    Friend Shared slotindex_nodeicon As integer
    Friend Shared slotindex_objtype As integer
    Friend Shared slotindex_level As integer
    Friend Shared slotindex_foldername As integer
    Friend Shared slotindex_s10class As integer
    Friend Shared slotindex_nodetree As integer
    ''' <summary>
    ''' Resolves all nine names. If "nodelabel" is at position 1, nodelabel then calls
    ''' ic.StringByIndex(1), and the wrapper's nodelabel returns ic.SlotByIndex(1).
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_nodestatus = ic.IndexByName("nodestatus")
        slotindex_nodelabel = ic.IndexByName("nodelabel")
        slotindex_nodeactive = ic.IndexByName("nodeactive")
        slotindex_nodeicon = ic.IndexByName("nodeicon")
        slotindex_objtype = ic.IndexByName("objtype")
        slotindex_level = ic.IndexByName("level")
        slotindex_foldername = ic.IndexByName("foldername")
        slotindex_s10class = ic.IndexByName("s10class")
        slotindex_nodetree = ic.IndexByName("nodetree")
    End Sub
    ''' <summary>
    ''' nodestatus and objtype are Integer slots. The class stores whatever number it is given and
    ''' checks no range.
    ''' </summary>
    Public Property nodestatus As Integer
        Get
            Return ic.IntegerByIndex(slotindex_nodestatus)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_nodestatus) = value
        End Set
    End Property
    Public Property nodelabel As String
        Get
            Return ic.StringByIndex(slotindex_nodelabel)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_nodelabel) = value
        End Set
    End Property
    Public Property nodeactive As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_nodeactive)
        End Get
        Set(ByVal value As Boolean)
            ic.BooleanByIndex(slotindex_nodeactive) = value
        End Set
    End Property
    Public Property nodeicon As String
        Get
            Return ic.StringByIndex(slotindex_nodeicon)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_nodeicon) = value
        End Set
    End Property
    Public Property objtype As Integer
        Get
            Return ic.IntegerByIndex(slotindex_objtype)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_objtype) = value
        End Set
    End Property
    ''' <summary>
    ''' level is held as a String, not a number, so any numeric use of it needs a conversion by the
    ''' caller.
    ''' </summary>
    Public Property level As String
        Get
            Return ic.StringByIndex(slotindex_level)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_level) = value
        End Set
    End Property
    Public Property foldername As String
        Get
            Return ic.StringByIndex(slotindex_foldername)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_foldername) = value
        End Set
    End Property
    ''' <summary>
    ''' s10class is an ordinary String slot. It is independent of the S10classname value "treemain"
    ''' set in the constructor.
    ''' </summary>
    Public Property s10class As String
        Get
            Return ic.StringByIndex(slotindex_s10class)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_s10class) = value
        End Set
    End Property
    ''' <summary>
    ''' nodetree is a Folder slot with no setter, so this class only returns what ic.FolderByIndex
    ''' gives.
    ''' </summary>
    Public ReadOnly Property nodetree As Folder
        Get
            Return ic.FolderByIndex(slotindex_nodetree)
        End Get
    End Property
    Public Overloads Function Slot() As S10_Slots_treemain
        Return New S10_Slots_treemain(ic)
    End Function
End Class
''' <summary>
''' Wrapper returning Slot objects at S10_treemain's Shared positions. It holds only the ic passed
''' to its constructor.
''' </summary>
Public Class S10_Slots_treemain
    Public ic As SmaragdObject
    Sub New(myic As SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property nodestatus As Slot
        Get
            Return ic.SlotByIndex(S10_treemain.slotindex_nodestatus)
        End Get
    End Property
    Public ReadOnly Property nodelabel As Slot
        Get
            Return ic.SlotByIndex(S10_treemain.slotindex_nodelabel)
        End Get
    End Property
    Public ReadOnly Property nodeactive As Slot
        Get
            Return ic.SlotByIndex(S10_treemain.slotindex_nodeactive)
        End Get
    End Property
    Public ReadOnly Property nodeicon As Slot
        Get
            Return ic.SlotByIndex(S10_treemain.slotindex_nodeicon)
        End Get
    End Property
    Public ReadOnly Property objtype As Slot
        Get
            Return ic.SlotByIndex(S10_treemain.slotindex_objtype)
        End Get
    End Property
    Public ReadOnly Property level As Slot
        Get
            Return ic.SlotByIndex(S10_treemain.slotindex_level)
        End Get
    End Property
    Public ReadOnly Property foldername As Slot
        Get
            Return ic.SlotByIndex(S10_treemain.slotindex_foldername)
        End Get
    End Property
    Public ReadOnly Property s10class As Slot
        Get
            Return ic.SlotByIndex(S10_treemain.slotindex_s10class)
        End Get
    End Property
    ''' <summary>
    ''' Returns the Slot for nodetree, not the Folder that the typed nodetree property yields.
    ''' </summary>
    Public ReadOnly Property nodetree As Slot
        Get
            Return ic.SlotByIndex(S10_treemain.slotindex_nodetree)
        End Get
    End Property
End Class
