Imports NormeLor
''' <summary>
''' One row of the weekly expense sheet (spesenbeleg.allspesen): an expense type with one spesen
''' receipt per weekday (spesenbeleg_1 = Monday … spesenbeleg_7 = Sunday) and the row sum.
''' </summary>
Public Class S10_spesenzeile
    Inherits NormeLor.Any
    ''' <summary>
    ''' The slot indexes are Shared, so one Initialize_slotindex call fills them for every
    ''' spesenzeile object and for S10_Slots_spesenzeile. Until that call they are all 0, and every
    ''' property below would use index 0.
    ''' </summary>
    Friend Shared slotindex_rtype As Integer 'Zeilentyp
    Friend Shared slotindex_spkzl As Integer 'Spesenart
    Friend Shared slotindex_sptxt As Integer 'Text der Spesenart
    Friend Shared slotindex_detail As Integer 'Detailfelder name;länge;eingabe;text|…
    Friend Shared slotindex_dtext As Integer 'Vorschlag Langtext
    Friend Shared slotindex_editor As Integer 'Langtext erfassen
    Friend Shared slotindex_persons As Integer 'Teilnehmer erfassen
    Friend Shared slotindex_spesenbeleg_1 As Integer
    Friend Shared slotindex_spesenbeleg_2 As Integer
    Friend Shared slotindex_spesenbeleg_3 As Integer
    Friend Shared slotindex_spesenbeleg_4 As Integer
    Friend Shared slotindex_spesenbeleg_5 As Integer
    Friend Shared slotindex_spesenbeleg_6 As Integer
    Friend Shared slotindex_spesenbeleg_7 As Integer
    Friend Shared slotindex_spesenbeleg_summe As Integer 'Zeilensumme
    ''' <summary>
    ''' This only matters for an object made with New in .NET code. Any.ic then creates the host
    ''' record for the class spesenzeile instead of the type name S10_spesenzeile or a subclass's
    ''' name. A host-made object gets its record through S10oncreate and ignores this name.
    ''' </summary>
    Sub New()
        S10classname = "spesenzeile"
    End Sub
    ''' <summary>
    ''' Each index is looked up by slot name through ic. For an object made with New, this first
    ''' read of ic creates its host record. The call overwrites the Shared indexes for the whole
    ''' class, so it must run before any property or Slot() accessor is used.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_rtype = ic.IndexByName("rtype")
        slotindex_spkzl = ic.IndexByName("spkzl")
        slotindex_sptxt = ic.IndexByName("sptxt")
        slotindex_detail = ic.IndexByName("detail")
        slotindex_dtext = ic.IndexByName("dtext")
        slotindex_editor = ic.IndexByName("editor")
        slotindex_persons = ic.IndexByName("persons")
        slotindex_spesenbeleg_1 = ic.IndexByName("spesenbeleg_1")
        slotindex_spesenbeleg_2 = ic.IndexByName("spesenbeleg_2")
        slotindex_spesenbeleg_3 = ic.IndexByName("spesenbeleg_3")
        slotindex_spesenbeleg_4 = ic.IndexByName("spesenbeleg_4")
        slotindex_spesenbeleg_5 = ic.IndexByName("spesenbeleg_5")
        slotindex_spesenbeleg_6 = ic.IndexByName("spesenbeleg_6")
        slotindex_spesenbeleg_7 = ic.IndexByName("spesenbeleg_7")
        slotindex_spesenbeleg_summe = ic.IndexByName("spesenbeleg_summe")
    End Sub
    ''' <summary>
    ''' Each property reads or writes the host record directly through ic and the Shared index; the
    ''' .NET object caches nothing. The ...ByIndex member used matches the property type, here
    ''' StringByIndex for a String slot.
    ''' </summary>
    Public Property rtype() As String
        Get
            Return ic.StringByIndex(slotindex_rtype)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_rtype) = value
        End Set
    End Property
    Public Property spkzl() As String
        Get
            Return ic.StringByIndex(slotindex_spkzl)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spkzl) = value
        End Set
    End Property
    Public Property sptxt() As String
        Get
            Return ic.StringByIndex(slotindex_sptxt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_sptxt) = value
        End Set
    End Property
    Public Property detail() As String
        Get
            Return ic.StringByIndex(slotindex_detail)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_detail) = value
        End Set
    End Property
    Public Property dtext() As String
        Get
            Return ic.StringByIndex(slotindex_dtext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dtext) = value
        End Set
    End Property
    Public Property editor() As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_editor)
        End Get
        Set(ByVal value As Boolean)
            ic.BooleanByIndex(slotindex_editor) = value
        End Set
    End Property
    Public Property persons() As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_persons)
        End Get
        Set(ByVal value As Boolean)
            ic.BooleanByIndex(slotindex_persons) = value
        End Set
    End Property
    ''' <summary>
    ''' ObjectByIndex's result is cast to spesen with CType. An empty slot passes through as
    ''' Nothing; an object of an unrelated class makes the cast throw InvalidCastException.
    ''' </summary>
    Public Property spesenbeleg_1() As spesen
        Get
            Return CType(ic.ObjectByIndex(slotindex_spesenbeleg_1), spesen)
        End Get
        Set(ByVal value As spesen)
            ic.ObjectByIndex(slotindex_spesenbeleg_1) = value
        End Set
    End Property
    ''' <summary>
    ''' The seven weekday properties differ only in the Shared index they use. Pairing a property
    ''' with the wrong index would move a receipt to another day without any error.
    ''' </summary>
    Public Property spesenbeleg_2() As spesen
        Get
            Return CType(ic.ObjectByIndex(slotindex_spesenbeleg_2), spesen)
        End Get
        Set(ByVal value As spesen)
            ic.ObjectByIndex(slotindex_spesenbeleg_2) = value
        End Set
    End Property
    Public Property spesenbeleg_3() As spesen
        Get
            Return CType(ic.ObjectByIndex(slotindex_spesenbeleg_3), spesen)
        End Get
        Set(ByVal value As spesen)
            ic.ObjectByIndex(slotindex_spesenbeleg_3) = value
        End Set
    End Property
    Public Property spesenbeleg_4() As spesen
        Get
            Return CType(ic.ObjectByIndex(slotindex_spesenbeleg_4), spesen)
        End Get
        Set(ByVal value As spesen)
            ic.ObjectByIndex(slotindex_spesenbeleg_4) = value
        End Set
    End Property
    Public Property spesenbeleg_5() As spesen
        Get
            Return CType(ic.ObjectByIndex(slotindex_spesenbeleg_5), spesen)
        End Get
        Set(ByVal value As spesen)
            ic.ObjectByIndex(slotindex_spesenbeleg_5) = value
        End Set
    End Property
    Public Property spesenbeleg_6() As spesen
        Get
            Return CType(ic.ObjectByIndex(slotindex_spesenbeleg_6), spesen)
        End Get
        Set(ByVal value As spesen)
            ic.ObjectByIndex(slotindex_spesenbeleg_6) = value
        End Set
    End Property
    Public Property spesenbeleg_7() As spesen
        Get
            Return CType(ic.ObjectByIndex(slotindex_spesenbeleg_7), spesen)
        End Get
        Set(ByVal value As spesen)
            ic.ObjectByIndex(slotindex_spesenbeleg_7) = value
        End Set
    End Property
    ''' <summary>
    ''' The row sum is a separate Decimal slot that this class only stores. Nothing here adds up
    ''' spesenbeleg_1 to spesenbeleg_7, so it holds whatever was last written to it.
    ''' </summary>
    Public Property spesenbeleg_summe() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_spesenbeleg_summe)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_spesenbeleg_summe) = value
        End Set
    End Property
    ''' <summary>
    ''' Each call returns a new S10_Slots_spesenzeile bound to this record's ic, so Slot().sptxt
    ''' works on the same host slot that the sptxt property reads and writes.
    ''' </summary>
    Public Function Slot() As S10_Slots_spesenzeile
        Return New S10_Slots_spesenzeile(ic)
    End Function
End Class

''' <summary>
''' Slot access: returns the NormeLor.Slot objects, through the indexes of S10_spesenzeile.
''' </summary>
Public Class S10_Slots_spesenzeile
    ''' <summary>
    ''' ic is the wrapper of the record whose slots are handed out; the indexes come from
    ''' S10_spesenzeile's Shared fields, which Initialize_slotindex must have filled.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    ''' <summary>
    ''' Only sptxt and spesenbeleg_summe get Slot objects here; the row's other slots are reached
    ''' through the typed properties or through Any.ByName.
    ''' </summary>
    Public ReadOnly Property sptxt() As NormeLor.Slot
        Get
            ' ic.SlotByIndex is called again on every read of the property, with whatever Shared
            ' index is set at that moment.
            Return ic.SlotByIndex(S10_spesenzeile.slotindex_sptxt)
        End Get
    End Property
    Public ReadOnly Property spesenbeleg_summe() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_spesenzeile.slotindex_spesenbeleg_summe)
        End Get
    End Property
End Class
