Imports System.IO
Imports develop
Imports Xunit

''' <summary>
''' More of the workbench's jobs from the start of 002: project copy and browse, class generators,
''' check and generate all, table views, the runtime's log, trace, counters and shutdown, help.
''' </summary>
Public Class MoreJobTests

    ''' <summary>
    ''' Creates the parent folders before writing, so a file can be placed in a folder the copied
    ''' tree does not have; the relative path is given with "/" and resolved below the run's folder.
    ''' </summary>
    Private Shared Sub Put(w As Workbench, relative As String, text As String)
        Directory.CreateDirectory(Path.GetDirectoryName(w.Disk(relative)))
        File.WriteAllText(w.Disk(relative), text)
    End Sub

    ''' <summary>
    ''' Copying the project proposes the folder holding the current project, saves the copy under
    ''' the chosen name, switches the workbench to it, and refuses a second copy to the same path.
    ''' </summary>
    <Fact>
    Sub Project_copy_copies_the_project_beside_it_and_switches_to_the_copy()
        Using w As New Workbench()
            Dim m As main = w.Start()
            ' As used here, a Run entry with "=" fills a field of the screen, and one without
            ' calls the method of that name.
            Assert.True(w.Host.Run({"main.menu_project_copy"}))
            Assert.Contains("main.copyproject", w.Host.Screens)
            ' The proposed path is the parent of projects\demo, so the copy lands beside the
            ' project it was made from.
            Assert.Equal(w.Win("projects"), m.newprojectpath)
            Assert.True(w.Host.Run({"main.newproject=copy1", "main.copy_project"}))
            ' Said matches by prefix, so the message may go on after the path without the test
            ' spelling out the rest.
            Assert.True(w.Said("info", "PROJECT_SAVE_OK(" & w.Win("projects/copy1")))
            Assert.Equal(w.Win("projects/copy1"), m.project)
            ' Comparing one class file's text is how the test sees that the classes tree came
            ' along with the copy.
            Assert.Equal(File.ReadAllText(w.Disk("projects/demo/classes/order/order.class.txt")), File.ReadAllText(w.Disk("projects/copy1/classes/order/order.class.txt")))
            ' The tree root now lies in copy1; the separators are turned to "/" so EndsWith holds
            ' whichever form the folder name uses.
            Assert.EndsWith("copy1/classes", CType(m.tree.Single(), treemain).foldername.Replace("\", "/"))
            ' copy1 exists after the first copy, so the same name is refused and the call reports
            ' failure.
            Assert.False(w.Host.Call("main.copy_project"))
            Assert.True(w.Said("error", "PROJECTPATH_EXISTS_ALREADY(" & w.Win("projects/copy1") & ")"))
        End Using
    End Sub

    <Fact>
    Sub Browse_opens_the_folder_dialog_at_the_drive_of_the_server_path()
        ' Browsing starts the folder dialog at the root of the drive the server path lies on.
        Using w As New Workbench()
            Dim m As main = w.Start()
            ' Three characters keep the drive root, for example "C:\" from "C:\work\develop".
            Dim drive As String = w.Host.Session.Serverpath.Substring(0, 3)
            ' The host's dialog waits for the choice; the stand-in's does not, so the start folder
            ' comes back unchosen and is taken as the project, which it is not.
            Assert.False(w.Host.Call("main.search_project"))
            Assert.Contains("filesearch.selectfolder", w.Host.Screens)
            Assert.True(w.Said("error", "PROJECT_NOT_FOUND"))
            ' The dialog's tree holds a single root node for the drive: its label and path are
            ' both the drive, at level 0.
            Dim root As filesearchtree = CType(m.shfolder.fstree.Single(), filesearchtree)
            Assert.Equal({drive, drive, "0"}, {root.nodelabel, root.path, root.level.ToString})
            ' The unchosen start folder has become the project, so m.project is the drive root
            ' itself.
            Assert.Equal(drive, m.project)
        End Using
    End Sub

    <Fact>
    Sub Class_from_a_database_table_checks_and_normalises_its_name_and_stops_at_the_host_database()
        ' Creating a class from a table checks the table name first, then turns the class name
        ' into a folder, and fails on a taken name or a leading digit.
        Using w As New Workbench()
            Dim m As main = w.Start()
            Assert.True(w.Host.Run({"main.menu_class_create_from_table"}))
            Assert.Contains("main.dbcreate", w.Host.Screens)
            ' With no table name the job stops before it looks at the class name or the
            ' connection.
            Assert.False(w.Host.Call("main.create_class_from_table"))
            Assert.True(w.Said("error", "NO_TABLE_NAME_SPECIFIED"))
            ' A "provider=methodcall" connection is not opened through OleDb (which Mono lacks).
            w.Host.Run({"main.dbconnection=provider=methodcall", "main.dbtabname=ORDERS", "main.dbclsname= Order Items"})
            ' " Order Items" is lowercased and loses its spaces, becoming "orderitems", and the
            ' class folder is set below the project's classes folder before the connection fails.
            Assert.False(w.Host.Call("main.create_class_from_table"))
            Assert.Equal({"orderitems", w.Win("projects/demo") & "\classes\orderitems"}, {m.dbclsname, m.foldername})
            w.Host.Input("main.dbclsname", "Customer")
            ' customer is already a class of demo, so the name is refused and the message gives
            ' the name and its folder.
            Assert.False(w.Host.Call("main.create_class_from_table"))
            Assert.True(w.Said("error", "CLASS_EXISTS_ALREADY(customer, " & w.Win("projects/demo") & "\classes\customer)"))
            w.Host.Input("main.dbclsname", "9lives")
            ' A digit may not start a class name; the message gives the name and the offending
            ' first character.
            Assert.False(w.Host.Call("main.create_class_from_table"))
            Assert.True(w.Said("error", "CLASSNAME_CHAR1_INVALID(9lives, 9)"))
            ' Generating classes from every table fails as a whole; only the message's prefix is
            ' checked.
            Assert.False(w.Host.Call("main.create_class_from_all_tables"))
            Assert.True(w.Said("error", "ERROR_CLASSES_GENERATE_FROM_DB("))
        End Using
    End Sub

    <Fact>
    Sub Classes_from_the_ERP_and_the_connection_test_stop_at_the_ERP_logon()
        ' Both ERP class generators check for a name first, normalise it, and then fail at the
        ' logon, as does the connection test.
        Using w As New Workbench()
            Dim m As main = w.Start()
            Assert.True(w.Host.Run({"main.menu_class_create_from_rfc"}))
            Assert.Contains("main.rfccreate", w.Host.Screens)
            Assert.False(w.Host.Call("main.create_class_from_rfc"))
            Assert.True(w.Said("error", "NO_RFC_NAME_SPECIFIED"))
            w.Host.Input("main.rfcname", "bapi_customer_getlist")
            Assert.False(w.Host.Call("main.create_class_from_rfc"))
            ' The function name is upper-cased before the logon is tried, so the normalised name
            ' stays in place even though the call fails.
            Assert.Equal("BAPI_CUSTOMER_GETLIST", m.rfcname)
            Assert.True(w.Said("error", "RFCCONNECTION_WRONG("))

            Assert.True(w.Host.Run({"main.menu_class_create_from_sap"}))
            Assert.Contains("main.ddcreate", w.Host.Screens)
            Assert.False(w.Host.Call("main.create_class_from_sap"))
            Assert.True(w.Said("error", "NO_TABLE_NAME_SPECIFIED"))
            w.Host.Input("main.ddtabname", "KNA1")
            Assert.False(w.Host.Call("main.create_class_from_sap"))
            ' Table KNA1 gives the lowercase class kna1 and its folder below classes, set before
            ' the logon fails.
            Assert.Equal({"kna1", w.Win("projects/demo") & "\classes\kna1"}, {m.ddclsname, m.foldername})
            ' The last message is checked rather than any, so the logon failure is what this call
            ' ended with.
            Assert.StartsWith("RFCCONNECTION_WRONG(", w.Host.Messages.Last().Text)
            ' The connection test fails the same way, with no class involved.
            Assert.False(w.Host.Call("main.check_rfcconnection"))
            Assert.StartsWith("RFCCONNECTION_WRONG(", w.Host.Messages.Last().Text)
        End Using
    End Sub

    <Fact>
    Sub Check_all_and_generate_all_run_over_the_classes_folder_and_report_on_the_project()
        Using w As New Workbench()
            ' A plain file in the classes folder, written before the start, shows how both jobs
            ' treat entries that are not classes.
            Put(w, "projects/demo/classes/readme.txt", "not a class")
            Dim m As main = w.Start()
            Assert.True(w.Host.Call("main.menu_tools_check_all"))
            ' The syntax check still reports the whole project as correct despite the stray file.
            Assert.True(w.Said("info", "PROJECT_SYNTAX_OK(" & w.Win("projects/demo") & ")"))
            Assert.True(w.Host.Call("main.menu_tools_gen_all"))
            ' Every entry of the classes folder is counted, the file as well as the three classes.
            Assert.True(w.Said("info", "PROJECT_GENERATE_OK(4)"))
        End Using
    End Sub

    ''' <summary>A view's settings line as create_tableview writes it: two columns, "name" and "visits".</summary>
    Private Const ListSettings As String = "A=tableview1;F=visitlist;C=visit;L=grid;H=300;v=2;" &
        "f=name;p=10;i=False;a=True;s=True;w=500;m=30;u=False;l=False;h=Name;t=String;@;" &
        "f=visits;p=20;i=True;a=False;s=False;w=400;m=5;u=False;l=False;h=Visits;t=Integer;@;"

    ''' <summary>
    ''' Single also asserts that exactly one column carries the field name; it throws on none or on
    ''' two.
    ''' </summary>
    Private Shared Function Attr(v As tview, name As String) As selattribute
        Return v.selat.Cast(Of selattribute).Single(Function(a) a.fname = name)
    End Function

    <Fact>
    Sub Table_view_is_listed_edited_and_its_settings_file_written_again()
        Using w As New Workbench()
            ' The file name gives the view its name "list" and the folder it lies under gives the
            ' class customer.
            Put(w, "projects/demo/classes/customer/s10metadata/list.viewsettings.txt", ListSettings)
            Dim m As main = w.Start()
            Assert.True(w.Host.Call("main.menu_view_tableview"))
            Assert.Contains("main.tableviews", w.Host.Screens)
            Dim v As tview = CType(m.tv.Single(), tview)
            ' The view's folder, folder class, CSS class and height come from the F, C, L and H
            ' entries of the settings line.
            Assert.Equal({"customer", "list", "visitlist", "visit", "grid", "300"}, {v.classname, v.viewname, v.foldername, v.folderclass, v.cssclass, v.height.ToString})
            ' The list's preview keeps to 850 in all: the second column is clipped from 400 to 350.
            Assert.Equal("<div style='width:850;'><input type='text' class='tabcolhead2' style=' width:500;cursor:auto;' value='Name'>" &
                         "<input type='text' class='tabcolhead2' style='  text-align:right;width:350;cursor:auto;' value='Visits'></div>", v.preview)

            ' The host's class reader gives the class's attributes; the stand-in has none, so the test does.
            For Each a As String() In {New String() {"name", "String", "30"}, New String() {"city", "String", "5"}, New String() {"visits", "Integer", "5"}, New String() {"orders", "Folder", "0"}}
                Dim d As ades = CType(v.classattributes.AddNew(), ades)
                d.name = a(0) : d.type = a(1) : d.maxsize = CInt(a(2)) : d.heading = a(0).ToUpper
            Next
            ' The index in "main.tv[0]" picks the first and only view of the list.
            Assert.True(w.Host.Call("main.tv[0].on_doubleclick"))
            Assert.Contains("tview.edittabview", w.Host.Screens)
            ' The editor lists the class's attributes in their order but leaves out the
            ' Folder-typed orders.
            Assert.Equal({"name", "city", "visits"}, v.selat.Cast(Of selattribute).Select(Function(a) a.fname).ToArray())
            ' name is marked and keeps the saved width and heading, while city, absent from the
            ' settings, is unmarked with width 70 and the attribute's heading CITY.
            Assert.Equal({"True", "500", "Name"}, {Attr(v, "name").mark.ToString, Attr(v, "name").width.ToString, Attr(v, "name").heading})
            Assert.Equal({"False", "70", "CITY"}, {Attr(v, "city").mark.ToString, Attr(v, "city").width.ToString, Attr(v, "city").heading})
            ' arrat holds only the marked columns, in their position order.
            Assert.Equal({"name", "visits"}, v.arrat.Cast(Of selattribute).Select(Function(a) a.fname).ToArray())

            ' city is chosen (it goes last), made narrower and moved up one place.
            Dim city As selattribute = Attr(v, "city")
            ' Click returns True when no new error message appears; marking city puts it after the
            ' last column, at 30 behind 10 and 20.
            Assert.True(w.Click(city, "on_doubleclick"))
            Assert.Equal(30, city.position)
            Assert.True(w.Click(city, "widthminus"))
            ' Moving city up swaps it with visits, and positions are renumbered in steps of ten,
            ' giving 10, 20, 30.
            Assert.True(w.Click(city, "upwards"))
            Assert.Equal({"name", "city", "visits"}, v.arrat.Cast(Of selattribute).Select(Function(a) a.fname).ToArray())
            Assert.Equal({10, 20, 30}, v.arrat.Cast(Of selattribute).Select(Function(a) a.position).ToArray())

            Assert.True(w.Click(v, "generate_edittabview"))
            Assert.True(w.Said("info", "VIEW_CREATED(customer.list.html)"))
            ' One narrowing step took city from 70 to 60, and visits is saved at 400, so the clip
            ' to 350 applies to the preview only.
            Assert.Equal("A=tableview1;F=visitlist;C=visit;L=grid;H=300;v=2;" &
                         "f=name;p=10;i=False;a=True;s=True;w=500;m=30;u=False;l=False;h=Name;t=String;@;" &
                         "f=city;p=20;i=False;a=False;s=True;w=60;m=5;u=False;l=False;h=CITY;t=String;@;" &
                         "f=visits;p=30;i=True;a=False;s=False;w=400;m=5;u=False;l=False;h=Visits;t=Integer;@;",
                         File.ReadAllText(w.Disk("projects/demo/classes/customer/s10metadata/list.viewsettings.txt")))
        End Using
    End Sub

    <Fact>
    Sub Table_view_copy_suggests_the_next_number_and_writes_the_copy_under_its_new_name()
        Using w As New Workbench()
            ' Three views of customer, one without a number, one ending in a number and one ending
            ' in a letter.
            For Each n As String In {"list", "list.3", "list.a"}
                Put(w, "projects/demo/classes/customer/s10metadata/" & n & ".viewsettings.txt", ListSettings)
            Next
            Dim m As main = w.Start()
            Assert.True(w.Host.Call("main.menu_view_tableview"))
            ' Sorted by name the views are list, list.3 and list.a, so copy is list.3.
            Dim views As List(Of tview) = m.tv.Cast(Of tview).OrderBy(Function(t) t.viewname).ToList()
            Dim copy As tview = views(1)
            ' The host's class reader fills classattributes; the stand-in leaves them as they are.
            Dim d As ades = CType(copy.classattributes.AddNew(), ades)
            d.name = "name" : d.type = "String"
            For Each v As tview In views
                Assert.True(w.Click(v, "tv_copy"))
            Next
            ' The number after the last dot is raised by one (list.3 gives list.4), while a name
            ' without a trailing number gets ".2" added (list gives list.2, list.a gives
            ' list.a.2).
            Assert.Equal({"list.2", "list.4", "list.a.2"}, views.Select(Function(t) t.newviewname).ToArray())
            ' Continuing takes the proposed name as the copy's view name.
            Assert.True(w.Click(copy, "continue_newviewfromfolder4"))
            Assert.Equal("list.4", copy.viewname)
            Assert.True(w.Click(copy, "generate_edittabview"))
            Assert.True(w.Said("info", "VIEW_CREATED(customer.list.4.html)"))
            Dim fn As String = w.Disk("projects/demo/classes/customer/s10metadata/list.4.viewsettings.txt")
            ' Its columns are the class's attributes that the saved settings mark.
            Assert.StartsWith("A=tableview1;F=visitlist;C=visit;L=grid;H=300;v=2;f=name;p=10;", File.ReadAllText(fn))
            ' Deleting the copy, once confirmed, removes its settings file.
            Assert.True(w.Click(copy, "tv_delete"))
            ' tv_delete only asks; delete_view is the confirmed step that removes the file.
            Assert.True(w.Click(copy, "delete_view"))
            Assert.False(File.Exists(fn))
        End Using
    End Sub

    <Fact>
    Sub New_table_view_from_a_folder_of_a_class_is_named_after_the_folder()
        Using w As New Workbench()
            Dim m As main = w.Start()
            ' Without any Folder-typed attribute there is nothing to build a view from, so the job
            ' stops.
            Assert.False(w.Host.Call("main.tableview_create"))
            Assert.True(w.Said("error", "NO_FOLDERS_IN_PROJECT(" & w.Win("projects/demo") & ")"))
            ' The host's class reader puts each class's attributes into classattributes; the stand-in
            ' leaves them as they are, so this folder attribute stands for every class's.
            Dim d As ades = CType(m.classattributes.AddNew(), ades)
            d.name = "orders" : d.type = "Folder" : d.contentclass = "order"
            Assert.True(w.Host.Call("main.tableview_create"))
            Assert.Contains("main.newviewfromfolder", w.Host.Screens)
            ' Each class of the project is offered; the names are sorted because the order of the
            ' list is not asserted.
            Assert.Equal({"customer", "order", "qualetos10"}, m.selfo.Cast(Of selfolder).Select(Function(g) g.classname).OrderBy(Function(c) c).ToArray())
            Assert.False(w.Host.Call("main.continue_newviewfromfolder"))
            Assert.True(w.Said("error", "NO_FOLDER_SELECTED"))
            ' Double-clicking the customer entry selects that folder for the next step.
            Assert.True(w.Click(m.selfo.Cast(Of selfolder).Single(Function(g) g.classname = "customer"), "on_doubleclick"))
            ' n is taken before continuing and checked afterwards, so continuing fills this same
            ' view object.
            Dim n As tview = m.newtview
            Assert.True(w.Host.Call("main.continue_newviewfromfolder"))
            Assert.Contains("tview.newviewfromfolder2", w.Host.Screens)
            ' The view is named after the folder plus ".table" and gets a height of 380.
            Assert.Equal({"customer", "orders", "order", "orders.table", "380"}, {n.classname, n.foldername, n.folderclass, n.viewname, n.height.ToString})
        End Using
    End Sub

    <Fact>
    Sub Event_log_trace_counters_and_shutdown_of_the_runtime_and_a_read_only_project_refuses_them()
        Using w As New Workbench()
            w.Start()
            ' A fresh copy of the project has no event log entries to show.
            Assert.False(w.Host.Call("main.menu_runtime_log"))
            Assert.True(w.Said("error", "NO_LOG_ENTRY"))
            Assert.True(w.Host.Run({"main.menu_runtime_trace", "main.trace_sql=true", "main.trace_user=demo"}))
            Assert.Contains("main.trace", w.Host.Screens)
            Assert.True(w.Host.Call("main.trace_set_options"))
            Assert.True(w.Said("info", "TRACE_OPTIONS_SET"))
            Assert.True(w.Host.Call("main.reset_system_info"))
            Assert.True(w.Said("info", "EVENT_LOG_RESET"))
            ' The shutdown asks first; no "yes" comes back from the popup, so nothing is cancelled.
            Assert.True(w.Host.Call("main.shutdown_system"))
            Assert.Contains("popup confirm_shutdown width=600,height=400", w.Host.Events)
        End Using
        Using w As New Workbench()
            ' s10.ini is edited before the start so the logon reads the read-only setting; Replace
            ' changes nothing if the line "devreadonly no" is absent.
            File.WriteAllText(w.Disk("projects/demo/programs/s10.ini"), File.ReadAllText(w.Disk("projects/demo/programs/s10.ini")).Replace("devreadonly no", "devreadonly yes"))
            w.Start()
            Assert.False(w.Host.Call("main.reset_system_info"))
            Assert.False(w.Host.Call("main.shutdown_system"))
            ' Two messages, one for each refused call.
            Assert.Equal(2, w.Host.Messages.Where(Function(x) x.Text = "PROJECT_IS_READONLY(" & w.Win("projects/demo") & ")").Count())
            ' The shutdown is refused before its confirmation popup would open.
            Assert.DoesNotContain(w.Host.Events, Function(e) e.StartsWith("popup"))
        End Using
    End Sub

    <Fact>
    Sub Help_opens_the_pages_and_the_pdfs_of_the_session_language_in_a_window()
        Using w As New Workbench()
            w.Start()
            Assert.True(w.Host.Run({"main.menu_help_folder", "main.menu_help_workshop00", "main.menu_help_about"}))
            ' The help page and the pdf are taken from the .de folders, each opened in a window,
            ' and the about box opens as a popup of fixed size.
            Assert.Equal({"window classes\classeditor\views.de\help\s10doc_cl.folder.html (s10help_cl)", "window help.de\s10overview.pdf", "popup about width=400,height=240"},
                         w.Host.Events.Where(Function(e) e.StartsWith("window") OrElse e.StartsWith("popup")).ToArray())
        End Using
    End Sub

End Class
