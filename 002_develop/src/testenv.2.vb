Option Strict Off

Imports System
Imports System.Text

Public Class testenv
    Inherits S10_testenv

    Sub New()
    End Sub

    ''' <summary>
    ''' Lists the *.js files in the recorder subfolder for systemname as one pipe-separated string,
    ''' such as "a.js|b.js", and creates both folders when they are missing. A systemname that
    ''' resolves outside the recorder folder yields an empty list.
    ''' </summary>
    Sub build_dropdown_scriptname()
        Dim s As New StringBuilder
        Dim t As String = ic.session().RootPath + "\recorder"
        Dim di As New IO.DirectoryInfo(t)
        If di.Exists = False Then
            di.Create()
        End If
        t = t + "\" + systemname
        If is_in_recorder_folder(t) = False Then
            dropdown_scriptname = ""
            Return
        End If
        di = New IO.DirectoryInfo(t)
        If di.Exists = False Then
            di.Create()
        End If
        For Each fi As IO.FileSystemInfo In di.GetFileSystemInfos("*.js")
            If s.Length > 0 Then
                s.Append("|")
            End If
            s.Append(fi.Name)
        Next
        dropdown_scriptname = s.ToString
    End Sub

    Sub build_scriptpath()
        scriptpath = ic.session().RootPath + "\recorder\" + systemname + "\" + scriptname
    End Sub

    Private Function is_in_recorder_folder(filepath As String) As Boolean
        ' The trailing separator stops a sibling folder such as recorder2 from matching the
        ' recorder prefix.
        Dim basefolder As String = IO.Path.GetFullPath(ic.session().RootPath + "\recorder").TrimEnd(IO.Path.DirectorySeparatorChar) + IO.Path.DirectorySeparatorChar
        Dim fullpath As String = IO.Path.GetFullPath(filepath)
        ' Adding a separator to the candidate path lets the recorder folder itself pass, as well
        ' as anything below it.
        If Not fullpath.EndsWith(IO.Path.DirectorySeparatorChar) Then
            fullpath = fullpath + IO.Path.DirectorySeparatorChar
        End If
        ' GetFullPath has already resolved any .. segments, so a name that climbs out of the
        ' recorder folder fails this prefix test. Case is ignored.
        Return fullpath.StartsWith(basefolder, StringComparison.OrdinalIgnoreCase)
    End Function

    Sub read_script()
        If scriptname = "" Then
            Return
        End If
        build_scriptpath()
        If is_in_recorder_folder(scriptpath) = False Then
            Return
        End If
        scripttext = My.Computer.FileSystem.ReadAllText(scriptpath)
    End Sub

    Sub save_script()
        If scriptname = "" Then
            Return
        End If
        build_scriptpath()
        If is_in_recorder_folder(scriptpath) = False Then
            Return
        End If
        My.Computer.FileSystem.WriteAllText(scriptpath, scripttext, False)
        ic.InfoMessage("SCRIPT_SAVED")
    End Sub

    Sub save_script_as()
        ' Reset so that each Save As starts with the existing-file check in dialog_save_script_as
        ' switched on.
        overwrite = False
        ic.Dialog("save_as", "", 500, 300, "", -1, True)
    End Sub

    Sub dialog_save_script_as()
        If scriptname = "" Then
            Return
        End If
        ' Appending .js keeps the saved file visible to the *.js filter in
        ' build_dropdown_scriptname.
        If scriptname.EndsWith(".js") = False Then
            scriptname = scriptname + ".js"
        End If
        build_scriptpath()
        If is_in_recorder_folder(scriptpath) = False Then
            Return
        End If
        If overwrite = False Then
            Dim fi As New IO.FileInfo(scriptpath)
            If fi.Exists Then
                ic.ErrorMessage("SCRIPT_EXISTS", scriptpath)
            End If
        End If
        My.Computer.FileSystem.WriteAllText(scriptpath, scripttext, False)
        ' Rebuilt so that the newly saved name is in the dropdown before the dialog closes.
        build_dropdown_scriptname()
        ic.InfoMessage("SCRIPT_SAVED")
        ic.ExitDialog()
    End Sub
End Class
