' Wraps a NormeLor object whose named slots hold eleven fields, giving typed properties over it
' and, through Slot(), access to the slots themselves. Each field's position is looked up by name
' once in Initialize_slotindex and kept in a Shared index, which both S10_addon and
' S10_Slots_addon read on every access. Initialize_slotindex must therefore run before any
' property or Slot() wrapper is used; until then every index is the Integer default 0. Folder
' fields are read-only, while rfc_prodorder, productionorder and testkey can also be set.
Imports NormeLor
Public Class S10_addon
    Inherits NormeLor.Any

    ''' <summary>
    ''' Shared, so one index serves every instance; Friend lets S10_Slots_addon read it. It assumes
    ''' every instance's ic resolves "rfcmessages" to the same position found when
    ''' Initialize_slotindex ran.
    ''' </summary>
    Friend Shared slotindex_rfcmessages As Integer
    Public ReadOnly Property rfcmessages() As Folder
        Get
            ' Getter only: the folder in this slot can be read but not reassigned through this
            ' class.
            rfcmessages = ic.FolderByIndex(slotindex_rfcmessages)
        End Get
    End Property
    Friend Shared slotindex_rfc_input As Integer
    Public ReadOnly Property rfc_input() As Folder
        Get
            rfc_input = ic.FolderByIndex(slotindex_rfc_input)
        End Get
    End Property
    Friend Shared slotindex_rfc_output As Integer
    Public ReadOnly Property rfc_output() As Folder
        Get
            rfc_output = ic.FolderByIndex(slotindex_rfc_output)
        End Get
    End Property
    Friend Shared slotindex_rfc_prodorder As Integer
    ''' <summary>
    ''' Read and write use the same index, so a value set here is what the getter and
    ''' S10_Slots_addon.rfc_prodorder later reach.
    ''' </summary>
    Public Property rfc_prodorder() As rfc_bapi_prodord_get_detail
        Get
            ' CType on a class type passes Nothing through as Nothing but throws
            ' InvalidCastException if the slot holds an object of another type.
            rfc_prodorder = CType(ic.ObjectByIndex(slotindex_rfc_prodorder), rfc_bapi_prodord_get_detail)
        End Get
        Set(ByVal value As rfc_bapi_prodord_get_detail)
            ic.ObjectByIndex(slotindex_rfc_prodorder) = value
        End Set
    End Property
    Friend Shared slotindex_all_qmel As Integer
    Public ReadOnly Property all_qmel() As Folder
        Get
            all_qmel = ic.FolderByIndex(slotindex_all_qmel)
        End Get
    End Property
    Friend Shared slotindex_productionorder As Integer
    ''' <summary>
    ''' Typed as addonaufk, the empty subclass of S10_addonaufk, so the object returned carries the
    ''' aufnr, kdauf and kdpos properties.
    ''' </summary>
    Public Property productionorder() As addonaufk
        Get
            productionorder = CType(ic.ObjectByIndex(slotindex_productionorder), addonaufk)
        End Get
        Set(ByVal value As addonaufk)
            ic.ObjectByIndex(slotindex_productionorder) = value
        End Set
    End Property
    Friend Shared slotindex_productionmissing As Integer
    Public ReadOnly Property productionmissing() As Folder
        Get
            productionmissing = ic.FolderByIndex(slotindex_productionmissing)
        End Get
    End Property
    Friend Shared slotindex_productionorders As Integer
    Public ReadOnly Property productionorders() As Folder
        Get
            productionorders = ic.FolderByIndex(slotindex_productionorders)
        End Get
    End Property
    Friend Shared slotindex_addonreportsales2 As Integer
    Public ReadOnly Property addonreportsales2() As Folder
        Get
            addonreportsales2 = ic.FolderByIndex(slotindex_addonreportsales2)
        End Get
    End Property
    Friend Shared slotindex_testkey As Integer
    ''' <summary>
    ''' The only string field here; unlike the folders it has a setter writing back through
    ''' StringByIndex at the same index.
    ''' </summary>
    Public Property testkey() As String
        Get
            testkey = CType(ic.StringByIndex(slotindex_testkey), String)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_testkey) = value
        End Set
    End Property
    Friend Shared slotindex_ddl As Integer
    Public ReadOnly Property ddl() As Folder
        Get
            ddl = ic.FolderByIndex(slotindex_ddl)
        End Get
    End Property

    Public Sub New()
        ' Only records the name "addon" in the inherited S10classname; ic and the shared indices
        ' are left as they are.
        S10classname = "addon"
    End Sub
    ''' <summary>
    ''' Call once ic is available and before any accessor; every lookup writes a Shared field, so
    ''' running it again on another instance overwrites the indices for all instances.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_rfcmessages = ic.IndexByName("rfcmessages")
        slotindex_rfc_input = ic.IndexByName("rfc_input")
        slotindex_rfc_output = ic.IndexByName("rfc_output")
        slotindex_rfc_prodorder = ic.IndexByName("rfc_prodorder")
        slotindex_all_qmel = ic.IndexByName("all_qmel")
        slotindex_productionorder = ic.IndexByName("productionorder")
        slotindex_productionmissing = ic.IndexByName("productionmissing")
        slotindex_productionorders = ic.IndexByName("productionorders")
        slotindex_addonreportsales2 = ic.IndexByName("addonreportsales2")
        slotindex_testkey = ic.IndexByName("testkey")
        slotindex_ddl = ic.IndexByName("ddl")
    End Sub
    Public Function Slot() As S10_Slots_addon
        ' Builds a fresh wrapper on each call around the same ic; it reads the indices set by
        ' Initialize_slotindex, so it passes index 0 for every field if they were never set.
        Slot = New S10_Slots_addon(ic)
    End Function
End Class
''' <summary>
''' Gives the NormeLor.Slot behind each S10_addon field instead of its value. Keep it in step with
''' S10_addon when fields change.
''' </summary>
Public Class S10_Slots_addon
    ''' <summary>
    ''' Public and assignable, holding the object passed to the constructor; each property resolves
    ''' its slot through it at the moment of reading.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property rfcmessages() As NormeLor.Slot
        Get
            ' Read with the same Shared index that S10_addon.rfcmessages uses, so both point at
            ' one position.
            rfcmessages = ic.SlotByIndex(S10_addon.slotindex_rfcmessages)
        End Get
    End Property
    Public ReadOnly Property rfc_input() As NormeLor.Slot
        Get
            rfc_input = ic.SlotByIndex(S10_addon.slotindex_rfc_input)
        End Get
    End Property
    Public ReadOnly Property rfc_output() As NormeLor.Slot
        Get
            rfc_output = ic.SlotByIndex(S10_addon.slotindex_rfc_output)
        End Get
    End Property
    Public ReadOnly Property rfc_prodorder() As NormeLor.Slot
        Get
            rfc_prodorder = ic.SlotByIndex(S10_addon.slotindex_rfc_prodorder)
        End Get
    End Property
    Public ReadOnly Property all_qmel() As NormeLor.Slot
        Get
            all_qmel = ic.SlotByIndex(S10_addon.slotindex_all_qmel)
        End Get
    End Property
    Public ReadOnly Property productionorder() As NormeLor.Slot
        Get
            productionorder = ic.SlotByIndex(S10_addon.slotindex_productionorder)
        End Get
    End Property
    Public ReadOnly Property productionmissing() As NormeLor.Slot
        Get
            productionmissing = ic.SlotByIndex(S10_addon.slotindex_productionmissing)
        End Get
    End Property
    Public ReadOnly Property productionorders() As NormeLor.Slot
        Get
            productionorders = ic.SlotByIndex(S10_addon.slotindex_productionorders)
        End Get
    End Property
    Public ReadOnly Property addonreportsales2() As NormeLor.Slot
        Get
            addonreportsales2 = ic.SlotByIndex(S10_addon.slotindex_addonreportsales2)
        End Get
    End Property
    Public ReadOnly Property testkey() As NormeLor.Slot
        Get
            testkey = ic.SlotByIndex(S10_addon.slotindex_testkey)
        End Get
    End Property
    Public ReadOnly Property ddl() As NormeLor.Slot
        Get
            ddl = ic.SlotByIndex(S10_addon.slotindex_ddl)
        End Get
    End Property
End Class
