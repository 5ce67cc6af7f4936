Option Strict Off

Imports System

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

End Class
