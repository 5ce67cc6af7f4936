Option Strict Off

Imports System
Imports System.IO

Public Class textelements
    Inherits S10_textelements

    Sub New()
    End Sub

    ''' <summary>
    ''' Empty means init has not set a filename.
    ''' </summary>
    Function isEmpty() As Boolean
        Return filename = ""
    End Function

    ''' <summary>
    ''' tabid is kept for close_textelements, which hands it back to the application.
    ''' </summary>
    Sub init(newfilename As String, newtabid As String)
        tabid = newtabid
        filename = newfilename
        read_textelements(filename)
    End Sub

    ''' <summary>
    ''' Each line becomes one item whose text, id and explanation all equal the line. Any exception,
    ''' including a missing file, ends the read silently, keeps the items added so far and skips the
    ''' sort.
    ''' </summary>
    Sub read_textelements(filename As String)
        Dim newtextitem As textitem
        Dim linefromfile As String
        Try
            Using sr As StreamReader = New StreamReader(filename)
                Do
                    linefromfile = sr.ReadLine
                    If linefromfile Is Nothing Then Exit Do
                    newtextitem = tab.addnew
                    newtextitem.mark = False
                    newtextitem.text = linefromfile
                    newtextitem.id = linefromfile
                    newtextitem.explanation = linefromfile
                Loop While linefromfile IsNot Nothing
                sr.Close()
            End Using
        Catch ex As Exception
            Return
        End Try
        ' Because id equals the line text, this orders the items by their text.
        tab.sort("id")
    End Sub

    Sub save_textelements()
        Dim application As main = CType(ic.ParentApplication, main)
        Dim Message As String = write_textelements()
        ' write_textelements signals success with an empty string; any other text is shown as the
        ' error detail.
        If Message = "" Then
            ic.InfoMessage("TEXTELEMENTS_SAVED")
        Else
            ic.ErrorMessage("ERROR_TEXTELEMENTS_SAVE", Message)
        End If
    End Sub

    Sub check_textelements()
        ic.InfoMessage("TEXTELEMENTS_OK")
    End Sub

    Sub close_textelements()
        Dim application As main = CType(ic.ParentApplication, main)
        application.tabid = tabid
        application.uicommand = "removetab"
        ' The counter goes up on every close, so it changes even when the same command is issued
        ' twice in a row.
        application.uicommandnumber += 1
        ic.Clear()
    End Sub

    Function write_textelements() As String
        Return ""
    End Function

End Class
