Public Class treemain
    Inherits S10_treemain


    ''' <summary>
    ''' Node types: 1 is the classes folder, 2 a class, 20 a views folder, 200 a file and 201 a
    ''' missing texts file. Other types get no children.
    ''' </summary>
    Public Sub build_subtree()
        'Build subtree of the selected tree node

        'If subtree is not empty, then do nothing
        If nodetree.Count > 0 Then Return

        Dim dir As System.IO.DirectoryInfo
        Dim fsi As System.IO.FileSystemInfo()
        Dim i As Integer

        Select Case objtype
            Case 1 'directory containing the class subdirectories.
                dir = New System.IO.DirectoryInfo(foldername)
                ' Nodes follow the enumeration order of GetFileSystemInfos, which is not sorted
                ' here.
                fsi = dir.GetFileSystemInfos()

                Dim nodef As treemain

                For i = 0 To fsi.Length - 1
                    If (fsi(i).Attributes And System.IO.FileAttributes.Directory) = 0 Then Continue For
                    If fsi(i).Name.ToLower = "qualetos10" Then Continue For

                    nodef = CType(nodetree.AddNew, treemain)
                    nodef.nodestatus = 1
                    nodef.objtype = 2
                    nodef.nodeactive = True
                    nodef.nodelabel = fsi(i).Name
                    nodef.foldername = fsi(i).FullName
                    nodef.nodeicon = "../images/treeitem_gray.gif"
                Next
            Case 2 'class directory; add a node for each views subdirectory
                dir = New System.IO.DirectoryInfo(foldername)
                fsi = dir.GetFileSystemInfos()

                Dim nodef As treemain

                For i = 0 To fsi.Length - 1
                    If (fsi(i).Attributes And System.IO.FileAttributes.Directory) = 0 Then Continue For
                    'Only views subdirectories
                    If Not fsi(i).Name.ToLower.StartsWith("views.") Then Continue For

                    nodef = CType(nodetree.AddNew, treemain)
                    nodef.nodestatus = 1
                    nodef.objtype = 20
                    nodef.nodeactive = False
                    nodef.nodelabel = fsi(i).Name
                    nodef.foldername = fsi(i).FullName
                Next

            Case 20 'a views directory; add a node for each html file
                dir = New System.IO.DirectoryInfo(foldername)
                fsi = dir.GetFileSystemInfos()

                Dim nodef As treemain
                Dim texts_name As String = ""
                Dim texts_path As String = ""

                For i = 0 To fsi.Length - 1
                    'Not for directories but get the texts.txt file if it exists
                    If ((fsi(i).Attributes And System.IO.FileAttributes.Directory) = 0 AndAlso fsi(i).Name.ToLower.EndsWith("texts.txt")) Then
                        ' When several files end in texts.txt, the last one listed wins, and only
                        ' one texts node is added.
                        texts_name = fsi(i).Name
                        texts_path = fsi(i).FullName
                    End If

                    'Otherwise, only html files
                    If ((fsi(i).Attributes And System.IO.FileAttributes.Directory) = 0 AndAlso fsi(i).Name.ToLower.EndsWith(".html")) Then
                        nodef = CType(nodetree.AddNew, treemain)
                        nodef.nodestatus = 0
                        nodef.objtype = 200
                        nodef.nodeactive = True
                        nodef.nodelabel = fsi(i).Name
                        nodef.foldername = fsi(i).FullName
                        nodef.nodeicon = "../images/treeitem_green.gif"
                    End If
                Next

                ' The texts node is added after the loop, so it always follows the html nodes.
                If texts_name <> "" Then

                    nodef = CType(nodetree.AddNew, treemain)
                    nodef.nodestatus = 0
                    nodef.objtype = 200
                    nodef.nodeactive = True
                    nodef.nodelabel = texts_name
                    nodef.foldername = texts_path
                    nodef.nodeicon = "../images/treeitem_letter.gif"

                Else
                    'If there is no texts.txt file, then we add a virtual one that may be created.
                    Dim class_name As String = foldername.Substring(foldername.LastIndexOf("classes") + 8)
                    ' Example: "C:\app\classes\orders\views.web" gives "orders\views.web" after
                    ' skipping "classes" plus one separator, then "orders". The path must contain
                    ' a separator and "views" after the class name, or Substring gets a negative
                    ' length and throws.
                    class_name = class_name.Substring(0, class_name.IndexOf(IO.Path.DirectorySeparatorChar & "views"))

                    nodef = CType(nodetree.AddNew, treemain)
                    nodef.nodestatus = 0
                    nodef.objtype = 201
                    nodef.nodeactive = True
                    nodef.nodelabel = class_name & ".texts.txt"
                    ' The placeholder path points inside the views folder, next to the html files.
                    nodef.foldername = foldername & "\" & class_name & ".texts.txt"
                    nodef.nodeicon = "../images/treeitem_lettergrey.gif"

                End If

        End Select
    End Sub

    ''' <summary>
    ''' Types 1 and 20 do nothing on click.
    ''' </summary>
    Public Sub on_click()
        Select Case objtype
            Case 2 'open the class view
                Dim ptc As main
                ptc = CType(ic.ParentApplication(), main)
                ptc.open_class(foldername)
            Case 200 'open the view content
                Dim ptc As main
                ptc = CType(ic.ParentApplication(), main)
                ptc.open_view(foldername)
            Case 201 'create a class specific dictionary
                Dim content As String = "// Class specific text elements. Example:" & vbCrLf & "// text UPDATE_DONE ""Document saved""" & vbCrLf
                ' Append mode keeps any existing content and adds the sample at the end, so a
                ' second click adds it again.
                My.Computer.FileSystem.WriteAllText(foldername, content, True)
                Dim ptc As main
                ptc = CType(ic.ParentApplication(), main)
                ptc.open_view(foldername)
        End Select
    End Sub
End Class
