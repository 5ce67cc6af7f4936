' Four classes extend S10_ base classes, and only customerhierarchy adds code. Its build_subnodes
' links nodes into a tree from a lookup of child lists, and build_text_html then renders that tree
' recursively as nested HTML lists. Rendering reads only the children already added, so the tree
' must be built before it is rendered. Both the highlighting and the decision to expand or
' collapse each branch depend on the shared value veltemex.mys10cis.kunnr.
Imports NormeLor

Public Class contacttext
    Inherits S10_contacttext
End Class

Public Class contract
    Inherits S10_contract
End Class

Public Class cslt
    Inherits S10_cslt
End Class

Public Class customerhierarchy
    Inherits S10_customerhierarchy

    ''' <summary>
    ''' Renders this node's row, then calls itself on each child with nodeDepth + 1, so the returned
    ''' string holds the whole subtree.
    ''' </summary>
    Public Function build_text_html(nodeDepth As Integer) As String
        Dim r1 As New System.Text.StringBuilder
        ' nodeDepth: 10 tiefe Ebene. Jede Ebene wird einen dunkleren Hintergrund erhalten


        Dim t1 As String = ""
        ' The row whose kunnr equals mys10cis.kunnr has its name shown in blue.
        If mys10cis.kunnr = Me.kunnr Then

            t1 += "<span style='color:blue;'>" & System.Net.WebUtility.HtmlEncode(Me.name1) & "</span>"
        Else

            t1 += "<span style=''>" & System.Net.WebUtility.HtmlEncode(Me.name1) & "</span>"
        End If
        Dim t2 As String = ""
        If Me.ktokd = "0012" Then
            ' TrimStart("0") removes only leading zeros, so "0000012345" is shown as "12345".
            t2 = System.Net.WebUtility.HtmlEncode(Me.kunnr.TrimStart("0"))
        Else
            ' For any ktokd other than "0012", the number becomes a button that calls S10Apply
            ' with the untrimmed kunnr, followed by a message from ic.MessageText.
            t2 = "<button type='button' class='customerlink' onclick=' S10Apply(""select_kunnr"","" " & Me.kunnr & "  "" );'>" & System.Net.WebUtility.HtmlEncode(Me.kunnr.TrimStart("0")) & "</button>"
            t2 += "<div class='processingmessage'>" & Me.ic.MessageText("TEXTSTRING_LESE_KUNDENDATEN", Me.kunnr.TrimStart("0"), Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing) & "</div>"
        End If
        t1 += "<span style='float:right;width:110px;'>" & System.Net.WebUtility.HtmlEncode(Me.vkorg) & " / " & System.Net.WebUtility.HtmlEncode(Me.vtweg) & " / " & System.Net.WebUtility.HtmlEncode(Me.spart) & "</span><span style='float:right;width:250px;'>" & System.Net.WebUtility.HtmlEncode(Me.land1) & "-" & System.Net.WebUtility.HtmlEncode(Me.pstlz) & " " & System.Net.WebUtility.HtmlEncode(Me.ort01) & "</span><span style='float:right;width:100px;'> " & t2 & "</span>"

        ' A node with children gets a clickable expand or collapse icon. A leaf gets a static end
        ' icon instead.
        If Me.customerhierarchy.Count > 0 Then
            r1.Append("<span ontouchstart='toggle_hierarchy_element(this);return false;' onclick='toggle_hierarchy_element(this);return false;'>")
            If Me.is_subnode(veltemex.mys10cis.kunnr) Or veltemex.mys10cis.kunnr = Me.kunnr Then
                r1.Append("<img src='../../../icons/arrow_detail_minus.png' style='vertical-align:sub;padding-right:5px; width:17px;height;17px;'> ")
            Else
                r1.Append("<img src='../../../icons/arrow_detail_plus.png' style='vertical-align:sub;padding-right:5px; width:17px;height;17px;'> ")
            End If
            r1.Append("<img src='../../../icons/admin_32x32.png' style='vertical-align:sub;padding-right:5px; width:17px;height;17px;'> ")
            r1.Append("</span>")
            r1.Append("<span>")
            r1.Append(t1)
            r1.Append("</span>")
        Else
            r1.Append("<span>")
            r1.Append("<img src='../../../icons/arrow_detail_end.png' style='vertical-align:sub;padding-right:5px; width:17px;height;17px;'> ")
            r1.Append("<img src='../../../icons/admin_32x32.png' style='vertical-align:sub;padding-right:5px; width:17px;height;17px;'> ")
            r1.Append(t1)
            r1.Append("</span>")
        End If

        ' A branch is open if it is the current kunnr or contains it at any depth. Otherwise its
        ' list is hidden. A leaf still emits an empty list.
        If Me.is_subnode(veltemex.mys10cis.kunnr) Or veltemex.mys10cis.kunnr = Me.kunnr Then
            r1.Append("<ul style='list-style: none;'>")
        Else
            r1.Append("<ul style='display:none;list-style: none;'>")
        End If

        ' Children are given a grey of 250 - 7 × nodeDepth: depth 0 gives #FAFAFA and depth 1
        ' gives #F3F3F3. Past depth 35 the value drops below 0, and FromArgb throws.
        Dim bgcolorstring As String = System.Drawing.ColorTranslator.ToHtml(Drawing.Color.FromArgb((250 - nodeDepth * 7), (250 - nodeDepth * 7), (250 - nodeDepth * 7)))
        For Each h1 As customerhierarchy In Me.customerhierarchy
            r1.Append("<li style='min-height:22px;background-color:" & bgcolorstring & ";margin-top:10px;'>" & h1.build_text_html(nodeDepth + 1) & "</li>")
        Next

        r1.Append("</ul>")

        Return r1.ToString
    End Function

    ''' <summary>
    ''' Searches every descendant depth-first but never this node itself. Callers test self-equality
    ''' separately.
    ''' </summary>
    Public Function is_subnode(kunnr As String) As Boolean
        Dim r1 As Boolean = False
        For Each h1 As customerhierarchy In Me.customerhierarchy
            If h1.kunnr = kunnr Then
                Return True
            End If
            r1 = r1 Or h1.is_subnode(kunnr)
        Next
        Return r1
    End Function
    Public Sub build_subnodes(nodeDepth As Integer, h1 As Dictionary(Of String, List(Of customerhierarchy)))
        ' Limits the tree to ten levels. An account that leads back to a node above it is not
        ' added again, so the tree holds no cycle.
        If nodeDepth > 10 Then
            Exit Sub
        End If
        ' Child lists are keyed by kunnr and vkorg joined with a dot, for example
        ' "0000012345.1000". A missing key leaves the node a leaf.
        Dim tempvkorg As String = kunnr & "." & vkorg
        If Not h1.ContainsKey(tempvkorg) Then Exit Sub
        For Each h2 As customerhierarchy In h1.Item(tempvkorg)
            ' Only the subtree already built under h2 is checked, by reference identity.
            If h2 Is Me OrElse h2.contains_node(Me) Then Continue For
            Me.customerhierarchy.Add(h2)
            h2.build_subnodes(nodeDepth + 1, h1)
        Next
    End Sub

    ''' <summary>
    ''' Compares by Is, so a different object with the same kunnr does not count as a match.
    ''' </summary>
    Private Function contains_node(node As customerhierarchy) As Boolean
        For Each h1 As customerhierarchy In Me.customerhierarchy
            If h1 Is node OrElse h1.contains_node(node) Then Return True
        Next
        Return False
    End Function

End Class
