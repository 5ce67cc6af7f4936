' Gives typed string access to three slots of one underlying object: a field name, its text and an
' associated table name. Initialize_slotindex resolves the slot indexes once into Shared fields
' that every accessor uses, so that call must come first. Slot() exposes the same indexes through
' S10_Slots_clistddfield, which returns slot objects.
Imports System.Collections.Generic
Imports NormeLor
Imports System.Web

''' <summary>
''' Class for access to CLIST-Fields of type Dropdown
''' </summary>
Public Class S10_clistddfield : Inherits Any

    ''' <summary>
    ''' These fields are Shared and Friend so that S10_Slots_clistddfield can read them. Each one is
    ''' 0 until Initialize_slotindex runs.
    ''' </summary>
    Friend Shared slotindex_fieldname As Integer
    Friend Shared slotindex_fieldtext As Integer
    Friend Shared slotindex_entitytab As Integer

    Sub New()
        S10classname = "clistddfield"
    End Sub

    ''' <summary>
    ''' Running this again from any instance replaces the indexes for all instances.
    ''' </summary>
    Public Sub Initialize_slotindex() 'init slot-indexes (=define Friend shared variables)
        slotindex_fieldname = ic.IndexByName("fieldname")
        slotindex_fieldtext = ic.IndexByName("fieldtext")
        slotindex_entitytab = ic.IndexByName("entitytab")
    End Sub

    'Slots:
    ''' <summary>
    ''' name of data dictionary field
    ''' </summary>
    Public Property fieldname As String
        Get
            Return ic.StringByIndex(slotindex_fieldname)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_fieldname) = value
        End Set
    End Property
    ''' <summary>
    ''' Field text
    ''' </summary>
    Public Property fieldtext As String
        Get
            Return ic.StringByIndex(slotindex_fieldtext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_fieldtext) = value
        End Set
    End Property
    ''' <summary>
    ''' Associated table
    ''' </summary>
    Public Property entitytab As String
        Get
            ' Only the table name is stored. Nothing here checks that the table exists.
            Return ic.StringByIndex(slotindex_entitytab)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_entitytab) = value
        End Set
    End Property

    ''' <summary>
    ''' Method to access Slots
    ''' </summary>
    Public Overloads Function Slot() As S10_Slots_clistddfield
        Slot = New S10_Slots_clistddfield(ic)
    End Function
End Class
Public Class S10_Slots_clistddfield
    ''' <summary>
    ''' Read at each property call, so replacing this public field redirects the wrapper to another
    ''' object.
    ''' </summary>
    Public ic As SmaragdObject
    Public Sub New(myic As SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property fieldname As Slot
        Get
            fieldname = ic.SlotByIndex(S10_clistddfield.slotindex_fieldname)
        End Get
    End Property

    Public ReadOnly Property fieldtext As Slot
        Get
            fieldtext = ic.SlotByIndex(S10_clistddfield.slotindex_fieldtext)
        End Get
    End Property

    Public ReadOnly Property entitytab As Slot
        Get
            entitytab = ic.SlotByIndex(S10_clistddfield.slotindex_entitytab)
        End Get
    End Property
End Class
