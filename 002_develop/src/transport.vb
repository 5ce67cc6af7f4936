' Gives typed access to a transport object's slots: strings for systems, zip file name and
' comment, two Boolean flags, and the folder tf. Initialize_slotindex resolves each name to a
' position once, into Shared fields. Both the typed properties and the S10_Slots_transport wrapper
' depend on those positions, so it must run before either is used. Values are only stored and
' returned here.
Imports NormeLor

Public Class S10_transport : Inherits Any
    Sub New()
        S10classname = "transport"
    End Sub
    Friend Shared slotindex_sourcesystem As integer
    Friend Shared slotindex_targetsystem As integer
    Friend Shared slotindex_zipfilename As integer
    Friend Shared slotindex_zipoverwrite As integer
    Friend Shared slotindex_dropdown_zipfilename As integer
    Friend Shared slotindex_comment As integer
    Friend Shared slotindex_devobjects As integer
    Friend Shared slotindex_tf As integer
    ''' <summary>
    ''' Resolves the eight slot names in one pass for all transport instances. If "zipfilename" is
    ''' at position 2, zipfilename calls ic.StringByIndex(2). Before this runs, every index is 0.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_sourcesystem = ic.IndexByName("sourcesystem")
        slotindex_targetsystem = ic.IndexByName("targetsystem")
        slotindex_zipfilename = ic.IndexByName("zipfilename")
        slotindex_zipoverwrite = ic.IndexByName("zipoverwrite")
        slotindex_dropdown_zipfilename = ic.IndexByName("dropdown_zipfilename")
        slotindex_comment = ic.IndexByName("comment")
        slotindex_devobjects = ic.IndexByName("devobjects")
        slotindex_tf = ic.IndexByName("tf")
    End Sub
    Public Property sourcesystem As String
        Get
            Return ic.StringByIndex(slotindex_sourcesystem)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_sourcesystem) = value
        End Set
    End Property
    Public Property targetsystem As String
        Get
            Return ic.StringByIndex(slotindex_targetsystem)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_targetsystem) = value
        End Set
    End Property
    Public Property zipfilename As String
        Get
            Return ic.StringByIndex(slotindex_zipfilename)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_zipfilename) = value
        End Set
    End Property
    ''' <summary>
    ''' zipoverwrite and devobjects are the two Boolean slots. Both are accessed through
    ''' ic.BooleanByIndex and are not interpreted by this class.
    ''' </summary>
    Public Property zipoverwrite As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_zipoverwrite)
        End Get
        Set(ByVal value As Boolean)
            ic.BooleanByIndex(slotindex_zipoverwrite) = value
        End Set
    End Property
    ''' <summary>
    ''' dropdown_zipfilename has its own slot, apart from zipfilename. Nothing here keeps the two
    ''' equal.
    ''' </summary>
    Public Property dropdown_zipfilename As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_zipfilename)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_zipfilename) = value
        End Set
    End Property
    Public Property comment As String
        Get
            Return ic.StringByIndex(slotindex_comment)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_comment) = value
        End Set
    End Property
    Public Property devobjects As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_devobjects)
        End Get
        Set(ByVal value As Boolean)
            ic.BooleanByIndex(slotindex_devobjects) = value
        End Set
    End Property
    ''' <summary>
    ''' tf is a Folder slot with no setter. Readonly here is the same keyword as ReadOnly, since
    ''' Visual Basic ignores case in keywords.
    ''' </summary>
    Public Readonly Property tf As Folder
        Get
            Return ic.FolderByIndex(slotindex_tf)
        End Get
    End Property
    Public Overloads Function Slot() As S10_Slots_transport
        Return New S10_Slots_transport(ic)
    End Function
End Class
''' <summary>
''' Wrapper that returns Slot objects from ic at S10_transport's Shared positions. It adds no state
''' beyond ic.
''' </summary>
Public Class S10_Slots_transport
    Public ic As SmaragdObject
    Sub New(myic As SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property sourcesystem As Slot
        Get
            Return ic.SlotByIndex(S10_transport.slotindex_sourcesystem)
        End Get
    End Property
    Public ReadOnly Property targetsystem As Slot
        Get
            Return ic.SlotByIndex(S10_transport.slotindex_targetsystem)
        End Get
    End Property
    Public ReadOnly Property zipfilename As Slot
        Get
            Return ic.SlotByIndex(S10_transport.slotindex_zipfilename)
        End Get
    End Property
    Public ReadOnly Property zipoverwrite As Slot
        Get
            Return ic.SlotByIndex(S10_transport.slotindex_zipoverwrite)
        End Get
    End Property
    Public ReadOnly Property dropdown_zipfilename As Slot
        Get
            Return ic.SlotByIndex(S10_transport.slotindex_dropdown_zipfilename)
        End Get
    End Property
    Public ReadOnly Property comment As Slot
        Get
            Return ic.SlotByIndex(S10_transport.slotindex_comment)
        End Get
    End Property
    Public ReadOnly Property devobjects As Slot
        Get
            Return ic.SlotByIndex(S10_transport.slotindex_devobjects)
        End Get
    End Property
    ''' <summary>
    ''' Returns the Slot for tf, not the Folder that the typed tf property yields.
    ''' </summary>
    Public ReadOnly Property tf As Slot
        Get
            Return ic.SlotByIndex(S10_transport.slotindex_tf)
        End Get
    End Property
End Class
