Imports System.IO
Imports develop
Imports Xunit

''' <summary>The rules the workbench's jobs rest on.</summary>
Public Class RuleTests

    ''' <summary>
    ''' Creates the parent folders first so a file can be placed below a folder the tree does not
    ''' have yet.
    ''' </summary>
    Private Shared Sub Put(w As Workbench, relative As String, text As String)
        Directory.CreateDirectory(Path.GetDirectoryName(w.Disk(relative)))
        File.WriteAllText(w.Disk(relative), text)
    End Sub

    ''' <summary>Two trees: changed, equal, new, deleted and empty files, and what is never compared.</summary>
    Private Shared Sub Trees(w As Workbench)
        ' a.txt differs in content but not in length, so it counts as changed.
        Put(w, "src/a.txt", "x") : Put(w, "dst/a.txt", "y")
        ' Equal files are left out of the comparison's result.
        Put(w, "src/same.txt", "s") : Put(w, "dst/same.txt", "s")
        Put(w, "src/new/n.txt", "n")
        ' gone.txt exists only in the target and is reported as deleted, yet the empty target-only
        ' file below is not listed at all.
        Put(w, "dst/gone.txt", "g")
        Put(w, "dst/empty.txt", "")
        ' The programs, sessions and import folders differ or exist on one side only, yet are
        ' never listed, with or without development objects.
        Put(w, "src/programs/s10.ini", "a 1") : Put(w, "dst/programs/s10.ini", "a 2")
        Put(w, "src/sessions/s.txt", "s")
        Put(w, "src/import/i.zip", "i")
        ' debug\d.txt and m.vb appear only when development objects are asked for.
        Put(w, "src/debug/d.txt", "d")
        Put(w, "src/m.vb", "m")
    End Sub

    <Fact>
    Sub Transport_compare_lists_changed_new_and_deleted_files_sorted_and_development_objects_only_when_asked()
        Using w As New Workbench()
            Trees(w)
            Dim t As transport = w.Start().transport
            w.Host.Input("main.transport.sourcesystem", w.Win("src"))
            w.Host.Input("main.transport.targetsystem", w.Win("dst"))
            t.devobjects = False
            Assert.True(w.Click(t, "do_compare"))
            Dim tf As List(Of filecompareinfo) = t.tf.Cast(Of filecompareinfo).ToList()
            ' Names are relative to the system root, begin with "\" and come sorted.
            Assert.Equal({"\a.txt", "\gone.txt", "\new\n.txt"}, tf.Select(Function(c) c.filename).ToArray())
            Assert.False(tf(0).newfile Or tf(0).delfile)
            Assert.Equal(1, tf(0).length2)
            Assert.True(tf(1).delfile)
            ' A deleted file has no source length, so length1 is null; a new file likewise has no
            ' target length.
            Assert.True(tf(1).Slot().length1.IsNull())
            Assert.True(tf(2).newfile)
            Assert.True(tf(2).Slot().length2.IsNull())
            t.devobjects = True
            Assert.True(w.Click(t, "do_compare"))
            ' With development objects the debug folder and the .vb file join the list, still in
            ' sorted order.
            Assert.Equal({"\a.txt", "\debug\d.txt", "\gone.txt", "\m.vb", "\new\n.txt"}, t.tf.Cast(Of filecompareinfo).Select(Function(c) c.filename).ToArray())
        End Using
    End Sub

    <Fact>
    Sub Recorder_keeps_scripts_inside_the_recorder_folder()
        Using w As New Workbench()
            Put(w, "outside/x.js", "outside")
            Dim t As testenv = w.Start().testenv
            ' A system name that climbs out of the recorder folder yields no script names.
            w.Host.Input("main.testenv.systemname", "..\outside")
            Assert.True(w.Click(t, "build_dropdown_scriptname"))
            Assert.Equal("", t.dropdown_scriptname)
            w.Host.Input("main.testenv.systemname", "demo")
            w.Host.Input("main.testenv.scriptname", "..\..\outside\x.js")
            w.Click(t, "build_scriptpath")
            w.Host.Input("main.testenv.scripttext", "changed")
            ' The script name climbing out of the folder is not read, so the text typed on the
            ' screen stays as it was.
            Assert.True(w.Click(t, "read_script"))
            Assert.Equal("changed", t.scripttext)
            Assert.True(w.Click(t, "save_script"))
            ' Saving leaves the file outside the recorder folder as it was.
            Assert.Equal("outside", File.ReadAllText(w.Disk("outside/x.js")))
        End Using
    End Sub

    <Fact>
    Sub Project_tree_shows_classes_their_views_folders_and_html_before_texts()
        Using w As New Workbench()
            ' A plain file in the classes folder does not appear as a class node.
            Put(w, "projects/demo/classes/notes.txt", "not a class")
            Put(w, "projects/demo/classes/customer/s10metadata/list.viewsettings.txt", "")
            Put(w, "projects/demo/classes/customer/views.en/customer.list.html", "<div></div>")
            Dim m As main = w.Start()
            Dim classes As treemain = CType(m.tree(0), treemain)
            w.Click(classes, "build_subtree")
            Assert.Equal({"customer", "order"}, classes.nodetree.Cast(Of treemain).Select(Function(n) n.nodelabel).OrderBy(Function(n) n).ToArray())
            Dim customer As treemain = Workbench.Node(classes.nodetree, "customer")
            ' Class nodes are type 2, language view folders type 20 and the files in them type
            ' 200.
            Assert.Equal(2, customer.objtype)
            w.Click(customer, "build_subtree")
            ' The customer node shows only views.en; s10metadata does not appear as a node.
            Dim views As treemain = customer.nodetree.Cast(Of treemain).Single()
            Assert.Equal({"views.en", "20"}, {views.nodelabel, views.objtype.ToString})
            w.Click(views, "build_subtree")
            Dim labels As String() = views.nodetree.Cast(Of treemain).Select(Function(n) n.nodelabel).ToArray()
            ' The HTML files come first and the texts file comes last.
            Assert.Equal("customer.texts.txt", labels.Last())
            Assert.Equal({"customer.html", "customer.list.html"}, labels.Take(2).OrderBy(Function(s) s).ToArray())
            Assert.True(views.nodetree.Cast(Of treemain).All(Function(n) n.objtype = 200))
        End Using
    End Sub

End Class
