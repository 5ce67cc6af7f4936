' Drives a development workspace over a project folder on disk, whose "classes" subfolder holds
' one folder per class. build_project_tree loads the project profile into the profile fields,
' lists that folder and compares the project's version file with developmentversion. Menu handlers
' open dialogs; the create and save handlers behind them write class folders or files, directly or
' through native functions that take BSTR pointers. They then set next_classpath, and select_tab,
' called after the dialog returns, rebuilds the tree and opens that class in one of fourteen
' pooled editor tabs. Profile reads and saves, template update checks, connection tests, runtime
' statistics and help windows share the same project path and profile fields.
Imports NormeLor
Imports System.IO
Imports System.Data.OleDb
Imports System.Text
Imports System.Runtime.InteropServices

Public Class main
 Inherits S10_main

 ''' <summary>
 ''' Path of a class folder that a create or save step has just produced. The menu handlers reset it
 ''' to "" before each dialog, so select_tab opens a class only if something inside that dialog set
 ''' it again.
 ''' </summary>
 Private next_classpath As String = ""
 ''' <summary>
 ''' The editor that open_class last activated or filled. It stays set after the editor's tab is
 ''' closed elsewhere, until open_class replaces it.
 ''' </summary>
 Private current_classeditor As classeditor = Nothing

 ''' <summary>
 ''' Copy of devreadonly taken by read_profile. check_read_only tests this copy, so changing
 ''' devreadonly in the properties dialog has no effect until the profile is read again.
 ''' </summary>
 Public initial_devreadonly As Boolean
 ''' <summary>
 ''' Native entry points. Every string argument is a BSTR made with Marshal.StringToBSTR and freed
 ''' by the caller after the call. The callers in this class read an IntPtr.Zero result as success
 ''' and any other result as a BSTR carrying the error text.
 ''' </summary>
 Private Declare Function S10create_from_database Lib "smaragdwork.exe" (ByVal foldername As IntPtr, ByVal tabname As IntPtr, ByVal assembly As IntPtr, ByVal dbconnection As IntPtr) As IntPtr
 Private Declare Function S10create_all_from_database Lib "smaragdwork.exe" (ByVal project As IntPtr, ByVal prefix As IntPtr, ByVal assembly As IntPtr, ByVal dbconnection As IntPtr) As IntPtr
 Private Declare Function S10create_from_rfc Lib "smaragdwork.exe" (ByVal project As IntPtr, ByVal rfcname As IntPtr, ByVal hull As Boolean, ByVal prefix As IntPtr, ByVal assembly As IntPtr, ByVal rfcconnection As IntPtr, ByVal rfcuser As IntPtr, ByVal rfcpassword As IntPtr, ByVal rfcclient As IntPtr) As IntPtr
 Private Declare Function S10create_from_dd Lib "smaragdwork.exe" (ByVal foldername As IntPtr, ByVal tabname As IntPtr, ByVal hull As Boolean, ByVal prefix As IntPtr, ByVal assembly As IntPtr, ByVal rfcconnection As IntPtr, ByVal rfcuser As IntPtr, ByVal rfcpassword As IntPtr, ByVal rfcclient As IntPtr) As IntPtr
 Private Declare Function S10check_rfc_connection Lib "smaragdwork.exe" (ByVal connectionstring As IntPtr, ByVal client As IntPtr, ByVal user As IntPtr, ByVal password As IntPtr) As IntPtr
 Private Declare Function S10check_source Lib "smaragdwork.exe" (ByVal foldername As IntPtr, ByVal name As IntPtr, ByVal source As IntPtr) As IntPtr
 Private Declare Function S10generate_vb Lib "smaragdwork.exe" (ByVal filename As IntPtr) As IntPtr
 Private Declare Function S10generate_html Lib "smaragdwork.exe" (ByVal filename As IntPtr) As IntPtr
 Private Declare Function S10encrypt_password Lib "smaragdwork.exe" (ByVal password As IntPtr) As IntPtr
 ''' <summary>
 ''' Called with the ObjectId of the selfo slot and the member name "classattributes".
 ''' tableview_create ignores the Boolean result and reads classattributes afterwards.
 ''' </summary>
 Private Declare Function S10getclassattributes Lib "smaragdwork.exe" (rds As IntPtr, foldername As IntPtr, classname As IntPtr, into As IntPtr) As Boolean

''' <summary>
''' build_project_tree compares this value with projectversion and asks for a system update when
''' they differ.
''' </summary>
Sub build_developmentversion()
 developmentversion = "2024.4.1"
End Sub

''' <summary>
''' Runs only while no project is set. It restores the last project from history, registers the
''' fourteen class editors and fourteen HTML views as a fixed tab pool in order, and builds the
''' tree.
''' </summary>
Sub on_init_workspace()
 If project <> "" Then Exit Sub
 ' Takes the most recent history entry. If the history is empty, project stays "" and
 ' build_project_tree returns at once.
 Slot.project.FromHistory(0)
 editors.Add(edit1)
 editors.Add(edit2)
 editors.Add(edit3)
 editors.Add(edit4)
 editors.Add(edit5)
 editors.Add(edit6)
 editors.Add(edit7)
 editors.Add(edit8)
 editors.Add(edit9)
 editors.Add(edit10)
 editors.Add(edit11)
 editors.Add(edit12)
 editors.Add(edit13)
 editors.Add(edit14)
 ' The position in these lists later decides tab ids: open_view names the tab of the n-th view "V"
 ' plus n.
 views.Add(view1)
 views.Add(view2)
 views.Add(view3)
 views.Add(view4)
 views.Add(view5)
 views.Add(view6)
 views.Add(view7)
 views.Add(view8)
 views.Add(view9)
 views.Add(view10)
 views.Add(view11)
 views.Add(view12)
 views.Add(view13)
 views.Add(view14)
 UserSession.InlineDialog = False
 Try
  ' Any ErrorMessageException raised while building the tree is shown as an info message, so the
  ' workspace still opens with a broken or missing project.
  build_project_tree()
 Catch E As ErrorMessageException
  ic.InfoMessageInt(E.msgtext, E.msgexplanation)
 End Try
End Sub

''' <summary>
''' Reloads the profile and rebuilds the tree from the top level of the project folder. Only a
''' subfolder named "classes" becomes a node; other folders and files are ignored. If the folder
''' cannot be read, the PROJECT_NOT_FOUND error ends the method before the version check.
''' </summary>
Sub build_project_tree()
 If project = "" Then Exit Sub
 read_profile()
 ' Clearing first means a failed listing leaves an empty tree, not the previous project's nodes.
 tree.Clear()
 Try
 Dim dir As DirectoryInfo
  Dim f As FileSystemInfo()
  Dim z As Integer
  dir = New DirectoryInfo(project)
  f = dir.GetFileSystemInfos
  For z = 0 To f.Length - 1
   ' Masks the attributes with the Directory flag; a nonzero result counts as true, so this branch
   ' takes folders only.
   If (f(z).Attributes And FileAttributes.Directory) Then
    Select Case f(z).Name
    Case "classes"
     Dim p As treemain
     p = tree.AddNew
     p.nodestatus = 3
     p.objtype = 1
     p.nodelabel = ic.MessageText("TREE_CLASSES")
     p.foldername = f(z).FullName
    End Select
   End If
  Next
 Catch e As Exception
  ic.ErrorMessage("PROJECT_NOT_FOUND")
  Exit Sub
 End Try
 ' The version check runs only after the folder was listed, so a missing project reports just the
 ' not-found error.
 build_projectversion()
 If projectversion <> developmentversion Then
  ic.InfoMessage("UPDATE_REQUIRED", project, projectversion, developmentversion)
 End If
End Sub

''' <summary>
''' Shows a class folder in an editor tab. An editor already holding the same folder is reused;
''' otherwise the first empty editor in the pool is filled. If all fourteen are in use, the
''' CLOSE_EDITOR_TAB error is raised.
''' </summary>
Sub open_class(newfoldername As String)
 Dim e As classeditor
 Dim z As Integer
 newfoldername = newfoldername.Replace("/", "\") ' Mono's tree paths use "/", as in open_view
 For Each e In editors
  If Not e.isEmpty Then
   If e.foldername = newfoldername Then
    ' Together with uicommand, tabid tells the client which tab to bring forward.
    tabid = e.tabid
    uicommand = "activatetab"
    ' The counter changes on every command, so two equal uicommand values in a row still differ
    ' from each other.
    uicommandnumber = uicommandnumber + 1
    current_classeditor = e
    Exit Sub
   End If
  End If
 Next
 ' z counts positions from 1, so filling the third editor yields tab id "C3". The ids stay stable
 ' because the editors list keeps its order.
 z = 0
 For Each e In editors
  z = z + 1
  If e.isEmpty Then
   tabid = "C" + z.ToString
   e.init(newfoldername, tabid)
   ' foldername and source are copied from the editor after init, because init may rewrite the
   ' path it was given.
   foldername = e.foldername
   source = e.source
   uicommand = "newtab"
   uicommandnumber = uicommandnumber + 1
   current_classeditor = e
   Exit Sub
  End If
 Next
 ic.ErrorMessage("CLOSE_EDITOR_TAB")
End Sub

''' <summary>
''' Same reuse-or-fill scheme as open_class, over the views list with "V" tab ids. It also derives
''' the address used to show the file.
''' </summary>
Sub open_view(newfilename As String)
 Dim e As htmlview
 Dim z As Integer
 ' Under Mono the tree's FileSystemInfo.FullName paths use "/"; the lookups below need "\".
 newfilename = newfilename.Replace("/", "\")
 For Each e In views
  If Not e.isEmpty Then
   If e.filename = newfilename Then
    tabid = e.tabid
    uicommand = "activatetab"
    uicommandnumber = uicommandnumber + 1
    Exit Sub
   End If
  End If
 Next
 z = 0
 For Each e In views
  z = z + 1
  If e.isEmpty Then
   tabid = "V" + z.ToString
   e.init(newfilename, tabid)
   Dim p1 As Integer
   Dim p2 As Integer
   Dim p As String
   ' Finds the project folder name just before "\classes\". For
   ' "D:\work\shop\classes\order\a.html", p1 points at "\classes\", p2 is the index after the
   ' backslash before "shop", and p is "shop". The filename must contain "\classes\" after at
   ' least one folder for these substrings to work.
   p1 = e.filename.LastIndexOf("\classes\")
   p2 = e.filename.Substring(0, p1).LastIndexOf("\") + 1
   p = e.filename.Substring(p2, p1 - p2)
   If UserSession.LocalApplication Then
    foldername = e.filename
   Else
    foldername = "http://" + ic.Session.Servername + e.filename.Substring(e.filename.IndexOf("\" + p + "\classes"))
   End If
   source = e.source
   uicommand = "newtab"
   uicommandnumber = uicommandnumber + 1
   Exit Sub
  End If
 Next
 ic.ErrorMessage("CLOSE_VIEW_TAB")
End Sub

''' <summary>
''' Starts the new-project dialog with an empty name and the last used parent folder, falling back
''' to "C:" when history has none.
''' </summary>
Sub menu_project_new()
 newproject = ""
 Slot.newprojectpath.FromHistory(0)
 If newprojectpath = "" Then newprojectpath = "C:"
 ic.Dialog("newproject", "width=380;height=280")
End Sub

''' <summary>
''' Suggests the parent of the current project as the target folder. For project "C:\proj\shop",
''' di.Name is "shop", and the substring length is 12 - 4 - 1 = 7, giving "C:\proj".
''' </summary>
Sub menu_project_copy()
 check_project_is_specified()
 newproject = ""
 Dim di As DirectoryInfo
 di = New DirectoryInfo(project)
 If di.Exists Then
  newprojectpath = project.Substring(0, project.Length - di.Name.Length - 1)
 Else
  Slot.newprojectpath.FromHistory(0)
  If newprojectpath = "" Then newprojectpath = "C:"
 End If
 ic.Dialog("copyproject", "width=580;height=380")
End Sub

''' <summary>
''' Fills the dialog with defaults; the new assembly name starts as the profile's devassembly. When
''' the dialog call returns, select_tab opens the class only if save_new_class set next_classpath.
''' </summary>
Sub menu_class_new()
 check_project_is_specified()
 newclassname = ""
 newassemblyname = devassembly
 next_classpath = ""
 ic.Dialog("newclass", "width=480;height=280")
 select_tab()
End Sub

Sub menu_view_tableview()
 check_project_is_specified()
 load_tableviews()
 ic.Dialog("tableviews", "width=940;height=600")
End Sub

''' <summary>
''' Fills tv with one entry per "*.viewsettings.txt" file found in the s10metadata subfolder of each
''' class folder. A class without s10metadata adds nothing.
''' </summary>
Sub load_tableviews()
 Dim p As String = project + "\classes"
 Dim d As String
 Dim fp As String
 Dim di As DirectoryInfo
 Dim v As tview
 tv.Clear()
 Try
  ' Any exception, for example a missing classes folder, ends the scan silently. tv then holds the
  ' entries found so far, or none.
  For Each d In My.Computer.FileSystem.GetDirectories(p, FileIO.SearchOption.SearchTopLevelOnly, New String() {"*"})
   di = New DirectoryInfo(d + "\s10metadata")
   If di.Exists Then
    For Each fp In My.Computer.FileSystem.GetFiles(d + "\s10metadata", FileIO.SearchOption.SearchTopLevelOnly, "*.viewsettings.txt")
     v = tv.AddNew
     ' Under Mono GetFiles gives "/" paths; build_from_file splits the path at "\".
     v.build_from_file(project, fp.Replace("/", "\"))
    Next
   End If
  Next
 Catch e As Exception
 End Try
End Sub

Sub on_cancel_tableviews()
 ic.ExitDialog()
End Sub

''' <summary>
''' Lists every folder-type attribute with a content class, across all classes, as a selfolder row.
''' The user picks one of these rows to base a new table view on.
''' </summary>
Sub tableview_create()
 Dim s As String = project + "\classes"
 Dim f As String
 Dim c As String
 Dim g As selfolder
 Dim i As IntPtr
 Dim i1 As IntPtr
 Dim i2 As IntPtr
 Dim i3 As IntPtr
 Dim ade As ades
 selfo.Clear()
 Try
  For Each f In My.Computer.FileSystem.GetDirectories(s, FileIO.SearchOption.SearchTopLevelOnly, New String() {"*"})
   ' Under Mono GetDirectories gives "/" paths: the class name follows the last separator of either kind.
   c = f.Substring(f.Replace("/", "\").LastIndexOf("\") + 1)

  i = Slot.selfo.ObjectId
  i1 = System.Runtime.InteropServices.Marshal.StringToBSTR(project)
  i2 = System.Runtime.InteropServices.Marshal.StringToBSTR(c)
  i3 = System.Runtime.InteropServices.Marshal.StringToBSTR("classattributes")
  ' Asks the native side for the attributes of class c. The loop below reads classattributes after
  ' each call, so each pass sees the attributes of the current class.
  S10getclassattributes(i, i1, i2, i3)
  System.Runtime.InteropServices.Marshal.FreeBSTR(i1)
  System.Runtime.InteropServices.Marshal.FreeBSTR(i2)
  System.Runtime.InteropServices.Marshal.FreeBSTR(i3)
  For Each ade In classattributes
   ' Only entries of type "Folder" that name a content class qualify; others cannot serve as the
   ' base of a table view.
   If ade.type = "Folder" Then
    If ade.contentclass <> "" Then
     g = selfo.AddNew
     g.classname = c
     g.folder = ade.name
     g.folderclass = ade.contentclass
    End If
   End If
  Next
  Next
 Catch e As Exception
 End Try
 ' The error is raised after the scan, so a project without such folders never shows the dialog.
 If selfo.Count = 0 Then
  ic.ErrorMessage("NO_FOLDERS_IN_PROJECT", project)
 End If
 ' Clearing the selection lets continue_newviewfromfolder tell whether the user picked a row.
 Slot.sfolder.SetNull()
 ic.Dialog("newviewfromfolder", "width=820;height=560")
 ' Reloading after the dialog makes a view created inside it appear in the table view list.
 load_tableviews()
End Sub

''' <summary>
''' Builds newtview from the chosen folder with fixed defaults: height 380, no css class, and the
''' view name made from the folder name plus ".table" (folder "orders" gives "orders.table"). The
''' slot is then set to null so the next call starts fresh.
''' </summary>
Sub continue_newviewfromfolder()
 If Slot.sfolder.IsNull Then
  ic.ErrorMessage("NO_FOLDER_SELECTED")
 End If
 newtview.projectpath = project
 newtview.classname = sfolder.classname
 newtview.foldername = sfolder.folder
 newtview.folderclass = sfolder.folderclass
 newtview.height = 380
 newtview.cssclass = ""
 newtview.viewname = sfolder.folder + ".table"
 newtview.dialognew()
 Slot.newtview.SetNull()
End Sub

Sub on_cancel_newviewfromfolder()
 ic.ExitDialog()
End Sub

''' <summary>
''' Keeps exactly one highlighted row. It unselects the cells of the previously chosen row, found by
''' reference in selfo, then stores and highlights the new one.
''' </summary>
Sub folder_selected(m As selfolder)
 Dim c As selfolder
 If Not Slot.sfolder.IsNull Then
  For Each c In selfo
   If c Is sfolder Then
    c.ic.SelectAllCells(False)
   End If
  Next
 End If
 sfolder = m
 m.ic.SelectAllCells(True)
End Sub

Sub menu_project_properties()
 check_project_is_specified()
 ic.Dialog("prjproperties", "width=780;height=680")
End Sub

Sub menu_class_create_from_table()
 check_project_is_specified()
 next_classpath = ""
 ic.Dialog("dbcreate")
 select_tab()
End Sub

Sub menu_class_create_from_rfc()
 check_project_is_specified()
 next_classpath = ""
 ic.Dialog("rfccreate")
 select_tab()
End Sub

Sub menu_class_create_from_sap()
 check_project_is_specified()
 next_classpath = ""
 ic.Dialog("ddcreate")
 select_tab()
End Sub

''' <summary>
''' The runtime is addressed by the project's last path segment ("C:\proj\shop" gives "shop"). A
''' result of -1 from SystemSessionInfo means no runtime is active for it.
''' </summary>
Sub menu_runtime_status()
 check_project_is_specified()
 Dim p As String
 Dim rc As Integer
 p = project.Substring(project.LastIndexOf("\") + 1)
 rc = sessions.SystemSessionInfo(p)
 If rc = -1 Then
  ic.ErrorMessage("RUNTIME_NOT_ACTIVE")
 Else
  ic.Dialog("runtimestatus", "width=900")
 End If
End Sub

Sub menu_runtime_log()
 check_project_is_specified()
 display_log()
End Sub

Sub menu_runtime_trace()
 check_project_is_specified()
 Dim p As String
 Dim rc As Integer
 p = project.Substring(project.LastIndexOf("\") + 1)
 rc = sessions.SystemSessionInfo(p)
 If rc = -1 Then
  ic.ErrorMessage("RUNTIME_NOT_ACTIVE")
 Else
  ic.Dialog("trace", "height=400;width=600")
 End If
End Sub

''' <summary>
''' Points the recorder at the project's system name with an empty URL and opens its dialog, titled
''' with the full project path.
''' </summary>
Sub menu_runtime_recorder()
 check_project_is_specified()
 testenv.url = ""
 testenv.systemname = project.Substring(project.LastIndexOf("\") + 1)
 testenv.ic.Dialog("test", "", 1, 1, "%title    " + project, RGB(120, 120, 120), True)
End Sub

''' <summary>
''' Checks the stored source of each class folder through the native side, passing no source text.
''' On failure the error text is split at its first and last "#~#" marker, e.g. "a#~#b#~#c" gives
''' "a", "b" and "c" for the message. The text must contain two markers for the three substrings to
''' be valid.
''' </summary>
Sub menu_tools_check_all()
 check_project_is_specified()
 Dim dir As DirectoryInfo
 Dim f As FileSystemInfo()
 Dim z As Integer
 Dim rfcpointer As IntPtr
 Dim pname As IntPtr
 Dim cname As IntPtr
 Dim errormessage As String
 Dim p1 As Integer
 Dim p2 As Integer
 dir = New DirectoryInfo(project + "\classes")
 f = dir.GetFileSystemInfos
 For z = 0 To f.Length - 1
  If (f(z).Attributes And FileAttributes.Directory) Then
   ' A fresh BSTR pair is made and freed for each class, before the result is examined.
   pname = System.Runtime.InteropServices.Marshal.StringToBSTR(project)
   cname = System.Runtime.InteropServices.Marshal.StringToBSTR(f(z).Name)
   rfcpointer = S10check_source(pname, cname, IntPtr.Zero)
   System.Runtime.InteropServices.Marshal.FreeBSTR(pname)
   System.Runtime.InteropServices.Marshal.FreeBSTR(cname)
   If rfcpointer <> IntPtr.Zero Then
    errormessage = System.Runtime.InteropServices.Marshal.PtrToStringBSTR(rfcpointer)
    p1 = errormessage.IndexOf("#~#")
    p2 = errormessage.LastIndexOf("#~#")
    ic.ErrorMessage("CLASS_SYNTAX_ERROR", f(z).Name, errormessage.Substring(0, p1), errormessage.Substring(p1 + 3, p2 - p1 - 3), errormessage.Substring(p2 + 3))
   End If
  End If
 Next
 ' Shown after the loop finishes, once every class has been checked.
 ic.InfoMessage("PROJECT_SYNTAX_OK", project)
End Sub

''' <summary>
''' Same syntax check as menu_tools_check_all. After it, each class folder has VB and then HTML
''' generated from it. The method stops at the first generation error and leaves the remaining
''' classes untouched.
''' </summary>
Sub menu_tools_gen_all()
 check_project_is_specified()
 Dim dir As DirectoryInfo
 Dim f As FileSystemInfo()
 Dim z As Integer
 Dim rfcpointer As IntPtr
 Dim pname As IntPtr
 Dim cname As IntPtr
 Dim errormessage As String
 Dim p1 As Integer
 Dim p2 As Integer
 dir = New DirectoryInfo(project + "\classes")
 f = dir.GetFileSystemInfos
 For z = 0 To f.Length - 1
  If (f(z).Attributes And FileAttributes.Directory) Then
   pname = System.Runtime.InteropServices.Marshal.StringToBSTR(project)
   cname = System.Runtime.InteropServices.Marshal.StringToBSTR(f(z).Name)
   rfcpointer = S10check_source(pname, cname, IntPtr.Zero)
   System.Runtime.InteropServices.Marshal.FreeBSTR(pname)
   System.Runtime.InteropServices.Marshal.FreeBSTR(cname)
   If rfcpointer <> IntPtr.Zero Then
    errormessage = System.Runtime.InteropServices.Marshal.PtrToStringBSTR(rfcpointer)
    p1 = errormessage.IndexOf("#~#")
    p2 = errormessage.LastIndexOf("#~#")
    ic.ErrorMessage("CLASS_SYNTAX_ERROR", f(z).Name, errormessage.Substring(0, p1), errormessage.Substring(p1 + 3, p2 - p1 - 3), errormessage.Substring(p2 + 3))
   End If
   Dim fn As IntPtr
   fn = System.Runtime.InteropServices.Marshal.StringToBSTR(f(z).FullName)
   rfcpointer = S10generate_vb(fn)
   If rfcpointer <> IntPtr.Zero Then
    ' fn is freed on this early exit; the HTML step below still needs it, so on the normal path it
    ' is freed only after that step.
    System.Runtime.InteropServices.Marshal.FreeBSTR(fn)
    ic.ErrorMessage("CLASS_GENERATE_VB_ERROR", f(z).Name, System.Runtime.InteropServices.Marshal.PtrToStringBSTR(rfcpointer))
    Exit Sub
   End If
   rfcpointer = S10generate_html(fn)
   System.Runtime.InteropServices.Marshal.FreeBSTR(fn)
   If rfcpointer <> IntPtr.Zero Then
    ic.ErrorMessage("CLASS_GENERATE_HTML_ERROR", f(z).Name, System.Runtime.InteropServices.Marshal.PtrToStringBSTR(rfcpointer))
    Exit Sub
   End If
  End If
 Next
 ' Passes f.Length, the number of entries in the classes folder listing.
 ic.InfoMessage("PROJECT_GENERATE_OK", f.Length.ToString)
End Sub

''' <summary>
''' Reads the first line of classes\qualetos10\qualetos10.version.txt in the project. A missing
''' file, a read error or an empty file leaves the built-in default, so such projects compare as
''' current. No project gives "".
''' </summary>
Sub build_projectversion()
 Dim fn As String
 If project = "" Then
  projectversion = ""
  Exit Sub
 End If
 fn = project + "\classes\qualetos10\qualetos10.version.txt"
 projectversion = "2024.4.1"
 Try
  Using reader As StreamReader = New StreamReader(fn)
   projectversion = reader.ReadLine
   reader.Close()
   If projectversion Is Nothing Then
    projectversion = "2024.4.1"
   End If
  End Using
 Catch e As Exception
 End Try
End Sub

Sub build_serverid()
 serverid = ic.ServerId
End Sub

''' <summary>
''' An empty prefix falls back to "SERVER"; with serverid "7" the code becomes "SERVER7".
''' </summary>
Sub build_saptcode()
 If saptcodeprefix = "" Then saptcodeprefix = "SERVER"
 saptcode = saptcodeprefix + serverid
End Sub

Sub menu_tools_system_update()
 check_project_is_specified()
 check_read_only()
 ic.Dialog("systemupdate", "height=680")
End Sub

''' <summary>
''' Exports into the profile's targetpath. The zip is named after the project folder plus the
''' current date, e.g. "shop.delta." + date + ".zip", and starts with an empty file list and
''' comment.
''' </summary>
Sub menu_tools_delta_export()
 check_project_is_specified()
 transport.sourcesystem = project
 transport.targetsystem = targetpath
 transport.zipfilename = project.Substring(project.LastIndexOf("\") + 1) + ".delta." + Date.Now.ToString("yyyy-MM-dd") + ".zip"
 transport.tf.Clear()
 transport.comment = ""
 transport.export()
End Sub

Sub menu_tools_delta_import()
 check_project_is_specified()
 transport.sourcesystem = project
 transport.import()
End Sub

''' <summary>
''' Copies each file listed in vfi from the root's projecttemplate into the project, overwriting.
''' When a copy fails, the target is renamed to a timestamped ".update_rename...tmp" name in its own
''' folder and the copy is retried. The four possible outcomes each get their own message, and the
''' list is rebuilt afterwards so files that are now equal drop out.
''' </summary>
Sub systemupdate()
 Dim renamed As String = ""
 Dim returnerror As String = ""
 Dim filename1 As String
 Dim filename2 As String
 For Each rec As versionfileinfo In vfi
  filename1 = ic.Session().RootPath + "\projecttemplate\" + rec.filename
  filename2 = project + "\" + rec.filename
  Try
   My.Computer.FileSystem.CopyFile(filename1, filename2, True)
  Catch ex As Exception
   Try
    Dim bakname As String = filename2.Substring(filename2.LastIndexOf("\") + 1)
    ' Only the file name is built here, because RenameFile takes a new name, not a path. The parts
    ' are year, month, day, hour, minute and second, joined by dots without zero padding.
    bakname = bakname + ".update_rename." + Date.Now.Year.ToString + "." + Date.Now.Month.ToString + "." + Date.Now.Day.ToString + "." + Date.Now.Hour.ToString + "." + Date.Now.Minute.ToString + "." + Date.Now.Second.ToString + ".tmp"
    My.Computer.FileSystem.RenameFile(filename2, bakname)
    My.Computer.FileSystem.CopyFile(filename1, filename2)
    renamed = renamed + "   " + bakname
   Catch ex2 As Exception
    ' Both the rename and the retried copy sit in this Try, so either failing records the file as
    ' not updated.
    returnerror = returnerror + "<br>" + rec.filename
   End Try
  End Try
 Next
 If renamed = "" And returnerror = "" Then
  ic.InfoMessage("UPDATE_DONE", vfi.Count)
  on_init_systemupdate()
  Exit Sub
 End If
 If returnerror = "" Then
  ic.InfoMessage("UPDATE_DONE_RENAME", renamed)
  on_init_systemupdate()
  Exit Sub
 End If
 If renamed = "" Then
  ic.InfoMessage("UPDATE_DONE_ERROR", returnerror)
  on_init_systemupdate()
  Exit Sub
 End If
 ic.InfoMessage("UPDATE_DONE_ERROR_AND_RENAME", returnerror, renamed)
 on_init_systemupdate()
End Sub

''' <summary>
''' Compares two files. The same path, ignoring case, counts as equal without touching the disk, and
''' two missing files count as equal. Otherwise it compares existence, then length, then every byte.
''' </summary>
Public Shared Function FilesAreEqual(file1 As String, file2 As String) As Boolean
 If String.Compare(file1, file2, True) = 0 Then
  Return True
 End If
 Dim fi1 As FileInfo = New FileInfo(file1)
 Dim fi2 As FileInfo = New FileInfo(file2)
 If Not fi1.Exists Then
  Return Not fi2.Exists
 End If
 If Not fi2.Exists Then
  ' fi1 is known to exist here, so this always returns False.
  Return Not fi1.Exists
 End If
 If fi1.Length <> fi2.Length Then
  Return False
 End If
 Dim f1 As Byte() = My.Computer.FileSystem.ReadAllBytes(file1)
 Dim f2 As Byte() = My.Computer.FileSystem.ReadAllBytes(file2)
 ' Both arrays have the same length, because the lengths were compared above.
 For index As Integer = 0 To f1.Length - 1
  If f1(index) <> f2(index) Then
   Return False
  End If
 Next
 Return True
End Function


''' <summary>
''' Adds a vfi row when a template file relative to the root differs from the project's copy or the
''' copy is missing. Files ending in "template.html" are never offered. A "logon.html" that already
''' exists in the project is kept even when it differs.
''' </summary>
Private Sub check_system_file(name As String)
 If name.EndsWith("template.html") Then Exit Sub
 Dim rec As versionfileinfo
 Dim fn1 As String
 Dim fn2 As String
 Dim fi1 As FileInfo
 Dim fi2 As FileInfo
 fn1 = ic.Session().RootPath + "\projecttemplate\" + name
 fn2 = project + "\" + name
 fi1 = New FileInfo(fn1)
 fi2 = New FileInfo(fn2)
 ' A file missing from the template has nothing to update from.
 If Not fi1.Exists Then Exit Sub
 If fi2.Exists Then
  If FilesAreEqual(fn1, fn2) Then Exit Sub
 End If
 If name.EndsWith("logon.html") Then
  If fi2.Exists Then Exit Sub
 End If
 rec = vfi.AddNew()
 rec.filename = name
 rec.creationdate1 = fi1.LastWriteTime.ToString
 rec.length1 = fi1.Length
 ' A missing project file shows an empty date and a null length, so the list can tell it apart
 ' from a zero-length file.
 If Not fi2.Exists Then
  rec.creationdate2 = ""
  rec.Slot.length2.SetNull()
 Else
  rec.creationdate2 = fi2.LastWriteTime.ToString
  rec.length2 = fi2.Length
 End If
End Sub

''' <summary>
''' Rebuilds the update list from fixed program files plus the files under icons,
''' classes\qualetos10, valuehelp.de and valuehelp.en in the root, then sorts it by file name.
''' </summary>
Sub on_init_systemupdate()
 vfi.Clear()
 check_system_file("programs\smaragd.dll")
 check_system_file("programs\smaragddisp.exe")
 check_system_file("programs\smaragdwork.exe")
 check_system_file("programs\normelor.dll")
 check_system_file("programs\normelor.xml")
 Dim dir As DirectoryInfo
 Dim f As FileSystemInfo()
 Dim pn As Integer
 ' Strips the root and its following backslash: for root "C:\s10" (length 6), pn is 7, and
 ' "C:\s10\icons\a.gif" becomes "icons\a.gif". That is the relative name check_system_file joins
 ' to both roots.
 pn = ic.Session().RootPath.Length + 1
 ' icons is scanned at top level only. classes\qualetos10 and the value-help folders go one
 ' subfolder deep, and nothing deeper.
 dir = New DirectoryInfo(ic.Session().RootPath + "\icons")
 f = dir.GetFileSystemInfos
 For Each g In f
  If (g.Attributes And FileAttributes.Directory) = 0 Then
   check_system_file(g.FullName.Substring(pn))
  End If
 Next
 dir = New DirectoryInfo(ic.Session().RootPath + "\classes\qualetos10")
 f = dir.GetFileSystemInfos
 For Each g In f
  If (g.Attributes And FileAttributes.Directory) = 0 Then
   check_system_file(g.FullName.Substring(pn))
  Else
   Dim dir1 As DirectoryInfo
   Dim f1 As FileSystemInfo()
   dir1 = New DirectoryInfo(g.FullName)
   f1 = dir1.GetFileSystemInfos
   For Each g1 In f1
    If (g1.Attributes And FileAttributes.Directory) = 0 Then
     check_system_file(g1.FullName.Substring(pn))
    End If
   Next
  End If
 Next
 dir = New DirectoryInfo(ic.Session().RootPath + "\valuehelp.de")
 f = dir.GetFileSystemInfos
 For Each g In f
  If (g.Attributes And FileAttributes.Directory) = 0 Then
   check_system_file(g.FullName.Substring(pn))
  Else
   Dim dir1 As DirectoryInfo
   Dim f1 As FileSystemInfo()
   dir1 = New DirectoryInfo(g.FullName)
   f1 = dir1.GetFileSystemInfos
   For Each g1 In f1
    If (g1.Attributes And FileAttributes.Directory) = 0 Then
     check_system_file(g1.FullName.Substring(pn))
    End If
   Next
  End If
 Next
 dir = New DirectoryInfo(ic.Session().RootPath + "\valuehelp.en")
 f = dir.GetFileSystemInfos
 For Each g In f
  If (g.Attributes And FileAttributes.Directory) = 0 Then
   check_system_file(g.FullName.Substring(pn))
  Else
   Dim dir1 As DirectoryInfo
   Dim f1 As FileSystemInfo()
   dir1 = New DirectoryInfo(g.FullName)
   f1 = dir1.GetFileSystemInfos
   For Each g1 In f1
    If (g1.Attributes And FileAttributes.Directory) = 0 Then
     check_system_file(g1.FullName.Substring(pn))
    End If
   Next
  End If
 Next
 vfi.Sort("filename")
End Sub

Sub on_cancel_systemupdate()
 ic.ExitDialog()
End Sub

''' <summary>
''' Creates a class from one database table. It validates the table name and connection, and
''' normalizes the class name to lower case without spaces (" My Table " gives "mytable"). It then
''' has the native side generate the class folder and stores the path in next_classpath, so
''' select_tab opens it.
''' </summary>
Sub create_class_from_table()
 check_read_only()
 If dbtabname = "" Then
  ic.ErrorMessage("NO_TABLE_NAME_SPECIFIED")
  Exit Sub
 End If
 Dim i As String = ""
 i = check_dbconnection(dbconnection)
 If i <> "" Then
  ic.ErrorMessage("CONNECTIONSTRING_WRONG", i)
  Exit Sub
 End If
 If dbclsname = "" Then
  ' With no class name given, the table name is used.
  dbclsname = dbtabname
 End If
 dbclsname = dbclsname.ToLower.Trim.Replace(" ", "")
 check_classname_format(dbclsname)
 foldername = project + "\classes\" + dbclsname
 Dim di As DirectoryInfo
 di = New DirectoryInfo(foldername)
 If di.Exists Then
  ic.ErrorMessage("CLASS_EXISTS_ALREADY", dbclsname, foldername)
 End If
 Dim i1 As IntPtr
 Dim i2 As IntPtr
 Dim i3 As IntPtr
 Dim i4 As IntPtr
 i1 = System.Runtime.InteropServices.Marshal.StringToBSTR(foldername)
 i2 = System.Runtime.InteropServices.Marshal.StringToBSTR(dbtabname)
 i3 = System.Runtime.InteropServices.Marshal.StringToBSTR(devassembly)
 i4 = System.Runtime.InteropServices.Marshal.StringToBSTR(dbconnection)
 Dim rc As IntPtr
 ' dbtabname is passed as entered; only the class name is normalized.
 rc = S10create_from_database(i1, i2, i3, i4)
 System.Runtime.InteropServices.Marshal.FreeBSTR(i1)
 System.Runtime.InteropServices.Marshal.FreeBSTR(i2)
 System.Runtime.InteropServices.Marshal.FreeBSTR(i3)
 System.Runtime.InteropServices.Marshal.FreeBSTR(i4)
 If rc <> IntPtr.Zero Then
  ic.ErrorMessage(System.Runtime.InteropServices.Marshal.PtrToStringBSTR(rc))
  Exit Sub
 End If
 ic.InfoMessage("CLASS_GENERATED_FROM_DB")
 next_classpath = foldername
End Sub

''' <summary>
''' Generates classes for all tables of the main connection, passing dbprefix to the native side. No
''' single class is opened afterwards, so the tree is rebuilt here instead of through
''' next_classpath.
''' </summary>
Sub create_class_from_all_tables()
 check_read_only()
 Dim dbembeddedconnectionstring As String = check_dbconnection(dbconnection)
 If dbembeddedconnectionstring <> "" Then
  ic.ErrorMessage("CONNECTIONSTRING_WRONG", dbembeddedconnectionstring)
  Exit Sub
 End If
 Dim rfcpointer As IntPtr
 Dim ip As IntPtr
 Dim anp As IntPtr
 Dim cp As IntPtr
 ip = System.Runtime.InteropServices.Marshal.StringToBSTR(project)
 anp = System.Runtime.InteropServices.Marshal.StringToBSTR(dbprefix)
 cp = System.Runtime.InteropServices.Marshal.StringToBSTR(devassembly)
 Dim csp As IntPtr
 csp = System.Runtime.InteropServices.Marshal.StringToBSTR(dbconnection)
 rfcpointer = S10create_all_from_database(ip, anp, cp, csp)
 System.Runtime.InteropServices.Marshal.FreeBSTR(ip)
 System.Runtime.InteropServices.Marshal.FreeBSTR(anp)
 System.Runtime.InteropServices.Marshal.FreeBSTR(cp)
 System.Runtime.InteropServices.Marshal.FreeBSTR(csp)
 If rfcpointer <> IntPtr.Zero Then
  ic.ErrorMessage("ERROR_CLASSES_GENERATE_FROM_DB", System.Runtime.InteropServices.Marshal.PtrToStringBSTR(rfcpointer))
  Exit Sub
 End If
 ic.InfoMessage("CLASSES_GENERATED_FROM_DB")
 build_project_tree()
End Sub

''' <summary>
''' Creates a class from an RFC function. The name is passed in upper case, and the class folder is
''' "rfc_" plus the name in lower case, which is where next_classpath points. The connection is
''' tested before anything is generated.
''' </summary>
Sub create_class_from_rfc()
 check_read_only()
 If rfcname = "" Then
  ic.ErrorMessage("NO_RFC_NAME_SPECIFIED")
  Exit Sub
 End If
 rfcname = rfcname.ToUpper
 Dim rfcpointer As IntPtr
 Dim ip As IntPtr
 Dim rp As IntPtr
 Dim anp As IntPtr
 Dim cp As IntPtr
 Dim crp As IntPtr
 Dim cup As IntPtr
 Dim cpp As IntPtr
 Dim clp As IntPtr
 ip = System.Runtime.InteropServices.Marshal.StringToBSTR(project)
 rp = System.Runtime.InteropServices.Marshal.StringToBSTR(rfcname)
 anp = System.Runtime.InteropServices.Marshal.StringToBSTR(rfcprefix)
 cp = System.Runtime.InteropServices.Marshal.StringToBSTR(devassembly)
 crp = System.Runtime.InteropServices.Marshal.StringToBSTR(rfcconnection)
 cup = System.Runtime.InteropServices.Marshal.StringToBSTR(rfcuser)
 ' "~~~~~~~~" is what read_profile puts in rfcpassword. Seeing it means the user did not type a
 ' new password, so the stored value from the profile is sent.
 If rfcpassword <> "~~~~~~~~" Then
  cpp = System.Runtime.InteropServices.Marshal.StringToBSTR(rfcpassword)
 Else
  cpp = System.Runtime.InteropServices.Marshal.StringToBSTR(oldrfcpassword)
 End If
 clp = System.Runtime.InteropServices.Marshal.StringToBSTR(rfcclient)
 rfcpointer = S10check_rfc_connection(crp, clp, cup, cpp)
 If rfcpointer <> IntPtr.Zero Then
  ic.ErrorMessage("RFCCONNECTION_WRONG", System.Runtime.InteropServices.Marshal.PtrToStringBSTR(rfcpointer))
  Exit Sub
 End If
 rfcpointer = S10create_from_rfc(ip, rp, rfchull, anp, cp, crp, cup, cpp, clp)
 System.Runtime.InteropServices.Marshal.FreeBSTR(ip)
 System.Runtime.InteropServices.Marshal.FreeBSTR(rp)
 System.Runtime.InteropServices.Marshal.FreeBSTR(anp)
 System.Runtime.InteropServices.Marshal.FreeBSTR(crp)
 System.Runtime.InteropServices.Marshal.FreeBSTR(cup)
 System.Runtime.InteropServices.Marshal.FreeBSTR(cpp)
 System.Runtime.InteropServices.Marshal.FreeBSTR(clp)
 If rfcpointer <> IntPtr.Zero Then
  ic.ErrorMessage("CLASS_GENERATED_FROM_DD_ERROR", System.Runtime.InteropServices.Marshal.PtrToStringBSTR(rfcpointer))
  Exit Sub
 End If
 ic.InfoMessage("CLASS_GENERATED_FROM_RFC")
 foldername = project + "\classes\rfc_" + rfcname.ToLower
 next_classpath = foldername
End Sub

''' <summary>
''' Like create_class_from_table, but the class is generated through S10create_from_dd with the RFC
''' connection settings. The connection is tested before generation.
''' </summary>
Sub create_class_from_sap()
 check_read_only()
 If ddtabname = "" Then
  ic.ErrorMessage("NO_TABLE_NAME_SPECIFIED")
  Exit Sub
 End If
 If ddclsname = "" Then
  ddclsname = ddtabname
 End If
 ddclsname = ddclsname.ToLower.Trim.Replace(" ", "")
 check_classname_format(ddclsname)
 foldername = project + "\classes\" + ddclsname
 Dim di As DirectoryInfo
 di = New DirectoryInfo(foldername)
 If di.Exists Then
  ic.ErrorMessage("CLASS_EXISTS_ALREADY", ddclsname, foldername)
 End If
 Dim rfcpointer As IntPtr
 Dim ip As IntPtr
 Dim rp As IntPtr
 Dim anp As IntPtr
 Dim cp As IntPtr
 Dim crp As IntPtr
 Dim cup As IntPtr
 Dim cpp As IntPtr
 Dim clp As IntPtr
 ip = System.Runtime.InteropServices.Marshal.StringToBSTR(foldername)
 rp = System.Runtime.InteropServices.Marshal.StringToBSTR(ddtabname)
 anp = System.Runtime.InteropServices.Marshal.StringToBSTR(ddprefix)
 cp = System.Runtime.InteropServices.Marshal.StringToBSTR(devassembly)
 crp = System.Runtime.InteropServices.Marshal.StringToBSTR(rfcconnection)
 cup = System.Runtime.InteropServices.Marshal.StringToBSTR(rfcuser)
 If rfcpassword <> "~~~~~~~~" Then
  cpp = System.Runtime.InteropServices.Marshal.StringToBSTR(rfcpassword)
 Else
  cpp = System.Runtime.InteropServices.Marshal.StringToBSTR(oldrfcpassword)
 End If
 clp = System.Runtime.InteropServices.Marshal.StringToBSTR(rfcclient)
 rfcpointer = S10check_rfc_connection(crp, clp, cup, cpp)
 If rfcpointer <> IntPtr.Zero Then
  ic.ErrorMessage("RFCCONNECTION_WRONG", System.Runtime.InteropServices.Marshal.PtrToStringBSTR(rfcpointer))
  Exit Sub
 End If
 rfcpointer = S10create_from_dd(ip, rp, ddhull, anp, cp, crp, cup, cpp, clp)
 System.Runtime.InteropServices.Marshal.FreeBSTR(ip)
 System.Runtime.InteropServices.Marshal.FreeBSTR(rp)
 System.Runtime.InteropServices.Marshal.FreeBSTR(anp)
 System.Runtime.InteropServices.Marshal.FreeBSTR(crp)
 System.Runtime.InteropServices.Marshal.FreeBSTR(cup)
 System.Runtime.InteropServices.Marshal.FreeBSTR(cpp)
 System.Runtime.InteropServices.Marshal.FreeBSTR(clp)
 If rfcpointer <> IntPtr.Zero Then
  ic.ErrorMessage("CLASS_GENERATED_FROM_DD_ERROR", System.Runtime.InteropServices.Marshal.PtrToStringBSTR(rfcpointer))
  Exit Sub
 End If
 ic.InfoMessage("CLASS_GENERATED_FROM_DD")
 next_classpath = foldername
End Sub

Sub refresh_tree()
 build_project_tree()
End Sub

''' <summary>
''' Returns "" for a usable connection and the exception text otherwise. Strings starting with
''' "provider=methodcall", in any case, are accepted without opening anything; all others are opened
''' through OleDb and closed again.
''' </summary>
Function check_dbconnection(connstring As String) As String
 If connstring.ToLower.StartsWith("provider=methodcall") Then
  Return ""
 End If
 Dim conn As OleDbConnection = New OleDbConnection()
 Try
  conn.ConnectionString = connstring
  conn.Open()
 Catch e As Exception
  Return e.Message
 End Try
 conn.Close()
 Return ""
End Function

''' <summary>
''' Reports an info message when the main connection and every numbered name are empty. Otherwise it
''' tests the main connection if set, then each numbered connection whose name is set. It stops at
''' the first failure and reports success only if all tests pass.
''' </summary>
Sub check_database_connection()
 Dim s As String
 If dbconnection = "" Then
  If dbname1 = "" Then
   If dbname2 = "" Then
    If dbname3 = "" Then
     If dbname4 = "" Then
      If dbname5 = "" Then
       If dbname6 = "" Then
        If dbname7 = "" Then
         ic.InfoMessage("CONNECTIONSTRING_EMPTY")
         Exit Sub
        End If
       End If
      End If
     End If
    End If
   End If
  End If
 End If
 If dbconnection <> "" Then
  s = check_dbconnection(dbconnection)
  If s <> "" Then
   ic.ErrorMessage("CONNECTIONSTRING_WRONG", s)
   Exit Sub
  End If
 End If
 If dbname1 <> "" Then
  s = check_dbconnection(dbconnection1)
  If s <> "" Then
   ic.ErrorMessage("CONNECTIONSTRINGX_WRONG", s, dbname1)
   Exit Sub
  End If
 End If
 If dbname2 <> "" Then
  s = check_dbconnection(dbconnection2)
  If s <> "" Then
   ic.ErrorMessage("CONNECTIONSTRINGX_WRONG", s, dbname2)
   Exit Sub
  End If
 End If
 If dbname3 <> "" Then
  s = check_dbconnection(dbconnection3)
  If s <> "" Then
   ic.ErrorMessage("CONNECTIONSTRINGX_WRONG", s, dbname3)
   Exit Sub
  End If
 End If
 If dbname4 <> "" Then
  s = check_dbconnection(dbconnection4)
  If s <> "" Then
   ic.ErrorMessage("CONNECTIONSTRINGX_WRONG", s, dbname4)
   Exit Sub
  End If
 End If
 If dbname5 <> "" Then
  s = check_dbconnection(dbconnection5)
  If s <> "" Then
   ic.ErrorMessage("CONNECTIONSTRINGX_WRONG", s, dbname5)
   Exit Sub
  End If
 End If
 If dbname6 <> "" Then
  s = check_dbconnection(dbconnection6)
  If s <> "" Then
   ic.ErrorMessage("CONNECTIONSTRINGX_WRONG", s, dbname6)
   Exit Sub
  End If
 End If
 If dbname7 <> "" Then
  s = check_dbconnection(dbconnection7)
  If s <> "" Then
   ic.ErrorMessage("CONNECTIONSTRINGX_WRONG", s, dbname7)
   Exit Sub
  End If
 End If
 ic.InfoMessage("CONNECTIONSTRING_OK")
End Sub

Sub check_rfcconnection()
 Dim i1 As IntPtr
 Dim i2 As IntPtr
 Dim i3 As IntPtr
 Dim i4 As IntPtr
 i1 = System.Runtime.InteropServices.Marshal.StringToBSTR(rfcconnection)
 i2 = System.Runtime.InteropServices.Marshal.StringToBSTR(rfcclient)
 i3 = System.Runtime.InteropServices.Marshal.StringToBSTR(rfcuser)
 If rfcpassword <> "~~~~~~~~" Then
  i4 = System.Runtime.InteropServices.Marshal.StringToBSTR(rfcpassword)
 Else
  i4 = System.Runtime.InteropServices.Marshal.StringToBSTR(oldrfcpassword)
 End If
 Dim rc As IntPtr
 rc = S10check_rfc_connection(i1, i2, i3, i4)
 System.Runtime.InteropServices.Marshal.FreeBSTR(i1)
 System.Runtime.InteropServices.Marshal.FreeBSTR(i2)
 System.Runtime.InteropServices.Marshal.FreeBSTR(i3)
 System.Runtime.InteropServices.Marshal.FreeBSTR(i4)
 If rc <> IntPtr.Zero Then
  ic.ErrorMessage("RFCCONNECTION_WRONG", System.Runtime.InteropServices.Marshal.PtrToStringBSTR(rc))
  Exit Sub
 End If
 ic.InfoMessage("RFCCONNECTION_OK")
End Sub

''' <summary>
''' Refreshes the session info for the project's runtime and reports an error when none is active.
''' </summary>
Sub get_system_info()
 Dim p As String
 Dim rc As Integer
 p = project.Substring(project.LastIndexOf("\") + 1)
 rc = sessions.SystemSessionInfo(p)
 If rc = -1 Then
  ic.ErrorMessage("RUNTIME_NOT_ACTIVE")
  Exit Sub
 End If
End Sub

''' <summary>
''' Resets the runtime's event counters. It is blocked for read-only projects, and -1 means no
''' runtime is active.
''' </summary>
Sub reset_system_info()
 check_read_only()
 Dim p As String
 Dim rc As Integer
 p = project.Substring(project.LastIndexOf("\") + 1)
 rc = sessions.SystemResetCounter(p)
 If rc = -1 Then
  ic.ErrorMessage("RUNTIME_NOT_ACTIVE")
  Exit Sub
 End If
 ic.InfoMessage("EVENT_LOG_RESET")
End Sub

Sub shutdown_system()
 check_read_only()
 Dim p As String
 Dim rc As Integer
 p = project.Substring(project.LastIndexOf("\") + 1)
 ' Sessions are cancelled only if the confirmation popup returns "yes"; any other answer leaves
 ' the runtime alone.
 If ic.Popup("confirm_shutdown", "width=600,height=400") = "yes" Then
  rc = sessions.SystemCancelSessions(p)
  If rc = -1 Then
   ic.ErrorMessage("RUNTIME_NOT_ACTIVE")
   Exit Sub
  End If
 Else
  Exit Sub
 End If
End Sub

''' <summary>
''' Sums traffic, runtime, memory and step counts over all sessions. Memory is averaged per session,
''' traffic and runtime per step, and each average stays 0 when its divisor is 0. For two sessions
''' holding 10 MB and 30 MB, the total is 40 and the average 20, after the MB conversion below.
''' </summary>
Sub get_stats()
 Dim rec As sessionstatus
 stat_inbytes = 0.0
 stat_outbytes = 0.0
 stat_avginbytes = 0.0
 stat_avgoutbytes = 0.0
 stat_runtime = 0.0
 stat_avgruntime = 0.0
 stat_steps = 0
 stat_totalmemory = 0.0
 stat_avgmemory = 0.0
 stat_sessioncount = sessions.Count
 For Each rec In sessions
  stat_inbytes = stat_inbytes + rec.inbytes
  stat_outbytes = stat_outbytes + rec.outbytes
  stat_runtime = stat_runtime + rec.runtime
  stat_totalmemory = stat_totalmemory + rec.privatememory
  stat_steps = stat_steps + rec.stepcount
 Next
 If sessions.Count > 0 Then
  stat_avgmemory = stat_totalmemory / sessions.Count
 End If
 If stat_steps > 0 Then
  stat_avginbytes = stat_inbytes / stat_steps
  stat_avgoutbytes = stat_outbytes / stat_steps
  stat_avgruntime = stat_runtime / stat_steps
 End If
 ' Memory is shown in MB and traffic in KB; runtime keeps its original unit. E.g. 4096 input bytes
 ' over 2 steps gives an average of 2048 bytes, shown as 2.
 stat_avgmemory = stat_avgmemory / 1024 / 1024
 stat_totalmemory = stat_totalmemory / 1024 / 1024
 stat_inbytes = stat_inbytes / 1024
 stat_outbytes = stat_outbytes / 1024
 stat_avginbytes = stat_avginbytes / 1024
 stat_avgoutbytes = stat_avgoutbytes / 1024
End Sub

''' <summary>
''' Loads the project's profile into the fields edited by the properties dialog. The stored password
''' stays in oldrfcpassword, while the field shown to the user gets the "~~~~~~~~" mask.
''' </summary>
Sub read_profile()
 prof.read(project)
 startscreen = prof.getparameter("startscreen")
 logonexitclass = prof.getparameter("logonexitclass")
 dateformat = prof.getparameter("dateformat")
 decimalseparator = prof.getparameter("decimalseparator")
 language = prof.getparameter("language")
 usercatalog = prof.getparameter("usercatalog")
 lockpath = prof.getparameter("lockpath")
 userpath = prof.getparameter("userpath")
 targetpath = prof.getparameter("targetpath")
 ' The "0" prefix makes a missing value read as 0 rather than empty, e.g. "" gives "0" and "15"
 ' gives "015", which is 15 as a number.
 dbcachesizekb = "0" + prof.getparameter("dbcachesizekb")
 timeoutminutes = "0" + prof.getparameter("timeoutminutes")
 dbconnection = prof.getparameter("database")
 dbname1 = prof.getparameter("dbname1")
 dbname2 = prof.getparameter("dbname2")
 dbname3 = prof.getparameter("dbname3")
 dbname4 = prof.getparameter("dbname4")
 dbname5 = prof.getparameter("dbname5")
 dbname6 = prof.getparameter("dbname6")
 dbname7 = prof.getparameter("dbname7")
 dbconnection1 = prof.getparameter("dbconnection1")
 dbconnection2 = prof.getparameter("dbconnection2")
 dbconnection3 = prof.getparameter("dbconnection3")
 dbconnection4 = prof.getparameter("dbconnection4")
 dbconnection5 = prof.getparameter("dbconnection5")
 dbconnection6 = prof.getparameter("dbconnection6")
 dbconnection7 = prof.getparameter("dbconnection7")
 dbowner1 = prof.getparameter("dbowner1")
 dbowner2 = prof.getparameter("dbowner2")
 dbowner3 = prof.getparameter("dbowner3")
 dbowner4 = prof.getparameter("dbowner4")
 dbowner5 = prof.getparameter("dbowner5")
 dbowner6 = prof.getparameter("dbowner6")
 dbowner7 = prof.getparameter("dbowner7")
 ' Each update flag is true only for the exact stored text "yes".
 dbupdate1 = prof.getparameter("dbupdate1".ToLower) = "yes"
 dbupdate2 = prof.getparameter("dbupdate2".ToLower) = "yes"
 dbupdate3 = prof.getparameter("dbupdate3".ToLower) = "yes"
 dbupdate4 = prof.getparameter("dbupdate4".ToLower) = "yes"
 dbupdate5 = prof.getparameter("dbupdate5".ToLower) = "yes"
 dbupdate6 = prof.getparameter("dbupdate6".ToLower) = "yes"
 dbupdate7 = prof.getparameter("dbupdate7".ToLower) = "yes"
 rfcconnection = prof.getparameter("saprfcconnect")
 rfcuser = prof.getparameter("sapuser")
 oldrfcpassword = prof.getparameter("sappassword")
 rfcpassword = "~~~~~~~~"
 rfcclient = prof.getparameter("sapclient")
 sapuserlogon = prof.getparameter("sapuserlogon").ToLower = "yes"
 saptcodeprefix = prof.getparameter("saptcodeprefix")
 devlanguages = prof.getparameter("devlanguages")
 devassembly = prof.getparameter("devassembly")
 devreadonly = prof.getparameter("devreadonly").ToLower = "yes"
 initial_devreadonly = devreadonly
End Sub

''' <summary>
''' Writes all profile fields back and saves, reporting the result. It is blocked for read-only
''' projects. prof.save returns "" on success and error text otherwise.
''' </summary>
Sub save_profile()
 Dim rc As String
 check_read_only()
 prof.setparameter("startscreen", startscreen)
 prof.setparameter("logonexitclass", logonexitclass)
 prof.setparameter("startscreen", startscreen)
 prof.setparameter("dateformat", dateformat)
 prof.setparameter("decimalseparator", decimalseparator)
 prof.setparameter("language", language)
 prof.setparameter("usercatalog", usercatalog)
 prof.setparameter("lockpath", lockpath)
 prof.setparameter("userpath", userpath)
 prof.setparameter("targetpath", targetpath)
 prof.setparameter("dbcachesizekb", dbcachesizekb.ToString)
 prof.setparameter("timeoutminutes", timeoutminutes.ToString)
 prof.setparameter("database", dbconnection)
 prof.setparameter("dbname1", dbname1)
 prof.setparameter("dbname2", dbname2)
 prof.setparameter("dbname3", dbname3)
 prof.setparameter("dbname4", dbname4)
 prof.setparameter("dbname5", dbname5)
 prof.setparameter("dbname6", dbname6)
 prof.setparameter("dbname7", dbname7)
 prof.setparameter("dbconnection1", dbconnection1)
 prof.setparameter("dbconnection2", dbconnection2)
 prof.setparameter("dbconnection3", dbconnection3)
 prof.setparameter("dbconnection4", dbconnection4)
 prof.setparameter("dbconnection5", dbconnection5)
 prof.setparameter("dbconnection6", dbconnection6)
 prof.setparameter("dbconnection7", dbconnection7)
 prof.setparameter("dbowner1", dbowner1)
 prof.setparameter("dbowner2", dbowner2)
 prof.setparameter("dbowner3", dbowner3)
 prof.setparameter("dbowner4", dbowner4)
 prof.setparameter("dbowner5", dbowner5)
 prof.setparameter("dbowner6", dbowner6)
 prof.setparameter("dbowner7", dbowner7)
 If dbupdate1 Then prof.setparameter("dbupdate1", "yes") Else prof.setparameter("dbupdate1", "")
 If dbupdate2 Then prof.setparameter("dbupdate2", "yes") Else prof.setparameter("dbupdate2", "")
 If dbupdate3 Then prof.setparameter("dbupdate3", "yes") Else prof.setparameter("dbupdate3", "")
 If dbupdate4 Then prof.setparameter("dbupdate4", "yes") Else prof.setparameter("dbupdate4", "")
 If dbupdate5 Then prof.setparameter("dbupdate5", "yes") Else prof.setparameter("dbupdate5", "")
 If dbupdate6 Then prof.setparameter("dbupdate6", "yes") Else prof.setparameter("dbupdate6", "")
 If dbupdate7 Then prof.setparameter("dbupdate7", "yes") Else prof.setparameter("dbupdate7", "")
 prof.setparameter("saprfcconnect", rfcconnection)
 prof.setparameter("sapuser", rfcuser)
 ' A changed password is passed through ppp before storing. An untouched mask writes the stored
 ' value back unchanged, so the value is never processed twice.
 If rfcpassword <> "~~~~~~~~" Then
  prof.setparameter("sappassword", ppp(rfcpassword))
 Else
  prof.setparameter("sappassword", oldrfcpassword)
 End If
 prof.setparameter("sapclient", rfcclient)
 If sapuserlogon Then prof.setparameter("sapuserlogon", "yes") Else prof.setparameter("sapuserlogon", "")
 prof.setparameter("saptcodeprefix", saptcodeprefix)
 prof.setparameter("devlanguages", devlanguages)
 prof.setparameter("devassembly", devassembly)
 ' devreadonly is written as "no" rather than "" when false; read_profile treats both as false.
 If devreadonly Then prof.setparameter("devreadonly", "yes") Else prof.setparameter("devreadonly", "no")
 rc = prof.save
 If rc = "" Then
  ic.InfoMessage("PROFILE_SAVE_OK")
  Exit Sub
 End If
 ic.ErrorMessage("PROFILE_SAVE_ERROR", rc)
End Sub

''' <summary>
''' Validates a new project name: it is lowered, must start with a letter and may contain only
''' lower-case letters and digits, with no underscore unlike class names. The target folder must not
''' exist yet.
''' </summary>
Sub check_new_project()
 Dim dir As DirectoryInfo
 Dim fn As String
 newproject = newproject.ToLower
 If Not newproject.Substring(0, 1) Like "[a-z]" Then
  ic.ErrorMessage("PROJECTNAME_CHAR1_INVALID", newproject, newproject.Substring(0, 1))
 End If
 For i = 0 To newproject.Length - 1
  If Not newproject.Substring(i, 1) Like "[0-9a-z]" Then
   ic.ErrorMessage("PROJECTNAME_INVALID", newproject, newproject.Substring(i, 1))
  End If
 Next
 fn = newprojectpath + "\" + newproject
 dir = New DirectoryInfo(fn)
 If dir.Exists Then
  ic.ErrorMessage("PROJECTPATH_EXISTS_ALREADY", fn)
 End If
End Sub

''' <summary>
''' Same format rule as other class names, plus a check that the class folder does not exist in the
''' current project.
''' </summary>
Sub check_newclassname()
 check_classname_format(newclassname)
 Dim fn As String
 Dim di As DirectoryInfo
 fn = project + "\classes\" + newclassname
 di = New DirectoryInfo(fn)
 If di.Exists Then
  ic.ErrorMessage("CLASS_EXISTS_ALREADY", newclassname, fn)
 End If
End Sub

''' <summary>
''' Assembly names follow the class-name rule: a letter first, then letters, digits or underscores.
''' The field itself is stored lowered.
''' </summary>
Sub check_newassemblyname()
 newassemblyname = newassemblyname.ToLower
 If Not newassemblyname.Substring(0, 1) Like "[a-z]" Then
  ic.ErrorMessage("ASSEMBLYNAME_CHAR1_INVALID", newassemblyname, newassemblyname.Substring(0, 1))
 End If
 For i = 0 To newassemblyname.Length - 1
  If Not (newassemblyname.Substring(i, 1) Like "[0-9a-z]" Or newassemblyname.Substring(i, 1) = "_") Then
   ic.ErrorMessage("ASSEMBLYNAME_INVALID", newassemblyname, newassemblyname.Substring(i, 1))
  End If
 Next
End Sub

Sub check_devassembly()
 devassembly = devassembly.ToLower
 If Not devassembly.Substring(0, 1) Like "[a-z]" Then
  ic.ErrorMessage("ASSEMBLYNAME_CHAR1_INVALID", devassembly, devassembly.Substring(0, 1))
 End If
 For i = 0 To devassembly.Length - 1
  If Not (devassembly.Substring(i, 1) Like "[0-9a-z]" Or devassembly.Substring(i, 1) = "_") Then
   ic.ErrorMessage("ASSEMBLYNAME_INVALID", devassembly, devassembly.Substring(i, 1))
  End If
 Next
End Sub

''' <summary>
''' Lowers a local copy only; callers that need the lowered name, such as create_class_from_table,
''' lower it themselves first.
''' </summary>
Sub check_classname_format(name As String)
 name = name.ToLower
 If Not name.Substring(0, 1) Like "[a-z]" Then
  ic.ErrorMessage("CLASSNAME_CHAR1_INVALID", name, name.Substring(0, 1))
 End If
 For i = 0 To name.Length - 1
  If Not (name.Substring(i, 1) Like "[0-9a-z]" Or name.Substring(i, 1) = "_") Then
   ic.ErrorMessage("CLASSNAME_INVALID", name, name.Substring(i, 1))
  End If
 Next
End Sub

Sub exit_new_project()
 Slot.newproject.SetNull()
 Slot.newprojectpath.SetNull()
 ic.ExitDialog()
End Sub

''' <summary>
''' Creates the project folder, makes it current and records it in history, then copies the root's
''' projecttemplate into it. It reads the template's profile, overrides the defaults listed below,
''' saves the profile, and creates a first class named after the project with the same assembly
''' name.
''' </summary>
Sub save_new_project()
 Dim fn1 As String
 Dim dir As DirectoryInfo
 Dim dirp As String
 fn1 = newprojectpath + "\" + newproject
 dir = New DirectoryInfo(fn1)
 If dir.Exists Then
  ic.ErrorMessage("PROJECTPATH_EXISTS_ALREADY", fn1)
 End If
 Try
  dir.Create()
 Catch e As Exception
  ic.ErrorMessage("PATH_NOT_CREATED", fn1, e.Message)
 End Try
 project = fn1
 Slot.project.ToHistory
 Try
  dirp = ic.Session.RootPath
  My.Computer.FileSystem.CopyDirectory(dirp + "\projecttemplate", project, True)
 Catch e As Exception
  ic.ErrorMessage("PROJECT_SAVE_ERROR", project, e.Message)
 End Try
 ' Reading first keeps template settings that are not overridden below; it also resets
 ' initial_devreadonly, which save_profile checks next.
 read_profile()
 dateformat = "d.m.y"
 decimalseparator = ","
 language = ic.Session.Language
 usercatalog = "programs\usercatalog.txt"
 startscreen = newproject + ".menu"
 dbcachesizekb = 4000
 devassembly = newproject
 timeoutminutes = 60
 lockpath = project + "\sessions\locks"
 userpath = project + "\users"
 devlanguages = language
 save_profile()
 ' generate_empty_class uses the project set above, so this creates
 ' classes\<name>\<name>.class.txt inside the new project.
 generate_empty_class(newproject, newproject)
 build_project_tree()
 ic.InfoMessage("PROJECT_SAVE_OK")
End Sub

''' <summary>
''' Copies the whole current project into the new folder and switches to the copy. The profile is
''' copied unchanged, and build_project_tree reloads it from the new location.
''' </summary>
Sub copy_project()
 Dim fn1 As String
 Dim dir As DirectoryInfo
 fn1 = newprojectpath + "\" + newproject
 dir = New DirectoryInfo(fn1)
 If dir.Exists Then
  ic.ErrorMessage("PROJECTPATH_EXISTS_ALREADY", fn1)
 End If
 Try
  dir.Create()
 Catch e As Exception
  ic.ErrorMessage("PATH_NOT_CREATED", fn1, e.Message)
 End Try
 Try
  Dim dirp As String
  dirp = ic.Session.RootPath
  My.Computer.FileSystem.CopyDirectory(project, fn1, True)
 Catch e As Exception
  ic.ErrorMessage("PROJECT_SAVE_ERROR", fn1, e.Message)
 End Try
 project = fn1
 Slot.project.ToHistory
 build_project_tree()
 ic.InfoMessage("PROJECT_SAVE_OK", project, fn1)
End Sub

''' <summary>
''' Blocked for read-only projects. It creates the class chosen in the new-class dialog and leaves
''' its path for select_tab to open.
''' </summary>
Sub save_new_class()
 Dim fn1 As String
 check_read_only()
 fn1 = generate_empty_class(newclassname, newassemblyname)
 ic.InfoMessage("CLASS_SAVE_OK", newclassname, fn1)
 next_classpath = fn1
End Sub

''' <summary>
''' Creates classes\&lt;name&gt; in the current project with a minimal &lt;name&gt;.class.txt. For
''' name "order" and assembly "shop", the file holds class order assembly="shop", an empty line,
''' endclass and an empty line. It returns the folder path, not the file path.
''' </summary>
Function generate_empty_class(name As String, assembly As String) As String
 Dim fn1 As String
 Dim fn2 As String
 Dim dir As DirectoryInfo
 Dim sw As StringBuilder
 fn1 = project + "\classes\" + name
 dir = New DirectoryInfo(fn1)
 If dir.Exists Then
  ic.ErrorMessage("CLASS_EXISTS_ALREADY", name, fn1)
 End If
 Try
  dir.Create()
 Catch e As Exception
  ic.ErrorMessage("PATH_NOT_CREATED", fn1, e.Message)
 End Try
 fn2 = fn1 + "\" + name + ".class.txt"
 sw = New StringBuilder(4000)
 If assembly = "" Then
  sw.AppendLine("class " + name)
 Else
  ' ChrW(34) puts the assembly name in double quotes.
  sw.AppendLine("class " + name + " assembly=" + ChrW(34) + assembly + ChrW(34))
 End If
 sw.AppendLine("")
 sw.AppendLine("endclass")
 sw.AppendLine("")
 Try
  My.Computer.FileSystem.WriteAllText(fn2, sw.ToString, False)
 Catch e As Exception
  ic.ErrorMessage("CLASS_SAVE_ERROR", name, e.Message)
 End Try
 Return fn1
End Function

Sub exit_new_class()
 Slot.newclassname.SetNull()
 Slot.newassemblyname.SetNull()
 ic.ExitDialog()
End Sub

''' <summary>
''' Rebuilding first makes the new class visible in the tree before its editor tab opens.
''' </summary>
Sub select_tab()
 If next_classpath <> "" Then
  build_project_tree()
  open_class(next_classpath)
 End If
End Sub

''' <summary>
''' Has no Exit of its own; callers go on after it, so it stops them only through what
''' ic.ErrorMessage does.
''' </summary>
Sub check_read_only()
 If initial_devreadonly Then
  ic.ErrorMessage("PROJECT_IS_READONLY", project)
 End If
End Sub

''' <summary>
''' Same pattern as check_read_only, for an empty project path.
''' </summary>
Sub check_project_is_specified()
 If project = "" Then
  ic.ErrorMessage("PROJECT_NOT_SPECIFIED")
 End If
End Sub

 ''' <summary>
 ''' A result below 1 means the runtime log holds no entries, so no dialog is shown.
 ''' </summary>
 Sub display_log()
  Dim p1 As String
  Dim rc1 As Integer
  p1 = project.Substring(project.LastIndexOf("\") + 1)
  rc1 = log.SystemLog(p1)
  If rc1 < 1 Then
   ic.ErrorMessage("NO_LOG_ENTRY")
  Else
   ic.Dialog("elog", "height=740;width=940")
  End If
 End Sub

 ''' <summary>
 ''' Passes the three trace flags and the project's folder name to the session's trace settings.
 ''' </summary>
 Sub trace_set_options()
  Dim ns As String
  ns = project.Substring(project.LastIndexOf("\") + 1)
  ic.Session.Trace(trace_sql, trace_application, trace_user, ns)
  ic.InfoMessage("TRACE_OPTIONS_SET")
 End Sub

 ''' <summary>
 ''' Help files live in a folder per session language, e.g. "help.en\" plus the file name, and open
 ''' in the shared "s10help" window.
 ''' </summary>
 Sub start_help(filename As String)
  Dim n As String
  n = "help." + ic.Session.Language + "\" + filename
  ic.OpenWindow(n, "s10help", "toolbar=no,menubar=no,location=no,status=no,resizable=yes,scrollbars=yes")
 End Sub

 ''' <summary>
 ''' Opens the class editor's keyword page s10doc_cl.&lt;name&gt;.html for the session language in
 ''' its own named window.
 ''' </summary>
 Sub start_help_cl(name As String)
  Dim n As String
  n = "classes\classeditor\views." + ic.Session.Language + "\help\s10doc_cl." + name + ".html"
  ic.OpenWindow(n, "s10help_cl", "toolbar=no,menubar=no,location=no,status=no,resizable=yes,scrollbars=yes")
 End Sub

 ''' <summary>
 ''' An empty window name leaves the choice of window to the client, so each document may open
 ''' separately.
 ''' </summary>
 Sub start_help_pdf(filename As String)
  Dim n As String
  n = "help." + ic.Session.Language + "\" + filename
  ic.OpenWindow(n, "", "toolbar=no,menubar=no,location=no,status=no,resizable=yes,scrollbars=yes")
 End Sub

 ''' <summary>
 ''' Each menu_help_ handler below maps one class-language keyword to its help page.
 ''' </summary>
 Sub menu_help_binary()
  start_help_cl("binary")
 End Sub

 Sub menu_help_boolean()
  start_help_cl("boolean")
 End Sub

 Sub menu_help_class()
  start_help_cl("class")
 End Sub

 Sub menu_help_date()
  start_help_cl("date")
 End Sub

 Sub menu_help_decimal()
  start_help_cl("decimal")
 End Sub

 Sub menu_help_double()
  start_help_cl("double")
 End Sub

 Sub menu_help_endclass()
  start_help_cl("endclass")
 End Sub

 Sub menu_help_folder()
  start_help_cl("folder")
 End Sub

 Sub menu_help_integer()
  start_help_cl("integer")
 End Sub

 Sub menu_help_item()
  start_help_cl("item")
 End Sub

 Sub menu_help_menu()
  start_help_cl("menu")
 End Sub

 Sub menu_help_method()
  start_help_cl("method")
 End Sub

 Sub menu_help_object()
  start_help_cl("object")
 End Sub

 Sub menu_help_string()
  start_help_cl("string")
 End Sub

 ''' <summary>
 ''' The workshop entries open PDF documents from the language help folder.
 ''' </summary>
 Sub menu_help_workshop00()
  start_help_pdf("s10overview.pdf")
 End Sub

 Sub menu_help_workshop01()
  start_help_pdf("s10workshop01.pdf")
 End Sub

 Sub menu_help_workshop02()
  start_help_pdf("s10workshop02.pdf")
 End Sub

 Sub menu_help_workshop03()
  start_help_pdf("s10workshop03.pdf")
 End Sub

 Sub menu_help_workshop04()
  start_help_pdf("s10workshop04.pdf")
 End Sub

 Sub menu_help_workshop05()
  start_help_pdf("s10workshop05.pdf")
 End Sub

 Sub menu_help_about()
  ic.Popup("about", "width=400,height=240")
 End Sub

 ''' <summary>
 ''' Processes a password for storage. Values shorter than two characters, or already starting with
 ''' "~~", come back unchanged, so a stored value is never processed twice. Otherwise the text goes
 ''' through S10encrypt_password three times: the second and third passes prefix the previous result
 ''' with a two-letter string. The final result is marked with "~~".
 ''' </summary>
 Function ppp(password As String) As String
  Dim res As String
  Dim i1 As IntPtr
  Dim i2 As IntPtr
  res = password
  If res.Length < 2 Then
   Return res
  End If
  If res.Substring(0, 2) = "~~" Then
   Return res
  End If
  i1 = System.Runtime.InteropServices.Marshal.StringToBSTR(res)
  i2 = S10encrypt_password(i1)
  res = System.Runtime.InteropServices.Marshal.PtrToStringBSTR(i2)
  System.Runtime.InteropServices.Marshal.FreeBSTR(i1)
  i1 = System.Runtime.InteropServices.Marshal.StringToBSTR("ge" + res)
  i2 = S10encrypt_password(i1)
  res = System.Runtime.InteropServices.Marshal.PtrToStringBSTR(i2)
  System.Runtime.InteropServices.Marshal.FreeBSTR(i1)
  i1 = System.Runtime.InteropServices.Marshal.StringToBSTR("rd" + res)
  i2 = S10encrypt_password(i1)
  res = System.Runtime.InteropServices.Marshal.PtrToStringBSTR(i2)
  System.Runtime.InteropServices.Marshal.FreeBSTR(i1)
  Return "~~" + res
 End Function

 Sub search_project()
  Dim p As String
  ' The folder dialog starts at the drive root taken from the first three characters of
  ' Serverpath, e.g. "D:\".
  p = shfolder.select_folder_dialog(ic.Session.Serverpath.Substring(0, 3))
  If p <> "" Then
   ' SetUserInput takes the path as if the user had typed it; cancelling (an empty result) leaves
   ' the project unchanged.
   Slot.project.SetUserInput(p)
   build_project_tree()
  End If
 End Sub

 ''' <summary>
 ''' Grants the workspace start screen and the administrator and superuser roles only when the user
 ''' name, ignoring case, and the password both match the fixed values. Every other input raises
 ''' NOT_AUTHORIZED.
 ''' </summary>
 Sub logon()
  If ic.Session.User.ToLower = "administrator" Then
   If ic.Session.Password = "s10" Then
    With ic.Session
     .Startscreen = "main.workspace"
     .Roles = "administrator,superuser"
    End With
   Else
    ic.ErrorMessage("NOT_AUTHORIZED")
   End If
  Else
   ic.ErrorMessage("NOT_AUTHORIZED")
  End If
 End Sub

 ''' <summary>
 ''' Ends the current session.
 ''' </summary>
 Sub exit_logoff()
  ic.Session.Logoff()
 End Sub

End Class
