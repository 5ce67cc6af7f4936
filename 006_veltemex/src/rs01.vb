' Sets drawing colours and a suppress flag from remoteservice dictionaries, each keyed by
' "workplace=" plus arbpl in lower case. If no key matches, the colours stay white and suppress
' stays False.
Imports System.Drawing

Public Class rs01
    Inherits S10_rs01


    Public Sub build_color()
        color1 = ColorTranslator.FromHtml("white").ToArgb
        color2 = ColorTranslator.FromHtml("white").ToArgb
        hatchcolor = ColorTranslator.FromHtml("white").ToArgb
        ' A color1 match sets all three colours, and the later checks may then override color2 and
        ' hatchcolor, so this check must run first.
        If remoteservice.color1dic.ContainsKey("workplace=" & arbpl.ToLower) Then
            Dim c As Color = remoteservice.color1dic.Item("workplace=" & arbpl.ToLower)
            color1 = c.ToArgb
            color2 = color1
            hatchcolor = color1
        End If
        If remoteservice.color2dic.ContainsKey("workplace=" & arbpl.ToLower) Then
            Dim c As Color = remoteservice.color2dic.Item("workplace=" & arbpl.ToLower)
            color2 = c.ToArgb
        End If
        If remoteservice.hatchcolordic.ContainsKey("workplace=" & arbpl.ToLower) Then
            Dim c As Color = remoteservice.hatchcolordic.Item("workplace=" & arbpl.ToLower)
            hatchcolor = c.ToArgb
        End If
    End Sub
    Public Sub build_suppress()
        suppress = False
        ' Only the presence of the key is checked; the stored value is never read.
        If remoteservice.suppressdic.ContainsKey("workplace=" & arbpl.ToLower) Then
            suppress = True
        Else

        End If
    End Sub
End Class
