Imports System.IO
Imports develop
Imports Xunit

''' <summary>The workbench's jobs, each run from the start of 002 as the host runs it.</summary>
Public Class JobTests

    <Fact>
    Sub Logon_with_the_fixed_user_opens_the_workspace_and_any_other_is_refused()
        ' The default Workbench logs on; Start gives the session the start screen and the two
        ' roles expected here.
        Using w As New Workbench()
            w.Start()
            Assert.Equal("main.workspace", w.Host.Session.Startscreen)
            Assert.Equal("administrator,superuser", w.Host.Session.Roles)
        End Using
        ' Each other password makes Run return False and raises the NOT_AUTHORIZED error.
        For Each password As String In {"x", "S10"}
            Using w As New Workbench(password:=password)
                Assert.False(w.Host.Run({"main.logon"}))
                Assert.True(w.Said("error", "NOT_AUTHORIZED"))
            End Using
        Next
    End Sub

    <Fact>
    Sub Workspace_restores_the_project_and_builds_the_root_of_its_tree()
        Using w As New Workbench()
            Dim m As main = w.Start()
            ' The project is the demo folder in the form w.Win gives; there are 14 editors and 14
            ' views, and the tree has exactly one root, of objtype 1.
            Assert.Equal(w.Win("projects/demo"), m.project)
            Assert.Equal(14, m.editors.Count)
            Assert.Equal(14, m.views.Count)
            Assert.Equal(1, CType(m.tree.Single(), treemain).objtype)
        End Using
    End Sub

    <Fact>
    Sub Clicking_a_class_and_a_view_opens_each_in_a_tab_once()
        Using w As New Workbench()
            Dim m As main = w.Start()
            Dim classes As treemain = CType(m.tree(0), treemain)
            ' The subtree must be built before Node can find the customer entry under classes.
            w.Click(classes, "build_subtree")
            Dim customer As treemain = Workbench.Node(classes.nodetree, "customer")
            Assert.True(w.Click(customer, "on_click"))
            ' The first click opens a new tab C1 with the class file's text and edit1 named after
            ' the class.
            Assert.Equal("C1", m.tabid)
            Assert.Equal("newtab", m.uicommand)
            Assert.Equal(File.ReadAllText(w.Disk("projects/demo/classes/customer/customer.class.txt")), m.source)
            Assert.Equal("customer", m.edit1.name)
            ' The second click only activates the same tab, and edit2 stays empty, so no second
            ' editor is opened.
            Assert.True(w.Click(customer, "on_click"))
            Assert.Equal("activatetab", m.uicommand)
            Assert.True(m.edit2.isEmpty)
            w.Click(customer, "build_subtree")
            ' The views node is the first child of the class node, and a view opens in tab V1 with
            ' the file's source.
            Dim views As treemain = CType(customer.nodetree(0), treemain)
            w.Click(views, "build_subtree")
            Assert.True(w.Click(Workbench.Node(views.nodetree, "customer.html"), "on_click"))
            Assert.Equal("V1", m.tabid)
            Assert.Equal(File.ReadAllText(w.Disk("projects/demo/classes/customer/views.en/customer.html")), m.view1.source)
            ' The folder name uses backslashes, whatever separator was used on the disk.
            Assert.EndsWith("\demo\classes\customer\views.en\customer.html", m.foldername)
        End Using
    End Sub

    <Fact>
    Sub New_project_is_made_from_the_template_with_its_first_class_and_its_own_version()
        Using w As New Workbench()
            Dim m As main = w.Start()
            ' Run takes the steps in order, and each later step sees the values set by the earlier
            ' ones.
            Assert.True(w.Host.Run({"main.menu_project_new", "main.newproject=alpha", "main.newprojectpath=" & w.Win("projects"), "main.save_new_project"}))
            Assert.True(w.Said("info", "PROJECT_SAVE_OK"))
            Assert.Equal(w.Win("projects/alpha"), m.project)
            ' The template's version is the workbench's: no update is asked for.
            Assert.Equal("2024.4.1", m.projectversion)
            Assert.False(w.Said("info", "UPDATE_REQUIRED(" & w.Win("projects/alpha")))
            ' The new profile and class files carry the project's own name, and the template's
            ' version file is copied along.
            Dim ini As String = File.ReadAllText(w.Disk("projects/alpha/programs/s10.ini"))
            Assert.Contains("startscreen alpha.menu", ini)
            Assert.Contains("devassembly alpha", ini)
            Assert.True(File.Exists(w.Disk("projects/alpha/classes/qualetos10/qualetos10.version.txt")))
            Assert.StartsWith("class alpha assembly=""alpha""", File.ReadAllText(w.Disk("projects/alpha/classes/alpha/alpha.class.txt")))
        End Using
    End Sub

    <Fact>
    Sub New_class_writes_its_class_file_and_opens_it_and_a_second_one_is_refused()
        Using w As New Workbench()
            Dim m As main = w.Start()
            Assert.True(w.Host.Run({"main.menu_class_new", "main.newclassname=invoice", "main.save_new_class", "main.select_tab"}))
            Dim fn As String = w.Disk("projects/demo/classes/invoice/invoice.class.txt")
            ' Line endings are normalised first, so only the content counts: the header, a blank
            ' line, endclass, and a blank line.
            Assert.Equal("class invoice assembly=""demo""" & vbLf & vbLf & "endclass" & vbLf & vbLf, File.ReadAllText(fn).Replace(vbCrLf, vbLf))
            Assert.Equal("C1", m.tabid)
            Assert.Equal("invoice", m.edit1.name)
            ' A second save of the same name fails with CLASS_EXISTS_ALREADY.
            Assert.False(w.Host.Call("main.save_new_class"))
            Assert.True(w.Said("error", "CLASS_EXISTS_ALREADY"))
        End Using
    End Sub

    <Fact>
    Sub Profile_is_read_and_saved_with_the_password_scrambled_once()
        Using w As New Workbench()
            Dim m As main = w.Start()
            Assert.Equal("demo.menu", m.startscreen)
            Assert.Equal("demo", m.devassembly)
            ' The password is shown as eight tildes, never as the stored value.
            Assert.Equal("~~~~~~~~", m.rfcpassword)
            Dim ini As String = w.Disk("projects/demo/programs/s10.ini")
            Assert.True(w.Host.Run({"main.rfcuser=dev", "main.rfcpassword=secret", "main.save_profile"}))
            Assert.True(w.Said("info", "PROFILE_SAVE_OK"))
            ' Saving writes a header line and rfcuser under the key sapuser, and the password is
            ' written in a scrambled form starting with "~~".
            Dim saved As String() = File.ReadAllLines(ini)
            Assert.StartsWith("// Profile of the project demo", saved(0))
            Assert.Contains("sapuser dev", saved)
            Dim pw As String = saved.Single(Function(l) l.StartsWith("sappassword "))
            Assert.StartsWith("sappassword ~~", pw)
            ' The placeholder writes the stored value back unchanged.
            Assert.True(w.Host.Run({"main.read_profile", "main.save_profile"}))
            ' Reading the profile and saving it again leaves the password line unchanged, so the
            ' placeholder does not scramble the stored value a second time.
            Assert.Contains(pw, File.ReadAllLines(ini))
        End Using
    End Sub

    <Fact>
    Sub Delta_transport_exports_a_zip_and_imports_it_with_a_backup_keeping_the_case_of_names()
        Using w As New Workbench()
            ' A view file with a mixed-case name is written before start, so it is part of the
            ' export.
            File.WriteAllText(w.Disk("projects/demo/classes/order/views.en/OrderList.html"), "<div></div>")
            Dim m As main = w.Start()
            Assert.True(w.Host.Run({"main.targetpath=" & w.Win("projects/live"), "main.menu_tools_delta_export"}))
            Assert.Contains("transport.export_parameters", w.Host.Screens)
            Assert.True(w.Click(m.transport, "do_export"))
            Assert.True(w.Said("info", "ZIP_FILE_WRITTEN"))
            Dim zip As String = m.transport.zipfilename
            Assert.True(File.Exists(w.Disk("projects/live/import/" & zip)))

            Assert.True(w.Host.Run({"main.project=" & w.Win("projects/live"), "main.menu_tools_delta_import"}))
            ' After switching the project, the import offers the exported zip in its dropdown.
            Assert.Equal(zip, m.transport.dropdown_zipfilename)
            w.Host.Input("main.transport.zipfilename", zip)
            Assert.True(w.Click(m.transport, "do_import_show"))
            Assert.Equal(6, m.transport.tf.Count)
            Assert.True(w.Click(m.transport, "do_import"))
            Assert.True(w.Said("info", "IMPORT_DONE"))
            ' After the import, the class file matches the source project and the mixed-case view
            ' keeps its name.
            Assert.Equal(File.ReadAllText(w.Disk("projects/demo/classes/order/order.class.txt")), File.ReadAllText(w.Disk("projects/live/classes/order/order.class.txt")))
            Assert.Equal("<div></div>", File.ReadAllText(w.Disk("projects/live/classes/order/views.en/OrderList.html")))
            ' The imported zip is renamed to .bak, and an .uninstall.zip is written beside it.
            Assert.False(File.Exists(w.Disk("projects/live/import/" & zip)))
            Assert.True(File.Exists(w.Disk("projects/live/import/" & zip & ".bak")))
            Assert.True(File.Exists(w.Disk("projects/live/import/" & zip.Replace(".zip", ".uninstall.zip"))))
        End Using
    End Sub

    <Fact>
    Sub Test_recorder_lists_reads_and_saves_the_scripts_of_the_system()
        Using w As New Workbench()
            Dim m As main = w.Start()
            Assert.True(w.Host.Run({"main.menu_runtime_recorder"}))
            Dim t As testenv = m.testenv
            ' The recorder opens for the project's system, and its dropdown lists the one script
            ' in that system's folder.
            Assert.Equal("demo", t.systemname)
            Assert.True(w.Click(t, "build_dropdown_scriptname"))
            Assert.Equal("customer.js", t.dropdown_scriptname)
            w.Host.Input("main.testenv.scriptname", "customer.js")
            w.Click(t, "build_scriptpath")
            Assert.True(w.Click(t, "read_script"))
            ' read_script loads the file's text, and save_script writes scripttext back to the
            ' same file.
            Assert.Equal(File.ReadAllText(w.Disk("recorder/demo/customer.js")), t.scripttext)
            w.Host.Input("main.testenv.scripttext", "click(""order"");")
            Assert.True(w.Click(t, "save_script"))
            Assert.Equal("click(""order"");", File.ReadAllText(w.Disk("recorder/demo/customer.js")))
        End Using
    End Sub

    <Fact>
    Sub Class_opened_from_its_tab_and_again_from_the_tree_stays_in_one_tab()
        Using w As New Workbench()
            Dim m As main = w.Start()
            ' The tree is rebuilt after the new class, so the invoice node can be found and
            ' clicked.
            Assert.True(w.Host.Run({"main.menu_class_new", "main.newclassname=invoice", "main.save_new_class", "main.select_tab", "main.tree[0].build_subtree"}))
            Assert.True(w.Click(Workbench.Node(CType(m.tree(0), treemain).nodetree, "invoice"), "on_click"))
            ' The class already open from its tab is only activated in C1, and edit2 stays empty.
            Assert.Equal({"activatetab", "C1"}, {m.uicommand, m.tabid})
            Assert.True(m.edit2.isEmpty)
        End Using
    End Sub

    <Fact>
    Sub Recorder_reads_and_saves_the_script_of_the_name_given_each_time()
        Using w As New Workbench()
            Dim t As testenv = w.Start().testenv
            Dim customer As String = File.ReadAllText(w.Disk("recorder/demo/customer.js"))
            ' Saving under "order2" writes order2.js, so ".js" is added to a bare name.
            Assert.True(w.Host.Run({"main.menu_runtime_recorder", "main.testenv.save_script_as", "main.testenv.scriptname=order2", "main.testenv.scripttext=x", "main.testenv.dialog_save_script_as"}))
            Assert.Equal("x", File.ReadAllText(w.Disk("recorder/demo/order2.js")))
            ' The name is read again on each call, so customer.js loads its own text, not the
            ' script just saved.
            Assert.True(w.Host.Run({"main.testenv.scriptname=customer.js", "main.testenv.read_script"}))
            Assert.Equal(customer, t.scripttext)
            ' A name that leads out of the recorder folder is refused.
            Assert.True(w.Host.Run({"main.testenv.scriptname=../../escape.js", "main.testenv.dialog_save_script_as"}))
            Assert.False(File.Exists(w.Disk("escape.js")))
            Assert.Equal(customer, File.ReadAllText(w.Disk("recorder/demo/customer.js")))
        End Using
    End Sub

    <Fact>
    Sub Version_check_asks_for_an_update_of_an_older_project()
        Using w As New Workbench()
            Dim m As main = w.Start()
            Assert.Equal("2024.2.0", m.projectversion)
            ' The message names the project folder, the project's version and the workbench's
            ' version.
            Assert.True(w.Said("info", "UPDATE_REQUIRED(" & w.Win("projects/demo") & ", 2024.2.0, 2024.4.1)"))
        End Using
    End Sub

    <Fact>
    Sub Text_elements_file_of_a_class_is_made_on_click_and_opened()
        Using w As New Workbench()
            Dim m As main = w.Start()
            Dim classes As treemain = CType(m.tree(0), treemain)
            w.Click(classes, "build_subtree")
            Dim order As treemain = Workbench.Node(classes.nodetree, "order")
            w.Click(order, "build_subtree")
            Dim views As treemain = CType(order.nodetree(0), treemain)
            w.Click(views, "build_subtree")
            Dim texts As treemain = Workbench.Node(views.nodetree, "order.texts.txt")
            ' The texts file of a class is listed in the view tree with objtype 201.
            Assert.Equal(201, texts.objtype)
            Assert.True(w.Click(texts, "on_click"))
            ' The click creates the file with its default content and opens it in V1.
            Assert.Contains("// text UPDATE_DONE", File.ReadAllText(w.Disk("projects/demo/classes/order/views.en/order.texts.txt")))
            Assert.Equal("V1", m.tabid)
            Assert.Contains("// text UPDATE_DONE", m.view1.source)
            Assert.True(w.Click(m.texts1, "save_textelements"))
            Assert.True(w.Said("info", "TEXTELEMENTS_SAVED"))
        End Using
    End Sub

    <Fact>
    Sub System_update_copies_the_changed_template_files_into_the_project()
        Using w As New Workbench()
            Dim m As main = w.Start()
            Assert.True(w.Host.Call("main.menu_tools_system_update"))
            ' The four changed template files are listed; slashes are normalised so the comparison
            ' does not depend on the separator.
            Assert.Equal({"classes\qualetos10\qualetos10.version.txt", "icons\s10.gif", "valuehelp.de\languages.txt", "valuehelp.en\languages.txt"},
                         m.vfi.Cast(Of versionfileinfo).Select(Function(v) v.filename.Replace("/", "\")).ToArray())
            Assert.True(w.Host.Call("main.systemupdate"))
            ' The update copies all four files and empties the list, and the version file then
            ' starts with the workbench's version.
            Assert.True(w.Said("info", "UPDATE_DONE(4)"))
            Assert.Equal(0, m.vfi.Count)
            Assert.Equal("2024.4.1", File.ReadAllLines(w.Disk("projects/demo/classes/qualetos10/qualetos10.version.txt"))(0))
        End Using
    End Sub

    <Fact>
    Sub Runtime_status_opens_for_the_system_and_sums_up_its_sessions()
        Using w As New Workbench()
            Dim m As main = w.Start()
            Assert.True(w.Host.Call("main.menu_runtime_status"))
            Assert.Contains("main.runtimestatus", w.Host.Screens)
            ' Two sessions are added by hand: private memory, bytes in, step count, and a runtime
            ' of 1.5 each.
            For Each v As Integer() In {New Integer() {4194304, 2048, 2}, New Integer() {2097152, 1024, 1}}
                Dim s As sessionstatus = CType(m.sessions.AddNew(), sessionstatus)
                s.privatememory = v(0)
                s.inbytes = v(1)
                s.stepcount = v(2)
                s.runtime = 1.5
            Next
            Assert.True(w.Host.Call("main.get_stats"))
            Assert.Equal(2, m.stat_sessioncount)
            ' The expected figures fit this trace: 4194304 + 2097152 bytes is 6 MiB, or 3 per
            ' session; 2048 + 1024 bytes is 3 KiB, which over the 3 steps is 1 KiB; and 1.5 + 1.5
            ' of runtime over 3 steps is 1.
            Assert.Equal({6.0, 3.0, 3.0, 1.0, 1.0}, {m.stat_totalmemory, m.stat_avgmemory, m.stat_inbytes, m.stat_avginbytes, m.stat_avgruntime})
        End Using
    End Sub

End Class
