Option Strict Off

Imports System
Imports System.IO

''' <summary>
''' One view tab of the workspace: an html file of a views folder, or its texts file, and its
''' source.
''' </summary>
Public Class htmlview
    Inherits S10_htmlview

    Sub New()
    End Sub

    Function isEmpty() As Boolean
        Return filename = ""
    End Function

    Sub init(newfilename As String, newtabid As String)
        tabid = newtabid
        filename = newfilename
        read_view()
    End Sub

    Sub read_view()
        Try
            source = My.Computer.FileSystem.ReadAllText(filename)
        Catch ex As Exception
            source = ""
        End Try
    End Sub

    Sub save_view()
        Dim application As main = CType(ic.ParentApplication, main)
        application.check_read_only()
        Try
            My.Computer.FileSystem.WriteAllText(filename, source, False)
        Catch ex As Exception
            ic.ErrorMessage("VIEW_SAVE_ERROR", filename, ex.Message)
        End Try
        ic.InfoMessage("VIEW_SAVED", filename)
    End Sub

    Sub close_view()
        Dim application As main = CType(ic.ParentApplication, main)
        application.tabid = tabid
        application.uicommand = "removetab"
        application.uicommandnumber += 1
        ic.Clear()
    End Sub

End Class
