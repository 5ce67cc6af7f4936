Imports NormeLor

''' <summary>
''' Gives S10_main typed properties over values kept at integer positions reached through ic, so
''' callers can use names such as dbname3 or stat_runtime instead of raw positions.
''' Initialize_slotindex resolves each slot name once and stores the result in a Shared Integer
''' field. Each accessor then passes that field to the ...ByIndex member that matches its type:
''' StringByIndex, IntegerByIndex, BooleanByIndex or DoubleByIndex, ObjectByIndex with a CType for
''' object slots, or FolderByIndex for the read-only Folder properties. Because the fields are
''' Shared, one resolution serves every instance, and it has to come before the first property
''' access. Slot hands ic to a new S10_Slots_main.
''' </summary>
Public Class S10_main
    Inherits Any
    ''' <summary>
    ''' The constructor only sets the class name and looks up no slot positions.
    ''' Initialize_slotindex has to be called separately before any property below is used.
    ''' Otherwise the Shared positions are still 0, or still hold whatever an earlier instance
    ''' looked up.
    ''' </summary>
    Public Sub New()
        ' "main" is the class name that every instance of this type carries through S10classname.
        ' Editing the literal changes that name for all of them at once.
        S10classname = "main"
    End Sub

    ' slotindex variables
    Friend Shared slotindex_project As Integer
    ''' <summary>
    ''' Like slotindex_project above, these positions are Shared, so there is one set per type, not
    ''' one per instance. Whichever instance last ran Initialize_slotindex fixes them for every
    ''' instance. Until it has run, each stays at the Integer default 0, and every property would
    ''' address position 0.
    ''' </summary>
    Friend Shared slotindex_startscreen As Integer
    ''' <summary>
    ''' Every field from here down follows one rule: Initialize_slotindex is its only writer in this
    ''' class, and the property with the same suffix is its only reader. Friend scope lets other
    ''' code in the assembly assign the field as well, and such an assignment redirects that
    ''' property for every instance at once.
    ''' </summary>
    Friend Shared slotindex_logonexitclass As Integer
    Friend Shared slotindex_dateformat As Integer
    Friend Shared slotindex_decimalseparator As Integer
    Friend Shared slotindex_language As Integer
    Friend Shared slotindex_usercatalog As Integer
    Friend Shared slotindex_lockpath As Integer
    Friend Shared slotindex_userpath As Integer
    Friend Shared slotindex_targetpath As Integer
    ''' <summary>
    ''' Each slotindex_ field is an Integer position, whatever its slot holds. dbcachesizekb,
    ''' dbupdate1 and edit1 all store plain positions, and the value type is set only by the
    ''' ...ByIndex member the matching property calls. Changing a property's type therefore means
    ''' changing its accessor calls, not this field.
    ''' </summary>
    Friend Shared slotindex_dbcachesizekb As Integer
    Friend Shared slotindex_timeoutminutes As Integer
    Friend Shared slotindex_dbconnection As Integer
    ''' <summary>
    ''' The database fields run name, connection, update, owner for sets 1 to 7. The lookup block
    ''' and the property block use the same order, so the three lists can be checked against each
    ''' other line by line.
    ''' </summary>
    Friend Shared slotindex_dbname1 As Integer
    Friend Shared slotindex_dbconnection1 As Integer
    Friend Shared slotindex_dbupdate1 As Integer
    Friend Shared slotindex_dbowner1 As Integer
    Friend Shared slotindex_dbname2 As Integer
    Friend Shared slotindex_dbconnection2 As Integer
    Friend Shared slotindex_dbupdate2 As Integer
    Friend Shared slotindex_dbowner2 As Integer
    Friend Shared slotindex_dbname3 As Integer
    Friend Shared slotindex_dbconnection3 As Integer
    Friend Shared slotindex_dbupdate3 As Integer
    Friend Shared slotindex_dbowner3 As Integer
    Friend Shared slotindex_dbname4 As Integer
    Friend Shared slotindex_dbconnection4 As Integer
    Friend Shared slotindex_dbupdate4 As Integer
    Friend Shared slotindex_dbowner4 As Integer
    Friend Shared slotindex_dbname5 As Integer
    Friend Shared slotindex_dbconnection5 As Integer
    Friend Shared slotindex_dbupdate5 As Integer
    Friend Shared slotindex_dbowner5 As Integer
    Friend Shared slotindex_dbname6 As Integer
    Friend Shared slotindex_dbconnection6 As Integer
    Friend Shared slotindex_dbupdate6 As Integer
    Friend Shared slotindex_dbowner6 As Integer
    Friend Shared slotindex_dbname7 As Integer
    Friend Shared slotindex_dbconnection7 As Integer
    Friend Shared slotindex_dbupdate7 As Integer
    Friend Shared slotindex_dbowner7 As Integer
    ''' <summary>
    ''' The rfc and sap fields hold positions only. The values behind them, passwords included, are
    ''' never copied into these fields, so the Shared state declared here carries no slot content.
    ''' </summary>
    Friend Shared slotindex_rfcconnection As Integer
    Friend Shared slotindex_rfcuser As Integer
    Friend Shared slotindex_rfcpassword As Integer
    Friend Shared slotindex_oldrfcpassword As Integer
    Friend Shared slotindex_rfcclient As Integer
    Friend Shared slotindex_saptcodeprefix As Integer
    Friend Shared slotindex_serverid As Integer
    Friend Shared slotindex_saptcode As Integer
    Friend Shared slotindex_sapuserlogon As Integer
    ''' <summary>
    ''' devreadonly, devlanguages and devassembly are three unrelated positions despite the shared
    ''' prefix. Their properties use a Boolean, a String and a String accessor respectively.
    ''' </summary>
    Friend Shared slotindex_devreadonly As Integer
    Friend Shared slotindex_devlanguages As Integer
    Friend Shared slotindex_devassembly As Integer
    Friend Shared slotindex_uicommand As Integer
    Friend Shared slotindex_uicommandnumber As Integer
    Friend Shared slotindex_tabid As Integer
    Friend Shared slotindex_foldername As Integer
    Friend Shared slotindex_source As Integer
    ''' <summary>
    ''' The fourteen edit positions are separate fields, not an array. An index chosen at run time,
    ''' such as 5, cannot pick slotindex_edit5, so code that needs that has to branch over the
    ''' fourteen properties itself.
    ''' </summary>
    Friend Shared slotindex_edit1 As Integer
    Friend Shared slotindex_edit2 As Integer
    Friend Shared slotindex_edit3 As Integer
    Friend Shared slotindex_edit4 As Integer
    Friend Shared slotindex_edit5 As Integer
    Friend Shared slotindex_edit6 As Integer
    Friend Shared slotindex_edit7 As Integer
    Friend Shared slotindex_edit8 As Integer
    Friend Shared slotindex_edit9 As Integer
    Friend Shared slotindex_edit10 As Integer
    Friend Shared slotindex_edit11 As Integer
    Friend Shared slotindex_edit12 As Integer
    Friend Shared slotindex_edit13 As Integer
    Friend Shared slotindex_edit14 As Integer
    Friend Shared slotindex_view1 As Integer
    Friend Shared slotindex_view2 As Integer
    Friend Shared slotindex_view3 As Integer
    Friend Shared slotindex_view4 As Integer
    Friend Shared slotindex_view5 As Integer
    Friend Shared slotindex_view6 As Integer
    Friend Shared slotindex_view7 As Integer
    Friend Shared slotindex_view8 As Integer
    Friend Shared slotindex_view9 As Integer
    Friend Shared slotindex_view10 As Integer
    Friend Shared slotindex_view11 As Integer
    Friend Shared slotindex_view12 As Integer
    Friend Shared slotindex_view13 As Integer
    Friend Shared slotindex_view14 As Integer
    Friend Shared slotindex_texts1 As Integer
    Friend Shared slotindex_texts2 As Integer
    Friend Shared slotindex_texts3 As Integer
    Friend Shared slotindex_texts4 As Integer
    Friend Shared slotindex_texts5 As Integer
    Friend Shared slotindex_texts6 As Integer
    Friend Shared slotindex_texts7 As Integer
    Friend Shared slotindex_texts8 As Integer
    Friend Shared slotindex_texts9 As Integer
    Friend Shared slotindex_texts10 As Integer
    Friend Shared slotindex_texts11 As Integer
    Friend Shared slotindex_texts12 As Integer
    Friend Shared slotindex_texts13 As Integer
    Friend Shared slotindex_texts14 As Integer
    Friend Shared slotindex_dbtabname As Integer
    Friend Shared slotindex_dbclsname As Integer
    Friend Shared slotindex_dbprefix As Integer
    Friend Shared slotindex_rfcname As Integer
    Friend Shared slotindex_rfchull As Integer
    Friend Shared slotindex_rfcprefix As Integer
    Friend Shared slotindex_ddtabname As Integer
    Friend Shared slotindex_ddclsname As Integer
    Friend Shared slotindex_ddhull As Integer
    Friend Shared slotindex_ddprefix As Integer
    ''' <summary>
    ''' The ten stat_ positions back two Integer counters, stat_steps and stat_sessioncount, and
    ''' eight Double values. That split is made only in the properties below.
    ''' </summary>
    Friend Shared slotindex_stat_steps As Integer
    Friend Shared slotindex_stat_sessioncount As Integer
    Friend Shared slotindex_stat_runtime As Integer
    Friend Shared slotindex_stat_inbytes As Integer
    Friend Shared slotindex_stat_outbytes As Integer
    Friend Shared slotindex_stat_avgruntime As Integer
    Friend Shared slotindex_stat_totalmemory As Integer
    Friend Shared slotindex_stat_avgmemory As Integer
    Friend Shared slotindex_stat_avginbytes As Integer
    Friend Shared slotindex_stat_avgoutbytes As Integer
    ''' <summary>
    ''' These three fields look alike, but trace_sql and trace_application back Boolean properties
    ''' while trace_user backs a String one.
    ''' </summary>
    Friend Shared slotindex_trace_sql As Integer
    Friend Shared slotindex_trace_application As Integer
    Friend Shared slotindex_trace_user As Integer
    Friend Shared slotindex_newproject As Integer
    Friend Shared slotindex_newprojectpath As Integer
    Friend Shared slotindex_newclassname As Integer
    Friend Shared slotindex_newassemblyname As Integer
    Friend Shared slotindex_projectversion As Integer
    Friend Shared slotindex_developmentversion As Integer
    ''' <summary>
    ''' vfi is the position of a Folder slot whose property has only a getter, and so are editors
    ''' through tree further down. prof through transport in between back Object slots that have
    ''' setters.
    ''' </summary>
    Friend Shared slotindex_vfi As Integer
    Friend Shared slotindex_prof As Integer
    Friend Shared slotindex_newtview As Integer
    Friend Shared slotindex_sfolder As Integer
    Friend Shared slotindex_shfolder As Integer
    Friend Shared slotindex_testenv As Integer
    Friend Shared slotindex_transport As Integer
    Friend Shared slotindex_editors As Integer
    Friend Shared slotindex_views As Integer
    Friend Shared slotindex_log As Integer
    Friend Shared slotindex_sessions As Integer
    Friend Shared slotindex_tv As Integer
    Friend Shared slotindex_selfo As Integer
    Friend Shared slotindex_classattributes As Integer
    Friend Shared slotindex_tree As Integer
    ''' <summary>
    ''' The eight menu_ positions close the list. A new slot is added with a field here, a lookup at
    ''' the end of Initialize_slotindex and a property at the end of the property block, which keeps
    ''' all three lists aligned.
    ''' </summary>
    Friend Shared slotindex_menu_project As Integer
    Friend Shared slotindex_menu_class As Integer
    Friend Shared slotindex_menu_view As Integer
    Friend Shared slotindex_menu_tools As Integer
    Friend Shared slotindex_menu_runtime As Integer
    Friend Shared slotindex_menu_help As Integer
    Friend Shared slotindex_menu_tutorials As Integer
    Friend Shared slotindex_menu_transport As Integer

    ' initialize slot index
    Public Sub Initialize_slotindex()
        ' This binds each property to its slot by name. The string literal selects the slot, not
        ' the field or property name. Renaming a property leaves its slot where it was, while
        ' editing a literal moves it. The lookups are independent of each other, so their order
        ' carries no meaning. What matters is that all of them finish before the first property is
        ' read or written.
        slotindex_project = ic.IndexByName("project")
        ' IndexByName's result is stored as returned. No line in this method compares it with a
        ' sentinel or stops on a name it lacks, so each property simply uses whatever value was
        ' stored for its name.
        slotindex_startscreen = ic.IndexByName("startscreen")
        slotindex_logonexitclass = ic.IndexByName("logonexitclass")
        slotindex_dateformat = ic.IndexByName("dateformat")
        slotindex_decimalseparator = ic.IndexByName("decimalseparator")
        slotindex_language = ic.IndexByName("language")
        slotindex_usercatalog = ic.IndexByName("usercatalog")
        slotindex_lockpath = ic.IndexByName("lockpath")
        slotindex_userpath = ic.IndexByName("userpath")
        slotindex_targetpath = ic.IndexByName("targetpath")
        ' dbcachesizekb and timeoutminutes are looked up exactly like the String slots. Their
        ' Integer type shows only in the properties, not here.
        slotindex_dbcachesizekb = ic.IndexByName("dbcachesizekb")
        slotindex_timeoutminutes = ic.IndexByName("timeoutminutes")
        ' dbconnection has its own lookup, separate from the seven numbered sets. It is a slot of
        ' its own and not another name for dbconnection1, so writing one leaves the other
        ' unchanged.
        slotindex_dbconnection = ic.IndexByName("dbconnection")
        ' The seven database sets repeat one pattern of four names: dbnameN, dbconnectionN,
        ' dbupdateN and dbownerN. An eighth set needs a Shared field, a lookup here and a property
        ' for each of its four names. Nothing here loops over the numbers, so a missing piece goes
        ' unnoticed until that property is used.
        slotindex_dbname1 = ic.IndexByName("dbname1")
        slotindex_dbconnection1 = ic.IndexByName("dbconnection1")
        slotindex_dbupdate1 = ic.IndexByName("dbupdate1")
        slotindex_dbowner1 = ic.IndexByName("dbowner1")
        slotindex_dbname2 = ic.IndexByName("dbname2")
        slotindex_dbconnection2 = ic.IndexByName("dbconnection2")
        slotindex_dbupdate2 = ic.IndexByName("dbupdate2")
        slotindex_dbowner2 = ic.IndexByName("dbowner2")
        slotindex_dbname3 = ic.IndexByName("dbname3")
        slotindex_dbconnection3 = ic.IndexByName("dbconnection3")
        slotindex_dbupdate3 = ic.IndexByName("dbupdate3")
        slotindex_dbowner3 = ic.IndexByName("dbowner3")
        slotindex_dbname4 = ic.IndexByName("dbname4")
        slotindex_dbconnection4 = ic.IndexByName("dbconnection4")
        slotindex_dbupdate4 = ic.IndexByName("dbupdate4")
        slotindex_dbowner4 = ic.IndexByName("dbowner4")
        slotindex_dbname5 = ic.IndexByName("dbname5")
        slotindex_dbconnection5 = ic.IndexByName("dbconnection5")
        slotindex_dbupdate5 = ic.IndexByName("dbupdate5")
        slotindex_dbowner5 = ic.IndexByName("dbowner5")
        slotindex_dbname6 = ic.IndexByName("dbname6")
        slotindex_dbconnection6 = ic.IndexByName("dbconnection6")
        slotindex_dbupdate6 = ic.IndexByName("dbupdate6")
        slotindex_dbowner6 = ic.IndexByName("dbowner6")
        slotindex_dbname7 = ic.IndexByName("dbname7")
        slotindex_dbconnection7 = ic.IndexByName("dbconnection7")
        slotindex_dbupdate7 = ic.IndexByName("dbupdate7")
        slotindex_dbowner7 = ic.IndexByName("dbowner7")
        ' rfcpassword and oldrfcpassword are looked up under two different names. That alone keeps
        ' the two properties on separate positions.
        slotindex_rfcconnection = ic.IndexByName("rfcconnection")
        slotindex_rfcuser = ic.IndexByName("rfcuser")
        slotindex_rfcpassword = ic.IndexByName("rfcpassword")
        slotindex_oldrfcpassword = ic.IndexByName("oldrfcpassword")
        slotindex_rfcclient = ic.IndexByName("rfcclient")
        slotindex_saptcodeprefix = ic.IndexByName("saptcodeprefix")
        slotindex_serverid = ic.IndexByName("serverid")
        slotindex_saptcode = ic.IndexByName("saptcode")
        slotindex_sapuserlogon = ic.IndexByName("sapuserlogon")
        ' devreadonly is resolved like any other name. This method never reads its value, so the
        ' lookups run the same whether the flag is True or False.
        slotindex_devreadonly = ic.IndexByName("devreadonly")
        slotindex_devlanguages = ic.IndexByName("devlanguages")
        slotindex_devassembly = ic.IndexByName("devassembly")
        ' uicommand and uicommandnumber are resolved by their own names, and neither lookup
        ' depends on the other's result.
        slotindex_uicommand = ic.IndexByName("uicommand")
        slotindex_uicommandnumber = ic.IndexByName("uicommandnumber")
        slotindex_tabid = ic.IndexByName("tabid")
        slotindex_foldername = ic.IndexByName("foldername")
        slotindex_source = ic.IndexByName("source")
        ' edit, view and texts each run from 1 to 14. For every number, the field, this lookup and
        ' the property must stay in step, because nothing here enumerates them. An edit15 would
        ' need all three added by hand.
        slotindex_edit1 = ic.IndexByName("edit1")
        slotindex_edit2 = ic.IndexByName("edit2")
        slotindex_edit3 = ic.IndexByName("edit3")
        slotindex_edit4 = ic.IndexByName("edit4")
        slotindex_edit5 = ic.IndexByName("edit5")
        slotindex_edit6 = ic.IndexByName("edit6")
        slotindex_edit7 = ic.IndexByName("edit7")
        slotindex_edit8 = ic.IndexByName("edit8")
        slotindex_edit9 = ic.IndexByName("edit9")
        slotindex_edit10 = ic.IndexByName("edit10")
        slotindex_edit11 = ic.IndexByName("edit11")
        slotindex_edit12 = ic.IndexByName("edit12")
        slotindex_edit13 = ic.IndexByName("edit13")
        slotindex_edit14 = ic.IndexByName("edit14")
        ' view1 to view14 get their own names, distinct from the single "views" lookup further
        ' down. view3 and the views folder therefore sit wherever IndexByName places each name,
        ' and neither lookup affects the other.
        slotindex_view1 = ic.IndexByName("view1")
        slotindex_view2 = ic.IndexByName("view2")
        slotindex_view3 = ic.IndexByName("view3")
        slotindex_view4 = ic.IndexByName("view4")
        slotindex_view5 = ic.IndexByName("view5")
        slotindex_view6 = ic.IndexByName("view6")
        slotindex_view7 = ic.IndexByName("view7")
        slotindex_view8 = ic.IndexByName("view8")
        slotindex_view9 = ic.IndexByName("view9")
        slotindex_view10 = ic.IndexByName("view10")
        slotindex_view11 = ic.IndexByName("view11")
        slotindex_view12 = ic.IndexByName("view12")
        slotindex_view13 = ic.IndexByName("view13")
        slotindex_view14 = ic.IndexByName("view14")
        ' These lookups use the plural stem "texts", matching the property names texts1 to
        ' texts14. A literal written as "text1" would be a different name.
        slotindex_texts1 = ic.IndexByName("texts1")
        slotindex_texts2 = ic.IndexByName("texts2")
        slotindex_texts3 = ic.IndexByName("texts3")
        slotindex_texts4 = ic.IndexByName("texts4")
        slotindex_texts5 = ic.IndexByName("texts5")
        slotindex_texts6 = ic.IndexByName("texts6")
        slotindex_texts7 = ic.IndexByName("texts7")
        slotindex_texts8 = ic.IndexByName("texts8")
        slotindex_texts9 = ic.IndexByName("texts9")
        slotindex_texts10 = ic.IndexByName("texts10")
        slotindex_texts11 = ic.IndexByName("texts11")
        slotindex_texts12 = ic.IndexByName("texts12")
        slotindex_texts13 = ic.IndexByName("texts13")
        slotindex_texts14 = ic.IndexByName("texts14")
        ' The db, rfc and dd groups that follow share a tabname/clsname/hull/prefix naming scheme,
        ' but db has no hull name and rfc has no tabname or clsname. The three groups cannot be
        ' resolved by one loop over the same suffixes.
        slotindex_dbtabname = ic.IndexByName("dbtabname")
        slotindex_dbclsname = ic.IndexByName("dbclsname")
        slotindex_dbprefix = ic.IndexByName("dbprefix")
        slotindex_rfcname = ic.IndexByName("rfcname")
        slotindex_rfchull = ic.IndexByName("rfchull")
        slotindex_rfcprefix = ic.IndexByName("rfcprefix")
        slotindex_ddtabname = ic.IndexByName("ddtabname")
        slotindex_ddclsname = ic.IndexByName("ddclsname")
        slotindex_ddhull = ic.IndexByName("ddhull")
        slotindex_ddprefix = ic.IndexByName("ddprefix")
        ' The stat_ prefix is part of each slot name itself, so the literal and the field suffix
        ' match exactly, as with "stat_steps" and slotindex_stat_steps.
        slotindex_stat_steps = ic.IndexByName("stat_steps")
        slotindex_stat_sessioncount = ic.IndexByName("stat_sessioncount")
        slotindex_stat_runtime = ic.IndexByName("stat_runtime")
        slotindex_stat_inbytes = ic.IndexByName("stat_inbytes")
        slotindex_stat_outbytes = ic.IndexByName("stat_outbytes")
        slotindex_stat_avgruntime = ic.IndexByName("stat_avgruntime")
        slotindex_stat_totalmemory = ic.IndexByName("stat_totalmemory")
        slotindex_stat_avgmemory = ic.IndexByName("stat_avgmemory")
        slotindex_stat_avginbytes = ic.IndexByName("stat_avginbytes")
        slotindex_stat_avgoutbytes = ic.IndexByName("stat_avgoutbytes")
        slotindex_trace_sql = ic.IndexByName("trace_sql")
        slotindex_trace_application = ic.IndexByName("trace_application")
        slotindex_trace_user = ic.IndexByName("trace_user")
        ' The new* names are resolved independently of "project", "projectversion" and the other
        ' current-project names, so each gets its own position.
        slotindex_newproject = ic.IndexByName("newproject")
        slotindex_newprojectpath = ic.IndexByName("newprojectpath")
        slotindex_newclassname = ic.IndexByName("newclassname")
        slotindex_newassemblyname = ic.IndexByName("newassemblyname")
        slotindex_projectversion = ic.IndexByName("projectversion")
        slotindex_developmentversion = ic.IndexByName("developmentversion")
        slotindex_vfi = ic.IndexByName("vfi")
        slotindex_prof = ic.IndexByName("prof")
        ' The literal "newtview" follows the property name, not its type tview.
        slotindex_newtview = ic.IndexByName("newtview")
        slotindex_sfolder = ic.IndexByName("sfolder")
        slotindex_shfolder = ic.IndexByName("shfolder")
        slotindex_testenv = ic.IndexByName("testenv")
        slotindex_transport = ic.IndexByName("transport")
        ' Every slot bound here to a Folder property below is read-only through this class. Its
        ' name must still be resolved like the others, or the getter reads whatever sits at
        ' position 0.
        slotindex_editors = ic.IndexByName("editors")
        slotindex_views = ic.IndexByName("views")
        slotindex_log = ic.IndexByName("log")
        slotindex_sessions = ic.IndexByName("sessions")
        slotindex_tv = ic.IndexByName("tv")
        slotindex_selfo = ic.IndexByName("selfo")
        slotindex_classattributes = ic.IndexByName("classattributes")
        slotindex_tree = ic.IndexByName("tree")
        ' The menu_ lookups end the method. Once the last line has run, every field declared above
        ' holds the value returned for its name.
        slotindex_menu_project = ic.IndexByName("menu_project")
        slotindex_menu_class = ic.IndexByName("menu_class")
        slotindex_menu_view = ic.IndexByName("menu_view")
        slotindex_menu_tools = ic.IndexByName("menu_tools")
        slotindex_menu_runtime = ic.IndexByName("menu_runtime")
        slotindex_menu_help = ic.IndexByName("menu_help")
        slotindex_menu_tutorials = ic.IndexByName("menu_tutorials")
        slotindex_menu_transport = ic.IndexByName("menu_transport")
    End Sub

    ' properties
    Public Property project As String
        Get
            ' Accessors do no lookup of their own. They use the Shared position and pass the value
            ' straight through, with no trimming, validation or default. A Nothing or empty string
            ' reaches the caller exactly as the container holds it.
            Return ic.StringByIndex(slotindex_project)
        End Get
        Set(value As String)
            ' The setter and the getter use the same field. If the field changes between a write
            ' and a read, for example because another instance ran Initialize_slotindex, the read
            ' addresses whatever position the field now holds.
            ic.StringByIndex(slotindex_project) = value
        End Set
    End Property
    Public Property startscreen As String
        Get
            ' startscreen is returned as stored. Whether the text names a screen that exists is
            ' not checked here.
            Return ic.StringByIndex(slotindex_startscreen)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_startscreen) = value
        End Set
    End Property
    Public Property logonexitclass As String
        Get
            ' logonexitclass is held as plain text. This property neither loads nor instantiates
            ' anything from it.
            Return ic.StringByIndex(slotindex_logonexitclass)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_logonexitclass) = value
        End Set
    End Property
    ''' <summary>
    ''' dateformat and decimalseparator are passed through as given. An empty string or a
    ''' multi-character separator is stored unchanged, because this class does no validation.
    ''' </summary>
    Public Property dateformat As String
        Get
            ' Format strings are checked only when a caller uses them, for example in
            ' DateTime.ToString. An invalid one can throw there, but the setter accepts it.
            Return ic.StringByIndex(slotindex_dateformat)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dateformat) = value
        End Set
    End Property
    Public Property decimalseparator As String
        Get
            ' A caller that wants the separator as a Char takes the first character itself, so ","
            ' gives ','. An empty string has no first character, and indexing it throws.
            Return ic.StringByIndex(slotindex_decimalseparator)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_decimalseparator) = value
        End Set
    End Property
    Public Property language As String
        Get
            Return ic.StringByIndex(slotindex_language)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_language) = value
        End Set
    End Property
    Public Property usercatalog As String
        Get
            Return ic.StringByIndex(slotindex_usercatalog)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_usercatalog) = value
        End Set
    End Property
    Public Property lockpath As String
        Get
            ' lockpath, userpath and targetpath are three independent strings. None is derived
            ' from another, and no trailing separator is added or removed.
            Return ic.StringByIndex(slotindex_lockpath)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_lockpath) = value
        End Set
    End Property
    Public Property userpath As String
        Get
            Return ic.StringByIndex(slotindex_userpath)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_userpath) = value
        End Set
    End Property
    Public Property targetpath As String
        Get
            Return ic.StringByIndex(slotindex_targetpath)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_targetpath) = value
        End Set
    End Property
    ''' <summary>
    ''' dbcachesizekb is an Integer slot. The setter takes any value from -2,147,483,648 to
    ''' 2,147,483,647, including 0 and negative numbers, and this property does no unit conversion.
    ''' </summary>
    Public Property dbcachesizekb As Integer
        Get
            Return ic.IntegerByIndex(slotindex_dbcachesizekb)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_dbcachesizekb) = value
        End Set
    End Property
    ''' <summary>
    ''' timeoutminutes accepts any Integer, including 0 and negatives. No range is enforced here, so
    ''' any limit has to be applied where the value is used.
    ''' </summary>
    Public Property timeoutminutes As Integer
        Get
            ' A caller turning minutes into milliseconds multiplies by 60,000, so 30 becomes
            ' 1,800,000. In checked Integer arithmetic, 35,791 × 60,000 = 2,147,460,000 still
            ' fits, but 35,792 × 60,000 = 2,147,520,000 exceeds 2,147,483,647 and raises
            ' OverflowException.
            Return ic.IntegerByIndex(slotindex_timeoutminutes)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_timeoutminutes) = value
        End Set
    End Property
    Public Property dbconnection As String
        Get
            Return ic.StringByIndex(slotindex_dbconnection)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dbconnection) = value
        End Set
    End Property
    Public Property dbname1 As String
        Get
            ' Each dbnameN, dbconnectionN and dbownerN getter is a plain pass-through like
            ' project, and the N in the field name is the only thing that selects the set.
            Return ic.StringByIndex(slotindex_dbname1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dbname1) = value
        End Set
    End Property
    Public Property dbconnection1 As String
        Get
            Return ic.StringByIndex(slotindex_dbconnection1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dbconnection1) = value
        End Set
    End Property
    ''' <summary>
    ''' In each numbered set, dbupdateN goes through BooleanByIndex while dbnameN, dbconnectionN and
    ''' dbownerN go through StringByIndex. A new set has to copy that split exactly.
    ''' </summary>
    Public Property dbupdate1 As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_dbupdate1)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_dbupdate1) = value
        End Set
    End Property
    Public Property dbowner1 As String
        Get
            Return ic.StringByIndex(slotindex_dbowner1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dbowner1) = value
        End Set
    End Property
    ''' <summary>
    ''' Sets 2 to 7 repeat set 1 line for line, with only the slotindex_ field changing. Copying a
    ''' set means renaming all four of its fields in both the getter and the setter.
    ''' </summary>
    Public Property dbname2 As String
        Get
            Return ic.StringByIndex(slotindex_dbname2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dbname2) = value
        End Set
    End Property
    Public Property dbconnection2 As String
        Get
            Return ic.StringByIndex(slotindex_dbconnection2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dbconnection2) = value
        End Set
    End Property
    Public Property dbupdate2 As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_dbupdate2)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_dbupdate2) = value
        End Set
    End Property
    Public Property dbowner2 As String
        Get
            Return ic.StringByIndex(slotindex_dbowner2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dbowner2) = value
        End Set
    End Property
    Public Property dbname3 As String
        Get
            Return ic.StringByIndex(slotindex_dbname3)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dbname3) = value
        End Set
    End Property
    Public Property dbconnection3 As String
        Get
            Return ic.StringByIndex(slotindex_dbconnection3)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dbconnection3) = value
        End Set
    End Property
    Public Property dbupdate3 As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_dbupdate3)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_dbupdate3) = value
        End Set
    End Property
    Public Property dbowner3 As String
        Get
            Return ic.StringByIndex(slotindex_dbowner3)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dbowner3) = value
        End Set
    End Property
    Public Property dbname4 As String
        Get
            Return ic.StringByIndex(slotindex_dbname4)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dbname4) = value
        End Set
    End Property
    Public Property dbconnection4 As String
        Get
            Return ic.StringByIndex(slotindex_dbconnection4)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dbconnection4) = value
        End Set
    End Property
    Public Property dbupdate4 As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_dbupdate4)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_dbupdate4) = value
        End Set
    End Property
    Public Property dbowner4 As String
        Get
            Return ic.StringByIndex(slotindex_dbowner4)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dbowner4) = value
        End Set
    End Property
    Public Property dbname5 As String
        Get
            Return ic.StringByIndex(slotindex_dbname5)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dbname5) = value
        End Set
    End Property
    Public Property dbconnection5 As String
        Get
            Return ic.StringByIndex(slotindex_dbconnection5)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dbconnection5) = value
        End Set
    End Property
    Public Property dbupdate5 As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_dbupdate5)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_dbupdate5) = value
        End Set
    End Property
    Public Property dbowner5 As String
        Get
            Return ic.StringByIndex(slotindex_dbowner5)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dbowner5) = value
        End Set
    End Property
    Public Property dbname6 As String
        Get
            Return ic.StringByIndex(slotindex_dbname6)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dbname6) = value
        End Set
    End Property
    Public Property dbconnection6 As String
        Get
            Return ic.StringByIndex(slotindex_dbconnection6)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dbconnection6) = value
        End Set
    End Property
    Public Property dbupdate6 As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_dbupdate6)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_dbupdate6) = value
        End Set
    End Property
    Public Property dbowner6 As String
        Get
            Return ic.StringByIndex(slotindex_dbowner6)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dbowner6) = value
        End Set
    End Property
    Public Property dbname7 As String
        Get
            Return ic.StringByIndex(slotindex_dbname7)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dbname7) = value
        End Set
    End Property
    Public Property dbconnection7 As String
        Get
            Return ic.StringByIndex(slotindex_dbconnection7)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dbconnection7) = value
        End Set
    End Property
    Public Property dbupdate7 As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_dbupdate7)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_dbupdate7) = value
        End Set
    End Property
    Public Property dbowner7 As String
        Get
            Return ic.StringByIndex(slotindex_dbowner7)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dbowner7) = value
        End Set
    End Property
    Public Property rfcconnection As String
        Get
            ' rfcconnection is a slot of its own, unrelated to dbconnection and to the numbered
            ' dbconnectionN slots.
            Return ic.StringByIndex(slotindex_rfcconnection)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_rfcconnection) = value
        End Set
    End Property
    Public Property rfcuser As String
        Get
            Return ic.StringByIndex(slotindex_rfcuser)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_rfcuser) = value
        End Set
    End Property
    ''' <summary>
    ''' rfcpassword and oldrfcpassword are two separate slots. Setting one never changes the other
    ''' through this class, so moving the current value into oldrfcpassword has to be done
    ''' explicitly, before rfcpassword is overwritten.
    ''' </summary>
    Public Property rfcpassword As String
        Get
            ' The value comes back exactly as stored, because this class neither masks nor
            ' transforms it.
            Return ic.StringByIndex(slotindex_rfcpassword)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_rfcpassword) = value
        End Set
    End Property
    Public Property oldrfcpassword As String
        Get
            Return ic.StringByIndex(slotindex_oldrfcpassword)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_oldrfcpassword) = value
        End Set
    End Property
    Public Property rfcclient As String
        Get
            ' rfcclient is a String, so a value such as "001" keeps its leading zeros. An Integer
            ' slot would hold it as 1.
            Return ic.StringByIndex(slotindex_rfcclient)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_rfcclient) = value
        End Set
    End Property
    Public Property saptcodeprefix As String
        Get
            ' saptcodeprefix and saptcode are separate slots, and nothing here joins them. A
            ' caller wanting both in one string concatenates them itself: "Z" & "MM01" gives
            ' "ZMM01".
            Return ic.StringByIndex(slotindex_saptcodeprefix)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_saptcodeprefix) = value
        End Set
    End Property
    Public Property serverid As String
        Get
            ' serverid is a String slot, so "07" and "7" count as different values here. Any
            ' numeric comparison needs a conversion by the caller.
            Return ic.StringByIndex(slotindex_serverid)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_serverid) = value
        End Set
    End Property
    Public Property saptcode As String
        Get
            Return ic.StringByIndex(slotindex_saptcode)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_saptcode) = value
        End Set
    End Property
    Public Property sapuserlogon As Boolean
        Get
            ' sapuserlogon is Boolean and holds only True or False. No further data is stored with
            ' it through this property.
            Return ic.BooleanByIndex(slotindex_sapuserlogon)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_sapuserlogon) = value
        End Set
    End Property
    ''' <summary>
    ''' devreadonly is only a stored flag. No setter in this class reads it, so setting it to True
    ''' does not stop writes through any property here.
    ''' </summary>
    Public Property devreadonly As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_devreadonly)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_devreadonly) = value
        End Set
    End Property
    Public Property devlanguages As String
        Get
            ' devlanguages is one String, so several languages have to share whatever separator
            ' the writer chose. This class does not split the value.
            Return ic.StringByIndex(slotindex_devlanguages)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_devlanguages) = value
        End Set
    End Property
    Public Property devassembly As String
        Get
            Return ic.StringByIndex(slotindex_devassembly)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_devassembly) = value
        End Set
    End Property
    Public Property uicommand As String
        Get
            Return ic.StringByIndex(slotindex_uicommand)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_uicommand) = value
        End Set
    End Property
    ''' <summary>
    ''' uicommand and uicommandnumber are independent slots, one String and one Integer. Writing
    ''' either one leaves the other as it was, so any pairing between them has to be kept by the
    ''' caller.
    ''' </summary>
    Public Property uicommandnumber As Integer
        Get
            Return ic.IntegerByIndex(slotindex_uicommandnumber)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_uicommandnumber) = value
        End Set
    End Property
    Public Property tabid As String
        Get
            ' tabid is a String slot. Comparing it with a number needs a conversion by the caller,
            ' and "07" and "7" stay different values here.
            Return ic.StringByIndex(slotindex_tabid)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_tabid) = value
        End Set
    End Property
    Public Property foldername As String
        Get
            ' foldername is text only. It does not select or open any of the Folder properties
            ' below.
            Return ic.StringByIndex(slotindex_foldername)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_foldername) = value
        End Set
    End Property
    Public Property source As String
        Get
            Return ic.StringByIndex(slotindex_source)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_source) = value
        End Set
    End Property
    ''' <summary>
    ''' edit1 to edit14 differ only in the field they pass. A change to the cast or the accessor of
    ''' one has to be repeated in all fourteen by hand.
    ''' </summary>
    Public Property edit1 As classeditor
        Get
            ' CType returns Nothing when the slot object is Nothing. It throws
            ' InvalidCastException when the slot holds an object that is neither a classeditor nor
            ' derived from it. Every Object-backed property below behaves the same way with its
            ' own type.
            Return CType(ic.ObjectByIndex(slotindex_edit1), classeditor)
        End Get
        Set(value As classeditor)
            ' This setter stores whatever it is given. That includes Nothing and any type derived
            ' from classeditor, because nothing here checks the value before storing it.
            ic.ObjectByIndex(slotindex_edit1) = value
        End Set
    End Property
    Public Property edit2 As classeditor
        Get
            Return CType(ic.ObjectByIndex(slotindex_edit2), classeditor)
        End Get
        Set(value As classeditor)
            ic.ObjectByIndex(slotindex_edit2) = value
        End Set
    End Property
    Public Property edit3 As classeditor
        Get
            Return CType(ic.ObjectByIndex(slotindex_edit3), classeditor)
        End Get
        Set(value As classeditor)
            ic.ObjectByIndex(slotindex_edit3) = value
        End Set
    End Property
    Public Property edit4 As classeditor
        Get
            Return CType(ic.ObjectByIndex(slotindex_edit4), classeditor)
        End Get
        Set(value As classeditor)
            ic.ObjectByIndex(slotindex_edit4) = value
        End Set
    End Property
    Public Property edit5 As classeditor
        Get
            Return CType(ic.ObjectByIndex(slotindex_edit5), classeditor)
        End Get
        Set(value As classeditor)
            ic.ObjectByIndex(slotindex_edit5) = value
        End Set
    End Property
    Public Property edit6 As classeditor
        Get
            Return CType(ic.ObjectByIndex(slotindex_edit6), classeditor)
        End Get
        Set(value As classeditor)
            ic.ObjectByIndex(slotindex_edit6) = value
        End Set
    End Property
    Public Property edit7 As classeditor
        Get
            Return CType(ic.ObjectByIndex(slotindex_edit7), classeditor)
        End Get
        Set(value As classeditor)
            ic.ObjectByIndex(slotindex_edit7) = value
        End Set
    End Property
    Public Property edit8 As classeditor
        Get
            Return CType(ic.ObjectByIndex(slotindex_edit8), classeditor)
        End Get
        Set(value As classeditor)
            ic.ObjectByIndex(slotindex_edit8) = value
        End Set
    End Property
    Public Property edit9 As classeditor
        Get
            Return CType(ic.ObjectByIndex(slotindex_edit9), classeditor)
        End Get
        Set(value As classeditor)
            ic.ObjectByIndex(slotindex_edit9) = value
        End Set
    End Property
    Public Property edit10 As classeditor
        Get
            Return CType(ic.ObjectByIndex(slotindex_edit10), classeditor)
        End Get
        Set(value As classeditor)
            ic.ObjectByIndex(slotindex_edit10) = value
        End Set
    End Property
    Public Property edit11 As classeditor
        Get
            Return CType(ic.ObjectByIndex(slotindex_edit11), classeditor)
        End Get
        Set(value As classeditor)
            ic.ObjectByIndex(slotindex_edit11) = value
        End Set
    End Property
    Public Property edit12 As classeditor
        Get
            Return CType(ic.ObjectByIndex(slotindex_edit12), classeditor)
        End Get
        Set(value As classeditor)
            ic.ObjectByIndex(slotindex_edit12) = value
        End Set
    End Property
    Public Property edit13 As classeditor
        Get
            Return CType(ic.ObjectByIndex(slotindex_edit13), classeditor)
        End Get
        Set(value As classeditor)
            ic.ObjectByIndex(slotindex_edit13) = value
        End Set
    End Property
    Public Property edit14 As classeditor
        Get
            ' edit14 is the last of the set. There is no property for a fifteenth editor, so code
            ' that counts past 14 finds nothing here.
            Return CType(ic.ObjectByIndex(slotindex_edit14), classeditor)
        End Get
        Set(value As classeditor)
            ic.ObjectByIndex(slotindex_edit14) = value
        End Set
    End Property
    ''' <summary>
    ''' The view slots are cast to htmlview. If a classeditor is stored in a view slot through the
    ''' container, reading it here throws InvalidCastException rather than returning Nothing.
    ''' </summary>
    Public Property view1 As htmlview
        Get
            Return CType(ic.ObjectByIndex(slotindex_view1), htmlview)
        End Get
        Set(value As htmlview)
            ic.ObjectByIndex(slotindex_view1) = value
        End Set
    End Property
    Public Property view2 As htmlview
        Get
            Return CType(ic.ObjectByIndex(slotindex_view2), htmlview)
        End Get
        Set(value As htmlview)
            ic.ObjectByIndex(slotindex_view2) = value
        End Set
    End Property
    Public Property view3 As htmlview
        Get
            Return CType(ic.ObjectByIndex(slotindex_view3), htmlview)
        End Get
        Set(value As htmlview)
            ic.ObjectByIndex(slotindex_view3) = value
        End Set
    End Property
    Public Property view4 As htmlview
        Get
            Return CType(ic.ObjectByIndex(slotindex_view4), htmlview)
        End Get
        Set(value As htmlview)
            ic.ObjectByIndex(slotindex_view4) = value
        End Set
    End Property
    Public Property view5 As htmlview
        Get
            Return CType(ic.ObjectByIndex(slotindex_view5), htmlview)
        End Get
        Set(value As htmlview)
            ic.ObjectByIndex(slotindex_view5) = value
        End Set
    End Property
    Public Property view6 As htmlview
        Get
            Return CType(ic.ObjectByIndex(slotindex_view6), htmlview)
        End Get
        Set(value As htmlview)
            ic.ObjectByIndex(slotindex_view6) = value
        End Set
    End Property
    Public Property view7 As htmlview
        Get
            Return CType(ic.ObjectByIndex(slotindex_view7), htmlview)
        End Get
        Set(value As htmlview)
            ic.ObjectByIndex(slotindex_view7) = value
        End Set
    End Property
    Public Property view8 As htmlview
        Get
            Return CType(ic.ObjectByIndex(slotindex_view8), htmlview)
        End Get
        Set(value As htmlview)
            ic.ObjectByIndex(slotindex_view8) = value
        End Set
    End Property
    Public Property view9 As htmlview
        Get
            Return CType(ic.ObjectByIndex(slotindex_view9), htmlview)
        End Get
        Set(value As htmlview)
            ic.ObjectByIndex(slotindex_view9) = value
        End Set
    End Property
    Public Property view10 As htmlview
        Get
            Return CType(ic.ObjectByIndex(slotindex_view10), htmlview)
        End Get
        Set(value As htmlview)
            ic.ObjectByIndex(slotindex_view10) = value
        End Set
    End Property
    Public Property view11 As htmlview
        Get
            Return CType(ic.ObjectByIndex(slotindex_view11), htmlview)
        End Get
        Set(value As htmlview)
            ic.ObjectByIndex(slotindex_view11) = value
        End Set
    End Property
    Public Property view12 As htmlview
        Get
            Return CType(ic.ObjectByIndex(slotindex_view12), htmlview)
        End Get
        Set(value As htmlview)
            ic.ObjectByIndex(slotindex_view12) = value
        End Set
    End Property
    Public Property view13 As htmlview
        Get
            Return CType(ic.ObjectByIndex(slotindex_view13), htmlview)
        End Get
        Set(value As htmlview)
            ic.ObjectByIndex(slotindex_view13) = value
        End Set
    End Property
    Public Property view14 As htmlview
        Get
            Return CType(ic.ObjectByIndex(slotindex_view14), htmlview)
        End Get
        Set(value As htmlview)
            ic.ObjectByIndex(slotindex_view14) = value
        End Set
    End Property
    ''' <summary>
    ''' texts1 to texts14 pair with edit1 to edit14 and view1 to view14 only by their numbering.
    ''' Nothing in this class links texts3 to edit3 or checks that both are set.
    ''' </summary>
    Public Property texts1 As textelements
        Get
            Return CType(ic.ObjectByIndex(slotindex_texts1), textelements)
        End Get
        Set(value As textelements)
            ic.ObjectByIndex(slotindex_texts1) = value
        End Set
    End Property
    Public Property texts2 As textelements
        Get
            Return CType(ic.ObjectByIndex(slotindex_texts2), textelements)
        End Get
        Set(value As textelements)
            ic.ObjectByIndex(slotindex_texts2) = value
        End Set
    End Property
    Public Property texts3 As textelements
        Get
            Return CType(ic.ObjectByIndex(slotindex_texts3), textelements)
        End Get
        Set(value As textelements)
            ic.ObjectByIndex(slotindex_texts3) = value
        End Set
    End Property
    Public Property texts4 As textelements
        Get
            Return CType(ic.ObjectByIndex(slotindex_texts4), textelements)
        End Get
        Set(value As textelements)
            ic.ObjectByIndex(slotindex_texts4) = value
        End Set
    End Property
    Public Property texts5 As textelements
        Get
            Return CType(ic.ObjectByIndex(slotindex_texts5), textelements)
        End Get
        Set(value As textelements)
            ic.ObjectByIndex(slotindex_texts5) = value
        End Set
    End Property
    Public Property texts6 As textelements
        Get
            Return CType(ic.ObjectByIndex(slotindex_texts6), textelements)
        End Get
        Set(value As textelements)
            ic.ObjectByIndex(slotindex_texts6) = value
        End Set
    End Property
    Public Property texts7 As textelements
        Get
            Return CType(ic.ObjectByIndex(slotindex_texts7), textelements)
        End Get
        Set(value As textelements)
            ic.ObjectByIndex(slotindex_texts7) = value
        End Set
    End Property
    Public Property texts8 As textelements
        Get
            Return CType(ic.ObjectByIndex(slotindex_texts8), textelements)
        End Get
        Set(value As textelements)
            ic.ObjectByIndex(slotindex_texts8) = value
        End Set
    End Property
    Public Property texts9 As textelements
        Get
            Return CType(ic.ObjectByIndex(slotindex_texts9), textelements)
        End Get
        Set(value As textelements)
            ic.ObjectByIndex(slotindex_texts9) = value
        End Set
    End Property
    Public Property texts10 As textelements
        Get
            Return CType(ic.ObjectByIndex(slotindex_texts10), textelements)
        End Get
        Set(value As textelements)
            ic.ObjectByIndex(slotindex_texts10) = value
        End Set
    End Property
    Public Property texts11 As textelements
        Get
            Return CType(ic.ObjectByIndex(slotindex_texts11), textelements)
        End Get
        Set(value As textelements)
            ic.ObjectByIndex(slotindex_texts11) = value
        End Set
    End Property
    Public Property texts12 As textelements
        Get
            Return CType(ic.ObjectByIndex(slotindex_texts12), textelements)
        End Get
        Set(value As textelements)
            ic.ObjectByIndex(slotindex_texts12) = value
        End Set
    End Property
    Public Property texts13 As textelements
        Get
            Return CType(ic.ObjectByIndex(slotindex_texts13), textelements)
        End Get
        Set(value As textelements)
            ic.ObjectByIndex(slotindex_texts13) = value
        End Set
    End Property
    Public Property texts14 As textelements
        Get
            Return CType(ic.ObjectByIndex(slotindex_texts14), textelements)
        End Get
        Set(value As textelements)
            ic.ObjectByIndex(slotindex_texts14) = value
        End Set
    End Property
    Public Property dbtabname As String
        Get
            ' The db group has no hull slot, while rfc has rfchull and dd has ddhull. Code that
            ' handles the three groups alike has to leave out the Boolean for db.
            Return ic.StringByIndex(slotindex_dbtabname)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dbtabname) = value
        End Set
    End Property
    Public Property dbclsname As String
        Get
            Return ic.StringByIndex(slotindex_dbclsname)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dbclsname) = value
        End Set
    End Property
    Public Property dbprefix As String
        Get
            Return ic.StringByIndex(slotindex_dbprefix)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dbprefix) = value
        End Set
    End Property
    Public Property rfcname As String
        Get
            ' rfcname stands in the place that dbtabname and dbclsname take in the db group. The
            ' rfc group has only name, hull and prefix.
            Return ic.StringByIndex(slotindex_rfcname)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_rfcname) = value
        End Set
    End Property
    ''' <summary>
    ''' rfchull and ddhull are Boolean slots next to String slots of the same group. Their accessors
    ''' must keep BooleanByIndex, or the getter and setter would no longer match.
    ''' </summary>
    Public Property rfchull As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_rfchull)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_rfchull) = value
        End Set
    End Property
    Public Property rfcprefix As String
        Get
            Return ic.StringByIndex(slotindex_rfcprefix)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_rfcprefix) = value
        End Set
    End Property
    Public Property ddtabname As String
        Get
            Return ic.StringByIndex(slotindex_ddtabname)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_ddtabname) = value
        End Set
    End Property
    Public Property ddclsname As String
        Get
            Return ic.StringByIndex(slotindex_ddclsname)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_ddclsname) = value
        End Set
    End Property
    Public Property ddhull As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_ddhull)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_ddhull) = value
        End Set
    End Property
    Public Property ddprefix As String
        Get
            Return ic.StringByIndex(slotindex_ddprefix)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_ddprefix) = value
        End Set
    End Property
    ''' <summary>
    ''' stat_steps is an Integer. With VB's default checked arithmetic, a caller's stat_steps += 1
    ''' at 2,147,483,647 raises OverflowException instead of wrapping. stat_sessioncount below has
    ''' the same limit.
    ''' </summary>
    Public Property stat_steps As Integer
        Get
            ' stat_steps += 1 is a separate get and set. If another writer changes the slot
            ' between the two, one increment is lost.
            Return ic.IntegerByIndex(slotindex_stat_steps)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_stat_steps) = value
        End Set
    End Property
    Public Property stat_sessioncount As Integer
        Get
            ' No property here derives an average. If a caller divides stat_runtime by
            ' stat_sessioncount, VB's / operator turns the Integer into a Double, so 12.5 / 0
            ' gives Infinity and 0 / 0 gives NaN, with no exception.
            Return ic.IntegerByIndex(slotindex_stat_sessioncount)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_stat_sessioncount) = value
        End Set
    End Property
    ''' <summary>
    ''' stat_runtime and the other byte, memory and average statistics are Double, so they never
    ''' overflow the way the Integer counters do. Above 2^53 (9,007,199,254,740,992), adding 1 no
    ''' longer changes the stored value.
    ''' </summary>
    Public Property stat_runtime As Double
        Get
            ' stat_runtime carries no unit in its type. Adding seconds in one place and
            ' milliseconds in another would both be accepted.
            Return ic.DoubleByIndex(slotindex_stat_runtime)
        End Get
        Set(value As Double)
            ic.DoubleByIndex(slotindex_stat_runtime) = value
        End Set
    End Property
    Public Property stat_inbytes As Double
        Get
            ' Byte totals are Double, so 3,000,000,000 bytes fits here even though it exceeds
            ' Integer's 2,147,483,647.
            Return ic.DoubleByIndex(slotindex_stat_inbytes)
        End Get
        Set(value As Double)
            ic.DoubleByIndex(slotindex_stat_inbytes) = value
        End Set
    End Property
    Public Property stat_outbytes As Double
        Get
            Return ic.DoubleByIndex(slotindex_stat_outbytes)
        End Get
        Set(value As Double)
            ic.DoubleByIndex(slotindex_stat_outbytes) = value
        End Set
    End Property
    Public Property stat_avgruntime As Double
        Get
            ' No setter in this class recomputes an average when stat_runtime or stat_sessioncount
            ' changes. Each avg slot holds only what was last written to it.
            Return ic.DoubleByIndex(slotindex_stat_avgruntime)
        End Get
        Set(value As Double)
            ic.DoubleByIndex(slotindex_stat_avgruntime) = value
        End Set
    End Property
    Public Property stat_totalmemory As Double
        Get
            Return ic.DoubleByIndex(slotindex_stat_totalmemory)
        End Get
        Set(value As Double)
            ic.DoubleByIndex(slotindex_stat_totalmemory) = value
        End Set
    End Property
    Public Property stat_avgmemory As Double
        Get
            ' Dividing 1,000,000 in stat_totalmemory by 4 sessions gives 250,000. / returns a
            ' Double even when the count is an Integer.
            Return ic.DoubleByIndex(slotindex_stat_avgmemory)
        End Get
        Set(value As Double)
            ic.DoubleByIndex(slotindex_stat_avgmemory) = value
        End Set
    End Property
    Public Property stat_avginbytes As Double
        Get
            Return ic.DoubleByIndex(slotindex_stat_avginbytes)
        End Get
        Set(value As Double)
            ic.DoubleByIndex(slotindex_stat_avginbytes) = value
        End Set
    End Property
    Public Property stat_avgoutbytes As Double
        Get
            Return ic.DoubleByIndex(slotindex_stat_avgoutbytes)
        End Get
        Set(value As Double)
            ic.DoubleByIndex(slotindex_stat_avgoutbytes) = value
        End Set
    End Property
    Public Property trace_sql As Boolean
        Get
            ' trace_sql and trace_application are independent flags, so turning one on leaves the
            ' other as stored.
            Return ic.BooleanByIndex(slotindex_trace_sql)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_trace_sql) = value
        End Set
    End Property
    Public Property trace_application As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_trace_application)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_trace_application) = value
        End Set
    End Property
    ''' <summary>
    ''' trace_user is a String slot, while trace_sql and trace_application are Boolean. It therefore
    ''' cannot be switched on and off like the other two, and code that loops over the trace_ slots
    ''' must treat it apart.
    ''' </summary>
    Public Property trace_user As String
        Get
            Return ic.StringByIndex(slotindex_trace_user)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_trace_user) = value
        End Set
    End Property
    ''' <summary>
    ''' The new* slots are separate from project, class and assembly data. Setting newproject or
    ''' newprojectpath leaves project untouched until something copies the value over.
    ''' </summary>
    Public Property newproject As String
        Get
            ' newproject is read back as stored. Nothing here compares it with project or checks
            ' that newprojectpath is set alongside it.
            Return ic.StringByIndex(slotindex_newproject)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_newproject) = value
        End Set
    End Property
    Public Property newprojectpath As String
        Get
            Return ic.StringByIndex(slotindex_newprojectpath)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_newprojectpath) = value
        End Set
    End Property
    Public Property newclassname As String
        Get
            Return ic.StringByIndex(slotindex_newclassname)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_newclassname) = value
        End Set
    End Property
    Public Property newassemblyname As String
        Get
            Return ic.StringByIndex(slotindex_newassemblyname)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_newassemblyname) = value
        End Set
    End Property
    ''' <summary>
    ''' projectversion and developmentversion are kept as String. An ordinal string comparison would
    ''' put "1.10" before "1.9", so the parts have to be compared as numbers to order versions.
    ''' </summary>
    Public Property projectversion As String
        Get
            ' projectversion and developmentversion are independent slots. Setting one leaves the
            ' other as it was, and nothing here checks that they agree.
            Return ic.StringByIndex(slotindex_projectversion)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_projectversion) = value
        End Set
    End Property
    Public Property developmentversion As String
        Get
            Return ic.StringByIndex(slotindex_developmentversion)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_developmentversion) = value
        End Set
    End Property
    ''' <summary>
    ''' vfi and the other Folder properties have no setter. Callers can change what the returned
    ''' folder holds, but they cannot replace the folder in the slot through S10_main.
    ''' </summary>
    Public ReadOnly Property vfi As Folder
        Get
            ' Folder slots come from FolderByIndex directly, so no CType runs in this getter, and
            ' whatever FolderByIndex returns is passed on unchanged.
            Return ic.FolderByIndex(slotindex_vfi)
        End Get
    End Property
    Public Property prof As profile
        Get
            Return CType(ic.ObjectByIndex(slotindex_prof), profile)
        End Get
        Set(value As profile)
            ic.ObjectByIndex(slotindex_prof) = value
        End Set
    End Property
    Public Property newtview As tview
        Get
            ' newtview is cast to tview. The tv property further down is a separate Folder slot
            ' read through FolderByIndex.
            Return CType(ic.ObjectByIndex(slotindex_newtview), tview)
        End Get
        Set(value As tview)
            ic.ObjectByIndex(slotindex_newtview) = value
        End Set
    End Property
    Public Property sfolder As selfolder
        Get
            ' sfolder holds a selfolder object through ObjectByIndex, while selfo below is a
            ' Folder slot read through FolderByIndex. They are separate positions, so writing
            ' sfolder does not change selfo.
            Return CType(ic.ObjectByIndex(slotindex_sfolder), selfolder)
        End Get
        Set(value As selfolder)
            ic.ObjectByIndex(slotindex_sfolder) = value
        End Set
    End Property
    Public Property shfolder As filesearch
        Get
            ' shfolder is typed filesearch, not Folder. It goes through ObjectByIndex and a CType
            ' like the other object slots, not through FolderByIndex.
            Return CType(ic.ObjectByIndex(slotindex_shfolder), filesearch)
        End Get
        Set(value As filesearch)
            ic.ObjectByIndex(slotindex_shfolder) = value
        End Set
    End Property
    ''' <summary>
    ''' The property and its type share the name testenv, and transport below does the same. Inside
    ''' this class, a type context such as As or CType picks the type, while an expression picks the
    ''' property. Renaming either one changes which is found where.
    ''' </summary>
    Public Property testenv As testenv
        Get
            Return CType(ic.ObjectByIndex(slotindex_testenv), testenv)
        End Get
        Set(value As testenv)
            ic.ObjectByIndex(slotindex_testenv) = value
        End Set
    End Property
    Public Property transport As transport
        Get
            ' The transport object is unrelated to menu_transport, which is only a String slot.
            Return CType(ic.ObjectByIndex(slotindex_transport), transport)
        End Get
        Set(value As transport)
            ic.ObjectByIndex(slotindex_transport) = value
        End Set
    End Property
    ''' <summary>
    ''' The editors folder is a slot apart from edit1 to edit14. Storing a classeditor in edit1 does
    ''' not add it to editors through this class, and the reverse holds as well.
    ''' </summary>
    Public ReadOnly Property editors As Folder
        Get
            Return ic.FolderByIndex(slotindex_editors)
        End Get
    End Property
    Public ReadOnly Property views As Folder
        Get
            ' views is its own Folder slot, apart from view1 to view14. Storing an htmlview in
            ' view1 does not add it to views through this class.
            Return ic.FolderByIndex(slotindex_views)
        End Get
    End Property
    Public ReadOnly Property log As Folder
        Get
            Return ic.FolderByIndex(slotindex_log)
        End Get
    End Property
    Public ReadOnly Property sessions As Folder
        Get
            ' sessions is a Folder, and stat_sessioncount is a separate Integer. Adding an item to
            ' the folder does not raise the counter through this class.
            Return ic.FolderByIndex(slotindex_sessions)
        End Get
    End Property
    Public ReadOnly Property tv As Folder
        Get
            Return ic.FolderByIndex(slotindex_tv)
        End Get
    End Property
    Public ReadOnly Property selfo As Folder
        Get
            Return ic.FolderByIndex(slotindex_selfo)
        End Get
    End Property
    Public ReadOnly Property classattributes As Folder
        Get
            ' classattributes is read-only here like the other Folder properties. Its contents can
            ' be changed through the returned folder, but the slot cannot be replaced through
            ' S10_main.
            Return ic.FolderByIndex(slotindex_classattributes)
        End Get
    End Property
    Public ReadOnly Property tree As Folder
        Get
            Return ic.FolderByIndex(slotindex_tree)
        End Get
    End Property
    ''' <summary>
    ''' The eight menu_ slots are plain Strings, each read and written on its own. Changing one
    ''' menu_ text leaves the others unchanged, and nothing here checks them against each other.
    ''' </summary>
    Public Property menu_project As String
        Get
            ' menu_project is returned as stored. An empty string or Nothing passes through
            ' unchanged.
            Return ic.StringByIndex(slotindex_menu_project)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_menu_project) = value
        End Set
    End Property
    Public Property menu_class As String
        Get
            Return ic.StringByIndex(slotindex_menu_class)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_menu_class) = value
        End Set
    End Property
    Public Property menu_view As String
        Get
            Return ic.StringByIndex(slotindex_menu_view)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_menu_view) = value
        End Set
    End Property
    Public Property menu_tools As String
        Get
            Return ic.StringByIndex(slotindex_menu_tools)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_menu_tools) = value
        End Set
    End Property
    Public Property menu_runtime As String
        Get
            Return ic.StringByIndex(slotindex_menu_runtime)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_menu_runtime) = value
        End Set
    End Property
    Public Property menu_help As String
        Get
            Return ic.StringByIndex(slotindex_menu_help)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_menu_help) = value
        End Set
    End Property
    Public Property menu_tutorials As String
        Get
            Return ic.StringByIndex(slotindex_menu_tutorials)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_menu_tutorials) = value
        End Set
    End Property
    Public Property menu_transport As String
        Get
            Return ic.StringByIndex(slotindex_menu_transport)
        End Get
        Set(value As String)
            ' menu_transport's is the last accessor. Slot below is the only member after it, and
            ' it reads no slotindex_ field.
            ic.StringByIndex(slotindex_menu_transport) = value
        End Set
    End Property
    ' slots
    Public Function Slot() As S10_Slots_main
        ' Each call builds a new S10_Slots_main from ic, and nothing is cached here. Two calls
        ' therefore return two distinct objects, even though neither call changes a slot.
        Return New S10_Slots_main(ic)
    End Function

End Class
