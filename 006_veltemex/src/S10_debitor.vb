' Gives typed properties over the debitor fields reached through ic, where each field sits in a
' numbered slot. Initialize_slotindex resolves each slot name to its number once with IndexByName
' and keeps it in a Shared field. Each property then passes that number to ic: StringByIndex for
' text, FolderByIndex for the two folders and ObjectByIndex for the two contact values. Because
' the numbers are Shared, one Initialize_slotindex call serves every instance, and it must run
' before any property is used; until then every number is 0 and all properties address index 0.
' Slot() hands the same ic to an S10_Slots_debitor.
Imports NormeLor

Public Class S10_debitor : Inherits Any

  Public Sub New()

    ' The constructor sets the name before any other member can run, so it is present on every
    ' instance from the start; it is the class name without its S10_ prefix.
    S10classname = "debitor"
  End Sub

  ''' <summary>
  ''' There is one number per property below. Being Shared, the numbers are stored once for the
  ''' whole class rather than per instance, and as Integer fields they start at 0.
  ''' </summary>
  Friend Shared slotindex_abcc As Integer
  Friend Shared slotindex_bran As Integer
  Friend Shared slotindex_companyname As Integer
  Friend Shared slotindex_plort As Integer
  Friend Shared slotindex_linktelf1 As Integer
  Friend Shared slotindex_linkcity As Integer
  Friend Shared slotindex_linkaddcontact As Integer
  Friend Shared slotindex_bran_text As Integer
  Friend Shared slotindex_debitor_html As Integer
  Friend Shared slotindex_contacts As Integer
  Friend Shared slotindex_newcontact As Integer
  Friend Shared slotindex_contacts_html As Integer
  Friend Shared slotindex_externals As Integer
  Friend Shared slotindex_external As Integer
  Friend Shared slotindex_location_button As Integer

  ''' <summary>
  ''' The string passed to IndexByName decides the slot, not the property name, so renaming a
  ''' property leaves its slot unchanged. Calling this again from another instance overwrites the
  ''' numbers for all instances.
  ''' </summary>
  Public Sub Initialize_slotindex()
    slotindex_abcc = ic.IndexByName("abcc")
    slotindex_bran = ic.IndexByName("bran")
    slotindex_companyname = ic.IndexByName("companyname")
    slotindex_plort = ic.IndexByName("plort")
    slotindex_linktelf1 = ic.IndexByName("linktelf1")
    slotindex_linkcity = ic.IndexByName("linkcity")
    slotindex_linkaddcontact = ic.IndexByName("linkaddcontact")
    slotindex_bran_text = ic.IndexByName("bran_text")
    slotindex_debitor_html = ic.IndexByName("debitor_html")
    slotindex_contacts = ic.IndexByName("contacts")
    slotindex_newcontact = ic.IndexByName("newcontact")
    slotindex_contacts_html = ic.IndexByName("contacts_html")
    slotindex_externals = ic.IndexByName("externals")
    slotindex_external = ic.IndexByName("external")
    slotindex_location_button = ic.IndexByName("location_button")
  End Sub

  Public Property abcc As String
    Get
      Return ic.StringByIndex(slotindex_abcc)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_abcc) = value
    End Set
  End Property

  Public Property bran As String
    Get
      Return ic.StringByIndex(slotindex_bran)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_bran) = value
    End Set
  End Property

  Public Property companyname As String
    Get
      Return ic.StringByIndex(slotindex_companyname)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_companyname) = value
    End Set
  End Property

  Public Property plort As String
    Get
      Return ic.StringByIndex(slotindex_plort)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_plort) = value
    End Set
  End Property

  Public Property linktelf1 As String
    Get
      Return ic.StringByIndex(slotindex_linktelf1)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_linktelf1) = value
    End Set
  End Property

  Public Property linkcity As String
    Get
      Return ic.StringByIndex(slotindex_linkcity)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_linkcity) = value
    End Set
  End Property

  Public Property linkaddcontact As String
    Get
      Return ic.StringByIndex(slotindex_linkaddcontact)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_linkaddcontact) = value
    End Set
  End Property

  Public Property bran_text As String
    Get
      Return ic.StringByIndex(slotindex_bran_text)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_bran_text) = value
    End Set
  End Property

  Public Property debitor_html As String
    Get
      Return ic.StringByIndex(slotindex_debitor_html)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_debitor_html) = value
    End Set
  End Property

  ''' <summary>
  ''' There is no setter, so this class can fetch the folder through FolderByIndex but offers no way
  ''' to put a different one in its slot.
  ''' </summary>
  Public ReadOnly Property contacts As Folder
    Get
      Return ic.FolderByIndex(slotindex_contacts)
    End Get
  End Property

  ''' <summary>
  ''' It holds a contact object rather than text, so it goes through ObjectByIndex instead of
  ''' StringByIndex, and the setter accepts only a contact.
  ''' </summary>
  Public Property newcontact As contact
    Get
      Return ic.ObjectByIndex(slotindex_newcontact)
    End Get
    Set(value As contact)
      ic.ObjectByIndex(slotindex_newcontact) = value
    End Set
  End Property

  Public Property contacts_html As String
    Get
      Return ic.StringByIndex(slotindex_contacts_html)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_contacts_html) = value
    End Set
  End Property

  ''' <summary>
  ''' This is the same read-only folder access as contacts, but on its own slot. The external
  ''' property below is a separate slot handled through ObjectByIndex.
  ''' </summary>
  Public ReadOnly Property externals As Folder
    Get
      Return ic.FolderByIndex(slotindex_externals)
    End Get
  End Property

  Public Property external As contact
    Get
      Return ic.ObjectByIndex(slotindex_external)
    End Get
    Set(value As contact)
      ic.ObjectByIndex(slotindex_external) = value
    End Set
  End Property

  Public Property location_button As String
    Get
      Return ic.StringByIndex(slotindex_location_button)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_location_button) = value
    End Set
  End Property

  ''' <summary>
  ''' Each call builds a new wrapper from this object's ic, so two calls do not return the same
  ''' instance.
  ''' </summary>
  Public Function Slot() As S10_Slots_debitor
    Return New S10_Slots_debitor(ic)
  End Function

End Class
