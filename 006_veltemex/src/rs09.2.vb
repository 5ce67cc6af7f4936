' Maps a NormeLor "rs09" object onto typed properties. Its slots cover order and operation keys,
' actual start and end dates and times, durations, equipment and customer data, colours, and
' output fields. S10_Slots_rs09 exposes the Slot objects themselves. Initialize_slotindex resolves
' the 39 slot names once into Friend Shared fields, and both the S10_rs09 properties and the
' wrapper read those fields at each access. That method therefore has to run on an instance with
' its ic set before either is used, and calling it again changes the indices for all instances.
Imports NormeLor

''' <summary>
''' Liste Abschlussmeldungen - Objektliste
''' </summary>
Public Class S10_rs09
    Inherits NormeLor.Any


    ''' <summary>
    ''' Only the class name is stored, and no index is resolved, so the shared fields stay 0 until
    ''' Initialize_slotindex runs.
    ''' </summary>
    Public Sub New()

        Me.S10classname = "rs09"

    End Sub

    ''' <summary>
    ''' Each IndexByName result goes into the field that the property of the same name reads. The
    ''' string literals bind properties to slots, so this list, the properties and the wrapper have
    ''' to stay in step when a slot is added or renamed. A property whose field is never set here
    ''' keeps index 0.
    ''' </summary>
    Public Sub Initialize_slotindex()

        slotindex_aufnr = ic.IndexByName("aufnr")
        slotindex_vornr = ic.IndexByName("vornr")
        slotindex_rueck = ic.IndexByName("rueck")
        slotindex_rmzhl = ic.IndexByName("rmzhl")
        slotindex_arbid = ic.IndexByName("arbid")
        slotindex_budat = ic.IndexByName("budat")
        slotindex_ismnw = ic.IndexByName("ismnw")
        slotindex_ismne = ic.IndexByName("ismne")
        ' Dates and times are split into separate slots. isdd and iedd are read as Date, while
        ' isdz and iedz are read as String.
        slotindex_isdd = ic.IndexByName("isdd")
        slotindex_isdz = ic.IndexByName("isdz")
        slotindex_iedd = ic.IndexByName("iedd")
        slotindex_iedz = ic.IndexByName("iedz")
        slotindex_learr = ic.IndexByName("learr")
        slotindex_learrt = ic.IndexByName("learrt")
        slotindex_ltxa1 = ic.IndexByName("ltxa1")
        slotindex_idaur = ic.IndexByName("idaur")
        slotindex_idaue = ic.IndexByName("idaue")
        slotindex_equnr = ic.IndexByName("equnr")
        slotindex_eqktx = ic.IndexByName("eqktx")
        slotindex_kunnr = ic.IndexByName("kunnr")
        slotindex_name1 = ic.IndexByName("name1")
        slotindex_bemot = ic.IndexByName("bemot")
        ' The three colour slots are read as Integer, not as strings.
        slotindex_color1 = ic.IndexByName("color1")
        slotindex_color2 = ic.IndexByName("color2")
        slotindex_hatchcolor = ic.IndexByName("hatchcolor")
        slotindex_aufnr_out = ic.IndexByName("aufnr_out")
        slotindex_isdz_out = ic.IndexByName("isdz_out")
        slotindex_iedz_out = ic.IndexByName("iedz_out")
        slotindex_ismne_out = ic.IndexByName("ismne_out")
        slotindex_ismne_pdf_out = ic.IndexByName("ismne_pdf_out")
        ' The _sel slots are resolved separately from isdz and iedz and from the _out slots, so
        ' each of these names has its own index.
        slotindex_isdz_sel = ic.IndexByName("isdz_sel")
        slotindex_iedz_sel = ic.IndexByName("iedz_sel")
        slotindex_isddymd = ic.IndexByName("isddymd")
        slotindex_ieddymd = ic.IndexByName("ieddymd")
        ' isdd2 and iedd2 are separate String slots, distinct from the Date slots isdd and iedd
        ' resolved above.
        slotindex_isdd2 = ic.IndexByName("isdd2")
        slotindex_iedd2 = ic.IndexByName("iedd2")
        ' idaur_calc has its own slot and is read as Double, while idaur is read as Decimal.
        slotindex_idaur_calc = ic.IndexByName("idaur_calc")
        slotindex_longtext = ic.IndexByName("longtext")
        slotindex_grund_inp = ic.IndexByName("grund_inp")

    End Sub

    ''' <summary>
    ''' Auftrag
    ''' </summary>
    Public Property aufnr() As String
        Get
            ' The property keeps no copy of the value; each get and set goes straight to ic
            ' through the shared index.
            Return ic.StringByIndex(slotindex_aufnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_aufnr) = value
        End Set
    End Property
    ''' <summary>
    ''' Friend so that S10_Slots_rs09.aufnr can read it, and Shared so that one lookup covers all
    ''' rs09 instances.
    ''' </summary>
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
    ''' Rückmeldezähler für Rückmeldungen
    ''' </summary>
    Public Property rueck() As String
        Get
            ' rueck and rmzhl are stored as strings, so a comparison between two counters is a
            ' string comparison; for example, "10" orders before "9".
            Return ic.StringByIndex(slotindex_rueck)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_rueck) = value
        End Set
    End Property
    Friend Shared slotindex_rueck As Integer

    ''' <summary>
    ''' Rückmeldezähler für Arbeitszeitticket
    ''' </summary>
    Public Property rmzhl() As String
        Get
            Return ic.StringByIndex(slotindex_rmzhl)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_rmzhl) = value
        End Set
    End Property
    Friend Shared slotindex_rmzhl As Integer

    ''' <summary>
    ''' Arbeitsplatz
    ''' </summary>
    Public Property arbid() As String
        Get
            Return ic.StringByIndex(slotindex_arbid)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_arbid) = value
        End Set
    End Property
    Friend Shared slotindex_arbid As Integer

    ''' <summary>
    ''' Buchungsdatum für gesamte Rückmeldung
    ''' </summary>
    Public Property budat() As Date
        Get
            ' budat goes through DateByIndex, so callers get a Date and not text.
            Return ic.DateByIndex(slotindex_budat)
        End Get
        Set(ByVal value As Date)
            ic.DateByIndex(slotindex_budat) = value
        End Set
    End Property
    Friend Shared slotindex_budat As Integer

    ''' <summary>
    ''' Gesamtistleistung (bisherige Rückmeldemenge + aktuelle Rückmeldemenge)
    ''' </summary>
    Public Property ismnw() As Decimal
        Get
            ' This total is a slot of its own, and nothing here adds the previous and current
            ' amounts. For the summary's sum to hold, a caller with 5 already reported and 3 now
            ' writes 8.
            Return ic.DecimalByIndex(slotindex_ismnw)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_ismnw) = value
        End Set
    End Property
    Friend Shared slotindex_ismnw As Integer

    ''' <summary>
    ''' Mengeneinheit
    ''' </summary>
    Public Property ismne() As String
        Get
            Return ic.StringByIndex(slotindex_ismne)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ismne) = value
        End Set
    End Property
    Friend Shared slotindex_ismne As Integer

    ''' <summary>
    ''' Startdatum Ist des Vorgangs
    ''' </summary>
    Public Property isdd() As Date
        Get
            ' The start is split across this Date slot and the String slot isdz. Nothing here
            ' joins them, so a full start timestamp needs isdd combined with the parsed text of
            ' isdz.
            Return ic.DateByIndex(slotindex_isdd)
        End Get
        Set(ByVal value As Date)
            ic.DateByIndex(slotindex_isdd) = value
        End Set
    End Property
    Friend Shared slotindex_isdd As Integer

    ''' <summary>
    ''' Startzeit Ist des Vorgangs
    ''' </summary>
    Public Property isdz() As String
        Get
            Return ic.StringByIndex(slotindex_isdz)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_isdz) = value
        End Set
    End Property
    Friend Shared slotindex_isdz As Integer

    ''' <summary>
    ''' Endedatum Ist des Vorgangs
    ''' </summary>
    Public Property iedd() As Date
        Get
            ' Like isdd and isdz, the end date is a Date and the end time iedz is a separate
            ' String. Neither pair is checked here for the end coming after the start.
            Return ic.DateByIndex(slotindex_iedd)
        End Get
        Set(ByVal value As Date)
            ic.DateByIndex(slotindex_iedd) = value
        End Set
    End Property
    Friend Shared slotindex_iedd As Integer

    ''' <summary>
    ''' Endezeit Ist des Vorgangs
    ''' </summary>
    Public Property iedz() As String
        Get
            Return ic.StringByIndex(slotindex_iedz)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_iedz) = value
        End Set
    End Property
    Friend Shared slotindex_iedz As Integer

    ''' <summary>
    ''' Grund für eine Störung
    ''' </summary>
    Public Property learr() As String
        Get
            ' learr, learrt and grund_inp are three independent string slots. Writing grund_inp
            ' does not fill learr or learrt here.
            Return ic.StringByIndex(slotindex_learr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_learr) = value
        End Set
    End Property
    Friend Shared slotindex_learr As Integer

    ''' <summary>
    ''' Text zu Grund für eine Störung
    ''' </summary>
    Public Property learrt() As String
        Get
            Return ic.StringByIndex(slotindex_learrt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_learrt) = value
        End Set
    End Property
    Friend Shared slotindex_learrt As Integer

    ''' <summary>
    ''' Bezeichnung / Grund
    ''' </summary>
    Public Property ltxa1() As String
        Get
            Return ic.StringByIndex(slotindex_ltxa1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ltxa1) = value
        End Set
    End Property
    Friend Shared slotindex_ltxa1 As Integer

    ''' <summary>
    ''' Vorgangsdauer
    ''' </summary>
    Public Property idaur() As Decimal
        Get
            ' idaur goes through DecimalByIndex, while idaur_calc below uses DoubleByIndex.
            ' Comparing or converting between them mixes Decimal and Double, and Double cannot
            ' hold values such as 0.1 exactly.
            Return ic.DecimalByIndex(slotindex_idaur)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_idaur) = value
        End Set
    End Property
    Friend Shared slotindex_idaur As Integer

    ''' <summary>
    ''' Einheit Vorgangsdauer
    ''' </summary>
    Public Property idaue() As String
        Get
            ' The unit lives apart from idaur. Nothing here converts idaur when idaue is changed.
            Return ic.StringByIndex(slotindex_idaue)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_idaue) = value
        End Set
    End Property
    Friend Shared slotindex_idaue As Integer

    ''' <summary>
    ''' Equipmentnummer
    ''' </summary>
    Public Property equnr() As String
        Get
            Return ic.StringByIndex(slotindex_equnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_equnr) = value
        End Set
    End Property
    Friend Shared slotindex_equnr As Integer

    ''' <summary>
    ''' Equipmentbezeichnung
    ''' </summary>
    Public Property eqktx() As String
        Get
            Return ic.StringByIndex(slotindex_eqktx)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_eqktx) = value
        End Set
    End Property
    Friend Shared slotindex_eqktx As Integer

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
    ''' Kundenname
    ''' </summary>
    Public Property name1() As String
        Get
            ' name1 is a separate slot from kunnr. Nothing in this class looks the name up from
            ' the customer number.
            Return ic.StringByIndex(slotindex_name1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_name1) = value
        End Set
    End Property
    Friend Shared slotindex_name1 As Integer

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
    ''' Color 1
    ''' </summary>
    Public Property color1() As Integer
        Get
            ' color1, color2 and hatchcolor go through IntegerByIndex, and these properties add no
            ' range check of their own.
            Return ic.IntegerByIndex(slotindex_color1)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_color1) = value
        End Set
    End Property
    Friend Shared slotindex_color1 As Integer

    ''' <summary>
    ''' Color 2
    ''' </summary>
    Public Property color2() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_color2)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_color2) = value
        End Set
    End Property
    Friend Shared slotindex_color2 As Integer

    ''' <summary>
    ''' Hatchcolor
    ''' </summary>
    Public Property hatchcolor() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_hatchcolor)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_hatchcolor) = value
        End Set
    End Property
    Friend Shared slotindex_hatchcolor As Integer

    ''' <summary>
    ''' Auftrag Layout
    ''' </summary>
    Public Property aufnr_out() As String
        Get
            ' The _out slots are separate strings. Nothing here derives them from aufnr, isdz,
            ' iedz or ismne, so after a source value changes, the matching _out slot keeps its old
            ' text until written.
            Return ic.StringByIndex(slotindex_aufnr_out)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_aufnr_out) = value
        End Set
    End Property
    Friend Shared slotindex_aufnr_out As Integer

    ''' <summary>
    ''' Startzeit Ist-Auflösung
    ''' </summary>
    Public Property isdz_out() As String
        Get
            Return ic.StringByIndex(slotindex_isdz_out)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_isdz_out) = value
        End Set
    End Property
    Friend Shared slotindex_isdz_out As Integer

    ''' <summary>
    ''' Endezeit Ist-Auflösung
    ''' </summary>
    Public Property iedz_out() As String
        Get
            Return ic.StringByIndex(slotindex_iedz_out)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_iedz_out) = value
        End Set
    End Property
    Friend Shared slotindex_iedz_out As Integer

    ''' <summary>
    ''' Gesamtistleistung (bisherige Rückmeldemenge + aktuelle Rückmeldemen
    ''' </summary>
    Public Property ismne_out() As String
        Get
            Return ic.StringByIndex(slotindex_ismne_out)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ismne_out) = value
        End Set
    End Property
    Friend Shared slotindex_ismne_out As Integer

    ''' <summary>
    ''' Report version
    ''' </summary>
    Public Property ismne_pdf_out() As String
        Get
            ' ismne_pdf_out is an independent string slot, resolved from "ismne_pdf_out" and not
            ' from ismne or ismne_out.
            Return ic.StringByIndex(slotindex_ismne_pdf_out)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ismne_pdf_out) = value
        End Set
    End Property
    Friend Shared slotindex_ismne_pdf_out As Integer

    ''' <summary>
    ''' Selektierter Bereich der Ist-Auflösung (Selektierte Startzeit Ist und Selektierte Endezeit)
    ''' </summary>
    Public Property isdz_sel() As String
        Get
            ' isdz_sel and iedz_sel share one summary but are two slots. Nothing here checks that
            ' the selected start precedes the selected end.
            Return ic.StringByIndex(slotindex_isdz_sel)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_isdz_sel) = value
        End Set
    End Property
    Friend Shared slotindex_isdz_sel As Integer

    ''' <summary>
    ''' Selektierter Bereich der Ist-Auflösung (Selektierte Startzeit Ist und Selektierte Endezeit)
    ''' </summary>
    Public Property iedz_sel() As String
        Get
            Return ic.StringByIndex(slotindex_iedz_sel)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_iedz_sel) = value
        End Set
    End Property
    Friend Shared slotindex_iedz_sel As Integer

    ''' <summary>
    ''' Startdatum-Zeit
    ''' </summary>
    Public Property isddymd() As String
        Get
            ' isddymd and ieddymd are plain strings. These properties enforce no date format on
            ' what is written.
            Return ic.StringByIndex(slotindex_isddymd)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_isddymd) = value
        End Set
    End Property
    Friend Shared slotindex_isddymd As Integer

    ''' <summary>
    ''' Ende datum zeit
    ''' </summary>
    Public Property ieddymd() As String
        Get
            Return ic.StringByIndex(slotindex_ieddymd)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ieddymd) = value
        End Set
    End Property
    Friend Shared slotindex_ieddymd As Integer

    ''' <summary>
    ''' Startdatum Ist des Vorgangs
    ''' </summary>
    Public Property isdd2() As String
        Get
            ' isdd2 is the String counterpart of the Date slot isdd. The two are independent, so
            ' writing isdd does not update isdd2.
            Return ic.StringByIndex(slotindex_isdd2)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_isdd2) = value
        End Set
    End Property
    Friend Shared slotindex_isdd2 As Integer

    ''' <summary>
    ''' Endedatum Ist des Vorgangs
    ''' </summary>
    Public Property iedd2() As String
        Get
            Return ic.StringByIndex(slotindex_iedd2)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_iedd2) = value
        End Set
    End Property
    Friend Shared slotindex_iedd2 As Integer

    ''' <summary>
    ''' Vorgangsdauer calculated
    ''' </summary>
    Public Property idaur_calc() As Double
        Get
            ' This is the only Double slot in the class, read and written through DoubleByIndex.
            Return ic.DoubleByIndex(slotindex_idaur_calc)
        End Get
        Set(ByVal value As Double)
            ic.DoubleByIndex(slotindex_idaur_calc) = value
        End Set
    End Property
    Friend Shared slotindex_idaur_calc As Integer

    ''' <summary>
    ''' Longtext ASNZ
    ''' </summary>
    Public Property longtext() As String
        Get
            ' The setter passes the text on unchanged; no length limit or trimming is applied in
            ' this property.
            Return ic.StringByIndex(slotindex_longtext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_longtext) = value
        End Set
    End Property
    Friend Shared slotindex_longtext As Integer

    ''' <summary>
    ''' Grund für eine Störung input
    ''' </summary>
    Public Property grund_inp() As String
        Get
            Return ic.StringByIndex(slotindex_grund_inp)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_grund_inp) = value
        End Set
    End Property
    Friend Shared slotindex_grund_inp As Integer

    Public Function Slot() As S10_Slots_rs09

        ' Each call builds a new S10_Slots_rs09 over this instance's ic. Since the wrapper reads
        ' S10_rs09's shared indices, Initialize_slotindex has to have run for its slots to
        ' resolve.
        Slot = New S10_Slots_rs09(ic)

    End Function

End Class

''' <summary>
''' Slot access
''' </summary>
Public Class S10_Slots_rs09

    ' Object
    Public ic As NormeLor.SmaragdObject

    ''' <summary>
    ''' Stores the object whose slots are handed out. Indices come from S10_rs09's shared fields at
    ''' each property access, not at construction.
    ''' </summary>
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)

        ic = myic

    End Sub

    ''' <summary>
    ''' Auftrag
    ''' </summary>
    Public ReadOnly Property aufnr As NormeLor.Slot
        Get
            ' Returns the Slot object rather than its value, using the same index as the
            ' S10_rs09.aufnr property.
            Return ic.SlotByIndex(S10_rs09.slotindex_aufnr)
        End Get
    End Property

    ''' <summary>
    ''' Vorgangsnummer /Operation
    ''' </summary>
    Public ReadOnly Property vornr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_vornr)
        End Get
    End Property

    ''' <summary>
    ''' Rückmeldezähler für Rückmeldungen
    ''' </summary>
    Public ReadOnly Property rueck As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_rueck)
        End Get
    End Property

    ''' <summary>
    ''' Rückmeldezähler für Arbeitszeitticket
    ''' </summary>
    Public ReadOnly Property rmzhl As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_rmzhl)
        End Get
    End Property

    ''' <summary>
    ''' Arbeitsplatz
    ''' </summary>
    Public ReadOnly Property arbid As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_arbid)
        End Get
    End Property

    ''' <summary>
    ''' Buchungsdatum für gesamte Rückmeldung
    ''' </summary>
    Public ReadOnly Property budat As NormeLor.Slot
        Get
            ' Whatever the slot holds, this wrapper exposes it as NormeLor.Slot; the Date type of
            ' budat is only visible through S10_rs09.
            Return ic.SlotByIndex(S10_rs09.slotindex_budat)
        End Get
    End Property

    ''' <summary>
    ''' Gesamtistleistung (bisherige Rückmeldemenge + aktuelle Rückmeldemenge)
    ''' </summary>
    Public ReadOnly Property ismnw As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_ismnw)
        End Get
    End Property

    ''' <summary>
    ''' Mengeneinheit
    ''' </summary>
    Public ReadOnly Property ismne As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_ismne)
        End Get
    End Property

    ''' <summary>
    ''' Startdatum Ist des Vorgangs
    ''' </summary>
    Public ReadOnly Property isdd As NormeLor.Slot
        Get
            ' isdd is a Date slot and isdz a String slot in S10_rs09, but both come back here as
            ' NormeLor.Slot, so callers of the wrapper cannot tell the types apart by signature.
            Return ic.SlotByIndex(S10_rs09.slotindex_isdd)
        End Get
    End Property

    ''' <summary>
    ''' Startzeit Ist des Vorgangs
    ''' </summary>
    Public ReadOnly Property isdz As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_isdz)
        End Get
    End Property

    ''' <summary>
    ''' Endedatum Ist des Vorgangs
    ''' </summary>
    Public ReadOnly Property iedd As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_iedd)
        End Get
    End Property

    ''' <summary>
    ''' Endezeit Ist des Vorgangs
    ''' </summary>
    Public ReadOnly Property iedz As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_iedz)
        End Get
    End Property

    ''' <summary>
    ''' Grund für eine Störung
    ''' </summary>
    Public ReadOnly Property learr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_learr)
        End Get
    End Property

    ''' <summary>
    ''' Text zu Grund für eine Störung
    ''' </summary>
    Public ReadOnly Property learrt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_learrt)
        End Get
    End Property

    ''' <summary>
    ''' Bezeichnung / Grund
    ''' </summary>
    Public ReadOnly Property ltxa1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_ltxa1)
        End Get
    End Property

    ''' <summary>
    ''' Vorgangsdauer
    ''' </summary>
    Public ReadOnly Property idaur As NormeLor.Slot
        Get
            ' idaur and idaur_calc both come back as NormeLor.Slot here, so the Decimal versus
            ' Double distinction of S10_rs09 does not show through this wrapper.
            Return ic.SlotByIndex(S10_rs09.slotindex_idaur)
        End Get
    End Property

    ''' <summary>
    ''' Einheit Vorgangsdauer
    ''' </summary>
    Public ReadOnly Property idaue As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_idaue)
        End Get
    End Property

    ''' <summary>
    ''' Equipmentnummer
    ''' </summary>
    Public ReadOnly Property equnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_equnr)
        End Get
    End Property

    ''' <summary>
    ''' Equipmentbezeichnung
    ''' </summary>
    Public ReadOnly Property eqktx As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_eqktx)
        End Get
    End Property

    ''' <summary>
    ''' Kunde
    ''' </summary>
    Public ReadOnly Property kunnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_kunnr)
        End Get
    End Property

    ''' <summary>
    ''' Kundenname
    ''' </summary>
    Public ReadOnly Property name1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_name1)
        End Get
    End Property

    ''' <summary>
    ''' Bemerkung
    ''' </summary>
    Public ReadOnly Property bemot As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_bemot)
        End Get
    End Property

    ''' <summary>
    ''' Color 1
    ''' </summary>
    Public ReadOnly Property color1 As NormeLor.Slot
        Get
            ' The colour slots are read as Integer in S10_rs09, yet the wrapper returns them as
            ' Slot objects like the rest.
            Return ic.SlotByIndex(S10_rs09.slotindex_color1)
        End Get
    End Property

    ''' <summary>
    ''' Color 2
    ''' </summary>
    Public ReadOnly Property color2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_color2)
        End Get
    End Property

    ''' <summary>
    ''' Hatchcolor
    ''' </summary>
    Public ReadOnly Property hatchcolor As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_hatchcolor)
        End Get
    End Property

    ''' <summary>
    ''' Auftrag Layout
    ''' </summary>
    Public ReadOnly Property aufnr_out As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_aufnr_out)
        End Get
    End Property

    ''' <summary>
    ''' Startzeit Ist-Auflösung
    ''' </summary>
    Public ReadOnly Property isdz_out As NormeLor.Slot
        Get
            ' The _out wrappers point at their own slots, not at isdz or iedz, mirroring the
            ' separate fields set in Initialize_slotindex.
            Return ic.SlotByIndex(S10_rs09.slotindex_isdz_out)
        End Get
    End Property

    ''' <summary>
    ''' Endezeit Ist-Auflösung
    ''' </summary>
    Public ReadOnly Property iedz_out As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_iedz_out)
        End Get
    End Property

    ''' <summary>
    ''' Gesamtistleistung (bisherige Rückmeldemenge + aktuelle Rückmeldemen
    ''' </summary>
    Public ReadOnly Property ismne_out As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_ismne_out)
        End Get
    End Property

    ''' <summary>
    ''' Report version
    ''' </summary>
    Public ReadOnly Property ismne_pdf_out As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_ismne_pdf_out)
        End Get
    End Property

    ''' <summary>
    ''' Selektierter Bereich der Ist-Auflösung (Selektierte Startzeit Ist und Selektierte Endezeit)
    ''' </summary>
    Public ReadOnly Property isdz_sel As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_isdz_sel)
        End Get
    End Property

    ''' <summary>
    ''' Selektierter Bereich der Ist-Auflösung (Selektierte Startzeit Ist und Selektierte Endezeit)
    ''' </summary>
    Public ReadOnly Property iedz_sel As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_iedz_sel)
        End Get
    End Property

    ''' <summary>
    ''' Startdatum-Zeit
    ''' </summary>
    Public ReadOnly Property isddymd As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_isddymd)
        End Get
    End Property

    ''' <summary>
    ''' Ende datum zeit
    ''' </summary>
    Public ReadOnly Property ieddymd As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_ieddymd)
        End Get
    End Property

    ''' <summary>
    ''' Startdatum Ist des Vorgangs
    ''' </summary>
    Public ReadOnly Property isdd2 As NormeLor.Slot
        Get
            ' This returns the String slot isdd2, not the Date slot isdd, although both share the
            ' same summary.
            Return ic.SlotByIndex(S10_rs09.slotindex_isdd2)
        End Get
    End Property

    ''' <summary>
    ''' Endedatum Ist des Vorgangs
    ''' </summary>
    Public ReadOnly Property iedd2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_iedd2)
        End Get
    End Property

    ''' <summary>
    ''' Vorgangsdauer calculated
    ''' </summary>
    Public ReadOnly Property idaur_calc As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_idaur_calc)
        End Get
    End Property

    ''' <summary>
    ''' Longtext ASNZ
    ''' </summary>
    Public ReadOnly Property longtext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs09.slotindex_longtext)
        End Get
    End Property

    ''' <summary>
    ''' Grund für eine Störung input
    ''' </summary>
    Public ReadOnly Property grund_inp As NormeLor.Slot
        Get
            ' This is the last of the 39 wrapper properties. A slot added to S10_rs09 also needs a
            ' property here that reads the new shared field if it is to be reachable through
            ' Slot().
            Return ic.SlotByIndex(S10_rs09.slotindex_grund_inp)
        End Get
    End Property


End Class
