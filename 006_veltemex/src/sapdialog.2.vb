' Renders the active SAP GUI scripting window as HTML fragments for a web dialog, and turns
' browser actions back into SAP GUI calls on the same session. Each build_ method walks one part
' of the window (title bar, status message, user area, menu bar, standard toolbar) and writes
' markup into a base-class field. Every rendered control gets a short id "X-n" from the shared ids
' list. Action handlers first push changed inputs with setInputValues, then click or press Enter
' through that list, then call initialize_screen_data so the next render numbers ids from X-1
' again. When recording is active, each step is also appended to recorded_script.
Imports System.Web
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Newtonsoft.Json
Imports System.Management
Imports guinet
Imports System.Web.Script.Serialization

Public Class sapdialog
    Inherits Global.veltemex.S10_sapdialog
    Public sapgui As sapguisession = Nothing

    'converts sap-coords to pixel
    Public facX As Decimal = 1.1
    Public facY As Decimal = 1

    'dimensions of dialog
    Public maxHeight As Integer = 1
    Public maxWidth As Integer = 1
    Public offsetX As Integer = 0
    ''' <summary>
    ''' Added after scaling, so every element is shifted 30 px upward.
    ''' </summary>
    Public offsetY As Integer = -30

    'meta data about involved elements
    Public unhandled_nodes As String = ""

    ''' <summary>
    ''' Maps short ids to full SAP ids: the id at index n-1 is the one sent to the browser as "X-n".
    ''' It is valid only until initialize_screen_data clears it.
    ''' </summary>
    Public ids As New List(Of String)


    ''' <summary>
    ''' When set, build_title watches for this screen id or this field on each render and calls
    ''' ic.ExitDialog once it appears, clearing the value. check_screen and check_element read the
    ''' cleared value as success.
    ''' </summary>
    Private expected_screenid As String
    Private expected_element As String


    ''' <summary>
    ''' Takes over an open session, resets per-screen state and then calls ic.Dialog for the "main"
    ''' view with the given title.
    ''' </summary>
    Public Sub start(sg As sapguisession, Optional dialogtitle As String = "SAP GUI Dialog")
        sapgui = sg
        initialize_screen_data()
        ic.Dialog("main", Nothing, 910, 600, dialogtitle, RGB(56, 90, 169), False)
    End Sub


    ''' <summary>
    ''' Opens a new session from the configured connection, client, user and password in the session
    ''' language. On failure it logs the error, reports it and returns without opening the main
    ''' screen.
    ''' </summary>
    Public Sub logon()

        sapgui = New sapguisession(mys10cis.myuser.mycisconfig.sapconnect, mys10cis.myuser.mycisconfig.sapconnectclient, mys10cis.myuser.mycisconfig.sapconnectuser, mys10cis.myuser.mycisconfig.sapconnectpassword, ic.Session.Language)

        Dim sgm As String = ""
        If Not sapgui.Logon(sgm, False) Then
            ic.LogEvent("Fehler bei SAP GUI Anmeldung: " + sgm)
            ic.InfoMessage("", "Error: " + sgm)
            Return
        End If

        initialize_screen_data()

        ' Clears any pending expectation so build_title never exits a manually started dialog.
        expected_screenid = ""
        expected_element = ""

        ic.NextScreen("main", "")
    End Sub

    Public Sub start_recording()
        recording_active = True
        ' The script is reset before logon, so the screen marker written by initialize_screen_data
        ' inside logon becomes its first entry.
        recorded_script = ""
        logon()
    End Sub

    ''' <summary>
    ''' Returns True at once if the current screen id matches, case-insensitively. Otherwise it
    ''' shows the dialog with the screen id as the target, and returns True only if build_title has
    ''' cleared the expectation by the time start returns.
    ''' </summary>
    Public Function check_screen(screenid As String, Optional dialogtitle As String = "SAP GUI Dialog") As Boolean

        Dim sg As sapguisession = saplogon()
        If sg.ScreenId.ToLower() = screenid.ToLower() Then Return True

        expected_screenid = screenid
        expected_element = ""
        start(sg, dialogtitle)

        Return expected_screenid = ""
    End Function

    Public Function check_element(element As String, Optional dialogtitle As String = "") As Boolean

        Dim sg As sapguisession = saplogon()

        ' An SAP error message ends the session and is reported before the field lookup.
        If sg.MessageType = "E" Then
            Dim msg As String = sg.MessageText
            QuitSapgui()
            ic.ErrorMessage("", msg)
        End If


        ' Works like check_screen, but the condition is that FindField can locate the element on
        ' the current screen.
        If sg.FindField(element) IsNot Nothing Then Return True

        expected_element = element
        expected_screenid = ""
        If dialogtitle = "" Then dialogtitle = "Mini SAP GUI activated.    Expected field:" + element
        start(sg, dialogtitle)

        Return expected_element = ""
    End Function


    ''' <summary>
    ''' Sets the field only after check_element reports it present, either at once or after the
    ''' dialog ran. It returns False when the field never appeared.
    ''' </summary>
    Public Function CheckAndSetField(element As String, value As String, Optional dialogtitle As String = "") As Boolean

        Dim sg As sapguisession = saplogon()
        If Not check_element(element, dialogtitle) Then Return False

        sg.SetField(element, value)

        Return True
    End Function


    ''' <summary>
    ''' Besides copying the window title, this is where a pending expectation from check_screen or
    ''' check_element is detected on each render.
    ''' </summary>
    Public Sub build_title()
        title = sapgui.ScreenTitle

        If expected_screenid <> "" AndAlso sapgui.ScreenId.ToLower() = expected_screenid.ToLower Then
            expected_screenid = ""
            ic.ExitDialog()
        End If

        If expected_element <> "" AndAlso sapgui.FindField(expected_element) IsNot Nothing Then
            expected_element = ""
            ic.ExitDialog()
        End If
    End Sub


    Public Sub build_msg()
        Dim txtcolor As String = "#404040"
        Select Case sapgui.MessageType
            Case "E" ' error
                txtcolor = "#a00000"
            Case "I" ' Info
                txtcolor = "#00a000"
            Case "W" ' Warning
                txtcolor = "#a0a000"
            Case "S"
                txtcolor = "#00a000"
        End Select
        msg = "<span style='background-color:RGB(234,241,246); color:" + txtcolor + "'>" + HttpUtility.HtmlEncode(sapgui.MessageText) + "</span>"
    End Sub


    Public Sub build_screeninfo()
        screeninfo = HttpUtility.HtmlEncode(sapgui.ScreenId)
    End Sub


    ''' <summary>
    ''' Resets the size tracking and the unhandled list, then renders the "usr" area depth-first. A
    ''' background div sized from the largest extents plus a 50 margin is put in front. For example,
    ''' maxWidth 400 gives a width of 450px. The absolutely positioned elements then sit over it.
    ''' </summary>
    Public Sub build_screenarea()

        screenarea = ""
        unhandled_nodes = ""
        maxWidth = 1
        maxHeight = 1
        LoopAreaElements(sapgui.GuiActiveWindow.findbyid("usr").children)

        screenarea = "<div style='background-color:RGB(234,241,246); height:" + (maxHeight + 50).ToString() + "px;width:" + (maxWidth + 50).ToString() + "px;'> &nbsp; </div>" + screenarea

    End Sub


    Public Sub build_menu()
        menu = "<div style='overflow:hidden;white-space:nowrap;'> "

        LoopMenuElements(sapgui.GuiActiveWindow.findbyid("mbar").children, 0, "")

        menu &= "</div>"
    End Sub

    ''' <summary>
    ''' Each top-level menu becomes its own select. Submenus below that level are flattened into
    ''' options whose text carries the submenu path. For example, Edit holding Selections holding
    ''' All gives the option "Selections -&gt; All" inside the Edit select. Non-menu nodes such as
    ''' separators are skipped.
    ''' </summary>
    Private Sub LoopMenuElements(nodes As SAPFEWSELib.GuiComponentCollection, level As Integer, prefix As String)

        For Each node As SAPFEWSELib.GuiComponent In nodes
            If node.Type = "GuiMenu" Then
                Dim children As SAPFEWSELib.GuiComponentCollection = node.Children
                If children.Count > 0 Then
                    If level = 0 Then
                        menu &= getMenuStartTagHtml(node)
                        LoopMenuElements(children, level + 1, prefix)
                        menu &= getMenuEndTagHtml(node)
                    Else
                        LoopMenuElements(children, level + 1, prefix + CType(node, SAPFEWSELib.GuiMenu).Text + " -> ")
                    End If
                Else
                    menu &= getMenuItemHtml(node, prefix)
                End If
            End If
        Next

    End Sub

    Public Function getMenuItemHtml(b As SAPFEWSELib.GuiMenu, prefix As String) As String
        Dim html As String = ""

        ' Blank or disabled entries produce no option, and then no short id is used up for them.
        If b.text.Trim() <> "" AndAlso b.changeable Then
            html = "<option value='" + shortid_from_id(b.id) + "'>" + HttpUtility.HtmlEncode(prefix + b.Text) + "</option>"
        End If
        Return html
    End Function


    Public Function getMenuStartTagHtml(b As SAPFEWSELib.GuiMenu) As String
        Dim html As String = ""

        ' The first option has an empty value and shows the menu title, so the select rests on the
        ' title until an entry is picked.
        html = "<div style='float:left; width:120px; margin-right: 8px; overflow:hidden;'><select  class='sapmenu' onchange='menu_click(this);'><option value=''>" + HttpUtility.HtmlEncode(b.text) + "</option>"

        Return html
    End Function

    Public Function getMenuEndTagHtml(b As SAPFEWSELib.GuiMenu) As String
        Dim html As String = ""

        html = "</select></div>"

        Return html
    End Function


    ''' <summary>
    ''' Containers are both rendered, if their type is known, and descended into. Nested controls
    ''' therefore appear after their container in screenarea.
    ''' </summary>
    Private Sub LoopAreaElements(nodes As SAPFEWSELib.GuiComponentCollection)
        For Each node As SAPFEWSELib.GuiComponent In nodes

            Select Case node.Type
                Case "GuiTextField"
                    screenarea = screenarea + getTextFieldHtml(node)
                Case "GuiBox"
                    screenarea = screenarea + getBoxHtml(node)
                Case "GuiLabel"
                    screenarea = screenarea + getLabelHtml(node)
                Case "GuiCTextField"
                    screenarea = screenarea + getCTextFieldHtml(node)
                Case "GuiButton"
                    screenarea = screenarea + getButtonHtml(node)
                Case "GuiCheckBox"
                    screenarea = screenarea + getCheckBoxHtml(node)
                Case "GuiComboBox"
                    screenarea = screenarea + getComboBoxHtml(node)
                Case "GuiTabStrip"
                    screenarea = screenarea + getTabStripHtml(node)
                Case "GuiTableControl"
                    screenarea = screenarea + getTableControlHtml(node)
                Case "GuiRadioButton"
                    screenarea = screenarea + getRadioButtonHtml(node)
                Case Else
                    unhandled_nodes += node.Type + "<br>"
            End Select

            ' ContainerType is a Boolean property of the component; when it is True, the same loop
            ' runs over the children.
            If node.ContainerType Then
                LoopAreaElements(node.Children)
            End If

        Next

    End Sub

    Public Function getLabelHtml(b As SAPFEWSELib.GuiLabel) As String
        Dim html As String = ""

        Dim strCSS As String = "saplabel"

        If b.IsLeftLabel Then
            strCSS = "saplabel sapleftlabel"
        End If

        html = "<div class='" + strCSS + "' style='" + getPixelPosition(b.ScreenLeft, b.ScreenTop, b.Width) + "'>" + HttpUtility.HtmlEncode(b.text) + "</div>"
        Return html
    End Function


    ''' <summary>
    ''' Places the header at the x position and width of the column's first cell. It sits 20 units
    ''' below the table's top when the table has a title, or at the table's top when the title is
    ''' empty. A column with no cells produces no markup.
    ''' </summary>
    Public Function getTableColumnHtml(t As SAPFEWSELib.GuiTableControl, b As SAPFEWSELib.GuiTableColumn) As String
        Dim html As String = ""

        Dim strCSS As String = "saptablecolumnheader"

        If (b.Count > 0) Then
            Dim left As Integer = (b.Item(0).ScreenLeft)
            Dim top As Integer = t.screentop + 20
            If (t.Text = "") Then
                top = t.screentop
            End If

            Dim width As Integer = (b.Item(0).Width)

            html = "<div class='" + strCSS + "' style='" + getPixelPosition(left, top, width) + "' title='" + HttpUtility.HtmlEncode(b.Tooltip) + "' >" + HttpUtility.HtmlEncode(b.Title) + "</div>"
        End If

        Return html
    End Function


    Public Function getBoxHtml(b As SAPFEWSELib.GuiBox) As String
        Dim html As String = ""

        Dim strCSS As String = "sapbox"
        ' Inset by 7 units on each side. For example, a box at left 10 and width 100 is drawn from
        ' 17 with width 86, before scaling.
        html = "<div class='" + strCSS + "' style='" + getPixelPosition(b.ScreenLeft + 7, b.ScreenTop, b.Width - 14) + "'>" + HttpUtility.HtmlEncode(b.text) + "</div>"

        Return html
    End Function


    Public Function getTextFieldHtml(b As SAPFEWSELib.GuiTextField) As String
        Dim html As String = ""

        Dim strCSS As String
        Dim width = b.Width

        ' Editable fields are narrowed by 3 units. Read-only fields keep their full width and take
        ' the left-label style when SAP marks them as one.
        If b.Changeable Then
            strCSS = "sapinput"
            width = width - 3
        Else
            strCSS = "sapinputreadonly"
            If b.IsLeftLabel Then strCSS += " sapleftlabel"
        End If

        ' The onchange handler sets data-changed to X on the input.
        html = "<input class='" + strCSS + "' type='text' id='" + shortid_from_id(b.Id) + "' onchange='this.setAttribute(""data-changed"", ""X"");' onfocus='set_focus(this);'  " +
               " value='" + HttpUtility.HtmlEncode(b.text) + "' style='" + getPixelPosition(b.ScreenLeft, b.ScreenTop, width) + "'>"
        Return html
    End Function

    Public Function getCTextFieldHtml(b As SAPFEWSELib.GuiCTextField) As String
        Dim html As String = ""

        Dim strCSS As String = "sapinput"
        Dim width = b.Width

        If b.Changeable Then
            strCSS = "sapinput"
            width = width - 3
        Else
            strCSS = "sapinputreadonly"
            If b.IsLeftLabel Then strCSS += " sapleftlabel"
        End If
        html = "<input class='" + strCSS + "' type='text' id='" + shortid_from_id(b.Id) + "' onchange='this.setAttribute(""data-changed"", ""X"");' onfocus='set_focus(this);'  " +
               "value='" + HttpUtility.HtmlEncode(b.text) + "' style='" + getPixelPosition(b.ScreenLeft, b.ScreenTop, width) + "'>"
        Return html
    End Function

    ''' <summary>
    ''' A checked box carries value X and an unchecked one an empty value. The onchange script keeps
    ''' the value in step with the checked state.
    ''' </summary>
    Public Function getCheckBoxHtml(b As SAPFEWSELib.GuiCheckBox) As String
        Dim html As String = ""

        Dim strCSS As String = "sapcheckbox"
        If Not b.Changeable Then strCSS = "sapcheckboxreadonly"

        Dim checked As String = ""
        Dim value As String = ""
        If b.Selected Then
            checked = " checked "
            value = "X"
        End If


        Dim id = shortid_from_id(b.Id)

        Dim script As String = " onchange='if (this.checked) {this.value=""X""} else {this.value=""""}; this.setAttribute(""data-changed"", ""X"")' "

        html = "<label for='" + id + "' style='" + getPixelPosition(b.ScreenLeft, b.ScreenTop, b.Width) + "'>"
        html = html + "<input " + script + checked + " class='" + strCSS + "' type='checkbox' id='" + id + "' value='" + value + "'>"
        html = html + HttpUtility.HtmlEncode(b.text)
        html = html + "</label>"
        Return html
    End Function


    Public Function getRadioButtonHtml(b As SAPFEWSELib.GuiRadioButton) As String
        Dim html As String = ""

        Dim strCSS As String = "sapradiobutton"
        If Not b.Changeable Then strCSS = "sapradiobuttonreadonly"

        Dim checked As String = ""
        Dim value As String = ""
        If b.Selected Then
            checked = " checked "
            value = "X"
        End If


        Dim id = shortid_from_id(b.Id)

        ' Builds one name shared by every radio button in the SAP group: the hash codes of the
        ' members' ids are sorted and concatenated. Sorting makes the name the same whatever order
        ' GroupMembers yields, so the browser groups the same buttons SAP does.
        Dim strName As String = " name='"
        Dim alItem As New ArrayList

        For Each i As SAPFEWSELib.GuiComponent In b.GroupMembers
            If i.Type = "GuiRadioButton" Then
                alItem.Add(i.Id.GetHashCode().ToString())
            End If
        Next
        alItem.Sort()
        For Each s As String In alItem
            strName += s
        Next
        strName += "' "

        Dim script As String = " onchange='change_radiobutton(this);' "
        html = "<label for='" + id + "' style='" + getPixelPosition(b.ScreenLeft, b.ScreenTop, b.Width) + "'>"
        html = html + "<input " + script + checked + " class='" + strCSS + "' type='radio' id='" + id + "' value='" + value + "'" + strName + ">"
        html = html + HttpUtility.HtmlEncode(b.text)
        html = html + "</label>"
        Return html
    End Function

    Public Function getComboBoxHtml(b As SAPFEWSELib.GuiComboBox) As String
        Dim html As String = ""

        Dim width As Integer = b.Width
        Dim strCSS As String
        If Not b.Changeable Then
            strCSS = "sapcomboboxreadonly"
        Else
            strCSS = "sapcombobox"
        End If
        html = "<select class='" + strCSS + "'  onchange='this.setAttribute(""data-changed"", ""X"");' ' id='" + shortid_from_id(b.Id) + "' style='position:absolute;" + getPixelPosition(b.ScreenLeft, b.ScreenTop, width) + "'>"

        ' The current key is read before the options are built, so the option whose trimmed key
        ' equals it is marked selected.
        Dim value As String = sapgui.GetField(b.ID, False).Trim()

        Dim dt As New DataTable
        ' The entries are reloaded into combobox only when a different combobox name is rendered.
        ' Consecutive renders of the same combobox reuse the loaded list.
        If combobox_current_name <> b.Name Then
            sapgui.ComboBoxToFolder(combobox, b.ID)
            combobox_current_name = b.Name
        End If


        For Each d As dropdownitem In combobox
            Dim sel = ""
            If d.keyfield.Trim() = value Then sel = "selected"
            html += "<option  value='" + HttpUtility.HtmlEncode(d.keyfield) + "' " + sel + " >" + HttpUtility.HtmlEncode(d.textfield) + "</option>"
        Next

        html += "</select>"
        Return html
    End Function

    ''' <summary>
    ''' Always starts with an OK button and the okcode input. After that, only the buttons named in
    ''' the Select appear, each with a fixed icon. Wider spacing separates the save, navigation and
    ''' paging groups.
    ''' </summary>
    Public Sub build_toolbar()
        toolbar = "<img onclick='enter();' src='../sapicons/S_F_OKAY.gif' class='sapokbutton' >"
        toolbar += "<input class='sapokcode' type='text' id='okcode' onkeydown='return okcode_keydown(this, event);'>"

        Dim tb As SAPFEWSELib.GuiToolbar = sapgui.GuiActiveWindow.findbyid("tbar[0]")

        For Each b As SAPFEWSELib.GuiComponent In tb.Children

            If b.Type = "GuiButton" Then
                Select Case b.name
                    Case "btn[11]"
                        toolbar += getIconButtonHtml(b.Id, b.tooltip, "F_SAVE", b.changeable)
                        toolbar += "&nbsp;&nbsp;&nbsp;&nbsp;&nbsp"
                    Case "btn[3]"
                        toolbar += getIconButtonHtml(b.Id, b.tooltip, "F_BACK", b.changeable)
                        toolbar += "&nbsp;"
                    Case "btn[15]"
                        toolbar += getIconButtonHtml(b.Id, b.tooltip, "F_ENDT", b.changeable)
                        toolbar += "&nbsp;"
                    Case "btn[12]"
                        toolbar += getIconButtonHtml(b.Id, b.tooltip, "F_CANC", b.changeable)
                        toolbar += "&nbsp;&nbsp;&nbsp;&nbsp;&nbsp"

                    Case "btn[80]"
                        toolbar += getIconButtonHtml(b.Id, b.tooltip, "B_PAGL", b.changeable)
                        toolbar += "&nbsp;"
                    Case "btn[81]"
                        toolbar += getIconButtonHtml(b.Id, b.tooltip, "B_COLL", b.changeable)
                        toolbar += "&nbsp;"
                    Case "btn[82]"
                        toolbar += getIconButtonHtml(b.Id, b.tooltip, "B_COLR", b.changeable)
                        toolbar += "&nbsp;"
                    Case "btn[83]"
                        toolbar += getIconButtonHtml(b.Id, b.tooltip, "B_PAGR", b.changeable)
                        toolbar += "&nbsp;&nbsp;&nbsp;&nbsp;&nbsp"

                End Select
            End If

        Next

    End Sub


    Public Function getButtonHtml(b As SAPFEWSELib.GuiButton) As String
        Dim html As String = ""

        ' Label fallback is the text, then the tooltip, then the name. A trailing parenthesised
        ' part is then cut, so "Execute (F8)" becomes "Execute ". This trimming happens only when
        ' the text was blank.
        Dim txt As String = b.Text
        If txt.Trim() = "" Then
            txt = b.Tooltip
            If txt.Trim() = "" Then
                txt = b.Name
            End If

            'abc (label) -> abc
            If txt.Contains("(") AndAlso txt.EndsWith(")") Then
                txt = txt.Substring(0, txt.IndexOf("("))

            End If
        End If
        Dim tp As String = b.Tooltip
        If tp = "" Then tp = txt

        'disabled
        Dim dsbld As String = ""
        If Not b.Changeable Then dsbld = "disabled"


        ' An icon button narrower than 30 units is drawn as a fixed 24px icon-only button.
        ' Otherwise a normal button is drawn, with its icon in front of the label. A disabled
        ' button gets the class sapbuttondisabled.
        If b.IconName.Trim() <> "" AndAlso b.Width < 30 Then
            html = "<div style='" + getPixelPosition(b.ScreenLeft, b.ScreenTop, 24) + "'><button " + dsbld + " style = 'width:24px; background-position:center;background-repeat:no-repeat; background-image: url(../sapicons/S_" + b.iconname + ".gif)'  onclick='button_click(this);' title='" + HttpUtility.HtmlEncode(tp) + "'  type='button' class='sapbutton" + dsbld + "' id='" + HttpUtility.HtmlEncode(shortid_from_id(b.Id)) + "' >&nbsp;</button></div>"
        Else
            html = "<button  style='" + getPixelPosition(b.ScreenLeft, b.ScreenTop, b.Width) + "' type='button' class='sapbutton" + dsbld + "' id='" + HttpUtility.HtmlEncode(shortid_from_id(b.Id)) + "'  onclick='button_click(this);' title='" + HttpUtility.HtmlEncode(tp) + "'>"
            If b.IconName.Trim() <> "" Then
                html += "<img src='../sapicons/S_" + b.iconname + ".gif' style='margin: 0px;'> "
            End If
            html += HttpUtility.HtmlEncode(txt)
            html += "</button>"
        End If

        Return html
    End Function


    ''' <summary>
    ''' Takes the full SAP id and registers it in ids itself.
    ''' </summary>
    Public Function getIconButtonHtml(id As String, tooltip As String, iconname As String, changeable As Boolean) As String
        Dim html As String = ""

        Dim dsbld As String = ""
        If Not changeable Then dsbld = "disabled"
        html = "<button " + dsbld + " style='opacity:0.7; width:24px; background-position:center;background-repeat:no-repeat; background-image: url(../sapicons/S_" + iconname + ".gif)'  onclick='button_click(this);' title='" + HttpUtility.HtmlEncode(tooltip) + "'  type='button' class='sapbutton" + dsbld + "' id='" + HttpUtility.HtmlEncode(shortid_from_id(id)) + "' >&nbsp;</button>"
        Return html
    End Function


    Public Function getTabStripHtml(b As SAPFEWSELib.GuiTabStrip) As String
        Dim html As String = ""

        ' No width is passed, so no width style is written and maxWidth grows only to the strip's
        ' left edge.
        html = "<div class='saptabstrip' style='white-space:nowrap; " + getPixelPosition(b.ScreenLeft, b.ScreenTop) + "'>"

        Dim children As SAPFEWSELib.GuiComponentCollection = b.Children
        For Each n As SAPFEWSELib.GuiComponent In children
            Select Case n.Type
                Case "GuiTab"
                    ' The selected tab is drawn without an onclick handler, so clicking it
                    ' triggers no button_click.
                    If n.Id = b.SelectedTab.Id Then
                        html = html + getSelectedTabHtml(n)
                    Else
                        html = html + getTabHtml(n)
                    End If

            End Select
        Next

        html = html + "</div>"
        Return html
    End Function


    Public Function getTableControlHtml(b As SAPFEWSELib.GuiTableControl) As String
        Dim html As String = ""

        ' Only the table's title and one header per GuiTableColumn are drawn here; cells inside
        ' the table are not.
        html = "<div class='saptabletitle' style='white-space:nowrap; " + getPixelPosition(b.ScreenLeft, b.ScreenTop, b.Width) + "'>"
        html = html + HttpUtility.HtmlEncode(b.Text)
        html = html + "</div>"

        Dim children As SAPFEWSELib.GuiComponentCollection = b.Columns
        For Each n As SAPFEWSELib.GuiComponent In children
            Select Case n.Type
                Case "GuiTableColumn"

                    html = html + getTableColumnHtml(b, n)

            End Select
        Next
        Return html
    End Function

    Public Function getSelectedTabHtml(b As SAPFEWSELib.GuiTab) As String
        Dim html As String = ""

        Dim txt As String = b.Text
        If txt.Trim() = "" Then txt = b.Tooltip

        html = "<button title='" + HttpUtility.HtmlEncode(b.Tooltip) + "'  type='button' class='sapselectedtab' id='" + HttpUtility.HtmlEncode(shortid_from_id(b.Id)) + "' >" + HttpUtility.HtmlEncode(txt) + "</button>"

        Return html
    End Function

    Public Function getTabHtml(b As SAPFEWSELib.GuiTab) As String
        Dim html As String = ""

        Dim txt As String = b.Text
        If txt.Trim() = "" Then txt = b.Tooltip
        html = "<button  onclick='button_click(this);' title='" + HttpUtility.HtmlEncode(b.Tooltip) + "'  type='button' class='saptab' id='" + HttpUtility.HtmlEncode(shortid_from_id(b.Id)) + "' >" + HttpUtility.HtmlEncode(txt) + "</button>"

        Return html
    End Function


    ''' <summary>
    ''' Must run after every action that may change the screen. Short ids from the previous render
    ''' point at the old screen, and the next render needs numbering to start again at X-1. It also
    ''' clears inputfocusid and counts the screen step.
    ''' </summary>
    Public Sub initialize_screen_data()
        ids.Clear()
        inputfocusid = ""
        screen_stepno += 1
        If recording_active Then
            recorded_script = recorded_script + "<br><br><span style='color:#008000;'> ' Current ScreenId: " + HttpUtility.HtmlEncode(sapgui.ScreenId) + "</span>"
        End If

    End Sub

    ''' <summary>
    ''' Order matters: pending input values are applied and the id is resolved while the old id
    ''' table is still valid. Only then is the click sent and the table cleared. On failure, a
    ''' recording session calls nextscreen with "menu_administration"; other sessions get the
    ''' exception message through InfoMessage.
    ''' </summary>
    Public Sub menu_select()
        setInputValues()
        Dim id As String = ic.ActionParameter()
        If recording_active Then
            Dim name = sapgui.GuiActiveWindow.FindById(id_from_short(id)).Name
            recorded_script = recorded_script + "<br> sapgui.Click(""" + HttpUtility.HtmlEncode(name) + """)"
        End If

        Try
            sapgui.Click(id_from_short(id))

        Catch ex As Exception
            If recording_active Then mys10cis.ic.nextscreen("menu_administration") Else ic.InfoMessage("", "Error: " + ex.Message)
        End Try

        initialize_screen_data()
    End Sub

    ''' <summary>
    ''' Same flow as menu_select, for buttons and tabs in the screen area and toolbar.
    ''' </summary>
    Public Sub button_click()
        setInputValues()
        Dim id As String = ic.ActionParameter()
        If recording_active Then
            Dim name = sapgui.GuiActiveWindow.FindById(id_from_short(id)).Name
            recorded_script = recorded_script + "<br> sapgui.Click(""" + HttpUtility.HtmlEncode(name) + """)"
        End If
        Try
            sapgui.Click(id_from_short(id))
        Catch ex As Exception
            If recording_active Then mys10cis.ic.nextscreen("menu_administration") Else ic.InfoMessage("", "Error: " + ex.Message)
        End Try
        initialize_screen_data()
    End Sub

    ''' <summary>
    ''' The action parameter is passed as is to sapgui.Enter. Outside recording, an exception here
    ''' is swallowed without a message.
    ''' </summary>
    Public Sub enter()
        setInputValues()
        If recording_active Then
            recorded_script = recorded_script + "<br> sapgui.Enter(""" + HttpUtility.HtmlEncode(ic.ActionParameter()) + """)"
        End If

        Try
            sapgui.Enter(ic.ActionParameter())
        Catch ex As Exception
            If recording_active Then mys10cis.ic.nextscreen("menu_administration")
        End Try
        initialize_screen_data()
    End Sub

    ''' <summary>
    ''' Converts SAP coordinates to a CSS position and optional width, and grows the screen extents
    ''' with the unscaled values. For example, left 50, top 10, w 20 gives left 55px, top -20px and
    ''' width 21px. Convert.ToInt32 rounds a Decimal half to even, so left 15 becomes 16.5 and then
    ''' 16. Leaving w at -1 writes no width, and maxWidth then grows only to left.
    ''' </summary>
    Public Function getPixelPosition(left As Integer, top As Integer, Optional w As Integer = -1) As String
        Dim s As String = ""
        Dim x As Integer = Convert.ToInt32(left * facX) + offsetX
        Dim y As Integer = Convert.ToInt32(top * facY) + offsetY
        s = " position:absolute; left:" + x.ToString() + "px;top:" + y.ToString() + "px;"
        maxWidth = Math.Max(maxWidth, left + w + 1)
        maxHeight = Math.Max(maxHeight, top)
        If w > -1 Then
            Dim width As Integer = Convert.ToInt32(w * facX) - 1
            s += "width:" + width.ToString() + "px; overflow:hidden;"
        End If
        Return s
    End Function

    ''' <summary>
    ''' Uses the same width formula as getPixelPosition, but leaves the tracked extents unchanged.
    ''' </summary>
    Public Function getPixelWidth(w As Integer) As String
        Dim s As String = ""
        Dim width As Integer = Convert.ToInt32(w * facX) - 1
        s = "width:" + width.ToString() + "px; overflow:hidden;"
        Return s
    End Function

    ''' <summary>
    ''' inputvalues is read as a JSON object from short ids to values, and each pair is written to
    ''' the matching SAP field. An empty object writes nothing. After that, the field named by
    ''' inputfocusid, translated through the same id table, is clicked.
    ''' </summary>
    Public Sub setInputValues()
        Dim js As New JavaScriptSerializer
        Dim s As Dictionary(Of String, Object) = js.DeserializeObject(inputvalues)
        For Each kv As KeyValuePair(Of String, Object) In s
            sapgui.SetField(id_from_short(kv.Key), kv.Value.ToString())
            If recording_active Then
                Dim name = sapgui.GuiActiveWindow.FindById(id_from_short(kv.Key)).Name
                recorded_script = recorded_script + "<br> sapgui.SetField(""" + HttpUtility.HtmlEncode(name) + """, """ + HttpUtility.HtmlEncode(kv.Value.ToString().Trim()) + """)"
            End If
        Next
        ' focus nochmal setzen
        If inputfocusid <> "" Then
            sapgui.Click(id_from_short(inputfocusid))
            If recording_active Then
                Dim name = sapgui.GuiActiveWindow.FindById(id_from_short(inputfocusid)).Name
                recorded_script = recorded_script + "<br> sapgui.Click(""" + HttpUtility.HtmlEncode(name) + """)"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends on every call, duplicates included, so one SAP id rendered twice gets two short ids.
    ''' The first id of a screen becomes "X-1".
    ''' </summary>
    Public Function shortid_from_id(id As String) As String
        ids.Add(id)
        Return "X-" + ids.Count.ToString()
    End Function

    ''' <summary>
    ''' Drops the two-character prefix and uses the rest as a 1-based index, so "X-3" returns
    ''' ids(2).
    ''' </summary>
    Public Function id_from_short(shortid As String) As String
        Return ids(CInt(shortid.Substring(2)) - 1)
    End Function

End Class
