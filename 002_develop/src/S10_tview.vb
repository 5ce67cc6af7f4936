' Gives typed access to the slots of a tview object held in the inherited ic. Initialize_slotindex
' looks up each slot name once through ic.IndexByName and stores its position in a Shared field.
' Every property afterwards reads or writes ic by that stored position instead of by name. Because
' the fields are Shared, the lookup must run before any accessor is used, and its result applies
' to every tview instance. Slot() hands the same ic to a S10_Slots_tview wrapper.
Imports NormeLor

Public Class S10_tview : Inherits Any
    Sub New()
        ' The constructor only records the class name "tview" in the inherited S10classname. It
        ' does not resolve any slot positions, so creating an instance leaves the Shared index
        ' fields as they were.
        S10classname = "tview"
    End Sub
    ''' <summary>
    ''' The Friend Shared fields hold one position per slot, shared by all tview instances and
    ''' readable anywhere in the assembly. Until Initialize_slotindex runs they keep Integer's
    ''' default of 0, so every accessor would then address the same position.
    ''' </summary>
    Friend Shared slotindex_mark As integer
    Friend Shared slotindex_projectpath As integer
    Friend Shared slotindex_classname As integer
    Friend Shared slotindex_foldername As integer
    Friend Shared slotindex_folderclass As integer
    Friend Shared slotindex_viewname As integer
    Friend Shared slotindex_newviewname As integer
    Friend Shared slotindex_preview As integer
    Friend Shared slotindex_headcolor As integer
    Friend Shared slotindex_height As integer
    Friend Shared slotindex_cssclass As integer
    Friend Shared slotindex_shorttext As integer
    Friend Shared slotindex_selat As integer
    Friend Shared slotindex_arrat As integer
    Friend Shared slotindex_classattributes As integer
    ''' <summary>
    ''' Resolves each slot name in ic to its position. For example, if ic reports "height" at
    ''' position 9, slotindex_height becomes 9 and height then calls ic.IntegerByIndex(9). Running
    ''' this again on another instance overwrites the shared fields with that instance's positions,
    ''' so the stored positions are right only for objects whose ic has the same slot layout.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mark = ic.IndexByName("mark")
        slotindex_projectpath = ic.IndexByName("projectpath")
        slotindex_classname = ic.IndexByName("classname")
        slotindex_foldername = ic.IndexByName("foldername")
        slotindex_folderclass = ic.IndexByName("folderclass")
        slotindex_viewname = ic.IndexByName("viewname")
        slotindex_newviewname = ic.IndexByName("newviewname")
        slotindex_preview = ic.IndexByName("preview")
        slotindex_headcolor = ic.IndexByName("headcolor")
        slotindex_height = ic.IndexByName("height")
        slotindex_cssclass = ic.IndexByName("cssclass")
        slotindex_shorttext = ic.IndexByName("shorttext")
        slotindex_selat = ic.IndexByName("selat")
        slotindex_arrat = ic.IndexByName("arrat")
        slotindex_classattributes = ic.IndexByName("classattributes")
    End Sub
    ''' <summary>
    ''' mark is the only Boolean slot in this class. Its getter and setter both go through
    ''' ic.BooleanByIndex at the same stored position, so a value that is set is read back from that
    ''' slot.
    ''' </summary>
    Public Property mark As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_mark)
        End Get
        Set(ByVal value As Boolean)
            ic.BooleanByIndex(slotindex_mark) = value
        End Set
    End Property
    Public Property projectpath As String
        Get
            Return ic.StringByIndex(slotindex_projectpath)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_projectpath) = value
        End Set
    End Property
    Public Property classname As String
        Get
            Return ic.StringByIndex(slotindex_classname)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_classname) = value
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
    Public Property folderclass As String
        Get
            Return ic.StringByIndex(slotindex_folderclass)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_folderclass) = value
        End Set
    End Property
    Public Property viewname As String
        Get
            Return ic.StringByIndex(slotindex_viewname)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_viewname) = value
        End Set
    End Property
    Public Property newviewname As String
        Get
            Return ic.StringByIndex(slotindex_newviewname)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_newviewname) = value
        End Set
    End Property
    Public Property preview As String
        Get
            Return ic.StringByIndex(slotindex_preview)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_preview) = value
        End Set
    End Property
    Public Property headcolor As String
        Get
            Return ic.StringByIndex(slotindex_headcolor)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_headcolor) = value
        End Set
    End Property
    ''' <summary>
    ''' height is the one Integer slot, read and written through ic.IntegerByIndex. Every other
    ''' scalar property here is a String, apart from the Boolean mark.
    ''' </summary>
    Public Property height As Integer
        Get
            Return ic.IntegerByIndex(slotindex_height)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_height) = value
        End Set
    End Property
    Public Property cssclass As String
        Get
            Return ic.StringByIndex(slotindex_cssclass)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_cssclass) = value
        End Set
    End Property
    Public Property shorttext As String
        Get
            Return ic.StringByIndex(slotindex_shorttext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_shorttext) = value
        End Set
    End Property
    ''' <summary>
    ''' selat, arrat and classattributes are Folder slots with no setter, so this class offers no
    ''' way to assign a different folder. Callers get whatever ic.FolderByIndex returns for the
    ''' stored position.
    ''' </summary>
    Public ReadOnly Property selat As Folder
        Get
            Return ic.FolderByIndex(slotindex_selat)
        End Get
    End Property
    Public ReadOnly Property arrat As Folder
        Get
            Return ic.FolderByIndex(slotindex_arrat)
        End Get
    End Property
    Public ReadOnly Property classattributes As Folder
        Get
            Return ic.FolderByIndex(slotindex_classattributes)
        End Get
    End Property
    ''' <summary>
    ''' Builds a new S10_Slots_tview on every call and passes it this object's ic reference. The
    ''' wrapper therefore addresses the same underlying object as the typed properties.
    ''' </summary>
    Public Overloads Function Slot() As S10_Slots_tview
        Return New S10_Slots_tview(ic)
    End Function
End Class
