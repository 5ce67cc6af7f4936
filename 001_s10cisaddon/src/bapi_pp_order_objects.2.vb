' Gives property access to eight named slots through the inherited ic member, turning each slot
' name into an index once and then reading and writing by that index. Initialize_slotindex looks
' up each name with ic.IndexByName and stores it in a Friend Shared field, so it must run before
' any property is used. Every property here reads and writes its slot as a String. Slot() passes
' ic to S10_Slots_bapi_pp_order_objects, whose read-only properties return the slots themselves
' using the same shared indexes.
Option Strict Off
Option Explicit On
Imports System
Imports NormeLor

''' <summary>
''' All eight slots are exposed as String, including those with plural names. StringByIndex is the
''' only value accessor used, so whatever is stored comes back as text.
''' </summary>
Public Class S10_bapi_pp_order_objects
    Inherits NormeLor.Any
''' <summary>
''' Only sets S10classname; the slot indexes stay at 0 until Initialize_slotindex runs.
''' </summary>
Public Sub New()
    S10classname = "bapi_pp_order_objects"
End Sub
Const slotname_header = "header"
Friend Shared slotindex_header As Integer

Const slotname_positions = "positions"
Friend Shared slotindex_positions As Integer

Const slotname_sequences = "sequences"
Friend Shared slotindex_sequences As Integer

Const slotname_operations = "operations"
Friend Shared slotindex_operations As Integer

Const slotname_components = "components"
Friend Shared slotindex_components As Integer

Const slotname_prod_rel_tools = "prod_rel_tools"
Friend Shared slotindex_prod_rel_tools As Integer

Const slotname_trigger_points = "trigger_points"
Friend Shared slotindex_trigger_points As Integer

Const slotname_suboperations = "suboperations"
Friend Shared slotindex_suboperations As Integer

''' <summary>
''' Works as S10_bapi_order_operation1.Initialize_slotindex does: one call on any instance fills the
''' shared indexes for all instances, and calling it again overwrites them with fresh lookups.
''' </summary>
Public Sub Initialize_slotindex()
    slotindex_header = ic.IndexByName(slotname_header)
    slotindex_positions = ic.IndexByName(slotname_positions)
    slotindex_sequences = ic.IndexByName(slotname_sequences)
    slotindex_operations = ic.IndexByName(slotname_operations)
    slotindex_components = ic.IndexByName(slotname_components)
    slotindex_prod_rel_tools = ic.IndexByName(slotname_prod_rel_tools)
    slotindex_trigger_points = ic.IndexByName(slotname_trigger_points)
    slotindex_suboperations = ic.IndexByName(slotname_suboperations)
End Sub

''' <summary>
''' The getter assigns to the property name to return the value, and the setter passes value through
''' unchecked. No value is cached between calls.
''' </summary>
Public Property header() As String
    Get
            header = ic.StringByIndex(slotindex_header)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_header) = value
    End Set
End Property


Public Property positions() As String
    Get
            positions = ic.StringByIndex(slotindex_positions)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_positions) = value
    End Set
End Property


Public Property sequences() As String
    Get
            sequences = ic.StringByIndex(slotindex_sequences)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_sequences) = value
    End Set
End Property


Public Property operations() As String
    Get
            operations = ic.StringByIndex(slotindex_operations)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_operations) = value
    End Set
End Property


Public Property components() As String
    Get
            components = ic.StringByIndex(slotindex_components)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_components) = value
    End Set
End Property


Public Property prod_rel_tools() As String
    Get
            prod_rel_tools = ic.StringByIndex(slotindex_prod_rel_tools)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_prod_rel_tools) = value
    End Set
End Property


Public Property trigger_points() As String
    Get
            trigger_points = ic.StringByIndex(slotindex_trigger_points)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_trigger_points) = value
    End Set
End Property


Public Property suboperations() As String
    Get
            suboperations = ic.StringByIndex(slotindex_suboperations)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_suboperations) = value
    End Set
End Property


''' <summary>
''' Creates a new wrapper on every call. The wrapper reads this class's shared indexes, so
''' Initialize_slotindex must run first for it as well.
''' </summary>
Public Function Slot() As S10_Slots_bapi_pp_order_objects
    Slot = New S10_Slots_bapi_pp_order_objects(ic)
End Function


End Class

''' <summary>
''' Gives a read-only view of the eight slots as NormeLor.Slot objects. It holds no indexes of its
''' own and uses those filled in by S10_bapi_pp_order_objects.Initialize_slotindex. The public ic
''' field can be replaced after construction, and a Nothing passed to the constructor fails only on
''' the first property access.
''' </summary>
Public Class S10_Slots_bapi_pp_order_objects
    Public ic As NormeLor.SmaragdObject
    Public Sub New(byval myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
Public ReadOnly Property header() As NormeLor.Slot
    Get
            header = ic.SlotByIndex(S10_bapi_pp_order_objects.slotindex_header)
    End Get
End Property


Public ReadOnly Property positions() As NormeLor.Slot
    Get
            positions = ic.SlotByIndex(S10_bapi_pp_order_objects.slotindex_positions)
    End Get
End Property


Public ReadOnly Property sequences() As NormeLor.Slot
    Get
            sequences = ic.SlotByIndex(S10_bapi_pp_order_objects.slotindex_sequences)
    End Get
End Property


Public ReadOnly Property operations() As NormeLor.Slot
    Get
            operations = ic.SlotByIndex(S10_bapi_pp_order_objects.slotindex_operations)
    End Get
End Property


Public ReadOnly Property components() As NormeLor.Slot
    Get
            components = ic.SlotByIndex(S10_bapi_pp_order_objects.slotindex_components)
    End Get
End Property


Public ReadOnly Property prod_rel_tools() As NormeLor.Slot
    Get
            prod_rel_tools = ic.SlotByIndex(S10_bapi_pp_order_objects.slotindex_prod_rel_tools)
    End Get
End Property


Public ReadOnly Property trigger_points() As NormeLor.Slot
    Get
            trigger_points = ic.SlotByIndex(S10_bapi_pp_order_objects.slotindex_trigger_points)
    End Get
End Property


''' <summary>
''' Last of the eight slot properties; adding a slot to the main class also needs a matching
''' property here.
''' </summary>
Public ReadOnly Property suboperations() As NormeLor.Slot
    Get
            suboperations = ic.SlotByIndex(S10_bapi_pp_order_objects.slotindex_suboperations)
    End Get
End Property


End Class
