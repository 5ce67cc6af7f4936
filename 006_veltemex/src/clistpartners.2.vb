' Gives typed string access to three slots of one underlying object: a partner role, its text and
' a partner value. Initialize_slotindex fills the Shared slot indexes that every accessor uses, so
' it must run first. Slot() returns an S10_Slots_clistpartners that exposes the same slots as slot
' objects.
Imports NormeLor
Imports System.Web

''' <summary>
''' Class for access for partners matchcoding
''' </summary>
Public Class S10_clistpartners : Inherits Any

    ''' <summary>
    ''' These fields are Shared and Friend so that S10_Slots_clistpartners can read them. Each one
    ''' is 0 until Initialize_slotindex runs.
    ''' </summary>
    Friend Shared slotindex_parvw As Integer
    Friend Shared slotindex_vtext As Integer
    Friend Shared slotindex_partners As Integer

    Sub New()
        S10classname = "clistpartners"
    End Sub

    Public Sub Initialize_slotindex() 'init slot-indexes (=define Friend shared variables)
        slotindex_parvw = ic.IndexByName("parvw")
        slotindex_vtext = ic.IndexByName("vtext")
        slotindex_partners = ic.IndexByName("partners")
    End Sub

    'Slots:
    ''' <summary>
    ''' Partner role
    ''' </summary>
    Public Property parvw As String
        Get
            Return ic.StringByIndex(slotindex_parvw)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_parvw) = value
        End Set
    End Property
    ''' <summary>
    ''' Descriptive text
    ''' </summary>
    Public Property vtext As String
        Get
            Return ic.StringByIndex(slotindex_vtext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vtext) = value
        End Set
    End Property
    ''' <summary>
    ''' Partner id 
    ''' </summary>
    Public Property partners As String
        Get
            ' Held as a single String. This class neither splits nor validates it.
            Return ic.StringByIndex(slotindex_partners)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_partners) = value
        End Set
    End Property
    ''' <summary>
    ''' Method to access Slots
    ''' </summary>
    Public Overloads Function Slot() As S10_Slots_clistpartners
        ' Each call returns a new wrapper around the same ic.
        Slot = New S10_Slots_clistpartners(ic)
    End Function
End Class
Public Class S10_Slots_clistpartners
    ''' <summary>
    ''' A public field set by the constructor. The properties read it at each call.
    ''' </summary>
    Public ic As SmaragdObject
    Public Sub New(myic As SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property parvw As Slot
        Get
            parvw = ic.SlotByIndex(S10_clistpartners.slotindex_parvw)
        End Get
    End Property
    Public ReadOnly Property vtext As Slot
        Get
            vtext = ic.SlotByIndex(S10_clistpartners.slotindex_vtext)
        End Get
    End Property
    Public ReadOnly Property partners As Slot
        Get
            partners = ic.SlotByIndex(S10_clistpartners.slotindex_partners)
        End Get
    End Property
End Class
