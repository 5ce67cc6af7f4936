Option Strict Off

Imports System
Imports System.IO

''' <summary>
''' One class editor tab of the workspace: the class folder, its class file
''' (&lt;name&gt;.class.txt) and the source shown in the tab.
''' </summary>
Public Class classeditor
    Inherits S10_classeditor

    Private Declare Function S10check_source Lib "smaragdwork.exe" (ByVal foldername As IntPtr, ByVal name As IntPtr, ByVal source As IntPtr) As IntPtr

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
        Dim application As main = CType(ic.ParentApplication, main)
        tabid = newtabid
        foldername = newfoldername
        project = application.project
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

    Sub save_class()
        Dim application As main = CType(ic.ParentApplication, main)
        application.check_read_only()
        Try
            My.Computer.FileSystem.WriteAllText(filename, source, False)
        Catch ex As Exception
            ic.ErrorMessage("CLASS_SAVE_ERROR", name, ex.Message)
        End Try
        ic.InfoMessage("CLASS_SAVED", name, filename)
    End Sub

    ''' <summary>
    ''' The checker gets the source as it stands in the editor. Its message has the same three parts
    ''' split by "#~#" as in main.menu_tools_check_all.
    ''' </summary>
    Sub check_class()
        Dim pname As IntPtr = Runtime.InteropServices.Marshal.StringToBSTR(project)
        Dim cname As IntPtr = Runtime.InteropServices.Marshal.StringToBSTR(name)
        Dim sname As IntPtr = Runtime.InteropServices.Marshal.StringToBSTR(source)
        Dim rc As IntPtr = S10check_source(pname, cname, sname)
        Runtime.InteropServices.Marshal.FreeBSTR(pname)
        Runtime.InteropServices.Marshal.FreeBSTR(cname)
        Runtime.InteropServices.Marshal.FreeBSTR(sname)
        If rc <> IntPtr.Zero Then
            Dim errormessage As String = Runtime.InteropServices.Marshal.PtrToStringBSTR(rc)
            Dim p1 As Integer = errormessage.IndexOf("#~#")
            Dim p2 As Integer = errormessage.LastIndexOf("#~#")
            ic.ErrorMessage("CLASS_SYNTAX_ERROR", name, errormessage.Substring(0, p1), errormessage.Substring(p1 + 3, p2 - p1 - 3), errormessage.Substring(p2 + 3))
        End If
        ic.InfoMessage("CLASS_SYNTAX_OK", name)
    End Sub

    Sub close_class()
        Dim application As main = CType(ic.ParentApplication, main)
        application.tabid = tabid
        application.uicommand = "removetab"
        application.uicommandnumber += 1
        ic.Clear()
    End Sub

End Class
