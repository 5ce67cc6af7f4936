' Gives typed access to the fields of one clist record: each public property reads or writes a
' value through ic at a position held in a matching Shared slotindex field. Initialize_slotindex
' fills those positions by calling ic.IndexByName once per field name, and because the fields are
' Shared, one run serves every instance of the class. Until it has run, each slotindex field still
' holds the Integer default 0, so it has to be called before any property is used. Scalars go
' through StringByIndex, DateByIndex or IntegerByIndex, collections come back as NormeLor.Folder
' from FolderByIndex, and one object slot holds a veltemex. Slot builds a new S10_Slots_clist from
' the same ic.
#Disable Warning BC42016 ' Impliziete Konvertierung von "Any" in "NormeLor.Any"
#Disable Warning BC42016 ' Impliziete Konvertierung von "Any" in "NormeLor.Any"
#Disable Warning BC42016 ' Impliziete Konvertierung von "Any" in "NormeLor.Any"
#Disable Warning BC42016 ' Impliziete Konvertierung von "Any" in "NormeLor.Any"
Imports NormeLor

''' <summary>
''' S10_clist inherits S10classname from NormeLor.Any; everything else it exposes is a thin typed
''' wrapper over positions in ic.
''' </summary>
Public Class S10_clist
    Inherits NormeLor.Any

    ''' <summary>
    ''' The constructor only sets the class name and does not call Initialize_slotindex, so a new
    ''' instance uses whatever positions the Shared fields already hold, which are all 0 if no
    ''' instance has initialized them yet.
    ''' </summary>
    Public Sub New()
        ' The literal "clist" is the one place this class states its record type name for the base
        ' class.
        MyBase.S10classname = "clist"
    End Sub

    ''' <summary>
    ''' One Shared Integer per property, holding that field's position. Being Shared, these are
    ''' written for the whole class rather than per instance. Before Initialize_slotindex runs,
    ''' every one of them is 0, so every property would read and write the same position 0.
    ''' </summary>
    Shared Friend slotindex_id As Integer
    Shared Friend slotindex_title As Integer
    Shared Friend slotindex_authorization As Integer
    Shared Friend slotindex_cuser As Integer
    ''' <summary>
    ''' cdate and udate are Date positions, unlike cuser and uuser beside them, which are String
    ''' positions.
    ''' </summary>
    Shared Friend slotindex_cdate As Integer
    Shared Friend slotindex_uuser As Integer
    Shared Friend slotindex_udate As Integer
    Shared Friend slotindex_peruser As Integer
    Shared Friend slotindex_baseclist As Integer
    Shared Friend slotindex_active As Integer
    Shared Friend slotindex_tileactive As Integer
    Shared Friend slotindex_activeusers As Integer
    Shared Friend slotindex_genrule As Integer
    ''' <summary>
    ''' maxcount is one of only three Integer positions; gencount and genruntime are the others.
    ''' </summary>
    Shared Friend slotindex_maxcount As Integer
    Shared Friend slotindex_comment As Integer
    Shared Friend slotindex_bysalesdescending As Integer
    Shared Friend slotindex_addonexitname As Integer
    Shared Friend slotindex_addonexitparameters As Integer
    ''' <summary>
    ''' The four saleslimit, two salesdiff, two salesdiffperc and two overdue positions all back
    ''' String properties, not numeric ones.
    ''' </summary>
    Shared Friend slotindex_saleslimit1 As Integer
    Shared Friend slotindex_saleslimit2 As Integer
    Shared Friend slotindex_saleslimit3 As Integer
    Shared Friend slotindex_saleslimit4 As Integer
    Shared Friend slotindex_salesdiff1 As Integer
    Shared Friend slotindex_salesdiff2 As Integer
    Shared Friend slotindex_salesdiffperc1 As Integer
    Shared Friend slotindex_salesdiffperc2 As Integer
    Shared Friend slotindex_overdue1 As Integer
    Shared Friend slotindex_overdue2 As Integer
    ''' <summary>
    ''' where0 to where9 are ten numbered positions with no logic of their own in this class; each
    ''' name differs only in its final digit.
    ''' </summary>
    Shared Friend slotindex_where0 As Integer
    Shared Friend slotindex_where1 As Integer
    Shared Friend slotindex_where2 As Integer
    Shared Friend slotindex_where3 As Integer
    Shared Friend slotindex_where4 As Integer
    Shared Friend slotindex_where5 As Integer
    Shared Friend slotindex_where6 As Integer
    Shared Friend slotindex_where7 As Integer
    Shared Friend slotindex_where8 As Integer
    Shared Friend slotindex_where9 As Integer
    ''' <summary>
    ''' The gen group mixes types: gendate is a Date, gencount and genruntime are Integers, and
    ''' gentime, genuser and generror are Strings.
    ''' </summary>
    Shared Friend slotindex_gendate As Integer
    Shared Friend slotindex_gentime As Integer
    Shared Friend slotindex_genuser As Integer
    Shared Friend slotindex_gencount As Integer
    Shared Friend slotindex_genruntime As Integer
    Shared Friend slotindex_generror As Integer
    Shared Friend slotindex_ufilename As Integer
    ''' <summary>
    ''' clattr, clwhere and clwhere1xx come in triples for each digit 0 to 9: for digit 3 the triple
    ''' is clattr3, clwhere3 and clwhere103, so the third name is 100 plus the digit.
    ''' </summary>
    Shared Friend slotindex_clattr0 As Integer
    Shared Friend slotindex_clwhere0 As Integer
    Shared Friend slotindex_clwhere100 As Integer
    Shared Friend slotindex_clattr1 As Integer
    Shared Friend slotindex_clwhere1 As Integer
    Shared Friend slotindex_clwhere101 As Integer
    Shared Friend slotindex_clattr2 As Integer
    Shared Friend slotindex_clwhere2 As Integer
    Shared Friend slotindex_clwhere102 As Integer
    Shared Friend slotindex_clattr3 As Integer
    Shared Friend slotindex_clwhere3 As Integer
    Shared Friend slotindex_clwhere103 As Integer
    Shared Friend slotindex_clattr4 As Integer
    Shared Friend slotindex_clwhere4 As Integer
    Shared Friend slotindex_clwhere104 As Integer
    Shared Friend slotindex_clattr5 As Integer
    Shared Friend slotindex_clwhere5 As Integer
    Shared Friend slotindex_clwhere105 As Integer
    Shared Friend slotindex_clattr6 As Integer
    Shared Friend slotindex_clwhere6 As Integer
    Shared Friend slotindex_clwhere106 As Integer
    Shared Friend slotindex_clattr7 As Integer
    Shared Friend slotindex_clwhere7 As Integer
    Shared Friend slotindex_clwhere107 As Integer
    Shared Friend slotindex_clattr8 As Integer
    Shared Friend slotindex_clwhere8 As Integer
    Shared Friend slotindex_clwhere108 As Integer
    Shared Friend slotindex_clattr9 As Integer
    Shared Friend slotindex_clwhere9 As Integer
    Shared Friend slotindex_clwhere109 As Integer
    Shared Friend slotindex_status As Integer
    ''' <summary>
    ''' The _html, _yesno and _icon positions are plain String slots; nothing in this class derives
    ''' them from active, tileactive, peruser or the other base fields, so they change only when
    ''' set.
    ''' </summary>
    Shared Friend slotindex_active_html As Integer
    Shared Friend slotindex_active_html_yesno As Integer
    Shared Friend slotindex_tileactive_html As Integer
    Shared Friend slotindex_tileactive_html_yesno As Integer
    Shared Friend slotindex_peruser_html_icon As Integer
    Shared Friend slotindex_peruser_html_yesno As Integer
    Shared Friend slotindex_bysalesdescending_html As Integer
    Shared Friend slotindex_genrule_html As Integer
    Shared Friend slotindex_authorization_html As Integer
    Shared Friend slotindex_classification_html As Integer
    Shared Friend slotindex_generror_html As Integer
    Shared Friend slotindex_where_html As Integer
    Shared Friend slotindex_dropdown_baseclist As Integer
    Shared Friend slotindex_baseclist_html As Integer
    Shared Friend slotindex_partners_html As Integer
    Shared Friend slotindex_customerlist_sort As Integer
    ''' <summary>
    ''' titles, partners, rfc_input, rfc_output and customerlist back read-only Folder properties,
    ''' and mys10cis backs the one object-typed property.
    ''' </summary>
    Shared Friend slotindex_titles As Integer
    Shared Friend slotindex_partners As Integer
    Shared Friend slotindex_rfc_input As Integer
    Shared Friend slotindex_rfc_output As Integer
    Shared Friend slotindex_customerlist As Integer
    Shared Friend slotindex_mys10cis As Integer

    ''' <summary>
    ''' Looks up every field name once and caches its position in the Shared fields, so the
    ''' accessors index directly and do not call IndexByName on each access. It is an instance
    ''' method that writes Shared state, so calling it on any one instance sets positions for all
    ''' instances, and calling it again reassigns them from whatever ic answers at that time.
    ''' </summary>
    Sub Initialize_slotindex()
        ' The assignments are independent, so their order does not matter. Adding a property needs
        ' three matching edits: a Shared field above, a lookup here with the exact field name, and
        ' the property itself; without the lookup the new field stays 0.
        slotindex_id = ic.IndexByName("id")
        slotindex_title = ic.IndexByName("title")
        slotindex_authorization = ic.IndexByName("authorization")
        slotindex_cuser = ic.IndexByName("cuser")
        slotindex_cdate = ic.IndexByName("cdate")
        slotindex_uuser = ic.IndexByName("uuser")
        slotindex_udate = ic.IndexByName("udate")
        slotindex_peruser = ic.IndexByName("peruser")
        slotindex_baseclist = ic.IndexByName("baseclist")
        slotindex_active = ic.IndexByName("active")
        slotindex_tileactive = ic.IndexByName("tileactive")
        slotindex_activeusers = ic.IndexByName("activeusers")
        slotindex_genrule = ic.IndexByName("genrule")
        slotindex_maxcount = ic.IndexByName("maxcount")
        slotindex_comment = ic.IndexByName("comment")
        slotindex_bysalesdescending = ic.IndexByName("bysalesdescending")
        slotindex_addonexitname = ic.IndexByName("addonexitname")
        slotindex_addonexitparameters = ic.IndexByName("addonexitparameters")
        slotindex_saleslimit1 = ic.IndexByName("saleslimit1")
        slotindex_saleslimit2 = ic.IndexByName("saleslimit2")
        slotindex_saleslimit3 = ic.IndexByName("saleslimit3")
        slotindex_saleslimit4 = ic.IndexByName("saleslimit4")
        slotindex_salesdiff1 = ic.IndexByName("salesdiff1")
        slotindex_salesdiff2 = ic.IndexByName("salesdiff2")
        slotindex_salesdiffperc1 = ic.IndexByName("salesdiffperc1")
        slotindex_salesdiffperc2 = ic.IndexByName("salesdiffperc2")
        slotindex_overdue1 = ic.IndexByName("overdue1")
        slotindex_overdue2 = ic.IndexByName("overdue2")
        ' The names are plain strings, so a typo in any of them compiles fine and only shows as a
        ' property reading the wrong position at run time.
        slotindex_where0 = ic.IndexByName("where0")
        slotindex_where1 = ic.IndexByName("where1")
        slotindex_where2 = ic.IndexByName("where2")
        slotindex_where3 = ic.IndexByName("where3")
        slotindex_where4 = ic.IndexByName("where4")
        slotindex_where5 = ic.IndexByName("where5")
        slotindex_where6 = ic.IndexByName("where6")
        slotindex_where7 = ic.IndexByName("where7")
        slotindex_where8 = ic.IndexByName("where8")
        slotindex_where9 = ic.IndexByName("where9")
        slotindex_gendate = ic.IndexByName("gendate")
        slotindex_gentime = ic.IndexByName("gentime")
        slotindex_genuser = ic.IndexByName("genuser")
        slotindex_gencount = ic.IndexByName("gencount")
        slotindex_genruntime = ic.IndexByName("genruntime")
        slotindex_generror = ic.IndexByName("generror")
        slotindex_ufilename = ic.IndexByName("ufilename")
        ' The triples are looked up in the same clattrN, clwhereN, clwhere10N order in which they
        ' are declared, which keeps each group of three easy to check against the field list.
        slotindex_clattr0 = ic.IndexByName("clattr0")
        slotindex_clwhere0 = ic.IndexByName("clwhere0")
        slotindex_clwhere100 = ic.IndexByName("clwhere100")
        slotindex_clattr1 = ic.IndexByName("clattr1")
        slotindex_clwhere1 = ic.IndexByName("clwhere1")
        slotindex_clwhere101 = ic.IndexByName("clwhere101")
        slotindex_clattr2 = ic.IndexByName("clattr2")
        slotindex_clwhere2 = ic.IndexByName("clwhere2")
        slotindex_clwhere102 = ic.IndexByName("clwhere102")
        slotindex_clattr3 = ic.IndexByName("clattr3")
        slotindex_clwhere3 = ic.IndexByName("clwhere3")
        slotindex_clwhere103 = ic.IndexByName("clwhere103")
        slotindex_clattr4 = ic.IndexByName("clattr4")
        slotindex_clwhere4 = ic.IndexByName("clwhere4")
        slotindex_clwhere104 = ic.IndexByName("clwhere104")
        slotindex_clattr5 = ic.IndexByName("clattr5")
        slotindex_clwhere5 = ic.IndexByName("clwhere5")
        slotindex_clwhere105 = ic.IndexByName("clwhere105")
        slotindex_clattr6 = ic.IndexByName("clattr6")
        slotindex_clwhere6 = ic.IndexByName("clwhere6")
        slotindex_clwhere106 = ic.IndexByName("clwhere106")
        slotindex_clattr7 = ic.IndexByName("clattr7")
        slotindex_clwhere7 = ic.IndexByName("clwhere7")
        slotindex_clwhere107 = ic.IndexByName("clwhere107")
        slotindex_clattr8 = ic.IndexByName("clattr8")
        slotindex_clwhere8 = ic.IndexByName("clwhere8")
        slotindex_clwhere108 = ic.IndexByName("clwhere108")
        slotindex_clattr9 = ic.IndexByName("clattr9")
        slotindex_clwhere9 = ic.IndexByName("clwhere9")
        slotindex_clwhere109 = ic.IndexByName("clwhere109")
        slotindex_status = ic.IndexByName("status")
        ' The display-oriented names are looked up like any other field; they get positions of
        ' their own and do not share one with active, tileactive or peruser.
        slotindex_active_html = ic.IndexByName("active_html")
        slotindex_active_html_yesno = ic.IndexByName("active_html_yesno")
        slotindex_tileactive_html = ic.IndexByName("tileactive_html")
        slotindex_tileactive_html_yesno = ic.IndexByName("tileactive_html_yesno")
        slotindex_peruser_html_icon = ic.IndexByName("peruser_html_icon")
        slotindex_peruser_html_yesno = ic.IndexByName("peruser_html_yesno")
        slotindex_bysalesdescending_html = ic.IndexByName("bysalesdescending_html")
        slotindex_genrule_html = ic.IndexByName("genrule_html")
        slotindex_authorization_html = ic.IndexByName("authorization_html")
        slotindex_classification_html = ic.IndexByName("classification_html")
        slotindex_generror_html = ic.IndexByName("generror_html")
        slotindex_where_html = ic.IndexByName("where_html")
        slotindex_dropdown_baseclist = ic.IndexByName("dropdown_baseclist")
        slotindex_baseclist_html = ic.IndexByName("baseclist_html")
        slotindex_partners_html = ic.IndexByName("partners_html")
        slotindex_customerlist_sort = ic.IndexByName("customerlist_sort")
        ' From here on the positions serve Folder and object slots; the index is the same kind of
        ' Integer, only the accessor used with it later differs.
        slotindex_titles = ic.IndexByName("titles")
        slotindex_partners = ic.IndexByName("partners")
        slotindex_rfc_input = ic.IndexByName("rfc_input")
        slotindex_rfc_output = ic.IndexByName("rfc_output")
        slotindex_customerlist = ic.IndexByName("customerlist")
        slotindex_mys10cis = ic.IndexByName("mys10cis")
    End Sub

    ''' <summary>
    ''' Every scalar property below has this shape: Get reads and Set writes the slot at its cached
    ''' position, with no validation, trimming or default of its own, so an unset slot returns
    ''' whatever StringByIndex yields for it.
    ''' </summary>
    Public Property id As String
        Get
            ' Relies on slotindex_id having been set; if Initialize_slotindex has not run, this
            ' reads position 0.
            Return ic.StringByIndex(slotindex_id)
        End Get
        Set(value As String)
            ' The value is passed straight on, including Nothing; how Nothing is stored depends on
            ' StringByIndex.
            ic.StringByIndex(slotindex_id) = value
        End Set
    End Property

    Public Property title As String
        Get
            Return ic.StringByIndex(slotindex_title)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_title) = value
        End Set
    End Property

    Public Property authorization As String
        Get
            Return ic.StringByIndex(slotindex_authorization)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_authorization) = value
        End Set
    End Property

    Public Property cuser As String
        Get
            Return ic.StringByIndex(slotindex_cuser)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_cuser) = value
        End Set
    End Property

    ''' <summary>
    ''' The brackets let the keyword CDate serve as the property name; without them the declaration
    ''' would not compile.
    ''' </summary>
    Public Property [cdate] As Date
        Get
            ' A Date property can never return Nothing: an unset or Nothing value surfaces as the
            ' Date default, DateTime.MinValue.
            Return ic.DateByIndex(slotindex_cdate)
        End Get
        Set(value As Date)
            ' Assigning Nothing to a Date in Visual Basic gives DateTime.MinValue, so that is what
            ' reaches DateByIndex in that case.
            ic.DateByIndex(slotindex_cdate) = value
        End Set
    End Property

    Public Property uuser As String
        Get
            Return ic.StringByIndex(slotindex_uuser)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_uuser) = value
        End Set
    End Property

    ''' <summary>
    ''' udate follows the same Date rules as cdate; nothing here sets it automatically when other
    ''' properties change.
    ''' </summary>
    Public Property udate As Date
        Get
            Return ic.DateByIndex(slotindex_udate)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_udate) = value
        End Set
    End Property

    ''' <summary>
    ''' peruser, active, tileactive and bysalesdescending are Strings, not Booleans, so any yes or
    ''' no meaning is decided by the code that reads them, and any text is accepted here.
    ''' </summary>
    Public Property peruser As String
        Get
            Return ic.StringByIndex(slotindex_peruser)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_peruser) = value
        End Set
    End Property

    ''' <summary>
    ''' Holds a plain string; nothing here resolves the value or checks it against
    ''' dropdown_baseclist or baseclist_html.
    ''' </summary>
    Public Property baseclist As String
        Get
            Return ic.StringByIndex(slotindex_baseclist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_baseclist) = value
        End Set
    End Property

    Public Property active As String
        Get
            Return ic.StringByIndex(slotindex_active)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_active) = value
        End Set
    End Property

    Public Property tileactive As String
        Get
            Return ic.StringByIndex(slotindex_tileactive)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_tileactive) = value
        End Set
    End Property

    Public Property activeusers As String
        Get
            Return ic.StringByIndex(slotindex_activeusers)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_activeusers) = value
        End Set
    End Property

    Public Property genrule As String
        Get
            Return ic.StringByIndex(slotindex_genrule)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_genrule) = value
        End Set
    End Property

    ''' <summary>
    ''' Integer slot through IntegerByIndex; a caller assigning a Long or Double needs a conversion,
    ''' which fails above Integer.MaxValue, 2147483647.
    ''' </summary>
    Public Property maxcount As Integer
        Get
            ' An unset Integer slot cannot come back as Nothing; in Visual Basic, Nothing
            ' converted to Integer is 0.
            Return ic.IntegerByIndex(slotindex_maxcount)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_maxcount) = value
        End Set
    End Property

    Public Property comment As String
        Get
            Return ic.StringByIndex(slotindex_comment)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_comment) = value
        End Set
    End Property

    Public Property bysalesdescending As String
        Get
            Return ic.StringByIndex(slotindex_bysalesdescending)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_bysalesdescending) = value
        End Set
    End Property

    ''' <summary>
    ''' addonexitname and addonexitparameters are stored as two separate strings; nothing in this
    ''' class splits, joins or checks the parameters.
    ''' </summary>
    Public Property addonexitname As String
        Get
            Return ic.StringByIndex(slotindex_addonexitname)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_addonexitname) = value
        End Set
    End Property

    Public Property addonexitparameters As String
        Get
            Return ic.StringByIndex(slotindex_addonexitparameters)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_addonexitparameters) = value
        End Set
    End Property

    ''' <summary>
    ''' Limits, differences, percentages and overdue values are all stored as String, so a value
    ''' such as "10.5" stays text here, and any numeric parsing, with its culture and failure
    ''' handling, has to happen in the caller.
    ''' </summary>
    Public Property saleslimit1 As String
        Get
            Return ic.StringByIndex(slotindex_saleslimit1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_saleslimit1) = value
        End Set
    End Property

    Public Property saleslimit2 As String
        Get
            Return ic.StringByIndex(slotindex_saleslimit2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_saleslimit2) = value
        End Set
    End Property

    Public Property saleslimit3 As String
        Get
            Return ic.StringByIndex(slotindex_saleslimit3)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_saleslimit3) = value
        End Set
    End Property

    Public Property saleslimit4 As String
        Get
            Return ic.StringByIndex(slotindex_saleslimit4)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_saleslimit4) = value
        End Set
    End Property

    ''' <summary>
    ''' salesdiff1 and salesdiff2 have no link to the saleslimit values in this class; setting one
    ''' does not change the other.
    ''' </summary>
    Public Property salesdiff1 As String
        Get
            Return ic.StringByIndex(slotindex_salesdiff1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_salesdiff1) = value
        End Set
    End Property

    Public Property salesdiff2 As String
        Get
            Return ic.StringByIndex(slotindex_salesdiff2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_salesdiff2) = value
        End Set
    End Property

    Public Property salesdiffperc1 As String
        Get
            Return ic.StringByIndex(slotindex_salesdiffperc1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_salesdiffperc1) = value
        End Set
    End Property

    Public Property salesdiffperc2 As String
        Get
            Return ic.StringByIndex(slotindex_salesdiffperc2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_salesdiffperc2) = value
        End Set
    End Property

    Public Property overdue1 As String
        Get
            Return ic.StringByIndex(slotindex_overdue1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_overdue1) = value
        End Set
    End Property

    Public Property overdue2 As String
        Get
            Return ic.StringByIndex(slotindex_overdue2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_overdue2) = value
        End Set
    End Property

    ''' <summary>
    ''' Like the other where slots, where0 is a bare String slot; this class neither builds nor
    ''' checks its content.
    ''' </summary>
    Public Property where0 As String
        Get
            Return ic.StringByIndex(slotindex_where0)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_where0) = value
        End Set
    End Property

    Public Property where1 As String
        Get
            Return ic.StringByIndex(slotindex_where1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_where1) = value
        End Set
    End Property

    Public Property where2 As String
        Get
            Return ic.StringByIndex(slotindex_where2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_where2) = value
        End Set
    End Property

    Public Property where3 As String
        Get
            Return ic.StringByIndex(slotindex_where3)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_where3) = value
        End Set
    End Property

    Public Property where4 As String
        Get
            Return ic.StringByIndex(slotindex_where4)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_where4) = value
        End Set
    End Property

    Public Property where5 As String
        Get
            Return ic.StringByIndex(slotindex_where5)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_where5) = value
        End Set
    End Property

    Public Property where6 As String
        Get
            Return ic.StringByIndex(slotindex_where6)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_where6) = value
        End Set
    End Property

    Public Property where7 As String
        Get
            Return ic.StringByIndex(slotindex_where7)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_where7) = value
        End Set
    End Property

    Public Property where8 As String
        Get
            Return ic.StringByIndex(slotindex_where8)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_where8) = value
        End Set
    End Property

    Public Property where9 As String
        Get
            Return ic.StringByIndex(slotindex_where9)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_where9) = value
        End Set
    End Property

    ''' <summary>
    ''' gendate is a Date while gentime beside it is a String, so the two are set separately and
    ''' nothing here keeps them consistent.
    ''' </summary>
    Public Property gendate As Date
        Get
            Return ic.DateByIndex(slotindex_gendate)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_gendate) = value
        End Set
    End Property

    Public Property gentime As String
        Get
            Return ic.StringByIndex(slotindex_gentime)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_gentime) = value
        End Set
    End Property

    Public Property genuser As String
        Get
            Return ic.StringByIndex(slotindex_genuser)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_genuser) = value
        End Set
    End Property

    ''' <summary>
    ''' Integer slot; as with maxcount, an unset value reads as 0, so a count of 0 cannot be told
    ''' apart from no count through this property alone.
    ''' </summary>
    Public Property gencount As Integer
        Get
            Return ic.IntegerByIndex(slotindex_gencount)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_gencount) = value
        End Set
    End Property

    ''' <summary>
    ''' Integer slot like gencount; the unit of the number is not fixed by anything in this class.
    ''' </summary>
    Public Property genruntime As Integer
        Get
            Return ic.IntegerByIndex(slotindex_genruntime)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_genruntime) = value
        End Set
    End Property

    ''' <summary>
    ''' generror is a String slot, and generror_html is a separate one; setting one leaves the other
    ''' unchanged.
    ''' </summary>
    Public Property generror As String
        Get
            Return ic.StringByIndex(slotindex_generror)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_generror) = value
        End Set
    End Property

    ''' <summary>
    ''' ufilename is a plain String slot; nothing here opens, checks or normalises the name.
    ''' </summary>
    Public Property ufilename As String
        Get
            Return ic.StringByIndex(slotindex_ufilename)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_ufilename) = value
        End Set
    End Property

    ''' <summary>
    ''' First of the ten clattr, clwhere, clwhere1xx triples; all thirty properties follow the same
    ''' String get and set shape.
    ''' </summary>
    Public Property clattr0 As String
        Get
            Return ic.StringByIndex(slotindex_clattr0)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clattr0) = value
        End Set
    End Property

    Public Property clwhere0 As String
        Get
            Return ic.StringByIndex(slotindex_clwhere0)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clwhere0) = value
        End Set
    End Property

    ''' <summary>
    ''' clwhere100 belongs with clattr0 and clwhere0, not with a digit 100; the same holds through
    ''' clwhere109 for digit 9.
    ''' </summary>
    Public Property clwhere100 As String
        Get
            Return ic.StringByIndex(slotindex_clwhere100)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clwhere100) = value
        End Set
    End Property

    Public Property clattr1 As String
        Get
            Return ic.StringByIndex(slotindex_clattr1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clattr1) = value
        End Set
    End Property

    Public Property clwhere1 As String
        Get
            Return ic.StringByIndex(slotindex_clwhere1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clwhere1) = value
        End Set
    End Property

    Public Property clwhere101 As String
        Get
            Return ic.StringByIndex(slotindex_clwhere101)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clwhere101) = value
        End Set
    End Property

    Public Property clattr2 As String
        Get
            Return ic.StringByIndex(slotindex_clattr2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clattr2) = value
        End Set
    End Property

    Public Property clwhere2 As String
        Get
            Return ic.StringByIndex(slotindex_clwhere2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clwhere2) = value
        End Set
    End Property

    Public Property clwhere102 As String
        Get
            Return ic.StringByIndex(slotindex_clwhere102)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clwhere102) = value
        End Set
    End Property

    Public Property clattr3 As String
        Get
            Return ic.StringByIndex(slotindex_clattr3)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clattr3) = value
        End Set
    End Property

    Public Property clwhere3 As String
        Get
            Return ic.StringByIndex(slotindex_clwhere3)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clwhere3) = value
        End Set
    End Property

    Public Property clwhere103 As String
        Get
            Return ic.StringByIndex(slotindex_clwhere103)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clwhere103) = value
        End Set
    End Property

    Public Property clattr4 As String
        Get
            Return ic.StringByIndex(slotindex_clattr4)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clattr4) = value
        End Set
    End Property

    Public Property clwhere4 As String
        Get
            Return ic.StringByIndex(slotindex_clwhere4)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clwhere4) = value
        End Set
    End Property

    Public Property clwhere104 As String
        Get
            Return ic.StringByIndex(slotindex_clwhere104)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clwhere104) = value
        End Set
    End Property

    Public Property clattr5 As String
        Get
            Return ic.StringByIndex(slotindex_clattr5)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clattr5) = value
        End Set
    End Property

    Public Property clwhere5 As String
        Get
            Return ic.StringByIndex(slotindex_clwhere5)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clwhere5) = value
        End Set
    End Property

    Public Property clwhere105 As String
        Get
            Return ic.StringByIndex(slotindex_clwhere105)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clwhere105) = value
        End Set
    End Property

    Public Property clattr6 As String
        Get
            Return ic.StringByIndex(slotindex_clattr6)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clattr6) = value
        End Set
    End Property

    Public Property clwhere6 As String
        Get
            Return ic.StringByIndex(slotindex_clwhere6)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clwhere6) = value
        End Set
    End Property

    Public Property clwhere106 As String
        Get
            Return ic.StringByIndex(slotindex_clwhere106)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clwhere106) = value
        End Set
    End Property

    Public Property clattr7 As String
        Get
            Return ic.StringByIndex(slotindex_clattr7)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clattr7) = value
        End Set
    End Property

    Public Property clwhere7 As String
        Get
            Return ic.StringByIndex(slotindex_clwhere7)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clwhere7) = value
        End Set
    End Property

    Public Property clwhere107 As String
        Get
            Return ic.StringByIndex(slotindex_clwhere107)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clwhere107) = value
        End Set
    End Property

    Public Property clattr8 As String
        Get
            Return ic.StringByIndex(slotindex_clattr8)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clattr8) = value
        End Set
    End Property

    Public Property clwhere8 As String
        Get
            Return ic.StringByIndex(slotindex_clwhere8)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clwhere8) = value
        End Set
    End Property

    Public Property clwhere108 As String
        Get
            Return ic.StringByIndex(slotindex_clwhere108)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clwhere108) = value
        End Set
    End Property

    Public Property clattr9 As String
        Get
            Return ic.StringByIndex(slotindex_clattr9)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clattr9) = value
        End Set
    End Property

    Public Property clwhere9 As String
        Get
            Return ic.StringByIndex(slotindex_clwhere9)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clwhere9) = value
        End Set
    End Property

    ''' <summary>
    ''' Last of the triples; adding an eleventh would need its own three Shared fields, three
    ''' lookups and three properties, since nothing here loops over the digits.
    ''' </summary>
    Public Property clwhere109 As String
        Get
            Return ic.StringByIndex(slotindex_clwhere109)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clwhere109) = value
        End Set
    End Property

    ''' <summary>
    ''' status is a plain String slot; this class never sets it in response to other properties.
    ''' </summary>
    Public Property status As String
        Get
            Return ic.StringByIndex(slotindex_status)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_status) = value
        End Set
    End Property

    ''' <summary>
    ''' Stored text only; reading active_html does not compute anything from active.
    ''' </summary>
    Public Property active_html As String
        Get
            Return ic.StringByIndex(slotindex_active_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_active_html) = value
        End Set
    End Property

    Public Property active_html_yesno As String
        Get
            Return ic.StringByIndex(slotindex_active_html_yesno)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_active_html_yesno) = value
        End Set
    End Property

    Public Property tileactive_html As String
        Get
            Return ic.StringByIndex(slotindex_tileactive_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_tileactive_html) = value
        End Set
    End Property

    Public Property tileactive_html_yesno As String
        Get
            Return ic.StringByIndex(slotindex_tileactive_html_yesno)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_tileactive_html_yesno) = value
        End Set
    End Property

    Public Property peruser_html_icon As String
        Get
            Return ic.StringByIndex(slotindex_peruser_html_icon)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_peruser_html_icon) = value
        End Set
    End Property

    Public Property peruser_html_yesno As String
        Get
            Return ic.StringByIndex(slotindex_peruser_html_yesno)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_peruser_html_yesno) = value
        End Set
    End Property

    ''' <summary>
    ''' bysalesdescending_html is stored independently of bysalesdescending, so the two can disagree
    ''' if only one is set.
    ''' </summary>
    Public Property bysalesdescending_html As String
        Get
            Return ic.StringByIndex(slotindex_bysalesdescending_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_bysalesdescending_html) = value
        End Set
    End Property

    Public Property genrule_html As String
        Get
            Return ic.StringByIndex(slotindex_genrule_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_genrule_html) = value
        End Set
    End Property

    Public Property authorization_html As String
        Get
            Return ic.StringByIndex(slotindex_authorization_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_authorization_html) = value
        End Set
    End Property

    Public Property classification_html As String
        Get
            Return ic.StringByIndex(slotindex_classification_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_classification_html) = value
        End Set
    End Property

    Public Property generror_html As String
        Get
            Return ic.StringByIndex(slotindex_generror_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_generror_html) = value
        End Set
    End Property

    Public Property where_html As String
        Get
            Return ic.StringByIndex(slotindex_where_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_where_html) = value
        End Set
    End Property

    ''' <summary>
    ''' dropdown_baseclist and baseclist_html are strings like the rest; baseclist itself is not
    ''' read when they are read.
    ''' </summary>
    Public Property dropdown_baseclist As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_baseclist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_baseclist) = value
        End Set
    End Property

    Public Property baseclist_html As String
        Get
            Return ic.StringByIndex(slotindex_baseclist_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_baseclist_html) = value
        End Set
    End Property

    Public Property partners_html As String
        Get
            Return ic.StringByIndex(slotindex_partners_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_partners_html) = value
        End Set
    End Property

    ''' <summary>
    ''' customerlist_sort is only a String slot; reading or setting it does not reorder the
    ''' customerlist folder.
    ''' </summary>
    Public Property customerlist_sort As String
        Get
            Return ic.StringByIndex(slotindex_customerlist_sort)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_customerlist_sort) = value
        End Set
    End Property

    ''' <summary>
    ''' The Folder properties are ReadOnly: callers cannot put a different folder into the slot
    ''' through this class, only work with the object returned, and whether changes to it reach the
    ''' stored slot depends on FolderByIndex.
    ''' </summary>
    Public ReadOnly Property titles As NormeLor.Folder
        Get
            ' Each read calls FolderByIndex again with the cached position; nothing here caches
            ' the returned Folder.
            Return ic.FolderByIndex(slotindex_titles)
        End Get
    End Property

    Public ReadOnly Property partners As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_partners)
        End Get
    End Property

    ''' <summary>
    ''' rfc_input and rfc_output are separate Folder slots; this class moves nothing between them.
    ''' </summary>
    Public ReadOnly Property rfc_input As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_rfc_input)
        End Get
    End Property

    Public ReadOnly Property rfc_output As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_rfc_output)
        End Get
    End Property

    ''' <summary>
    ''' customerlist is the folder that customerlist_sort sits beside; the two are only related by
    ''' name here.
    ''' </summary>
    Public ReadOnly Property customerlist As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_customerlist)
        End Get
    End Property

    ''' <summary>
    ''' ObjectByIndex is general to NormeLor, so the result is converted to veltemex here. If the stored
    ''' object is not an veltemex, that fails at run time rather than at compile time.
    ''' </summary>
    Public Property mys10cis As veltemex
        Get
            ' Each read calls ObjectByIndex again; nothing here keeps the returned value.
            Return ic.ObjectByIndex(slotindex_mys10cis)
        End Get
        Set(value As veltemex)
            ' The setter passes the value straight on with no check of its own.
            ic.ObjectByIndex(slotindex_mys10cis) = value
        End Set
    End Property


    ''' <summary>
    ''' Returns a fresh S10_Slots_clist on each call, built from this instance's ic; two calls give
    ''' two distinct objects, so a caller needing one should keep the result.
    ''' </summary>
    Public Function Slot() As S10_Slots_clist
        ' Assigning to the function name sets its return value, and as nothing follows, this acts
        ' like Return.
        Slot = New S10_Slots_clist(ic)
    End Function


End Class
