' Wraps one NormeLor object of class "rs10" in typed properties, each of which reads or writes a
' single slot of the inherited ic through a numeric index. The indices are kept in Friend Shared
' fields that Initialize_slotindex fills by looking up each slot's name string. Until that runs,
' each index field holds the Integer default 0, so it has to be called on an instance whose ic is
' set before any property or Slot() is used. Because the fields are Shared, one call serves all
' instances of the class. Slot() hands the same ic to an S10_Slots_rs10 wrapper.
Imports NormeLor

''' <summary>
''' Liste Komponente /Fertigungshilfsmittel Abschlussmeldung - Objektliste
''' </summary>
Public Class S10_rs10
    Inherits NormeLor.Any


    ''' <summary>
    ''' Only the class name is set here, and no slot index is resolved, so Initialize_slotindex
    ''' still has to be called before the properties give meaningful results.
    ''' </summary>
    Public Sub New()

        Me.S10classname = "rs10"

    End Sub

    ''' <summary>
    ''' Resolves each slot name through ic.IndexByName and stores the result in the shared field
    ''' that the matching property reads. The string literal binds a property to its slot, not the
    ''' property's own name, so renaming a property leaves its slot unchanged. A mistyped literal
    ''' hands the property whatever IndexByName returns for that name. A second call overwrites the
    ''' indices for all instances at once, because the fields are Shared.
    ''' </summary>
    Public Sub Initialize_slotindex()

        slotindex_matnr = ic.IndexByName("matnr")
        slotindex_maktx = ic.IndexByName("maktx")
        slotindex_charg = ic.IndexByName("charg")
        slotindex_menge = ic.IndexByName("menge")
        slotindex_bdmng = ic.IndexByName("bdmng")
        slotindex_rmeng = ic.IndexByName("rmeng")
        slotindex_omeng = ic.IndexByName("omeng")
        slotindex_meins = ic.IndexByName("meins")
        slotindex_bemot = ic.IndexByName("bemot")
        slotindex_lgort = ic.IndexByName("lgort")
        slotindex_nbest = ic.IndexByName("nbest")
        slotindex_mblnr = ic.IndexByName("mblnr")
        slotindex_mjahr = ic.IndexByName("mjahr")
        slotindex_werks = ic.IndexByName("werks")
        slotindex_budat = ic.IndexByName("budat")
        ' lgort_source and lgort_target are looked up by their own names, apart from lgort, and
        ' each gets its own index field.
        slotindex_lgort_source = ic.IndexByName("lgort_source")
        slotindex_lgort_target = ic.IndexByName("lgort_target")
        slotindex_bwart = ic.IndexByName("bwart")
        slotindex_wempf = ic.IndexByName("wempf")
        slotindex_matnr_out = ic.IndexByName("matnr_out")
        slotindex_meins_out = ic.IndexByName("meins_out")
        ' action and action_completed have no summary but are resolved the same way;
        ' action_completed is later read as a Boolean.
        slotindex_action = ic.IndexByName("action")
        slotindex_action_completed = ic.IndexByName("action_completed")
        slotindex_meins_pdf_out = ic.IndexByName("meins_pdf_out")
        slotindex_maktx_pdf_out = ic.IndexByName("maktx_pdf_out")
        slotindex_vbelnconsi = ic.IndexByName("vbelnconsi")
        slotindex_aufnr = ic.IndexByName("aufnr")
        slotindex_vornr = ic.IndexByName("vornr")
        slotindex_kunnr = ic.IndexByName("kunnr")

    End Sub

    ''' <summary>
    ''' Komponente
    ''' </summary>
    Public Property matnr() As String
        Get
            ' The property keeps no copy of its own: each get goes to ic through the shared index.
            ' If Initialize_slotindex has not run, the getter passes index 0.
            Return ic.StringByIndex(slotindex_matnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_matnr) = value
        End Set
    End Property
    ''' <summary>
    ''' Friend so that other code in the same assembly can read the index, and Shared so that one
    ''' lookup covers all rs10 instances.
    ''' </summary>
    Friend Shared slotindex_matnr As Integer

    ''' <summary>
    ''' Bezeichnung
    ''' </summary>
    Public Property maktx() As String
        Get
            Return ic.StringByIndex(slotindex_maktx)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_maktx) = value
        End Set
    End Property
    Friend Shared slotindex_maktx As Integer

    ''' <summary>
    ''' Charge
    ''' </summary>
    Public Property charg() As String
        Get
            Return ic.StringByIndex(slotindex_charg)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_charg) = value
        End Set
    End Property
    Friend Shared slotindex_charg As Integer

    ''' <summary>
    ''' Gesamtverbrauch
    ''' </summary>
    Public Property menge() As Decimal
        Get
            ' menge, bdmng, rmeng, omeng and nbest go through DecimalByIndex. Changing one of them
            ' to another numeric type means changing the accessor in both getter and setter.
            Return ic.DecimalByIndex(slotindex_menge)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_menge) = value
        End Set
    End Property
    Friend Shared slotindex_menge As Integer

    ''' <summary>
    ''' Gesamtbedarfsmenge  (Menge + Offene Menge)
    ''' </summary>
    Public Property bdmng() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_bdmng)
        End Get
        Set(ByVal value As Decimal)
            ' bdmng has a slot of its own, and nothing here computes it from menge and omeng. For
            ' the summary's relation to hold, a caller that writes menge 4 and omeng 6 also writes
            ' bdmng 10.
            ic.DecimalByIndex(slotindex_bdmng) = value
        End Set
    End Property
    Friend Shared slotindex_bdmng As Integer

    ''' <summary>
    ''' Menge (in ERFME)
    ''' </summary>
    Public Property rmeng() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_rmeng)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_rmeng) = value
        End Set
    End Property
    Friend Shared slotindex_rmeng As Integer

    ''' <summary>
    ''' Offene Menge
    ''' </summary>
    Public Property omeng() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_omeng)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_omeng) = value
        End Set
    End Property
    Friend Shared slotindex_omeng As Integer

    ''' <summary>
    ''' Basismengeneinheit
    ''' </summary>
    Public Property meins() As String
        Get
            Return ic.StringByIndex(slotindex_meins)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_meins) = value
        End Set
    End Property
    Friend Shared slotindex_meins As Integer

    ''' <summary>
    ''' Bemerkung
    ''' </summary>
    Public Property bemot() As String
        Get
            Return ic.StringByIndex(slotindex_bemot)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bemot) = value
        End Set
    End Property
    Friend Shared slotindex_bemot As Integer

    ''' <summary>
    ''' Lagerort
    ''' </summary>
    Public Property lgort() As String
        Get
            Return ic.StringByIndex(slotindex_lgort)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_lgort) = value
        End Set
    End Property
    Friend Shared slotindex_lgort As Integer

    ''' <summary>
    ''' Menge Bestückung (Entnahme) - Fertigungshilfsmittel
    ''' </summary>
    Public Property nbest() As Decimal
        Get
            ' nbest is a Decimal slot like the other quantities, resolved from "nbest".
            Return ic.DecimalByIndex(slotindex_nbest)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_nbest) = value
        End Set
    End Property
    Friend Shared slotindex_nbest As Integer

    ''' <summary>
    ''' Materialbelegnummer
    ''' </summary>
    Public Property mblnr() As String
        Get
            Return ic.StringByIndex(slotindex_mblnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_mblnr) = value
        End Set
    End Property
    Friend Shared slotindex_mblnr As Integer

    ''' <summary>
    ''' Materialbelegjahr
    ''' </summary>
    Public Property mjahr() As String
        Get
            Return ic.StringByIndex(slotindex_mjahr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_mjahr) = value
        End Set
    End Property
    Friend Shared slotindex_mjahr As Integer

    ''' <summary>
    ''' Werk
    ''' </summary>
    Public Property werks() As String
        Get
            Return ic.StringByIndex(slotindex_werks)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_werks) = value
        End Set
    End Property
    Friend Shared slotindex_werks As Integer

    ''' <summary>
    ''' Buchungsdatum im Beleg
    ''' </summary>
    Public Property budat() As Date
        Get
            ' budat is the one Date-typed slot in this class and goes through DateByIndex, so
            ' callers get a Date and do any text formatting themselves.
            Return ic.DateByIndex(slotindex_budat)
        End Get
        Set(ByVal value As Date)
            ic.DateByIndex(slotindex_budat) = value
        End Set
    End Property
    Friend Shared slotindex_budat As Integer

    ''' <summary>
    ''' Source of bill /Quelle Berichtigung
    ''' </summary>
    Public Property lgort_source() As String
        Get
            ' Source and target storage locations are separate string slots. Nothing here checks
            ' that they differ from each other or from lgort.
            Return ic.StringByIndex(slotindex_lgort_source)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_lgort_source) = value
        End Set
    End Property
    Friend Shared slotindex_lgort_source As Integer

    ''' <summary>
    ''' Target of account / target correction
    ''' </summary>
    Public Property lgort_target() As String
        Get
            Return ic.StringByIndex(slotindex_lgort_target)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_lgort_target) = value
        End Set
    End Property
    Friend Shared slotindex_lgort_target As Integer

    ''' <summary>
    ''' Ware Bewegungsart
    ''' </summary>
    Public Property bwart() As String
        Get
            Return ic.StringByIndex(slotindex_bwart)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bwart) = value
        End Set
    End Property
    Friend Shared slotindex_bwart As Integer

    ''' <summary>
    ''' Warenempfänger / Verbraucher
    ''' </summary>
    Public Property wempf() As String
        Get
            Return ic.StringByIndex(slotindex_wempf)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_wempf) = value
        End Set
    End Property
    Friend Shared slotindex_wempf As Integer

    ''' <summary>
    ''' Komponente Layout
    ''' </summary>
    Public Property matnr_out() As String
        Get
            ' matnr_out, meins_out, meins_pdf_out and maktx_pdf_out are separate string slots.
            ' Nothing in this class fills them from matnr, meins or maktx, so they keep their text
            ' until written directly.
            Return ic.StringByIndex(slotindex_matnr_out)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_matnr_out) = value
        End Set
    End Property
    Friend Shared slotindex_matnr_out As Integer

    ''' <summary>
    ''' Basismengeneinheit layout
    ''' </summary>
    Public Property meins_out() As String
        Get
            Return ic.StringByIndex(slotindex_meins_out)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_meins_out) = value
        End Set
    End Property
    Friend Shared slotindex_meins_out As Integer

    ''' <summary>
    ''' action has no summary. It is a plain string slot resolved from "action" like the others.
    ''' </summary>
    Public Property action() As String
        Get
            Return ic.StringByIndex(slotindex_action)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_action) = value
        End Set
    End Property
    Friend Shared slotindex_action As Integer

    ''' <summary>
    ''' This is the only Boolean slot here, read and written through BooleanByIndex.
    ''' </summary>
    Public Property action_completed() As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_action_completed)
        End Get
        Set(ByVal value As Boolean)
            ic.BooleanByIndex(slotindex_action_completed) = value
        End Set
    End Property
    Friend Shared slotindex_action_completed As Integer

    ''' <summary>
    ''' Basismengeneinheit pdf_out
    ''' </summary>
    Public Property meins_pdf_out() As String
        Get
            Return ic.StringByIndex(slotindex_meins_pdf_out)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_meins_pdf_out) = value
        End Set
    End Property
    Friend Shared slotindex_meins_pdf_out As Integer

    ''' <summary>
    ''' Bezeichnung short text
    ''' </summary>
    Public Property maktx_pdf_out() As String
        Get
            Return ic.StringByIndex(slotindex_maktx_pdf_out)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_maktx_pdf_out) = value
        End Set
    End Property
    Friend Shared slotindex_maktx_pdf_out As Integer

    ''' <summary>
    ''' Consignment order
    ''' </summary>
    Public Property vbelnconsi() As String
        Get
            Return ic.StringByIndex(slotindex_vbelnconsi)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vbelnconsi) = value
        End Set
    End Property
    Friend Shared slotindex_vbelnconsi As Integer

    ''' <summary>
    ''' Auftrag
    ''' </summary>
    Public Property aufnr() As String
        Get
            ' aufnr, vornr and kunnr also exist in S10_rs09, but each class has its own shared
            ' index fields, resolved against its own ic.
            Return ic.StringByIndex(slotindex_aufnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_aufnr) = value
        End Set
    End Property
    Friend Shared slotindex_aufnr As Integer

    ''' <summary>
    ''' Vorgangsnummer /Operation
    ''' </summary>
    Public Property vornr() As String
        Get
            Return ic.StringByIndex(slotindex_vornr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vornr) = value
        End Set
    End Property
    Friend Shared slotindex_vornr As Integer

    ''' <summary>
    ''' Kunde
    ''' </summary>
    Public Property kunnr() As String
        Get
            Return ic.StringByIndex(slotindex_kunnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kunnr) = value
        End Set
    End Property
    Friend Shared slotindex_kunnr As Integer

    ''' <summary>
    ''' Assigning to the function name sets the return value. Each call builds a new S10_Slots_rs10
    ''' and passes it this instance's ic.
    ''' </summary>
    Public Function Slot() As S10_Slots_rs10

        Slot = New S10_Slots_rs10(ic)

    End Function

End Class
