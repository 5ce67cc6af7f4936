''' <summary>
''' Holds string settings keyed by name, filled lazily on first use from a whitespace-separated
''' config file whose path comes from the user object's configuration. Only entries in the "default"
''' section are loaded, and the session user is added as USERNAME. After loading, keydictionary and
''' Insert add or overwrite entries, normalising known key names through padding helpers.
''' ContainsKey and GetItem trigger loading before any lookup.
''' </summary>
Public Class cisdictionary
    Inherits S10_cisdictionary
    Public dict As Dictionary(Of String, String) = New Dictionary(Of String, String)

    Public Sub init()
        ' Loading happens once: every run adds USERNAME, so the dictionary is never empty
        ' afterwards.
        If dict.Count > 0 Then Exit Sub
        Dim Myuser As user = ic.ClassRep("user")
        Dim path As String = Myuser.mycisconfig.configpath
        Dim lines As String() = IO.File.ReadAllLines(path)
        For Each line As String In lines
            line = line.Trim()
            If line.StartsWith("//") Then Continue For
            ' Splitting on runs of whitespace means a value cannot contain spaces; tokens after
            ' the third are ignored, and lines with fewer than three tokens, including blank
            ' lines, are skipped.
            Dim parts As String() = System.Text.RegularExpressions.Regex.Split(line, "\s+")
            If parts.Length > 2 Then
                Dim section As String = parts(0)
                Dim key As String = parts(1)
                Dim value As String = parts(2)
                If section.ToLower = "default" Then
                    ' A later line with the same key overwrites an earlier one.
                    dict(key) = value
                End If
            End If
        Next

        dict("USERNAME") = ic.Session.User

        ' The "TA" fallback applies when the lookup returns an empty string.
        If dictionary.GetItem("AUARTVA01") = "" Then dict.Add(
           "AUARTVA01", "TA"
  )
    End Sub

    Public Sub keydictionary(nestedkey As String)

        init()
        Insert("DOCUMENTVKORG", dictionary.GetItem("VKORG"))
        Insert("DOCUMENTVTWEG", dictionary.GetItem("VTWEG"))

        ' Input looks like "kunnr: 123|x"; this yields KUNNR = "123", and "x" has no colon so it
        ' is skipped.
        Dim items As String() = nestedkey.Split("|"c)
        For Each item As String In items
            Dim n As Integer = item.IndexOf(":")
            If n > 0 AndAlso n < item.Length Then
                Dim keyname As String = item.Substring(0, n).ToUpper.Trim
                ' Values are decoded only after the split, so an HTML-encoded pipe can appear
                ' inside a value.
                Dim keyvalue As String = System.Web.HttpUtility.HtmlDecode(item.Substring(n + 1)).Trim
                Insert(keyname, keyvalue)
            End If
        Next
    End Sub

    Public Sub Insert(keyname As String, keyvalue As String)
        keyvalue = keyvalue.Trim
        ' Key names are matched case-sensitively, so only upper-case names get padded.
        Select Case keyname
            Case "KUNNR", "MYCUSTOMERSKUNNR"
                keyvalue = PadZero(keyvalue, 10)
            Case "MATNR"
                keyvalue = PadMatnr(keyvalue)
            Case "PERNR"
                keyvalue = PadZero(keyvalue, 8)
            Case "POSNR"
                keyvalue = PadZero(keyvalue, 6)
            Case "VBELN"
                keyvalue = PadZero(keyvalue, 10)
            Case "VISIT"
                keyvalue = PadZero(keyvalue, 10)
            Case "KNUMA"
                keyvalue = PadZero(keyvalue, 10)
            Case "EQUNR"
                keyvalue = PadZero(keyvalue, 18)
            Case "QMNUM"
                keyvalue = PadZero(keyvalue, 12)
        End Select
        If dict.ContainsKey(keyname) Then
            dict(keyname) = keyvalue
        Else
            dict.Add(keyname, keyvalue)
        End If

    End Sub
    Public Function ContainsKey(key As String) As Boolean
        init()
        Return dict.ContainsKey(key)
    End Function

    Public Function GetItem(key As String) As String
        init()
        If ContainsKey(key) Then
            Return dict(key)
        End If
        ' A missing key and an empty value both come back as "".
        Return ""
    End Function
End Class
