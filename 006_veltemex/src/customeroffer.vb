''' <summary>
''' Drives SAP GUI sales transactions to prepare, check and save a sales document for the current
''' customer. init_create opens VA21 and reads the header values it proposes. init_change and
''' PreparePrintPreview open VA22 or VA23 for an existing document and copy its header, positions
''' and rejection reasons into the form fields. check and save branch on whether vbeln is empty,
''' replay the form values through VA21_enter_data or VA22_enter_data, and then either re-read the
''' positions or send /11 and write changed texts by RFC. Dates travel as a Date plus a "yyyy-MM-dd"
''' string, dropdowns as "|"-joined "text-&gt;key-&gt;X" strings, and positions stay padded to
''' MAX_POS entries, with poscount counting the real screen rows.
''' </summary>
Public Class customeroffer
    Inherits S10_customeroffer
    ''' <summary>
    ''' Upper bound on item rows. init_create and read_positions_from_screen pad positions to this
    ''' many entries, and read_positions_from_screen reads at most this many screen rows.
    ''' PreparePrintPreview walks indices MAX_POS-1 down to 0, so positions must hold at least 99
    ''' entries by then.
    ''' </summary>
    Public MAX_POS As Integer = 99


    ''' <summary>
    ''' Opens VA21 with /N from whatever screen is current and fills the organisational header from
    ''' auart, vkorg, vtweg and spart, with the sales office blanked. It then fills the customer on
    ''' the next screen. check_element runs before each screen is filled, so the expected field is
    ''' known to be present.
    ''' </summary>
    Public Sub start_VA21()
        Dim sapgui As guinet.sapguisession = saplogon()
        ' /NVA21 goes through sapgui.Enter directly with the flags True, False, False, not through
        ' enter().
        sapgui.Enter("/NVA21", True, False, False, "")
        mysapdialog.check_element("VBAK-AUART", "")
        sapgui.SetField("VBAK-AUART", auart)
        sapgui.SetField("VBAK-VKORG", vkorg)
        sapgui.SetField("VBAK-VTWEG", vtweg)
        sapgui.SetField("VBAK-SPART", spart)
        sapgui.SetField("VBAK-VKBUR", "")
        enter()
        mysapdialog.check_element("KUAGV-KUNNR", "")
        sapgui.SetField("KUAGV-KUNNR", kunnr)
        enter("=T\01")
        ' Ends on tab =T\01 and passes screen id SAPMV45A.4001 to Skip_VA_PopUps.
        mys10cis.Skip_VA_PopUps("SAPMV45A.4001")
    End Sub

    ''' <summary>
    ''' Opens VA22 for the document in vbeln and moves to tab =T\01, the screen that VA22_read_data
    ''' and VA22_enter_data start from. Unlike in start_VA21, the transaction code goes through
    ''' enter(), so a False result from Enter quits the session and passes the message on.
    ''' </summary>
    Public Sub start_VA22()
        Dim sapgui As guinet.sapguisession = saplogon()
        enter("/NVA22")
        mysapdialog.check_element("VBAK-VBELN", "")
        sapgui.SetField("VBAK-VBELN", vbeln)
        enter()
        enter("=T\01")
    End Sub

    ''' <summary>
    ''' Copies the open document's header into the form across four screens in a fixed order: the
    ''' entry screen, then =KKAU, =KDE2 and =KBES, with check_element guarding each switch. It
    ''' expects start_VA22, or the VA23 path in PreparePrintPreview, to have left the session on tab
    ''' =T\01, and it calls QuitSapgui at the end.
    ''' </summary>
    Public Sub VA22_read_data()
        Dim sapgui As guinet.sapguisession = saplogon()
        ' The customer comes from mys10cis, not from the screen, so check_kunnr sees no change
        ' right after loading.
        kunnr = mys10cis.kunnr
        mysapdialog.check_element("RV45A-TXT_VBELN", "")
        auarttext = sapgui.GetField("RV45A-TXT_VBELN", False)
        wkunnr = sapgui.GetField("KUWEV-KUNNR", False)
        wkunnrtext = sapgui.GetField("KUAGV-TXTPA", False)
        ' autlf is true exactly when the screen checkbox holds "X".
        autlf = sapgui.GetField("VBAK-AUTLF", False) = "X"
        inco1 = sapgui.GetField("VBKD-INCO1", False)
        inco2 = sapgui.GetField("VBKD-INCO2", False)
        augru = sapgui.GetField("VBAK-AUGRU", False)
        ' Encodes the combo box entries with the current augru marked; see get_combobox_values.
        dropdown_augru = get_combobox_values(sapgui, "VBAK-AUGRU", augru)
        zterm = sapgui.GetField("VBKD-ZTERM", False)
        dwerk = sapgui.GetField("RV45A-DWERK", False)
        bstkd = sapgui.GetField("VBKD-BSTKD", False)
        Dim s_bstdk As String = sapgui.GetField("VBKD-BSTDK", False)
        ' For a blank screen date, the slot is nulled and the "yyyy-MM-dd" companion emptied.
        ' Otherwise the parsed Date is mirrored into bstdkymd, the text that the enter_data
        ' methods parse back only when it is non-blank. The same pattern repeats for bnddt,
        ' ketdat, prsdt and gwldt.
        If s_bstdk = "" Then
            Slot.bstdk.SetNull()
            bstdkymd = ""
        Else
            bstdk = parseDate(s_bstdk)
            bstdkymd = bstdk.ToString("yyyy-MM-dd")
        End If
        Dim s_bnddt As String = sapgui.GetField("VBAK-BNDDT", False)
        If s_bnddt = "" Then
            Slot.bnddt.SetNull()
            bnddtymd = ""
        Else
            bnddt = parseDate(s_bnddt)
            bnddtymd = bnddt.ToString("yyyy-MM-dd")
        End If
        Dim s_ketdat As String = sapgui.GetField("RV45A-KETDAT", False)
        If s_ketdat = "" Then
            Slot.ketdat.SetNull()
            ketdatymd = ""
        Else
            ketdat = parseDate(s_ketdat)
            ketdatymd = ketdat.ToString("yyyy-MM-dd")
        End If
        Dim s_prsdt As String = sapgui.GetField("VBKD-PRSDT", False)
        If s_prsdt = "" Then
            Slot.prsdt.SetNull()
            prsdtymd = ""
        Else
            prsdt = parseDate(s_prsdt)
            prsdtymd = prsdt.ToString("yyyy-MM-dd")
        End If
        netwr = sapgui.GetField("VBAK-NETWR", False)
        waerk = sapgui.GetField("VBAK-WAERK", False)
        ' Positions are read here, on the first tab, before =KKAU leaves it.
        ' read_positions_from_screen itself switches to =T\02 and back to =T\01.
        read_positions_from_screen(sapgui)

        enter("=KKAU")
        ' Confirms that =KKAU landed on the screen that holds the organisational fields before
        ' they are read.
        mysapdialog.check_element("VBAK-VKORG", "")
        vkorg = sapgui.GetField("VBAK-VKORG", False)
        vtweg = sapgui.GetField("VBAK-VTWEG", False)
        spart = sapgui.GetField("VBAK-SPART", False)
        auart = sapgui.GetField("VBAK-AUART", False)
        delco = sapgui.GetField("VBKD-DELCO", False)
        dropdown_delco = get_combobox_values(sapgui, "VBKD-DELCO", delco)
        Dim s_gwldt As String = sapgui.GetField("VBAK-GWLDT", False)
        If s_gwldt = "" Then
            Slot.gwldt.SetNull()
            gwldtymd = ""
        Else
            gwldt = parseDate(s_gwldt)
            gwldtymd = gwldt.ToString("yyyy-MM-dd")
        End If

        enter("=KDE2")
        mysapdialog.check_element("VBAK-VSBED", "")
        vsbed = sapgui.GetField("VBAK-VSBED", False)
        dropdown_vsbed = get_combobox_values(sapgui, "VBAK-VSBED", vsbed)
        vsart = sapgui.GetField("VBKD-VSART", False)
        enter("=KBES")

        mysapdialog.check_element("VBKD-IHREZ", "")
        ihrez = sapgui.GetField("VBKD-IHREZ", False)
        bsark = sapgui.GetField("VBKD-BSARK", False)

        ' contn is read from the screen and reconciled below with the contact dropdown string.
        contn = sapgui.GetField("VBAK-BNAME", False)
        ' A contact name on the document that dropdown_contn does not yet list is appended as its
        ' own selected entry. For example, contn "N1" with dropdown_contn "N2->N2->" becomes
        ' "N2->N2->|N1->N1->X". A name already listed is left as it is, including its selection
        ' mark.
        If contn <> "" Then
            Dim found_match As Boolean = False
            For Each d_item As String In dropdown_contn.Split("|"c)
                If d_item.StartsWith(contn & "->") Then
                    found_match = True
                    Exit For
                End If
            Next
            If Not found_match Then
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
    ''' Prepares a new document without saving anything. It clears the state and adds MAX_POS empty
    ''' positions for the input grid. It takes the order type from the argument, the organisation
    ''' keys from dictionary and the customer from mys10cis, then runs start_VA21 to read the header
    ''' defaults VA21 proposes for this customer.
    ''' </summary>
    Public Sub init_create(par_offertype As String)
        ic.Clear()
        ' Fills positions with empty entries up to MAX_POS, the same count
        ' read_positions_from_screen pads to.
        For MSG_COUNTER = 0 To MAX_POS - 1
            positions.AddNew()
        Next
        auart = par_offertype
        kunnr = mys10cis.kunnr
        vkorg = dictionary.GetItem("VKORG")
        vtweg = dictionary.GetItem("VTWEG")
        spart = dictionary.GetItem("SPART")
        start_VA21()
        Dim sapgui As guinet.sapguisession = saplogon()
        mysapdialog.check_element("RV45A-TXT_VBELN", "")
        auarttext = sapgui.GetField("RV45A-TXT_VBELN", False)
        wkunnr = sapgui.GetField("KUWEV-KUNNR", False)
        wkunnrtext = sapgui.GetField("KUAGV-TXTPA", False)
        autlf = sapgui.GetField("VBAK-AUTLF", False) = "X"
        inco1 = sapgui.GetField("VBKD-INCO1", False)
        inco2 = sapgui.GetField("VBKD-INCO2", False)
        augru = sapgui.GetField("VBAK-AUGRU", False)
        dropdown_augru = get_combobox_values(sapgui, "VBAK-AUGRU", augru)
        zterm = sapgui.GetField("VBKD-ZTERM", False)
        dwerk = sapgui.GetField("RV45A-DWERK", False)

        ' These dates are defaulted rather than read from the screen: today for bstdk, ketdat and
        ' prsdt, and today plus 28 days for bnddt. For example, 28 days after the 3rd of a 31-day
        ' month is the 31st.
        bstdk = Date.Today
        bstdkymd = bstdk.ToString("yyyy-MM-dd")
        bnddt = Date.Today.AddDays(28)
        bnddtymd = bnddt.ToString("yyyy-MM-dd")
        ketdat = Date.Today
        ketdatymd = ketdat.ToString("yyyy-MM-dd")
        prsdt = Date.Today
        prsdtymd = prsdt.ToString("yyyy-MM-dd")

        ' The shipping fields sit on =KDE2 and the delivery fields on =KKAU. This path visits them
        ' in the reverse order of VA22_read_data.
        enter("=KDE2")
        mysapdialog.check_element("VBAK-VSBED", "")
        vsbed = sapgui.GetField("VBAK-VSBED", False)
        dropdown_vsbed = get_combobox_values(sapgui, "VBAK-VSBED", vsbed)
        vsart = sapgui.GetField("VBKD-VSART", False)
        enter("=KKAU")

        mysapdialog.check_element("VBKD-DELCO", "")
        delco = sapgui.GetField("VBKD-DELCO", False)
        dropdown_delco = get_combobox_values(sapgui, "VBKD-DELCO", delco)
        ' gwldt gets no default: its slot is nulled and its text is emptied.
        Slot.gwldt.SetNull()
        gwldtymd = ""
        QuitSapgui()
    End Sub

    ''' <summary>
    ''' Records the current screen id in calling_screen, so that on_exit_main can return there, then
    ''' opens and loads the document given by par_vbeln.
    ''' </summary>
    Public Sub init_change(par_vbeln As String)
        ic.Clear()
        vbeln = par_vbeln
        calling_screen = ic.Session().ScreenId
        start_VA22()
        VA22_read_data()
        QuitSapgui()
    End Sub

    ''' <summary>
    ''' Replays the form into a fresh VA21 entry and walks it to the point where the document can be
    ''' saved. It returns False after reporting missing fields when the completeness grid appears,
    ''' and QuitSapgui has then already run. On True the session is not quit, so check_create or
    ''' save_create continue on it.
    ''' </summary>
    Public Function VA21_enter_data() As Boolean
        start_VA21()
        Dim sapgui As guinet.sapguisession = saplogon()
        ' The id of the entry screen is the home screen. After each dialog sequence the code
        ' requires the session to be back on this screen.
        Dim scr_orderbuilder As String = sapgui.ScreenId
        mysapdialog.check_element("VBAK-AUTLF", "")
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
        ' The "yyyy-MM-dd" text is the user-editable copy; when non-blank it replaces the Date. A
        ' Date whose year is 1900 or earlier, such as one left at year 1, is sent as an empty
        ' field. ParseExact with the invariant culture throws on any other text layout, for
        ' example a dotted day-first date.
        If bstdkymd.Trim() <> "" Then
            bstdk = Date.ParseExact(bstdkymd.Trim(), "yyyy-MM-dd", Globalization.DateTimeFormatInfo.InvariantInfo)
        End If
        If bstdk.Year > 1900 Then
            sapgui.SetField("VBKD-BSTDK", mys10cis.formatDate(bstdk))
        Else
            sapgui.SetField("VBKD-BSTDK", "")
        End If
        If bnddtymd.Trim() <> "" Then
            bnddt = Date.ParseExact(bnddtymd.Trim(), "yyyy-MM-dd", Globalization.DateTimeFormatInfo.InvariantInfo)
        End If
        If bnddt.Year > 1900 Then
            sapgui.SetField("VBAK-BNDDT", mys10cis.formatDate(bnddt))
        Else
            sapgui.SetField("VBAK-BNDDT", "")
        End If

        If ketdatymd.Trim() <> "" Then
            ketdat = Date.ParseExact(ketdatymd.Trim(), "yyyy-MM-dd", Globalization.DateTimeFormatInfo.InvariantInfo)
        End If
        If ketdat.Year > 1900 Then
            sapgui.SetField("RV45A-KETDAT", mys10cis.formatDate(ketdat))
        Else
            sapgui.SetField("RV45A-KETDAT", "")
        End If

        If prsdtymd.Trim() <> "" Then
            prsdt = Date.ParseExact(prsdtymd.Trim(), "yyyy-MM-dd", Globalization.DateTimeFormatInfo.InvariantInfo)
        End If
        If prsdt.Year > 1900 Then
            sapgui.SetField("VBKD-PRSDT", mys10cis.formatDate(prsdt))
        Else
            sapgui.SetField("VBKD-PRSDT", "")
        End If

        ' table_pos counts the screen rows written. Positions with quantity "0" are skipped
        ' without using a row, so the rows stay contiguous.
        Dim table_pos As Integer = 0

        For Each single_item As customerorderpos In positions
            ' Quantity "0" with a material still present is reported with INFO_POS_DELETED and not
            ' sent.
            If single_item.mabnr <> "" AndAlso single_item.kwmeng = "0" Then
                ic.InfoMessage("INFO_POS_DELETED", single_item.posnr)
            End If
            If single_item.mabnr <> "" AndAlso single_item.kwmeng <> "0" Then
                ' A blank quantity defaults to "1" before the row is written.
                If single_item.kwmeng.Trim() = "" Then
                    single_item.kwmeng = "1"
                End If
                sapgui.SetTableCell(table_pos, "MABNR", single_item.mabnr)
                sapgui.SetTableCell(table_pos, "KWMENG", single_item.kwmeng)
                If single_item.arktx <> "" Then
                    sapgui.SetTableCell(table_pos, "ARKTX", single_item.arktx)
                End If
                If single_item.kbetr <> "" Then
                    sapgui.SetTableCell(table_pos, "KBETR", single_item.kbetr)
                End If
                table_pos += 1
            End If
        Next
        ' poscount becomes the number of rows written. For example, 5 filled positions, one of
        ' them with quantity "0", give 4. save_create refuses to save when the count is 0.
        poscount = table_pos

        enter()
        ' Runs up to ten rounds of handling follow-up screens, in this order within each round.
        ' SAPLSPO2.0300 has its title reported and is left with /12. SAPLV45T.0101 is confirmed
        ' with enter up to ten times. SAPLATP4.0500 gets =WEIT when RV03V-BMNGE is blank or "0"
        ' and =VOLL otherwise. SAPMV45A.0810 is left with /12. A round that finds the home screen
        ' does nothing.
        For ci = 1 To 10
            If sapgui.ScreenId = "SAPLSPO2.0300" Then
                ic.InfoMessage("INFO_SCREEN", sapgui.ScreenTitle)
                sapgui.Enter("/12", True, False, False, "")
            End If
            Dim counter As Integer = 0
            Do While sapgui.ScreenId = "SAPLV45T.0101" And counter < 10
                enter()
                counter += 1
            Loop
            If sapgui.ScreenId = "SAPLATP4.0500" Then
                Dim current_menge As String = sapgui.GetField("RV03V-BMNGE", False)
                If current_menge = "" OrElse current_menge = "0" Then
                    enter("=WEIT")
                Else
                    enter("=VOLL")
                End If
            End If
            If sapgui.ScreenId = "SAPMV45A.0810" Then
                enter("/12")
            End If
        Next

        ' Any other screen still showing after the rounds is treated as an error: the session is
        ' quit and the screen title is passed to ic.ErrorMessage.
        If sapgui.ScreenId <> scr_orderbuilder Then
            Dim errormessage As String = sapgui.ScreenTitle
            QuitSapgui()
            ic.ErrorMessage("ERROR_SCREEN", errormessage)
        End If

        mysapdialog.check_element("VBAK-NETWR", "")
        netwr = sapgui.GetField("VBAK-NETWR", False)
        waerk = sapgui.GetField("VBAK-WAERK", False)

        ' The header fields on =KBES, =KDE2 and =KKAU are filled from here on. These Enter calls
        ' pass sapgui.MessageText on when Enter returns False.
        If Not sapgui.Enter("=KBES", True, True, True, "") Then
            Dim errormessage As String = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage("", errormessage)
        End If

        sapgui.SetField("VBKD-IHREZ", ihrez)
        sapgui.SetField("VBKD-BSARK", bsark)
        sapgui.SetField("VBAK-BNAME", contn)

        enter("=KDE2")
        mysapdialog.check_element("VBAK-VSBED", "")
        sapgui.SetField("VBAK-VSBED", vsbed)
        sapgui.SetField("VBKD-VSART", vsart)


        If Not sapgui.Enter("=KKAU", True, True, True, "") Then
            Dim errormessage As String = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage("", errormessage)
        End If
        ' When SAPLSPO2.0301 appears after =KKAU, it is answered with =OPT1 before the DELCO field
        ' is looked for.
        If sapgui.ScreenId = "SAPLSPO2.0301" Then
            If Not sapgui.Enter("=OPT1", True, True, True, "") Then
                Dim errormessage As String = sapgui.MessageText
                QuitSapgui()
                ic.ErrorMessage("", errormessage)
            End If
        End If
        mysapdialog.check_element("VBKD-DELCO", "")
        sapgui.SetField("VBKD-DELCO", delco)
        If gwldtymd.Trim() <> "" Then
            gwldt = Date.ParseExact(gwldtymd.Trim(), "yyyy-MM-dd", Globalization.DateTimeFormatInfo.InvariantInfo)
        End If
        If gwldt.Year > 1900 Then
            sapgui.SetField("VBAK-GWLDT", mys10cis.formatDate(gwldt))
        Else
            sapgui.SetField("VBAK-GWLDT", "")
        End If

        ' /3 leaves the sub-screen. A SAPLSPO2.0301 raised there is answered with =OPT1, and the
        ' home screen must be showing afterwards.
        enter("/3")
        If sapgui.ScreenId = "SAPLSPO2.0301" Then
            If Not sapgui.Enter("=OPT1", True, True, True, "") Then
                Dim errormessage As String = sapgui.MessageText
                QuitSapgui()
                ic.ErrorMessage("", errormessage)
            End If
        End If

        If sapgui.ScreenId <> scr_orderbuilder Then
            Dim errormessage As String = sapgui.ScreenTitle
            QuitSapgui()
            ic.ErrorMessage("ERROR_SCREEN", errormessage)
        End If

        ' When =FEAZ brings up the grid screen SAPLSLVC_FULLSCREEN.0500, its rows are copied into
        ' compmsg and joined as "feld(ausgabetext)" items. For example, rows (A, "") and (B, "x")
        ' give "A, B(x)". That text is reported and False is returned.
        enter("=FEAZ")
        If sapgui.ScreenId = "SAPLSLVC_FULLSCREEN.0500" Then
            sapgui.GridToFolder(compmsg, 0)
            Dim missing_fields As String = ""
            For Each msg As customerordermsg In compmsg
                If missing_fields <> "" Then
                    missing_fields &= ", "
                End If
                missing_fields &= msg.feld
                If msg.ausgabetext.Trim() <> "" Then missing_fields &= "(" & msg.ausgabetext & ")"
            Next
            ic.InfoMessage("INFO_OFFER_INCOMPLETE", missing_fields)
            QuitSapgui()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Finds the position whose posnr came with the action and clears its material and quantity. It
    ''' then re-runs the create or change check without the result message, which sends the new
    ''' state to the transaction and re-reads the positions. If no posnr matches, nothing is cleared
    ''' but the check still runs. Only the change path reports INFO_POS_DELETED here.
    ''' </summary>
    Public Sub delrow()
        Dim posnr As String = ic.ActionParameter()
        For Each p As customerorderpos In positions
            If p.posnr = posnr Then
                p.kwmeng = 0
                p.mabnr = ""
                Exit For
            End If
        Next
        If vbeln = "" Then
            check_create(False)
        Else
            check_change(False)
            ic.InfoMessage("INFO_POS_DELETED", posnr)
        End If
    End Sub

    ''' <summary>
    ''' Works like VA21_enter_data, but merges the form positions into the rows VA22 already shows.
    ''' Rows are matched by POSNR, rows without a valid match are selected and handled with =POLO,
    ''' new materials are appended below, and rejection reasons are written on tab =T\02. poscount
    ''' is not recomputed here, so set_abgru_to_screen uses the value from the last
    ''' read_positions_from_screen.
    ''' </summary>
    Public Function VA22_enter_data() As Boolean
        start_VA22()
        Dim sapgui As guinet.sapguisession = saplogon()
        Dim scr_orderbuilder As String = sapgui.ScreenId
        mysapdialog.check_element("VBAK-AUTLF", "")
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
        If bstdkymd.Trim() <> "" Then
            bstdk = Date.ParseExact(bstdkymd.Trim(), "yyyy-MM-dd", Globalization.DateTimeFormatInfo.InvariantInfo)
        End If
        If bstdk.Year > 1900 Then
            sapgui.SetField("VBKD-BSTDK", mys10cis.formatDate(bstdk))
        Else
            sapgui.SetField("VBKD-BSTDK", "")
        End If
        If bnddtymd.Trim() <> "" Then
            bnddt = Date.ParseExact(bnddtymd.Trim(), "yyyy-MM-dd", Globalization.DateTimeFormatInfo.InvariantInfo)
        End If
        If bnddt.Year > 1900 Then
            sapgui.SetField("VBAK-BNDDT", mys10cis.formatDate(bnddt))
        Else
            sapgui.SetField("VBAK-BNDDT", "")
        End If

        If ketdatymd.Trim() <> "" Then
            ketdat = Date.ParseExact(ketdatymd.Trim(), "yyyy-MM-dd", Globalization.DateTimeFormatInfo.InvariantInfo)
        End If
        If ketdat.Year > 1900 Then
            sapgui.SetField("RV45A-KETDAT", mys10cis.formatDate(ketdat))
        Else
            sapgui.SetField("RV45A-KETDAT", "")
        End If

        If prsdtymd.Trim() <> "" Then
            prsdt = Date.ParseExact(prsdtymd.Trim(), "yyyy-MM-dd", Globalization.DateTimeFormatInfo.InvariantInfo)
        End If
        If prsdt.Year > 1900 Then
            sapgui.SetField("VBKD-PRSDT", mys10cis.formatDate(prsdt))
        Else
            sapgui.SetField("VBKD-PRSDT", "")
        End If

        ' Resets the added flags so the matching pass can mark which positions already have a
        ' screen row. A position with a material but a blank quantity gets "1".
        For Each single_item As customerorderpos In positions
            single_item.added = False
            If single_item.mabnr <> "" AndAlso single_item.kwmeng = "" Then
                single_item.kwmeng = "1"
            End If
        Next


        Dim table_pos As Integer = 0
        Dim scraparea As Boolean = False
        ' Walks the screen rows until one has no material. Suppose rows have POSNR 10 and 20,
        ' position 10 has quantity 2, and position 20 was cleared by delrow. Row 0 gets the form
        ' values, row 1 is selected, and a new material in a padding slot is written to row 2 by
        ' the loop further down.
        Do While sapgui.GetTableCell(table_pos, "MABNR") <> ""
            Dim found_pos As String = sapgui.GetTableCell(table_pos, "POSNR")
            Dim mat_ok As Boolean = False
            For Each single_item As customerorderpos In positions
                ' Positions read from the screen carry a POSNR and come first in the list. The
                ' first position with an empty POSNR ends the search, so positions added by
                ' into_order never match an existing row.
                If single_item.posnr = "" Then
                    Exit For
                End If
                If single_item.posnr = found_pos Then
                    ' A matched position with quantity 0 leaves the row's cells as they are.
                    ' mat_ok then stays false and the row gets selected.
                    If single_item.kwmeng > 0 Then
                        sapgui.SetTableCell(table_pos, "MABNR", single_item.mabnr)
                        sapgui.SetTableCell(table_pos, "KWMENG", single_item.kwmeng)
                        If single_item.arktx <> "" Then
                            sapgui.SetTableCell(table_pos, "ARKTX", single_item.arktx)
                        End If
                        If single_item.kbetr <> "" Then
                            sapgui.SetTableCell(table_pos, "KBETR", single_item.kbetr)
                        End If
                    End If
                    single_item.added = True
                    mat_ok = single_item.kwmeng <> "0" AndAlso single_item.mabnr <> ""
                    Exit For
                End If
            Next
            ' Selected rows are acted on after the follow-up screens, through =POLO, with
            ' SAPLSPO1.0100 answered =YES.
            If Not mat_ok Then
                sapgui.SelectTableRow(table_pos)
                scraparea = True
            End If
            table_pos += 1
        Loop
        ' Positions with a material that matched no screen row are appended, starting at the first
        ' row with no material.
        For Each single_item As customerorderpos In positions
            If Not single_item.added AndAlso single_item.mabnr <> "" Then
                sapgui.SetTableCell(table_pos, "MABNR", single_item.mabnr)
                sapgui.SetTableCell(table_pos, "KWMENG", single_item.kwmeng)
                If single_item.arktx <> "" Then
                    sapgui.SetTableCell(table_pos, "ARKTX", single_item.arktx)
                End If
                If single_item.kbetr <> "" Then
                    sapgui.SetTableCell(table_pos, "KBETR", single_item.kbetr)
                End If
                table_pos += 1
            End If
        Next

        enter()
        For ci = 1 To 10
            If sapgui.ScreenId = "SAPLSPO2.0300" Then
                ic.InfoMessage("INFO_SCREEN", sapgui.ScreenTitle)
                enter("/12")
            End If
            Dim counter As Integer = 0
            Do While sapgui.ScreenId = "SAPLV45T.0101" And counter < 10
                enter()
                counter += 1
            Loop
            If sapgui.ScreenId = "SAPLATP4.0500" Then
                Dim current_menge As String = sapgui.GetField("RV03V-BMNGE", False)
                If current_menge = "" OrElse current_menge = "0" Then
                    enter("=WEIT")
                Else
                    enter("=VOLL")
                End If
            End If
            If sapgui.ScreenId = "SAPMV45A.0810" Then
                enter("/12")
            End If
        Next

        ' As in VA21_enter_data, a screen other than the home screen after the rounds is an error
        ' reported with its title.
        If sapgui.ScreenId <> scr_orderbuilder Then
            Dim errormsg As String = sapgui.ScreenTitle
            QuitSapgui()
            ic.ErrorMessage("ERROR_SCREEN", errormsg)

        End If

        If scraparea Then
            If Not sapgui.Enter("=POLO", True, True, True, "") Then
                Dim errormsg As String = sapgui.MessageText
                QuitSapgui()
                ic.ErrorMessage("", errormsg)
            End If
            If sapgui.ScreenId = "SAPLSPO1.0100" Then
                If Not sapgui.Enter("=YES", True, True, True, "") Then
                    Dim errormsg As String = sapgui.MessageText
                    QuitSapgui()
                    ic.ErrorMessage("", errormsg)
                End If
            End If
        End If
        ' Rejection reasons are written on tab =T\02, then the code returns to =T\01 to read the
        ' net value and currency.
        mysapdialog.check_element("VBAK-NETWR", "")
        enter("=T\02")
        set_abgru_to_screen(sapgui)
        enter("=T\01")
        netwr = sapgui.GetField("VBAK-NETWR", False)
        waerk = sapgui.GetField("VBAK-WAERK", False)
        enter("=KBES")

        mysapdialog.check_element("VBKD-IHREZ", "")
        sapgui.SetField("VBKD-IHREZ", ihrez)
        sapgui.SetField("VBKD-BSARK", bsark)
        sapgui.SetField("VBAK-BNAME", contn)

        enter("=KDE2")
        mysapdialog.check_element("VBAK-VSBED", "")
        sapgui.SetField("VBAK-VSBED", vsbed)
        sapgui.SetField("VBKD-VSART", vsart)

        If Not sapgui.Enter("=KKAU", True, True, True, "") Then
            Dim errormsg As String = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage("", errormsg)
        End If
        If sapgui.ScreenId = "SAPLSPO2.0301" Then
            If Not sapgui.Enter("=OPT1", True, True, True, "") Then
                Dim errormsg As String = sapgui.MessageText
                QuitSapgui()
                ic.ErrorMessage("", errormsg)
            End If
        End If

        mysapdialog.check_element("VBKD-DELCO", "")
        sapgui.SetField("VBKD-DELCO", delco)
        If gwldtymd.Trim() <> "" Then
            gwldt = Date.ParseExact(gwldtymd.Trim(), "yyyy-MM-dd", Globalization.DateTimeFormatInfo.InvariantInfo)
        End If
        If gwldt.Year > 1900 Then
            sapgui.SetField("VBAK-GWLDT", mys10cis.formatDate(gwldt))
        Else
            sapgui.SetField("VBAK-GWLDT", "")
        End If

        enter("/3")

        If sapgui.ScreenId <> scr_orderbuilder Then
            Dim errormsg As String = sapgui.ScreenTitle
            QuitSapgui()
            ic.ErrorMessage("ERROR_SCREEN", errormsg)
        End If

        enter("=FEAZ")
        If sapgui.ScreenId = "SAPLSLVC_FULLSCREEN.0500" Then
            sapgui.GridToFolder(compmsg, 0)
            Dim missing_fields As String = ""
            For Each msg As customerordermsg In compmsg
                If missing_fields <> "" Then
                    missing_fields &= ", "
                End If
                missing_fields &= msg.feld
                If msg.ausgabetext.Trim() <> "" Then missing_fields &= "(" & msg.ausgabetext & ")"
            Next

            ic.InfoMessage("INFO_OFFER_INCOMPLETE", missing_fields)
            QuitSapgui()
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' Keeps the shared customer in mys10cis in step with the form: a kunnr that differs is
    ''' reported with INFO_CUSTOMER_CHANGED and then copied back.
    ''' </summary>
    Public Sub check_kunnr()
        If kunnr <> mys10cis.kunnr Then
            ic.InfoMessage("INFO_CUSTOMER_CHANGED")
            mys10cis.kunnr = kunnr
        End If
    End Sub

    ''' <summary>
    ''' An empty vbeln means no document exists yet, so the VA21 path runs; otherwise the VA22 path
    ''' runs. save and delrow branch on the same rule.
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
    ''' Runs the entry and, on True, re-reads the positions from the resulting screen so that POSNR,
    ''' prices, net values and locks come from the transaction, then quits. with_message False, as
    ''' passed by delrow, suppresses the result message. On False, VA21_enter_data has already
    ''' reported and quit.
    ''' </summary>
    Public Sub check_create(Optional with_message As Boolean = True)
        If Not VA21_enter_data() Then
            Return
        End If
        Dim sapgui As guinet.sapguisession = saplogon()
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
    ''' Same flow as check_create for an existing document, with INFO_NOPOS_CHANGE when no rows
    ''' remain.
    ''' </summary>
    Public Sub check_change(Optional with_message As Boolean = True)
        If Not VA22_enter_data() Then
            Return
        End If
        Dim sapgui As guinet.sapguisession = saplogon()
        read_positions_from_screen(sapgui)
        QuitSapgui()
        If with_message Then
            If poscount = 0 Then
                ic.InfoMessage("INFO_NOPOS_CHANGE")

            Else
                ic.InfoMessage("INFO_CHECK_OK")
            End If
        End If
    End Sub


    Public Sub save()
        check_kunnr()
        If vbeln = "" Then
            save_create()
        Else
            save_change()
        End If
    End Sub

    ''' <summary>
    ''' Saves a new document. After a successful entry, a poscount of 0 is refused with ERROR_NOPOS.
    ''' /11 is then sent, and a screen id starting with SAPLSPO afterwards is reported as an error
    ''' with its title.
    ''' </summary>
    Public Sub save_create()
        If Not VA21_enter_data() Then
            Return
        End If

        If poscount = 0 Then
            QuitSapgui()
            ic.ErrorMessage("ERROR_NOPOS")
        End If

        Dim sapgui As guinet.sapguisession = veltemex.sapgui

        enter("/11")

        If sapgui.ScreenId.StartsWith("SAPLSPO") Then
            Dim errormessage As String = sapgui.ScreenTitle
            QuitSapgui()
            ic.ErrorMessage("ERROR_SCREEN", errormessage)
        End If

        ' The status message shown after /11 is passed on as it stands.
        ic.InfoMessage("", sapgui.MessageText)

        ' The second parameter of that status message is used as the document number for the text
        ' update. kunnr_offers in mys10cis is then emptied before switching to menu_offers.
        update_texts(sapgui.MessageParameter2)
        mys10cis.kunnr_offers = ""

        mys10cis.ic.NextScreen("menu_offers", "")

        QuitSapgui()
    End Sub

    ''' <summary>
    ''' Saves changes to an existing document. The positions are read again before /11, so poscount
    ''' and the row locks match the state being saved, and the texts are written against vbeln.
    ''' </summary>
    Public Sub save_change()
        If Not VA22_enter_data() Then
            Return
        End If

        If poscount = 0 Then
            QuitSapgui()
            ic.ErrorMessage("ERROR_NOPOS")
        End If

        Dim sapgui As guinet.sapguisession = saplogon()

        read_positions_from_screen(sapgui)

        enter("/11")

        If sapgui.ScreenId.StartsWith("SAPLSPO") Then
            Dim errormessage As String = sapgui.ScreenTitle
            QuitSapgui()
            ic.ErrorMessage("ERROR_SCREEN", errormessage)
        End If

        update_texts(vbeln)
        mys10cis.kunnr_offers = ""
        ic.InfoMessage("TEXTSTRING_SAVEOK")
        QuitSapgui()
    End Sub

    ''' <summary>
    ''' Runs the material search into materialsearch. A result count of exactly 100 selects the
    ''' "more found" text: 100 gives TEXTSTRING_MEHR_ARTIKEL_GEFUNDEN and 37 gives
    ''' TEXTSTRING_ARTIKEL_GEFUNDEN. materialsearch_updatelevel is raised by one on every run.
    ''' </summary>
    Public Sub doMaterialSearch()
        material_searchcomment = ""
        materialsearch.Clear()
        mys10cis.SearchMaterials(materialsearch, material_searchtext, material_searchtype, "", "", Nothing)
        If materialsearch.Count() = 100 Then
            material_searchcomment = ic.MessageText("TEXTSTRING_MEHR_ARTIKEL_GEFUNDEN", materialsearch.Count.ToString())
        Else
            material_searchcomment = ic.MessageText("TEXTSTRING_ARTIKEL_GEFUNDEN", materialsearch.Count.ToString())
        End If
        materialsearch_updatelevel += 1
    End Sub


    ''' <summary>
    ''' A blank search type is taken from history entry 0, and falls back to "MAKTG" when it is
    ''' still blank.
    ''' </summary>
    Public Sub build_material_searchtype()
        If material_searchtype = "" Then
            Slot.material_searchtype.FromHistory(0, Nothing)
            If material_searchtype = "" Then
                material_searchtype = "MAKTG"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Puts the material from the action into the first position without a material, with quantity
    ''' "1", and reports INFO_MATERIAL_ADDED. The scan stops earlier if it first meets an editable
    ''' position that already holds this material with quantity "1", so a second click adds nothing.
    ''' With no empty slot left, nothing is added and no message is given.
    ''' </summary>
    Public Sub into_order()
        Dim material As String = ic.ActionParameter()
        For Each p As customerorderpos In positions
            If p.mabnr = material AndAlso p.kwmeng = "1" AndAlso Not p.Slot.mabnr.NoInput Then
                Exit For
            End If
            If p.mabnr = "" Then
                p.mabnr = material
                p.kwmeng = "1"
                ic.InfoMessage("INFO_MATERIAL_ADDED", material)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Fills materialsearch from the customer's earlier orders through matmini. The "more found"
    ''' text is chosen at exactly 500 results instead of 100.
    ''' </summary>
    Public Sub materials_from_orders()
        Dim m As New matmini
        m.materials_from_orders(kunnr, vkorg, vtweg, materialsearch)
        If materialsearch.Count() = 500 Then
            material_searchcomment = ic.MessageText("TEXTSTRING_MEHR_ARTIKEL_GEFUNDEN", materialsearch.Count.ToString())
        Else
            material_searchcomment = ic.MessageText("TEXTSTRING_ARTIKEL_GEFUNDEN", materialsearch.Count.ToString())
        End If
        materialsearch_updatelevel += 1
    End Sub

    ''' <summary>
    ''' Hands vbeln to mys10cis.selected_offer_vbeln and returns to the screen recorded by
    ''' init_change, or to menu_offers when none was recorded.
    ''' </summary>
    Public Sub on_exit_main()
        mys10cis.selected_offer_vbeln = vbeln
        If calling_screen <> "" Then
            mys10cis.ic.NextScreen(calling_screen, "")
        Else
            mys10cis.ic.NextScreen("menu_offers", "")
        End If
    End Sub

#Region "private methods"
    ''' <summary>
    ''' Copies the combo box named comboboxname into ddl and encodes each entry as
    ''' "text-&gt;key-&gt;X", with X when the trimmed key equals the trimmed currvalue. For example,
    ''' text "Std", key "01" and currvalue "01 " give "Std-&gt;01-&gt;X". Entries are sorted as
    ''' whole strings, which puts text first, and joined with "|". Returns "" when the combo box
    ''' cannot be read.
    ''' </summary>
    Private Function get_combobox_values(sapgui As guinet.sapguisession, comboboxname As String, currvalue As String) As String
        If sapgui.ComboBoxToFolder(ddl, comboboxname) = False Then
            Return ""
        End If
        Dim comboboxitems_sorted As New List(Of String)
        For Each item As dropdownitem In ddl
            Dim istseleceted As String = ""
            If currvalue.Trim() = item.keyfield.Trim() Then
                istseleceted = "X"
            End If
            comboboxitems_sorted.Add(item.textfield & "->" & item.keyfield & "->" & istseleceted)
        Next
        comboboxitems_sorted.Sort()
        Return String.Join("|", comboboxitems_sorted.ToArray())
    End Function
#End Region

    ''' <summary>
    ''' Builds the remaining dropdown strings from RFC data. The sources are the plant list for
    ''' VKORG and VTWKU, five text tables filtered on the session's SAP language, and the contacts
    ''' of mys10cis.kunnr. All requests are issued first, and their outputs are read only after
    ''' RfcExecuteDeferredCalls. Each list starts with a blank entry " -&gt; -&gt;", marked X when
    ''' the current value is blank.
    ''' </summary>
    Public Sub build_dropdowns()
        Dim dropdown_items As New List(Of String)
        Dim selected As String = ""
        dwerk_input.Clear()
        dwerk_output.Clear()
        Dim input_item As simplestring = dwerk_input.AddNew()
        input_item.content = dictionary.GetItem("VKORG")
        input_item = dwerk_input.AddNew()
        input_item.content = dictionary.GetItem("VTWKU")
        ic.RfcRequest("CIS.DWERKLIST", "S", dwerk_input, dwerk_output, True, "")
        all_tvagt.RfcDatabaseSelect("SPRAS = '" & ic.Session().SAPLanguageInt & "'", 0, True, "")
        all_t173t.RfcDatabaseSelect("SPRAS = '" & ic.Session().SAPLanguageInt & "'", 0, True, "")
        all_t176t.RfcDatabaseSelect("SPRAS = '" & ic.Session().SAPLanguageInt & "'", 0, True, "")
        all_tvzbt.RfcDatabaseSelect("SPRAS = '" & ic.Session().SAPLanguageInt & "'", 0, True, "")
        all_tinct.RfcDatabaseSelect("SPRAS = '" & ic.Session().SAPLanguageInt & "'", 0, True, "")
        contacts_input.Clear()
        contacts_output.Clear()
        input_item = contacts_input.AddNew()
        input_item.content = mys10cis.kunnr
        ic.RfcRequest("CIS.CUSTOMER_CONTACTS", "S", contacts_input, contacts_output, True, "")
        ic.RfcExecuteDeferredCalls(rfcmessages)

        dropdown_items.Clear()
        If dwerk.Trim() = "" Then
            selected = "X"
        Else
            selected = ""
        End If
        dropdown_items.Add(" -> ->" & selected)
        ' Plant rows hold a tab-separated key and text. For example, a row with key "1000" and
        ' text "Main", with dwerk "1000", gives "1000 Main->1000->X".
        For Each row As simplestring In dwerk_output
            Dim cols() As String = row.content.Split(ControlChars.Tab)
            If cols(0).Trim() = dwerk Then
                selected = "X"
            Else
                selected = ""
            End If
            dropdown_items.Add(cols(0).Trim() & " " & cols(1).Trim() & "->" & cols(0).Trim() & "->" & selected)
        Next
        dropdown_items.Sort()
        dropdown_dwerk = String.Join("|", dropdown_items.ToArray())
        ' The plant buffers are cleared after use, while the language-filtered tables stay filled.
        dwerk_input.Clear()
        dwerk_output.Clear()

        dropdown_items.Clear()
        If vsart.Trim() = "" Then
            selected = "X"
        Else
            selected = ""
        End If
        dropdown_items.Add(" -> ->" & selected)
        For Each shipping_type As t173t In all_t173t
            If shipping_type.vsart = vsart Then
                selected = "X"
            Else
                selected = ""
            End If
            dropdown_items.Add(shipping_type.vsart & " " & shipping_type.bezei & "->" & shipping_type.vsart & "->" & selected)
        Next
        dropdown_items.Sort()
        dropdown_vsart = String.Join("|", dropdown_items.ToArray())

        dropdown_items.Clear()
        If bsark.Trim() = "" Then
            selected = "X"
        Else
            selected = ""
        End If
        dropdown_items.Add(" -> ->" & selected)
        For Each order_type As t176t In all_t176t
            If order_type.bsark = bsark Then
                selected = "X"
            Else
                selected = ""
            End If
            dropdown_items.Add(order_type.bsark & " " & order_type.vtext & "->" & order_type.bsark & "->" & selected)
        Next
        dropdown_items.Sort()
        dropdown_bsark = String.Join("|", dropdown_items.ToArray())

        dropdown_items.Clear()
        If zterm.Trim() = "" Then
            selected = "X"
        Else
            selected = ""
        End If
        dropdown_items.Add(" -> ->" & selected)
        For Each payment_term As tvzbt In all_tvzbt
            If payment_term.zterm = zterm Then
                selected = "X"
            Else
                selected = ""
            End If
            dropdown_items.Add(payment_term.zterm & " " & payment_term.vtext & "->" & payment_term.zterm & "->" & selected)
        Next
        dropdown_items.Sort()
        dropdown_zterm = String.Join("|", dropdown_items.ToArray())

        dropdown_items.Clear()
        If inco1.Trim() = "" Then
            selected = "X"
        Else
            selected = ""
        End If
        dropdown_items.Add(" -> ->" & selected)
        For Each incoterm As tinct In all_tinct
            If incoterm.inco1 = inco1 Then
                selected = "X"
            Else
                selected = ""
            End If
            dropdown_items.Add(incoterm.inco1 & " " & incoterm.bezei & "->" & incoterm.inco1 & "->" & selected)
        Next
        dropdown_items.Sort()
        dropdown_inco1 = String.Join("|", dropdown_items.ToArray())

        dropdown_items.Clear()
        ' Contact entries use the trimmed "firstname lastname" as both text and key. That is the
        ' form VA22_read_data matches contn against with StartsWith(contn & "->").
        If contn.Trim() = "" Then
            selected = "X"
        Else
            selected = ""
        End If
        dropdown_items.Add(" -> ->" & selected)
        For Each row As simplestring In contacts_output
            Dim cols() As String = row.content.Split(ControlChars.Tab)
            Dim person As New contact()
            person.fill_contact_from_interface(cols)
            Dim contact_name As String = person.firstname & " " & person.lastname
            contact_name = contact_name.Trim()
            If contn = contact_name Then
                selected = "X"
            Else
                selected = ""
            End If
            dropdown_items.Add(contact_name & "->" & contact_name & "->" & selected)
        Next
        contacts_input.Clear()
        contacts_output.Clear()
        dropdown_items.Sort()
        dropdown_contn = String.Join("|", dropdown_items.ToArray())

        ' The rejection-reason list is not tied to a current value: its blank entry is always the
        ' selected one.
        dropdown_items.Clear()
        dropdown_items.Add(" -> ->X")
        For Each reason As tvagt In all_tvagt
            dropdown_items.Add(reason.abgru & " " & reason.bezei & "->" & reason.abgru & "->")
        Next
        dropdown_items.Sort()
        dropdown_abgru = String.Join("|", dropdown_items.ToArray())
    End Sub

    ''' <summary>
    ''' Loads the document's texts into texts from CIS.VBAK_TEXTS, sending vbeln and kunnr
    ''' zero-padded to 10 along with the organisation keys. The output is a sequence of blocks, each
    ''' a tab-separated header row (line count, text id, title) followed by that many content lines.
    ''' </summary>
    Public Sub build_texts()
        rfc_input.Clear()
        rfc_output.Clear()
        CType(rfc_input.AddNew(), simplestring).content = PadZero(vbeln, 10)
        CType(rfc_input.AddNew(), simplestring).content = auart
        CType(rfc_input.AddNew(), simplestring).content = PadZero(kunnr, 10)
        CType(rfc_input.AddNew(), simplestring).content = dictionary.GetItem("VKORG")
        CType(rfc_input.AddNew(), simplestring).content = dictionary.GetItem("VTWKU")
        CType(rfc_input.AddNew(), simplestring).content = dictionary.GetItem("SPAKU")
        ic.RfcRequest("CIS.VBAK_TEXTS", "S", rfc_input, rfc_output, False, "")
        ' linecount holds the content lines still expected for current_text, and a header row must
        ' come first because current_text is Nothing until one is read. For example, a header with
        ' count 2 followed by two lines counts 2, then 1, then 0, and the next row is read as a
        ' header.
        Dim linecount As Integer = 0
        Dim current_text As cvtext = Nothing
        For Each row As simplestring In rfc_output
            If linecount > 0 Then
                ' An empty paragraph becomes a DIV holding a <br>; other lines have their <P> tags
                ' turned into DIVs unchanged.
                If row.content.Trim() = "<P></P>" Then
                    current_text.tdtext &= row.content.Replace("<P>", "<DIV style='margin-bottom:5px;'> <br> ").Replace("</P>", "</DIV>")
                End If
                If row.content.Trim() <> "<P></P>" Then
                    current_text.tdtext &= row.content.Replace("<P>", "<DIV style='margin-bottom:5px;'>").Replace("</P>", "</DIV>")
                End If
                ' oldtext is rebuilt after every line from the HTML so far, with tags stripped and
                ' "</DIV> <DIV ...>" boundaries turned into blank lines. After the last line it is
                ' the baseline update_texts compares against to detect edits.
                current_text.oldtext = current_text.tdtext.Replace("</DIV> <DIV style='margin-bottom:5px;'>", vbCrLf & vbCrLf).Replace("<DIV style='margin-bottom:5px;'>", "").Replace("</DIV>", "").Trim()
                linecount -= 1
            Else
                Dim cols() As String = row.content.Split(ControlChars.Tab)
                current_text = texts.AddNew()
                current_text.tdid = cols(1).Trim()
                current_text.tdtitle = cols(2).Trim()
                current_text.tdlanguage = UserSession.SAPLanguageInt
                linecount = CInt(cols(0))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds positions from the item table. Reading stops at the first row without a material or
    ''' after MAX_POS rows, and rows with quantity "" or "0" are skipped. Rows whose MABNR cell is
    ''' not changeable get material, quantity, text and price locked and greyed with RGB(240, 240,
    ''' 240).
    ''' </summary>
    Public Sub read_positions_from_screen(sapgui As guinet.sapguisession)
        positions.Clear()
        For row As Integer = 0 To MAX_POS - 1
            Dim mabnr_value As String = sapgui.GetTableCell(row, "MABNR")
            If mabnr_value = "" Then
                Exit For
            End If
            Dim kwmeng_value As String = sapgui.GetTableCell(row, "KWMENG")
            If kwmeng_value <> "0" AndAlso kwmeng_value <> "" Then
                Dim pos As customerorderpos = positions.AddNew()
                pos.mabnr = mabnr_value
                pos.kwmeng = kwmeng_value
                pos.posnr = sapgui.GetTableCell(row, "POSNR")
                pos.vrkme = sapgui.GetTableCell(row, "VRKME")
                pos.arktx = sapgui.GetTableCell(row, "ARKTX")
                pos.netwr = sapgui.GetTableCell(row, "NETWR")
                pos.kbetr = sapgui.GetTableCell(row, "KBETR")
                pos.waerk = sapgui.GetTableCell(row, "WAERK")
                pos.etdat = sapgui.GetTableCell(row, "ETDAT")
                Dim cell As Object = Nothing
                If sapgui.TableCellExists(row, "MABNR", cell) AndAlso Not cell.changeable Then
                    pos.Slot.mabnr.NoInput = True
                    pos.Slot.mabnr.BackgroundColor = RGB(240, 240, 240)
                    pos.Slot.kwmeng.NoInput = True
                    pos.Slot.kwmeng.BackgroundColor = RGB(240, 240, 240)
                    pos.Slot.arktx.NoInput = True
                    pos.Slot.arktx.BackgroundColor = RGB(240, 240, 240)
                    pos.Slot.kbetr.NoInput = True
                    pos.Slot.kbetr.BackgroundColor = RGB(240, 240, 240)
                End If
            End If
        Next
        ' poscount is taken before padding, so it counts only real rows: 3 kept rows give poscount
        ' 3, followed by 96 empty entries. The =T\02 read has to come after this line because
        ' read_abgru_from_screen stops at poscount.
        poscount = positions.Count
        enter("=T\02")
        read_abgru_from_screen(sapgui)
        enter("=T\01")
        Do While positions.Count < MAX_POS
            positions.AddNew()
        Loop
    End Sub

    ''' <summary>
    ''' Writes back each text whose HTML, reduced to plain text, differs from oldtext, with one
    ''' CIS.VBBK_UPDATE_TEXT request per changed text. The input is the document number zero-padded
    ''' to 10 ("12345" becomes "0000012345"), then the language, the text id, and the text split by
    ''' splitlongtext at 132. oldtext is updated before the request goes out.
    ''' </summary>
    Public Sub update_texts(current_vbeln As String)
        rfc_input.Clear()
        rfc_output.Clear()
        Dim input_item As simplestring
        Dim texts_changed As Boolean = False
        For Each txt As cvtext In texts
            Dim plaintext As String = HtmlToPlainText(txt.tdtext).Trim()
            If plaintext <> txt.oldtext Then
                texts_changed = True
                txt.oldtext = plaintext
                rfc_input.Clear()
                input_item = rfc_input.AddNew()
                input_item.content = current_vbeln.PadLeft(10, "0"c)
                input_item = rfc_input.AddNew()
                input_item.content = txt.tdlanguage
                input_item = rfc_input.AddNew()
                input_item.content = txt.tdid
                For Each textline As String In mys10cis.splitlongtext(plaintext, 132)
                    input_item = rfc_input.AddNew()
                    input_item.content &= textline
                Next
                ic.RfcRequest("CIS.VBBK_UPDATE_TEXT", "S", rfc_input, rfc_output, True, "")
            End If
        Next
        ' CIS.COMMIT and RfcExecuteDeferredCalls follow only when at least one text changed.
        If texts_changed Then
            rfc_input.Clear()
            ic.RfcRequest("CIS.COMMIT", "S", rfc_input, rfc_output, True, "")
            ic.RfcExecuteDeferredCalls(rfcmessages)
            rfc_input.Clear()
            rfc_output.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Updates texts through the screen instead of RFC. It opens =KTEX_SUB once, at the first
    ''' changed text, selects the text node by id and sets LONGTEXT. When reading LONGTEXT back
    ''' gives a different value, TP_DELETE is sent and the text is set again.
    ''' </summary>
    Public Sub update_texts_old()
        Dim sapgui As guinet.sapguisession = veltemex.sapgui
        Dim text_tab_opened As Boolean = False
        For Each txt As cvtext In texts
            Dim plaintext As String = HtmlToPlainText(txt.tdtext).Trim()
            If plaintext <> txt.oldtext Then
                If Not text_tab_opened Then
                    sapgui.Enter("=KTEX_SUB", True, False, False, "")
                    text_tab_opened = True
                End If
                sapgui.DoubleClickTreeNode(txt.tdid, 0)
                sapgui.SetField("LONGTEXT", plaintext)
                If sapgui.GetField("LONGTEXT", False) <> plaintext Then
                    sapgui.Enter("TP_DELETE", True, False, False, "")
                    sapgui.SetField("LONGTEXT", plaintext)
                End If
                txt.oldtext = plaintext
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sends fcode to the veltemex.sapgui session, or a plain enter when fcode is blank. When Enter
    ''' returns False, the session is quit and message is passed to ic.ErrorMessage.
    ''' </summary>
    Public Sub enter(Optional fcode As String = "")
        Dim sapgui As guinet.sapguisession = veltemex.sapgui
        Dim message As String = ""
        If Not sapgui.Enter(fcode, True, True, True, message) Then
            Dim transaction As String = sapgui.GuiSession.Info.Transaction
            sapgui.Quit()
            ic.ErrorMessage("", message)
        End If
    End Sub

    ''' <summary>
    ''' Copies the header rejection reason abgru to every position that has a material.
    ''' </summary>
    Public Sub set_abgru_all()
        For Each pos As customerorderpos In positions
            If pos.mabnr <> "" Then
                pos.abgru = abgru
            End If
        Next
    End Sub

    ''' <summary>
    ''' Pairs the i-th position with table row i on tab =T\02, reads ABGRU and stops once row
    ''' reaches poscount. A non-empty reason colours material and quantity with rgb_pos_cancelled,
    ''' and the first reason found fills the header abgru when that is blank.
    ''' </summary>
    Public Sub read_abgru_from_screen(sapgui As guinet.sapguisession)
        Dim row As Integer = 0
        For Each pos As customerorderpos In positions
            pos.abgru = sapgui.GetTableCell(row, "ABGRU")
            If pos.abgru <> "" Then
                pos.Slot.mabnr.BackgroundColor = rgb_pos_cancelled
                pos.Slot.kwmeng.BackgroundColor = rgb_pos_cancelled
                If abgru = "" Then
                    abgru = pos.abgru
                End If
            End If
            row += 1
            If row = poscount Then
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes each position's abgru to rows 0 through poscount-1. The bound is checked before
    ''' writing, so a poscount of 0 writes nothing.
    ''' </summary>
    Public Sub set_abgru_to_screen(sapgui As guinet.sapguisession)
        Dim row As Integer = 0
        For Each pos As customerorderpos In positions
            If Not row < poscount Then
                Exit For
            End If
            sapgui.SetTableCell(row, "ABGRU", pos.abgru)
            row += 1
        Next
    End Sub

    ''' <summary>
    ''' Read-only preview: stores VBELN in dictionary, opens VA23 for the document and loads it
    ''' through VA22_read_data. It then drops positions without a material or with a rejection
    ''' reason, and sets today from the current date through formatDate.
    ''' </summary>
    Public Sub PreparePrintPreview(par_vbeln As String)
        dictionary.Insert("VBELN", par_vbeln)
        ic.Clear()
        vbeln = par_vbeln
        Dim sapgui As guinet.sapguisession = saplogon()
        enter("/NVA23")
        sapgui.SetField("VBAK-VBELN", vbeln)
        enter()
        enter("=T\01")
        VA22_read_data()
        ' Walks backwards so that RemoveAt does not shift entries not yet visited. The start index
        ' MAX_POS-1 relies on read_positions_from_screen having padded the list. For example, 3
        ' real positions, one with abgru, leave 2 once the 96 padding entries are dropped.
        For i As Integer = MAX_POS - 1 To 0 Step -1
            Dim pos As customerorderpos = positions(i)
            If pos IsNot Nothing AndAlso (pos.mabnr = "" Or pos.abgru <> "") Then
                positions.RemoveAt(i)
            End If
        Next
        today = mys10cis.formatDate(Date.Today.ToString("yyyyMMdd"))
    End Sub
End Class
