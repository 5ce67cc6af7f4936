Option Strict Off

Imports System
Imports System.IO

''' <summary>
''' The folder selection dialog: a tree of folders below a start folder. The folder clicked last is
''' the result; a cancelled dialog gives "".
''' </summary>
Public Class filesearch
    Inherits S10_filesearch

    Sub New()
    End Sub

    Function select_folder_dialog(path As String) As String
        Dim node As filesearchtree
        foldername = path
        filename = ""
        fstree.Clear()
        node = fstree.AddNew
        node.nodestatus = 1
        node.nodeactive = True
        node.nodelabel = path
        node.path = path
        node.level = 0
        ic.Dialog("selectfolder", "width=600;height=500")
        Return foldername
    End Function

    Sub continue_selectfolder()
        ic.ExitDialog()
    End Sub

    Sub on_cancel_selectfolder()
        foldername = ""
        ic.ExitDialog()
    End Sub

End Class
