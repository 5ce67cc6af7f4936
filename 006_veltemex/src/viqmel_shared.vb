' Creates and changes quality complaints and service notifications for the logged-in customer. The
' init_ methods reset or reload the form state. The build_ methods fill display texts and
' pipe-separated dropdown strings from table reads and RFC calls. The save_ and check_ methods
' replay the entries into SAP GUI transactions: QM01/QM02 for complaints and IW51/IW52 for
' notifications. Read is the shared loader: it fetches details, long text and partners in one RFC
' batch and turns them into class fields plus HTML fragments. After a save, the customer's list on
' mys10cis is refreshed and the record is reloaded, or the monitor menu is shown for a new
' notification.
Imports NormeLor
Imports System.Web

Partial Public Class viqmel
    Inherits S10_viqmel
    ''' <summary>
    ''' Clears every form field with ic.Clear, then takes the complaint type from the
    ''' CONFIG_DEFAULT_QMART dictionary entry and the customer from mys10cis, so a new complaint
    ''' starts from configuration and not from a previously shown record.
    ''' </summary>
    Sub init_complaint()
        ic.Clear()
        qmart = dictionary.GetItem("CONFIG_DEFAULT_QMART")
        mykunnr = mys10cis.kunnr
    End Sub
    ''' <summary>
    ''' Reloads an existing complaint through Read, then reads the tq80 settings for the type that
    ''' Read returned. If qmltxt01 or qmltxt02 is "X", the loaded long text moves to
    ''' html_longtextreadonly with two line breaks added, and the editable copy is emptied. The old
    ''' text is then only shown, and the text field starts empty. The save methods call this after a
    ''' non-check save to refresh the form.
    ''' </summary>
    Sub init_complaint_change(qmnum As String)
        Read(qmnum)
        mytq80.qmart = qmart
        mytq80.ic.DatabaseRead(True)
        mykunnr = mys10cis.kunnr
        If mytq80.qmltxt01 = "X" OrElse
            mytq80.qmltxt02 = "X" Then
            html_longtextreadonly = html_longtext & "<br><br>"
            html_longtext = ""
        End If
    End Sub
    Sub on_exit_complaint()
        mys10cis.ic.NextScreen("menu_monitor", "")
    End Sub
    ''' <summary>
    ''' Same reset as init_complaint, but the type comes from CONFIG_DEFAULT_IWART and vkorg and
    ''' vtweg are also seeded from the dictionary; the notification save methods later write these
    ''' into the org data screen.
    ''' </summary>
    Sub init_notification()
        ic.Clear()
        qmart = dictionary.GetItem("CONFIG_DEFAULT_IWART")
        mykunnr = mys10cis.kunnr
        vkorg = dictionary.GetItem("VKORG")
        vtweg = dictionary.GetItem("VTWEG")
    End Sub
    ''' <summary>
    ''' Mirror of init_complaint_change for notifications; save_change_notification calls it after a
    ''' saved change to reload the record.
    ''' </summary>
    Sub init_notification_change(qmnum As String)
        Read(qmnum)
        mytq80.qmart = qmart
        mytq80.ic.DatabaseRead(True)
        mykunnr = mys10cis.kunnr
        If mytq80.qmltxt01 = "X" OrElse
            mytq80.qmltxt02 = "X" Then
            html_longtextreadonly = html_longtext & "<br><br>"
            html_longtext = ""
        End If
    End Sub
    Sub on_exit_notification()
        mys10cis.ic.NextScreen("menu_monitor", "")
    End Sub
    ''' <summary>
    ''' Order matters: check_get_material may fill mymatnr from an order or delivery item, and only
    ''' after that can build_matkx and build_myvrkme look up the text and unit for it.
    ''' </summary>
    Sub build_infos()
        check_get_material() 'falls vorgangsbezug eingetragen ist, aber kein material, abholen
        build_matkx()
        build_myvrkme()
    End Sub
    ''' <summary>
    ''' Clears myvrkme first, so a unit copied from an order or delivery item by check_get_material
    ''' is replaced here, or left empty when no material record is found. It uses bstme when that is
    ''' non-blank, otherwise meins, and passes the result through getMeasureUnit.
    ''' </summary>
    Sub build_myvrkme()
        mymaramini.ic.Clear()
        myvrkme = ""
        mymaramini.matnr = mymatnr
        ' The padded value from PadMatnr is what the read uses; it overwrites the plain assignment
        ' above.
        mymaramini.matnr = PadMatnr(mymatnr)
        If mymaramini.ic.DatabaseRead(True) Then
            If mymaramini.bstme.Trim() <> "" Then
                myvrkme = mymaramini.bstme
            Else
                myvrkme = mymaramini.meins
            End If
            myvrkme = getMeasureUnit(myvrkme, "")
        End If
    End Sub
    ''' <summary>
    ''' Dropdown entries have the form "key text-&gt;key", are sorted and are joined with "|". For
    ''' example, spart "01" with text "Food" gives "01 Food-&gt;01". The sort covers the whole
    ''' string, so entries order by key first; texts are read in the session language.
    ''' </summary>
    Sub build_dropdown_spart()
        tspat_tab.RfcDatabaseSelect("SPRAS = '" & ic.Session().SAPLanguageInt & "'")
        Dim list As New List(Of String)
        For Each entry As tspat In tspat_tab
            list.Add(entry.spart & " " & entry.vtext & "->" & entry.spart)
        Next
        list.Sort()
        dropdown_spart = String.Join("|", list.ToArray)
    End Sub
    ''' <summary>
    ''' Same dropdown format and sort as build_dropdown_spart, built from the sales office texts in
    ''' tvkbt.
    ''' </summary>
    Sub build_dropdown_vkbur()
        tvkbt_tab.RfcDatabaseSelect("SPRAS = '" & ic.Session().SAPLanguageInt & "'")
        Dim list As New List(Of String)
        For Each entry As tvkbt In tvkbt_tab
            list.Add(entry.vkbur & " " & entry.bezei & "->" & entry.vkbur)
        Next
        list.Sort()
        dropdown_vkbur = String.Join("|", list.ToArray)
    End Sub
    ''' <summary>
    ''' Loads tq80 for the current qmart first, because its artpr picks which priorities apply and
    ''' its sakat picks the catalog of code groups and codes.
    ''' </summary>
    Sub build_dropdownlists()
        mytq80.qmart = qmart
        mytq80.ic.DatabaseRead(True)
        ' All three selects pass True as their third argument and are followed by one
        ' RfcExecuteDeferredCalls; the tables are iterated only after that call.
        priok_tab.RfcDatabaseSelect("SPRAS = '" & ic.Session().SAPLanguageInt & "' AND ARTPR = '" & mytq80.artpr & "'", , True)
        qpgt_tab.RfcDatabaseSelect("SPRACHE = '" & ic.Session().SAPLanguageInt & "' AND KATALOGART = '" & mytq80.sakat & "'", , True)
        qpct_tab.RfcDatabaseSelect("SPRACHE = '" & ic.Session().SAPLanguageInt & "' AND KATALOGART = '" & mytq80.sakat & "'", , True)
        ic.RfcExecuteDeferredCalls(rfcmessages)
        Dim list As New List(Of String)
        For Each entry As t356_t In priok_tab
            list.Add(entry.priok & " " & entry.priokx & "->" & entry.priok)
        Next
        list.Sort()
        dropdown_priok = String.Join("|", list.ToArray)
        ' The code list is not sorted. Each group emits a header "text->optgroup" followed by its
        ' codes as "group text: code text->group;code". For example, group "G1" named "Damage"
        ' with code "01" named "Broken" gives "Damage->optgroup|Damage: Broken->G1;01". The
        ' notification save methods split this "group;code" value on ";". Codes whose group is not
        ' in qpgt_tab never appear.
        list = New List(Of String)
        For Each group As qpgt In qpgt_tab
            list.Add(group.kurztext & "->optgroup")
            For Each part As qpct In qpct_tab
                If group.codegruppe = part.codegruppe Then
                    list.Add(group.kurztext & ": " & part.kurztext & "->" & part.codegruppe & ";" & part.code)
                End If
            Next
        Next
        dropdown_codeandgroup = String.Join("|", list.ToArray)
    End Sub
    ''' <summary>
    ''' Reads the customer record and builds its HTML name, then requests CIS.CUSTOMER_CONTACTS with
    ''' the customer number as the only input row. Each tab-separated output row is parsed by
    ''' contact.fill_contact_from_interface, and the dropdown shows "firstname lastname-&gt;parnr",
    ''' sorted by first name.
    ''' </summary>
    Sub build_dropdownlist_contacts()
        mycustomer.kunnr = mykunnr
        mycustomer.ic.RfcDatabaseRead(True, False, "")
        mycustomer.build_NAME_HTML()
        contacts_input.Clear()
        contacts_output.Clear()
        Dim kunnr = DirectCast(contacts_input.AddNew, simplestring)
        kunnr.content = mykunnr
        ic.RfcRequest("CIS.CUSTOMER_CONTACTS", "S", contacts_input, contacts_output, True, "")
        ic.RfcExecuteDeferredCalls(rfcmessages)
        Dim list As New List(Of String)
        For Each cont As simplestring In contacts_output
            Dim parts As String() = cont.content.Split(vbTab)
            Dim oneContact As New contact
            oneContact.fill_contact_from_interface(parts)
            list.Add(oneContact.firstname & " " & oneContact.lastname & "->" & oneContact.parnr)
        Next
        list.Sort()
        dropdown_contact_zm = String.Join("|", list.ToArray)
    End Sub
    ''' <summary>
    ''' MyEquipments() decides which equipment RFC is called. Each output row needs at least two
    ''' tab-separated columns, number and text. Leading zeros are stripped from the number for both
    ''' the shown text and the value, e.g. "000000000010045" with "Pump" gives "10045
    ''' Pump-&gt;10045". Unlike the other builders, the request passes False and no
    ''' RfcExecuteDeferredCalls precedes the loop.
    ''' </summary>
    Sub build_dropdown_myequnr()
        viqmel_input.Clear()
        viqmel_output.Clear()
        Dim kunnrCisParams = DirectCast(viqmel_input.AddNew, simplestring)
        kunnrCisParams.content = mykunnr
        If MyEquipments() Then
            ic.RfcRequest("CISADDON.MYEQUIPMENTS", "S", viqmel_input, viqmel_output, False, "")
        Else
            ic.RfcRequest("CIS.EQUIPMENTS", "S", viqmel_input, viqmel_output, False, "")
        End If
        Dim list As New List(Of String)
        For Each eq In viqmel_output
            Dim parts As String() = eq.content.Split(vbTab)
            Dim equnr As String = parts(0).Trim().TrimStart("0"c)
            Dim eqtxt As String = parts(1).Trim()
            list.Add(equnr & " " & eqtxt & "->" & equnr)
        Next
        list.Sort()
        dropdown_myequnr = String.Join("|", list.ToArray)
    End Sub
    ''' <summary>
    ''' A blank material clears matkx without a lookup. Otherwise makt is read in the session
    ''' language, and a missing entry gives the not-found message text followed by " ...".
    ''' </summary>
    Sub build_matkx()
        'description
        If mymatnr.Trim() = "" Then
            matkx = ""
            Return
        End If
        Dim MyMakt As New makt()
        MyMakt.matnr = PadMatnr(mymatnr)
        MyMakt.spras = ic.Session().SAPLanguageInt
        If MyMakt.ic.DatabaseRead(True) Then
            matkx = MyMakt.maktx
        Else
            matkx = ic.MessageText("TEXTSTRING_MATERIAL_NOTFOUND") & " ..."
        End If
    End Sub
    ''' <summary>
    ''' Clears qmartx first, so a failed tq80_t read leaves it empty and not holding the previous
    ''' type's text.
    ''' </summary>
    Sub build_qmartx()
        qmartx = ""
        Dim MyTQ80_T As New tq80_t
        MyTQ80_T.qmart = qmart
        If MyTQ80_T.ic.DatabaseRead(True) Then
            qmartx = MyTQ80_T.qmartx
        End If
    End Sub
    ''' <summary>
    ''' Wraps each GUI step whose failure must stop the flow: on a failed Enter it logs the GUI
    ''' message, closes the session with QuitSapgui and reports the message through ic.ErrorMessage.
    ''' Popup answers, the final save and the tab switch in creation call sapsession.Enter directly,
    ''' so their failures do not pass through here.
    ''' </summary>
    Sub enter(sapgui As guinet.sapguisession, cmd As String)
        Dim err As String = ""
        If Not sapgui.Enter(cmd, True, True, True, "") Then
            err = sapgui.MessageText
            ic.LogEvent("Fehler: " & err)
            QuitSapgui()
            ic.ErrorMessage("", err)
        End If
    End Sub
    ''' <summary>
    ''' Runs the same GUI dialog as a save, with onlyCheck True so that it stops before the save
    ''' step. Validation only produces an info message here, and the dialog runs even when fields
    ''' are missing.
    ''' </summary>
    Sub check_complaint()
        build_infos()
        Dim validate_error As String = validate_complaint()
        If validate_error <> "" Then
            ic.InfoMessage("", ic.MessageText("TEXTSTRING_INPUT_MISSING") & ": " & validate_error)
        Else
            ic.InfoMessage("", "OK")
        End If
        Dim onlyCheck As Boolean = True
        If qmnum.Trim = "" Then
            save_create_complaint(onlyCheck)
        Else
            save_change_complaint(onlyCheck)
        End If
    End Sub
    ''' <summary>
    ''' Returns the translated labels of the missing mandatory fields (contact, priority, short
    ''' text), each followed by a space; an empty string means all three are filled. For example, a
    ''' missing contact and priority gives "&lt;contact label&gt; &lt;priority label&gt; ".
    ''' </summary>
    Function validate_complaint() As String
        Dim validate_error As String = ""
        If contact_pernr_zm.Trim() = "" Or contact_pernr_zm = "" Then validate_error &= ic.MessageText("TEXTSTRING_CONTACT") & " "
        If priok.Trim = "" Then validate_error &= ic.MessageText("TEXTSTRING_PRIORITY") & " "
        If qmtxt.Trim() = "" Then validate_error &= ic.MessageText("TEXTSTRING_SHORTTEXT") & " "
        Return validate_error
    End Function
    ''' <summary>
    ''' Acts only when no material is entered. It tries the sales order item first (order number
    ''' through PadZero to 10, item padded to 6, e.g. "10" -&gt; "000010"), then the delivery item
    ''' the same way. Both blocks run, so when both references are filled and readable, the
    ''' delivery's material and unit win.
    ''' </summary>
    Sub check_get_material()
        myvbapmini2.ic.Clear()
        If mymatnr.Trim = "" Then
            ' `x.Trim = "" = False` parses as (x.Trim = "") = False, meaning the field is not
            ' blank.
            If mykdauf.Trim = "" = False AndAlso mykdpos.Trim = "" = False Then
                'enough to read vbap
                myvbapmini2.vbeln = PadZero(mykdauf, 10)
                myvbapmini2.posnr = mykdpos.PadLeft(6, "0")
                If myvbapmini2.ic.DatabaseRead(True) Then
                    mymatnr = myvbapmini2.matnr
                    myvrkme = myvbapmini2.vrkme
                    ic.InfoMessage("", ic.MessageText("TEXTSTRING_MATERIAL_FROMORDER") & ": " & mymatnr)
                End If
            End If
            If myvbeln.Trim = "" = False AndAlso myposnr.Trim = "" = False Then
                'enough to read lips
                mylipsmini.vbeln = PadZero(myvbeln, 10)
                mylipsmini.posnr = myposnr.PadLeft(6, "0")
                If mylipsmini.ic.DatabaseRead(True) Then
                    mymatnr = mylipsmini.matnr
                    myvrkme = mylipsmini.vrkme
                    ic.InfoMessage("", ic.MessageText("TEXTSTRING_MATERIAL_FROMDELIVERY") & ": " & mymatnr)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike check_complaint, missing mandatory fields stop here before any GUI session is opened.
    ''' A blank qmnum creates a new complaint; otherwise the existing one is changed.
    ''' </summary>
    Sub save_complaint()
        build_infos()
        Dim validate_error As String = validate_complaint()
        If validate_error <> "" Then
            ic.InfoMessage("", ic.MessageText("TEXTSTRING_INPUT_MISSING") & ": " & validate_error)
            Exit Sub
        End If
        Dim onlyCheck As Boolean = False
        If qmnum.Trim = "" Then
            save_create_complaint(onlyCheck)
        Else
            save_change_complaint(onlyCheck)
        End If
    End Sub
    ''' <summary>
    ''' Replays QM01 in a GUI session. Values come partly from the form and partly from the
    ''' dictionary (KUNNR, VKORG, VTWEG, SPAKU, MYBPNUM, PARVW_ZM). On success, the new number is
    ''' taken from the status message, the complaint list is refreshed and the form is reloaded
    ''' through init_complaint_change.
    ''' </summary>
    Sub save_create_complaint(onlyCheck As Boolean)
        Dim sapsession As guinet.sapguisession = saplogon()
        Try
            ' The /n prefix starts the transaction afresh from whatever screen the session shows.
            enter(sapsession, "/nQM01")
            sapsession.SetField("RIWO00-QMART", dictionary.GetItem("CONFIG_DEFAULT_QMART"))
            enter(sapsession, "")
            ' The screen with id SAPLQM03.0120 is filled only when the GUI shows it after the type
            ' is chosen; otherwise the flow goes straight to the header fields.
            If sapsession.ScreenId = "SAPLQM03.0120" Then
                sapsession.SetField("RQM01-MATNR", mymatnr)
                sapsession.SetField("RQM01-KUNUM", dictionary.GetItem("KUNNR"))
                sapsession.SetField("RQM01-VKORG", dictionary.GetItem("VKORG"))
                sapsession.SetField("RQM01-VTWEG", dictionary.GetItem("VTWEG"))
                sapsession.SetField("RQM01-SPART", dictionary.GetItem("SPAKU"))
                enter(sapsession, "")
            End If

            sapsession.SetField("VIQMEL-VKORG", dictionary.GetItem("VKORG"))
            sapsession.SetField("VIQMEL-VTWEG", dictionary.GetItem("VTWEG"))
            sapsession.SetField("VIQMEL-SPART", dictionary.GetItem("SPAKU"))
            sapsession.SetField("RQM00-MATNR", mymatnr)
            sapsession.SetField("VIQMEL-LS_KDAUF", mykdauf)
            sapsession.SetField("VIQMEL-LS_KDPOS", mykdpos)
            enter(sapsession, "")
            'popup ehemals marktplatz. bei offenen vorgängen nachfragen ob neue reklamation angelegt werden soll
            If sapsession.ScreenId = "SAPLSPO1.0500" Then
                ' "=OPT2" answers the popup with its second option; the return value of this
                ' direct Enter is ignored.
                sapsession.Enter("=OPT2", True, False, False, "")
            End If
            ' The delivery reference is entered in its own step after the order reference, and
            ' each step is followed by Enter and the same popup check.
            sapsession.SetField("VIQMEL-LS_VBELN", myvbeln)
            sapsession.SetField("VIQMEL-LS_POSNR", myposnr)
            enter(sapsession, "")
            If sapsession.ScreenId = "SAPLSPO1.0500" Then
                sapsession.Enter("=OPT2", True, False, False, "")
            End If
            sapsession.SetField("RQM00-MATNR", mymatnr)
            sapsession.SetField("RIWO00-HEADKTXT", qmtxt)
            sapsession.SetField("LONGTEXT", longtext)
            ' Switches to tab TAB02 for quantities and priority; rkmng is written into both BZMNG
            ' and RKMNG.
            sapsession.Enter("=10\TAB02", True, False, False, "")
            sapsession.SetField("VIQMEL-BZMNG", rkmng)
            sapsession.SetField("VIQMEL-RKMNG", rkmng)
            sapsession.SetField("VIQMEL-PRIOK", priok)
            enter(sapsession, "=PART")
            ' The partner walk starts at row 0 (Integer default) and advances until IHPA-PARVW is
            ' blank, so the loop ends on the first free row. Only rows with an empty partner
            ' number are filled. AG gets the dictionary KUNNR, the function named by PARVW_ZM gets
            ' MYBPNUM, and AP gets KUNNR plus the contact in DIADR-NAME_LIST when a contact is
            ' set.
            Dim row As Integer
            Dim parvw As String = sapsession.GetTableCell(row, "IHPA-PARVW")
            Dim has_apcontact = False
            While parvw.Trim() <> ""
                Dim parnr As String = sapsession.GetTableCell(row, "IHPA-PARNR")
                If parnr.Trim() = "" Then
                    If parvw = tpaum.parvw_ext("AG") Then sapsession.SetTableCell(row, "IHPA-PARNR", dictionary.GetItem("KUNNR"))
                    If parvw = tpaum.parvw_ext(dictionary.GetItem("PARVW_ZM")) Then sapsession.SetTableCell(row, "IHPA-PARNR", dictionary.GetItem("MYBPNUM"))
                    If parvw = tpaum.parvw_ext("AP") AndAlso contact_pernr_zm <> "" Then
                        sapsession.SetTableCell(row, "IHPA-PARNR", dictionary.GetItem("KUNNR"))
                        sapsession.SetTableCell(row, "DIADR-NAME_LIST", contact_pernr_zm)
                        has_apcontact = True
                    End If
                End If
                row += 1
                parvw = sapsession.GetTableCell(row, "IHPA-PARVW")
            End While
            ' When no empty AP row was filled, an AP row is added at the free row where the loop
            ' stopped. For example, with two filled partner rows, row is 2 and the contact is
            ' written there.
            If Not has_apcontact AndAlso contact_pernr_zm <> "" Then
                sapsession.SetTableCell(row, "IHPA-PARVW", tpaum.parvw_ext("AP"))
                sapsession.SetTableCell(row, "IHPA-PARNR", dictionary.GetItem("KUNNR"))
                sapsession.SetTableCell(row, "DIADR-NAME_LIST", contact_pernr_zm)
                has_apcontact = True
                row += 1
            End If
            ' "/3" leaves the partner screen. In check mode the code then enters /nQM02, which
            ' leaves creation without the save step, and closes the session.
            enter(sapsession, "/3")
            If onlyCheck Then
                enter(sapsession, "/nQM02")
                QuitSapgui()
                Exit Sub
            End If
            ' The save is sent directly, and a message type of "E" afterwards counts as failure
            ' and is reported with the GUI text.
            sapsession.Enter("/11", True, False, False, "")
            If sapsession.MessageType = "E" Then
                Dim messageE As String = sapsession.MessageText
                QuitSapgui()
                ic.ErrorMessage("", messageE)
            End If
        Catch e As ErrorMessageException
            ic.LogEvent("Anlegen Reklamation nicht möglich: " & e.msgid & " " & e.msgtext & " " & e.msgexplanation)
            QuitSapgui()
            ic.ErrorMessage("", e.msgtext & " " & e.msgexplanation)
        End Try
        ' For a new complaint qmnum is still blank here, and the first parameter of the save
        ' message becomes the number that init_complaint_change reloads.
        If qmnum = "" Then qmnum = sapsession.MessageParameter1
        ic.InfoMessage("", sapsession.MessageText)
        mys10cis.complaints_update_list()
        init_complaint_change(qmnum)
        QuitSapgui()
    End Sub
    ''' <summary>
    ''' Replays QM02 for the existing qmnum with nearly the same field sequence as creation. The
    ''' differences are that the long text goes into the text field's editable part and that partner
    ''' rows are overwritten rather than filled.
    ''' </summary>
    Sub save_change_complaint(onlyCheck As Boolean)
        Dim sapsession As guinet.sapguisession = saplogon()
        Try
            enter(sapsession, "/nQM02")
            sapsession.SetField("RIWO00-QMNUM", qmnum)
            enter(sapsession, "")
            sapsession.SetField("RQM00-SERIALNR", "")
            sapsession.SetField("RQM00-MATNR", mymatnr)
            sapsession.SetField("VIQMEL-LS_VBELN", myvbeln)
            sapsession.SetField("VIQMEL-LS_POSNR", myposnr)
            enter(sapsession, "")
            If sapsession.ScreenId = "SAPLSPO1.0500" Then
                sapsession.Enter("=OPT2", True, False, False, "")
            End If
            sapsession.SetField("VIQMEL-LS_KDAUF", mykdauf)
            sapsession.SetField("VIQMEL-LS_KDPOS", mykdpos)
            enter(sapsession, "")
            If sapsession.ScreenId = "SAPLSPO1.0500" Then
                sapsession.Enter("=OPT2", True, False, False, "")
            End If
            sapsession.SetField("RIWO00-HEADKTXT", qmtxt)
            Try
                ' SetUnprotectedTextPart(0, ...) writes into the editable part of the long text
                ' field; any exception is only shown as an info message, and the remaining steps
                ' continue.
                sapsession.FindField("LONGTEXT").SetUnprotectedTextPart(0, longtext)
            Catch e As Exception
                ic.InfoMessage("", e.Message)
            End Try
            enter(sapsession, "=10\TAB02")
            sapsession.SetField("VIQMEL-RKMNG", rkmng)
            sapsession.SetField("VIQMEL-BZMNG", rkmng)
            sapsession.SetField("VIQMEL-PRIOK", priok)
            enter(sapsession, "=PART")
            ' Change mode overwrites every AP row, whatever partner number it holds, with KUNNR
            ' and the current contact, even when contact_pernr_zm is empty; other partner rows
            ' stay untouched. The rule for adding a missing AP row matches creation.
            Dim row As Integer
            Dim parvw As String = sapsession.GetTableCell(row, "IHPA-PARVW")
            Dim has_apcontact = False
            While parvw.Trim() <> ""
                If parvw = tpaum.parvw_ext("AP") Then
                    sapsession.SetTableCell(row, "IHPA-PARNR", dictionary.GetItem("KUNNR"))
                    sapsession.SetTableCell(row, "DIADR-NAME_LIST", contact_pernr_zm)
                    has_apcontact = True
                End If
                row += 1
                parvw = sapsession.GetTableCell(row, "IHPA-PARVW")
            End While
            If Not has_apcontact AndAlso contact_pernr_zm <> "" Then
                sapsession.SetTableCell(row, "IHPA-PARVW", tpaum.parvw_ext("AP"))
                sapsession.SetTableCell(row, "IHPA-PARNR", dictionary.GetItem("KUNNR"))
                sapsession.SetTableCell(row, "DIADR-NAME_LIST", contact_pernr_zm)
                has_apcontact = True
                row += 1
            End If
            ' In check mode the session is closed without the save and without the /nQM02 step
            ' that creation uses.
            enter(sapsession, "/3")
            If onlyCheck Then
                QuitSapgui()
                Exit Sub
            End If
            sapsession.Enter("/11", True, False, False, "")
            If sapsession.MessageType = "E" Then
                Dim messageE As String = sapsession.MessageText
                QuitSapgui()
                ic.ErrorMessage("", messageE)
            End If
        Catch e As ErrorMessageException
            ic.LogEvent("Ändern Reklamation nicht möglich: " & e.msgid & " " & e.msgtext & " " & e.msgexplanation)
            QuitSapgui()
            ic.ErrorMessage("", e.msgtext & " " & e.msgexplanation)
        End Try
        ' After the save, the session's message is shown, the list is refreshed and the form is
        ' reloaded from the backend.
        ic.InfoMessage("", sapsession.MessageText)
        QuitSapgui()
        mys10cis.complaints_update_list()
        init_complaint_change(qmnum)
    End Sub
    ''' <summary>
    ''' Runs the notification dialog in check mode directly; this path calls neither
    ''' validate_notification nor build_infos.
    ''' </summary>
    Sub check_notification()
        Dim onlyCheck As Boolean = True
        If qmnum.Trim = "" Then
            save_create_notification(onlyCheck)
        Else
            save_change_notification(onlyCheck)
        End If
    End Sub
    ''' <summary>
    ''' Same three mandatory fields and the same result format as validate_complaint.
    ''' </summary>
    Function validate_notification() As String
        Dim validate_error As String = ""
        If contact_pernr_zm.Trim() = "" Or contact_pernr_zm = "" Then validate_error &= ic.MessageText("TEXTSTRING_CONTACT") & " "
        If priok.Trim = "" Then validate_error &= ic.MessageText("TEXTSTRING_PRIORITY") & " "
        If qmtxt.Trim() = "" Then validate_error &= ic.MessageText("TEXTSTRING_SHORTTEXT") & " "
        Return validate_error
    End Function
    ''' <summary>
    ''' Missing fields stop the save before a GUI session opens; a blank qmnum creates, otherwise
    ''' the notification is changed.
    ''' </summary>
    Sub save_notification()
        Dim validate_error As String = ""
        validate_error = validate_notification()
        If validate_error <> "" Then
            ic.InfoMessage("", ic.MessageText("TEXTSTRING_INPUT_MISSING") & ": " & validate_error)
            Exit Sub
        End If
        Dim onlyCheck As Boolean = False
        If qmnum.Trim = "" Then
            save_create_notification(onlyCheck)
        Else
            save_change_notification(onlyCheck)
        End If
    End Sub
    ''' <summary>
    ''' Replays IW51: type from CONFIG_DEFAULT_IWART, then header, reference and code fields, then
    ''' org data, partners and the "=REAK" step. Equipment, material and priority are set only when
    ''' FindField finds them on the current screen. A new notification ends on the monitor menu and
    ''' is not reloaded.
    ''' </summary>
    Sub save_create_notification(onlyCheck As Boolean)
        Dim sapsession As guinet.sapguisession = saplogon()
        Try
            enter(sapsession, "/niw51")
            mysapdialog.CheckAndSetField("RIWO00-QMART", dictionary.GetItem("CONFIG_DEFAULT_IWART"))
            enter(sapsession, "")
            mysapdialog.CheckAndSetField("VIQMEL-QMTXT", qmtxt)
            mysapdialog.CheckAndSetField("VIQMEL-KUNUM", mykunnr)
            mysapdialog.CheckAndSetField("VIQMEL-BSTNK", bstnk)
            If sapsession.FindField("RIWO1-EQUNR") IsNot Nothing Then
                mysapdialog.CheckAndSetField("RIWO1-EQUNR", myequnr)
            End If
            If sapsession.FindField("RIWO1-EQUNR") IsNot Nothing Then
                mysapdialog.CheckAndSetField("RIWO1-EQUNR", myequnr)
            End If
            If sapsession.FindField("RIWO1-MATNR") IsNot Nothing Then
                mysapdialog.CheckAndSetField("RIWO1-MATNR", mymatnr)
            End If
            Dim qmgrp As String = ""
            Dim qmcod As String = ""
            ' codeandgroup holds "group;code" from the dropdown, and only a value with exactly two
            ' parts is written. For example, "G1;01" sets QMGRP "G1" and QMCOD "01". A blank value
            ' splits into one part and is skipped, while ";" (what Read builds when no code is
            ' stored) yields two empty strings that are still written.
            If codeandgroup.Split(";").Length = 2 Then
                qmgrp = codeandgroup.Split(";")(0)
                qmcod = codeandgroup.Split(";")(1)
                mysapdialog.CheckAndSetField("VIQMEL-QMGRP", qmgrp)
                mysapdialog.CheckAndSetField("VIQMEL-QMCOD", qmcod)
            End If
            mysapdialog.CheckAndSetField("LONGTEXT", longtext)
            If sapsession.FindField("VIQMEL-PRIOK") IsNot Nothing Then
                mysapdialog.CheckAndSetField("VIQMEL-PRIOK", priok)
            End If
            enter(sapsession, "")
            ' After "/18" the org fields are set; the following Enter is called directly, and a
            ' failure is reported with TEXTSTRING_ORGDATA_INVALID instead of the GUI text.
            enter(sapsession, "/18")
            mysapdialog.CheckAndSetField("VIQMEL-VKORG", vkorg)
            mysapdialog.CheckAndSetField("VIQMEL-VTWEG", vtweg)
            mysapdialog.CheckAndSetField("VIQMEL-SPART", spart)
            mysapdialog.CheckAndSetField("VIQMEL-VKBUR", vkbur)
            If Not sapsession.Enter("", True, True, False, "") Then
                QuitSapgui()
                ic.ErrorMessage("TEXTSTRING_ORGDATA_INVALID")
            End If
            ' Partner handling runs only when a customer number is present. An empty AG row gets
            ' mykunnr, an empty AP row gets kunum, and an appended AP row gets mykunnr.
            If mykunnr.Trim <> "" Then
                enter(sapsession, "=PART")
                Dim row As Integer
                Dim parvw As String = sapsession.GetTableCell(row, "IHPA-PARVW")
                Dim has_apcontact = False
                While parvw.Trim() <> ""
                    Dim parnr As String = sapsession.GetTableCell(row, "IHPA-PARNR")
                    If parnr.Trim() = "" Then
                        If parvw = tpaum.parvw_ext("AG") Then 'kunnr holen
                            sapsession.SetTableCell(row, "IHPA-PARNR", mykunnr)
                        End If
                        If parvw = tpaum.parvw_ext("AP") AndAlso contact_pernr_zm <> "" Then
                            sapsession.SetTableCell(row, "IHPA-PARNR", kunum)
                            sapsession.SetTableCell(row, "DIADR-NAME_LIST", contact_pernr_zm)
                            has_apcontact = True
                        End If
                    End If
                    row += 1
                    parvw = sapsession.GetTableCell(row, "IHPA-PARVW")
                End While
                If Not has_apcontact AndAlso contact_pernr_zm <> "" Then
                    sapsession.SetTableCell(row, "IHPA-PARVW", tpaum.parvw_ext("AP"))
                    sapsession.SetTableCell(row, "IHPA-PARNR", mykunnr)
                    sapsession.SetTableCell(row, "DIADR-NAME_LIST", contact_pernr_zm)
                    has_apcontact = True
                    row += 1
                End If
                enter(sapsession, "/3")
            End If
            ' "=REAK" is sent in both modes, before the check-mode exit.
            enter(sapsession, "=REAK")
            If onlyCheck Then
                QuitSapgui()
                ic.InfoMessage("", "OK")
                Exit Sub
            End If
            sapsession.Enter("/11", True, False, False, "")
            If sapsession.MessageType = "E" Then
                Dim messageE As String = sapsession.MessageText
                QuitSapgui()
                ic.ErrorMessage("", messageE)
            End If
        Catch e As ErrorMessageException
            ic.LogEvent("Anlegen Reklamation nicht möglich: " & e.msgid & " " & e.msgtext & " " & e.msgexplanation)
            QuitSapgui()
            ic.ErrorMessage("", e.msgtext & " " & e.msgexplanation)
        End Try
        ' For a new notification the number comes from the save message; the list is then
        ' refreshed and on_exit_notification switches to the monitor menu.
        If qmnum = "" Then qmnum = sapsession.MessageParameter1
        ic.InfoMessage("", sapsession.MessageText)
        QuitSapgui()
        mys10cis.notifications_update_list()
        on_exit_notification()
    End Sub
    ''' <summary>
    ''' Replays IW52. KUNUM comes from the dictionary KUNNR, the long text is written after the org
    ''' data and only when the field exists, and AP rows are overwritten as in
    ''' save_change_complaint. A non-check save reloads the record through init_notification_change.
    ''' </summary>
    Sub save_change_notification(onlyCheck As Boolean)
        Dim sapsession As guinet.sapguisession = saplogon()
        Try
            enter(sapsession, "/niw52")

            sapsession.SetField("RIWO00-QMNUM", qmnum)
            enter(sapsession, "")
            mysapdialog.CheckAndSetField("VIQMEL-QMTXT", qmtxt)
            mysapdialog.CheckAndSetField("VIQMEL-KUNUM", dictionary.GetItem("KUNNR"))
            If sapsession.FindField("VIQMEL-PRIOK") IsNot Nothing Then
                mysapdialog.CheckAndSetField("VIQMEL-PRIOK", priok)
            End If
            If sapsession.FindField("RIWO1-EQUNR") IsNot Nothing Then
                mysapdialog.CheckAndSetField("RIWO1-EQUNR", myequnr)
            End If
            If sapsession.FindField("RIWO1-EQUNR") IsNot Nothing Then
                mysapdialog.CheckAndSetField("RIWO1-EQUNR", myequnr)
            End If
            If sapsession.FindField("RIWO1-MATNR") IsNot Nothing Then
                mysapdialog.CheckAndSetField("RIWO1-MATNR", mymatnr)
            End If
            Dim qmgrp As String = ""
            Dim qmcod As String = ""
            If codeandgroup.Split(";").Length = 2 Then
                qmgrp = codeandgroup.Split(";")(0)
                qmcod = codeandgroup.Split(";")(1)
                mysapdialog.CheckAndSetField("VIQMEL-QMGRP", qmgrp)
                mysapdialog.CheckAndSetField("VIQMEL-QMCOD", qmcod)
            End If
            enter(sapsession, "/18")
            mysapdialog.CheckAndSetField("VIQMEL-VKORG", vkorg)
            mysapdialog.CheckAndSetField("VIQMEL-VTWEG", vtweg)
            mysapdialog.CheckAndSetField("VIQMEL-SPART", spart)
            mysapdialog.CheckAndSetField("VIQMEL-VKBUR", vkbur)
            If Not sapsession.Enter("", True, True, False, "") Then
                QuitSapgui()
                ic.ErrorMessage("TEXTSTRING_ORGDATA_INVALID")
            End If
            If sapsession.FindField("LONGTEXT") IsNot Nothing Then
                sapsession.FindField("LONGTEXT").SetUnprotectedTextPart(0, longtext)
            End If
            enter(sapsession, "=PART")
            Dim row As Integer
            Dim parvw As String = sapsession.GetTableCell(row, "IHPA-PARVW")
            Dim has_apcontact = False
            While parvw.Trim() <> ""
                If parvw = tpaum.parvw_ext("AP") Then
                    sapsession.SetTableCell(row, "IHPA-PARNR", dictionary.GetItem("KUNNR"))
                    sapsession.SetTableCell(row, "DIADR-NAME_LIST", contact_pernr_zm)
                    has_apcontact = True
                End If
                row += 1
                parvw = sapsession.GetTableCell(row, "IHPA-PARVW")
            End While
            If Not has_apcontact AndAlso contact_pernr_zm <> "" Then
                sapsession.SetTableCell(row, "IHPA-PARVW", tpaum.parvw_ext("AP"))
                sapsession.SetTableCell(row, "IHPA-PARNR", dictionary.GetItem("KUNNR"))
                sapsession.SetTableCell(row, "DIADR-NAME_LIST", contact_pernr_zm)
                has_apcontact = True
                row += 1
            End If
            enter(sapsession, "/3")
            If onlyCheck Then
                QuitSapgui()
                ic.InfoMessage("", "OK")
                Exit Sub
            End If
            sapsession.Enter("/11", True, False, False, "")
            If sapsession.MessageType = "E" Then
                Dim messageE As String = sapsession.MessageText
                QuitSapgui()
                ic.ErrorMessage("", messageE)
            End If
        Catch e As ErrorMessageException
            ic.LogEvent("Ändern Meldung nicht möglich: " & e.msgid & " " & e.msgtext & " " & e.msgexplanation)
            QuitSapgui()
            ic.ErrorMessage("", e.msgtext & " " & e.msgexplanation)
        End Try
        ic.InfoMessage("", sapsession.MessageText)
        QuitSapgui()
        mys10cis.notifications_update_list()
        init_notification_change(qmnum)
    End Sub
    Sub Read(parqmnum As String)
        ic.Clear()
        ' Normalises the number to 12 characters with leading zeros, e.g. "123" -> "000000000123",
        ' so the RFC input matches the stored form.
        qmnum = parqmnum.PadLeft(12, "0"c)
        viqmel_input.Clear()
        viqmel_output.Clear()
        Dim qmnum_param = DirectCast(viqmel_input.AddNew, simplestring)
        qmnum_param.content = qmnum
        ' The three requests are queued with the names COMPLAINT_DETAILS, COMPLAINT_LONGTEXT and
        ' COMPLAINT_PARTNERS and run together by RfcExecuteDeferredCalls before any output is
        ' read.
        ic.RfcRequest("CIS.COMPLAINT_DETAILS", "S", viqmel_input, viqmel_output, True, "COMPLAINT_DETAILS")

        viqmel_input2.Clear()
        viqmel_output2.Clear()
        qmnum_param = DirectCast(viqmel_input2.AddNew, simplestring)
        qmnum_param.content = qmnum
        ic.RfcRequest("CIS.QMEL_LONGTEXT", "S", viqmel_input2, viqmel_output2, True, "COMPLAINT_LONGTEXT")


        viqmel_input3.Clear()
        viqmel_output3.Clear()
        qmnum_param = DirectCast(viqmel_input3.AddNew, simplestring)
        qmnum_param.content = qmnum
        ic.RfcRequest("CIS.COMPLAINT_PARTNERS", "S", viqmel_input3, viqmel_output3, True, "COMPLAINT_PARTNERS")

        ic.RfcExecuteDeferredCalls(rfcmessages)
        ' Each details row is split on tabs and mapped by position to 29 fields (indexes 0 to 28),
        ' so a shorter row throws IndexOutOfRangeException. If several rows come back, the last
        ' one wins, and qmnum takes the backend's form. Dates go through parseDate and the
        ' quantity through decparse.
        For Each qmn As simplestring In viqmel_output
            Dim qmnum_values As String() = qmn.content.Split(vbTab)
            qmnum = qmnum_values(0)
            qmdat = parseDate(qmnum_values(1))
            qmtxt = qmnum_values(2)
            mymatnr = qmnum_values(3)
            mymatbez = qmnum_values(4)
            mykdauf = qmnum_values(5)
            myaudat = parseDate(qmnum_values(6))
            myvbeln = qmnum_values(7)
            mylifdt = parseDate(qmnum_values(8))
            priok = qmnum_values(9)
            rkmng = decparse(qmnum_values(10))
            mymgein = qmnum_values(11)
            mystatus = qmnum_values(12)
            mykdpos = qmnum_values(13)
            myposnr = qmnum_values(14)
            mystatuscodes = qmnum_values(15)
            equnr = qmnum_values(16)
            myequnr = qmnum_values(17)
            tplnr = qmnum_values(18)
            mytplnr = qmnum_values(19)
            eqktx = qmnum_values(20)
            qmart = qmnum_values(21)
            bstnk = qmnum_values(22)
            qmgrp = qmnum_values(23)
            qmcod = qmnum_values(24)
            vkorg = qmnum_values(25)
            vtweg = qmnum_values(26)
            spart = qmnum_values(27)
            vkbur = qmnum_values(28)
        Next
        ' Rebuilds the "group;code" value used by the code dropdown and the notification save
        ' methods; with no stored code it becomes ";".
        codeandgroup = qmgrp & ";" & qmcod
        ' Long text lines are HTML-encoded before being joined with <br> inside a div, so backend
        ' text is not interpreted as markup in html_longtext.
        Dim sb As New System.Text.StringBuilder
        Dim vbcrc As String = ""
        sb.Append("<div>")
        For Each iline As simplestring In viqmel_output2
            sb.Append(HttpUtility.HtmlEncode(iline.content) & "<br>")
        Next
        sb.Append("</div>")
        html_longtext = sb.ToString

        ' The partner table has a header row from message texts, then one row per partner:
        ' function, its text, number with leading zeros removed, and name, all HTML-encoded.
        sb.Clear()
        sb.Append("<table>")
        Dim parvw_text = ic.MessageText("TEXTSTRING_PARTNER_PARVW")
        Dim parnr_text = ic.MessageText("TEXTSTRING_PARTNER_PARNR")
        Dim name1_text = ic.MessageText("TEXTSTRING_PARTNER_NAME1")
        sb.Append("<tr>")
        sb.Append("<td colspan='2' style='width: 200px; ' class='label'>" & parvw_text & "</td>")
        sb.Append("<td style='width:120px; padding-right:6px;' class='label'>" & parnr_text & "</td>")
        sb.Append("<td style='width:400px; padding-right:6px;' class='label'>" & name1_text & "</td>")
        sb.Append("</tr>")
        For Each iline As simplestring In viqmel_output3
            Dim columns As String() = iline.content.Split(vbTab)
            Dim myparvw = HttpUtility.HtmlEncode(columns(0).Trim)
            Dim myvtext = HttpUtility.HtmlEncode(columns(1).Trim)
            Dim mypartner = HttpUtility.HtmlEncode(columns(2).Trim.TrimStart("0"))
            Dim mynamefrompartner = HttpUtility.HtmlEncode(columns(3).Trim)
            sb.Append("<tr>")
            sb.Append("<td style='width: 20px; padding-right:6px;'>" & myparvw & "</td>")
            sb.Append("<td style='width:180px; padding-right:6px;'>" & myvtext & "</td>")
            sb.Append("<td style='width:120px; padding-right:6px;'>" & mypartner & "</td>")
            sb.Append("<td style='width:400px; padding-right:6px;'>" & mynamefrompartner & "</td>")
            sb.Append("</tr>")
            ' An AP row also sets contact_pernr_zm from the partner number, trimmed but keeping
            ' leading zeros, which the save methods write back as the contact; with several AP
            ' rows the last one wins.
            If myparvw.ToUpper = "AP" Then
                contact_pernr_zm = columns(2).Trim()
            End If
        Next
        sb.Append("</table>")
        html_partners = sb.ToString
    End Sub
    ''' <summary>
    ''' Takes the chosen material number from the action parameter, the same as into_complaint.
    ''' </summary>
    Sub into_complaint_or_notification()
        Dim myparameter As String = ic.ActionParameter
        mymatnr = myparameter
    End Sub
    ''' <summary>
    ''' Searches through mys10cis.SearchMaterials. A count of exactly 100 selects the
    ''' TEXTSTRING_MEHR_ARTIKEL_GEFUNDEN text, and any other count selects the plain count text.
    ''' materialsearch_updatelevel rises on every search, including empty results.
    ''' </summary>
    Sub doMaterialSearch()
        material_searchcomment = ""
        materialsearch.Clear()
        mys10cis.SearchMaterials(materialsearch, material_searchtext, material_searchtype)
        If materialsearch.Count = 100 Then
            material_searchcomment = ic.MessageText("TEXTSTRING_MEHR_ARTIKEL_GEFUNDEN", materialsearch.Count.ToString)
        Else
            material_searchcomment = ic.MessageText("TEXTSTRING_ARTIKEL_GEFUNDEN", materialsearch.Count.ToString)
        End If
        materialsearch_updatelevel += 1
    End Sub
    ''' <summary>
    ''' With no search type set, restores the value at history index 0 of the slot and falls back to
    ''' "MAKTG" when that is empty too.
    ''' </summary>
    Sub build_material_searchtype()
        If material_searchtype = "" Then
            Me.Slot().material_searchtype.FromHistory(0)
            If material_searchtype = "" Then
                material_searchtype = "MAKTG"
            End If
        End If
    End Sub
    ''' <summary>
    ''' The local kunum, vkorg and vtweg shadow the class fields, so this lookup uses the customer
    ''' from mys10cis and the dictionary org values and leaves the form's vkorg and vtweg unchanged.
    ''' Here a count of exactly 500 selects the "more found" text.
    ''' </summary>
    Sub materials_from_orders()
        Dim kunum As String = mys10cis.kunnr
        Dim vkorg As String = dictionary.GetItem("VKORG")
        Dim vtweg As String = dictionary.GetItem("VTWEG")
        Dim matmini1 As New matmini()
        matmini1.materials_from_orders(kunum, vkorg, vtweg, materialsearch)
        If materialsearch.Count = 500 Then
            material_searchcomment = ic.MessageText("TEXTSTRING_MEHR_ARTIKEL_GEFUNDEN", materialsearch.Count.ToString)
        Else
            material_searchcomment = ic.MessageText("TEXTSTRING_ARTIKEL_GEFUNDEN", materialsearch.Count.ToString)
        End If
        materialsearch_updatelevel += 1
    End Sub
    Sub into_complaint()
        mymatnr = ic.ActionParameter
    End Sub
End Class
