' Loads one material's data for display. display_details and display_texts call RFC functions with
' the material number, sales organisation and distribution channel, then turn the tab-separated
' result lines into fields and an HTML text block. The other three display methods drive a SAP GUI
' session through transaction VA01. They enter a one-item order and read its schedule lines,
' pricing conditions or plant availability into folders. display_details also builds an image tag,
' and copies the image into the session temp folder when it lies outside the web root. The build_
' methods each fill one property from a veltemex add-on call.
Imports System.Text
Imports SAPFEWSELib
Imports NormeLor
Imports System.Web

Public Class mara
Inherits S10_mara

    Public Sub display_details(ByVal matnr As String, ByVal vkorg As String, ByVal vtweg As String)

        Me.matnr = matnr

        ' Raised once per call; display_texts and display_availability raise their own counters,
        ' so each counter moves only when its own view is reloaded.
        changelevel += 1

        'Übertrage Parameter an RFC
        material_input.Clear()
        material_output.Clear()

        Dim record As simplestring

        ' The RFC gets its parameters as three ordered records: material number, sales
        ' organisation, distribution channel; display_texts sends them in the same order.
        record = material_input.AddNew()
        record.content = matnr

        record = material_input.AddNew()
        record.content = vkorg

        record = material_input.AddNew()
        record.content = vtweg

        'RFC aufrufen:
        ic.RfcRequest("CIS.MATERIAL", "S", material_input, material_output, True, "")

        ' Runs the deferred calls after the request; every message collected in rfcmessages is
        ' passed to ErrorMessage with an empty first argument.
        ic.RfcExecuteDeferredCalls(rfcmessages)

        For Each nextmsg As rfcmsg In rfcmessages
            ic.ErrorMessage("", nextmsg.msg)
        Next

        'Kopfanstellen
        If material_output.Count = 0 Then
            ic.ErrorMessage("", "Material not found")
        End If

        Dim interim As String
        ' The details arrive as the first output record, one tab-separated line; index 0 of the
        ' split is not read, and fields are taken from index 1 on in a fixed order that has to
        ' match the RFC's column order.
        interim = DirectCast(material_output.Item(0), simplestring).content
        Dim parts() As String
        parts = interim.Split(vbTab)
        ' partnumber is advanced before each read, so the first field read is parts(1); adding a
        ' field means adding one increment-and-read pair at the matching position.
        Dim partnumber As Integer = 0

        partnumber += 1
        maktx = parts(partnumber)
        partnumber += 1
        meins = parts(partnumber)

        partnumber += 1
        mtart = parts(partnumber)
        partnumber += 1
        mtarttext = parts(partnumber)

        partnumber += 1
        matkl = parts(partnumber)
        partnumber += 1
        matkltext = parts(partnumber)

        partnumber += 1
        ' Numeric text is shortened for display: whitespace is trimmed, then trailing zeros,
        ' commas and points in that order, e.g. "12,500" becomes "12,5" and "2,000" becomes "2".
        charbrgew = parts(partnumber).Trim.TrimEnd("0").TrimEnd(",").TrimEnd(".")
        partnumber += 1
        charntgew = parts(partnumber).Trim.TrimEnd("0").TrimEnd(",").TrimEnd(".")
        partnumber += 1
        gewei = parts(partnumber)
        partnumber += 1
        charvolum = parts(partnumber).Trim.TrimEnd("0").TrimEnd(",").TrimEnd(".")
        partnumber += 1
        voleh = parts(partnumber)

        partnumber += 1
        charaumng = parts(partnumber).Trim.TrimEnd("0").TrimEnd(",").TrimEnd(".")

        partnumber += 1
        mvkebonu = parts(partnumber)
        partnumber += 1
        tvbotvtext = parts(partnumber)

        partnumber += 1
        mvkeprovg = parts(partnumber)
        partnumber += 1
        tvprtvtext = parts(partnumber)

        partnumber += 1
        mfrpn = parts(partnumber)
        partnumber += 1
        bismt = parts(partnumber)


        ' Cleared first so a material without an image, or whose copy target fails the folder
        ' check, shows no image left over from an earlier call.
        imagehtml = ""

        Dim productimagepath As String
        ' An empty result means the material has no image.
        productimagepath = veltemex.AddonStringRequest("ProductImagePath", matnr)

        If productimagepath <> "" Then

            Dim displaypath As String = ""

            ' An image under the web root is served in place: the root prefix is cut off and
            ' replaced by three levels up, e.g. root C:\site and image C:\site\img\a.png give
            ' ../../../img/a.png once backslashes become slashes.
            If productimagepath.StartsWith(ic.Session.RootPath) Then

                Dim rootpathlength As Integer = ic.Session.RootPath.Length

                displaypath = "../../.." + productimagepath.Substring(rootpathlength)

                displaypath = displaypath.Replace("\", "/")

            Else

                Dim displayfilename As String
                ' Otherwise the image is copied into the session temp folder under a name built
                ' from the material number.
                displayfilename = ic.Session.RootPath + "\" + ic.Session.TempPath + "\productimage." + matnr + ".png"

                ' The copy, which overwrites an existing file, happens only when the built name
                ' resolves to a file directly inside the temp folder; a material number with a
                ' separator or '..' would move it elsewhere, and displaypath then stays empty.
                If IsDirectlyInFolder(displayfilename, ic.Session.RootPath + "\" + ic.Session.TempPath) Then
                    System.IO.File.Copy(productimagepath, displayfilename, True)
                    displaypath = "../../../" + ic.Session.TempPath + "\productimage." + matnr + ".png"
                End If

            End If

            If displaypath <> "" Then
                imagehtml = "<img style='max-height:300px; border: 1px solid #a0a0a0;-moz-border-radius:4px;-webkit-border-radius:4px; border-radius:4px; margin-right:4px;' src='" + displaypath + "'>"
            End If

        End If

        ' Each details load resets both dates to today, as yyyy-MM-dd strings and as Date values;
        ' display_availability later overwrites the strings with its parameters.
        deliverydate = Date.Today.ToString("yyyy-MM-dd")
        pricedate = Date.Today.ToString("yyyy-MM-dd")

        date_delivery = Date.Today
        date_price = Date.Today

    End Sub

    Public Sub display_texts(ByVal matnr As String, ByVal vkorg As String, ByVal vtweg As String)

        Me.matnr = matnr

        ' Cleared before the call so the property holds no earlier material's texts while
        ' rebuilding.
        texts_html = ""

        texts_changelevel += 1

        'Übertrage Parameter an RFC
        material_input.Clear()
        material_output.Clear()

        Dim record As simplestring

        record = material_input.AddNew()
        record.content = matnr

        record = material_input.AddNew()
        record.content = vkorg

        record = material_input.AddNew()
        record.content = vtweg

        'RFC aufrufen:
        ic.RfcRequest("CIS.MATERIAL_TEXTS", "S", material_input, material_output, False, "")

        Dim output As StringBuilder = New StringBuilder
        output.Append("<div style='font-size:13px;'>")

        Dim parsecount As Integer = 0
        Dim hittexts As Integer = 0

        Dim interim As String = ""

        ' Output lines form groups: a header line "count<TAB>type<TAB>title" followed by count
        ' lines of text. parsecount holds how many text lines of the current group are still due;
        ' while it is above zero a line is body text, otherwise it is read as the next header.
        For Each nextline As simplestring In material_output

            If parsecount > 0 Then

                ' Body lines are appended as HTML with uppercase <P> tags turned into spaced DIVs
                ' (the Replace calls are case-sensitive); the row is closed after the group's last
                ' line.
                output.Append(nextline.content.Replace("<P>", "<DIV style='margin-bottom:5px;'>").Replace("</P>", "</DIV>"))

                parsecount -= 1
                If parsecount = 0 Then
                    output.Append("</td></tr>")
                End If

            Else

                Dim parts() As String = nextline.content.Split(vbTab)
                ' The count is converted from text implicitly; a header with count 0 opens no row,
                ' so the next line is again taken as a header. Example: header
                ' "2<TAB>Z001<TAB>Sales note" gives a row of class config-mvke-text-display-z001
                ' titled Sales note, filled by the next two lines.
                parsecount = parts(0)

                Dim lineclass As String = "config-mvke-text-display-" + parts(1).Trim.ToLower

                If parsecount > 0 Then

                    hittexts += 1
                    ' The table is opened only on the first group that has text, so a material
                    ' without texts gets the placeholder below instead of an empty table.
                    If hittexts = 1 Then
                        output.Append("<table class='showtextarea' style='width:100%; margin-right:20px;'>")
                    End If

                    output.Append("<tr class='" + lineclass + "' style='padding-bottom:10px;'><td style='width:150px; vertical-align:top;'>" + HttpUtility.HtmlEncode(parts(2)) + "</td><td>")

                End If

            End If

        Next

        If hittexts > 0 Then

            output.Append("</table>")

        Else

            output.Append("<div style='margin:4px 0px 0px 15px; font-style:italic; font-size:10pt;'>")
            ' The placeholder text comes from the message table under key TEXTSTRING_TEXTE_LEER
            ' and is HTML-encoded.
            output.Append(HttpUtility.HtmlEncode(ic.MessageText("TEXTSTRING_TEXTE_LEER")))
            output.Append("</div>")

        End If

        texts_html = output.ToString

    End Sub

    Public Sub display_availability(ByVal kunnr As String, ByVal matnr As String, ByVal vkorg As String, ByVal vtweg As String, ByVal spart As String, ByVal parquantity As String, ByVal pardeliverydate As String, ByVal parpricedate As String)

        ' Opens its own SAP GUI session and closes it with QuitSapgui at the end;
        ' display_conditions instead works in a session handed in by the caller.
        Dim sapgui As guinet.sapguisession = veltemex.saplogon()

        Me.matnr = matnr
        Dim mys10cis As veltemex = veltemex.mys10cis

        quantity = parquantity
        deliverydate = pardeliverydate
        pricedate = parpricedate

        availability_changelevel += 1

        ' The /N prefix ends whatever transaction is open and starts VA01 fresh, so entry always
        ' begins on the initial screen.
        sapgui.Enter("/NVA01", True, False, False)

        Dim auart As String
        ' The order type is configured under dictionary key AUARTVA01; the sales office is cleared
        ' explicitly.
        auart = veltemex.dictionary.GetItem("AUARTVA01")
        sapgui.SetField("VBAK-AUART", auart)

        sapgui.SetField("VBAK-VKORG", vkorg)
        sapgui.SetField("VBAK-VTWEG", vtweg)
        sapgui.SetField("VBAK-SPART", spart)
        sapgui.SetField("VBAK-VKBUR", "")
        If sapgui.Enter("", True, True, True) = False Then
            ' The message text is read before logging on again, because the new session would no
            ' longer carry it.
            Dim sapmessage As String = sapgui.MessageText
            sapgui = veltemex.saplogon()
            ic.ErrorMessage("", sapmessage)
        End If

        sapgui.SetField("KUAGV-KUNNR", kunnr)

        sapgui.SetField("RV45A-KETDAT", mys10cis.formatDate(deliverydate))
        sapgui.SetField("VBKD-PRSDT", mys10cis.formatDate(pricedate))
        ' A fixed purchase order reference "REF" is entered; no save step follows in this method.
        sapgui.SetField("VBKD-BSTKD", "REF")

        ' Material and quantity go into row 0 of the item table, making a one-item order.
        sapgui.SetTableCell(0, "RV45A-MABNR", matnr)
        sapgui.SetTableCell(0, "RV45A-KWMENG", quantity)

        sapgui.Enter("", True, False, True)

        ' Anzahl der Meldungen, die im Einzelposten zu übergehen sind
        veltemex.mys10cis.Skip_VA_PopUps("SAPMV45A.4001")

        'Zur Positionsanzeige schwenken:
        sapgui.DoubleClickTableCell(0, "VBAP-POSNR")

        ' After the double-click on item row 0, the item detail screen supplies net value,
        ' delivery date, currency and pricing date as text.
        vbapnetwr = sapgui.GetField("VBAP-NETWR")
        rv45aetdat = sapgui.GetField("RV45A-ETDAT")
        vbakwaerk = sapgui.GetField("VBAK-WAERK")
        vbkdprsdt = sapgui.GetField("VBKD-PRSDT")

        ' Function code =T\07 switches the item screen to the tab whose table control
        ' SAPMV45A_TCTRL_PEIN is copied into schedules.
        sapgui.Enter("=T\07", True, False, True)
        sapgui.TableToFolder(schedules, "SAPMV45A_TCTRL_PEIN")

        ' Rows are removed from the end while their etdat is blank, stopping at the first filled
        ' row, so blank rows between filled ones stay.
        Do While schedules.Count > 0
            If DirectCast(schedules.Item(schedules.Count - 1), schedule).etdat.Trim = "" Then
                schedules.RemoveAt(schedules.Count - 1)
            Else
                Exit Do
            End If
        Loop

        Dim cumqty As Decimal = 0

        ' wmeng is rewritten as a running open quantity: cumulative ordered minus cumulative
        ' confirmed. E.g. rows (wmeng 10, bmeng 4) and (0, 6) become wmeng 6 and 0. vrkme2 copies
        ' the unit so the open and confirmed columns can be blanked independently.
        For Each nextsched As schedule In schedules
            cumqty = cumqty + veltemex.decparse(nextsched.wmeng)
            cumqty = cumqty - veltemex.decparse(nextsched.bmeng)
            nextsched.wmeng = veltemex.decformat(cumqty)
            nextsched.vrkme2 = nextsched.vrkme
            ' These checks compare text, so a quantity and its unit are blanked only when the text
            ' is exactly "0"; for wmeng that depends on decformat's output.
            If nextsched.bmeng = "0" Then
                nextsched.Slot.bmeng.SetNull()
                nextsched.Slot.vrkme.SetNull()
            End If
            If nextsched.wmeng = "0" Then
                nextsched.Slot.wmeng.SetNull()
                nextsched.Slot.vrkme2.SetNull()
            End If
        Next

        veltemex.QuitSapgui()

    End Sub

    Public Sub display_conditions(ByVal sapgui As guinet.sapguisession, ByVal kunnr As String, ByVal matnr As String, ByVal vkorg As String, ByVal vtweg As String, ByVal spart As String, ByVal parquantity As String, ByVal pardeliverydate As String, ByVal parpricedate As String)

        Me.matnr = matnr
        ' Takes the application object from ic.ParentApplication, while display_availability uses
        ' veltemex.mys10cis.
        Dim mys10cis As veltemex = ic.ParentApplication

        quantity = parquantity
        deliverydate = pardeliverydate
        pricedate = parpricedate

        sapgui.Enter("/NVA01", True, False, False)

        Dim auart As String
        auart = veltemex.dictionary.GetItem("AUARTVA01")
        sapgui.SetField("VBAK-AUART", auart)

        sapgui.SetField("VBAK-VKORG", vkorg)
        sapgui.SetField("VBAK-VTWEG", vtweg)
        sapgui.SetField("VBAK-SPART", spart)
        sapgui.SetField("VBAK-VKBUR", "")
        If sapgui.Enter("", True, True, True) = False Then
            Dim sapmessage As String = sapgui.MessageText
            ' On a header error the caller's session is not closed; it is reset to a fresh VA01
            ' before the error is reported.
            sapgui.Enter("/NVA01", True, False, False)
            ic.ErrorMessage("", sapmessage)
        End If

        sapgui.SetField("KUAGV-KUNNR", kunnr)

        sapgui.SetField("RV45A-KETDAT", mys10cis.formatDate(deliverydate))
        sapgui.SetField("VBKD-PRSDT", mys10cis.formatDate(pricedate))

        sapgui.SetTableCell(0, "RV45A-MABNR", matnr)
        sapgui.SetTableCell(0, "RV45A-KWMENG", quantity)

        sapgui.SetField("VBKD-BSTKD", "REF")

        sapgui.Enter("", True, False, True)

        ' Anzahl der Meldungen, die im Einzelposten zu übergehen sind
        veltemex.mys10cis.Skip_VA_PopUps("SAPMV45A.4001")

        'Zur Positionsanzeige schwenken:
        sapgui.DoubleClickTableCell(0, "VBAP-POSNR")

        ' =T\05 selects the tab whose table KONDITIONEN is copied into conditions; trailing rows
        ' with blank vtext are trimmed as for schedules.
        sapgui.Enter("=T\05", True, False, True)
        sapgui.TableToFolder(conditions, "KONDITIONEN")

        Do While conditions.Count > 0
            If DirectCast(conditions.Item(conditions.Count - 1), komv).vtext.Trim = "" Then
                conditions.RemoveAt(conditions.Count - 1)
            Else
                Exit Do
            End If
        Loop

        ' Leaves the unsaved order by restarting VA01, so the caller's session is back on the
        ' initial screen before the filter runs.
        sapgui.Enter("/NVA01", True, False, True)

        'Conditions-Type-Filter:
        veltemex.AddonFilterConditions(conditions)

    End Sub

    Public Sub display_plant_availability(ByVal kunnr As String, ByVal matnr As String, ByVal vkorg As String, ByVal vtweg As String, ByVal spart As String, ByVal parquantity As String, ByVal pardeliverydate As String, ByVal parpricedate As String)

        Dim sapgui As guinet.sapguisession = veltemex.saplogon()

        Me.matnr = matnr
        Dim mys10cis As veltemex = ic.ParentApplication

        quantity = parquantity
        deliverydate = pardeliverydate
        pricedate = parpricedate

        sapgui.Enter("/NVA01", True, False, False)

        Dim auart As String
        auart = veltemex.dictionary.GetItem("AUARTVA01")
        sapgui.SetField("VBAK-AUART", auart)

        sapgui.SetField("VBAK-VKORG", vkorg)
        sapgui.SetField("VBAK-VTWEG", vtweg)
        sapgui.SetField("VBAK-SPART", spart)
        sapgui.SetField("VBAK-VKBUR", "")
        If sapgui.Enter("", True, True, True) = False Then
            Dim sapmessage As String = sapgui.MessageText
            ' Here a header error closes the session before the error is reported.
            veltemex.QuitSapgui()
            ic.ErrorMessage("", sapmessage)
        End If

        sapgui.SetField("KUAGV-KUNNR", kunnr)

        sapgui.SetField("RV45A-KETDAT", mys10cis.formatDate(deliverydate))
        sapgui.SetField("VBKD-PRSDT", mys10cis.formatDate(pricedate))

        sapgui.SetField("VBKD-BSTKD", "REF")

        sapgui.SetTableCell(0, "RV45A-MABNR", matnr)
        sapgui.SetTableCell(0, "RV45A-KWMENG", quantity)

        sapgui.Enter("", True, False, True)

        ' Anzahl der Meldungen, die im Einzelposten zu übergehen sind
        veltemex.mys10cis.Skip_VA_PopUps("SAPMV45A.4001")

        'Zur Positionsanzeige schwenken:
        sapgui.DoubleClickTableCell(0, "VBAP-POSNR")

        ' =PORE has to lead to screen SAPLATP4.0500; if another screen appears the session is
        ' closed and plants keeps whatever it held before.
        sapgui.Enter("=PORE", True, False, True)

        If sapgui.ScreenId <> "SAPLATP4.0500" Then
            veltemex.QuitSapgui()
            Exit Sub
        End If

        ' The three function codes are sent in this order before the first grid on the screen
        ' (index 0) is copied into plants.
        sapgui.Enter("=WERK", True, False, True)
        sapgui.Enter("=MRKA", True, False, True)
        sapgui.Enter("=WATP", True, False, True)

        sapgui.GridToFolder(plants, 0)

        veltemex.QuitSapgui()

    End Sub

    Private Shared Function IsDirectlyInFolder(ByVal filename As String, ByVal folder As String) As Boolean
        ' Both paths are made absolute and compared without trailing separators and ignoring case,
        ' e.g. folder C:\site\temp\ and file C:\site\temp\productimage.X.png match; a Nothing
        ' directory, as for a root path, counts as not inside.
        Dim fullfolder As String = System.IO.Path.GetFullPath(folder).TrimEnd(System.IO.Path.DirectorySeparatorChar, System.IO.Path.AltDirectorySeparatorChar)
        Dim fulldirectory As String = System.IO.Path.GetDirectoryName(System.IO.Path.GetFullPath(filename))
        If fulldirectory Is Nothing Then
            Return False
        End If
        Return String.Equals(fulldirectory.TrimEnd(System.IO.Path.DirectorySeparatorChar, System.IO.Path.AltDirectorySeparatorChar), fullfolder, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Stores the shared application object in the mys10cis property.
    ''' </summary>
    Public Sub build_mys10cis()
        mys10cis = veltemex.mys10cis
    End Sub

    ''' <summary>
    ''' Each build_ method fills one property from a veltemex add-on call with its fixed key.
    ''' </summary>
    Public Sub build_MaterialAddon1()
        materialaddon1 = veltemex.RequestAddonString("MaterialAddon1")
    End Sub

    Public Sub build_MaterialAddon2()
        materialaddon2 = veltemex.RequestAddonString("MaterialAddon2")
    End Sub

    Public Sub build_MaterialAddon3()
        materialaddon3 = veltemex.RequestAddonString("MaterialAddon3")
    End Sub

    Public Sub build_MaterialAddon4()
        materialaddon4 = veltemex.RequestAddonString("MaterialAddon4")
    End Sub

    Public Sub build_MaterialButtons1()
        materialbuttons1 = veltemex.RequestAddonButtons("MaterialButtons1")
    End Sub

    Public Sub build_MaterialButtons2()
        materialbuttons2 = veltemex.RequestAddonButtons("MaterialButtons2")
    End Sub


End Class
