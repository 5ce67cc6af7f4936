' Exposes an object whose inherited class name is "user" as typed properties, reading and writing
' its values through the inherited ic by position rather than by name. Initialize_slotindex looks
' up each slot's position by name once and stores it in a Shared field. Every property getter and
' setter then goes through that stored position. Because the positions are Shared, one call serves
' all instances, and it has to happen before any property is used. Text slots use StringByIndex,
' folders use FolderByIndex as read-only properties, typed objects use ObjectByIndex and one whole
' number uses IntegerByIndex. Slot hands the same ic to an S10_Slots_user wrapper.
Imports NormeLor

''' <summary>
''' Declares no instance fields of its own. Apart from the Shared index table, every value a
''' property returns is read through the inherited ic at the moment of the call. Nothing is cached
''' here, so a value changed through ic elsewhere shows up on the next read.
''' </summary>
Public Class S10_user
	Inherits NormeLor.Any
	Public Sub New()
		' Sets the inherited class name to "user" for every new instance. Slot indices are not
		' touched here, so a freshly constructed object's properties depend on
		' Initialize_slotindex having run for this class.
		MyBase.S10classname = "user"
	End Sub
	''' <summary>
	''' One Shared Integer per slot, holding the position found by Initialize_slotindex. Being
	''' Shared, each field is a single value for the whole class, not one per instance. Until the
	''' lookup runs, each field holds the Integer default 0, so every accessor would address the
	''' same position. The text after "slotindex_" is the slot name passed to IndexByName.
	''' </summary>
	Friend Shared slotindex_username As Integer
	Friend Shared slotindex_backgroundimage As Integer
	Friend Shared slotindex_style As Integer
	Friend Shared slotindex_audio_volume As Integer
	Friend Shared slotindex_headericons As Integer
	Friend Shared slotindex_phoneicon As Integer
	Friend Shared slotindex_addoncontrol As Integer
	Friend Shared slotindex_navigationmode As Integer
	Friend Shared slotindex_filenamepdf As Integer
	Friend Shared slotindex_pdf_kunnr As Integer
	Friend Shared slotindex_pdf_jobid As Integer
	Friend Shared slotindex_email As Integer
	Friend Shared slotindex_usergroup As Integer
	Friend Shared slotindex_usergrouplogon As Integer
	Friend Shared slotindex_usersettings_input As Integer
	Friend Shared slotindex_usersettings_output As Integer
	Friend Shared slotindex_userlist_input As Integer
	Friend Shared slotindex_userlist_output As Integer
	Friend Shared slotindex_tickets As Integer
	Friend Shared slotindex_ticket As Integer
	Friend Shared slotindex_ticketusers As Integer
	Friend Shared slotindex_ticketusers_view As Integer
	Friend Shared slotindex_ticketusers_view_sort As Integer
	Friend Shared slotindex_dropdown_usergroup As Integer
	Friend Shared slotindex_list_usergroup As Integer
	Friend Shared slotindex_list_logoninterval As Integer
	Friend Shared slotindex_ticketuser As Integer
	Friend Shared slotindex_ticketevent As Integer
	Friend Shared slotindex_ticketevents As Integer
	Friend Shared slotindex_tickets_sort As Integer
	Friend Shared slotindex_mycisconfig As Integer
	Friend Shared slotindex_administrators As Integer
	Friend Shared slotindex_vkweg2vtwku As Integer
	Friend Shared slotindex_spart2spaku As Integer
	Friend Shared slotindex_htmlsystemmessages As Integer
	Friend Shared slotindex_systemmessages_input As Integer
	Friend Shared slotindex_systemmessages_output As Integer
	Friend Shared slotindex_rfcmessages As Integer
	Friend Shared slotindex_htmlusermessages As Integer
	Friend Shared slotindex_usermessages_input As Integer
	Friend Shared slotindex_usermessages_output As Integer
	Friend Shared slotindex_diagram_ticketusers_changelevel As Integer
	Friend Shared slotindex_diagram_html As Integer
	Friend Shared slotindex_demoregister_email As Integer
	Friend Shared slotindex_demoregister_company As Integer
	Friend Shared slotindex_demoregister_name As Integer
	Friend Shared slotindex_demoregister_prename As Integer
	Friend Shared slotindex_demoregister_phone As Integer
	Friend Shared slotindex_demoregister_country As Integer
	Friend Shared slotindex_vkorg As Integer
	Friend Shared slotindex_vtweg As Integer
	Friend Shared slotindex_spart As Integer
	Friend Shared slotindex_license_message As Integer
	Friend Shared slotindex_rs_arbidlist As Integer
	''' <summary>
	''' Fills every index field from the slot names known to this instance's ic. It must run before
	''' any property or Slot wrapper is used. The targets are Shared, so the last call wins for all
	''' instances, and every user object is expected to share one slot layout. Adding a slot means
	''' adding a field above, a lookup line here and a property below.
	''' </summary>
	Public Sub Initialize_slotindex()
		' Worked case: if IndexByName returns 3 for "username", slotindex_username becomes 3. From
		' then on, the username getter calls StringByIndex(3) on whichever instance it runs, with
		' no further name lookup.
		slotindex_username = ic.IndexByName("username")
		slotindex_backgroundimage = ic.IndexByName("backgroundimage")
		slotindex_style = ic.IndexByName("style")
		slotindex_audio_volume = ic.IndexByName("audio_volume")
		slotindex_headericons = ic.IndexByName("headericons")
		slotindex_phoneicon = ic.IndexByName("phoneicon")
		slotindex_addoncontrol = ic.IndexByName("addoncontrol")
		slotindex_navigationmode = ic.IndexByName("navigationmode")
		slotindex_filenamepdf = ic.IndexByName("filenamepdf")
		slotindex_pdf_kunnr = ic.IndexByName("pdf_kunnr")
		slotindex_pdf_jobid = ic.IndexByName("pdf_jobid")
		slotindex_email = ic.IndexByName("email")
		slotindex_usergroup = ic.IndexByName("usergroup")
		slotindex_usergrouplogon = ic.IndexByName("usergrouplogon")
		slotindex_usersettings_input = ic.IndexByName("usersettings_input")
		slotindex_usersettings_output = ic.IndexByName("usersettings_output")
		slotindex_userlist_input = ic.IndexByName("userlist_input")
		slotindex_userlist_output = ic.IndexByName("userlist_output")
		slotindex_tickets = ic.IndexByName("tickets")
		slotindex_ticket = ic.IndexByName("ticket")
		slotindex_ticketusers = ic.IndexByName("ticketusers")
		slotindex_ticketusers_view = ic.IndexByName("ticketusers_view")
		slotindex_ticketusers_view_sort = ic.IndexByName("ticketusers_view_sort")
		slotindex_dropdown_usergroup = ic.IndexByName("dropdown_usergroup")
		slotindex_list_usergroup = ic.IndexByName("list_usergroup")
		slotindex_list_logoninterval = ic.IndexByName("list_logoninterval")
		slotindex_ticketuser = ic.IndexByName("ticketuser")
		slotindex_ticketevent = ic.IndexByName("ticketevent")
		slotindex_ticketevents = ic.IndexByName("ticketevents")
		slotindex_tickets_sort = ic.IndexByName("tickets_sort")
		slotindex_mycisconfig = ic.IndexByName("mycisconfig")
		slotindex_administrators = ic.IndexByName("administrators")
		slotindex_vkweg2vtwku = ic.IndexByName("vkweg2vtwku")
		slotindex_spart2spaku = ic.IndexByName("spart2spaku")
		slotindex_htmlsystemmessages = ic.IndexByName("htmlsystemmessages")
		slotindex_systemmessages_input = ic.IndexByName("systemmessages_input")
		slotindex_systemmessages_output = ic.IndexByName("systemmessages_output")
		slotindex_rfcmessages = ic.IndexByName("rfcmessages")
		slotindex_htmlusermessages = ic.IndexByName("htmlusermessages")
		slotindex_usermessages_input = ic.IndexByName("usermessages_input")
		slotindex_usermessages_output = ic.IndexByName("usermessages_output")
		slotindex_diagram_ticketusers_changelevel = ic.IndexByName("diagram_ticketusers_changelevel")
		slotindex_diagram_html = ic.IndexByName("diagram_html")
		slotindex_demoregister_email = ic.IndexByName("demoregister_email")
		slotindex_demoregister_company = ic.IndexByName("demoregister_company")
		slotindex_demoregister_name = ic.IndexByName("demoregister_name")
		slotindex_demoregister_prename = ic.IndexByName("demoregister_prename")
		slotindex_demoregister_phone = ic.IndexByName("demoregister_phone")
		slotindex_demoregister_country = ic.IndexByName("demoregister_country")
		slotindex_vkorg = ic.IndexByName("vkorg")
		slotindex_vtweg = ic.IndexByName("vtweg")
		slotindex_spart = ic.IndexByName("spart")
		slotindex_license_message = ic.IndexByName("license_message")
		slotindex_rs_arbidlist = ic.IndexByName("rs_arbidlist")
	End Sub
	''' <summary>
	''' Text slot read and written by stored position. The setter passes value on unchanged, with no
	''' trimming or validation in this class.
	''' </summary>
	Public Property username() As String
		Get
			Return ic.StringByIndex(slotindex_username)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_username) = value
		End Set
	End Property
	Public Property backgroundimage() As String
		Get
			Return ic.StringByIndex(slotindex_backgroundimage)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_backgroundimage) = value
		End Set
	End Property
	Public Property style() As String
		Get
			Return ic.StringByIndex(slotindex_style)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_style) = value
		End Set
	End Property
	''' <summary>
	''' Typed as String, not as a number. No conversion or range check happens in either direction,
	''' so any parsing is left to the caller.
	''' </summary>
	Public Property audio_volume() As String
		Get
			Return ic.StringByIndex(slotindex_audio_volume)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_audio_volume) = value
		End Set
	End Property
	Public Property headericons() As String
		Get
			Return ic.StringByIndex(slotindex_headericons)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_headericons) = value
		End Set
	End Property
	Public Property phoneicon() As String
		Get
			Return ic.StringByIndex(slotindex_phoneicon)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_phoneicon) = value
		End Set
	End Property
	Public Property addoncontrol() As String
		Get
			Return ic.StringByIndex(slotindex_addoncontrol)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_addoncontrol) = value
		End Set
	End Property
	Public Property navigationmode() As String
		Get
			Return ic.StringByIndex(slotindex_navigationmode)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_navigationmode) = value
		End Set
	End Property
	''' <summary>
	''' filenamepdf, pdf_kunnr and pdf_jobid are three independent text slots. Setting one does not
	''' touch the others, so a caller that needs them to agree must set each of them.
	''' </summary>
	Public Property filenamepdf() As String
		Get
			Return ic.StringByIndex(slotindex_filenamepdf)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_filenamepdf) = value
		End Set
	End Property
	Public Property pdf_kunnr() As String
		Get
			Return ic.StringByIndex(slotindex_pdf_kunnr)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_pdf_kunnr) = value
		End Set
	End Property
	Public Property pdf_jobid() As String
		Get
			Return ic.StringByIndex(slotindex_pdf_jobid)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_pdf_jobid) = value
		End Set
	End Property
	Public Property email() As String
		Get
			Return ic.StringByIndex(slotindex_email)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_email) = value
		End Set
	End Property
	Public Property usergroup() As String
		Get
			Return ic.StringByIndex(slotindex_usergroup)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_usergroup) = value
		End Set
	End Property
	Public Property usergrouplogon() As String
		Get
			Return ic.StringByIndex(slotindex_usergrouplogon)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_usergrouplogon) = value
		End Set
	End Property
	''' <summary>
	''' Folder slots have only a getter. Callers get the Folder through FolderByIndex and can work
	''' with its contents, but cannot swap in another Folder through this class. Each read repeats
	''' the lookup by the same stored index.
	''' </summary>
	Public ReadOnly Property usersettings_input() As NormeLor.Folder
		Get
			Return ic.FolderByIndex(slotindex_usersettings_input)
		End Get
	End Property
	Public ReadOnly Property usersettings_output() As NormeLor.Folder
		Get
			Return ic.FolderByIndex(slotindex_usersettings_output)
		End Get
	End Property
	Public ReadOnly Property userlist_input() As NormeLor.Folder
		Get
			Return ic.FolderByIndex(slotindex_userlist_input)
		End Get
	End Property
	Public ReadOnly Property userlist_output() As NormeLor.Folder
		Get
			Return ic.FolderByIndex(slotindex_userlist_output)
		End Get
	End Property
	Public ReadOnly Property tickets() As NormeLor.Folder
		Get
			Return ic.FolderByIndex(slotindex_tickets)
		End Get
	End Property
	''' <summary>
	''' The declared types of the object slots (ticket, cisuser, protocolevent, cisconfig, tvkov,
	''' tvkos) are fixed only by these accessors. Nothing in Initialize_slotindex checks that the
	''' slot found by name holds that type.
	''' </summary>
	Public Property ticket() As ticket
		Get
			Return ic.ObjectByIndex(slotindex_ticket)
		End Get
		Set(ByVal value As ticket)
			ic.ObjectByIndex(slotindex_ticket) = value
		End Set
	End Property
	Public ReadOnly Property ticketusers() As NormeLor.Folder
		Get
			Return ic.FolderByIndex(slotindex_ticketusers)
		End Get
	End Property
	Public ReadOnly Property ticketusers_view() As NormeLor.Folder
		Get
			Return ic.FolderByIndex(slotindex_ticketusers_view)
		End Get
	End Property
	''' <summary>
	''' Sort text for ticketusers_view lives in its own slot. The ticketusers_view accessor above
	''' does not read it.
	''' </summary>
	Public Property ticketusers_view_sort() As String
		Get
			Return ic.StringByIndex(slotindex_ticketusers_view_sort)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_ticketusers_view_sort) = value
		End Set
	End Property
	Public Property dropdown_usergroup() As String
		Get
			Return ic.StringByIndex(slotindex_dropdown_usergroup)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_dropdown_usergroup) = value
		End Set
	End Property
	Public Property list_usergroup() As String
		Get
			Return ic.StringByIndex(slotindex_list_usergroup)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_list_usergroup) = value
		End Set
	End Property
	Public Property list_logoninterval() As String
		Get
			Return ic.StringByIndex(slotindex_list_logoninterval)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_list_logoninterval) = value
		End Set
	End Property
	Public Property ticketuser() As cisuser
		Get
			Return ic.ObjectByIndex(slotindex_ticketuser)
		End Get
		Set(ByVal value As cisuser)
			ic.ObjectByIndex(slotindex_ticketuser) = value
		End Set
	End Property
	''' <summary>
	''' ticketevent and ticketevents are separate slots with separate indices. Storing an event in
	''' ticketevent does not add it to the ticketevents folder.
	''' </summary>
	Public Property ticketevent() As protocolevent
		Get
			Return ic.ObjectByIndex(slotindex_ticketevent)
		End Get
		Set(ByVal value As protocolevent)
			ic.ObjectByIndex(slotindex_ticketevent) = value
		End Set
	End Property
	Public ReadOnly Property ticketevents() As NormeLor.Folder
		Get
			Return ic.FolderByIndex(slotindex_ticketevents)
		End Get
	End Property
	Public Property tickets_sort() As String
		Get
			Return ic.StringByIndex(slotindex_tickets_sort)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_tickets_sort) = value
		End Set
	End Property
	Public Property mycisconfig() As cisconfig
		Get
			Return ic.ObjectByIndex(slotindex_mycisconfig)
		End Get
		Set(ByVal value As cisconfig)
			ic.ObjectByIndex(slotindex_mycisconfig) = value
		End Set
	End Property
	Public ReadOnly Property administrators() As NormeLor.Folder
		Get
			Return ic.FolderByIndex(slotindex_administrators)
		End Get
	End Property
	Public Property vkweg2vtwku() As tvkov
		Get
			Return ic.ObjectByIndex(slotindex_vkweg2vtwku)
		End Get
		Set(ByVal value As tvkov)
			ic.ObjectByIndex(slotindex_vkweg2vtwku) = value
		End Set
	End Property
	Public Property spart2spaku() As tvkos
		Get
			Return ic.ObjectByIndex(slotindex_spart2spaku)
		End Get
		Set(ByVal value As tvkos)
			ic.ObjectByIndex(slotindex_spart2spaku) = value
		End Set
	End Property
	''' <summary>
	''' This HTML text is separate from the systemmessages folders that follow. Nothing here keeps
	''' the text in step with their contents, and the same holds for htmlusermessages and the
	''' usermessages folders.
	''' </summary>
	Public Property htmlsystemmessages() As String
		Get
			Return ic.StringByIndex(slotindex_htmlsystemmessages)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_htmlsystemmessages) = value
		End Set
	End Property
	Public ReadOnly Property systemmessages_input() As NormeLor.Folder
		Get
			Return ic.FolderByIndex(slotindex_systemmessages_input)
		End Get
	End Property
	Public ReadOnly Property systemmessages_output() As NormeLor.Folder
		Get
			Return ic.FolderByIndex(slotindex_systemmessages_output)
		End Get
	End Property
	Public ReadOnly Property rfcmessages() As NormeLor.Folder
		Get
			Return ic.FolderByIndex(slotindex_rfcmessages)
		End Get
	End Property
	Public Property htmlusermessages() As String
		Get
			Return ic.StringByIndex(slotindex_htmlusermessages)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_htmlusermessages) = value
		End Set
	End Property
	Public ReadOnly Property usermessages_input() As NormeLor.Folder
		Get
			Return ic.FolderByIndex(slotindex_usermessages_input)
		End Get
	End Property
	Public ReadOnly Property usermessages_output() As NormeLor.Folder
		Get
			Return ic.FolderByIndex(slotindex_usermessages_output)
		End Get
	End Property
	''' <summary>
	''' The only Integer slot in this class, accessed through IntegerByIndex rather than
	''' StringByIndex. Changing its type means changing both accessors to the matching call.
	''' </summary>
	Public Property diagram_ticketusers_changelevel() As Integer
		Get
			Return ic.IntegerByIndex(slotindex_diagram_ticketusers_changelevel)
		End Get
		Set(ByVal value As Integer)
			ic.IntegerByIndex(slotindex_diagram_ticketusers_changelevel) = value
		End Set
	End Property
	Public Property diagram_html() As String
		Get
			Return ic.StringByIndex(slotindex_diagram_html)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_diagram_html) = value
		End Set
	End Property
	''' <summary>
	''' Six demoregister_ text slots start here, each with its own index and no cross-checks between
	''' them. A caller filling them must set each one separately.
	''' </summary>
	Public Property demoregister_email() As String
		Get
			Return ic.StringByIndex(slotindex_demoregister_email)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_demoregister_email) = value
		End Set
	End Property
	Public Property demoregister_company() As String
		Get
			Return ic.StringByIndex(slotindex_demoregister_company)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_demoregister_company) = value
		End Set
	End Property
	Public Property demoregister_name() As String
		Get
			Return ic.StringByIndex(slotindex_demoregister_name)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_demoregister_name) = value
		End Set
	End Property
	Public Property demoregister_prename() As String
		Get
			Return ic.StringByIndex(slotindex_demoregister_prename)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_demoregister_prename) = value
		End Set
	End Property
	Public Property demoregister_phone() As String
		Get
			Return ic.StringByIndex(slotindex_demoregister_phone)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_demoregister_phone) = value
		End Set
	End Property
	Public Property demoregister_country() As String
		Get
			Return ic.StringByIndex(slotindex_demoregister_country)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_demoregister_country) = value
		End Set
	End Property
	''' <summary>
	''' vkorg, vtweg and spart are plain text slots. The object slots vkweg2vtwku and spart2spaku
	''' are separate, so setting these strings does not change those objects.
	''' </summary>
	Public Property vkorg() As String
		Get
			Return ic.StringByIndex(slotindex_vkorg)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_vkorg) = value
		End Set
	End Property
	Public Property vtweg() As String
		Get
			Return ic.StringByIndex(slotindex_vtweg)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_vtweg) = value
		End Set
	End Property
	Public Property spart() As String
		Get
			Return ic.StringByIndex(slotindex_spart)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_spart) = value
		End Set
	End Property
	Public Property license_message() As String
		Get
			Return ic.StringByIndex(slotindex_license_message)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_license_message) = value
		End Set
	End Property
    ''' <summary>
    ''' Last entry in the lookup list. Like every other property, its index is meaningful only after
    ''' Initialize_slotindex has looked up "rs_arbidlist".
    ''' </summary>
    Public Property rs_arbidlist() As String
        Get
            Return ic.StringByIndex(slotindex_rs_arbidlist)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_rs_arbidlist) = value
        End Set
    End Property
	''' <summary>
	''' Each call allocates a new S10_Slots_user built on this instance's ic, so the wrapper and
	''' these properties address the same object. A caller reaching several slots can keep one
	''' wrapper instead of calling this repeatedly.
	''' </summary>
	Public Function Slot() As S10_Slots_user
		Return New S10_Slots_user(ic)
	End Function
End Class
