Imports guinet
Imports NormeLor
Imports System.Globalization
Public Class customerinquiry
    Inherits S10_customerinquiry

    ''' <summary>
    ''' Number of position slots used by the screen. init_create adds this many empty rows.
    ''' read_positions_from_screen reads at most this many table rows and then pads the collection
    ''' back up to this size.
    ''' </summary>
    Public MAX_INQUIRYPOS As Integer = 99

    ''' <summary>
    ''' Opens VA11 and fills the organisational header from auart, vkorg, vtweg and spart. It clears
    ''' the sales office so no proposed value is carried over. After the customer is entered it
    ''' switches to the first tab, and Skip_VA_PopUps handles popups against screen SAPMV45A.4001.
    ''' The header fields must be set before the call, as init_create and the callers of
    ''' VA11_enter_data do.
    ''' </summary>
    Public Sub start_VA11()
        Dim sapgui As sapguisession = saplogon()
        sapgui.Enter("/NVA11", True, False, False)
        mysapdialog.check_element("VBAK-AUART")
        sapgui.SetField("VBAK-AUART", auart)
        sapgui.SetField("VBAK-VKORG", vkorg)
        sapgui.SetField("VBAK-VTWEG", vtweg)
        sapgui.SetField("VBAK-SPART", spart)
        sapgui.SetField("VBAK-VKBUR", "")
        enter()
        mysapdialog.check_element("KUAGV-KUNNR")
        sapgui.SetField("KUAGV-KUNNR", kunnr)
        enter("=T\01")

        mys10cis.Skip_VA_PopUps("SAPMV45A.4001")
    End Sub
    ''' <summary>
    ''' Runs the same steps as start_VA11. The only difference is the screen id passed to
    ''' Skip_VA_PopUps, SAPMV45A.4008; the lead methods use this one.
    ''' </summary>
    Public Sub start_VA11_leads()
        Dim sapgui As sapguisession = saplogon()
        sapgui.Enter("/NVA11", True, False, False)
        mysapdialog.check_element("VBAK-AUART")
        sapgui.SetField("VBAK-AUART", auart)
        sapgui.SetField("VBAK-VKORG", vkorg)
        sapgui.SetField("VBAK-VTWEG", vtweg)
        sapgui.SetField("VBAK-SPART", spart)
        sapgui.SetField("VBAK-VKBUR", "")
        enter()
        mysapdialog.check_element("KUAGV-KUNNR")
        sapgui.SetField("KUAGV-KUNNR", kunnr)
        enter("=T\01")

        mys10cis.Skip_VA_PopUps("SAPMV45A.4008")
    End Sub

    ''' <summary>
    ''' Opens VA12 for the document in vbeln and moves to the first tab. The transaction code goes
    ''' through the checked enter wrapper, so a failure here quits the session and reports the
    ''' message.
    ''' </summary>
    Public Sub start_VA12()
        Dim sapgui As sapguisession = saplogon()
        enter("/NVA12")
        mysapdialog.check_element("VBAK-VBELN")
        sapgui.SetField("VBAK-VBELN", vbeln)
        enter()
        enter("=T\01")
    End Sub

    ''' <summary>
    ''' Copies the open VA12 document into the class fields, tab by tab in a fixed order. Header
    ''' fields and positions come first, then =KKAU for organisational data and gwldt, =KDE2 for
    ''' shipping, and =KBES for reference and contact. check_element confirms each tab before it is
    ''' read. The GUI session is quit at the end, so this must run right after start_VA12.
    ''' </summary>
    Public Sub VA12_read_data()
        Dim sapgui As sapguisession = saplogon()
        kunnr = mys10cis.kunnr
        mysapdialog.check_element("RV45A-TXT_VBELN")
        auarttext = sapgui.GetField("RV45A-TXT_VBELN")
        wkunnr = sapgui.GetField("KUWEV-KUNNR")
        wkunnrtext = sapgui.GetField("KUAGV-TXTPA")
        ' A ticked checkbox reads back as "X"; any other text gives False.
        autlf = sapgui.GetField("VBAK-AUTLF") = "X"
        inco1 = sapgui.GetField("VBKD-INCO1")
        inco2 = sapgui.GetField("VBKD-INCO2")
        augru = sapgui.GetField("VBAK-AUGRU")
        ' The reason dropdown is built from the screen's own combobox, and the current value is
        ' marked.
        dropdown_augru = get_combobox_values(sapgui, "VBAK-AUGRU", augru)
        zterm = sapgui.GetField("VBKD-ZTERM")
        dwerk = sapgui.GetField("RV45A-DWERK")
        bstkd = sapgui.GetField("VBKD-BSTKD")

        ' Every date below follows the same rule. An empty screen field nulls the slot and clears
        ' the yyyy-MM-dd mirror string. Otherwise the text is parsed and mirrored, so the
        ' enter_data methods can later parse the string back.
        Dim string_bstdk As String = sapgui.GetField("VBKD-BSTDK")
        If string_bstdk = "" Then
            Slot().bstdk.SetNull()
            bstdkymd = ""
        Else
            bstdk = parseDate(string_bstdk)
            bstdkymd = bstdk.ToString("yyyy-MM-dd")
        End If

        ' bnddt has no yyyy-MM-dd mirror. Its editable form is bnddt_month (see build_bnddt_month
        ' and validate_bnddt_month).
        Dim string_bnddt As String = sapgui.GetField("VBAK-BNDDT")
        If string_bnddt = "" Then
            Slot().bnddt.SetNull()
        Else
            bnddt = parseDate(string_bnddt)
        End If

        Dim stringkedat As String = sapgui.GetField("RV45A-KETDAT")
        If stringkedat = "" Then
            Slot().ketdat.SetNull()
            ketdatymd = ""
        Else
            ketdat = parseDate(stringkedat)
            ketdatymd = ketdat.ToString("yyyy-MM-dd")
        End If

        Dim stringprsdt As String = sapgui.GetField("VBKD-PRSDT")
        If stringprsdt = "" Then
            Slot().prsdt.SetNull()
            prsdtymd = ""
        Else
            prsdt = parseDate(stringprsdt)
            prsdtymd = prsdt.ToString("yyyy-MM-dd")
        End If

        netwr = sapgui.GetField("VBAK-NETWR")
        waerk = sapgui.GetField("VBAK-WAERK")

        ' Positions are read while the first tab is open. read_positions_from_screen itself goes
        ' to tab 2 and back to tab 1, so the =KKAU jump below starts from the same tab.
        read_positions_from_screen(sapgui)

        enter("=KKAU")
        mysapdialog.check_element("VBAK-VKORG")
        vkorg = sapgui.GetField("VBAK-VKORG")
        vtweg = sapgui.GetField("VBAK-VTWEG")
        spart = sapgui.GetField("VBAK-SPART")
        auart = sapgui.GetField("VBAK-AUART")

        Dim string_gwldt As String = sapgui.GetField("VBAK-GWLDT")
        If string_gwldt = "" Then
            Slot().gwldt.SetNull()
            gwldtymd = ""
        Else
            gwldt = parseDate(string_gwldt)
            gwldtymd = gwldt.ToString("yyyy-MM-dd")
        End If

        enter("=KDE2")
        mysapdialog.check_element("VBAK-VSBED")
        vsbed = sapgui.GetField("VBAK-VSBED")
        dropdown_vsbed = get_combobox_values(sapgui, "VBAK-VSBED", vsbed)
        vsart = sapgui.GetField("VBKD-VSART")

        enter("=KBES")

        mysapdialog.check_element("VBKD-IHREZ")
        ihrez = sapgui.GetField("VBKD-IHREZ")
        bsark = sapgui.GetField("VBKD-BSARK")
        contn = sapgui.GetField("VBAK-BNAME")

        ' The contact on the document may be missing from dropdown_contn, which is built from the
        ' customer's contact list. If no entry starts with "name->", the contact is appended as a
        ' checked entry so it still shows as selected. Example: dropdown_contn "A->A->" and contn
        ' "B" give "A->A->|B->B->X".
        If contn <> "" Then
            Dim isincludes As Boolean = False

            Dim dropdownitems() As String = dropdown_contn.Split("|"c)
            For Each dropdownitem As String In dropdownitems
                If dropdownitem.StartsWith(contn & "->") Then
                    isincludes = True
                    Exit For
                End If
            Next

            If isincludes = False Then
                If dropdown_contn = "" Then
                    dropdown_contn = contn & "->" & contn & "->X"
                Else
                    dropdown_contn = dropdown_contn & "|" & contn & "->" & contn & "->X"
                End If
            End If
        End If

        QuitSapgui()
    End Sub
    ''' <summary>
    ''' Lead variant of VA12_read_data. leads_prodh is taken from field VBKD-BSTKD, the same field
    ''' the lead enter methods write it to. After the organisational data it reads the partner table
    ''' and the user status, then quits the session.
    ''' </summary>
    Public Sub VA12_read_data_leads()
        Dim sapgui As sapguisession = saplogon()
        kunnr = mys10cis.kunnr
        mysapdialog.check_element("RV45A-TXT_VBELN")
        auarttext = sapgui.GetField("RV45A-TXT_VBELN")
        leads_prodh = sapgui.GetField("VBKD-BSTKD")

        ' The product hierarchy dropdown holds just the stored value, preselected.
        Dim dropdownitems As New List(Of String)
        dropdownitems.Add(leads_prodh & "->" & leads_prodh & "->X")
        dropdown_leads_prodh = String.Join("|", dropdownitems.ToArray)

        enter("=KKAU")
        mysapdialog.check_element("VBAK-VKORG")
        vkorg = sapgui.GetField("VBAK-VKORG")
        vtweg = sapgui.GetField("VBAK-VTWEG")
        spart = sapgui.GetField("VBAK-SPART")
        auart = sapgui.GetField("VBAK-AUART")

        enter("=KBES")
        ' A False result from Enter marks the step as failed. The message text is read before
        ' QuitSapgui, so the reported text is the one from the failed step.
        If sapgui.Enter("KPAR_SUB", True, True, True) = False Then
            Dim mytext As String = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage(, mytext)
        End If
        Dim partner As Folder = inquiry_partner.partner   'partner wird nur extern benutzt
        ' The partner table is copied into the folder and then walked in folder order. counter
        ' serves as the screen row of each folder entry, which relies on the folder holding the
        ' rows in screen order.
        sapgui.TableToFolder(partner)

        Dim counter As Integer = 0
        ' Only the screen side is upper-cased, so the configured receiver role matches only when
        ' it is stored in upper case. If several rows match a role, the last one wins.
        Dim receiverrole As String = dictionary.GetItem("CONFIG_LEADS_RECEIVERROLE")
        For Each mypartner As partnerinfo In partner
            If mypartner.parvw.ToUpper = receiverrole Then
                receiver = sapgui.GetTableCell(counter, "partner_ext")
            End If
            If mypartner.parvw.ToUpper = "AP" Then
                leads_contact = sapgui.GetTableCell(counter, "partner_ext")
            End If
            counter = counter + 1
        Next

        If sapgui.Enter("KSTA", True, True, True) = False Then
            Dim mytext As String = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage(, mytext)
        End If
        leads_userstatus = sapgui.GetField("RV45A-ASTTX")

        QuitSapgui()
    End Sub

    ''' <summary>
    ''' Prepares a new inquiry. It clears state, creates MAX_INQUIRYPOS empty positions and takes
    ''' org data from the dictionary. It then runs VA11 only to read the defaults proposed for this
    ''' customer and order type. Nothing is saved: the session is quit and the default material
    ''' search runs.
    ''' </summary>
    Public Sub init_create(ByVal par_inquirytype As String)
        ic.Clear()
        For counter = 0 To MAX_INQUIRYPOS - 1
            positions.AddNew()
        Next
        auart = par_inquirytype  'ZSOF, ZSFK, ZSAU
        kunnr = mys10cis.kunnr
        vkorg = dictionary.GetItem("VKORG")
        vtweg = dictionary.GetItem("VTWEG")
        spart = dictionary.GetItem("SPART")

        start_VA11()
        Dim sapgui As sapguisession = veltemex.sapgui

        mysapdialog.check_element("RV45A-TXT_VBELN")
        auarttext = sapgui.GetField("RV45A-TXT_VBELN")
        wkunnr = sapgui.GetField("KUWEV-KUNNR")
        wkunnrtext = sapgui.GetField("KUAGV-TXTPA")
        autlf = sapgui.GetField("VBAK-AUTLF") = "X"
        augru = sapgui.GetField("VBAK-AUGRU")
        dropdown_augru = get_combobox_values(sapgui, "VBAK-AUGRU", augru)
        zterm = sapgui.GetField("VBKD-ZTERM")
        dwerk = sapgui.GetField("RV45A-DWERK")
        bstdk = Date.Today
        bstdkymd = bstdk.ToString("yyyy-MM-dd")
        ' Default requested delivery date: 28 days ahead, moved to the 15th of that month.
        ' Example: on the 20th of a 30-day month, 28 days later is the 18th of the next month,
        ' which becomes the 15th of the next month. On the 1st, 28 days later is the 29th of the
        ' same month, which becomes the 15th of the current month.
        bnddt = Date.Today.AddDays(28)
        bnddt = New Date(bnddt.Year, bnddt.Month, 15)
        ketdat = Date.Today
        ketdatymd = ketdat.ToString("yyyy-MM-dd")
        prsdt = Date.Today
        prsdtymd = prsdt.ToString("yyyy-MM-dd")

        enter("=KDE2")
        mysapdialog.check_element("VBAK-VSBED")
        vsbed = sapgui.GetField("VBAK-VSBED")
        dropdown_vsbed = get_combobox_values(sapgui, "VBAK-VSBED", vsbed)
        vsart = sapgui.GetField("VBKD-VSART")

        ' gwldt is not proposed on creation. It starts null with an empty mirror string.
        Slot().gwldt.SetNull()
        gwldtymd = ""

        QuitSapgui()
        check_search_default()

    End Sub
    ''' <summary>
    ''' Lead creation opens no GUI session. It sets org data and the initial user status "OPEN";
    ''' VA11_leads_enter_data later uses that status to set the item category of the first row.
    ''' </summary>
    Public Sub init_create_lead(ByVal par_inquirytype As String)
        ic.Clear()
        auart = par_inquirytype  'ZSOF, ZSFK, ZSAU
        kunnr = mys10cis.kunnr
        vkorg = dictionary.GetItem("VKORG")
        vtweg = dictionary.GetItem("VTWEG")
        spart = dictionary.GetItem("SPART")

        leads_userstatus = "OPEN"
    End Sub


    ''' <summary>
    ''' calling_screen records the current screen so on_exit_main can return to it. The document is
    ''' then loaded through start_VA12 and VA12_read_data, and the default search runs.
    ''' </summary>
    Public Sub init_change(ByVal par_vbeln As String)
        ic.Clear()
        vbeln = par_vbeln
        calling_screen = ic.Session.ScreenId

        start_VA12()
        VA12_read_data()

        check_search_default()
    End Sub

    Public Sub init_change_lead(ByVal par_vbeln As String)
        ic.Clear()
        vbeln = par_vbeln
        calling_screen = ic.Session.ScreenId

        start_VA12()
        VA12_read_data_leads()
    End Sub

    ''' <summary>
    ''' Runs a material search with the user's configured default text. This happens only when a
    ''' default exists and material_searchtext is still empty, so a search text already entered is
    ''' left alone.
    ''' </summary>
    Public Sub check_search_default()
        Dim default_searchtext As String = mys10cis.myuser.mycisconfig.materialsearch_inquiry_default
        If default_searchtext <> "" AndAlso material_searchtext = "" Then
            material_searchtext = default_searchtext
            material_searchtype = "MAKTG"
            doMaterialSearch()
        End If
    End Sub
    ''' <summary>
    ''' Writes the class fields into a fresh VA11 session and lets SAP validate them. Returns False
    ''' when the incompleteness log appears, True otherwise; on True the session stays open, so
    ''' callers can read positions or save with /11. Bildvorher is the screen id right after
    ''' start_VA11, and the screen must come back to it after the popup rounds and after /3.
    ''' </summary>
    Public Function VA11_enter_data() As Boolean
        start_VA11()
        Dim sapgui As sapguisession = saplogon()
        Dim Bildvorher As String = sapgui.ScreenId
        mysapdialog.check_element("VBAK-AUTLF")
        If autlf Then
            sapgui.SetField("VBAK-AUTLF", "X")
        Else
            sapgui.SetField("VBAK-AUTLF", "")
        End If
        sapgui.SetField("VBAK-AUGRU", augru)
        sapgui.SetField("VBKD-ZTERM", zterm)
        sapgui.SetField("RV45A-DWERK", dwerk)
        sapgui.SetField("VBKD-INCO1", inco1)
        sapgui.SetField("VBKD-INCO2", inco2)
        sapgui.SetField("VBKD-BSTKD", bstkd)
        ' The yyyy-MM-dd string is the value the user edits. When filled it overrides the Date
        ' field; a blank string leaves the previous Date value as it was.
        If bstdkymd.Trim <> "" Then
            bstdk = DateTime.ParseExact(bstdkymd.Trim, "yyyy-MM-dd", CultureInfo.InvariantCulture)
        End If
        ' A date with year 1900 or earlier, including the Date default whose year is 1, is sent as
        ' an empty field.
        If bstdk.Year > 1900 Then
            sapgui.SetField("VBKD-BSTDK", mys10cis.formatDate(bstdk))
        Else
            sapgui.SetField("VBKD-BSTDK", "")
        End If
        If bnddt.Year > 1900 Then
            sapgui.SetField("VBAK-BNDDT", mys10cis.formatDate(bnddt))
        Else
            sapgui.SetField("VBAK-BNDDT", "")
        End If
        If ketdatymd.Trim <> "" Then
            ketdat = DateTime.ParseExact(ketdatymd.Trim, "yyyy-MM-dd", CultureInfo.InvariantCulture)
        End If
        If ketdat.Year > 1900 Then
            sapgui.SetField("RV45A-KETDAT", mys10cis.formatDate(ketdat))
        Else
            sapgui.SetField("RV45A-KETDAT", "")
        End If
        If prsdtymd.Trim <> "" Then
            prsdt = DateTime.ParseExact(prsdtymd.Trim, "yyyy-MM-dd", CultureInfo.InvariantCulture)
        End If
        If prsdt.Year > 1900 Then
            sapgui.SetField("VBKD-PRSDT", mys10cis.formatDate(prsdt))
        Else
            sapgui.SetField("VBKD-PRSDT", "")
        End If

        ' Rows are written compactly: counter advances only for rows actually written. Example: A
        ' with quantity 2, B with quantity 0 and C with a blank quantity give row 0 = A/2. B is
        ' reported as deleted and skipped, row 1 = C/1, and poscount ends at 2.
        Dim counter As Integer = 0
        For Each newpos As customerorderpos In positions
            If newpos.mabnr <> "" AndAlso newpos.kwmeng = "0" Then
                ic.InfoMessage("INFO_POS_DELETED", newpos.posnr)
            End If
            If newpos.mabnr <> "" AndAlso newpos.kwmeng <> "0" Then
                If newpos.kwmeng.Trim = "" Then
                    newpos.kwmeng = "1"
                End If
                sapgui.SetTableCell(counter, "MABNR", newpos.mabnr)
                sapgui.SetTableCell(counter, "KWMENG", newpos.kwmeng)
                If newpos.arktx <> "" Then
                    sapgui.SetTableCell(counter, "ARKTX", newpos.arktx)
                End If
                If newpos.kbetr <> "" Then
                    sapgui.SetTableCell(counter, "KBETR", newpos.kbetr)
                End If
                counter = counter + 1
            End If
        Next
        poscount = counter
        ' Submitting the table may open several popups in varying order. The loop makes ten passes
        ' over the known screens. It shows the title of SAPLSPO2.0300 and cancels it, and confirms
        ' SAPLV45T.0101 up to ten times. It answers SAPLATP4.0500 with =WEIT when RV03V-BMNGE is
        ' blank or 0 and with =VOLL otherwise, and cancels SAPMV45A.0810.
        If sapgui.Enter("", True, True, True) = False Then
            Dim mytext As String = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage(, mytext)
        End If

        For counter2 = 1 To 10
            If sapgui.ScreenId = "SAPLSPO2.0300" Then
                ic.InfoMessage("INFO_SCREEN", sapgui.ScreenTitle) 'Bildtitel als Nachricht
                enter("/12") 'SPO zurücknehmen (Grundsätzlich auch ohne Meldung alle SPOs zurückehmen...)
            End If

            Dim Count As Integer = 0
            Do While sapgui.ScreenId = "SAPLV45T.0101" And Count < 10
                enter("")
                Count = Count + 1
            Loop
            If sapgui.ScreenId = "SAPLATP4.0500" Then
                Dim Bmngevor As String = sapgui.GetField("RV03V-BMNGE")
                If Bmngevor = "" OrElse Bmngevor = "0" Then
                    enter("=WEIT")
                Else
                    enter("=VOLL")
                End If
            End If
            If sapgui.ScreenId = "SAPMV45A.0810" Then
                enter("/12") 'SPO zurücknehmen (Bestätigung für Charge)
            End If
        Next counter2

        ' If the screen is not back on Bildvorher, another screen is still open. Its title is
        ' reported after the session is quit.
        If sapgui.ScreenId <> Bildvorher Then
            Dim Bildvorher2 As String = sapgui.ScreenTitle
            QuitSapgui()
            ic.ErrorMessage("ERROR_SCREEN", Bildvorher2)
        End If

        mysapdialog.check_element("VBAK-NETWR")
        netwr = sapgui.GetField("VBAK-NETWR")
        waerk = sapgui.GetField("VBAK-WAERK")

        ' The positions now exist on the screen, so awahr and abgru from tab 2 can be written into
        ' the first poscount rows.
        enter("=T\02")
        set_awahr_to_screen(sapgui)  'SAPLV45C 100  'Kann nicht vor dem ersten Sichern gemacht werden
        set_abgru_to_screen(sapgui)
        enter("=T\01")

        ' The tabs are visited in the same order as in VA12_read_data: =KBES for reference and
        ' contact, =KDE2 for shipping, then =KKAU for gwldt.
        If sapgui.Enter("=KBES", True, True, True) = False Then
            Dim mytext As String = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage(, mytext)
        End If  'wegen ihrez !!!
        sapgui.SetField("VBKD-IHREZ", ihrez)
        sapgui.SetField("VBKD-BSARK", bsark)
        sapgui.SetField("VBAK-BNAME", contn)
        If sapgui.Enter("=KDE2", True, True, True) = False Then
            Dim mytext As String = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage(, mytext)
        End If
        mysapdialog.check_element("VBAK-VSBED")
        sapgui.SetField("VBAK-VSBED", vsbed)
        sapgui.SetField("VBKD-VSART", vsart)

        If sapgui.Enter("=KKAU", True, True, True) = False Then
            Dim mytext As String = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage(, mytext)
        End If  'wegen gwldt

        ' A SAPLSPO2.0301 popup after =KKAU is answered with =OPT1 before the gwldt field is
        ' looked for.
        If sapgui.ScreenId = "SAPLSPO2.0301" Then
            If sapgui.Enter("=OPT1", True, True, True) = False Then
                Dim mytext As String = sapgui.MessageText
                QuitSapgui()
                ic.ErrorMessage(, mytext)
            End If
        End If

        mysapdialog.check_element("VBAK-GWLDT")
        If gwldtymd.Trim <> "" Then
            gwldt = DateTime.ParseExact(gwldtymd.Trim, "yyyy-MM-dd", CultureInfo.InvariantCulture)
        End If
        If gwldt.Year > 1900 Then
            sapgui.SetField("VBAK-GWLDT", mys10cis.formatDate(gwldt))
        Else
            sapgui.SetField("VBAK-GWLDT", "")
        End If

        ' /3 returns to the overview. A SAPLSPO2.0301 popup there is again answered with =OPT1,
        ' and then the screen must match Bildvorher.
        enter("/3")

        If sapgui.ScreenId = "SAPLSPO2.0301" Then
            If sapgui.Enter("=OPT1", True, True, True) = False Then
                Dim mytext As String = sapgui.MessageText
                QuitSapgui()
                ic.ErrorMessage(, mytext)
            End If
        End If

        If sapgui.ScreenId <> Bildvorher Then
            Dim Bildvorher2 As String = sapgui.ScreenTitle
            QuitSapgui()
            ic.ErrorMessage("ERROR_SCREEN", Bildvorher2)
        End If

        ' =FEAZ requests the incompleteness check. If grid screen SAPLSLVC_FULLSCREEN.0500 opens,
        ' its rows are joined into one message such as "F1(text one), F2" and the method returns
        ' False after quitting. Otherwise an error-type message is reported; if there is none, it
        ' returns True with the session open.
        If sapgui.Enter("=FEAZ", True, True, True) = False Then
            Dim mytext As String = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage(, mytext)
        End If
        If sapgui.ScreenId = "SAPLSLVC_FULLSCREEN.0500" Then
            sapgui.GridToFolder(compmsg)
            Dim feldlist As String = ""
            For Each nextmsg As customerordermsg In compmsg
                If feldlist <> "" Then
                    feldlist = feldlist & ", "
                End If
                feldlist = feldlist & nextmsg.feld
                If nextmsg.ausgabetext.Trim <> "" Then
                    feldlist = feldlist & "(" & nextmsg.ausgabetext & ")"
                End If
            Next
            ic.InfoMessage("INFO_INQUIRY_INCOMPLETE", feldlist)
            QuitSapgui()
            Return False
        Else
            If sapgui.MessageType = "E" Then
                Dim mytext As String = sapgui.MessageText
                QuitSapgui()
                ic.ErrorMessage(, mytext)
            End If
            Return True
        End If
    End Function

    ''' <summary>
    ''' Lead variant of VA11_enter_data. After start_VA11_leads and one confirm, it sets the item
    ''' category of row 0 for open leads and writes leads_prodh into VBKD-BSTKD. It fills the
    ''' partners and sets the user status through KSTA, =KSTC and DIRI. Two /3 steps then lead back
    ''' to the overview, followed by the screen check and the incompleteness check.
    ''' </summary>
    Public Function VA11_leads_enter_data() As Boolean
        start_VA11_leads()
        Dim sapgui As sapguisession = saplogon()
        Dim Bildvorher As String = sapgui.ScreenId
        mysapdialog.check_element("VBAK-AUTLF")
        If sapgui.Enter("", True, True, True) = False Then
            Dim mytext As String = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage(, mytext)
        End If
        If sapgui.ScreenId <> Bildvorher Then
            Dim Bildvorher2 As String = sapgui.ScreenTitle
            QuitSapgui()
            ic.ErrorMessage("ERROR_SCREEN", Bildvorher2)
        End If

        If leads_userstatus.ToUpper = "OPEN" Then
            sapgui.SetTableCell(0, "VBAP-PSTYV", "YTXT")
        End If

        sapgui.SetField("VBKD-BSTKD", leads_prodh)

        If sapgui.Enter("KPAR_SUB", True, True, True) = False Then
            Dim mytext As String = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage(, mytext)
        End If
        Dim partner As Folder = inquiry_partner.partner   'partner wird nur extern benutzt
        sapgui.TableToFolder(partner)

        ' As on read, counter is the partner table row. The sender role gets
        ' mys10cis.myuser.mybpnum, the receiver role gets receiver and "AP" gets leads_contact.
        ' When a row matches more than one rule, the later SetTableCell overwrites the earlier
        ' one.
        Dim counter As Integer = 0
        Dim receiverrole As String = dictionary.GetItem("CONFIG_LEADS_RECEIVERROLE")
        Dim senderrole As String = dictionary.GetItem("CONFIG_LEADS_SENDERROLE")
        Dim pushid As String = mys10cis.myuser.mybpnum
        For Each mypartner As partnerinfo In partner
            If mypartner.parvw.ToUpper = senderrole Then
                sapgui.SetTableCell(counter, "partner_ext", pushid)
            End If
            If mypartner.parvw.ToUpper = receiverrole Then
                sapgui.SetTableCell(counter, "partner_ext", receiver)
            End If
            If mypartner.parvw.ToUpper = "AP" Then
                sapgui.SetTableCell(counter, "partner_ext", leads_contact)
            End If
            counter = counter + 1
        Next

        If sapgui.Enter("KSTA", True, True, True) = False Then
            Dim mytext As String = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage(, mytext)
        End If

        If sapgui.Enter("=KSTC", True, True, True) = False Then
            Dim mytext As String = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage(, mytext)
        End If

        If sapgui.Enter("DIRI", True, True, True) = False Then
            Dim mytext As String = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage(, mytext)
        End If

        ' JESTD-ETX04 receives leads_userstatus, such as "OPEN" or "CLOS" as used elsewhere in
        ' this class.
        sapgui.SetField("JESTD-ETX04", leads_userstatus)

        If sapgui.Enter("", True, True, True) = False Then
            Dim mytext As String = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage(, mytext)
        End If

        If sapgui.Enter("/3", True, True, True) = False Then
            Dim mytext As String = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage(, mytext)
        End If

        If sapgui.Enter("/3", True, True, True) = False Then
            Dim mytext As String = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage(, mytext)
        End If

        If sapgui.ScreenId <> Bildvorher Then
            Dim Bildvorher2 As String = sapgui.ScreenTitle
            QuitSapgui()
            ic.ErrorMessage("ERROR_SCREEN", Bildvorher2)
        End If
        If sapgui.ScreenId = "SAPLSLVC_FULLSCREEN.0500" Then
            sapgui.GridToFolder(compmsg)
            Dim feldlist As String = ""
            For Each nextmsg As customerordermsg In compmsg
                If feldlist <> "" Then
                    feldlist = feldlist & ", "
                End If
                feldlist = feldlist & nextmsg.feld
                If nextmsg.ausgabetext.Trim <> "" Then
                    feldlist = feldlist & "(" & nextmsg.ausgabetext & ")"
                End If
            Next
            ic.InfoMessage("INFO_INQUIRY_INCOMPLETE", feldlist)
            QuitSapgui()
            Return False
        Else
            If sapgui.MessageType = "E" Then
                Dim mytext As String = sapgui.MessageText
                QuitSapgui()
                ic.ErrorMessage(, mytext)
            End If
            Return True
        End If
    End Function

    ''' <summary>
    ''' The position number comes from ActionParameter. Deleting only sets the quantity to "0",
    ''' which the enter_data methods treat as removal. A silent check then rebuilds the document:
    ''' check_create when vbeln is empty, check_change otherwise. Only the change path reports the
    ''' deletion here, because VA12_enter_data does not report it itself.
    ''' </summary>
    Public Sub delrow()
        Dim delrow_posnr As String = ic.ActionParameter

        For Each newpos As customerorderpos In positions
            If newpos.posnr = delrow_posnr Then
                newpos.kwmeng = CStr(0)
                Exit For
            End If
        Next
        If vbeln = "" Then
            check_create(False)
        Else
            check_change(False)
            ic.InfoMessage("INFO_POS_DELETED", delrow_posnr)
        End If
    End Sub

    ''' <summary>
    ''' Change counterpart of VA11_enter_data. Its error paths do not quit; they re-enter /NVA12,
    ''' which leaves the document unsaved while keeping the session on the initial VA12 screen.
    ''' </summary>
    Public Function VA12_enter_data() As Boolean

        start_VA12()
        Dim sapgui As sapguisession = veltemex.sapgui
        Dim Bildvorher As String = sapgui.ScreenId
        mysapdialog.check_element("VBAK-AUTLF")
        If autlf Then
            sapgui.SetField("VBAK-AUTLF", "X")
        Else
            sapgui.SetField("VBAK-AUTLF", "")
        End If
        sapgui.SetField("VBAK-AUGRU", augru)
        sapgui.SetField("VBKD-ZTERM", zterm)
        sapgui.SetField("RV45A-DWERK", dwerk)
        sapgui.SetField("VBKD-INCO1", inco1)
        sapgui.SetField("VBKD-INCO2", inco2)
        sapgui.SetField("VBKD-BSTKD", bstkd)
        If bstdkymd.Trim <> "" Then
            bstdk = DateTime.ParseExact(bstdkymd.Trim, "yyyy-MM-dd", CultureInfo.InvariantCulture)
        End If
        If bstdk.Year > 1900 Then
            sapgui.SetField("VBKD-BSTDK", mys10cis.formatDate(bstdk))
        Else
            sapgui.SetField("VBKD-BSTDK", "")
        End If
        If bnddt.Year > 1900 Then
            sapgui.SetField("VBAK-BNDDT", mys10cis.formatDate(bnddt))
        Else
            sapgui.SetField("VBAK-BNDDT", "")
        End If
        If ketdatymd.Trim <> "" Then
            ketdat = DateTime.ParseExact(ketdatymd.Trim, "yyyy-MM-dd", CultureInfo.InvariantCulture)
        End If
        If ketdat.Year > 1900 Then
            sapgui.SetField("RV45A-KETDAT", mys10cis.formatDate(ketdat))
        Else
            sapgui.SetField("RV45A-KETDAT", "")
        End If
        If prsdtymd.Trim <> "" Then
            prsdt = DateTime.ParseExact(prsdtymd.Trim, "yyyy-MM-dd", CultureInfo.InvariantCulture)
        End If
        If prsdt.Year > 1900 Then
            sapgui.SetField("VBKD-PRSDT", mys10cis.formatDate(prsdt))
        Else
            sapgui.SetField("VBKD-PRSDT", "")
        End If

        ' added marks positions already matched to a screen row. It is reset first so nothing is
        ' skipped from an earlier run. A blank quantity with a material defaults to 1, as on
        ' create.
        For Each newpos As customerorderpos In positions
            newpos.added = False
            If newpos.mabnr <> "" AndAlso newpos.kwmeng = "" Then
                newpos.kwmeng = "1"
            End If
        Next

        Dim counter As Integer = 0
        Dim some_positions_to_delete As Boolean = False

        ' Walks the existing screen rows until the first one without a material, matching each row
        ' to a position by POSNR. The search stops at the first position without posnr, since
        ' read_positions_from_screen puts all read positions before the padding rows. A matched
        ' position with quantity 0 gets its material cleared. Rows with no match, or with zero
        ' quantity or no material, are selected for deletion.
        Do While sapgui.GetTableCell(counter, "MABNR") <> ""
            Dim currposnr As String = sapgui.GetTableCell(counter, "POSNR")
            Dim existing_position_found As Boolean = False

            For Each newpos As customerorderpos In positions
                If newpos.posnr = "" Then  'Ende der Positionen
                    Exit For
                End If
                If newpos.posnr = currposnr Then
                    If CDbl(newpos.kwmeng) = 0 Then
                        newpos.mabnr = ""
                    End If
                    sapgui.SetTableCell(counter, "MABNR", newpos.mabnr)
                    sapgui.SetTableCell(counter, "KWMENG", newpos.kwmeng)
                    If newpos.arktx <> "" Then sapgui.SetTableCell(counter, "ARKTX", newpos.arktx)
                    If newpos.kbetr <> "" Then sapgui.SetTableCell(counter, "KBETR", newpos.kbetr)
                    newpos.added = True
                    existing_position_found = newpos.kwmeng <> "0" AndAlso newpos.mabnr <> ""  'löschen ist nicht schlimm.
                    Exit For
                End If
            Next

            If existing_position_found = False Then
                sapgui.SelectTableRow(counter)
                some_positions_to_delete = True
            End If

            counter += 1
        Loop

        ' Positions never matched, such as entries typed into padding rows, are appended after the
        ' last existing row; counter continues from where the row walk stopped. Example: screen
        ' rows 10 and 20, positions 10 with quantity 0, 20, and a new material M. Row 0 is
        ' selected for deletion, row 1 is updated and M goes to row 2.
        For Each newpos As customerorderpos In positions
            If newpos.added = False AndAlso newpos.mabnr <> "" Then
                sapgui.SetTableCell(counter, "MABNR", newpos.mabnr)
                sapgui.SetTableCell(counter, "KWMENG", newpos.kwmeng)
                If newpos.arktx <> "" Then sapgui.SetTableCell(counter, "ARKTX", newpos.arktx)
                If newpos.kbetr <> "" Then sapgui.SetTableCell(counter, "KBETR", newpos.kbetr)
                counter = counter + 1
            End If
        Next

        If sapgui.Enter("", True, True, True) = False Then
            Dim mytext As String = sapgui.MessageText
            sapgui.Enter("/NVA12", True, False, False)
            ic.ErrorMessage(, mytext)
        End If

        For counter2 = 1 To 10
            If sapgui.ScreenId = "SAPLSPO2.0300" Then
                ic.InfoMessage("INFO_SCREEN", sapgui.ScreenTitle) 'Bildtitel als Nachricht
                sapgui.Enter("/12", True, False, False) 'SPO zurücknehmen (Grundsätzlich auch ohne Meldung alle SPOs zurückehmen...)
            End If

            Dim Count As Integer = 0
            Do While sapgui.ScreenId = "SAPLV45T.0101" And Count < 10
                enter("")
                Count = Count + 1
            Loop
            If sapgui.ScreenId = "SAPLATP4.0500" Then
                Dim Bmngevor As String = sapgui.GetField("RV03V-BMNGE")
                If Bmngevor = "" OrElse Bmngevor = "0" Then
                    enter("=WEIT")
                Else
                    enter("=VOLL")
                End If
            End If
            If sapgui.ScreenId = "SAPMV45A.0810" Then
                enter("/12") 'SPO zurücknehmen (Bestätigung für Charge)
            End If
        Next counter2


        If sapgui.ScreenId <> Bildvorher Then
            Dim Bildvorher2 As String = sapgui.ScreenTitle
            sapgui.Enter("/NVA12", True, False, False)
            ic.ErrorMessage("ERROR_SCREEN", Bildvorher2)
        End If

        ' Selected rows are removed with =POLO, and a SAPLSPO1.0100 confirmation is answered with
        ' =YES.
        If some_positions_to_delete Then
            If sapgui.Enter("=POLO", True, True, True) = False Then
                Dim mytext As String = sapgui.MessageText
                sapgui.Enter("/NVA12", True, False, False)
                ic.ErrorMessage(, mytext)
            End If
            If sapgui.ScreenId = "SAPLSPO1.0100" Then
                If sapgui.Enter("=YES", True, True, True) = False Then
                    Dim mytext As String = sapgui.MessageText
                    sapgui.Enter("/NVA12", True, False, False)
                    ic.ErrorMessage(, mytext)
                End If
            End If
        End If

        mysapdialog.check_element("VBAK-NETWR")

        enter("=T\02")
        set_awahr_to_screen(sapgui)  'SAPLV45C 100  'Kann nicht vor dem ersten Sichern gemacht werden
        set_abgru_to_screen(sapgui)
        enter("=T\01")

        ' Net value and currency are read here, after the tab-2 round trip. On create they are
        ' read before it.
        netwr = sapgui.GetField("VBAK-NETWR")
        waerk = sapgui.GetField("VBAK-WAERK")

        If sapgui.Enter("=KBES", True, True, True) = False Then
            Dim mytext As String = sapgui.MessageText
            sapgui.Enter("/NVA12", True, False, False)
            ic.ErrorMessage(, mytext)
        End If  'wegen ihrez !!!

        mysapdialog.check_element("VBKD-IHREZ")
        sapgui.SetField("VBKD-IHREZ", ihrez)
        sapgui.SetField("VBKD-BSARK", bsark)
        sapgui.SetField("VBAK-BNAME", contn)
        If sapgui.Enter("=KDE2", True, True, True) = False Then
            Dim mytext As String = sapgui.MessageText
            sapgui.Enter("/NVA12", True, False, False)
            ic.ErrorMessage(, mytext)
        End If
        mysapdialog.check_element("VBAK-VSBED")
        sapgui.SetField("VBAK-VSBED", vsbed)
        sapgui.SetField("VBKD-VSART", vsart)

        If sapgui.Enter("=KKAU", True, True, True) = False Then
            Dim mytext As String = sapgui.MessageText
            sapgui.Enter("/NVA12", True, False, False)
            ic.ErrorMessage(, mytext)
        End If   'wegen gwldt

        If sapgui.ScreenId = "SAPLSPO2.0301" Then
            If sapgui.Enter("=OPT1", True, True, True) = False Then
                Dim mytext As String = sapgui.MessageText
                sapgui.Enter("/NVA12", True, False, False)
                ic.ErrorMessage(, mytext)
            End If
        End If

        mysapdialog.check_element("VBAK-GWLDT")
        If gwldtymd.Trim <> "" Then
            gwldt = DateTime.ParseExact(gwldtymd.Trim, "yyyy-MM-dd", CultureInfo.InvariantCulture)
        End If
        If gwldt.Year > 1900 Then
            sapgui.SetField("VBAK-GWLDT", mys10cis.formatDate(gwldt))
        Else
            sapgui.SetField("VBAK-GWLDT", "")
        End If
        If sapgui.Enter("/3", True, True, True) = False Then
            Dim mytext As String = sapgui.MessageText
            sapgui.Enter("/NVA12", True, False, False)
            ic.ErrorMessage(, mytext)
        End If

        If sapgui.ScreenId <> Bildvorher Then
            Dim Bildvorher2 As String = sapgui.ScreenTitle
            sapgui.Enter("/NVA12", True, False, False)
            ic.ErrorMessage("ERROR_SCREEN", Bildvorher2)
        End If

        If sapgui.Enter("=FEAZ", True, True, True) = False Then
            Dim mytext As String = sapgui.MessageText
            sapgui.Enter("/NVA12", True, False, False)
            ic.ErrorMessage(, mytext)
        End If
        If sapgui.ScreenId = "SAPLSLVC_FULLSCREEN.0500" Then

            sapgui.GridToFolder(compmsg)
            Dim feldlist As String = ""
            For Each nextmsg As customerordermsg In compmsg
                If feldlist <> "" Then
                    feldlist = feldlist & ", "
                End If
                feldlist = feldlist & nextmsg.feld
                If nextmsg.ausgabetext.Trim <> "" Then
                    feldlist = feldlist & "(" & nextmsg.ausgabetext & ")"
                End If
            Next
            ic.InfoMessage("INFO_INQUIRY_INCOMPLETE", feldlist)
            ' For an incomplete document, the transaction is restarted from its current
            ' transaction code rather than quit.
            Dim transaction As String = sapgui.GuiSession.Info.Transaction
            sapgui.Enter("/N" & transaction, True, False, False)
            Return False
        Else
            If sapgui.MessageType = "E" Then
                Dim mytext As String = sapgui.MessageText
                sapgui.Enter("/NVA12", True, False, False)
                ic.ErrorMessage(, mytext)
            End If
            Return True
        End If
    End Function
    ''' <summary>
    ''' Lead change counterpart of VA11_leads_enter_data. For "OPEN", row 0 gets item category YTXT.
    ''' For "CLOS", row 0 is deleted if it has any item category, with =POLO and =YES. The sender
    ''' partner is left as it is, and there is no incompleteness check: it returns True unless an
    ''' error was reported.
    ''' </summary>
    Public Function VA12_leads_enter_data() As Boolean
        start_VA12()
        Dim sapgui As sapguisession = veltemex.sapgui
        Dim Bildvorher As String = sapgui.ScreenId
        mysapdialog.check_element("VBAK-AUTLF")

        If leads_userstatus.ToUpper = "OPEN" Then
            sapgui.SetTableCell(0, "VBAP-PSTYV", "YTXT")
        End If
        sapgui.SetField("VBKD-BSTKD", leads_prodh)

        If leads_userstatus.ToUpper = "CLOS" Then
            Dim currenttext As String = sapgui.GetTableCell(0, "VBAP-PSTYV")
            If currenttext.Trim <> "" Then
                sapgui.SelectTableRow(0)
                If sapgui.Enter("=POLO", True, True, True) = False Then
                    Dim mytext As String = sapgui.MessageText
                    QuitSapgui()
                    ic.ErrorMessage(, mytext)
                End If
                If sapgui.Enter("=YES", True, True, True) = False Then
                    Dim mytext As String = sapgui.MessageText
                    QuitSapgui()
                    ic.ErrorMessage(, mytext)
                End If
            End If
        End If

        If sapgui.Enter("KPAR_SUB", True, True, True) = False Then
            Dim mytext As String = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage(, mytext)
        End If
        Dim partner As Folder = inquiry_partner.partner   'partner wird nur extern benutzt
        sapgui.TableToFolder(partner)

        Dim counter As Integer = 0
        Dim receiverrole As String = dictionary.GetItem("CONFIG_LEADS_RECEIVERROLE")
        For Each mypartner As partnerinfo In partner
            If mypartner.parvw.ToUpper = receiverrole Then
                sapgui.SetTableCell(counter, "partner_ext", receiver)
            End If
            If mypartner.parvw.ToUpper = "AP" Then
                sapgui.SetTableCell(counter, "partner_ext", leads_contact)
            End If
            counter = counter + 1
        Next

        If sapgui.Enter("KSTA", True, True, True) = False Then
            Dim mytext As String = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage(, mytext)
        End If
        If sapgui.Enter("=KSTC", True, True, True) = False Then
            Dim mytext As String = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage(, mytext)
        End If

        If sapgui.Enter("DIRI", True, True, True) = False Then
            Dim mytext As String = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage(, mytext)
        End If

        sapgui.SetField("JESTD-ETX04", leads_userstatus)

        If sapgui.Enter("", True, True, True) = False Then
            Dim mytext As String = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage(, mytext)
        End If

        If sapgui.Enter("/3", True, True, True) = False Then
            Dim mytext As String = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage(, mytext)
        End If
        If sapgui.Enter("/3", True, True, True) = False Then
            Dim mytext As String = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage(, mytext)
        End If

        If sapgui.ScreenId <> Bildvorher Then
            Dim Bildvorher2 As String = sapgui.ScreenTitle
            QuitSapgui()
            ic.ErrorMessage("ERROR_SCREEN", Bildvorher2)
        End If
        If sapgui.MessageType = "E" Then
            Dim mytext As String = sapgui.MessageText
            sapgui.Enter("/NVA12", True, False, False)
            ic.ErrorMessage(, mytext)
        End If

        Return True
    End Function
    ''' <summary>
    ''' Keeps mys10cis.kunnr in line with the customer edited here and tells the user when it
    ''' changes.
    ''' </summary>
    Public Sub check_kunnr()
        If kunnr <> mys10cis.kunnr Then
            ic.InfoMessage("INFO_CUSTOMER_CHANGED")
            mys10cis.kunnr = kunnr
        End If
    End Sub
    ''' <summary>
    ''' An empty vbeln means a new inquiry on the VA11 path; otherwise the existing one is changed
    ''' on the VA12 path. save and the lead variants use the same split.
    ''' </summary>
    Public Sub check()
        check_kunnr()
        If vbeln = "" Then
            check_create()
        Else
            check_change()
        End If
    End Sub

    ''' <summary>
    ''' Lead input is validated before any GUI work starts.
    ''' </summary>
    Public Sub check_lead()
        check_kunnr()
        check_lead_userinput()
        If vbeln = "" Then
            check_create_lead()
        Else
            check_change_lead()
        End If
    End Sub
    ''' <summary>
    ''' On success the session goes to a fresh VA12 start screen, which leaves the checked lead
    ''' unsaved.
    ''' </summary>
    Public Sub check_create_lead()
        If VA11_leads_enter_data() = False Then
            Exit Sub
        End If
        Dim sapgui As sapguisession = veltemex.sapgui
        sapgui.Enter("/NVA12", True, False, False)
        ic.InfoMessage("INFO_LEADCHEK_OK")
    End Sub
    Public Sub check_change_lead()
        If VA12_leads_enter_data() = False Then
            Exit Sub
        End If
        Dim sapgui As sapguisession = veltemex.sapgui
        sapgui.Enter("/NVA12", True, False, False)
        ic.InfoMessage("INFO_LEADCHEK_OK")
    End Sub
    ''' <summary>
    ''' delrow passes with_message False to suppress the info messages. After a successful check,
    ''' the positions are read back from the screen, which replaces the user's list with the
    ''' document's rows, numbers, prices and locked cells. The session is then quit without saving.
    ''' </summary>
    Public Sub check_create(Optional ByVal with_message As Boolean = True)
        If VA11_enter_data() = False Then
            Exit Sub
        End If
        Dim sapgui As sapguisession = saplogon()
        read_positions_from_screen(sapgui)
        QuitSapgui()
        If with_message Then
            If poscount = 0 Then
                ic.InfoMessage("INFO_NOPOS")
            Else
                ic.InfoMessage("INFO_CHECK_OK")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same as check_create on the VA12 path. The session is sent back to the VA12 start screen
    ''' instead of being quit.
    ''' </summary>
    Public Sub check_change(Optional ByVal with_message As Boolean = True)
        If VA12_enter_data() = False Then
            Exit Sub
        End If
        Dim sapgui As sapguisession = veltemex.sapgui
        read_positions_from_screen(sapgui)
        sapgui.Enter("/NVA12", True, False, False)
        If with_message Then
            If poscount = 0 Then
                ic.InfoMessage("INFO_NOPOS_CHANGE")
            Else
                ic.InfoMessage("INFO_CHECK_OK")
            End If
        End If
    End Sub
    ''' <summary>
    ''' A receiver is required. The first text must contain something once HTML is stripped, and for
    ''' status "CLOS" every text must.
    ''' </summary>
    Public Sub check_lead_userinput()
        If receiver = "" Then
            ic.ErrorMessage("ERROR_RECEIVER_MISSING")
        End If
        Dim counter As Integer = 0
        For Each mytext As cvtext In texts
            counter = counter + 1
            Dim plaintext As String = HtmlToPlainText(mytext.tdtext).Trim
            If counter = 1 AndAlso plaintext = "" Then
                ic.ErrorMessage("ERROR_LEADTEXT_MISSING", mytext.tdtitle)
            End If
            If leads_userstatus = "CLOS" AndAlso plaintext = "" Then
                ic.ErrorMessage("ERROR_LEADTEXT_MISSING", mytext.tdtitle)
            End If
        Next
    End Sub
    Public Sub save()
        check_kunnr()
        If vbeln = "" Then
            save_create()
        Else
            save_change()
        End If
    End Sub
    Public Sub save_lead()
        check_kunnr()
        check_lead_userinput()
        If vbeln = "" Then
            save_create_lead()
        Else
            save_change_lead()
        End If
    End Sub
    ''' <summary>
    ''' Saves a new inquiry. VA11_enter_data leaves the session open and /11 saves it. A screen id
    ''' starting with SAPLSPO after saving is reported as an error. Otherwise SAP's message is
    ''' shown, texts are written under the number from MessageParameter2, and the next screen is the
    ''' inquiry menu.
    ''' </summary>
    Public Sub save_create()
        If VA11_enter_data() = False Then
            Exit Sub
        End If

        ' An inquiry with no written position is refused before /11 is sent.
        If poscount = 0 Then
            QuitSapgui()
            ic.ErrorMessage("ERROR_NOPOS")
        End If

        Dim sapgui As sapguisession = veltemex.sapgui
        enter("/11")
        If sapgui.ScreenId.StartsWith("SAPLSPO") Then
            Dim bildvorher2 As String = sapgui.ScreenTitle
            QuitSapgui()
            ic.ErrorMessage("ERROR_SCREEN", bildvorher2)
        End If

        ic.InfoMessage(, sapgui.MessageText)
        update_texts(sapgui.MessageParameter2)  'Nachrichtenvariable 2 - Eigentlich vbeln, leider wird da aber SOL oder ROL angehängt. (Vorsicht, Kopierfunktion)
        mys10cis.kunnr_inquiries = ""

        mys10cis.ic.NextScreen("menu_inquiries")

        QuitSapgui()
    End Sub

    ''' <summary>
    ''' Saves changes to an existing inquiry. The positions are read back before /11, and texts are
    ''' written under the known vbeln rather than a message parameter.
    ''' </summary>
    Public Sub save_change()
        If VA12_enter_data() = False Then
            Exit Sub
        End If

        If poscount = 0 Then
            QuitSapgui()
            ic.ErrorMessage("ERROR_NOPOS")
        End If

        Dim sapgui As sapguisession = veltemex.sapgui
        read_positions_from_screen(sapgui)

        enter("/11")

        If sapgui.ScreenId.StartsWith("SAPLSPO") Then
            Dim bildvorher2 As String = sapgui.ScreenTitle
            sapgui.Enter("/NVA12", True, False, False)
            ic.ErrorMessage("ERROR_SCREEN", bildvorher2)
        End If

        update_texts(vbeln)
        mys10cis.kunnr_inquiries = ""
        ic.InfoMessage("TEXTSTRING_SAVEOK")
        QuitSapgui()

    End Sub

    ''' <summary>
    ''' Lead create save. It follows save_create without the position count check.
    ''' </summary>
    Public Sub save_create_lead()
        If VA11_leads_enter_data() = False Then
            Exit Sub
        End If
        Dim sapgui As sapguisession = veltemex.sapgui
        enter("/11")
        If sapgui.ScreenId.StartsWith("SAPLSPO") Then
            Dim bildvorher2 As String = sapgui.ScreenTitle
            QuitSapgui()
            ic.ErrorMessage("ERROR_SCREEN", bildvorher2)
        End If
        ic.InfoMessage(, sapgui.MessageText)
        update_texts(sapgui.MessageParameter2)  'Nachrichtenvariable 2 - Eigentlich vbeln, leider wird da aber SOL oder ROL angehängt. (Vorsicht, Kopierfunktion)
        mys10cis.kunnr_inquiries = ""
        mys10cis.ic.NextScreen("menu_inquiries")
        QuitSapgui()
    End Sub

    ''' <summary>
    ''' Lead change save. Texts go to vbeln and the lead-specific success text is shown.
    ''' </summary>
    Public Sub save_change_lead()
        If VA12_leads_enter_data() = False Then
            Exit Sub
        End If

        Dim sapgui As sapguisession = veltemex.sapgui
        enter("/11")

        If sapgui.ScreenId.StartsWith("SAPLSPO") Then
            Dim bildvorher2 As String = sapgui.ScreenTitle
            sapgui.Enter("/NVA12", True, False, False)
            ic.ErrorMessage("ERROR_SCREEN", bildvorher2)
        End If

        update_texts(vbeln)
        mys10cis.kunnr_inquiries = ""
        ic.InfoMessage("TEXTSTRING_LEAD_SAVEOK")
        QuitSapgui()
    End Sub
    ''' <summary>
    ''' A result count of exactly 100 is reported with the "more found" text, and any other count
    ''' with the plain count text. materials_from_orders applies the same rule with 500.
    ''' materialsearch_updatelevel rises by one on every run.
    ''' </summary>
    Public Sub doMaterialSearch()
        material_searchcomment = ""
        materialsearch.Clear()
        mys10cis.SearchMaterials(materialsearch, material_searchtext, material_searchtype)
        If materialsearch.Count = 100 Then
            material_searchcomment = ic.MessageText("TEXTSTRING_MEHR_ARTIKEL_GEFUNDEN", materialsearch.Count.ToString)
        Else
            material_searchcomment = ic.MessageText("TEXTSTRING_ARTIKEL_GEFUNDEN", materialsearch.Count.ToString)
        End If
        materialsearch_updatelevel = materialsearch_updatelevel + 1
    End Sub
    ''' <summary>
    ''' An empty search type takes the first history entry of its slot, falling back to MAKTG.
    ''' </summary>
    Public Sub build_material_searchtype()
        If material_searchtype = "" Then
            Slot().material_searchtype.FromHistory(0)
            If material_searchtype = "" Then
                material_searchtype = "MAKTG"
            End If
        End If
    End Sub
    ''' <summary>
    ''' bnddt_month is "year.month" with no zero padding, the same key format
    ''' build_dropdown_bnddt_month produces. An unset bnddt falls back to the current month.
    ''' </summary>
    Public Sub build_bnddt_month()
        If bnddt.Year > 1900 Then
            bnddt_month = bnddt.Year.ToString & "." & bnddt.Month.ToString
        Else
            bnddt_month = Date.Today.Year.ToString & "." & Date.Today.Month.ToString
        End If
    End Sub
    ''' <summary>
    ''' Parses "year.month" back into a date on the 15th. A value that does not split into exactly
    ''' two parts leaves bnddt unchanged; this includes the dropdown's empty entry, whose key " "
    ''' has no dot.
    ''' </summary>
    Public Sub validate_bnddt_month()
        Dim bnddt_parts() As String = bnddt_month.Split("."c)
        If bnddt_parts.Length = 2 Then
            bnddt = New Date(CInt(bnddt_parts(0)), CInt(bnddt_parts(1)), 15)
        End If
    End Sub
    ''' <summary>
    ''' Builds month entries "MonthName Year-&gt;year.month-&gt;X" and an empty first entry, checked
    ''' when bnddt is null. The start month is today's month, an earlier bnddt month, or bstdk's
    ''' month when bnddt lies before bstdk. Every entry uses the 15th, so the comparison matches
    ''' what validate_bnddt_month sets.
    ''' </summary>
    Public Sub build_dropdown_bnddt_month()
        Dim mybnddts As New List(Of String)
        Dim checked As String = ""
        If Slot.bnddt.IsNull Then checked = "X"
        mybnddts.Add(" -> ->" & checked)

        Dim minbnddt As Date = Date.Today
        If bnddt.Year > 1900 AndAlso bnddt < minbnddt Then
            minbnddt = bnddt
        End If
        If bstdk.Year > 1900 AndAlso bnddt < bstdk Then
            minbnddt = bstdk
        End If
        minbnddt = New Date(minbnddt.Year, minbnddt.Month, 15)
        Dim maxbnddt As Date = Date.Today.AddYears(2)
        ' Entries run monthly until today plus two years. Example: on the 20th, the 15th of the
        ' month 24 months ahead is still earlier than the limit, so 25 entries result. On the 10th
        ' it is later, so there are 24.
        While minbnddt < maxbnddt
            If Not Slot.bnddt.IsNull AndAlso minbnddt = New Date(bnddt.Year, bnddt.Month, 15) Then
                checked = "X"
            Else
                checked = ""
            End If
            mybnddts.Add(mys10cis.MonthName(minbnddt.Month) & " " & minbnddt.Year.ToString & "->" & minbnddt.Year.ToString & "." & minbnddt.Month.ToString & "->" & checked)
            minbnddt = minbnddt.AddMonths(1)
        End While
        dropdown_bnddt_month = String.Join("|", mybnddts.ToArray)
    End Sub
    ''' <summary>
    ''' The material comes from ActionParameter and goes into the first empty slot with quantity 1.
    ''' The method stops without adding when an editable position before that slot already holds the
    ''' same material with quantity 1. A same-material position with another quantity does not stop
    ''' it.
    ''' </summary>
    Public Sub into_order()
        Dim material_to_add As String = ic.ActionParameter
        For Each newpos As customerorderpos In positions
            If newpos.mabnr = material_to_add AndAlso newpos.kwmeng = "1" AndAlso Not newpos.Slot.mabnr.NoInput Then
                Exit For
            End If
            If newpos.mabnr = "" Then
                newpos.mabnr = material_to_add
                newpos.kwmeng = "1"
                ic.InfoMessage("INFO_MATERIAL_ADDED", material_to_add)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Fills materialsearch from the customer's former orders through matmini. A count of exactly
    ''' 500 is reported as "more found".
    ''' </summary>
    Public Sub materials_from_orders()
        Dim matmini As New matmini
        matmini.materials_from_orders(kunnr, vkorg, vtweg, materialsearch)
        If materialsearch.Count = 500 Then
            material_searchcomment = ic.MessageText("TEXTSTRING_MEHR_ARTIKEL_GEFUNDEN", materialsearch.Count.ToString)
        Else
            material_searchcomment = ic.MessageText("TEXTSTRING_ARTIKEL_GEFUNDEN", materialsearch.Count.ToString)
        End If
        materialsearch_updatelevel = materialsearch_updatelevel + 1
    End Sub

    ''' <summary>
    ''' selected_inquiry_vbeln keeps the document for the next screen. The target is the screen
    ''' stored by init_change or init_change_lead, otherwise the inquiry menu.
    ''' </summary>
    Public Sub on_exit_main()
        mys10cis.selected_inquiry_vbeln = vbeln
        If calling_screen <> "" Then
            mys10cis.ic.NextScreen(calling_screen)
        Else
            mys10cis.ic.NextScreen("menu_inquiries")
        End If
    End Sub
    ''' <summary>
    ''' Turns a screen combobox into "text-&gt;key-&gt;X" entries joined with "|". An entry is
    ''' checked when its key equals currvalue after both are trimmed. Returns "" when the combobox
    ''' cannot be read. Each entry begins with its text, so the sort orders by text.
    ''' </summary>
    Private Function get_combobox_values(ByVal sapgui As sapguisession, ByVal comboboxname As String, ByVal currvalue As String) As String
        If sapgui.ComboBoxToFolder(ddl, comboboxname) = False Then
            Return ""
        End If
        Dim dropdownitems As New List(Of String)
        For Each nextddl As dropdownitem In ddl
            Dim mychecked As String = ""
            If currvalue.Trim = nextddl.keyfield.Trim Then
                mychecked = "X"
            End If
            dropdownitems.Add(nextddl.textfield & "->" & nextddl.keyfield & "->" & mychecked)
        Next
        dropdownitems.Sort()
        Return String.Join("|", dropdownitems.ToArray)
    End Function

    ''' <summary>
    ''' Builds every dropdown of the screen. Plants and contacts come from two RFC requests whose
    ''' outputs are used only after RfcExecuteDeferredCalls. The text tables are selected in the
    ''' session language. Most lists start with an empty " -&gt; -&gt;" entry, checked when the
    ''' field is blank.
    ''' </summary>
    Public Sub build_dropdowns()
        Dim dropdownitems As New List(Of String)
        Dim checked As String = ""
        dwerk_input.Clear()
        dwerk_output.Clear()
        Dim buf_dwerk As simplestring = dwerk_input.AddNew
        buf_dwerk.content = dictionary.GetItem("VKORG")  'VKORG
        buf_dwerk = dwerk_input.AddNew
        buf_dwerk.content = dictionary.GetItem("VTWKU")
        ic.RfcRequest("CIS.DWERKLIST", "S", dwerk_input, dwerk_output) 'read werks from VKORG So Customer
        all_tvagt.RfcDatabaseSelect("SPRAS = '" & ic.Session.SAPLanguageInt & "'", 0, True)
        all_t173t.RfcDatabaseSelect("SPRAS = '" & ic.Session.SAPLanguageInt & "'", 0, True)
        all_t176t.RfcDatabaseSelect("SPRAS = '" & ic.Session.SAPLanguageInt & "'", 0, True)
        all_tvzbt.RfcDatabaseSelect("SPRAS = '" & ic.Session.SAPLanguageInt & "'", 0, True)
        all_tinct.RfcDatabaseSelect("SPRAS = '" & ic.Session.SAPLanguageInt & "'", 0, True)
        ' all_t179 is selected with "*" and no language filter; its texts come from all_t179t.
        all_t179.RfcDatabaseSelect("*", 0, True)
        all_t179t.RfcDatabaseSelect("SPRAS = '" & ic.Session.SAPLanguageInt & "'", 0, True)
        contacts_input.Clear()
        contacts_output.Clear()
        buf_dwerk = contacts_input.AddNew
        buf_dwerk.content = mys10cis.kunnr  'Kundennummer
        ic.RfcRequest("CIS.CUSTOMER_CONTACTS", "S", contacts_input, contacts_output)
        ic.RfcExecuteDeferredCalls(rfcmessages)

        dropdownitems.Clear()
        If dwerk.Trim = "" Then
            checked = "X"
        Else
            checked = ""
        End If
        dropdownitems.Add(" -> ->" & checked)

        For Each mydwerk As simplestring In dwerk_output
            ' Each plant row holds a tab-separated code and name. The label is "code name" and the
            ' key is the code.
            Dim dwerkparts() As String = mydwerk.content.Split(Char.ConvertFromUtf32(9))
            If dwerkparts(0).Trim = dwerk Then
                checked = "X"
            Else
                checked = ""
            End If
            dropdownitems.Add(dwerkparts(0).Trim & " " & dwerkparts(1).Trim & "->" & dwerkparts(0).Trim & "->" & checked)
        Next
        dropdownitems.Sort()
        dropdown_dwerk = String.Join("|", dropdownitems.ToArray)
        dwerk_input.Clear()
        dwerk_output.Clear()

        dropdownitems.Clear()
        If vsart.Trim = "" Then
            checked = "X"
        Else
            checked = ""
        End If
        dropdownitems.Add(" -> ->" & checked)
        For Each myvsart As t173t In all_t173t
            If myvsart.vsart = vsart Then
                checked = "X"
            Else
                checked = ""
            End If
            dropdownitems.Add(myvsart.vsart & " " & myvsart.bezei & "->" & myvsart.vsart & "->" & checked)
        Next
        dropdownitems.Sort()
        dropdown_vsart = String.Join("|", dropdownitems.ToArray)

        dropdownitems.Clear()
        If bsark.Trim = "" Then
            checked = "X"
        Else
            checked = ""
        End If
        dropdownitems.Add(" -> ->" & checked)
        For Each mybsark As t176t In all_t176t
            If mybsark.bsark = bsark Then
                checked = "X"
            Else
                checked = ""
            End If
            dropdownitems.Add(mybsark.bsark & " " & mybsark.vtext & "->" & mybsark.bsark & "->" & checked)
        Next
        dropdownitems.Sort()
        dropdown_bsark = String.Join("|", dropdownitems.ToArray)

        dropdownitems.Clear()
        If zterm.Trim = "" Then
            checked = "X"
        Else
            checked = ""
        End If
        dropdownitems.Add(" -> ->" & checked)
        For Each myzterm As tvzbt In all_tvzbt
            If myzterm.zterm = zterm Then
                checked = "X"
            Else
                checked = ""
            End If
            dropdownitems.Add(myzterm.zterm & " " & myzterm.vtext & "->" & myzterm.zterm & "->" & checked)
        Next
        dropdownitems.Sort()
        dropdown_zterm = String.Join("|", dropdownitems.ToArray)

        dropdownitems.Clear()
        If inco1.Trim = "" Then
            checked = "X"
        Else
            checked = ""
        End If
        dropdownitems.Add(" -> ->" & checked)
        For Each myinco1 As tinct In all_tinct
            If myinco1.inco1 = inco1 Then
                checked = "X"
            Else
                checked = ""
            End If
            dropdownitems.Add(myinco1.inco1 & " " & myinco1.bezei & "->" & myinco1.inco1 & "->" & checked)
        Next
        dropdownitems.Sort()
        dropdown_inco1 = String.Join("|", dropdownitems.ToArray)

        dropdownitems.Clear()
        If contn.Trim = "" Then
            checked = "X"
        Else
            checked = ""
        End If
        dropdownitems.Add(" -> ->" & checked)
        ' A contact label is "first last", trimmed. contn is compared with that name, so in this
        ' dropdown the key is the name itself, not a number.
        For Each mycontacts_outputbuf As simplestring In contacts_output
            Dim mycontacts_output() As String = mycontacts_outputbuf.content.Split(Char.ConvertFromUtf32(9))
            Dim contact As New contact
            contact.fill_contact_from_interface(mycontacts_output)
            Dim contactname As String = contact.firstname & " " & contact.lastname
            contactname = contactname.Trim
            If contn = contactname Then
                checked = "X"
            Else
                checked = ""
            End If
            dropdownitems.Add(contactname & "->" & contactname & "->" & checked)
        Next
        dropdownitems.Sort()
        dropdown_contn = String.Join("|", dropdownitems.ToArray)

        ' The lead contact dropdown is keyed by partner number without leading zeros; "0000004711"
        ' becomes "4711". Only the empty entry is checked. When there is exactly one contact, it
        ' is preselected into leads_contact.
        dropdownitems.Clear()
        dropdownitems.Add(" -> ->X")
        For Each mycontacts_outputbuf As simplestring In contacts_output
            Dim mycontacts_output() As String = mycontacts_outputbuf.content.Split(Char.ConvertFromUtf32(9))
            Dim contact As New contact
            contact.fill_contact_from_interface(mycontacts_output)
            If contacts_output.Count = 1 Then   'Wenn nur ein einziger Ansprechpartner vorhanden, den automatisch vorwählen
                leads_contact = contact.parnr.TrimStart("0"c)
            End If
            Dim contactname As String = contact.firstname & " " & contact.lastname
            contactname = contactname.Trim
            dropdownitems.Add(contactname & "->" & contact.parnr.TrimStart("0"c) & "->")
        Next
        dropdownitems.Sort()
        dropdown_leads_contact = String.Join("|", dropdownitems.ToArray)
        contacts_input.Clear()
        contacts_output.Clear()

        dropdownitems.Clear()
        dropdownitems.Add(" -> ->X")
        For Each myabgru As tvagt In all_tvagt
            dropdownitems.Add(myabgru.abgru & " " & myabgru.bezei & "->" & myabgru.abgru & "->")
        Next
        dropdownitems.Sort()
        dropdown_abgru = String.Join("|", dropdownitems.ToArray)

        ' Receivers come from all_receivers (see build_all_receivers), deduplicated by kunn2. Each
        ' label is the name1 read through one reused kna1 instance. A single receiver is
        ' preselected. The loop variable kunnr hides the class field of the same name inside the
        ' loop.
        dropdownitems.Clear()
        Dim mykunnrinst As New kna1
        Dim distinct_receivers As New ArrayList
        For Each nextknvp As knvp In all_receivers
            If Not distinct_receivers.Contains(nextknvp.kunn2) Then
                distinct_receivers.Add(nextknvp.kunn2)
            End If
        Next

        For Each kunnr As String In distinct_receivers
            If distinct_receivers.Count = 1 Then   'If only one receiver in list, select it
                receiver = kunnr
            End If
            mykunnrinst.kunnr = kunnr
            mykunnrinst.ic.DatabaseRead()
            dropdownitems.Add(mykunnrinst.name1 & "->" & kunnr & "->")
        Next
        dropdownitems.Sort()
        dropdown_receiver = String.Join("|", dropdownitems.ToArray)

        ' The status dropdown shows txt30, is keyed by txt04, and is neither sorted nor checked.
        dropdownitems.Clear()
        For Each nextstatus As tj30t In all_leads_userstatus
            dropdownitems.Add(nextstatus.txt30 & "->" & nextstatus.txt04 & "->")
        Next
        dropdown_leads_userstatus = String.Join("|", dropdownitems.ToArray)


    End Sub
    ''' <summary>
    ''' Lists the distinct non-blank levels of all_t179 in table order. The empty entry is always
    ''' checked.
    ''' </summary>
    Public Sub build_dropdown_leads_stufe()
        Dim dropdownitems As New List(Of String)
        Dim checked As String = ""
        dropdownitems.Clear()
        checked = "X"
        dropdownitems.Add(" -> ->" & checked)
        checked = ""
        Dim tv11 As New List(Of String)
        For Each nexttv11 As t179 In all_t179
            If Not tv11.Contains(nexttv11.stufe) And nexttv11.stufe.Trim <> "" Then
                dropdownitems.Add(nexttv11.stufe & "->" & nexttv11.stufe & "->" & checked)
                tv11.Add(nexttv11.stufe)
            End If
        Next
        dropdown_leads_stufe = String.Join("|", dropdownitems.ToArray)
    End Sub
    ''' <summary>
    ''' Lists the all_t179 rows of the selected level. Label and key are the all_t179t text for the
    ''' same prodh, with the last match winning and blank when none matches. An entry is checked
    ''' when it equals leads_prodh. While leads_stufe is blank, only the empty entry is listed.
    ''' </summary>
    Public Sub build_dropdown_leads_prodh()
        Dim dropdownitems As New List(Of String)
        Dim checked As String = ""
        dropdownitems.Clear()
        If leads_prodh.Trim = "" Then
            checked = "X"
        Else
            checked = ""
        End If
        dropdownitems.Add(" -> ->" & checked)
        For Each nexttv11 As t179 In all_t179
            If nexttv11.stufe = leads_stufe And leads_stufe.Trim <> "" Then
                Dim vtext As String = ""
                For Each tv11t As t179t In all_t179t
                    If nexttv11.prodh = tv11t.prodh Then
                        vtext = tv11t.vtext
                    End If
                Next
                dropdownitems.Add(vtext & "->" & vtext & "->" & If(vtext = leads_prodh, "X", ""))
            End If
        Next
        dropdownitems.Sort()
        dropdown_leads_prodh = String.Join("|", dropdownitems.ToArray)
    End Sub
    ''' <summary>
    ''' Builds the where clause with every value's single quotes doubled. Example: a role config
    ''' "ab,cd" ends the clause with "PARVW IN ('AB','CD')". Without that config the list stays
    ''' empty.
    ''' </summary>
    Public Sub build_all_receivers()
        all_receivers.Clear()
        If dictionary.GetItem("CONFIG_LEADS_PARTNERROLES") = "" Then
            Exit Sub
        End If

        Dim wherecondition As String = ""
        wherecondition = wherecondition & "KUNNR = '" & kunnr.Replace("'", "''") & "'"
        wherecondition = wherecondition & " AND VKORG = '" & dictionary.GetItem("VKORG").Replace("'", "''") & "'"
        wherecondition = wherecondition & " AND VTWEG = '" & dictionary.GetItem("VTWKU").Replace("'", "''") & "'"
        wherecondition = wherecondition & " AND SPART = '" & dictionary.GetItem("SPAKU").Replace("'", "''") & "'"
        wherecondition = wherecondition & " AND PARVW IN ("
        Dim inexpression As String = ""
        For Each wantedrecv As String In dictionary.GetItem("CONFIG_LEADS_PARTNERROLES").Split(","c)
            If inexpression <> "" Then
                inexpression = inexpression & ","
            End If
            inexpression = inexpression & "'" & wantedrecv.ToUpper.Replace("'", "''") & "'"
        Next
        wherecondition = wherecondition & inexpression & ")"
        all_receivers.RfcDatabaseSelect(wherecondition, 0, False)
    End Sub
    ''' <summary>
    ''' Loads the user statuses of the configured status profile in the session language.
    ''' </summary>
    Public Sub build_leads_userstatus()
        Dim leads_statusprofile As String = dictionary.GetItem("CONFIG_LEADS_STATUSPROFILE")
        all_leads_userstatus.RfcDatabaseSelect("STSMA = '" & leads_statusprofile.Replace("'", "''") & "' AND SPRAS = '" & ic.Session.SAPLanguageInt & "'", 0, False)
    End Sub

    ''' <summary>
    ''' Loads the document texts through CIS.VBAK_TEXTS. The output is flat: a header row
    ''' "count&lt;TAB&gt;id&lt;TAB&gt;title", then count HTML lines for that text. Example: a header
    ''' with count 2 starts a cvtext, and the next two rows are appended to it before another header
    ''' starts the next one.
    ''' </summary>
    Public Sub build_texts()
        rfc_input.Clear()
        rfc_output.Clear()
        Dim buf As simplestring = rfc_input.AddNew
        buf.content = PadZero(vbeln, 10)
        buf = rfc_input.AddNew
        buf.content = auart
        buf = rfc_input.AddNew
        buf.content = PadZero(kunnr, 10)
        buf = rfc_input.AddNew
        buf.content = dictionary.GetItem("VKORG")
        buf = rfc_input.AddNew
        buf.content = dictionary.GetItem("VTWKU")
        buf = rfc_input.AddNew
        buf.content = dictionary.GetItem("SPAKU")
        ic.RfcRequest("CIS.VBAK_TEXTS", "S", rfc_input, rfc_output, False)


        Dim remain_lines As Integer = 0
        Dim mytext As cvtext = Nothing
        For Each mybuf As simplestring In rfc_output
            If remain_lines > 0 Then
                If mybuf.content.Trim = "<P></P>" Then
                    ' An empty paragraph gets a line break inside its DIV so it still shows as a
                    ' blank line.
                    mytext.tdtext = mytext.tdtext & mybuf.content.Replace("<P>", "<DIV style='margin-bottom:5px;'> <br> ").Replace("</P>", "</DIV>")
                End If
                If mybuf.content.Trim <> "<P></P>" Then
                    mytext.tdtext = mytext.tdtext & mybuf.content.Replace("<P>", "<DIV style='margin-bottom:5px;'>").Replace("</P>", "</DIV>")
                End If
                ' oldtext is rebuilt after each line as plain text, with DIV boundaries turned
                ' into blank lines. update_texts compares against it to find texts the user
                ' changed.
                mytext.oldtext = mytext.tdtext.Replace("</DIV> <DIV style='margin-bottom:5px;'>", vbCrLf & vbCrLf).Replace("<DIV style='margin-bottom:5px;'>", "").Replace("</DIV>", "").Trim
                remain_lines = remain_lines - 1
            Else
                Dim myvalues() As String = mybuf.content.Split(Char.ConvertFromUtf32(9))
                mytext = CType(texts.AddNew, cvtext)
                mytext.tdid = myvalues(1).Trim
                mytext.tdtitle = myvalues(2).Trim
                mytext.tdlanguage = Any.UserSession.SAPLanguageInt
                remain_lines = CInt(myvalues(0))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Replaces positions with the screen table. Reading stops at the first row without a material,
    ''' and rows with a zero or blank quantity are skipped. If a row's material cell is not
    ''' changeable on screen, the position's main input fields become read-only and grey. awahr and
    ''' abgru are then read from tab 2 and the list is padded to MAX_INQUIRYPOS.
    ''' </summary>
    Public Sub read_positions_from_screen(ByVal sapgui As sapguisession)
        positions.Clear()
        For counter As Integer = 0 To MAX_INQUIRYPOS - 1
            Dim mabnr As String = sapgui.GetTableCell(counter, "MABNR")
            If mabnr = "" Then
                Exit For
            End If
            Dim kwmeng As String = sapgui.GetTableCell(counter, "KWMENG")
            If kwmeng <> "0" AndAlso kwmeng <> "" Then
                Dim newpos As customerorderpos = CType(positions.AddNew, customerorderpos)
                newpos.mabnr = mabnr
                newpos.kwmeng = kwmeng
                newpos.posnr = sapgui.GetTableCell(counter, "POSNR")
                newpos.vrkme = sapgui.GetTableCell(counter, "VRKME")
                newpos.arktx = sapgui.GetTableCell(counter, "ARKTX")
                newpos.netwr = sapgui.GetTableCell(counter, "NETWR")
                newpos.kbetr = sapgui.GetTableCell(counter, "KBETR")
                newpos.waerk = sapgui.GetTableCell(counter, "WAERK")
                Dim mabnr_cell As Object = Nothing
                If sapgui.TableCellExists(counter, "MABNR", mabnr_cell) AndAlso Not mabnr_cell.changeable Then
                    newpos.Slot.mabnr.NoInput = True
                    newpos.Slot.mabnr.BackgroundColor = RGB(240, 240, 240)
                    newpos.Slot.kwmeng.NoInput = True
                    newpos.Slot.kwmeng.BackgroundColor = RGB(240, 240, 240)
                    newpos.Slot.arktx.NoInput = True
                    newpos.Slot.arktx.BackgroundColor = RGB(240, 240, 240)
                    newpos.Slot.kbetr.NoInput = True
                    newpos.Slot.kbetr.BackgroundColor = RGB(240, 240, 240)
                End If

            End If
        Next
        ' poscount is the number of real positions before padding. The awahr and abgru helpers
        ' stop at it.
        poscount = positions.Count
        'Aus angeführten Gründen wird Awahr hier eingelesen. SAPLV45C 100
        'Kann nicht vor dem ersten Sichern gemacht werden
        enter("=T\02")
        read_awahr_from_screen(sapgui)
        read_abgru_from_screen(sapgui)
        enter("=T\01")

        While positions.Count < MAX_INQUIRYPOS  'Damit evtl. auch beim Ändern neue Positionen eingegeben werden können.
            positions.AddNew()
        End While
    End Sub
    ''' <summary>
    ''' Each awahr value is rounded to the nearest multiple of 5 as (v+2)\5*5, so 37 becomes 35 and
    ''' 38 becomes 40. The header awahr becomes the common value, or "*" when positions differ. Zero
    ''' or blank values leave the position empty and do not touch the header.
    ''' </summary>
    Public Sub read_awahr_from_screen(ByVal sapgui As sapguisession)
        awahr = ""
        Dim counter As Integer = 0
        For Each mypos As customerorderpos In positions
            Dim myawahr As String = sapgui.GetTableCell(counter, "AWAHR")
            counter = counter + 1
            If myawahr.Trim.TrimStart("0"c) = "" Then
                mypos.awahr = ""
            Else
                Dim intawahr As Integer = CInt(myawahr)
                intawahr = (intawahr + 2) \ 5
                intawahr = intawahr * 5
                mypos.awahr = intawahr.ToString
                If awahr = "" Then
                    awahr = mypos.awahr
                End If
                If awahr <> mypos.awahr Then
                    awahr = "*"
                End If
            End If
            If counter = poscount Then
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Writes each position's awahr into the first poscount rows. awahr_validation may have copied
    ''' the header value into them first.
    ''' </summary>
    Public Sub set_awahr_to_screen(ByVal sapgui As sapguisession)
        Dim counter As Integer = 0
        For Each mypos As customerorderpos In positions
            If counter >= poscount Then
                Exit For
            End If
            sapgui.SetTableCell(counter, "AWAHR", mypos.awahr)
            counter = counter + 1
        Next
    End Sub
    ''' <summary>
    ''' Positions with a rejection reason get their material and quantity cells coloured. The header
    ''' abgru keeps the first non-empty reason found.
    ''' </summary>
    Public Sub read_abgru_from_screen(ByVal sapgui As sapguisession)
        Dim counter As Integer = 0
        For Each mypos As customerorderpos In positions
            mypos.abgru = sapgui.GetTableCell(counter, "ABGRU")
            If mypos.abgru <> "" Then
                mypos.Slot.mabnr.BackgroundColor = rgb_pos_cancelled
                mypos.Slot.kwmeng.BackgroundColor = rgb_pos_cancelled
                If abgru = "" Then
                    abgru = mypos.abgru
                End If
            End If
            counter = counter + 1
            If counter = poscount Then
                Exit For  'sonst kommen alle Positionen
            End If
        Next
    End Sub
    ''' <summary>
    ''' Writes each position's abgru into the first poscount rows of tab 2.
    ''' </summary>
    Public Sub set_abgru_to_screen(ByVal sapgui As sapguisession)
        Dim counter As Integer = 0
        For Each mypos As customerorderpos In positions
            If counter >= poscount Then
                Exit For
            End If
            sapgui.SetTableCell(counter, "ABGRU", mypos.abgru)
            counter = counter + 1
        Next
    End Sub
    ''' <summary>
    ''' Copies the header awahr to every real position. Nothing is copied when the header is "*"
    ''' (positions differ) or empty.
    ''' </summary>
    Public Sub awahr_validation()
        If awahr = "*" OrElse awahr = "" Then Exit Sub
        Dim counter As Integer = 0
        For Each mypos As customerorderpos In positions
            If counter >= poscount Then Exit For
            mypos.awahr = awahr
            counter = counter + 1
        Next
    End Sub
    ''' <summary>
    ''' Sends only texts whose plain form differs from oldtext, one CIS.VBBK_UPDATE_TEXT request per
    ''' text. Each request holds the document number, language, text id, and the text split by
    ''' splitlongtext at width 132. oldtext is updated on send, so a repeated call sends nothing. A
    ''' single CIS.COMMIT follows only if something was sent, and then the deferred calls run.
    ''' </summary>
    Public Sub update_texts(ByVal current_vbeln As String)
        rfc_input.Clear()
        rfc_output.Clear()
        Dim buf As simplestring
        Dim somethingchanged As Boolean = False
        For Each mycvtext As cvtext In texts
            Dim plaintext As String = HtmlToPlainText(mycvtext.tdtext).Trim
            If plaintext <> mycvtext.oldtext Then
                somethingchanged = True
                mycvtext.oldtext = plaintext
                rfc_input.Clear()
                buf = rfc_input.AddNew
                ' The document number is left-padded with zeros to 10 characters; "12345" becomes
                ' "0000012345".
                buf.content = current_vbeln.PadLeft(10, "0"c)
                buf = rfc_input.AddNew
                buf.content = mycvtext.tdlanguage
                buf = rfc_input.AddNew
                buf.content = mycvtext.tdid
                For Each longtext_line As String In mys10cis.splitlongtext(plaintext, 132)
                    buf = rfc_input.AddNew
                    buf.content = buf.content & longtext_line
                Next
                ic.RfcRequest("CIS.VBBK_UPDATE_TEXT", "S", rfc_input, rfc_output)  'Outputtabelle wird nicht ausgewertet...
            End If

        Next
        If somethingchanged Then
            rfc_input.Clear()
            ic.RfcRequest("CIS.COMMIT", "S", rfc_input, rfc_output)  'BAPI_TRANSACTION_COMMIT
            ic.RfcExecuteDeferredCalls(rfcmessages)
            rfc_input.Clear()
            rfc_output.Clear()
        End If
    End Sub

    ''' <summary>
    ''' GUI-based text update. It opens the text tab once, selects each changed text in the tree by
    ''' its id and writes the plain text. If the field does not keep the value, the text is deleted
    ''' with TP_DELETE and written again.
    ''' </summary>
    Public Sub update_texts_old()
        Dim sapgui As sapguisession = veltemex.sapgui
        Dim textentered As Boolean = False

        For Each mycvtext As cvtext In texts
            Dim plaintext As String = HtmlToPlainText(mycvtext.tdtext).Trim
            If plaintext <> mycvtext.oldtext Then
                If Not textentered Then
                    sapgui.Enter("=KTEX_SUB", True, False, False)
                    textentered = True
                End If

                sapgui.DoubleClickTreeNode(mycvtext.tdid)

                sapgui.SetField("LONGTEXT", plaintext)

                If sapgui.GetField("LONGTEXT") <> plaintext Then
                    'delete text
                    sapgui.Enter("TP_DELETE", True, False, False)
                    sapgui.SetField("LONGTEXT", plaintext)
                End If

                mycvtext.oldtext = plaintext
            End If
        Next
    End Sub

    ''' <summary>
    ''' Checked wrapper used throughout. When Enter fails, the session is quit and the errortext
    ''' filled by Enter is reported.
    ''' </summary>
    Public Sub enter(Optional ByVal fcode As String = "")
        Dim sapgui As sapguisession = veltemex.sapgui
        Dim errortext As String = ""
        If sapgui.Enter(fcode, True, True, True, errortext) = False Then
            sapgui.Quit()
            ic.ErrorMessage(, errortext)
        End If
    End Sub

    ''' <summary>
    ''' Copies the header abgru to each position that has a material; padding rows stay untouched.
    ''' </summary>
    Public Sub set_abgru_all()
        For Each mypos As customerorderpos In positions
            If mypos.mabnr <> "" Then   'Wenn NichtLeer
                mypos.abgru = abgru
            End If
        Next
    End Sub
End Class
