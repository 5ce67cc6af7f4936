Imports NormeLor

''' <summary>
''' S10_knc1 gives typed properties over the "knc1" fields of the wrapped object. Every property
''' goes through an index cached in a Shared field, so the class works correctly only after
''' Initialize_slotindex has run once against an object with the same field layout.
''' </summary>
Public Class S10_knc1
    Inherits Any

    ''' <summary>
    ''' The class name is a plain literal, so renaming this VB class leaves it unchanged.
    ''' </summary>
    Public Sub New()
        ' Only the name is set here; no index is looked up, so a new instance's properties still
        ' depend on whether Initialize_slotindex has already run on this or any other instance.
        S10classname = "knc1"
    End Sub

    ''' <summary>
    ''' These indexes are Shared, so one call to Initialize_slotindex on any instance sets them for
    ''' every S10_knc1 instance. Until that call they all hold the Integer default 0, and every
    ''' property would read and write the same slot 0 without any error being raised here. They are
    ''' Friend so that S10_Slots_knc1 can read them.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    ''' <summary>
    ''' Within this class only Initialize_slotindex writes these fields, but Friend access also lets
    ''' any code in the same assembly overwrite one, which would redirect that property for every
    ''' instance at once.
    ''' </summary>
    Friend Shared slotindex_kunnr As Integer
    Friend Shared slotindex_bukrs As Integer
    Friend Shared slotindex_gjahr As Integer
    ''' <summary>
    ''' erdat's index is an Integer like the rest; the slot is treated as a date only because its
    ''' property reads it with DateByIndex, while its neighbours use StringByIndex or
    ''' DecimalByIndex.
    ''' </summary>
    Friend Shared slotindex_erdat As Integer
    Friend Shared slotindex_usnam As Integer

    ''' <summary>
    ''' umsav stands on its own, outside the numbered groups below.
    ''' </summary>
    Friend Shared slotindex_umsav As Integer


    ''' <summary>
    ''' The numbered fields come in sixteen groups, 01 to 16, each with an s, an h and a u field: 16
    ''' × 3 = 48 slots. Adding or renaming a field means changing four places under the same name:
    ''' this Shared declaration, the lookup in Initialize_slotindex, the typed property and the
    ''' S10_Slots_knc1 property.
    ''' </summary>
    Friend Shared slotindex_um01s As Integer
    ''' <summary>
    ''' Within a group the fields are declared s, h, u, and the lookups and both property lists keep
    ''' that same order, so a missing or doubled member shows up when the lists are compared.
    ''' </summary>
    Friend Shared slotindex_um01h As Integer
    Friend Shared slotindex_um01u As Integer

    Friend Shared slotindex_um02s As Integer
    Friend Shared slotindex_um02h As Integer
    Friend Shared slotindex_um02u As Integer

    Friend Shared slotindex_um03s As Integer
    Friend Shared slotindex_um03h As Integer
    Friend Shared slotindex_um03u As Integer

    Friend Shared slotindex_um04s As Integer
    Friend Shared slotindex_um04h As Integer
    Friend Shared slotindex_um04u As Integer

    Friend Shared slotindex_um05s As Integer
    Friend Shared slotindex_um05h As Integer
    Friend Shared slotindex_um05u As Integer

    Friend Shared slotindex_um06s As Integer
    Friend Shared slotindex_um06h As Integer
    Friend Shared slotindex_um06u As Integer

    Friend Shared slotindex_um07s As Integer
    Friend Shared slotindex_um07h As Integer
    Friend Shared slotindex_um07u As Integer

    Friend Shared slotindex_um08s As Integer
    Friend Shared slotindex_um08h As Integer
    Friend Shared slotindex_um08u As Integer

    Friend Shared slotindex_um09s As Integer
    Friend Shared slotindex_um09h As Integer
    Friend Shared slotindex_um09u As Integer

    Friend Shared slotindex_um10s As Integer
    Friend Shared slotindex_um10h As Integer
    Friend Shared slotindex_um10u As Integer

    Friend Shared slotindex_um11s As Integer
    Friend Shared slotindex_um11h As Integer
    Friend Shared slotindex_um11u As Integer

    Friend Shared slotindex_um12s As Integer
    Friend Shared slotindex_um12h As Integer
    Friend Shared slotindex_um12u As Integer

    Friend Shared slotindex_um13s As Integer
    Friend Shared slotindex_um13h As Integer
    Friend Shared slotindex_um13u As Integer

    Friend Shared slotindex_um14s As Integer
    Friend Shared slotindex_um14h As Integer
    Friend Shared slotindex_um14u As Integer

    Friend Shared slotindex_um15s As Integer
    Friend Shared slotindex_um15h As Integer
    Friend Shared slotindex_um15u As Integer

    Friend Shared slotindex_um16s As Integer
    Friend Shared slotindex_um16h As Integer
    Friend Shared slotindex_um16u As Integer

    ''' <summary>
    ''' babzg, uabzg and kzins follow the sixteenth group but are looked up by their own names, so
    ''' their indexes do not depend on how many numbered groups there are.
    ''' </summary>
    Friend Shared slotindex_babzg As Integer
    Friend Shared slotindex_uabzg As Integer
    Friend Shared slotindex_kzins As Integer

    ''' <summary>
    ''' kumag is declared apart from the three before it, yet it is handled exactly like them: one
    ''' Shared index, one Decimal property and one Slot property.
    ''' </summary>
    Friend Shared slotindex_kumag As Integer

    ''' <summary>
    ''' The umxx names also exist in S10_knc1period, but each class keeps its own Shared index. The
    ''' same name may sit at a different index in each class, so these fields must never be used
    ''' with an S10_knc1period object.
    ''' </summary>
    Friend Shared slotindex_umxxh As Integer
    ''' <summary>
    ''' The umxx fields are declared in the order h, s, u, d, unlike the numbered groups' s, h, u;
    ''' the lookups and properties below follow this same umxx order.
    ''' </summary>
    Friend Shared slotindex_umxxs As Integer
    Friend Shared slotindex_umxxu As Integer
    Friend Shared slotindex_umxxd As Integer

    ''' <summary>
    ''' Caches each field's index by name, 63 lookups in all: 6 leading fields, umsav, the 48
    ''' numbered fields, babzg, uabzg, kzins, kumag and the 4 umxx fields. The lookups are
    ''' independent, so their order does not matter. The indexes come from this instance's object
    ''' but are stored for all instances, so calling this on an object with a different layout moves
    ''' every instance onto that layout. Calling it again on the same layout only rewrites the same
    ''' values. Nothing here checks the result of a lookup, so a misspelt name string is not caught
    ''' in this class.
    ''' </summary>
    Public Sub Initialize_slotindex()

        ' This is an instance method because each lookup goes through this instance's ic, so it
        ' needs an instance whose ic is usable. Each assignment takes effect at once, so while it
        ' runs some indexes hold the new layout and the rest the old one; it should finish before
        ' any other thread reads a property.
        slotindex_mandt = ic.IndexByName("mandt")
        ' Example: if IndexByName returns 4 for "kunnr", the kunnr property reads StringByIndex(4)
        ' and Slot().kunnr reads SlotByIndex(4) on the same object, until this method runs again.
        slotindex_kunnr = ic.IndexByName("kunnr")
        slotindex_bukrs = ic.IndexByName("bukrs")
        slotindex_gjahr = ic.IndexByName("gjahr")
        slotindex_erdat = ic.IndexByName("erdat")
        slotindex_usnam = ic.IndexByName("usnam")

        ' The string must match the field name as the object knows it; the VB property name umsav
        ' plays no part in finding the slot.
        slotindex_umsav = ic.IndexByName("umsav")

        ' Group numbers are written with two digits, so the first group's strings are "um01s",
        ' "um01h" and "um01u", not "um1s"; group 7's u field is looked up as "um07u".
        slotindex_um01s = ic.IndexByName("um01s")
        slotindex_um01h = ic.IndexByName("um01h")
        slotindex_um01u = ic.IndexByName("um01u")

        slotindex_um02s = ic.IndexByName("um02s")
        slotindex_um02h = ic.IndexByName("um02h")
        slotindex_um02u = ic.IndexByName("um02u")

        ' Each group repeats the same three lookups with only the number changed. Copying a block
        ' and updating the number in the string but not in the field name, or the reverse, still
        ' compiles and stores one group's index under another group's field.
        slotindex_um03s = ic.IndexByName("um03s")
        slotindex_um03h = ic.IndexByName("um03h")
        slotindex_um03u = ic.IndexByName("um03u")

        slotindex_um04s = ic.IndexByName("um04s")
        slotindex_um04h = ic.IndexByName("um04h")
        slotindex_um04u = ic.IndexByName("um04u")

        slotindex_um05s = ic.IndexByName("um05s")
        slotindex_um05h = ic.IndexByName("um05h")
        slotindex_um05u = ic.IndexByName("um05u")

        slotindex_um06s = ic.IndexByName("um06s")
        slotindex_um06h = ic.IndexByName("um06h")
        slotindex_um06u = ic.IndexByName("um06u")

        slotindex_um07s = ic.IndexByName("um07s")
        slotindex_um07h = ic.IndexByName("um07h")
        slotindex_um07u = ic.IndexByName("um07u")

        slotindex_um08s = ic.IndexByName("um08s")
        slotindex_um08h = ic.IndexByName("um08h")
        slotindex_um08u = ic.IndexByName("um08u")

        slotindex_um09s = ic.IndexByName("um09s")
        slotindex_um09h = ic.IndexByName("um09h")
        slotindex_um09u = ic.IndexByName("um09u")

        slotindex_um10s = ic.IndexByName("um10s")
        slotindex_um10h = ic.IndexByName("um10h")
        slotindex_um10u = ic.IndexByName("um10u")

        slotindex_um11s = ic.IndexByName("um11s")
        slotindex_um11h = ic.IndexByName("um11h")
        slotindex_um11u = ic.IndexByName("um11u")

        slotindex_um12s = ic.IndexByName("um12s")
        slotindex_um12h = ic.IndexByName("um12h")
        slotindex_um12u = ic.IndexByName("um12u")

        slotindex_um13s = ic.IndexByName("um13s")
        slotindex_um13h = ic.IndexByName("um13h")
        slotindex_um13u = ic.IndexByName("um13u")

        slotindex_um14s = ic.IndexByName("um14s")
        slotindex_um14h = ic.IndexByName("um14h")
        slotindex_um14u = ic.IndexByName("um14u")

        slotindex_um15s = ic.IndexByName("um15s")
        slotindex_um15h = ic.IndexByName("um15h")
        slotindex_um15u = ic.IndexByName("um15u")

        slotindex_um16s = ic.IndexByName("um16s")
        slotindex_um16h = ic.IndexByName("um16h")
        slotindex_um16u = ic.IndexByName("um16u")

        ' If the object holds babzg, uabzg and kzins in another order than they are listed here,
        ' each still gets its own index, since every lookup is by name.
        slotindex_babzg = ic.IndexByName("babzg")
        slotindex_uabzg = ic.IndexByName("uabzg")
        slotindex_kzins = ic.IndexByName("kzins")

        slotindex_kumag = ic.IndexByName("kumag")

        ' umxxd has no counterpart among the numbered fields, whose only letters are s, h and u;
        ' the d letter appears only in the umxx set.
        slotindex_umxxh = ic.IndexByName("umxxh")
        slotindex_umxxs = ic.IndexByName("umxxs")
        slotindex_umxxu = ic.IndexByName("umxxu")
        slotindex_umxxd = ic.IndexByName("umxxd")

    End Sub

    ''' <summary>
    ''' mandt, kunnr, bukrs, gjahr and usnam are Strings. gjahr is kept as text, so any ordering on
    ''' it is textual unless it is converted first; as text, "9" sorts after "10".
    ''' </summary>
    Public Property mandt As String
        Get
            ' The getter reads slotindex_mandt again on every call, so if Initialize_slotindex
            ' runs again with another layout, the next read of mandt on any instance already uses
            ' the new index.
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(value As String)
            ' The setter writes through the same index the getter reads, so a value set here comes
            ' back from mandt on the same object as long as the indexes are not re-initialized in
            ' between.
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property


    Public Property kunnr As String
        Get
            ' kunnr returns whatever StringByIndex yields for its slot; the property adds no
            ' trimming, padding or checking of its own.
            Return ic.StringByIndex(slotindex_kunnr)
        End Get
        Set(value As String)
            ' The value goes straight to StringByIndex, so how Nothing or over-long text is
            ' handled is decided by the object, not by this property.
            ic.StringByIndex(slotindex_kunnr) = value
        End Set
    End Property

    Public Property bukrs As String
        Get
            ' Two S10_knc1 instances over different objects share this index but each reads bukrs
            ' from its own object.
            Return ic.StringByIndex(slotindex_bukrs)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_bukrs) = value
        End Set
    End Property

    Public Property gjahr As String
        Get
            ' Because gjahr is text, numeric checks need a conversion first; comparing the
            ' returned String uses text rules, while Integer.Parse on it gives numeric order.
            Return ic.StringByIndex(slotindex_gjahr)
        End Get
        Set(value As String)
            ' Any String is accepted, including text that is not a number; nothing in this setter
            ' ties gjahr to a numeric format.
            ic.StringByIndex(slotindex_gjahr) = value
        End Set
    End Property

    ''' <summary>
    ''' erdat is the only field read as a DateTime. Its getter and setter must both stay on
    ''' DateByIndex, because the String and Decimal accessors used elsewhere would give a different
    ''' type.
    ''' </summary>
    Public Property erdat As DateTime
        Get
            ' DateTime is a value type, so this getter cannot yield Nothing; an unset slot cannot
            ' be told from a real date by testing for Nothing.
            Return ic.DateByIndex(slotindex_erdat)
        End Get
        Set(value As DateTime)
            ' Assigning Nothing to erdat in VB passes DateTime's default value, since a DateTime
            ' cannot hold Nothing; what the object stores for that value depends on DateByIndex.
            ic.DateByIndex(slotindex_erdat) = value
        End Set
    End Property

    Public Property usnam As String
        Get
            ' usnam is the last String field; every property after it is a Decimal except none,
            ' the only other non-String being erdat above.
            Return ic.StringByIndex(slotindex_usnam)
        End Get
        Set(value As String)
            ' Like the other String setters, this passes the value through without checking, so an
            ' empty string or Nothing reaches StringByIndex as given.
            ic.StringByIndex(slotindex_usnam) = value
        End Set
    End Property

    ''' <summary>
    ''' Every figure from umsav onward is a Decimal read and written through DecimalByIndex. Decimal
    ''' keeps base-10 fractions exact, so 0.1 + 0.2 gives exactly 0.3, which Double does not.
    ''' </summary>
    Public Property umsav As [Decimal]
        Get
            ' The property neither rounds nor rescales, so a Decimal's scale, such as 1.50 against
            ' 1.5, is returned as DecimalByIndex gives it.
            Return ic.DecimalByIndex(slotindex_umsav)
        End Get
        Set(value As [Decimal])
            ' Any Decimal passed here is already within Decimal's range of about ±7.9 × 10^28;
            ' overflow in a caller's arithmetic throws OverflowException before this setter is
            ' reached.
            ic.DecimalByIndex(slotindex_umsav) = value
        End Set
    End Property

    ''' <summary>
    ''' The 48 numbered properties all follow this pattern, and only the group number in the name
    ''' ties a property to its index. A slip that pairs um05s with slotindex_um06s would compile and
    ''' quietly read the wrong group, so name and index must be changed together.
    ''' </summary>
    Public Property um01s As [Decimal]
        Get
            ' um01s reads the s member of group 01; pairing it with slotindex_um01s is the only
            ' thing that links this property to the "um01s" string looked up in
            ' Initialize_slotindex.
            Return ic.DecimalByIndex(slotindex_um01s)
        End Get
        Set(value As [Decimal])
            ' Example: setting um01s to 12.5 writes 12.5 at slotindex_um01s; a later read of um01h
            ' uses slotindex_um01h, so it is unaffected unless IndexByName gave both names the
            ' same index.
            ic.DecimalByIndex(slotindex_um01s) = value
        End Set
    End Property

    Public Property um01h As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um01h)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um01h) = value
        End Set
    End Property

    Public Property um01u As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um01u)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um01u) = value
        End Set
    End Property

    ''' <summary>
    ''' Group 02 repeats group 01's three properties with only the number changed, in both the
    ''' property name and the index field.
    ''' </summary>
    Public Property um02s As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um02s)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um02s) = value
        End Set
    End Property

    Public Property um02h As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um02h)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um02h) = value
        End Set
    End Property

    Public Property um02u As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um02u)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um02u) = value
        End Set
    End Property

    ''' <summary>
    ''' Within a group the letters are just as easy to mix: um03s using slotindex_um03h would
    ''' compile, because every index field is an Integer, and would read the h slot.
    ''' </summary>
    Public Property um03s As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um03s)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um03s) = value
        End Set
    End Property

    Public Property um03h As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um03h)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um03h) = value
        End Set
    End Property

    Public Property um03u As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um03u)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um03u) = value
        End Set
    End Property

    ''' <summary>
    ''' No value is cached, so reading um04s twice asks the object twice and sees any change made
    ''' between the reads.
    ''' </summary>
    Public Property um04s As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um04s)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um04s) = value
        End Set
    End Property

    Public Property um04h As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um04h)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um04h) = value
        End Set
    End Property

    Public Property um04u As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um04u)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um04u) = value
        End Set
    End Property

    ''' <summary>
    ''' um05s, um05h and um05u are separate slots; setting one never updates the others, and no
    ''' property here keeps them in step.
    ''' </summary>
    Public Property um05s As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um05s)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um05s) = value
        End Set
    End Property

    Public Property um05h As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um05h)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um05h) = value
        End Set
    End Property

    Public Property um05u As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um05u)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um05u) = value
        End Set
    End Property

    ''' <summary>
    ''' Slot().um06s on the same instance uses the same index as this property, so both refer to one
    ''' field of the object.
    ''' </summary>
    Public Property um06s As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um06s)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um06s) = value
        End Set
    End Property

    Public Property um06h As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um06h)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um06h) = value
        End Set
    End Property

    Public Property um06u As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um06u)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um06u) = value
        End Set
    End Property

    ''' <summary>
    ''' A total over the sixteen s fields, such as um01s + um02s + … + um16s, has to be formed by
    ''' the caller; this class computes no sums.
    ''' </summary>
    Public Property um07s As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um07s)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um07s) = value
        End Set
    End Property

    Public Property um07h As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um07h)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um07h) = value
        End Set
    End Property

    Public Property um07u As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um07u)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um07u) = value
        End Set
    End Property

    ''' <summary>
    ''' The numbered run goes from 01 to 16 only; there is no um17 property, index field or lookup.
    ''' </summary>
    Public Property um08s As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um08s)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um08s) = value
        End Set
    End Property

    Public Property um08h As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um08h)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um08h) = value
        End Set
    End Property

    Public Property um08u As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um08u)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um08u) = value
        End Set
    End Property

    ''' <summary>
    ''' um09s is the last group needing a leading zero in its name: um09s, not um9s.
    ''' </summary>
    Public Property um09s As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um09s)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um09s) = value
        End Set
    End Property

    Public Property um09h As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um09h)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um09h) = value
        End Set
    End Property

    Public Property um09u As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um09u)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um09u) = value
        End Set
    End Property

    ''' <summary>
    ''' From group 10 on the number needs no padding, so names such as um10s keep the same
    ''' five-character length as um01s.
    ''' </summary>
    Public Property um10s As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um10s)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um10s) = value
        End Set
    End Property

    Public Property um10h As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um10h)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um10h) = value
        End Set
    End Property

    Public Property um10u As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um10u)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um10u) = value
        End Set
    End Property

    Public Property um11s As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um11s)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um11s) = value
        End Set
    End Property

    ''' <summary>
    ''' um11h's getter and setter both use slotindex_um11h; changing only one of them would make a
    ''' value written here come back from a different field.
    ''' </summary>
    Public Property um11h As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um11h)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um11h) = value
        End Set
    End Property

    Public Property um11u As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um11u)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um11u) = value
        End Set
    End Property

    Public Property um12s As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um12s)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um12s) = value
        End Set
    End Property

    Public Property um12h As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um12h)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um12h) = value
        End Set
    End Property

    Public Property um12u As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um12u)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um12u) = value
        End Set
    End Property

    Public Property um13s As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um13s)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um13s) = value
        End Set
    End Property

    Public Property um13h As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um13h)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um13h) = value
        End Set
    End Property

    Public Property um13u As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um13u)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um13u) = value
        End Set
    End Property

    Public Property um14s As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um14s)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um14s) = value
        End Set
    End Property

    Public Property um14h As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um14h)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um14h) = value
        End Set
    End Property

    Public Property um14u As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um14u)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um14u) = value
        End Set
    End Property

    Public Property um15s As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um15s)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um15s) = value
        End Set
    End Property

    Public Property um15h As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um15h)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um15h) = value
        End Set
    End Property

    Public Property um15u As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um15u)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um15u) = value
        End Set
    End Property

    ''' <summary>
    ''' Group 16 is the last numbered group; after it come the unnumbered Decimal fields babzg,
    ''' uabzg, kzins and kumag.
    ''' </summary>
    Public Property um16s As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um16s)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um16s) = value
        End Set
    End Property

    Public Property um16h As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um16h)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um16h) = value
        End Set
    End Property

    Public Property um16u As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_um16u)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_um16u) = value
        End Set
    End Property

    ''' <summary>
    ''' babzg belongs to no group and has no s, h or u counterpart, but is otherwise the same
    ''' Decimal pass-through.
    ''' </summary>
    Public Property babzg As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_babzg)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_babzg) = value
        End Set
    End Property

    ''' <summary>
    ''' uabzg differs from babzg only in its first letter, so slotindex_babzg and slotindex_uabzg
    ''' are easy to swap; each property must use the index matching its own name.
    ''' </summary>
    Public Property uabzg As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_uabzg)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_uabzg) = value
        End Set
    End Property

    ''' <summary>
    ''' kzins is held as a Decimal like the amounts around it, not as a String.
    ''' </summary>
    Public Property kzins As [Decimal]
        Get
            ' Setting kzins from text needs a conversion first, and Decimal.Parse of a string such
            ' as "1,5" depends on the current culture's decimal separator.
            Return ic.DecimalByIndex(slotindex_kzins)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_kzins) = value
        End Set
    End Property

    Public Property kumag As [Decimal]
        Get
            ' Decimal is a value type, so the value returned is a copy; changing it in a local
            ' variable changes nothing in the object until it is assigned back through the setter.
            Return ic.DecimalByIndex(slotindex_kumag)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_kumag) = value
        End Set
    End Property

    ''' <summary>
    ''' These four umxx properties are separate from the numbered groups and are not computed from
    ''' them here. Each one only reads or writes its own slot.
    ''' </summary>
    Public Property umxxh As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_umxxh)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_umxxh) = value
        End Set
    End Property

    Public Property umxxs As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_umxxs)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_umxxs) = value
        End Set
    End Property

    Public Property umxxu As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_umxxu)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_umxxu) = value
        End Set
    End Property

    Public Property umxxd As [Decimal]
        Get
            ' umxxd is the only d-suffixed property in this class and follows the same Decimal
            ' pattern as umxxh, umxxs and umxxu.
            Return ic.DecimalByIndex(slotindex_umxxd)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_umxxd) = value
        End Set
    End Property

    ''' <summary>
    ''' Returns a new S10_Slots_knc1 on every call, built around this object's ic. Its properties
    ''' read the Shared indexes of S10_knc1, so Initialize_slotindex must have run before they are
    ''' used.
    ''' </summary>
    Public Function Slot() As S10_Slots_knc1
        ' Each call builds a distinct wrapper, so two results compare as different with Is even
        ' though both use this instance's ic; replacing ic on one wrapper changes neither the
        ' other wrapper nor this instance.
        Return New S10_Slots_knc1(ic)
    End Function


End Class

''' <summary>
''' S10_Slots_knc1 exposes the NormeLor.Slot behind each field rather than the field's value. It has
''' no indexes of its own; every property reads the matching Shared index of S10_knc1, so both
''' classes must list the same names. ic is a Public field, so it can be replaced after
''' construction, and the properties then use the new object.
''' </summary>
Public Class S10_Slots_knc1
    ''' <summary>
    ''' ic is the wrapper's only state, and the constructor stores myic without any check, so any
    ''' problem with it shows up only when a property calls SlotByIndex.
    ''' </summary>
    Public ic As SmaragdObject
    Public Sub New(myic As SmaragdObject)
        ic = myic
    End Sub

    ''' <summary>
    ''' ReadOnly only prevents reassigning the property itself. What can be done with the returned
    ''' Slot depends on NormeLor.Slot.
    ''' </summary>
    Public ReadOnly Property mandt As NormeLor.Slot
        Get
            ' S10_knc1.slotindex_mandt is read each time the getter runs, not when the wrapper is
            ' built, so re-running Initialize_slotindex after creating a wrapper changes which
            ' slot this and every other property returns.
            Return ic.SlotByIndex(S10_knc1.slotindex_mandt)
        End Get

    End Property


    Public ReadOnly Property kunnr As NormeLor.Slot
        Get
            ' Each read calls SlotByIndex again; whether two reads of kunnr return the same Slot
            ' object depends on SlotByIndex.
            Return ic.SlotByIndex(S10_knc1.slotindex_kunnr)
        End Get

    End Property

    Public ReadOnly Property bukrs As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_bukrs)
        End Get

    End Property

    Public ReadOnly Property gjahr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_gjahr)
        End Get

    End Property

    Public ReadOnly Property erdat As NormeLor.Slot
        Get
            ' erdat's Slot has the same NormeLor.Slot type as the String and Decimal fields, so
            ' the wrapper gives no hint of the field's type; its typed counterpart is the DateTime
            ' property in S10_knc1.
            Return ic.SlotByIndex(S10_knc1.slotindex_erdat)
        End Get

    End Property

    Public ReadOnly Property usnam As NormeLor.Slot
        Get
            ' usnam here and usnam in S10_knc1 use the same index, so both address one field when
            ' the two ic references are the same object.
            Return ic.SlotByIndex(S10_knc1.slotindex_usnam)
        End Get

    End Property

    Public ReadOnly Property umsav As NormeLor.Slot
        Get
            ' The wrapper cannot set up the indexes itself, because Initialize_slotindex belongs
            ' to S10_knc1 instances; some S10_knc1 must have run it first.
            Return ic.SlotByIndex(S10_knc1.slotindex_umsav)
        End Get

    End Property


    ''' <summary>
    ''' The numbered Slot properties mirror the typed properties in S10_knc1, one per field, and
    ''' rely on the same name-to-index pairing.
    ''' </summary>
    Public ReadOnly Property um01s As NormeLor.Slot
        Get
            ' With no setters, these properties only hand out the Slot; the wrapper offers no way
            ' to make um01s refer to a different slot.
            Return ic.SlotByIndex(S10_knc1.slotindex_um01s)
        End Get

    End Property

    Public ReadOnly Property um01h As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um01h)
        End Get

    End Property

    Public ReadOnly Property um01u As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um01u)
        End Get

    End Property

    ''' <summary>
    ''' Each Slot property differs from its neighbours only in the index field it names; pairing
    ''' um02s with slotindex_um02h would compile and return the h slot.
    ''' </summary>
    Public ReadOnly Property um02s As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um02s)
        End Get

    End Property

    Public ReadOnly Property um02h As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um02h)
        End Get

    End Property

    Public ReadOnly Property um02u As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um02u)
        End Get

    End Property

    Public ReadOnly Property um03s As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um03s)
        End Get

    End Property

    Public ReadOnly Property um03h As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um03h)
        End Get

    End Property

    Public ReadOnly Property um03u As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um03u)
        End Get

    End Property

    Public ReadOnly Property um04s As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um04s)
        End Get

    End Property

    Public ReadOnly Property um04h As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um04h)
        End Get

    End Property

    Public ReadOnly Property um04u As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um04u)
        End Get

    End Property

    ''' <summary>
    ''' um05s here depends on the same Friend field as S10_knc1.um05s, so a change to
    ''' slotindex_um05s moves both at once.
    ''' </summary>
    Public ReadOnly Property um05s As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um05s)
        End Get

    End Property

    Public ReadOnly Property um05h As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um05h)
        End Get

    End Property

    Public ReadOnly Property um05u As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um05u)
        End Get

    End Property

    Public ReadOnly Property um06s As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um06s)
        End Get

    End Property

    Public ReadOnly Property um06h As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um06h)
        End Get

    End Property

    Public ReadOnly Property um06u As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um06u)
        End Get

    End Property

    Public ReadOnly Property um07s As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um07s)
        End Get

    End Property

    Public ReadOnly Property um07h As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um07h)
        End Get

    End Property

    Public ReadOnly Property um07u As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um07u)
        End Get

    End Property

    ''' <summary>
    ''' Group 08's three Slot properties follow the same s, h, u order as the declarations, lookups
    ''' and typed properties.
    ''' </summary>
    Public ReadOnly Property um08s As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um08s)
        End Get

    End Property

    Public ReadOnly Property um08h As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um08h)
        End Get

    End Property

    Public ReadOnly Property um08u As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um08u)
        End Get

    End Property

    Public ReadOnly Property um09s As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um09s)
        End Get

    End Property

    Public ReadOnly Property um09h As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um09h)
        End Get

    End Property

    Public ReadOnly Property um09u As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um09u)
        End Get

    End Property

    Public ReadOnly Property um10s As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um10s)
        End Get

    End Property

    Public ReadOnly Property um10h As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um10h)
        End Get

    End Property

    Public ReadOnly Property um10u As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um10u)
        End Get

    End Property

    ''' <summary>
    ''' A Slot property can only name an index field that exists in S10_knc1; adding one here
    ''' without adding the field there does not compile.
    ''' </summary>
    Public ReadOnly Property um11s As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um11s)
        End Get

    End Property

    Public ReadOnly Property um11h As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um11h)
        End Get

    End Property

    Public ReadOnly Property um11u As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um11u)
        End Get

    End Property

    Public ReadOnly Property um12s As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um12s)
        End Get

    End Property

    Public ReadOnly Property um12h As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um12h)
        End Get

    End Property

    Public ReadOnly Property um12u As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um12u)
        End Get

    End Property

    Public ReadOnly Property um13s As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um13s)
        End Get

    End Property

    Public ReadOnly Property um13h As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um13h)
        End Get

    End Property

    Public ReadOnly Property um13u As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um13u)
        End Get

    End Property

    ''' <summary>
    ''' um14s here and um14s on S10_knc1 are two views of one index: that one gives the Decimal
    ''' value, this one the Slot.
    ''' </summary>
    Public ReadOnly Property um14s As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um14s)
        End Get

    End Property

    Public ReadOnly Property um14h As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um14h)
        End Get

    End Property

    Public ReadOnly Property um14u As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um14u)
        End Get

    End Property

    Public ReadOnly Property um15s As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um15s)
        End Get

    End Property

    Public ReadOnly Property um15h As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um15h)
        End Get

    End Property

    Public ReadOnly Property um15u As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um15u)
        End Get

    End Property

    ''' <summary>
    ''' Group 16's Slot properties end the numbered run, matching the last group declared in
    ''' S10_knc1.
    ''' </summary>
    Public ReadOnly Property um16s As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um16s)
        End Get

    End Property

    Public ReadOnly Property um16h As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um16h)
        End Get

    End Property

    Public ReadOnly Property um16u As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_um16u)
        End Get

    End Property

    ''' <summary>
    ''' babzg, uabzg, kzins and kumag come after the numbered groups here as in S10_knc1; the order
    ''' of the properties has no effect on which slot each returns.
    ''' </summary>
    Public ReadOnly Property babzg As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_babzg)
        End Get

    End Property

    Public ReadOnly Property uabzg As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_uabzg)
        End Get

    End Property

    ''' <summary>
    ''' kzins returns the same Slot type as every other field here; its Decimal handling in S10_knc1
    ''' does not apply through this property.
    ''' </summary>
    Public ReadOnly Property kzins As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_kzins)
        End Get

    End Property

    Public ReadOnly Property kumag As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_kumag)
        End Get

    End Property

    ''' <summary>
    ''' These read S10_knc1's umxx indexes, so the wrapper should only be built over an object with
    ''' the S10_knc1 layout.
    ''' </summary>
    Public ReadOnly Property umxxh As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_umxxh)
        End Get

    End Property

    Public ReadOnly Property umxxs As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_umxxs)
        End Get

    End Property

    Public ReadOnly Property umxxu As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1.slotindex_umxxu)
        End Get

    End Property

    Public ReadOnly Property umxxd As NormeLor.Slot
        Get
            ' umxxd is the last property; like every other one in this class it returns
            ' ic.SlotByIndex for one Shared index of S10_knc1 and does nothing else.
            Return ic.SlotByIndex(S10_knc1.slotindex_umxxd)
        End Get

    End Property
End Class
