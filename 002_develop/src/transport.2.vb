Option Strict Off

Imports System
Imports System.IO
Imports System.Text
Imports System.IO.Packaging

Public Class transport
    Inherits S10_transport

    Sub New()
    End Sub

    ''' <summary>
    ''' Only opens the 900 by 700 export dialog; the comparing and packing are done in do_compare
    ''' and do_export.
    ''' </summary>
    Sub export()
        ic.Dialog("export_parameters", "", 900, 700, "", -1, False)
    End Sub

    ''' <summary>
    ''' Clears the previous list, zip name and comment, and fills the zip dropdown from
    ''' sourcesystem\import before the dialog opens. An empty dropdown is reported as
    ''' NO_IMPORT_FILES.
    ''' </summary>
    Sub import()
        tf.clear
        zipfilename = ""
        comment = ""
        build_dropdown_zipfilename()
        If dropdown_zipfilename = "" Then
            ic.ErrorMessage("NO_IMPORT_FILES")
        End If
        ic.Dialog("import_parameters", "", 900, 700, "", -1, False)
    End Sub

    ''' <summary>
    ''' Walks path1 recursively against its mirror path2 and adds one tf entry for each differing
    ''' file. The first pass takes path1 files that differ from path2 or are missing there. The
    ''' second pass takes files that exist only in path2, as deletions. The second pass does not
    ''' descend, and recursion follows only path1 folders, so files in a folder that exists only
    ''' under path2 are never listed.
    ''' </summary>
    Sub compare_directories(path1 As String, path2 As String)
        ' The leading backslash means only a final folder with exactly this name is skipped:
        ' ...\sessions is skipped, but ...\oldsessions is not. Only path1 is checked.
        If path1.EndsWith("\sessions", StringComparison.OrdinalIgnoreCase) Then
            Return
        End If
        If path1.EndsWith("\users", StringComparison.OrdinalIgnoreCase) Then
            Return
        End If
        If path1.EndsWith("\locks", StringComparison.OrdinalIgnoreCase) Then
            Return
        End If
        If path1.EndsWith("\rfccache", StringComparison.OrdinalIgnoreCase) Then
            Return
        End If
        If path1.EndsWith("\import", StringComparison.OrdinalIgnoreCase) Then
            Return
        End If
        If devobjects = False Then
            If path1.EndsWith("\debug", StringComparison.OrdinalIgnoreCase) Then
                Return
            End If
            If path1.EndsWith("\release", StringComparison.OrdinalIgnoreCase) Then
                Return
            End If
            If path1.EndsWith("\obj", StringComparison.OrdinalIgnoreCase) Then
                Return
            End If
            If path1.EndsWith("\recorder", StringComparison.OrdinalIgnoreCase) Then
                Return
            End If
        End If

        Dim di1 As New DirectoryInfo(path1)
        Dim di2 As DirectoryInfo
        Dim fsis() As FileSystemInfo
        Dim subpath1 As String
        Dim subpath2 As String
        Dim fi1 As FileInfo
        Dim fi2 As FileInfo
        Dim i As Integer
        Dim compare As Boolean
        Dim ci As filecompareinfo

        fsis = di1.GetFileSystemInfos()
        For i = 0 To fsis.Length - 1
            subpath1 = path1 + "\" + fsis(i).Name
            subpath2 = path2 + "\" + fsis(i).Name
            ' Under Option Strict Off, a nonzero masked attribute counts as True, which marks the
            ' entry as a folder.
            If (fsis(i).Attributes And FileAttributes.Directory) Then
                compare_directories(subpath1, subpath2)
            Else
                compare = True
                ' Settings and license files are never carried over, and neither is
                ' [Content_Types].xml, the content-type file that System.IO.Packaging writes into
                ' each package.
                If subpath1.EndsWith("programs\s10.ini", StringComparison.OrdinalIgnoreCase) Then
                    compare = False
                End If
                If subpath1.EndsWith("[content_types].xml", StringComparison.OrdinalIgnoreCase) Then
                    compare = False
                End If
                If subpath1.EndsWith("programs\s10license.txt", StringComparison.OrdinalIgnoreCase) Then
                    compare = False
                End If
                ' Without devobjects, source and project files (.vb, .vbproj, .sln, .suo, .pdb and
                ' template.html) are left out.
                If devobjects = False Then
                    If subpath1.EndsWith("template.html", StringComparison.OrdinalIgnoreCase) Then
                        compare = False
                    End If
                    If subpath1.EndsWith(".vb", StringComparison.OrdinalIgnoreCase) Then
                        compare = False
                    End If
                    If subpath1.EndsWith(".pdb", StringComparison.OrdinalIgnoreCase) Then
                        compare = False
                    End If
                    If subpath1.EndsWith(".suo", StringComparison.OrdinalIgnoreCase) Then
                        compare = False
                    End If
                    If subpath1.EndsWith(".vbproj", StringComparison.OrdinalIgnoreCase) Then
                        compare = False
                    End If
                    If subpath1.EndsWith(".sln", StringComparison.OrdinalIgnoreCase) Then
                        compare = False
                    End If
                End If
                If compare Then
                    fi1 = New FileInfo(subpath1)
                    fi2 = New FileInfo(subpath2)
                    If fi1.Exists Then
                        ' Only files that main.FilesAreEqual reports as different are listed. A
                        ' listed file with no path2 counterpart is shown in green as newfile, with
                        ' no target length.
                        If main.FilesAreEqual(subpath1, subpath2) = False Then
                            ci = tf.AddNew
                            ' The stored name is relative to sourcesystem and keeps its leading
                            ' separator: with sourcesystem C:\a, C:\a\programs\x.dll becomes
                            ' \programs\x.dll. This works because do_compare starts the walk at
                            ' sourcesystem, and later code rebuilds full paths as sourcesystem +
                            ' filename.
                            ci.filename = subpath1.Substring(sourcesystem.Length)
                            ci.creationdate1 = fi1.LastWriteTime.ToString
                            ci.length1 = fi1.Length
                            ci.delfile = False
                            If fi2.Exists = False Then
                                ci.creationdate2 = ""
                                ci.slot().length2.SetNull()
                                ci.newfile = True
                                ci.slot().filename.Color = RGB(0, 150, 0)
                            Else
                                ci.creationdate2 = fi2.LastWriteTime.ToString
                                ci.length2 = fi2.Length
                                ci.newfile = False
                            End If
                        End If
                    End If
                End If
            End If
        Next i

        ' When path2 is missing, every path1 file has already been listed as new and there is
        ' nothing to delete.
        di2 = New DirectoryInfo(path2)
        If di2.Exists = False Then
            Return
        End If
        fsis = di2.GetFileSystemInfos()
        For i = 0 To fsis.Length - 1
            subpath1 = path1 + "\" + fsis(i).Name
            ' Both paths use the same entry name, so the relative name below is built from the
            ' path1 side even though the file exists only in path2.
            subpath2 = path2 + "\" + fsis(i).Name
            If (fsis(i).Attributes And FileAttributes.Directory) Then
            Else
                fi1 = New FileInfo(subpath1)
                fi2 = New FileInfo(subpath2)
                compare = True
                If subpath1.EndsWith("programs\s10.ini", StringComparison.OrdinalIgnoreCase) Then
                    compare = False
                End If
                If subpath1.EndsWith("programs\s10license.txt", StringComparison.OrdinalIgnoreCase) Then
                    compare = False
                End If
                If subpath1.EndsWith("[content_types].xml", StringComparison.OrdinalIgnoreCase) Then
                    compare = False
                End If
                If devobjects = False Then
                    If subpath1.EndsWith("template.html", StringComparison.OrdinalIgnoreCase) Then
                        compare = False
                    End If
                    If subpath1.EndsWith(".vb", StringComparison.OrdinalIgnoreCase) Then
                        compare = False
                    End If
                    If subpath1.EndsWith(".pdb", StringComparison.OrdinalIgnoreCase) Then
                        compare = False
                    End If
                    If subpath1.EndsWith(".suo", StringComparison.OrdinalIgnoreCase) Then
                        compare = False
                    End If
                    If subpath1.EndsWith(".vbproj", StringComparison.OrdinalIgnoreCase) Then
                        compare = False
                    End If
                    If subpath1.EndsWith(".sln", StringComparison.OrdinalIgnoreCase) Then
                        compare = False
                    End If
                End If
                If compare Then
                    If fi1.Exists = False Then
                        If fi2.Exists Then
                            ' Zero-length files that exist only in the target are not listed. A
                            ' listed deletion is shown in red, with no source length.
                            If fi2.Length > 0 Then
                                ci = tf.AddNew
                                ci.filename = subpath1.Substring(sourcesystem.Length)
                                ci.creationdate1 = ""
                                ci.slot().length1.SetNull()
                                ci.creationdate2 = fi2.LastWriteTime.ToString
                                ci.length2 = fi2.Length
                                ci.newfile = False
                                ci.delfile = True
                                ci.slot().filename.Color = RGB(200, 0, 0)
                            End If
                        End If
                    End If
                End If
            End If
        Next i
    End Sub

    Sub do_compare()
        ' Clearing first stops repeated comparisons from piling up entries; the sort orders the
        ' list by filename.
        tf.clear()
        compare_directories(sourcesystem, targetsystem)
        tf.sort("filename")
    End Sub

    Sub do_export()
        ' An empty list triggers a comparison, so a first export needs no separate compare step.
        ' If the two systems already match, the zip holds only the comment part.
        If tf.count = 0 Then
            do_compare()
        End If
        ' Import reads from sourcesystem\import, so a zip written to targetsystem\import is found
        ' when targetsystem later acts as the source.
        Dim importdirectoryname = Path.Combine(targetsystem, "import")
        Dim importinfo As New DirectoryInfo(importdirectoryname)
        If importinfo.Exists = False Then
            importinfo.Create()
        End If
        Dim zipfilepath = Path.Combine(importdirectoryname, zipfilename)
        Dim fi As New FileInfo(zipfilepath)
        If fi.Exists And zipoverwrite = False Then
            ic.ErrorMessage("FILE_EXISTS_ALREADY", zipfilepath)
        End If
        ' FileMode.Create replaces an existing zip of the same name. The Finally closes the
        ' package, which is when ZipPackage writes it out, even if reading a source file fails.
        Dim zip As ZipPackage = CType(Package.Open(zipfilepath, FileMode.Create, FileAccess.ReadWrite), ZipPackage)
        Try
        Dim target As Uri
        Dim source As Uri
        Dim part As ZipPackagePart
        Dim data() As Byte
        For Each ci As filecompareinfo In tf
            If ci.exclude = False Then
                ' Part names use "/" (Mono's CreatePartUri keeps a "\" as it is).
                source = New Uri(ci.filename.Replace("\", "/"), UriKind.Relative)
                target = PackUriHelper.CreatePartUri(source)
                part = CType(zip.CreatePart(target, "application/zip", CompressionOption.Normal), ZipPackagePart)
                ' A deletion still gets a part, but with no bytes; do_import_show reads an empty
                ' part as a delete.
                If ci.delfile = False Then
                    ' Plain concatenation works because filename begins with a separator.
                    Dim filename = sourcesystem + ci.filename
                    data = My.Computer.FileSystem.ReadAllBytes(filename)
                    part.GetStream.Write(data, 0, data.Length)
                End If
            End If
        Next
        ' The comment travels as an extra part, which do_import_show recognises by its unescaped
        ' name \[mycomment].txt. Both sides use Encoding.Default, so the text reads back unchanged
        ' only when both machines share that default.
        target = PackUriHelper.CreatePartUri(New Uri("[mycomment].txt", UriKind.Relative))
        part = CType(zip.CreatePart(target, "application/zip", CompressionOption.Normal), ZipPackagePart)
        Dim a As Encoding = Encoding.Default
        data = a.GetBytes(comment)
        part.GetStream.Write(data, 0, data.Length)
        Finally
            zip.Close()
        End Try
        fi = New FileInfo(zipfilepath)
        ' Adding 512 before CInt rounds shifts the result up: 100 bytes give 612/1024, about 0.6,
        ' which is reported as 1, where 100/1024 alone would round to 0.
        Dim sizeinkb As Integer = CInt((fi.Length + 512) / 1024)
        ' The count is tf.count, which includes excluded entries and leaves out the comment part.
        ic.InfoMessage("ZIP_FILE_WRITTEN", tf.count, zipfilepath, sizeinkb)
    End Sub

    ''' <summary>
    ''' Lists the *.zip names in sourcesystem\import joined by |, or an empty string when there are
    ''' none. Uninstall zips written by generate_reverse_file match too; the .bak copies left by
    ''' do_import do not.
    ''' </summary>
    Sub build_dropdown_zipfilename()
        Dim s As New StringBuilder
        Dim t As String = sourcesystem + "\import"
        Dim di As New IO.DirectoryInfo(t)
        If di.Exists = False Then
            ic.ErrorMessage("NO_IMPORT_FOLDER", t)
        End If
        For Each fi As IO.FileSystemInfo In di.GetFileSystemInfos("*.zip")
            If s.Length > 0 Then
                s.Append("|")
            End If
            s.Append(fi.Name)
        Next
        dropdown_zipfilename = s.ToString
    End Sub

    ''' <summary>
    ''' Rebuilds tf from the chosen zip as a preview, with one entry per part except the comment
    ''' part. length1 comes from the zip, while length2 and the date come from the local file under
    ''' sourcesystem. Entries whose content already matches the local file are greyed and set to
    ''' exclude, so do_import and generate_reverse_file skip them.
    ''' </summary>
    Sub do_import_show()
        Dim importdirectoryname = Path.Combine(sourcesystem, "import")
        Dim zipfilepath = Path.Combine(importdirectoryname, zipfilename)
        Dim zip As ZipPackage = CType(Package.Open(zipfilepath, FileMode.Open, FileAccess.Read), ZipPackage)
        Try
        tf.clear()
        Dim newfilename As String
        Dim fi As FileInfo
        Dim newci As filecompareinfo
        For Each part As ZipPackagePart In zip.GetParts
            ' Unescaping the part URI and swapping slashes gives the same \dir\file form that
            ' compare_directories stores: for example, /programs/a%20b.dll becomes \programs\a
            ' b.dll.
            newfilename = Uri.UnescapeDataString(part.Uri.OriginalString).Replace("/", "\")
            Dim zipstream As Stream = part.GetStream
            Dim buffer(-1) As Byte
            ' An empty part gives ReDim buffer(-1), which is an empty array, so read_fully reads
            ' nothing.
            ReDim buffer(CInt(zipstream.Length - 1))
            read_fully(zipstream, buffer)
            If newfilename = "\[mycomment].txt" Then
                Dim a As Encoding = Encoding.Default
                comment = a.GetString(buffer)
            Else
                newci = tf.AddNew
                newci.filename = newfilename
                fi = New FileInfo(sourcesystem + newci.filename)
                If fi.Exists Then
                    newci.creationdate2 = fi.LastWriteTime.ToString
                    newci.length2 = fi.Length
                Else
                    ' A part with bytes and no local file counts as new; an empty part always
                    ' counts as a delete.
                    If zipstream.Length > 0 Then
                        newci.newfile = True
                    End If
                End If
                If zipstream.Length = 0 Then
                    newci.delfile = True
                Else
                    newci.length1 = zipstream.Length
                End If
                Dim equal = True
                If newci.newfile Then
                    equal = False
                End If
                ' For a deletion, equal starts as whether the local file exists; the length and
                ' byte checks below then decide.
                If newci.delfile Then
                    equal = fi.Exists
                End If
                If equal Then
                    equal = newci.length1 = newci.length2
                    If equal Then
                        Dim buffer2 = My.Computer.FileSystem.ReadAllBytes(sourcesystem + newci.filename)
                        Dim index As Integer = 0
                        ' The lengths already match, so indexing buffer up to buffer2's length
                        ' stays in range. The loop stops after the first differing byte.
                        While (equal) AndAlso (index < buffer2.Length)
                            equal = buffer(index) = buffer2(index)
                            index += 1
                        End While
                    End If
                End If
                If newci.newfile Then
                    newci.Slot().filename.Color = RGB(0, 150, 0)
                End If
                If newci.delfile Then
                    newci.Slot().filename.Color = RGB(200, 0, 0)
                End If
                If equal Then
                    newci.Slot().filename.BackgroundColor = RGB(200, 200, 200)
                    newci.Slot().length1.BackgroundColor = RGB(200, 200, 200)
                    newci.Slot().length2.BackgroundColor = RGB(200, 200, 200)
                    newci.Slot().creationdate2.BackgroundColor = RGB(200, 200, 200)
                    newci.exclude = True
                End If
            End If
        Next
        tf.sort("filename")
        Finally
            zip.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Applies the previewed list. It first saves the current local versions with
    ''' generate_reverse_file. Then, for each entry not excluded, it deletes the local file when
    ''' length1 is 0, or writes the part's bytes otherwise. It works from tf as do_import_show
    ''' filled it, so that list has to come from the same zipfilename for GetPart to find each
    ''' entry.
    ''' </summary>
    Sub do_import()
        If zipfilename = "" Then
            Return
        End If
        generate_reverse_file()
        Dim importdirectoryname = Path.Combine(sourcesystem, "import")
        Dim zipfilepath = Path.Combine(importdirectoryname, zipfilename)
        Dim zip As ZipPackage = CType(Package.Open(zipfilepath, FileMode.Open, FileAccess.Read), ZipPackage)
        Dim fi As FileInfo
        Try
        For Each ci As filecompareinfo In tf
            If ci.exclude = False Then
                fi = New FileInfo(sourcesystem + ci.filename)
                ' Length 0 means delete, so a file in the zip that is genuinely empty is also
                ' treated as a deletion.
                If ci.length1 = 0 Then
                    If fi.Exists Then
                        fi.Delete()
                    End If
                Else
                    ' The part URI is rebuilt from the stored name in the same way do_export
                    ' created it.
                    Dim target = PackUriHelper.CreatePartUri(New Uri(ci.filename.Replace("\", "/"), UriKind.Relative))
                    Dim part As ZipPackagePart = CType(zip.GetPart(target), ZipPackagePart)
                    Dim zipstream As Stream = part.GetStream
                    Dim buffer(-1) As Byte
                    ReDim buffer(CInt(zipstream.Length - 1))
                    read_fully(zipstream, buffer)
                    ' A failed first write is taken to mean a missing folder: the folders are
                    ' created and the write is tried once more. A second failure propagates, the
                    ' Finally closes the zip, and the rename and reset below are skipped.
                    Try
                        My.Computer.FileSystem.WriteAllBytes(fi.FullName, buffer, False)
                    Catch ex As Exception
                        create_directory(fi.FullName)
                        My.Computer.FileSystem.WriteAllBytes(fi.FullName, buffer, False)
                    End Try
                End If
            End If
        Next
        Finally
            zip.Close()
        End Try
        fi = New FileInfo(zipfilepath)
        ' The zip is kept as a .bak copy and then deleted, so it drops out of the *.zip dropdown
        ' rebuilt below.
        fi.CopyTo(zipfilepath + ".bak", True)
        fi.Delete()
        tf.clear()
        zipfilename = ""
        comment = ""
        build_dropdown_zipfilename()
        ic.InfoMessage("IMPORT_DONE")
    End Sub

    ''' <summary>
    ''' Writes an uninstall zip next to the import zip, holding the current local version of each
    ''' file the import will touch. Files missing locally get an empty part, which is the form
    ''' do_import_show marks as a deletion.
    ''' </summary>
    Sub generate_reverse_file()
        Dim importdirectoryname = Path.Combine(sourcesystem, "import")
        Dim zipfilepath = Path.Combine(importdirectoryname, zipfilename)
        ' ChangeExtension replaces only the .zip ending: import1.zip becomes
        ' import1.uninstall.zip, and FileMode.Create replaces it if it already exists.
        Dim reversepath = Path.ChangeExtension(zipfilepath, ".uninstall.zip")
        Dim reverse As ZipPackage = CType(Package.Open(reversepath, FileMode.Create, FileAccess.ReadWrite), ZipPackage)
        Dim sourcepath As String
        Dim target As Uri
        Dim source As Uri
        Dim part As ZipPackagePart
        Dim data() As Byte
        For Each ci As filecompareinfo In tf
            If ci.exclude = False Then
                source = New Uri(ci.filename.Replace("\", "/"), UriKind.Relative)
                target = PackUriHelper.CreatePartUri(source)
                part = CType(reverse.CreatePart(target, "application/zip", CompressionOption.Normal), ZipPackagePart)
                sourcepath = sourcesystem + ci.filename
                Dim fi As New FileInfo(sourcepath)
                If fi.Exists Then
                    data = My.Computer.FileSystem.ReadAllBytes(sourcepath)
                    part.GetStream.Write(data, 0, data.Length)
                End If
            End If
        Next
        target = PackUriHelper.CreatePartUri(New Uri("[mycomment].txt", UriKind.Relative))
        part = CType(reverse.CreatePart(target, "application/zip", CompressionOption.Normal), ZipPackagePart)
        Dim a As Encoding = Encoding.Default
        ' The stored comment is the original one, under a spaced UNINSTALL heading line.
        data = a.GetBytes("U N I N S T A L L " + vbCrLf + comment)
        part.GetStream.Write(data, 0, data.Length)
        reverse.Close()
    End Sub

    ''' <summary>
    ''' Stream.Read may return fewer bytes than asked for, so this loops until the buffer is full or
    ''' Read returns 0; a 10-byte buffer may fill as 4 bytes and then 6. Any bytes not reached stay
    ''' 0.
    ''' </summary>
    Private Sub read_fully(stream As Stream, buffer() As Byte)
        Dim offset As Integer = 0
        While offset < buffer.Length
            Dim count As Integer = stream.Read(buffer, offset, buffer.Length - offset)
            If count = 0 Then
                Exit While
            End If
            offset += count
        End While
    End Sub

    ''' <summary>
    ''' Creates the parent folder of path, parents first. For C:\a\b\f.txt it checks the parent
    ''' C:\a\b; if that is missing, it recurses on C:\a\ (the parent with one character cut off),
    ''' which creates C:\a first if needed, and then creates C:\a\b. A path with no separator, or
    ''' with one at position 0 or 1, ends the recursion.
    ''' </summary>
    Private Sub create_directory(path As String)
        Dim index As Integer = path.LastIndexOf(IO.Path.DirectorySeparatorChar)
        If index < 2 Then
            Return
        End If
        If My.Computer.FileSystem.DirectoryExists(path.Substring(0, index)) Then
            Return
        End If
        create_directory(path.Substring(0, index - 1))
        My.Computer.FileSystem.CreateDirectory(path.Substring(0, index))
    End Sub

End Class
