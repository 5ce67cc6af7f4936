''' <summary>
''' Typed view over a NormeLor object of class "selfolder" with three string properties, classname,
''' folder and folderclass, each read and written by an index resolved once by name.
''' S10_Slots_selfolder also uses these shared indexes, so its Slot accessors depend on
''' Initialize_slotindex having run here first.
''' </summary>
Public Class S10_selfolder
    Inherits NormeLor.Any
    Public Sub New()
        S10classname = "selfolder"
    End Sub
    Friend Shared slotindex_classname As Integer
    Friend Shared slotindex_folder As Integer
    Friend Shared slotindex_folderclass As Integer
    ''' <summary>
    ''' Until this runs, all three indexes are 0.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_classname = ic.IndexByName("classname")
        slotindex_folder = ic.IndexByName("folder")
        slotindex_folderclass = ic.IndexByName("folderclass")
    End Sub
    Public Property classname As String
        Get
            Return ic.StringByIndex(slotindex_classname)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_classname) = value
        End Set
    End Property
    Public Property folder As String
        Get
            Return ic.StringByIndex(slotindex_folder)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_folder) = value
        End Set
    End Property
    Public Property folderclass As String
        Get
            Return ic.StringByIndex(slotindex_folderclass)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_folderclass) = value
        End Set
    End Property
    Public Function Slot() As S10_Slots_selfolder
        Return New S10_Slots_selfolder(ic)
    End Function
End Class
