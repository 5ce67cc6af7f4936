Imports System.Web
Imports NormeLor
Imports Newtonsoft.Json
Imports HiQPdf
Imports System.Web.UI
Imports System.Data.SqlClient

Partial Public Class S10_veltemex
    Inherits NormeLor.Any

    ''' <summary>
    ''' Every member of this part of the class reads or writes one slot of ic, chosen by the
    ''' matching slotindex_ constant, and keeps no value of its own. A getter and its setter must
    ''' name the same index. If they differ, a value written through the setter is not the one the
    ''' getter returns, and the compiler will not notice.
    ''' </summary>
    Public ReadOnly Property myvisitscalendar() As Folder
        Get
            ' Folder slots have no setter, so this class cannot put a different Folder into the
            ' slot. Through these properties, a caller can only work on the Folder that comes
            ' back.
            Return ic.FolderByIndex(slotindex_myvisitscalendar)
        End Get
    End Property

    ''' <summary>
    ''' Nothing in this class raises or resets a changelevel. A new value is stored only when a
    ''' caller assigns one. Integer is 32 bits, so the highest value it can hold is 2,147,483,647.
    ''' </summary>
    Public Property myvisitscalendar_changelevel() As Integer
        Get
            ' Nothing is cached in this class. Every read calls ic.IntegerByIndex again with
            ' slotindex_myvisitscalendar_changelevel, so an expression that names this property
            ' twice makes two separate lookups. Code that needs one consistent value reads it once
            ' into a local.
            Return ic.IntegerByIndex(slotindex_myvisitscalendar_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ' A statement such as myvisitscalendar_changelevel += 1 runs the getter and then this
            ' setter: with 4 read back, 5 is computed and passed here. At 2,147,483,647 that
            ' addition throws OverflowException before the setter is reached, unless integer
            ' overflow checks are turned off for the project.
            ic.IntegerByIndex(slotindex_myvisitscalendar_changelevel) = Value
        End Set
    End Property

    ''' <summary>
    ''' The from and to dates are plain strings, unlike calendar_pickdate, which is a Date. Nothing
    ''' here checks their format or that the from date is not after the to date. Any parsing or
    ''' range check has to happen where they are set or read.
    ''' </summary>
    Public Property myvisitscalendar_fromdate() As String
        Get
            ' The text comes back as a String with no conversion here. A caller turning it into a
            ' Date chooses between Date.Parse, which throws FormatException on text that is not a
            ' date, and Date.TryParse, which returns False and leaves a default Date instead.
            Return ic.StringByIndex(slotindex_myvisitscalendar_fromdate)
        End Get
        Set(ByVal Value As String)
            ' This setter hands Value over without trimming, parsing or reformatting it. Two
            ' callers who write the same day in different text forms pass two different strings
            ' for this slot, and a string comparison of the from date does not treat them as
            ' equal.
            ic.StringByIndex(slotindex_myvisitscalendar_fromdate) = Value
        End Set
    End Property

    ''' <summary>
    ''' todate has its own index, so assigning it passes nothing to the fromdate slot, and a caller
    ''' moving the whole range makes two separate assignments. Comparing the two as strings orders
    ''' them by characters, not by calendar, so "10" sorts before "9".
    ''' </summary>
    Public Property myvisitscalendar_todate() As String
        Get
            Return ic.StringByIndex(slotindex_myvisitscalendar_todate)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_myvisitscalendar_todate) = Value
        End Set
    End Property

    ''' <summary>
    ''' Visual Basic compares strings with = case sensitively under the default Option Compare
    ''' Binary. Any code that tests this view text against fixed names has to write and compare it
    ''' in one agreed casing, or use String.Equals with StringComparison.OrdinalIgnoreCase.
    ''' </summary>
    Public Property myvisitscalendar_view() As String
        Get
            Return ic.StringByIndex(slotindex_myvisitscalendar_view)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_myvisitscalendar_view) = Value
        End Set
    End Property

    ''' <summary>
    ''' The calendar has separate folder slots for the calendar itself and for upd, input and
    ''' output. Each has its own index, so filling one does not fill another through these
    ''' properties.
    ''' </summary>
    Public ReadOnly Property myvisitscalendar_upd() As Folder
        Get
            Return ic.FolderByIndex(slotindex_myvisitscalendar_upd)
        End Get
    End Property

    ''' <summary>
    ''' newcount is a plain Integer with its own index. Nothing in this class counts the entries of
    ''' myvisitscalendar_upd or any other folder to produce it, so whoever does the counting has to
    ''' assign the result here after each change it wants reflected.
    ''' </summary>
    Public Property myvisitscalendar_newcount() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_myvisitscalendar_newcount)
        End Get
        Set(ByVal Value As Integer)
            ' The setter checks no range, so a negative number such as -1 is passed on unchanged.
            ' Any code that reads newcount as a number of items has to decide for itself what a
            ' value below zero means.
            ic.IntegerByIndex(slotindex_myvisitscalendar_newcount) = Value
        End Set
    End Property

    ''' <summary>
    ''' Input and output are reached through two different indexes, and these getters only hand back
    ''' Folder objects. Nothing here copies, clears or links entries between them, so any move from
    ''' input to output is done by the code that works on the returned folders.
    ''' </summary>
    Public ReadOnly Property myvisitscalendar_input() As Folder
        Get
            Return ic.FolderByIndex(slotindex_myvisitscalendar_input)
        End Get
    End Property

    Public ReadOnly Property myvisitscalendar_output() As Folder
        Get
            Return ic.FolderByIndex(slotindex_myvisitscalendar_output)
        End Get
    End Property

    ''' <summary>
    ''' calendar_update_count, myvisitscalendar_changelevel and myvisitscalendar_newcount are three
    ''' Integer slots with three indexes. The setter of each writes only its own index, so raising
    ''' one of them leaves the others unwritten.
    ''' </summary>
    Public Property calendar_update_count() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_calendar_update_count)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_calendar_update_count) = Value
        End Set
    End Property

    ''' <summary>
    ''' Only text goes through here, so an id or number is turned into a String before assignment
    ''' and parsed after reading. Integer.Parse("abc") throws FormatException, whereas
    ''' Integer.TryParse returns False, so the reader picks how a bad parameter fails.
    ''' </summary>
    Public Property calendar_actionparameter() As String
        Get
            Return ic.StringByIndex(slotindex_calendar_actionparameter)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_calendar_actionparameter) = Value
        End Set
    End Property

    ''' <summary>
    ''' Date is a value type, so this property can never be Nothing. "No date picked" cannot be
    ''' expressed as Nothing and needs its own agreed value.
    ''' </summary>
    Public Property calendar_pickdate() As Date
        Get
            ' The getter returns a Date structure by value, so the caller holds its own copy, and
            ' Date has no members that change it in place. Moving the picked day is a new
            ' assignment, such as calendar_pickdate = calendar_pickdate.AddDays(1), which makes
            ' one read and one write.
            Return ic.DateByIndex(slotindex_calendar_pickdate)
        End Get
        Set(ByVal Value As Date)
            ' Assigning Nothing to this property passes Date.MinValue, because Visual Basic
            ' converts Nothing to the default value of a value type. Any agreed "no date" value
            ' therefore has to differ from every real date the calendar may pick.
            ic.DateByIndex(slotindex_calendar_pickdate) = Value
        End Set
    End Property

    ''' <summary>
    ''' mycustomers_input and mycustomers_output use two indexes, and neither getter creates, clears
    ''' or copies a folder. They only return what ic.FolderByIndex gives back for each index, so
    ''' which folder holds which data is set by the code that works on them.
    ''' </summary>
    Public ReadOnly Property mycustomers_input() As Folder
        Get
            Return ic.FolderByIndex(slotindex_mycustomers_input)
        End Get
    End Property

    Public ReadOnly Property mycustomers_output() As Folder
        Get
            Return ic.FolderByIndex(slotindex_mycustomers_output)
        End Get
    End Property

    ''' <summary>
    ''' The sort, filter and search values are stored as free text. Nothing in this class limits
    ''' them to known column names or values.
    ''' </summary>
    Public Property mycustomers_sort() As String
        Get
            Return ic.StringByIndex(slotindex_mycustomers_sort)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_mycustomers_sort) = Value
        End Set
    End Property

    ''' <summary>
    ''' performance_sort has an index of its own, apart from mycustomers_sort, so assigning one sort
    ''' text writes nothing to the other. Code that wants both customer lists in the same order has
    ''' to assign both.
    ''' </summary>
    Public Property mycustomers_performance_sort() As String
        Get
            Return ic.StringByIndex(slotindex_mycustomers_performance_sort)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_mycustomers_performance_sort) = Value
        End Set
    End Property

    ''' <summary>
    ''' The filter is one String, so a caller that needs several conditions has to pack them into
    ''' one text and read them back out of it. This property does no splitting, joining or escaping
    ''' of its own.
    ''' </summary>
    Public Property mycustomers_filter() As String
        Get
            Return ic.StringByIndex(slotindex_mycustomers_filter)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_mycustomers_filter) = Value
        End Set
    End Property

    ''' <summary>
    ''' mycustomers_read, mycustomers_all_read and mycustomers_rebuild are three independent Boolean
    ''' slots. Setting one does not change the others here.
    ''' </summary>
    Public Property mycustomers_read() As Boolean
        Get
            ' As a Boolean the value has only two states, so from the value alone a caller cannot
            ' tell whether the flag was set to False or never set. Assigning Nothing to it passes
            ' False.
            Return ic.BooleanByIndex(slotindex_mycustomers_read)
        End Get
        Set(ByVal Value As Boolean)
            ic.BooleanByIndex(slotindex_mycustomers_read) = Value
        End Set
    End Property

    Public Property mycustomers_all_read() As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_mycustomers_all_read)
        End Get
        Set(ByVal Value As Boolean)
            ic.BooleanByIndex(slotindex_mycustomers_all_read) = Value
        End Set
    End Property

    Public Property mycustomers_rebuild() As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_mycustomers_rebuild)
        End Get
        Set(ByVal Value As Boolean)
            ' The setter only passes the flag on. A True value in mycustomers_rebuild starts
            ' nothing in this class, so any work tied to it happens in code that reads the flag.
            ic.BooleanByIndex(slotindex_mycustomers_rebuild) = Value
        End Set
    End Property

    ''' <summary>
    ''' This diagram level sits among the customer slots but shares an index with none of them.
    ''' Assigning a new mycustomers_sort or mycustomers_filter writes nothing here, so a caller that
    ''' wants this level changed assigns it as well.
    ''' </summary>
    Public Property diagram_customersperformance_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_diagram_customersperformance_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_diagram_customersperformance_changelevel) = Value
        End Set
    End Property

    Public ReadOnly Property contacts() As Folder
        Get
            Return ic.FolderByIndex(slotindex_contacts)
        End Get
    End Property

    ''' <summary>
    ''' If the object slot is empty, the getter returns Nothing. If it holds an object of another
    ''' type, CType throws InvalidCastException in the getter, not in the setter. The setter only
    ''' accepts veltemex.contact, so a mismatch can only come from a slot filled some other way.
    ''' </summary>
    Public Property newcontact() As Global.veltemex.contact
        Get
            Return CType(ic.ObjectByIndex(slotindex_newcontact), Global.veltemex.contact)
        End Get
        Set(ByVal Value As Global.veltemex.contact)
            ic.ObjectByIndex(slotindex_newcontact) = Value
        End Set
    End Property

    ''' <summary>
    ''' contact_note is a String slot apart from newcontact. Assigning a note writes nothing to the
    ''' contact object in the newcontact slot, so the two are tied together only by the code that
    ''' reads both.
    ''' </summary>
    Public Property contact_note() As String
        Get
            Return ic.StringByIndex(slotindex_contact_note)
        End Get
        Set(ByVal Value As String)
            ' An assignment replaces the whole text rather than appending to it. Adding to a note
            ' means reading, concatenating and writing back: a note "A" extended with "B" is
            ' written as "A" & "B", giving "AB".
            ic.StringByIndex(slotindex_contact_note) = Value
        End Set
    End Property

    ''' <summary>
    ''' contacts_sort is only text. The getter does not reorder the contacts folder, so any sorting
    ''' of its entries by this value takes place where the text is read.
    ''' </summary>
    Public Property contacts_sort() As String
        Get
            Return ic.StringByIndex(slotindex_contacts_sort)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_contacts_sort) = Value
        End Set
    End Property

    Public ReadOnly Property customerattachments() As Folder
        Get
            Return ic.FolderByIndex(slotindex_customerattachments)
        End Get
    End Property

    ''' <summary>
    ''' Each attachment area has its own folder, current attachment and changelevel slot: customer,
    ''' material, equipment, visit, complaint, notification, contract, agreement, inquiry, offer,
    ''' order and campaign. All current-attachment slots share the type veltemex.attachment. The
    ''' compiler will not catch an attachment stored in the wrong area's slot.
    ''' </summary>
    Public Property mycustomerattachment() As Global.veltemex.attachment
        Get
            ' When ic.ObjectByIndex gives Nothing for this index, CType passes Nothing through
            ' without an error. Reading a member of mycustomerattachment while it is Nothing then
            ' raises NullReferenceException in the calling code, not in this getter.
            Return CType(ic.ObjectByIndex(slotindex_mycustomerattachment), Global.veltemex.attachment)
        End Get
        Set(ByVal Value As Global.veltemex.attachment)
            ic.ObjectByIndex(slotindex_mycustomerattachment) = Value
        End Set
    End Property

    Public ReadOnly Property materialattachments() As Folder
        Get
            Return ic.FolderByIndex(slotindex_materialattachments)
        End Get
    End Property

    Public Property mymaterialattachment() As Global.veltemex.attachment
        Get
            Return CType(ic.ObjectByIndex(slotindex_mymaterialattachment), Global.veltemex.attachment)
        End Get
        Set(ByVal Value As Global.veltemex.attachment)
            ic.ObjectByIndex(slotindex_mymaterialattachment) = Value
        End Set
    End Property

    Public Property materialattachments_changelevel() As Integer
        Get
            ' The setter of mymaterialattachment writes only its own index, never this one.
            ' Choosing a new current material attachment therefore leaves
            ' materialattachments_changelevel unwritten unless the caller also assigns it.
            Return ic.IntegerByIndex(slotindex_materialattachments_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_materialattachments_changelevel) = Value
        End Set
    End Property

    Public ReadOnly Property equipmentattachments() As Folder
        Get
            Return ic.FolderByIndex(slotindex_equipmentattachments)
        End Get
    End Property

    Public Property myequipmentattachment() As Global.veltemex.attachment
        Get
            Return CType(ic.ObjectByIndex(slotindex_myequipmentattachment), Global.veltemex.attachment)
        End Get
        Set(ByVal Value As Global.veltemex.attachment)
            ic.ObjectByIndex(slotindex_myequipmentattachment) = Value
        End Set
    End Property

    Public Property equipmentattachments_changelevel() As Integer
        Get
            ' With 7 read back, equipmentattachments_changelevel =
            ' equipmentattachments_changelevel + 1 computes 8 and passes it to this setter alone.
            ' The setters of the material and visit attachment levels are not called.
            Return ic.IntegerByIndex(slotindex_equipmentattachments_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_equipmentattachments_changelevel) = Value
        End Set
    End Property

    Public ReadOnly Property visitattachments() As Folder
        Get
            Return ic.FolderByIndex(slotindex_visitattachments)
        End Get
    End Property

    Public Property myvisitattachment() As Global.veltemex.attachment
        Get
            ' Every access runs both the ObjectByIndex lookup and the cast. An expression that
            ' names myvisitattachment three times repeats that work three times, while reading it
            ' once into a local does it once.
            Return CType(ic.ObjectByIndex(slotindex_myvisitattachment), Global.veltemex.attachment)
        End Get
        Set(ByVal Value As Global.veltemex.attachment)
            ic.ObjectByIndex(slotindex_myvisitattachment) = Value
        End Set
    End Property

    Public Property visitattachments_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_visitattachments_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ' visitattachments_changelevel and visitarchive_changelevel are two Integer slots with
            ' two indexes. The setter of one never writes the other's index, so attachment changes
            ' and archive changes for visits are counted apart.
            ic.IntegerByIndex(slotindex_visitattachments_changelevel) = Value
        End Set
    End Property

    Public ReadOnly Property complaintattachments() As Folder
        Get
            Return ic.FolderByIndex(slotindex_complaintattachments)
        End Get
    End Property

    Public Property mycomplaintattachment() As Global.veltemex.attachment
        Get
            ' The current complaint attachment is read by its own index and is not checked against
            ' the entries of complaintattachments. This getter can therefore return an attachment
            ' that the complaint folder does not contain.
            Return CType(ic.ObjectByIndex(slotindex_mycomplaintattachment), Global.veltemex.attachment)
        End Get
        Set(ByVal Value As Global.veltemex.attachment)
            ic.ObjectByIndex(slotindex_mycomplaintattachment) = Value
        End Set
    End Property

    Public Property complaintattachments_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_complaintattachments_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_complaintattachments_changelevel) = Value
        End Set
    End Property

    Public ReadOnly Property allactivities() As Folder
        Get
            Return ic.FolderByIndex(slotindex_allactivities)
        End Get
    End Property

    ''' <summary>
    ''' The current activity is typed veltemex.viqmsm, not a type named after activities. An object of
    ''' any other type in this slot makes the getter throw.
    ''' </summary>
    Public Property myactivity() As Global.veltemex.viqmsm
        Get
            Return CType(ic.ObjectByIndex(slotindex_myactivity), Global.veltemex.viqmsm)
        End Get
        Set(ByVal Value As Global.veltemex.viqmsm)
            ' Under Option Strict On, assigning an expression typed Object to this property does
            ' not compile without a cast. With Option Strict Off it compiles, and the conversion
            ' to veltemex.viqmsm is checked only when the assignment runs.
            ic.ObjectByIndex(slotindex_myactivity) = Value
        End Set
    End Property

    Public Property allactivities_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_allactivities_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_allactivities_changelevel) = Value
        End Set
    End Property

    ''' <summary>
    ''' activity_detail_changelevel has its own index, apart from allactivities_changelevel, and the
    ''' setter of myactivity writes neither of them. A caller that tracks either level assigns it
    ''' after changing the activity.
    ''' </summary>
    Public Property activity_detail_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_activity_detail_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_activity_detail_changelevel) = Value
        End Set
    End Property

    Public ReadOnly Property campaigns() As Folder
        Get
            Return ic.FolderByIndex(slotindex_campaigns)
        End Get
    End Property

    ''' <summary>
    ''' campaigns_sort, allcampaigns_sort and campaigncustomerlist_sort are three separate text
    ''' slots. Each sort order is kept and changed on its own, and none of them reorders a folder
    ''' here.
    ''' </summary>
    Public Property campaigns_sort() As String
        Get
            Return ic.StringByIndex(slotindex_campaigns_sort)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_campaigns_sort) = Value
        End Set
    End Property

    ''' <summary>
    ''' mycampaign and mycampaignattachment use two indexes. Selecting a campaign through this
    ''' setter neither selects nor clears the current campaign attachment, which is still read from
    ''' its own index.
    ''' </summary>
    Public Property mycampaign() As Global.veltemex.campaign
        Get
            Return CType(ic.ObjectByIndex(slotindex_mycampaign), Global.veltemex.campaign)
        End Get
        Set(ByVal Value As Global.veltemex.campaign)
            ic.ObjectByIndex(slotindex_mycampaign) = Value
        End Set
    End Property

    Public Property campaigns_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_campaigns_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_campaigns_changelevel) = Value
        End Set
    End Property

    ''' <summary>
    ''' The campaign area uses several separate changelevel slots: detail, detail2, total, total
    ''' customers, long text and customer info. It also has its own set for allcampaigns. Changing
    ''' one of them leaves the others as they are.
    ''' </summary>
    Public Property campaign_detail_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_campaign_detail_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_campaign_detail_changelevel) = Value
        End Set
    End Property

    ''' <summary>
    ''' campaign2_detail_changelevel is distinct from campaign_detail_changelevel, and writing 3 to
    ''' one passes nothing to the other. The two detail levels can hold different numbers unless a
    ''' caller assigns both.
    ''' </summary>
    Public Property campaign2_detail_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_campaign2_detail_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_campaign2_detail_changelevel) = Value
        End Set
    End Property

    Public Property campaign_total_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_campaign_total_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_campaign_total_changelevel) = Value
        End Set
    End Property

    Public Property campaign_total_customers_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_campaign_total_customers_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_campaign_total_customers_changelevel) = Value
        End Set
    End Property

    Public Property campaign_longtext_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_campaign_longtext_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_campaign_longtext_changelevel) = Value
        End Set
    End Property

    Public Property campaigncustomerinfo_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_campaigncustomerinfo_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_campaigncustomerinfo_changelevel) = Value
        End Set
    End Property

    Public Property campaigncustomerlist_sort() As String
        Get
            Return ic.StringByIndex(slotindex_campaigncustomerlist_sort)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_campaigncustomerlist_sort) = Value
        End Set
    End Property

    Public ReadOnly Property allcampaigns() As Folder
        Get
            Return ic.FolderByIndex(slotindex_allcampaigns)
        End Get
    End Property

    Public Property allcampaigns_sort() As String
        Get
            Return ic.StringByIndex(slotindex_allcampaigns_sort)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_allcampaigns_sort) = Value
        End Set
    End Property

    Public Property allcampaigns_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_allcampaigns_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_allcampaigns_changelevel) = Value
        End Set
    End Property

    Public Property allcampaign_detail_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_allcampaign_detail_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_allcampaign_detail_changelevel) = Value
        End Set
    End Property

    Public Property allcampaign_longtext_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_allcampaign_longtext_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_allcampaign_longtext_changelevel) = Value
        End Set
    End Property

    ''' <summary>
    ''' allcampaigns_interval is a String rather than a pair of Date values. Its writer puts the
    ''' interval into text and its reader takes it back out; this property does neither and checks
    ''' no format.
    ''' </summary>
    Public Property allcampaigns_interval() As String
        Get
            Return ic.StringByIndex(slotindex_allcampaigns_interval)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_allcampaigns_interval) = Value
        End Set
    End Property

    ''' <summary>
    ''' The search text is passed on as given. When a caller wants an unset search and an empty one
    ''' to mean the same, String.IsNullOrEmpty tests both in one call.
    ''' </summary>
    Public Property allcampaigns_search() As String
        Get
            Return ic.StringByIndex(slotindex_allcampaigns_search)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_allcampaigns_search) = Value
        End Set
    End Property

    Public ReadOnly Property notificationattachments() As Folder
        Get
            Return ic.FolderByIndex(slotindex_notificationattachments)
        End Get
    End Property

    Public Property mynotificationattachment() As Global.veltemex.attachment
        Get
            Return CType(ic.ObjectByIndex(slotindex_mynotificationattachment), Global.veltemex.attachment)
        End Get
        Set(ByVal Value As Global.veltemex.attachment)
            ic.ObjectByIndex(slotindex_mynotificationattachment) = Value
        End Set
    End Property

    Public Property notificationattachments_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_notificationattachments_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_notificationattachments_changelevel) = Value
        End Set
    End Property

    Public ReadOnly Property contractattachments() As Folder
        Get
            Return ic.FolderByIndex(slotindex_contractattachments)
        End Get
    End Property

    Public Property mycontractattachment() As Global.veltemex.attachment
        Get
            ' mycontractattachment has no link to contract_detail in this class. Assigning a new
            ' contract_detail writes nothing to the current contract attachment, which is still
            ' read from its own index.
            Return CType(ic.ObjectByIndex(slotindex_mycontractattachment), Global.veltemex.attachment)
        End Get
        Set(ByVal Value As Global.veltemex.attachment)
            ic.ObjectByIndex(slotindex_mycontractattachment) = Value
        End Set
    End Property

    Public Property contractattachments_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_contractattachments_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_contractattachments_changelevel) = Value
        End Set
    End Property

    Public ReadOnly Property agreementattachments() As Folder
        Get
            Return ic.FolderByIndex(slotindex_agreementattachments)
        End Get
    End Property

    Public Property myagreementattachment() As Global.veltemex.attachment
        Get
            Return CType(ic.ObjectByIndex(slotindex_myagreementattachment), Global.veltemex.attachment)
        End Get
        Set(ByVal Value As Global.veltemex.attachment)
            ic.ObjectByIndex(slotindex_myagreementattachment) = Value
        End Set
    End Property

    Public Property agreementattachments_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_agreementattachments_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_agreementattachments_changelevel) = Value
        End Set
    End Property

    Public ReadOnly Property inquiryattachments() As Folder
        Get
            Return ic.FolderByIndex(slotindex_inquiryattachments)
        End Get
    End Property

    Public Property myinquiryattachment() As Global.veltemex.attachment
        Get
            Return CType(ic.ObjectByIndex(slotindex_myinquiryattachment), Global.veltemex.attachment)
        End Get
        Set(ByVal Value As Global.veltemex.attachment)
            ic.ObjectByIndex(slotindex_myinquiryattachment) = Value
        End Set
    End Property

    Public Property inquiryattachments_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_inquiryattachments_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ' inquiryattachments_changelevel is apart from inquiry_texts_changelevel,
            ' inquiry_docflow_changelevel and inquiryarchive_changelevel. Each of these setters
            ' writes only its own index, so a change in one inquiry area does not raise the levels
            ' of the others.
            ic.IntegerByIndex(slotindex_inquiryattachments_changelevel) = Value
        End Set
    End Property

    Public ReadOnly Property offerattachments() As Folder
        Get
            Return ic.FolderByIndex(slotindex_offerattachments)
        End Get
    End Property

    Public Property myofferattachment() As Global.veltemex.attachment
        Get
            Return CType(ic.ObjectByIndex(slotindex_myofferattachment), Global.veltemex.attachment)
        End Get
        Set(ByVal Value As Global.veltemex.attachment)
            ic.ObjectByIndex(slotindex_myofferattachment) = Value
        End Set
    End Property

    Public Property offerattachments_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_offerattachments_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_offerattachments_changelevel) = Value
        End Set
    End Property

    Public ReadOnly Property orderattachments() As Folder
        Get
            Return ic.FolderByIndex(slotindex_orderattachments)
        End Get
    End Property

    Public Property myorderattachment() As Global.veltemex.attachment
        Get
            Return CType(ic.ObjectByIndex(slotindex_myorderattachment), Global.veltemex.attachment)
        End Get
        Set(ByVal Value As Global.veltemex.attachment)
            ic.ObjectByIndex(slotindex_myorderattachment) = Value
        End Set
    End Property

    Public Property orderattachments_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_orderattachments_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_orderattachments_changelevel) = Value
        End Set
    End Property

    Public ReadOnly Property campaignattachments() As Folder
        Get
            Return ic.FolderByIndex(slotindex_campaignattachments)
        End Get
    End Property

    Public Property mycampaignattachment() As Global.veltemex.attachment
        Get
            Return CType(ic.ObjectByIndex(slotindex_mycampaignattachment), Global.veltemex.attachment)
        End Get
        Set(ByVal Value As Global.veltemex.attachment)
            ic.ObjectByIndex(slotindex_mycampaignattachment) = Value
        End Set
    End Property

    Public Property campaignattachments_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_campaignattachments_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_campaignattachments_changelevel) = Value
        End Set
    End Property

    ''' <summary>
    ''' attachment reads its own slotindex_attachment. It is not derived from any of the per-area
    ''' current attachments, so setting one does not update the other through this class.
    ''' </summary>
    Public Property attachment() As Global.veltemex.attachment
        Get
            Return CType(ic.ObjectByIndex(slotindex_attachment), Global.veltemex.attachment)
        End Get
        Set(ByVal Value As Global.veltemex.attachment)
            ic.ObjectByIndex(slotindex_attachment) = Value
        End Set
    End Property

    ''' <summary>
    ''' Contact details, texts and selections are stored as strings. The id and the number of the
    ''' selected contact are two separate slots, and setting one does not set the other.
    ''' </summary>
    Public Property contact_detail_visits() As String
        Get
            ' contact_detail_visits is text, not a folder. Any visit data in it was put into a
            ' single String by its writer, and no list behind it can be reached through this
            ' property.
            Return ic.StringByIndex(slotindex_contact_detail_visits)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_contact_detail_visits) = Value
        End Set
    End Property

    Public Property contact_detail_texts() As String
        Get
            Return ic.StringByIndex(slotindex_contact_detail_texts)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_contact_detail_texts) = Value
        End Set
    End Property

    ''' <summary>
    ''' The setters of contact_detail_visits and contact_detail_texts do not write this level. With
    ''' both of them reassigned and this level left at 2, a reader of contact_details_changelevel
    ''' gets whatever its own index gives, with no new number from those assignments.
    ''' </summary>
    Public Property contact_details_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_contact_details_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_contact_details_changelevel) = Value
        End Set
    End Property

    ''' <summary>
    ''' contact_all_texts and contact_detail_texts are two slots with two changelevels. Assigning
    ''' the full text set writes nothing to the detail texts, and the reverse holds too.
    ''' </summary>
    Public Property contact_all_texts() As String
        Get
            Return ic.StringByIndex(slotindex_contact_all_texts)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_contact_all_texts) = Value
        End Set
    End Property

    Public Property contact_all_texts_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_contact_all_texts_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_contact_all_texts_changelevel) = Value
        End Set
    End Property

    ''' <summary>
    ''' The id is held as text even when it looks numeric, so two ids are compared as strings. "7"
    ''' and "07" are different values here, and sorting ids as text puts "10" before "9".
    ''' </summary>
    Public Property selected_contact_id() As String
        Get
            Return ic.StringByIndex(slotindex_selected_contact_id)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_selected_contact_id) = Value
        End Set
    End Property

    Public Property selected_contact_number() As String
        Get
            Return ic.StringByIndex(slotindex_selected_contact_number)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_selected_contact_number) = Value
        End Set
    End Property

    Public ReadOnly Property premv_tab() As Folder
        Get
            Return ic.FolderByIndex(slotindex_premv_tab)
        End Get
    End Property

    ''' <summary>
    ''' sales holds text. If a caller keeps a number in it, reading it back with Decimal.Parse uses
    ''' the current culture's separators unless a culture is passed, so the same text can parse to
    ''' different values under different cultures, or fail.
    ''' </summary>
    Public Property sales() As String
        Get
            Return ic.StringByIndex(slotindex_sales)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_sales) = Value
        End Set
    End Property

    ''' <summary>
    ''' allorders and orders are two Folder slots with two indexes, and the same holds for the offer
    ''' and inquiry pairs below. Nothing here fills one from the other, so keeping each pair in step
    ''' is up to the code that works on them.
    ''' </summary>
    Public ReadOnly Property allorders() As Folder
        Get
            Return ic.FolderByIndex(slotindex_allorders)
        End Get
    End Property

    Public ReadOnly Property orders() As Folder
        Get
            Return ic.FolderByIndex(slotindex_orders)
        End Get
    End Property

    Public ReadOnly Property alloffers() As Folder
        Get
            Return ic.FolderByIndex(slotindex_alloffers)
        End Get
    End Property

    Public ReadOnly Property offers() As Folder
        Get
            Return ic.FolderByIndex(slotindex_offers)
        End Get
    End Property

    Public ReadOnly Property allinquiries() As Folder
        Get
            Return ic.FolderByIndex(slotindex_allinquiries)
        End Get
    End Property

    Public ReadOnly Property inquiries() As Folder
        Get
            Return ic.FolderByIndex(slotindex_inquiries)
        End Get
    End Property

    ''' <summary>
    ''' The leads area has three Folder slots, leads_input, leads_output and leads, each reached by
    ''' its own index. None of them is derived from another in this class.
    ''' </summary>
    Public ReadOnly Property leads_input() As Folder
        Get
            Return ic.FolderByIndex(slotindex_leads_input)
        End Get
    End Property

    Public ReadOnly Property leads_output() As Folder
        Get
            Return ic.FolderByIndex(slotindex_leads_output)
        End Get
    End Property

    Public ReadOnly Property leads() As Folder
        Get
            Return ic.FolderByIndex(slotindex_leads)
        End Get
    End Property

    ''' <summary>
    ''' position_detail is typed veltemex.vbap, while the order, offer, inquiry and contract detail
    ''' slots are all veltemex.vbak. A vbak assigned here does not compile.
    ''' </summary>
    Public Property position_detail() As Global.veltemex.vbap
        Get
            Return CType(ic.ObjectByIndex(slotindex_position_detail), Global.veltemex.vbap)
        End Get
        Set(ByVal Value As Global.veltemex.vbap)
            ic.ObjectByIndex(slotindex_position_detail) = Value
        End Set
    End Property

    ''' <summary>
    ''' order_detail, offer_detail, inquiry_detail and contract_detail all hold veltemex.vbak. The
    ''' type alone does not tell which kind of document an instance belongs to. Only the slot it
    ''' sits in does, and the compiler allows an offer to be stored as order_detail.
    ''' </summary>
    Public Property order_detail() As Global.veltemex.vbak
        Get
            Return CType(ic.ObjectByIndex(slotindex_order_detail), Global.veltemex.vbak)
        End Get
        Set(ByVal Value As Global.veltemex.vbak)
            ic.ObjectByIndex(slotindex_order_detail) = Value
        End Set
    End Property

    ''' <summary>
    ''' order_conditions and orderpos_conditions share the type veltemex.orderconditions. Each has its
    ''' own slot, so the two can hold different objects, and mixing them up compiles.
    ''' </summary>
    Public Property order_conditions() As Global.veltemex.orderconditions
        Get
            Return CType(ic.ObjectByIndex(slotindex_order_conditions), Global.veltemex.orderconditions)
        End Get
        Set(ByVal Value As Global.veltemex.orderconditions)
            ic.ObjectByIndex(slotindex_order_conditions) = Value
        End Set
    End Property

    Public Property order_partner() As Global.veltemex.orderpartner
        Get
            ' order_partner has its own index, apart from order_detail. Assigning a new
            ' order_detail writes nothing here, so the partner is neither reloaded nor cleared
            ' when the order changes, and the caller assigns this property as well.
            Return CType(ic.ObjectByIndex(slotindex_order_partner), Global.veltemex.orderpartner)
        End Get
        Set(ByVal Value As Global.veltemex.orderpartner)
            ic.ObjectByIndex(slotindex_order_partner) = Value
        End Set
    End Property

    Public Property orderpos_conditions() As Global.veltemex.orderconditions
        Get
            Return CType(ic.ObjectByIndex(slotindex_orderpos_conditions), Global.veltemex.orderconditions)
        End Get
        Set(ByVal Value As Global.veltemex.orderconditions)
            ic.ObjectByIndex(slotindex_orderpos_conditions) = Value
        End Set
    End Property

    Public Property offer_detail() As Global.veltemex.vbak
        Get
            Return CType(ic.ObjectByIndex(slotindex_offer_detail), Global.veltemex.vbak)
        End Get
        Set(ByVal Value As Global.veltemex.vbak)
            ic.ObjectByIndex(slotindex_offer_detail) = Value
        End Set
    End Property

    ''' <summary>
    ''' Offers and inquiries use their own types for conditions and partners: offerconditions,
    ''' offerpartner, inquiryconditions and inquirypartner. An orderconditions or orderpartner
    ''' object does not fit these slots without a conversion.
    ''' </summary>
    Public Property offer_conditions() As Global.veltemex.offerconditions
        Get
            Return CType(ic.ObjectByIndex(slotindex_offer_conditions), Global.veltemex.offerconditions)
        End Get
        Set(ByVal Value As Global.veltemex.offerconditions)
            ic.ObjectByIndex(slotindex_offer_conditions) = Value
        End Set
    End Property

    Public Property offer_partner() As Global.veltemex.offerpartner
        Get
            Return CType(ic.ObjectByIndex(slotindex_offer_partner), Global.veltemex.offerpartner)
        End Get
        Set(ByVal Value As Global.veltemex.offerpartner)
            ic.ObjectByIndex(slotindex_offer_partner) = Value
        End Set
    End Property

    Public Property inquiry_detail() As Global.veltemex.vbak
        Get
            Return CType(ic.ObjectByIndex(slotindex_inquiry_detail), Global.veltemex.vbak)
        End Get
        Set(ByVal Value As Global.veltemex.vbak)
            ic.ObjectByIndex(slotindex_inquiry_detail) = Value
        End Set
    End Property

    Public Property inquiry_conditions() As Global.veltemex.inquiryconditions
        Get
            Return CType(ic.ObjectByIndex(slotindex_inquiry_conditions), Global.veltemex.inquiryconditions)
        End Get
        Set(ByVal Value As Global.veltemex.inquiryconditions)
            ic.ObjectByIndex(slotindex_inquiry_conditions) = Value
        End Set
    End Property

    Public Property inquiry_partner() As Global.veltemex.inquirypartner
        Get
            Return CType(ic.ObjectByIndex(slotindex_inquiry_partner), Global.veltemex.inquirypartner)
        End Get
        Set(ByVal Value As Global.veltemex.inquirypartner)
            ic.ObjectByIndex(slotindex_inquiry_partner) = Value
        End Set
    End Property

    ''' <summary>
    ''' Each document kind pairs an _html string slot with a _changelevel slot. This applies to
    ''' texts and document flow for orders, offers and inquiries, and to contract orders. Writing
    ''' the HTML does not touch the matching changelevel here, so a caller that relies on the
    ''' counter has to set both.
    ''' </summary>
    Public Property order_texts_html() As String
        Get
            ' No HTML encoding or checking happens in this setter. The String is passed on exactly
            ' as the writer built it, so any encoding of text that goes into the HTML is done
            ' before the assignment.
            Return ic.StringByIndex(slotindex_order_texts_html)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_order_texts_html) = Value
        End Set
    End Property

    Public Property order_texts_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_order_texts_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_order_texts_changelevel) = Value
        End Set
    End Property

    Public Property offer_texts_html() As String
        Get
            Return ic.StringByIndex(slotindex_offer_texts_html)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_offer_texts_html) = Value
        End Set
    End Property

    Public Property offer_texts_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_offer_texts_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_offer_texts_changelevel) = Value
        End Set
    End Property

    Public Property inquiry_texts_html() As String
        Get
            Return ic.StringByIndex(slotindex_inquiry_texts_html)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_inquiry_texts_html) = Value
        End Set
    End Property

    Public Property inquiry_texts_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_inquiry_texts_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_inquiry_texts_changelevel) = Value
        End Set
    End Property

    Public Property order_docflow_html() As String
        Get
            ' The document flow HTML uses an index apart from order_texts_html, so assigning one
            ' of the two order HTML strings writes nothing to the other. Each of them keeps its
            ' own changelevel.
            Return ic.StringByIndex(slotindex_order_docflow_html)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_order_docflow_html) = Value
        End Set
    End Property

    Public Property order_docflow_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_order_docflow_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_order_docflow_changelevel) = Value
        End Set
    End Property

    Public Property offer_docflow_html() As String
        Get
            Return ic.StringByIndex(slotindex_offer_docflow_html)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_offer_docflow_html) = Value
        End Set
    End Property

    Public Property offer_docflow_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_offer_docflow_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_offer_docflow_changelevel) = Value
        End Set
    End Property

    Public Property inquiry_docflow_html() As String
        Get
            Return ic.StringByIndex(slotindex_inquiry_docflow_html)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_inquiry_docflow_html) = Value
        End Set
    End Property

    Public Property inquiry_docflow_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_inquiry_docflow_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_inquiry_docflow_changelevel) = Value
        End Set
    End Property

    ''' <summary>
    ''' The archive changelevels for orders, offers, inquiries and visits are separate from their
    ''' archive folders. Replacing a folder's contents does not change the counter through this
    ''' class.
    ''' </summary>
    Public Property orderarchive_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_orderarchive_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_orderarchive_changelevel) = Value
        End Set
    End Property

    Public Property offerarchive_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_offerarchive_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_offerarchive_changelevel) = Value
        End Set
    End Property

    Public Property inquiryarchive_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_inquiryarchive_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_inquiryarchive_changelevel) = Value
        End Set
    End Property

    Public Property visitarchive_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_visitarchive_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_visitarchive_changelevel) = Value
        End Set
    End Property

    ''' <summary>
    ''' orderarchive is a Folder slot of its own, apart from allorders and orders. An entry turns up
    ''' in more than one of these folders only if the code that fills them puts it there.
    ''' </summary>
    Public ReadOnly Property orderarchive() As Folder
        Get
            Return ic.FolderByIndex(slotindex_orderarchive)
        End Get
    End Property

    Public ReadOnly Property offerarchive() As Folder
        Get
            Return ic.FolderByIndex(slotindex_offerarchive)
        End Get
    End Property

    Public ReadOnly Property inquiryarchive() As Folder
        Get
            Return ic.FolderByIndex(slotindex_inquiryarchive)
        End Get
    End Property

    Public ReadOnly Property visitarchive() As Folder
        Get
            Return ic.FolderByIndex(slotindex_visitarchive)
        End Get
    End Property

    ''' <summary>
    ''' Contracts, agreements and equipments each have a list folder plus input slots. Contracts and
    ''' agreements also have output slots, but equipments has no output folder here.
    ''' </summary>
    Public ReadOnly Property contracts() As Folder
        Get
            Return ic.FolderByIndex(slotindex_contracts)
        End Get
    End Property

    Public ReadOnly Property contracts_input() As Folder
        Get
            Return ic.FolderByIndex(slotindex_contracts_input)
        End Get
    End Property

    Public ReadOnly Property contracts_output() As Folder
        Get
            Return ic.FolderByIndex(slotindex_contracts_output)
        End Get
    End Property

    Public Property contract_detail() As Global.veltemex.vbak
        Get
            Return CType(ic.ObjectByIndex(slotindex_contract_detail), Global.veltemex.vbak)
        End Get
        Set(ByVal Value As Global.veltemex.vbak)
            ic.ObjectByIndex(slotindex_contract_detail) = Value
        End Set
    End Property

    Public Property contractorders_html() As String
        Get
            ' contractorders_html is a separate String from the order text and document flow HTML
            ' slots. HTML assigned here is not returned by order_texts_html or order_docflow_html.
            Return ic.StringByIndex(slotindex_contractorders_html)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_contractorders_html) = Value
        End Set
    End Property

    Public Property contractorders_changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_contractorders_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_contractorders_changelevel) = Value
        End Set
    End Property

    ''' <summary>
    ''' Like the other sort slots, contracts_sort is only text, and assigning it does not reorder
    ''' the contracts folder.
    ''' </summary>
    Public Property contracts_sort() As String
        Get
            Return ic.StringByIndex(slotindex_contracts_sort)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_contracts_sort) = Value
        End Set
    End Property

    Public ReadOnly Property agreements() As Folder
        Get
            Return ic.FolderByIndex(slotindex_agreements)
        End Get
    End Property

    Public ReadOnly Property agreements_input() As Folder
        Get
            Return ic.FolderByIndex(slotindex_agreements_input)
        End Get
    End Property

    Public ReadOnly Property agreements_output() As Folder
        Get
            Return ic.FolderByIndex(slotindex_agreements_output)
        End Get
    End Property

    ''' <summary>
    ''' agreement_detail is typed veltemex.agreement rather than veltemex.vbak, unlike contract_detail.
    ''' Code shared between contracts and agreements cannot pass one detail object for the other.
    ''' </summary>
    Public Property agreement_detail() As Global.veltemex.agreement
        Get
            Return CType(ic.ObjectByIndex(slotindex_agreement_detail), Global.veltemex.agreement)
        End Get
        Set(ByVal Value As Global.veltemex.agreement)
            ic.ObjectByIndex(slotindex_agreement_detail) = Value
        End Set
    End Property

    Public Property agreement_changelevel() As Integer
        Get
            ' The setter of agreement_detail does not write agreement_changelevel. Replacing the
            ' agreement object leaves this level unwritten unless the caller assigns it too.
            Return ic.IntegerByIndex(slotindex_agreement_changelevel)
        End Get
        Set(ByVal Value As Integer)
            ic.IntegerByIndex(slotindex_agreement_changelevel) = Value
        End Set
    End Property

    Public Property agreements_sort() As String
        Get
            Return ic.StringByIndex(slotindex_agreements_sort)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_agreements_sort) = Value
        End Set
    End Property

    Public ReadOnly Property equipments() As Folder
        Get
            Return ic.FolderByIndex(slotindex_equipments)
        End Get
    End Property

    ''' <summary>
    ''' equipments_sort is text beside the equipments folder, and neither the folder getter nor this
    ''' setter applies it.
    ''' </summary>
    Public Property equipments_sort() As String
        Get
            Return ic.StringByIndex(slotindex_equipments_sort)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_equipments_sort) = Value
        End Set
    End Property

    ''' <summary>
    ''' Both equipments and equipments_input call ic.FolderByIndex on every read. A Folder kept in a
    ''' variable and a fresh read of the property are the results of two calls, and whether they are
    ''' the same object is not decided in this class.
    ''' </summary>
    Public ReadOnly Property equipments_input() As Folder
        Get
            Return ic.FolderByIndex(slotindex_equipments_input)
        End Get
    End Property


End Class
