' Gives typed and raw access to the slots of an agreement object held in ic. S10_agreement
' resolves slot positions by name into Shared fields. It then maps String and Date slots to
' read-write properties and the two folder slots to read-only Folder properties.
' S10_Slots_agreement, built by Slot(), returns the raw Slot at each of those positions.
' Initialize_slotindex has to run before either class is used, since both read the same Shared
' indexes.
Imports NormeLor

Public Class S10_agreement
    Inherits NormeLor.Any
    Sub New()
        S10classname = "agreement"
    End Sub
    ''' <summary>
    ''' The two folder slots are resolved here as well, so the Folder getters below have the same
    ''' initialization requirement as the plain fields.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_knuma = ic.IndexByName("knuma")
        slotindex_boart = ic.IndexByName("boart")
        slotindex_abrex = ic.IndexByName("abrex")
        slotindex_botext = ic.IndexByName("botext")
        slotindex_datab = ic.IndexByName("datab")
        slotindex_datbi = ic.IndexByName("datbi")
        slotindex_agreement_html = ic.IndexByName("agreement_html")
        slotindex_agreement_input = ic.IndexByName("agreement_input")
        slotindex_agreement_output = ic.IndexByName("agreement_output")
    End Sub
    Friend Shared slotindex_knuma As Integer
    Friend Shared slotindex_boart As Integer
    Friend Shared slotindex_abrex As Integer
    Friend Shared slotindex_botext As Integer
    Friend Shared slotindex_datab As Integer
    Friend Shared slotindex_datbi As Integer
    Friend Shared slotindex_agreement_html As Integer
    Friend Shared slotindex_agreement_input As Integer
    Friend Shared slotindex_agreement_output As Integer
    Public Property knuma As String
        Get
            knuma = ic.StringByIndex(slotindex_knuma)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_knuma) = value
        End Set
    End Property
    Public Property boart As String
        Get
            boart = ic.StringByIndex(slotindex_boart)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_boart) = value
        End Set
    End Property
    Public Property abrex As String
        Get
            abrex = ic.StringByIndex(slotindex_abrex)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_abrex) = value
        End Set
    End Property
    Public Property botext As String
        Get
            botext = ic.StringByIndex(slotindex_botext)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_botext) = value
        End Set
    End Property
    ''' <summary>
    ''' datab and datbi are both Date slots read through DateByIndex. Nothing here checks how the
    ''' two dates relate to each other.
    ''' </summary>
    Public Property datab As Date
        Get
            datab = ic.DateByIndex(slotindex_datab)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_datab) = value
        End Set
    End Property
    Public Property datbi As Date
        Get
            datbi = ic.DateByIndex(slotindex_datbi)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_datbi) = value
        End Set
    End Property
    ''' <summary>
    ''' agreement_html is a plain String slot with a setter, unlike the two folder slots that
    ''' follow.
    ''' </summary>
    Public Property agreement_html As String
        Get
            agreement_html = ic.StringByIndex(slotindex_agreement_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_agreement_html) = value
        End Set
    End Property
    ''' <summary>
    ''' There is no setter, so the Folder held in the slot cannot be replaced through this class;
    ''' callers work with the Folder that FolderByIndex returns.
    ''' </summary>
    Public ReadOnly Property agreement_input As Folder
        Get
            agreement_input = ic.FolderByIndex(slotindex_agreement_input)
        End Get
    End Property
    Public ReadOnly Property agreement_output As Folder
        Get
            agreement_output = ic.FolderByIndex(slotindex_agreement_output)
        End Get
    End Property

    Public Function Slot() As S10_Slots_agreement
        Slot = New S10_Slots_agreement(ic)
    End Function
End Class
''' <summary>
''' Raw-slot view built by S10_agreement.Slot(). Unlike the typed class, it exposes agreement_input
''' and agreement_output as Slot, not Folder.
''' </summary>
Public Class S10_Slots_agreement
    Public ic As SmaragdObject
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary>
    ''' Each getter reads a Shared index of S10_agreement. A slot added to the typed class needs its
    ''' name in Initialize_slotindex and a matching property here.
    ''' </summary>
    Public ReadOnly Property knuma As Slot
        Get
            knuma = ic.SlotByIndex(S10_agreement.slotindex_knuma)
        End Get
        End Property
    Public ReadOnly Property boart As Slot
        Get
            boart = ic.SlotByIndex(S10_agreement.slotindex_boart)
        End Get
        End Property
    Public ReadOnly Property abrex As Slot
        Get
            abrex = ic.SlotByIndex(S10_agreement.slotindex_abrex)
        End Get
        End Property
    Public ReadOnly Property botext As Slot
        Get
            botext = ic.SlotByIndex(S10_agreement.slotindex_botext)
        End Get
        End Property
    Public ReadOnly Property datab As Slot
        Get
            datab = ic.SlotByIndex(S10_agreement.slotindex_datab)
        End Get
        End Property
    Public ReadOnly Property datbi As Slot
        Get
            datbi = ic.SlotByIndex(S10_agreement.slotindex_datbi)
        End Get
        End Property
    Public ReadOnly Property agreement_html As Slot
        Get
            agreement_html = ic.SlotByIndex(S10_agreement.slotindex_agreement_html)
        End Get
        End Property
    ''' <summary>
    ''' Returns the slot that holds the folder rather than the Folder itself, which the typed class
    ''' gets through FolderByIndex.
    ''' </summary>
    Public ReadOnly Property agreement_input As Slot
        Get
            agreement_input = ic.SlotByIndex(S10_agreement.slotindex_agreement_input)
        End Get
        End Property
    Public ReadOnly Property agreement_output As Slot
        Get
            agreement_output = ic.SlotByIndex(S10_agreement.slotindex_agreement_output)
        End Get
        End Property
End Class
'!AGREEMENT
