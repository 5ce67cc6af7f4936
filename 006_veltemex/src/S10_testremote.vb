' Wraps a testremote object whose four slots are read as folders. Initialize_slotindex caches
' their indexes in Shared fields, and the read-only properties return ic.FolderByIndex results.
' S10_Slots_testremote returns the matching Slot objects from the same indexes.
Option Strict Off
Option Explicit On
Imports NormeLor

Public Class S10_testremote
    Inherits NormeLor.Any
    Friend Shared slotindex_t02 As Integer
    Friend Shared slotindex_t02del As Integer
    Friend Shared slotindex_t02upd As Integer
    Friend Shared slotindex_t02new As Integer
    Public Sub New()
        S10classname = "testremote"
    End Sub

    ''' <summary>
    ''' Must run before any folder property or slot accessor, because the Shared fields stay 0 until
    ''' then. A repeat call overwrites them for every instance.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_t02 = ic.IndexByName("t02")
        slotindex_t02del = ic.IndexByName("t02del")
        slotindex_t02upd = ic.IndexByName("t02upd")
        slotindex_t02new = ic.IndexByName("t02new")
    End Sub

    ''' <summary>
    ''' There is no Set, so callers cannot replace a folder through this wrapper; they can only work
    ''' with what FolderByIndex returns.
    ''' </summary>
    Public ReadOnly Property t02() As NormeLor.Folder
        Get
            t02 = ic.FolderByIndex(slotindex_t02)
        End Get
    End Property

    Public ReadOnly Property t02del() As NormeLor.Folder
        Get
            t02del = ic.FolderByIndex(slotindex_t02del)
        End Get
    End Property

    Public ReadOnly Property t02upd() As NormeLor.Folder
        Get
            t02upd = ic.FolderByIndex(slotindex_t02upd)
        End Get
    End Property

    Public ReadOnly Property t02new() As NormeLor.Folder
        Get
            t02new = ic.FolderByIndex(slotindex_t02new)
        End Get
    End Property

    ''' <summary>
    ''' Each call wraps the same ic in a new S10_Slots_testremote.
    ''' </summary>
    Public Function Slot() As S10_Slots_testremote
        Slot = New S10_Slots_testremote(ic)
    End Function
End Class
Public Class S10_Slots_testremote
    Public ic As NormeLor.SmaragdObject

    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    Public ReadOnly Property t02() As NormeLor.Slot
        Get
            t02 = ic.SlotByIndex(S10_testremote.slotindex_t02)
        End Get
    End Property

    Public ReadOnly Property t02del() As NormeLor.Slot
        Get
            t02del = ic.SlotByIndex(S10_testremote.slotindex_t02del)
        End Get
    End Property

    Public ReadOnly Property t02upd() As NormeLor.Slot
        Get
            t02upd = ic.SlotByIndex(S10_testremote.slotindex_t02upd)
        End Get
    End Property

    Public ReadOnly Property t02new() As NormeLor.Slot
        Get
            t02new = ic.SlotByIndex(S10_testremote.slotindex_t02new)
        End Get
    End Property
End Class
