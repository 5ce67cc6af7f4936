' Gives typed string access to eleven named fields of a NormeLor object, from kunnr through brsch,
' and through Slot() to the NormeLor.Slot behind each. Every field's position is looked up by name
' in Initialize_slotindex and kept in a Shared index that both S10_addonkna1 and
' S10_Slots_addonkna1 read. That call has to come before any property is used; until then each
' index is 0 and every accessor passes 0. Getters and setters use the same index, so a value
' written through a property sits in the slot that S10_Slots_addonkna1 returns for it.
Imports NormeLor
Public Class S10_addonkna1
    Inherits NormeLor.Any

    '----------------------------------------------------------
    Friend Shared slotindex_kunnr As Integer
    ''' <summary>
    ''' Reads and writes kunnr through the Shared slotindex_kunnr; the index is fixed for all
    ''' instances once Initialize_slotindex has run.
    ''' </summary>
    Public Property kunnr() As String
        Get
            ' CType to String leaves a Nothing result as Nothing, so callers may get Nothing as
            ' well as text.
            kunnr = CType(ic.StringByIndex(slotindex_kunnr), String)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kunnr) = value
        End Set
    End Property

    '----------------------------------------------------------
    Friend Shared slotindex_land1 As Integer
    Public Property land1() As String
        Get
            land1 = CType(ic.StringByIndex(slotindex_land1), String)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_land1) = value
        End Set
    End Property

    '----------------------------------------------------------
    Friend Shared slotindex_name1 As Integer
    ''' <summary>
    ''' name1 and name2 each have their own index, looked up under their own name in
    ''' Initialize_slotindex.
    ''' </summary>
    Public Property name1() As String
        Get
            name1 = CType(ic.StringByIndex(slotindex_name1), String)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_name1) = value
        End Set
    End Property

    '----------------------------------------------------------
    Friend Shared slotindex_name2 As Integer
    Public Property name2() As String
        Get
            name2 = CType(ic.StringByIndex(slotindex_name2), String)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_name2) = value
        End Set
    End Property

    '----------------------------------------------------------
    Friend Shared slotindex_ort01 As Integer
    Public Property ort01() As String
        Get
            ort01 = CType(ic.StringByIndex(slotindex_ort01), String)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ort01) = value
        End Set
    End Property

    '----------------------------------------------------------
    Friend Shared slotindex_pstlz As Integer
    Public Property pstlz() As String
        Get
            pstlz = CType(ic.StringByIndex(slotindex_pstlz), String)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_pstlz) = value
        End Set
    End Property

    '----------------------------------------------------------
    Friend Shared slotindex_stras As Integer
    Public Property stras() As String
        Get
            stras = CType(ic.StringByIndex(slotindex_stras), String)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_stras) = value
        End Set
    End Property

    '----------------------------------------------------------
    Friend Shared slotindex_telf1 As Integer
    Public Property telf1() As String
        Get
            telf1 = CType(ic.StringByIndex(slotindex_telf1), String)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_telf1) = value
        End Set
    End Property

    '----------------------------------------------------------
    Friend Shared slotindex_telfx As Integer
    Public Property telfx() As String
        Get
            telfx = CType(ic.StringByIndex(slotindex_telfx), String)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_telfx) = value
        End Set
    End Property

    '----------------------------------------------------------
    Friend Shared slotindex_adrnr As Integer
    Public Property adrnr() As String
        Get
            adrnr = CType(ic.StringByIndex(slotindex_adrnr), String)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_adrnr) = value
        End Set
    End Property

    '----------------------------------------------------------
    Friend Shared slotindex_brsch As Integer
    Public Property brsch() As String
        Get
            brsch = CType(ic.StringByIndex(slotindex_brsch), String)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_brsch) = value
        End Set
    End Property

    ''' <summary>
    ''' Records "addonkna1" in the inherited S10classname and nothing else; the indices are not set
    ''' here.
    ''' </summary>
    Public Sub New()
        S10classname = "addonkna1"
    End Sub
    ''' <summary>
    ''' Must run after ic exists and before any access; as the fields are Shared, calling it on a
    ''' second instance overwrites the indices every instance uses.
    ''' </summary>
    Public Sub Initialize_slotindex()
        ' The order of these lookups does not matter, as each writes only its own field.
        slotindex_kunnr = ic.IndexByName("kunnr")
        slotindex_land1 = ic.IndexByName("land1")
        slotindex_name1 = ic.IndexByName("name1")
        slotindex_name2 = ic.IndexByName("name2")
        slotindex_ort01 = ic.IndexByName("ort01")
        slotindex_pstlz = ic.IndexByName("pstlz")
        slotindex_stras = ic.IndexByName("stras")
        slotindex_telf1 = ic.IndexByName("telf1")
        slotindex_telfx = ic.IndexByName("telfx")
        slotindex_adrnr = ic.IndexByName("adrnr")
        slotindex_brsch = ic.IndexByName("brsch")
    End Sub
    Public Function Slot() As S10_Slots_addonkna1
        ' Returns a new wrapper per call around this object's ic; wrappers hold no state beyond
        ' that reference.
        Slot = New S10_Slots_addonkna1(ic)
    End Function


End Class
''' <summary>
''' Returns the NormeLor.Slot behind each field instead of its value, using S10_addonkna1's Shared
''' indices; keep its properties in step with that class when fields change.
''' </summary>
Public Class S10_Slots_addonkna1
    ''' <summary>
    ''' Public field set from the constructor argument; every property reads its slot through it at
    ''' the moment of access.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property kunnr() As NormeLor.Slot
        Get
            ' Same index as S10_addonkna1.kunnr, so this slot and that property refer to one
            ' position.
            kunnr = ic.SlotByIndex(S10_addonkna1.slotindex_kunnr)
        End Get
    End Property
    Public ReadOnly Property land1() As NormeLor.Slot
        Get
            land1 = ic.SlotByIndex(S10_addonkna1.slotindex_land1)
        End Get
    End Property
    Public ReadOnly Property name1() As NormeLor.Slot
        Get
            name1 = ic.SlotByIndex(S10_addonkna1.slotindex_name1)
        End Get
    End Property
    Public ReadOnly Property name2() As NormeLor.Slot
        Get
            name2 = ic.SlotByIndex(S10_addonkna1.slotindex_name2)
        End Get
    End Property
    Public ReadOnly Property ort01() As NormeLor.Slot
        Get
            ort01 = ic.SlotByIndex(S10_addonkna1.slotindex_ort01)
        End Get
    End Property
    Public ReadOnly Property pstlz() As NormeLor.Slot
        Get
            pstlz = ic.SlotByIndex(S10_addonkna1.slotindex_pstlz)
        End Get
    End Property
    Public ReadOnly Property stras() As NormeLor.Slot
        Get
            stras = ic.SlotByIndex(S10_addonkna1.slotindex_stras)
        End Get
    End Property
    Public ReadOnly Property telf1() As NormeLor.Slot
        Get
            telf1 = ic.SlotByIndex(S10_addonkna1.slotindex_telf1)
        End Get
    End Property
    Public ReadOnly Property telfx() As NormeLor.Slot
        Get
            telfx = ic.SlotByIndex(S10_addonkna1.slotindex_telfx)
        End Get
    End Property
    Public ReadOnly Property adrnr() As NormeLor.Slot
        Get
            adrnr = ic.SlotByIndex(S10_addonkna1.slotindex_adrnr)
        End Get
    End Property
    Public ReadOnly Property brsch() As NormeLor.Slot
        Get
            ' Last of the eleven; a field added to S10_addonkna1 needs a matching property here
            ' and a lookup in Initialize_slotindex.
            brsch = ic.SlotByIndex(S10_addonkna1.slotindex_brsch)
        End Get
    End Property

End Class
