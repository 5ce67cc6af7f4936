Imports NormeLor
''' <summary>
''' Bill of material item (STPO), filled from CIS.BILL_OF_MATERIAL_COMPONENTS /
''' CIS.EQUIPMENT_BOM_COMPONENTS rows.
''' </summary>
Public Class S10_stpo
    Inherits NormeLor.Any
    ''' <summary>
    ''' These Shared index fields are one set for all S10_stpo instances and are separate from the
    ''' fields of S10_stko, even where the pattern matches; each keeps the Integer default 0 until
    ''' Initialize_slotindex assigns it.
    ''' </summary>
    Friend Shared slotindex_stlkn As Integer 'Knotennummer
    Friend Shared slotindex_idnrk As Integer 'Komponente
    Friend Shared slotindex_idnrk_text As Integer 'Komponententext
    Friend Shared slotindex_postp As Integer 'Positionstyp
    Friend Shared slotindex_postp_text As Integer 'Text Positionstyp
    Friend Shared slotindex_menge As Integer 'Komponentenmenge
    Friend Shared slotindex_meins As Integer 'Mengeneinheit
    Friend Shared slotindex_potx1 As Integer 'Positionstext
    Friend Shared slotindex_sortf As Integer 'Sortierbegriff
    Friend Shared slotindex_mfrpn As Integer 'Herstellerteilenummer
    Friend Shared slotindex_matkl As Integer 'Warengruppe
    Friend Shared slotindex_wgbez As Integer 'Warengruppenbezeichnung
    ''' <summary>
    ''' Sets only the inherited S10classname to "stpo"; the slot indexes come from
    ''' Initialize_slotindex, which must run before any property is read or written.
    ''' </summary>
    Sub New()
        S10classname = "stpo"
    End Sub
    ''' <summary>
    ''' Resolves the twelve slot names through ic.IndexByName in one pass and stores each position;
    ''' a call on any instance fixes the indexes for every instance of the class, and a repeated
    ''' call overwrites them with what that instance's ic reports.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_stlkn = ic.IndexByName("stlkn")
        slotindex_idnrk = ic.IndexByName("idnrk")
        slotindex_idnrk_text = ic.IndexByName("idnrk_text")
        slotindex_postp = ic.IndexByName("postp")
        slotindex_postp_text = ic.IndexByName("postp_text")
        slotindex_menge = ic.IndexByName("menge")
        slotindex_meins = ic.IndexByName("meins")
        slotindex_potx1 = ic.IndexByName("potx1")
        slotindex_sortf = ic.IndexByName("sortf")
        slotindex_mfrpn = ic.IndexByName("mfrpn")
        slotindex_matkl = ic.IndexByName("matkl")
        slotindex_wgbez = ic.IndexByName("wgbez")
    End Sub
    ''' <summary>
    ''' Every property reads and writes its slot through ic at the shared index, without conversion
    ''' or validation; the getter returns exactly what the slot holds.
    ''' </summary>
    Public Property stlkn() As String
        Get
            Return ic.StringByIndex(slotindex_stlkn)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_stlkn) = value
        End Set
    End Property
    Public Property idnrk() As String
        Get
            Return ic.StringByIndex(slotindex_idnrk)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_idnrk) = value
        End Set
    End Property
    ''' <summary>
    ''' The text fields such as idnrk_text are independent slots; setting idnrk does not change
    ''' idnrk_text here, so each must be written on its own.
    ''' </summary>
    Public Property idnrk_text() As String
        Get
            Return ic.StringByIndex(slotindex_idnrk_text)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_idnrk_text) = value
        End Set
    End Property
    Public Property postp() As String
        Get
            Return ic.StringByIndex(slotindex_postp)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_postp) = value
        End Set
    End Property
    Public Property postp_text() As String
        Get
            Return ic.StringByIndex(slotindex_postp_text)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_postp_text) = value
        End Set
    End Property
    ''' <summary>
    ''' menge is the only Decimal property in this class and uses ic.DecimalByIndex; all the others
    ''' go through ic.StringByIndex.
    ''' </summary>
    Public Property menge() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_menge)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_menge) = value
        End Set
    End Property
    Public Property meins() As String
        Get
            Return ic.StringByIndex(slotindex_meins)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_meins) = value
        End Set
    End Property
    Public Property potx1() As String
        Get
            Return ic.StringByIndex(slotindex_potx1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_potx1) = value
        End Set
    End Property
    Public Property sortf() As String
        Get
            Return ic.StringByIndex(slotindex_sortf)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_sortf) = value
        End Set
    End Property
    Public Property mfrpn() As String
        Get
            Return ic.StringByIndex(slotindex_mfrpn)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_mfrpn) = value
        End Set
    End Property
    ''' <summary>
    ''' matkl and wgbez sit in separate slots, so a caller that changes one leaves the other as it
    ''' was.
    ''' </summary>
    Public Property matkl() As String
        Get
            Return ic.StringByIndex(slotindex_matkl)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_matkl) = value
        End Set
    End Property
    Public Property wgbez() As String
        Get
            Return ic.StringByIndex(slotindex_wgbez)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_wgbez) = value
        End Set
    End Property
End Class
