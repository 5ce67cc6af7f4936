''' <summary>
''' A node of the folder selection tree of filesearch. Its children are the subfolders of path.
''' </summary>
Public Class filesearchtree
    Inherits S10_filesearchtree

    Public Sub build_subtree()
        'If subtree is not empty, then do nothing
        If nodetree.Count > 0 Then Return

        Dim dir As New System.IO.DirectoryInfo(path)
        Dim fsi As System.IO.FileSystemInfo()
        Dim nodef As filesearchtree
        Dim i As Integer

        Try
            fsi = dir.GetFileSystemInfos()
        Catch ex As Exception
            Return
        End Try
        For i = 0 To fsi.Length - 1
            If (fsi(i).Attributes And System.IO.FileAttributes.Directory) = 0 Then Continue For

            nodef = CType(nodetree.AddNew, filesearchtree)
            nodef.nodestatus = 1
            nodef.nodeactive = True
            nodef.nodelabel = fsi(i).Name
            nodef.path = fsi(i).FullName
            nodef.level = level + 1
        Next
    End Sub

    ''' <summary>
    ''' The clicked folder becomes the dialog's choice.
    ''' </summary>
    Public Sub on_click()
        Dim ptc As main
        ptc = CType(ic.ParentApplication(), main)
        ptc.shfolder.foldername = path
    End Sub
End Class
