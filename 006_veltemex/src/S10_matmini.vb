''' <summary>
''' Gives typed access to a matmini object: eight String properties and two Folder properties each
''' read or write one entry of the inherited ic, at a position held in a shared slotindex field.
''' Initialize_slotindex resolves those positions from slot names on ic. Because the fields are
''' Shared, one call serves every instance, and until it runs they all stay 0. Slot() builds an
''' S10_Slots_matmini over the same ic for code that needs the Slot entries themselves rather than
''' their values.
''' </summary>
Public Class S10_matmini
    Inherits NormeLor.Any
    Public Sub New()
        ' Sets only the inherited S10classname. ic is not assigned here, so Initialize_slotindex
        ' and every accessor rely on ic having been set on this instance before they run.
        Me.S10classname = "matmini"
    End Sub
    ''' <summary>
    ''' These are ten Friend Shared index fields: one copy serves all instances, S10_Slots_matmini
    ''' in the same assembly can read them, and each is 0 until Initialize_slotindex writes it.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_maktg As Integer
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_vkorg As Integer
    Friend Shared slotindex_vtweg As Integer
    Friend Shared slotindex_matnr As Integer
    Friend Shared slotindex_materialnumber As Integer
    Friend Shared slotindex_addinfo As Integer
    Friend Shared slotindex_materials_input As Integer
    Friend Shared slotindex_materials_output As Integer
    ''' <summary>
    ''' Each name is resolved through IndexByName on this instance's ic. Because the targets are
    ''' shared, a later call on another instance overwrites all ten, and every instance then uses
    ''' that last layout.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = Me.ic.IndexByName("mandt")
        slotindex_maktg = Me.ic.IndexByName("maktg")
        slotindex_spras = Me.ic.IndexByName("spras")
        slotindex_vkorg = Me.ic.IndexByName("vkorg")
        slotindex_vtweg = Me.ic.IndexByName("vtweg")
        slotindex_matnr = Me.ic.IndexByName("matnr")
        slotindex_materialnumber = Me.ic.IndexByName("materialnumber")
        slotindex_addinfo = Me.ic.IndexByName("addinfo")
        slotindex_materials_input = Me.ic.IndexByName("materials_input")
        slotindex_materials_output = Me.ic.IndexByName("materials_output")
    End Sub
    ''' <summary>
    ''' The setter and getter use the same shared index through StringByIndex, and the seven String
    ''' properties below follow the identical pattern.
    ''' </summary>
    Public Property mandt() As String
        Set(value As String)
            Me.ic.StringByIndex(S10_matmini.slotindex_mandt) = value
        End Set
        Get
            Return Me.ic.StringByIndex(S10_matmini.slotindex_mandt)
        End Get
    End Property
    Public Property maktg() As String
        Set(value As String)
            Me.ic.StringByIndex(S10_matmini.slotindex_maktg) = value
        End Set
        Get
            Return Me.ic.StringByIndex(S10_matmini.slotindex_maktg)
        End Get
    End Property
    Public Property spras() As String
        Set(value As String)
            Me.ic.StringByIndex(S10_matmini.slotindex_spras) = value
        End Set
        Get
            Return Me.ic.StringByIndex(S10_matmini.slotindex_spras)
        End Get
    End Property
    Public Property vkorg() As String
        Set(value As String)
            Me.ic.StringByIndex(S10_matmini.slotindex_vkorg) = value
        End Set
        Get
            Return Me.ic.StringByIndex(S10_matmini.slotindex_vkorg)
        End Get
    End Property
    Public Property vtweg() As String
        Set(value As String)
            Me.ic.StringByIndex(S10_matmini.slotindex_vtweg) = value
        End Set
        Get
            Return Me.ic.StringByIndex(S10_matmini.slotindex_vtweg)
        End Get
    End Property
    Public Property matnr() As String
        Set(value As String)
            Me.ic.StringByIndex(S10_matmini.slotindex_matnr) = value
        End Set
        Get
            Return Me.ic.StringByIndex(S10_matmini.slotindex_matnr)
        End Get
    End Property
    Public Property materialnumber() As String
        Set(value As String)
            Me.ic.StringByIndex(S10_matmini.slotindex_materialnumber) = value
        End Set
        Get
            Return Me.ic.StringByIndex(S10_matmini.slotindex_materialnumber)
        End Get
    End Property
    Public Property addinfo() As String
        Set(value As String)
            Me.ic.StringByIndex(S10_matmini.slotindex_addinfo) = value
        End Set
        Get
            Return Me.ic.StringByIndex(S10_matmini.slotindex_addinfo)
        End Get
    End Property
    ''' <summary>
    ''' There is no setter, so the Folder at this position can be read but not replaced through this
    ''' property. FolderByIndex is used here instead of StringByIndex.
    ''' </summary>
    Public ReadOnly Property materials_input() As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(S10_matmini.slotindex_materials_input)
        End Get
    End Property
    Public ReadOnly Property materials_output() As NormeLor.Folder
        Get
            Return Me.ic.FolderByIndex(S10_matmini.slotindex_materials_output)
        End Get
    End Property
    ''' <summary>
    ''' Returns by assigning to the function name. Each call builds a new S10_Slots_matmini handed
    ''' this object's ic, so repeated calls give separate wrappers over one object.
    ''' </summary>
    Public Function Slot() As S10_Slots_matmini
        Slot = New S10_Slots_matmini(Me.ic)
    End Function
End Class
''' <summary>
''' Exposes the same ten positions as Slot values, materials_input and materials_output included.
''' The indexes are read from S10_matmini on every access, so Initialize_slotindex must have run
''' first.
''' </summary>
Public Class S10_Slots_matmini
    Public ic As NormeLor.SmaragdObject
    Sub New(myic As NormeLor.SmaragdObject)
        Me.ic = myic
    End Sub
    Public ReadOnly Property mandt As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_matmini.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property maktg As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_matmini.slotindex_maktg)
        End Get
    End Property
    Public ReadOnly Property spras As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_matmini.slotindex_spras)
        End Get
    End Property
    Public ReadOnly Property vkorg As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_matmini.slotindex_vkorg)
        End Get
    End Property
    Public ReadOnly Property vtweg As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_matmini.slotindex_vtweg)
        End Get
    End Property
    Public ReadOnly Property matnr As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_matmini.slotindex_matnr)
        End Get
    End Property
    Public ReadOnly Property materialnumber As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_matmini.slotindex_materialnumber)
        End Get
    End Property
    Public ReadOnly Property addinfo As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_matmini.slotindex_addinfo)
        End Get
    End Property
    Public ReadOnly Property materials_input As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_matmini.slotindex_materials_input)
        End Get
    End Property
    Public ReadOnly Property materials_output As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_matmini.slotindex_materials_output)
        End Get
    End Property
End Class
