' Manages saved table views of a class's folder data. Each view is stored as one
' semicolon-separated line in s10metadata\<view>.viewsettings.txt: view-level keys (F, C, L, H, v)
' come first, then one key group per column, each ending in "@". build_from_file reads that line
' to draw a preview of the column headings. read_tableview rebuilds the selat column list from
' class attributes loaded through smaragdwork.exe, then marks the columns named in the file. The
' dialog handlers keep arrat as the marked columns in position order, and create_tableview writes
' the line back and asks the native library to generate the HTML table.
Option Explicit On

Imports System.IO

Public Class tview
    Inherits S10_tview

    ''' <summary>
    ''' Every string is passed as a BSTR pointer that create_tableview allocates before the call and
    ''' frees after it; the returned pointer is not read.
    ''' </summary>
    Private Declare Function S10generate_html_table Lib "smaragdwork.exe" (ByVal folderpath As IntPtr, ByVal genclassname As IntPtr, ByVal viewname As IntPtr, ByVal cssclass As IntPtr, ByVal s10object As IntPtr, ByVal colselection As IntPtr) As IntPtr
    ''' <summary>
    ''' read_tableview passes the name "classattributes" as the last argument and iterates the
    ''' classattributes collection right after this call.
    ''' </summary>
    Private Declare Function S10getclassattributes Lib "smaragdwork.exe" (ByVal rds As IntPtr, ByVal folderpath As IntPtr, ByVal classname As IntPtr, ByVal into As IntPtr) As Boolean

    ''' <summary>
    ''' Takes the full path of a settings file. classname is the folder two levels above the file,
    ''' and viewname is the file name without the 17-character ".viewsettings.txt" suffix. For
    ''' example, "P\classes\order\s10metadata\big.viewsettings.txt" gives classname "order" and
    ''' viewname "big".
    ''' </summary>
    Public Sub build_from_file(project As String, filename As String)
        Dim ext As String = ".viewsettings.txt"
        mark = False
        projectpath = project
        classname = filename.Substring(0, filename.LastIndexOf("\"))
        classname = classname.Substring(0, classname.LastIndexOf("\"))
        classname = classname.Substring(classname.LastIndexOf("\") + 1)
        viewname = filename.Substring(filename.LastIndexOf("\") + 1)
        viewname = viewname.Substring(0, viewname.Length - ext.Length)
        Dim file As String = ""
        Using sr As New StreamReader(filename)
            ' Only the first line is read, because create_tableview writes the whole view as a
            ' single line.
            file = sr.ReadLine()
            sr.Close()
            ' One selat object is reused for every column, so a key that a later column group
            ' omits keeps the value from the previous column.
            Dim selat As New selattribute()
            preview = "<div style='width:850;'>"
            Dim x As Integer = 0
            Dim arr() = file.Split(";")
            Dim ele As String
            For Each ele In arr
                ' "@" closes a column group. Columns are drawn only while the running width x is
                ' below 850, and the column that reaches the limit is clipped: with x=800 and
                ' width 100, the width becomes 50, x becomes 850, and all later columns are
                ' skipped.
                If ele = "@" And x < 850 Then
                    If selat.width + x > 850 Then
                        selat.width = 850 - x
                    End If
                    x = x + selat.width
                    preview = preview + "<input type='text' class='tabcolhead" + headcolor + "' style=' "
                    ' Numeric column types get right-aligned headings.
                    If selat.ftype = "Decimal" Or selat.ftype = "Integer" Or selat.ftype = "Double" Then
                        preview = preview + " text-align:right;"
                    End If
                    preview = preview + "width:" + selat.width.ToString + ";cursor:auto;' value='" + selat.heading + "'>"
                Else
                    ' Entries shorter than two characters are ignored, apart from "@". Prefixes
                    ' not listed here, such as the m=, u=, l= and A= keys written by
                    ' create_tableview, fall through without effect.
                    If ele.Length > 1 Then
                        Select Case ele.Substring(0, 2)
                            Case "v="
                                ' Sets the colour suffix of the tabcolhead CSS class.
                                ' create_tableview writes v= before any column group, so every
                                ' heading picks it up.
                                headcolor = ele.Substring(2)
                            Case "F="
                                foldername = ele.Substring(2)
                            Case "C="
                                folderclass = ele.Substring(2)
                            Case "L="
                                cssclass = ele.Substring(2)
                            Case "H="
                                height = ele.Substring(2)
                            Case "f="
                                selat.fname = ele.Substring(2)
                            Case "p="
                                selat.position = ele.Substring(2)
                            Case "i="
                                selat.input = (ele.Substring(2) = "True")
                            Case "a="
                                selat.active = (ele.Substring(2) = "True")
                            Case "s="
                                selat.sort = (ele.Substring(2) = "True")
                            Case "w="
                                ' The text is converted implicitly to the width value.
                                selat.width = ele.Substring(2)
                            Case "t="
                                selat.ftype = ele.Substring(2)
                            Case "h="
                                selat.heading = ele.Substring(2)
                        End Select
                    End If
                End If
            Next
        End Using
        preview = preview + "</div>"
    End Sub

    Public Sub build_shorttext()
        shorttext = classname + "." + viewname
    End Sub

    ''' <summary>
    ''' Returns True only when the settings file has a non-empty first line. A missing or unreadable
    ''' file gives False, and selat then keeps the defaults derived from the class attributes.
    ''' </summary>
    Private Function read_tableview() As Boolean
        Dim attr As selattribute
        ' The object id of the bound slot is passed to the native call as its first argument.
        Dim tvobjectid As IntPtr = Me.Slot().selat.ObjectId
        Dim project As IntPtr = Runtime.InteropServices.Marshal.StringToBSTR(projectpath)
        Dim folderclass1 As IntPtr = Runtime.InteropServices.Marshal.StringToBSTR(folderclass)
        Dim into As IntPtr = Runtime.InteropServices.Marshal.StringToBSTR("classattributes")
        S10getclassattributes(tvobjectid, project, folderclass1, into)
        Runtime.InteropServices.Marshal.FreeBSTR(project)
        Runtime.InteropServices.Marshal.FreeBSTR(folderclass1)
        Runtime.InteropServices.Marshal.FreeBSTR(into)
        ' Clearing selat and headcolor first stops columns or colours from a previously read view
        ' from carrying over.
        selat.Clear()
        headcolor = ""
        For Each ades As ades In classattributes
            ' Folder and Object attributes are never offered as columns.
            If ades.type <> "Folder" AndAlso ades.type <> "Object" Then
                attr = selat.AddNew()
                attr.tview = Me
                attr.fname = ades.name
                attr.label = ades.label
                attr.heading = ades.heading
                attr.ftype = ades.type
                attr.maxsize = ades.maxsize
                attr.input = False
                attr.active = False
                attr.sort = True
                attr.uppercase = ades.uppercase
                attr.lowercase = ades.lowercase
                ' Width is maxsize*14, capped at 100, with 100 when maxsize is 0. For example,
                ' maxsize 5 gives 70 and maxsize 20 gives 100. The Select below then overrides
                ' this with 50 for numeric and Boolean columns and 80 for Date.
                If ades.maxsize > 0 Then
                    attr.width = ades.maxsize * 14
                Else
                    attr.width = 100
                End If
                If attr.width > 100 Then
                    attr.width = 100
                End If
                Select Case attr.ftype
                    Case "Integer", "Decimal", "Double", "Boolean"
                        attr.width = 50
                    Case "Date"
                        attr.width = 80
                End Select
            End If
        Next
        Dim file As String = ""
        ' The path uses the same layout that build_from_file takes apart.
        Dim filename As String = projectpath + "\classes\" + classname + "\s10metadata\" + viewname + ".viewsettings.txt"
        Try
            Using sr As New StreamReader(filename)
                file = sr.ReadLine()
                sr.Close()
                ' cur is the column matched by the latest f= entry. The p, i, a, s, w and h keys
                ' that follow apply only while cur is set, so keys belonging to a field no longer
                ' among the class attributes are dropped.
                Dim cur As selattribute = Nothing
                Dim arr() = file.Split(";")
                Dim ele As String
                For Each ele In arr
                    If ele.Length > 1 Then
                        Select Case ele.Substring(0, 2)
                            Case "v="
                                headcolor = ele.Substring(2)
                            Case "F="
                                foldername = ele.Substring(2)
                            Case "C="
                                folderclass = ele.Substring(2)
                            Case "L="
                                cssclass = ele.Substring(2)
                            Case "H="
                                height = ele.Substring(2)
                            Case "f="
                                ' On a match, Exit Select leaves both the loop and the Select with
                                ' cur pointing at the column and skips the reset below. Without a
                                ' match, cur is set to Nothing.
                                For Each cur In selat
                                    If cur.fname = ele.Substring(2) Then
                                        cur.mark = True
                                        cur.Slot().fname.BackgroundColor = RGB(255, 180, 90)
                                        Exit Select
                                    End If
                                Next
                                cur = Nothing
                            Case "p="
                                If Not cur Is Nothing Then
                                    cur.position = ele.Substring(2)
                                End If
                            Case "i="
                                If Not cur Is Nothing Then
                                    cur.input = (ele.Substring(2) = "True")
                                End If
                            Case "a="
                                If Not cur Is Nothing Then
                                    cur.active = (ele.Substring(2) = "True")
                                End If
                            Case "s="
                                If Not cur Is Nothing Then
                                    cur.sort = (ele.Substring(2) = "True")
                                End If
                            ' A saved width replaces the computed one. t= is not handled here, so
                            ' ftype stays as the class attributes give it.
                            Case "w="
                                If Not cur Is Nothing Then
                                    cur.width = ele.Substring(2)
                                End If
                            Case "h="
                                If Not cur Is Nothing Then
                                    cur.heading = ele.Substring(2)
                                End If
                        End Select
                    End If
                Next
            End Using
        Catch ex As Exception
        End Try
        Return (file <> "")
    End Function

    ''' <summary>
    ''' The action parameter becomes the heading colour suffix, and the preview is rebuilt with it.
    ''' </summary>
    Sub setheadcolor()
        headcolor = ic.ActionParameter()
        on_enter_edittabview()
    End Sub

    Sub on_init_edittabview()
        on_enter_edittabview()
    End Sub

    ''' <summary>
    ''' Rebuilds arrat from the marked columns sorted by position, renumbers them in steps of 10,
    ''' and rebuilds the preview. For example, positions 5, 40 and 0 become 20, 30 and 10. Unlike
    ''' build_from_file, this preview has no 850 width cap and no wrapping div.
    ''' </summary>
    Sub on_enter_edittabview()
        arrat.Clear()
        Dim attr As selattribute
        For Each attr In selat
            If attr.mark Then
                arrat.Add(attr)
            End If
        Next
        arrat.Sort("position")
        Dim pos As Integer = 10
        preview = ""
        For Each attr In arrat
            attr.position = pos
            pos = pos + 10
            preview = preview + "<input type='text' class='tabcolhead" + headcolor + "' style=' "
            If attr.ftype = "Decimal" Or attr.ftype = "Integer" Or attr.ftype = "Double" Then
                preview = preview + " text-align:right;"
            End If
            preview = preview + "width:" + attr.width.ToString + ";' value='" + attr.heading + "'>"
        Next
    End Sub

    ''' <summary>
    ''' Builds the settings line from the view keys and from arrat. A column group looks like
    ''' "f=amount;p=10;i=False;a=False;s=True;w=50;m=0;u=False;l=False;h=Amount;t=Decimal;@;".
    ''' Booleans are written as "True"/"False", the text the readers compare against.
    ''' </summary>
    Sub create_tableview()
        Dim filename As String
        Dim folderpath As String = projectpath + "\classes\" + classname
        Dim colselection As String = "A=tableview1;F=" + foldername + ";C=" + folderclass + ";L=" + cssclass + ";H=" + height.ToString + ";v=" + headcolor + ";"
        For Each attr As selattribute In arrat
            ' Columns whose width is zero or negative are left out of the file.
            If attr.width > 0 Then
                Dim ele As String = "f=" + attr.fname + ";p=" + attr.position.ToString + ";i=" + attr.input.ToString + ";a=" + attr.active.ToString + ";s=" + attr.sort.ToString
                ele = ele + ";w=" + attr.width.ToString + ";m=" + attr.maxsize.ToString + ";u=" + attr.uppercase.ToString + ";l=" + attr.lowercase.ToString
                ' Semicolons in a heading are turned into commas because ";" separates entries in
                ' the line.
                ele = ele + ";h=" + attr.heading.Replace(";", ",") + ";t=" + attr.ftype + ";@;"
                colselection = colselection + ele
            End If
        Next
        ' ";@;" appears only when at least one column group was added.
        If Not colselection.Contains(";@;") Then
            ic.ErrorMessage("VIEW_NO_FIELD_SELECTION")
        End If
        filename = folderpath + "\s10metadata"
        Try
            Dim dir As New DirectoryInfo(filename)
            If Not dir.Exists Then
                dir.Create()
            End If
            filename = filename + "\" + viewname + ".viewsettings.txt"
            ' Overwrites any existing settings file for this view.
            My.Computer.FileSystem.WriteAllText(filename, colselection, False)
        Catch ex As Exception
            ic.ErrorMessage("VIEW_FILE_ERROR", filename, ex.Message)
        End Try
        ' The arguments follow the declared parameter order: class folder, folderclass, viewname,
        ' cssclass, foldername, and the settings line.
        Dim folderpath1 As IntPtr = Runtime.InteropServices.Marshal.StringToBSTR(folderpath)
        Dim folderclass1 As IntPtr = Runtime.InteropServices.Marshal.StringToBSTR(folderclass)
        Dim viewname1 As IntPtr = Runtime.InteropServices.Marshal.StringToBSTR(viewname)
        Dim cssclass1 As IntPtr = Runtime.InteropServices.Marshal.StringToBSTR(cssclass)
        Dim foldername1 As IntPtr = Runtime.InteropServices.Marshal.StringToBSTR(foldername)
        Dim colselection1 As IntPtr = Runtime.InteropServices.Marshal.StringToBSTR(colselection)
        S10generate_html_table(folderpath1, folderclass1, viewname1, cssclass1, foldername1, colselection1)
        Runtime.InteropServices.Marshal.FreeBSTR(folderpath1)
        Runtime.InteropServices.Marshal.FreeBSTR(folderclass1)
        Runtime.InteropServices.Marshal.FreeBSTR(viewname1)
        Runtime.InteropServices.Marshal.FreeBSTR(cssclass1)
        Runtime.InteropServices.Marshal.FreeBSTR(foldername1)
        Runtime.InteropServices.Marshal.FreeBSTR(colselection1)
    End Sub

    ''' <summary>
    ''' on_enter_edittabview runs first so that arrat and the renumbered positions are current
    ''' before the file is written.
    ''' </summary>
    Sub generate_edittabview()
        on_enter_edittabview()
        create_tableview()
        ic.InfoMessage("VIEW_CREATED", classname + "." + viewname + ".html")
    End Sub

    ''' <summary>
    ''' mark is copied into mark2 before the selection dialog opens so that
    ''' on_cancel_edittabviewselect can restore it. Afterwards arrat is rebuilt from the new marks.
    ''' </summary>
    Sub select_edittabview()
        For Each attr As selattribute In selat
            attr.mark2 = attr.mark
        Next
        ic.Dialog("edittabviewselect")
        on_enter_edittabview()
    End Sub

    Sub on_cancel_edittabview()
        ic.ExitDialog()
    End Sub

    Sub on_back_edittabviewselect()
        ic.ExitDialog()
    End Sub

    ''' <summary>
    ''' Each column whose mark changed during the dialog gets its snapshot back. Restored marked
    ''' columns turn orange; restored unmarked ones turn grey and drop to position 0.
    ''' </summary>
    Sub on_cancel_edittabviewselect()
        For Each attr As selattribute In selat
            If attr.mark <> attr.mark2 Then
                attr.mark = attr.mark2
                If attr.mark Then
                    attr.Slot().fname.BackgroundColor = RGB(255, 180, 90)
                Else
                    attr.Slot().fname.BackgroundColor = RGB(250, 248, 248)
                    attr.position = 0
                End If
            End If
        Next
        ic.ExitDialog()
    End Sub

    ''' <summary>
    ''' Loads the view into selat before the edit dialog opens, then refreshes the view list in the
    ''' parent main application once the dialog returns.
    ''' </summary>
    Sub on_doubleclick()
        read_tableview()
        ic.Dialog("edittabview", "width=800;height=560")
        Dim maintv As main = ic.ParentApplication
        maintv.load_tableviews()
    End Sub

    Sub dialognew()
        ic.Dialog("newviewfromfolder2")
    End Sub

    Sub continue_newviewfromfolder2()
        ic.NextScreen("newviewfromfolder3")
    End Sub

    ''' <summary>
    ''' A True result means a non-empty settings file already exists under this viewname.
    ''' </summary>
    Sub on_init_newviewfromfolder3()
        If read_tableview() Then
            ic.InfoMessage("VIEW_EXISTS_ALREADY")
        End If
    End Sub

    ''' <summary>
    ''' If no columns are marked, the error message is raised before moving on to the edit screen.
    ''' </summary>
    Sub continue_newviewfromfolder3()
        arrat.Clear()
        Dim attr As selattribute
        For Each attr In selat
            If attr.mark Then
                arrat.Add(attr)
            End If
        Next
        If arrat.Count = 0 Then
            ic.ErrorMessage("VIEW_NO_FIELD_SELECTED")
        End If
        on_enter_edittabview()
        ic.NextScreen("edittabview")
    End Sub

    ''' <summary>
    ''' The name is lowercased first. The first character must be a letter, and each character must
    ''' be a letter, digit, "_" or ".". For example, "Sales_2.b" passes, while "2x" fails on its
    ''' first character. Each offending character raises its own message.
    ''' </summary>
    Sub check_viewname_format(name As String)
        name = name.ToLower()
        If Not name.Substring(0, 1) Like "[a-z]" Then
            ic.ErrorMessage("VIEWNAME_CHAR1_INVALID", name, name.Substring(0, 1))
        End If
        For x As Integer = 0 To name.Length - 1
            If Not name.Substring(x, 1) Like "[0-9a-z]" AndAlso name.Substring(x, 1) <> "_" AndAlso name.Substring(x, 1) <> "." Then
                ic.ErrorMessage("VIEWNAME_INVALID", name, name.Substring(x, 1))
            End If
        Next
    End Sub

    Sub check_viewname()
        check_viewname_format(viewname)
    End Sub

    ''' <summary>
    ''' Beyond the format check, the name is rejected if an HTML file for it already exists in the
    ''' current session language's views folder.
    ''' </summary>
    Sub check_newviewname()
        check_viewname_format(newviewname)
        Dim filename As String = projectpath + "\classes\" + classname + "\views." + ic.Session().Language + "\" + classname + "." + newviewname + ".html"
        Dim file As New FileInfo(filename)
        If file.Exists Then
            ic.ErrorMessage("VIEW_COPY_EXISTS_ALREADY")
        End If
    End Sub

    Sub on_cancel_newviewfromfolder2()
        ic.ExitDialog()
    End Sub

    Sub on_cancel_newviewfromfolder3()
        ic.NextScreen("newviewfromfolder2")
    End Sub

    ''' <summary>
    ''' Proposes a copy name. If the part after the last dot is a plain integer, it is incremented;
    ''' otherwise ".2" is appended. For example, "list.3" becomes "list.4" and "list" becomes
    ''' "list.2". With "list.x", CInt throws, the exception is caught, and the name stays
    ''' "list.x.2". With "list.03", "3" differs from "03", so the result is "list.03.2".
    ''' </summary>
    Sub tv_copy()
        read_tableview()
        newviewname = viewname + ".2"
        Try
            Dim ix As Integer = viewname.LastIndexOf(".")
            If ix >= 0 Then
                Dim extx = viewname.Substring(ix + 1)
                If extx <> "" AndAlso extx = CInt(extx).ToString Then
                    newviewname = viewname.Substring(0, ix + 1) + (CInt(extx) + 1).ToString
                End If
            End If
        Catch ex As Exception
        End Try
        ic.Dialog("newviewfromfolder4", "width=820;height=560")
        Dim maintv As main = ic.ParentApplication
        maintv.load_tableviews()
    End Sub

    Sub on_cancel_newviewfromfolder4()
        ic.ExitDialog()
    End Sub

    ''' <summary>
    ''' Switching viewname to the new name makes the next create_tableview write new files; the
    ''' source view's files are left as they are.
    ''' </summary>
    Sub continue_newviewfromfolder4()
        viewname = newviewname
        on_enter_edittabview()
        ic.NextScreen("edittabview")
    End Sub

    ''' <summary>
    ''' delete_view clears viewname, so an empty viewname after the dialog means the view was
    ''' deleted. Cancelling leaves viewname set, and no message is shown.
    ''' </summary>
    Sub tv_delete()
        Dim cname As String = viewname
        ic.Dialog("deleteview", "width=600;height=200")
        If viewname = "" Then
            Dim maintv As main = ic.ParentApplication
            maintv.load_tableviews()
            ic.InfoMessage("VIEW_DELETED", cname)
        End If
    End Sub

    Sub on_cancel_deleteview()
        ic.ExitDialog()
    End Sub

    ''' <summary>
    ''' Deletes the .html, .head.html and .body.html files for the current session language, plus
    ''' the settings file. Each file is deleted only if it exists.
    ''' </summary>
    Sub delete_view()
        Dim filename As String = projectpath + "\classes\" + classname + "\views." + ic.Session().Language + "\" + classname + "." + viewname + ".html"
        Dim file As New FileInfo(filename)
        If file.Exists Then
            file.Delete()
        End If
        filename = projectpath + "\classes\" + classname + "\views." + ic.Session().Language + "\" + classname + "." + viewname + ".head.html"
        file = New FileInfo(filename)
        If file.Exists Then
            file.Delete()
        End If
        filename = projectpath + "\classes\" + classname + "\views." + ic.Session().Language + "\" + classname + "." + viewname + ".body.html"
        file = New FileInfo(filename)
        If file.Exists Then
            file.Delete()
        End If
        filename = projectpath + "\classes\" + classname + "\s10metadata\" + viewname + ".viewsettings.txt"
        file = New FileInfo(filename)
        If file.Exists Then
            file.Delete()
        End If
        viewname = ""
        ic.ExitDialog()
    End Sub
End Class
