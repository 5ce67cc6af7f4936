' Gives typed access to a textelements object's three String slots (filename, language, tabid) and
' its tab folder. Positions come from Initialize_slotindex, which must run first. The companion
' S10_Slots_textelements returns the Slot objects at those same Shared positions.
Imports NormeLor

Public Class S10_textelements : Inherits Any
    Sub New()
        S10classname = "textelements"
    End Sub
    Friend Shared slotindex_filename As integer
    Friend Shared slotindex_language As integer
    Friend Shared slotindex_tabid As integer
    Friend Shared slotindex_tab As integer
    ''' <summary>
    ''' Stores each slot's position in a Shared field for all instances. If "tabid" is at position
    ''' 2, tabid reads ic.StringByIndex(2). Before this runs, every index is 0.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_filename = ic.IndexByName("filename")
        slotindex_language = ic.IndexByName("language")
        slotindex_tabid = ic.IndexByName("tabid")
        slotindex_tab = ic.IndexByName("tab")
    End Sub
    Public Property filename As String
        Get
            Return ic.StringByIndex(slotindex_filename)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_filename) = value
        End Set
    End Property
    Public Property language As String
        Get
            Return ic.StringByIndex(slotindex_language)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_language) = value
        End Set
    End Property
    Public Property tabid As String
        Get
            Return ic.StringByIndex(slotindex_tabid)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_tabid) = value
        End Set
    End Property
    ''' <summary>
    ''' tab is a Folder slot with no setter, so this class can only return what ic.FolderByIndex
    ''' gives, never replace it.
    ''' </summary>
    Public ReadOnly Property tab As Folder
        Get
            Return ic.FolderByIndex(slotindex_tab)
        End Get
    End Property
    Public Overloads Function Slot() As S10_Slots_textelements
        Return New S10_Slots_textelements(ic)
    End Function
End Class
''' <summary>
''' Wrapper that returns the Slot objects themselves. Even tab comes back as a Slot here, not as a
''' Folder.
''' </summary>
Public Class S10_Slots_textelements
    Public ic As SmaragdObject
    Sub New(myic As SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property filename As Slot
        Get
            Return ic.SlotByIndex(S10_textelements.slotindex_filename)
        End Get
    End Property
    Public ReadOnly Property language As Slot
        Get
            Return ic.SlotByIndex(S10_textelements.slotindex_language)
        End Get
    End Property
    Public ReadOnly Property tabid As Slot
        Get
            Return ic.SlotByIndex(S10_textelements.slotindex_tabid)
        End Get
    End Property
    Public ReadOnly Property tab As Slot
        Get
            Return ic.SlotByIndex(S10_textelements.slotindex_tab)
        End Get
    End Property
End Class
