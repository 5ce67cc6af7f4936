Option Strict Off

Imports System
Imports System.IO

''' <summary>
''' One class editor tab of the workspace: the class folder, its class file
''' (&lt;name&gt;.class.txt) and the source shown in the tab.
''' </summary>
Public Class classeditor
    Inherits S10_classeditor

    Sub New()
    End Sub

    Function isEmpty() As Boolean
        Return foldername = ""
    End Function

    ''' <summary>
    ''' The class name is the last part of the class folder, and the class file lies in that folder
    ''' under the same name: "P\classes\order" gives "P\classes\order\order.class.txt".
    ''' </summary>
    Sub init(newfoldername As String, newtabid As String)
        tabid = newtabid
        foldername = newfoldername
        name = New DirectoryInfo(foldername).Name
        filename = foldername + "\" + name + ".class.txt"
        read_source()
    End Sub

    Sub read_source()
        Try
            source = My.Computer.FileSystem.ReadAllText(filename)
        Catch ex As Exception
            source = ""
        End Try
    End Sub

End Class
