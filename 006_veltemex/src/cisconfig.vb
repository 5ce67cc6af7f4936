Imports guinet
Imports System.Web
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json
Imports System.Collections.Generic
Imports System.Net.Mime.MediaTypeNames

Partial Public Class cisconfig
    Inherits S10_cisconfig


    ''' <summary>
    ''' Uses config.&lt;usergroup&gt;.ini when that file exists, otherwise config.ini. Example:
    ''' usergroup "SALES" gives "...\config\config.SALES.ini". load and save both use
    ''' configpath, so this must run before either.
    ''' </summary>
    Public Sub build_configpath()
        ' The group file is tried only when a user group is set. The default path itself is never
        ' checked here, so a missing config.ini shows up later as an exception from ReadAllLines
        ' in load, not in this method.
        Dim configpath_default As String = ic.Session().RootPath & "\config\config.ini"
        ' The group name is used as stored, with no trimming or case change, so it must match the
        ' middle part of the file name exactly. "SALES" looks only for config.SALES.ini.
        Dim usergroup As String = myuser.usergroup
        If usergroup = "" Then
            configpath = configpath_default
        Else
            ' For a moment configpath holds a candidate that may not exist. The next lines replace
            ' it with the default path if the file is absent.
            configpath = ic.Session().RootPath & "\config\config." & usergroup & ".ini"
            ' FileExists returns False instead of throwing for a missing file, so a group without
            ' its own file falls back without notice. Example: group "EAST" with no
            ' config.EAST.ini ends with the shared config.ini path.
            If My.Computer.FileSystem.FileExists(configpath) = False Then
                configpath = configpath_default
            End If
        End If
        ' The path passed to ic.LogEvent is the final choice after the fallback, so it names the
        ' file that load and save will actually use.
        ic.LogEvent("Configuration file: " & configpath)
    End Sub


    ''' <summary>
    ''' Works in one direction only. contact_ktaar_default is read and left unchanged, and
    ''' contact_ktaar_default_ext is overwritten completely. An empty stored value gives an empty
    ''' editor text.
    ''' </summary>
    Public Sub build_contact_ktaar_default_ext()
        ' The stored form separates entries with "," and uses "|" inside an entry. The editor
        ' shows one entry per line with "," inside. Example: "A|B,C|D" becomes "A,B" and "C,D"
        ' on two lines. Commas must become line breaks before "|" becomes ",", or the new
        ' commas would be split too.
        contact_ktaar_default_ext = contact_ktaar_default.Replace(",", vbNewLine).Replace("|", ",")
    End Sub

    ''' <summary>
    ''' A trailing line break in the editor leaves an empty last entry, because this method does no
    ''' Trim, unlike validate_campaigns_ext. Example: "A,B" followed by CRLF gives "A|B,". A "|"
    ''' typed in the editor passes through unchanged and shows as a comma after the next build.
    ''' </summary>
    Public Sub validate_contact_ktaar_default_ext()
        ' Reverse of build_contact_ktaar_default_ext. Commas become "|" before line breaks
        ' become commas, otherwise the two separators could not be told apart. Example: lines
        ' "A,B" and "C,D" give "A|B,C|D". A lone CR or LF left after the CRLF pass also ends
        ' an entry, and a blank line gives an empty entry ("A|B,,C|D"). Spaces are kept here,
        ' but the value is saved as a default line and cut at the first space on reload.
        contact_ktaar_default = contact_ktaar_default_ext.Replace(",", "|").Replace(vbNewLine, ",").Replace(vbCr, ",").Replace(vbLf, ",")
    End Sub

    ''' <summary>
    ''' Example: the stored value "T1|C1,T2|C2" becomes the two editor lines "T1,C1" and "T2,C2".
    ''' Only persons_default is read, and persons_default_ext is replaced completely.
    ''' </summary>
    Public Sub build_persons_default_ext()
        ' Same conversion as build_contact_ktaar_default_ext: "," separates entries in
        ' storage, "|" separates parts inside an entry.
        persons_default_ext = persons_default.Replace(",", vbNewLine).Replace("|", ",")
    End Sub

    ''' <summary>
    ''' Example: the editor lines "T1,C1" and "T2,C2" give "T1|C1,T2|C2". The result is saved as a
    ''' default line, so a space typed inside an entry cuts the value at that space on reload.
    ''' </summary>
    Public Sub validate_persons_default_ext()
        ' Same ordering rule as validate_contact_ktaar_default_ext: commas to "|" first, then
        ' line breaks to commas.
        persons_default = persons_default_ext.Replace(",", "|").Replace(vbNewLine, ",").Replace(vbCr, ",").Replace(vbLf, ",")
    End Sub

    ''' <summary>
    ''' Example: the stored value "K1,K2" becomes "K1" and "K2" on two lines. load upper-cases
    ''' campaigns, so after any reload the editor shows the upper-case form.
    ''' </summary>
    Public Sub build_campaigns_ext()
        ' One entry per line. There is no "|" mapping, so a comma inside an entry cannot be
        ' represented.
        campaigns_ext = campaigns.Replace(",", vbNewLine)
    End Sub

    ''' <summary>
    ''' Example: the editor text "k1", CRLF, "k2", CRLF gives "k1,k2", because the trailing break is
    ''' trimmed away. The lower case stays in memory until the reload inside save upper-cases it.
    ''' </summary>
    Public Sub validate_campaigns_ext()
        ' Trim removes leading and trailing whitespace, trailing line breaks included, so no
        ' empty entry is added at the end. Blank lines in the middle still produce ",,".
        ' Upper-casing happens on load, not here.
        campaigns = campaigns_ext.Trim.Trim(vbCr).Replace(vbNewLine, ",").Replace(vbCr, ",").Replace(vbLf, ",")
    End Sub


    ''' <summary>
    ''' Rebuilds every setting from configpath and company.ini: clear, apply defaults, then let
    ''' file lines override. configpath must already be set by build_configpath.
    ''' </summary>
    Public Sub load()

        ' Because reset_data runs first, loading a second file into the same object does not carry
        ' over the fields that reset_data clears. Values that only the earlier file set are gone
        ' before defaults and file lines apply.
        reset_data()
        ' Order matters: setdefaults runs after reset_data and wins where both set a field,
        ' and file lines then override both. Neither method touches layout_*, exchange_*,
        ' calendar_sync_tool, administrators, languages, trace_scripting, customer_hierarchy,
        ' customer_hierarchy_sub, usertext_id, snnn_prodh, demo_default_kunnr,
        ' auartva02list_default, auartva12list_default or auartva22list_default. These keep
        ' their previous in-memory value when the file has no line for them.
        setdefaults()


        ' Each line goes through two independent parsers in turn: first the three-token "default"
        ' parser, then the keyword/value parser. Both see the same trimmed line.
        Dim s As String
        ' The whole file is read into memory before any parsing. An empty file leaves every field
        ' at its reset_data or setdefaults value, or at its old value for the fields neither
        ' method touches.
        For Each s In IO.File.ReadAllLines(configpath)
            s = s.Trim
            ' Lines are trimmed first, so indented comments are skipped too. Only whole-line
            ' "//" comments are skipped. Text after a value on the same line becomes part of a
            ' keyword value. ReadAllLines throws if the file is missing.
            If s.StartsWith("//") Then Continue For
            ' A trimmed line split on runs of whitespace has no empty leading token. Example:
            ' "default  PERSONS.IDS A|B" gives "default", "PERSONS.IDS" and "A|B". A blank line
            ' trims to "" and splits into one empty token, so it is skipped.
            Dim arr() As String = System.Text.RegularExpressions.Regex.Split(s, "\s+")
            ' Only lines with at least three whitespace-separated tokens get here, and only
            ' the third token is kept, so a default value can never contain spaces. A key
            ' saved with an empty value, such as "default AUARTVA01 ", trims to two tokens and
            ' is skipped. The field then keeps its setdefaults value ("TA"), so clearing such
            ' a field does not survive save and reload.
            If arr.Length > 2 Then
                ' Tokens after the third are dropped. Example: "default VKORG 1000 extra" sets
                ' vkorg_default to "1000".
                Dim t1 As String = arr(0)
                Dim t2 As String = arr(1)
                Dim t3 As String = arr(2)

                ' "Default" and "DEFAULT" match too. A keyword line with three or more tokens,
                ' such as "smtp_name Support team", also reaches this test, fails it, and is
                ' handled only by the second parser.
                If t1.ToLower = "default" Then
                    Select Case t2
                        ' The key after "default" is compared case-sensitively and must be
                        ' upper case; "default" itself may be any case. Unknown keys are
                        ' ignored.
                        Case "BUKRS" : bukrs_default = t3
                        Case "MABER" : maber_default = t3
                        Case "VKORG" : vkorg_default = t3
                        Case "VTWEG" : vtweg_default = t3
                        Case "KKBER" : kkber_default = t3
                        Case "SPART" : spart_default = t3
                        Case "QMART" : qmart_default = t3
                        Case "IWART" : iwart_default = t3
                        Case "HCI" : hci_default = t3
                        Case "ARCHIVE_OBJTYPE_INQUIRY" : archive_objtype_inquiry_default = t3
                        Case "ARCHIVE_OBJTYPE_OFFER" : archive_objtype_offer_default = t3
                        Case "ARCHIVE_OBJTYPE_ORDER" : archive_objtype_order_default = t3
                        Case "ARCHIVE_OBJTYPE_VISIT" : archive_objtype_visit_default = t3
                        Case "ARCHIVE_MAXCOUNT_INQUIRY" : archive_maxcount_inquiry_default = t3
                        Case "ARCHIVE_MAXCOUNT_OFFER" : archive_maxcount_offer_default = t3
                        Case "ARCHIVE_MAXCOUNT_ORDER" : archive_maxcount_order_default = t3
                        Case "ARCHIVE_MAXCOUNT_VISIT" : archive_maxcount_visit_default = t3
                        ' The contact list must be a single token. That holds for values built by
                        ' validate_contact_ktaar_default_ext, which joins entries with "," and
                        ' "|", as long as the user typed no spaces.
                        Case "CONTACT.KTAAR" : contact_ktaar_default = t3
                        Case "CONTACT.CLASS" : contact_class_default = t3
                        ' The file key is CONTACT.KTART, while the field and the published
                        ' dictionary key say KLART. save writes KTART, so both sides must keep
                        ' this spelling.
                        Case "CONTACT.KTART" : contact_klart_default = t3
                        Case "PERSONS.IDS" : persons_default = t3
                        Case "PERSONS.CLASS" : persons_class_default = t3
                        Case "PERSONS.KTART" : persons_klart_default = t3
                        Case "PERSONS.PARTNERTYPE" : persons_partnertype_default = t3
                        Case "PERSONS.PARTNERGROUP" : persons_partnergroup_default = t3
                        Case "VISS001" : viss001_default = t3
                        Case "VISS001MATERIAL" : viss001material_default = t3
                        Case "AUARTVA01" : auartva01_default = t3
                        ' AUARTVA01LIST, AUARTVA02LIST and AUARTVA01LIST2 are separate keys.
                        ' "AUARTVA01LIST2" does not fall into the "AUARTVA01LIST" case, because
                        ' Select Case compares whole strings.
                        Case "AUARTVA01LIST" : auartva01list_default = t3
                        Case "AUARTVA02LIST" : auartva02list_default = t3
                        Case "AUARTVA01LIST2" : auartva01list2_default = t3
                        Case "AUARTVA11LIST" : auartva11list_default = t3
                        Case "AUARTVA12LIST" : auartva12list_default = t3
                        Case "AUARTVA21LIST" : auartva21list_default = t3
                        Case "AUARTVA22LIST" : auartva22list_default = t3
                        ' These values are upper-cased on load, so mixed-case input comes back
                        ' upper case after save and reload.
                        Case "PARVW_VE" : parvw_ve_default = t3.ToUpper
                        Case "PARVW_ZM" : parvw_zm_default = t3.ToUpper
                        Case "RELATIONSHIPS" : relationships_default = t3.ToUpper
                        ' The display limits are kept as text. ToUpper leaves digits unchanged, so
                        ' "1000" stays "1000". Nothing parses them here, so a non-numeric value is
                        ' stored without error.
                        Case "MAXDISPLAY" : maxdisplay_default = t3.ToUpper
                        Case "MAXDISPLAYMOBILE" : maxdisplaymobile_default = t3.ToUpper
                        ' MATNRZEROPAD keeps its case, unlike the five keys above it. For a digit
                        ' string this makes no difference.
                        Case "MATNRZEROPAD" : matnrzeropad_default = t3
                    End Select

                End If
            End If

            ' i indexes into the trimmed line, so it can never be 0. It is either -1 when the line
            ' has no space or the position of the first space.
            Dim i As Integer = s.IndexOf(" ")

            ' This second parse runs on every non-comment line, default lines included, where
            ' kw is "default" and matches no case below. Keyword and value must be separated
            ' by a space; a tab-separated line is not read. A keyword saved with nothing after
            ' it trims to a line without a space, i is -1 and the line is skipped. The
            ' setdefaults value then stays, for example smtp_sender_name remains "CIS mobile
            ' support team".
            If i > 0 Then
                ' Example: "smtp_host\t mail" finds the space after the tab. Substring gives
                ' "smtp_host\t" and Trim removes the tab, so kw is "smtp_host". Lower-casing lets
                ' the upper-case keywords save writes, such as "SAPCONNECT", match the lower-case
                ' cases below.
                Dim kw As String = s.Substring(0, i).Trim.ToLower
                ' Everything after the first space is kept, inner spaces included. Example:
                ' "smtp_name CIS mobile support team" gives vl "CIS mobile support team". A remark
                ' written after a value on the same line becomes part of that value.
                Dim vl As String = s.Substring(i + 1).Trim

                ' Every Case label is lower case because kw has been lower-cased, so a label
                ' containing an upper-case letter would never match. A keyword that appears twice
                ' is applied twice, so the last such line in the file wins.
                Select Case kw

                    ' reportcond_default comes from this parser and not the default parser, so
                    ' unlike the other "_default" fields it can hold spaces.
                    Case "reportcond" : reportcond_default = vl
                    ' The connection, client and user values are taken verbatim with their case
                    ' kept. reset_data cleared them beforehand, so a missing line leaves them
                    ' empty.
                    Case "sapconnect" : sapconnect = vl
                    Case "sapconnectclient" : sapconnectclient = vl
                    Case "sapconnectuser" : sapconnectuser = vl
                    Case "sapconnectpassword"
                        ' "ENCRYPTED" is nine characters, so Substring(9) leaves exactly the
                        ' text Encrypt produced in save, which writes the prefix with no space
                        ' after it. A value without the prefix is taken as plain text and is
                        ' written back encrypted on the next save. The key is built here and
                        ' in save from the same string padded with "X" to eight characters;
                        ' both places must stay identical or stored values no longer decrypt.
                        If vl.StartsWith("ENCRYPTED") Then
                            Dim p As String = "s10"
                            p = p.PadRight(8, "X")
                            vl = vl.Substring(9)
                            sapconnectpassword = Decrypt(vl, p)
                        Else
                            sapconnectpassword = vl
                        End If

                    ' administrators is kept as written, with spaces and commas, for example
                    ' "admin1, admin2". Nothing clears it before the read, so a missing line keeps
                    ' the value from the previous load.
                    Case "administrators" : administrators = vl
                    Case "smtp_host" : smtp_host = vl
                    ' Integer.Parse throws on a non-numeric or out-of-range value. This aborts
                    ' load for the rest of the file and for company.ini.
                    Case "smtp_port" : smtp_port = Integer.Parse(vl)
                    Case "smtp_username" : smtp_username = vl
                    ' The prefix and the key are handled as for sapconnectpassword. setdefaults
                    ' has already set smtp_password to empty, so a missing line leaves it empty
                    ' rather than keeping an earlier value.
                    Case "smtp_password"
                        If vl.StartsWith("ENCRYPTED") Then
                            Dim p As String = "s10"
                            p = p.PadRight(8, "X")
                            vl = vl.Substring(9)
                            smtp_password = Decrypt(vl, p)
                        Else
                            smtp_password = vl
                        End If

                    Case "smtp_sender_email" : smtp_sender_email = vl
                    ' The file keyword is smtp_name, but the field is smtp_sender_name. save
                    ' writes smtp_name, so the two places must stay in step.
                    Case "smtp_name" : smtp_sender_name = vl
                    ' boolean_input treats only "yes", in any case, as true; "true" or "1"
                    ' read as false.
                    Case "smtp_ssl_enabled" : smtp_ssl_enabled = boolean_input(vl)

                    Case "exchange_url" : exchange_url = vl
                    Case "calendar_sync_tool" : calendar_sync_tool = vl
                    Case "exchange_username" : exchange_username = vl
                    Case "exchange_password"
                        If vl.StartsWith("ENCRYPTED") Then
                            Dim p As String = "s10"
                            p = p.PadRight(8, "X")
                            vl = vl.Substring(9)
                            exchange_password = Decrypt(vl, p)
                        Else
                            exchange_password = vl
                        End If
                    ' Both flags go through boolean_input, so "no", "false" and any other value
                    ' except "yes" give False.
                    Case "exchange_impersonation" : exchange_impersonation = boolean_input(vl)
                    Case "exchange_send_email" : exchange_send_email = boolean_input(vl)
                    Case "exchange_365_service_url" : exchange_365_service_url = vl
                    Case "exchange_client_id" : exchange_client_id = vl
                    Case "exchange_tenant_id" : exchange_tenant_id = vl
                    Case "exchange_client_secret"
                        If vl.StartsWith("ENCRYPTED") Then
                            Dim p As String = "s10"
                            p = p.PadRight(8, "X")
                            vl = vl.Substring(9)
                            exchange_client_secret = Decrypt(vl, p)
                        Else
                            exchange_client_secret = vl
                        End If

                    ' setdefaults starts tickets_accept_addon as True and tickets_deactivated as
                    ' False. Any value other than "yes" turns tickets_accept_addon off.
                    Case "tickets_accept_addon" : tickets_accept_addon = boolean_input(vl)
                    Case "tickets_deactivated" : tickets_deactivated = boolean_input(vl)

                    Case "restriction_mycustomers" : restriction_mycustomers = boolean_input(vl)

                    ' Every tab flag starts True from setdefaults, so a tab is turned off only by
                    ' a line for it whose value is not "yes". Example: "tab_calendar no" and
                    ' "tab_calendar false" both give False.
                    Case "tab_suche" : tab_suche = boolean_input(vl)
                    Case "tab_monitor" : tab_monitor = boolean_input(vl)
                    Case "tab_calendar" : tab_calendar = boolean_input(vl)
                    Case "tab_visits" : tab_visits = boolean_input(vl)
                    Case "tab_inquiries" : tab_inquiries = boolean_input(vl)
                    Case "tab_offers" : tab_offers = boolean_input(vl)
                    Case "tab_orders" : tab_orders = boolean_input(vl)
                    Case "tab_material" : tab_material = boolean_input(vl)
                    Case "tab_spesen" : tab_spesen = boolean_input(vl)
                    Case "tab_serviceorder" : tab_serviceorder = boolean_input(vl)
                    Case "tab_absence" : tab_absence = boolean_input(vl)
                    Case "tab_matres" : tab_matres = boolean_input(vl)
                    Case "tab_servicelist" : tab_servicelist = boolean_input(vl)
                    Case "tab_faktura" : tab_faktura = boolean_input(vl)
                    Case "tab_campaigns" : tab_campaigns = boolean_input(vl)
                    Case "tab_reports" : tab_reports = boolean_input(vl)
                    Case "tab_drucker" : tab_drucker = boolean_input(vl)

                    ' languages is kept exactly as written, spaces and case included.
                    Case "languages" : languages = vl

                    ' campaigns is upper-cased, so "k1,k2" in the file becomes "K1,K2". The
                    ' charstatus, longtext, textid and language values are upper-cased as well and
                    ' start from their setdefaults values.
                    Case "campaigns" : campaigns = vl.ToUpper
                    Case "campaigns_charstatus" : campaigns_charstatus = vl.ToUpper
                    Case "campaigns_longtext" : campaigns_longtext = vl.ToUpper
                    Case "campaigns_textid" : campaigns_textid = vl.ToUpper
                    Case "campaigns_language" : campaigns_language = vl.ToUpper
                    ' reset_data clears campaigns_mycustomers to False, and setdefaults has no
                    ' entry for it, so only a "yes" line turns it on.
                    Case "campaigns_mycustomers" : campaigns_mycustomers = boolean_input(vl)

                    ' reset_data clears the lead values and setdefaults gives them nothing, so
                    ' they stay empty when their lines are absent.
                    Case "leads_inquirytype" : leads_inquirytype = vl.ToUpper
                    Case "leads_partnerroles" : leads_partnerroles = vl.ToUpper
                    Case "leads_receiverrole" : leads_receiverrole = vl.ToUpper
                    Case "leads_senderrole" : leads_senderrole = vl.ToUpper
                    Case "leads_statusprofile" : leads_statusprofile = vl.ToUpper

                    Case "search_country" : search_country = vl.ToUpper
                    Case "search_attributes" : search_attributes = vl.ToUpper
                    ' search_precondition keeps its case and spaces, unlike search_country and
                    ' search_attributes above it, so mixed-case field names and conditions come
                    ' back unchanged.
                    Case "search_precondition" : search_precondition = vl

                    ' usertext_id is upper-cased on read, so the next save writes the upper-case
                    ' form back.
                    Case "usertext_id" : usertext_id = vl.ToUpper

                    ' The layout values keep their case and spaces. config_to_dictionary does not
                    ' publish any of them.
                    Case "layout_page_tiles" : layout_page_tiles = vl
                    Case "layout_page_customers" : layout_page_customers = vl
                    Case "layout_page_overview" : layout_page_overview = vl
                    Case "layout_page_product" : layout_page_product = vl
                    Case "layout_page_account" : layout_page_account = vl
                    Case "layout_page_pdf" : layout_page_pdf = vl
                    Case "layout_object_inquiry" : layout_object_inquiry = vl
                    Case "layout_object_inquiry_item" : layout_object_inquiry_item = vl
                    Case "layout_object_offer" : layout_object_offer = vl
                    Case "layout_object_offer_item" : layout_object_offer_item = vl
                    Case "layout_object_order" : layout_object_order = vl
                    Case "layout_object_order_item" : layout_object_order_item = vl
                    Case "layout_object_material" : layout_object_material = vl
                    Case "layout_object_equipment" : layout_object_equipment = vl
                    Case "layout_object_visit" : layout_object_visit = vl
                    Case "layout_object_customerinfo" : layout_object_customerinfo = vl
                    Case "layout_object_complaint" : layout_object_complaint = vl
                    Case "layout_object_contact" : layout_object_contact = vl
                    Case "layout_change_contact" : layout_change_contact = vl
                    Case "layout_object_equipmentorder" : layout_object_equipmentorder = vl

                    ' snnn_years and snnn_factor are kept as text and not parsed. Unlike
                    ' smtp_port, a non-numeric value here does not stop load.
                    Case "snnn_years" : snnn_years = vl
                    Case "snnn_sales" : snnn_sales = boolean_input(vl)
                    Case "snnn_orderentry" : snnn_orderentry = boolean_input(vl)
                    Case "snnn_ordercount" : snnn_ordercount = boolean_input(vl)
                    Case "snnn_factor" : snnn_factor = vl
                    ' snnn_prodh keeps its case, unlike the upper-cased list fields that follow.
                    Case "snnn_prodh" : snnn_prodh = vl

                    ' Each list field is upper-cased on read and starts empty from setdefaults, so
                    ' a missing line gives an empty list. Example: "customervkorglist 1000,2000"
                    ' stores "1000,2000".
                    Case "customervkorglist" : customervkorglist = vl.ToUpper
                    Case "customervtweglist" : customervtweglist = vl.ToUpper
                    Case "customerspartlist" : customerspartlist = vl.ToUpper

                    Case "visitvkorglist" : visitvkorglist = vl.ToUpper
                    Case "visitvtweglist" : visitvtweglist = vl.ToUpper
                    Case "visitspartlist" : visitspartlist = vl.ToUpper

                    Case "inquiryvkorglist" : inquiryvkorglist = vl.ToUpper
                    Case "inquiryvtweglist" : inquiryvtweglist = vl.ToUpper
                    Case "inquiryspartlist" : inquiryspartlist = vl.ToUpper
                    Case "inquiryauartlist" : inquiryauartlist = vl.ToUpper

                    Case "offervkorglist" : offervkorglist = vl.ToUpper
                    Case "offervtweglist" : offervtweglist = vl.ToUpper
                    Case "offerspartlist" : offerspartlist = vl.ToUpper
                    Case "offerauartlist" : offerauartlist = vl.ToUpper

                    Case "ordervkorglist" : ordervkorglist = vl.ToUpper
                    Case "ordervtweglist" : ordervtweglist = vl.ToUpper
                    Case "orderspartlist" : orderspartlist = vl.ToUpper
                    Case "orderauartlist" : orderauartlist = vl.ToUpper

                    Case "salesvkorglist" : salesvkorglist = vl.ToUpper
                    Case "salesvtweglist" : salesvtweglist = vl.ToUpper
                    Case "salesspartlist" : salesspartlist = vl.ToUpper

                    Case "contractvkorglist" : contractvkorglist = vl.ToUpper
                    Case "contractvtweglist" : contractvtweglist = vl.ToUpper
                    Case "contractspartlist" : contractspartlist = vl.ToUpper

                    Case "complaintvkorglist" : complaintvkorglist = vl.ToUpper
                    Case "complaintvtweglist" : complaintvtweglist = vl.ToUpper
                    Case "complaintspartlist" : complaintspartlist = vl.ToUpper
                    Case "complaintqmartlist" : complaintqmartlist = vl.ToUpper
                    ' complaintmaxage and notificationmaxage keep their case and are not parsed as
                    ' numbers.
                    Case "complaintmaxage" : complaintmaxage = vl

                    Case "notificationvkorglist" : notificationvkorglist = vl.ToUpper
                    Case "notificationvtweglist" : notificationvtweglist = vl.ToUpper
                    Case "notificationspartlist" : notificationspartlist = vl.ToUpper
                    Case "notificationqmartlist" : notificationqmartlist = vl.ToUpper
                    Case "notificationmaxage" : notificationmaxage = vl

                    Case "uservkorglist" : uservkorglist = vl.ToUpper
                    Case "uservtweglist" : uservtweglist = vl.ToUpper
                    Case "userspartlist" : userspartlist = vl.ToUpper

                    Case "maststlanlist" : maststlanlist = vl.ToUpper
                    Case "eqststlanlist" : eqststlanlist = vl.ToUpper

                    Case "openitembukrslist" : openitembukrslist = vl.ToUpper
                    Case "openitemumskzlist" : openitemumskzlist = vl.ToUpper

                    ' Both flags start False in setdefaults, so only a "yes" line turns them on.
                    Case "no_contact_selection" : no_contact_selection = boolean_input(vl)
                    Case "reportcurrentcustomer" : reportcurrentcustomer = boolean_input(vl)

                    ' All user and personnel selection flags start False and become True only for
                    ' "yes".
                    Case "userselection_visits" : userselection_visits = boolean_input(vl)
                    Case "userselection_allvisits" : userselection_allvisits = boolean_input(vl)
                    Case "userselection_inquiries" : userselection_inquiries = boolean_input(vl)
                    Case "pernrselection_inquiries" : pernrselection_inquiries = boolean_input(vl)
                    Case "userselection_offers" : userselection_offers = boolean_input(vl)
                    Case "pernrselection_offers" : pernrselection_offers = boolean_input(vl)
                    Case "userselection_orders" : userselection_orders = boolean_input(vl)

                    ' customer_hierarchy is upper-cased. customer_hierarchy_sub is a yes/no flag
                    ' read through boolean_input.
                    Case "customer_hierarchy" : customer_hierarchy = vl.ToUpper
                    Case "customer_hierarchy_sub" : customer_hierarchy_sub = boolean_input(vl)

                    ' customersearch_selcount_default starts as "100" from setdefaults, and the
                    ' other search defaults start empty. All of them are upper-cased when read.
                    Case "customersearch_selcount_default" : customersearch_selcount_default = vl.ToUpper
                    Case "customersearch_country_default" : customersearch_country_default = vl.ToUpper
                    Case "customersearch_braco_default" : customersearch_braco_default = vl.ToUpper
                    Case "customersearch_loevm_default" : customersearch_loevm_default = vl.ToUpper
                    Case "customersearch_lifsd_default" : customersearch_lifsd_default = vl.ToUpper
                    Case "materialsearch_inquiry_default" : materialsearch_inquiry_default = vl.ToUpper
                    ' demo_default_kunnr is upper-cased on read.
                    Case "demo_default_kunnr" : demo_default_kunnr = vl.ToUpper

                    ' The expense values start empty in setdefaults and are upper-cased here.
                    Case "expenses_morei" : expenses_morei = vl.ToUpper
                    Case "expenses_schem" : expenses_schem = vl.ToUpper
                    Case "expenses_tabkostl" : expenses_tabkostl = vl.ToUpper

                    Case "service_werks"
                        service_werks = vl.ToUpper
                        ' This is order-dependent: service_werkslist is filled from
                        ' service_werks only if it is still empty at this point. save writes
                        ' service_werks before service_werkslist, so an explicit list on the
                        ' following line replaces the copy. In a hand-edited file, a list line
                        ' placed earlier is kept.
                        If service_werkslist = "" Then service_werkslist = service_werks
                    ' A service_werkslist line always overwrites the list, whether or not
                    ' service_werks was read before it. Example: "service_werks 1000" followed by
                    ' "service_werkslist 1000,1100" ends with the list "1000,1100".
                    Case "service_werkslist" : service_werkslist = vl.ToUpper

                    ' The remaining service values are upper-cased, except service_refreshtime,
                    ' which is kept as text and not parsed.
                    Case "service_verwe" : service_verwe = vl.ToUpper
                    Case "service_auartlist" : service_auartlist = vl.ToUpper
                    Case "service_auartlist2" : service_auartlist2 = vl.ToUpper
                    Case "service_auartevent" : service_auartevent = vl.ToUpper
                    Case "service_auartlistconf" : service_auartlistconf = vl.ToUpper
                    Case "service_auartlistrefurb" : service_auartlistrefurb = vl.ToUpper
                    Case "service_refreshtime" : service_refreshtime = vl
                    Case "service_lstarlist" : service_lstarlist = vl.ToUpper
                    Case "service_bemottravel" : service_bemottravel = vl.ToUpper
                    Case "service_lstarlistetc" : service_lstarlistetc = vl.ToUpper
                    Case "service_lstarselect" : service_lstarselect = vl.ToUpper
                    Case "service_lstartravel" : service_lstartravel = vl.ToUpper
                    Case "service_lstarholiday" : service_lstarholiday = vl.ToUpper
                    Case "service_lstartravellist" : service_lstartravellist = vl.ToUpper
                    Case "service_lstargroupabs" : service_lstargroupabs = vl.ToUpper
                    Case "service_spartspareparts" : service_spartspareparts = vl.ToUpper
                    Case "service_auartspareparts" : service_auartspareparts = vl.ToUpper
                    Case "service_deliveryplant" : service_deliveryplant = vl.ToUpper
                    Case "service_carplant" : service_carplant = vl.ToUpper
                    Case "service_lgortcentral" : service_lgortcentral = vl.ToUpper
                    Case "service_carlgort" : service_carlgort = vl.ToUpper
                    Case "service_auartconsi" : service_auartconsi = vl.ToUpper
                    Case "service_blartconsi" : service_blartconsi = vl.ToUpper
                    Case "service_bwartres" : service_bwartres = vl.ToUpper
                    Case "service_bwartord" : service_bwartord = vl.ToUpper
                    Case "service_bwartcar" : service_bwartcar = vl.ToUpper
                    Case "service_bwartcar1" : service_bwartcar1 = vl.ToUpper
                    Case "service_bwartcar2" : service_bwartcar2 = vl.ToUpper
                    Case "service_bwartlist" : service_bwartlist = vl.ToUpper
                    Case "service_bwartpdf" : service_bwartpdf = vl.ToUpper
                    Case "service_sysstatlist" : service_sysstatlist = vl.ToUpper

                    ' service_appstat_sto starts as "STOR" from setdefaults, and the other status
                    ' values start empty. config_to_dictionary joins every status except sto into
                    ' one list.
                    Case "service_appstat_new" : service_appstat_new = vl.ToUpper
                    Case "service_appstat_sto" : service_appstat_sto = vl.ToUpper
                    Case "service_appstat_acc" : service_appstat_acc = vl.ToUpper
                    Case "service_appstat_wrk" : service_appstat_wrk = vl.ToUpper
                    Case "service_appstat_cls" : service_appstat_cls = vl.ToUpper
                    Case "service_appstat_rev" : service_appstat_rev = vl.ToUpper
                    Case "service_appstat_res" : service_appstat_res = vl.ToUpper
                    Case "service_statlanguage" : service_statlanguage = vl.ToUpper
                    Case "service_statlongtext" : service_statlongtext = vl.ToUpper
                    ' Email addresses keep their case.
                    Case "service_emailaddress" : service_emailaddress = vl
                    Case "service_neworder_emailaddress" : service_neworder_emailaddress = vl
                    ' setdefaults starts service_contacts_ag as True and service_contacts_we as
                    ' False.
                    Case "service_contacts_ag" : service_contacts_ag = boolean_input(vl)
                    Case "service_contacts_we" : service_contacts_we = boolean_input(vl)

                    Case "trace_scripting" : trace_scripting = boolean_input(vl)


                End Select

            End If
        Next

        ' company.ini
        Dim companypath As String = ic.Session().RootPath & "\config\company.ini"

        ' ReadAllLines throws if company.ini is missing. Lines here are not trimmed and "//"
        ' has no special meaning. A line with a leading space gives i = 0 and is skipped. Only
        ' these eight fields are read. The other company fields cleared in reset_data, such as
        ' ansprechpartner and telefon2, are neither read nor written.
        For Each line As String In IO.File.ReadAllLines(companypath)
            ' company.ini lines are not trimmed, but a tab-indented line still has i > 0, and Trim
            ' on kw removes the tab, so it is read.
            Dim i As Integer = line.IndexOf(" ")

            ' Unlike the main file, a company line saved with an empty value keeps its trailing
            ' space, because the line is not trimmed. Example: "firmenname " gives i = 10, kw
            ' "firmenname" and vl "", so an empty value survives save and reload.
            If i > 0 Then
                Dim kw As String = line.Substring(0, i).Trim.ToLower
                ' vl keeps inner spaces, so a value such as "Main Road 5" is read whole.
                Dim vl As String = line.Substring(i + 1).Trim

                ' As in the main file, a keyword that appears twice is applied each time, and its
                ' last line wins.
                Select Case kw

                    Case "firmenname" : firmenname = vl
                    Case "strasse" : strasse = vl
                    Case "postleitzahl" : postleitzahl = vl
                    Case "ort" : ort = vl
                    Case "land" : land = vl
                    Case "telefon1" : telefon1 = vl
                    Case "fax1" : fax1 = vl
                    Case "internet" : internet = vl

                End Select

            End If
        Next

    End Sub

    ''' <summary>
    ''' Non-empty values here apply whenever the file has no usable line for a key, including
    ''' keys saved with an empty value. Runs after reset_data in load.
    ''' </summary>
    Public Sub setdefaults()

        ' setdefaults sets no company field, no connection field and none of the default-line
        ' fields such as bukrs_default, so those stay empty unless the file sets them.
        smtp_host = ""
        ' This 25 is what load leaves in place: reset_data sets 21 first, and setdefaults runs
        ' after it.
        smtp_port = 25
        ' smtp_sender_name gets its non-empty default here. The file keyword that overrides it is
        ' smtp_name.
        smtp_sender_name = "CIS mobile support team"
        smtp_sender_email = "office@cis-support.example"
        smtp_password = ""
        smtp_username = ""
        smtp_ssl_enabled = False

        viss001_default = ""
        viss001material_default = ""
        auartva01_default = "TA"
        ' The partner role defaults are already upper case, which matches the upper-casing load
        ' applies to file values for these keys.
        parvw_ve_default = "VE"
        parvw_zm_default = "ZM"
        relationships_default = ""
        ' The value is the string "18", not a number. The comment line save writes for this key
        ' names 18 as the standard.
        matnrzeropad_default = "18"
        ' The desktop and mobile limits default to "1000" and "100". config_to_dictionary
        ' publishes one of them under a single key, depending on the device.
        maxdisplay_default = "1000"
        maxdisplaymobile_default = "100"
        ' Inquiry, offer and order share one object type default, and visit has its own. The
        ' maxcount values default to empty.
        archive_objtype_inquiry_default = "VBAK"
        archive_objtype_offer_default = "VBAK"
        archive_objtype_order_default = "VBAK"
        archive_objtype_visit_default = "VBKA"
        archive_maxcount_inquiry_default = ""
        archive_maxcount_offer_default = ""
        archive_maxcount_order_default = ""
        archive_maxcount_visit_default = ""

        ' reset_data also sets restriction_mycustomers to False, but this later assignment is the
        ' one that counts.
        restriction_mycustomers = False

        ' tickets_accept_addon ends True when the file has no line for it. tickets_deactivated is
        ' set to False further down.
        tickets_accept_addon = True

        ' All 17 tab flags default to True, so with no tab lines in the file build_tab_visibility
        ' gives seventeen "1" characters.
        tab_suche = True
        tab_monitor = True
        tab_calendar = True
        tab_visits = True
        tab_inquiries = True
        tab_offers = True
        tab_orders = True
        tab_material = True
        tab_spesen = True
        tab_serviceorder = True
        tab_absence = True
        tab_matres = True
        tab_servicelist = True
        tab_faktura = True
        tab_campaigns = True
        tab_reports = True
        tab_drucker = True

        ' The three statistics flags default on. The years and factor defaults are stored as text.
        snnn_sales = True
        snnn_orderentry = True
        snnn_ordercount = True
        snnn_years = "5"
        snnn_factor = "1000"

        ' The campaign defaults are upper-case strings, matching what load produces for file
        ' values under the same keys. campaigns itself gets no default and stays as reset_data
        ' left it.
        campaigns_charstatus = "CIS_KAMP_STATUS"
        campaigns_longtext = "LONGTEXT"
        campaigns_textid = "ZZCA"
        campaigns_language = "D"

        ' reset_data does not clear any of the list fields, so these empty assignments are what
        ' clear them before each read.
        customervkorglist = ""
        customervtweglist = ""
        customerspartlist = ""

        visitvkorglist = ""
        visitvtweglist = ""
        visitspartlist = ""

        inquiryvkorglist = ""
        inquiryvtweglist = ""
        inquiryspartlist = ""
        inquiryauartlist = ""

        offervkorglist = ""
        offervtweglist = ""
        offerspartlist = ""
        offerauartlist = ""

        ordervkorglist = ""
        ordervtweglist = ""
        orderspartlist = ""
        orderauartlist = ""

        salesvkorglist = ""
        salesvtweglist = ""
        salesspartlist = ""

        contractvkorglist = ""
        contractvtweglist = ""
        contractspartlist = ""

        complaintvkorglist = ""
        complaintvtweglist = ""
        complaintspartlist = ""
        complaintqmartlist = ""
        complaintmaxage = ""

        notificationvkorglist = ""
        notificationvtweglist = ""
        notificationspartlist = ""
        notificationqmartlist = ""
        notificationmaxage = ""

        uservkorglist = ""
        uservtweglist = ""
        userspartlist = ""

        openitembukrslist = ""
        openitemumskzlist = ""

        maststlanlist = ""
        eqststlanlist = ""

        expenses_morei = ""
        expenses_schem = ""
        expenses_tabkostl = ""

        ' service_werks and service_werkslist must both be empty before the file is read, because
        ' load copies service_werks into the list only when the list is still empty at that point.
        service_werks = ""
        service_werkslist = ""
        service_verwe = ""
        service_auartlist = ""
        service_auartlist2 = ""
        service_auartevent = ""
        service_auartlistconf = ""
        service_auartlistrefurb = ""
        service_refreshtime = ""
        service_lstarlist = ""
        service_bemottravel = ""
        service_lstarlistetc = ""
        service_lstarselect = ""
        service_lstartravel = ""
        service_lstarholiday = ""
        service_lstartravellist = ""
        service_lstargroupabs = ""
        service_spartspareparts = ""
        service_auartspareparts = ""
        service_deliveryplant = ""
        service_carplant = ""
        service_lgortcentral = ""
        service_carlgort = ""
        service_auartconsi = ""
        service_blartconsi = ""
        service_bwartres = ""
        service_bwartord = ""
        service_bwartcar = ""
        service_bwartcar1 = ""
        service_bwartcar2 = ""
        service_bwartlist = ""
        service_bwartpdf = ""
        service_sysstatlist = ""

        ' Among the status values, only service_appstat_sto has a non-empty default. It is
        ' published separately and is not joined into service_appstatlist.
        service_appstat_sto = "STOR"
        service_appstat_new = ""
        service_appstat_acc = ""
        service_appstat_wrk = ""
        service_appstat_cls = ""
        service_appstat_rev = ""
        service_appstat_res = ""

        service_statlanguage = ""
        service_statlongtext = ""
        service_emailaddress = ""
        service_neworder_emailaddress = ""
        service_contacts_ag = True
        service_contacts_we = False

        ' Every flag from here to the end of the method defaults to False, so each one is turned
        ' on only by an explicit "yes" line.
        no_contact_selection = False

        reportcurrentcustomer = False

        userselection_visits = False
        userselection_allvisits = False
        userselection_inquiries = False
        pernrselection_inquiries = False
        userselection_offers = False
        pernrselection_offers = False
        userselection_orders = False

        ' Only the selection count has a non-empty default. The search filters start empty.
        customersearch_selcount_default = "100"
        customersearch_country_default = ""
        customersearch_braco_default = ""
        customersearch_loevm_default = ""
        customersearch_lifsd_default = ""
        materialsearch_inquiry_default = ""

        tickets_deactivated = False

    End Sub

    ''' <summary>
    ''' Runs before setdefaults in load, so fields set in both methods end with the setdefaults
    ''' value. Clearing logo and logosrc here drops a pending upload whenever load runs.
    ''' </summary>
    Public Sub reset_data()

        ' set some default values
        bukrs_default = ""
        ' Default-line fields that only this method sets, such as maber_default, vkorg_default or
        ' hci_default, end empty whenever the file has no usable line for them.
        maber_default = ""
        vtweg_default = ""
        vkorg_default = ""
        spart_default = ""
        qmart_default = ""
        iwart_default = ""
        kkber_default = ""
        hci_default = ""
        reportcond_default = ""
        contact_ktaar_default = ""
        contact_class_default = ""
        contact_klart_default = ""
        persons_default = ""
        persons_class_default = ""
        persons_klart_default = ""
        persons_partnertype_default = ""
        persons_partnergroup_default = ""

        ' From viss001_default to archive_maxcount_visit_default, several fields are also set in
        ' setdefaults, which overrides them. auartva01list_default, auartva01list2_default,
        ' auartva11list_default and auartva21list_default are set only here.
        viss001_default = ""
        viss001material_default = ""
        auartva01_default = ""
        auartva01list_default = ""
        auartva01list2_default = ""
        auartva11list_default = ""
        auartva21list_default = ""
        parvw_ve_default = ""
        parvw_zm_default = ""
        relationships_default = ""
        matnrzeropad_default = ""
        maxdisplay_default = ""
        maxdisplaymobile_default = ""
        archive_objtype_offer_default = ""
        archive_objtype_inquiry_default = ""
        archive_objtype_order_default = ""
        archive_objtype_visit_default = ""
        archive_maxcount_inquiry_default = ""
        archive_maxcount_offer_default = ""
        archive_maxcount_order_default = ""
        archive_maxcount_visit_default = ""

        ' Clearing the connection fields means a missing line leaves them empty. save then writes
        ' the empty sapconnectpassword with the ENCRYPTED prefix and the Encrypt result of the
        ' empty string.
        sapconnect = ""
        sapconnectclient = ""
        sapconnectuser = ""
        sapconnectpassword = ""

        ' company master data
        firmenname = ""
        strasse = ""
        postleitzahl = ""
        ort = ""
        land = ""
        telefon1 = ""
        fax1 = ""
        internet = ""
        ' ansprechpartner, sonstiges, telefon2, mobil, fax2 and email are cleared on every load,
        ' and config_to_dictionary does not publish them.
        ansprechpartner = ""
        sonstiges = ""
        telefon2 = ""
        mobil = ""
        fax2 = ""
        email = ""

        ' process_upload and process_upload2 pass ufilename and ufilename2 to ic.UploadedFile.
        ' Clearing them here means a reload forgets which upload was chosen.
        ufilename = ""
        logo = ""
        logosrc = ""
        ufilename2 = ""
        logonbild = ""
        logonbildsrc = ""

        ' email notifications
        smtp_host = ""
        smtp_password = ""
        smtp_port = 21
        smtp_sender_email = ""
        smtp_username = ""
        smtp_sender_name = ""

        ' setdefaults sets restriction_mycustomers again, to the same False.
        restriction_mycustomers = False

        ' campaigns is cleared only here and gets no default, so it stays empty when the file has
        ' no campaigns line.
        campaigns = ""
        campaigns_charstatus = ""
        campaigns_longtext = ""
        campaigns_textid = ""
        campaigns_language = ""
        campaigns_mycustomers = False

        leads_inquirytype = ""
        leads_partnerroles = ""
        leads_receiverrole = ""
        leads_senderrole = ""
        leads_statusprofile = ""

        search_country = ""
        search_attributes = ""
        search_precondition = ""

        ' setdefaults sets these search defaults again, and the selection count becomes "100"
        ' there.
        customersearch_selcount_default = ""
        customersearch_country_default = ""
        customersearch_braco_default = ""
        customersearch_lifsd_default = ""
        customersearch_loevm_default = ""
        materialsearch_inquiry_default = ""

    End Sub


    ''' <summary>
    ''' Ticket settings live in their own file under config/tickets; the folder is created if
    ''' absent and the file is rewritten completely. Flags are written as "yes"/"no", matching
    ''' the main config format.
    ''' </summary>
    Public Sub save_ticketsettings()
        ' This local configpath hides the class field of the same name, so writing ticket settings
        ' never changes the path that load and save use. Windows file APIs accept the forward
        ' slashes.
        Dim configpath As String = ic.Session().RootPath & "/config/tickets/ticketsettings.ini"
        ' CreateDirectory also creates missing parent folders and does nothing when the folder
        ' already exists, so the Exists check only skips a call that would have no effect.
        If IO.Directory.Exists(ic.Session().RootPath & "/config/tickets") = False Then
            IO.Directory.CreateDirectory(ic.Session().RootPath & "/config/tickets")
        End If


        Dim content As String = ""
        ' Each setting is one "key value" line, and these key names are separate from the keys in
        ' the main config file.
        content &= "validindays " & tickets_validindays.ToString & vbNewLine
        If tickets_onlynewestvalid = True Then
            content &= "onlynewestvalid yes" & vbNewLine
        Else
            content &= "onlynewestvalid no" & vbNewLine
        End If
        ' Limits reported here: maxlength must not be below minlength and must not exceed 200.
        If tickets_generate_maxlength < tickets_generate_minlength Then
            ic.ErrorMessage("ERROR_TICKET_MINMAX")
        End If
        If tickets_generate_maxlength > 200 Then
            ic.ErrorMessage("ERROR_TICKET_MAX")
        End If
        content &= "minlength " & tickets_generate_minlength.ToString & vbNewLine
        content &= "maxlength " & tickets_generate_maxlength.ToString & vbNewLine
        If tickets_generate_usedigits = True Then
            content &= "usedigits yes" & vbNewLine
        Else
            content &= "usedigits no" & vbNewLine
        End If
        If tickets_generate_usecapital = True Then
            content &= "usecapital yes" & vbNewLine
        Else
            content &= "usecapital no" & vbNewLine
        End If


        ' WriteAllText creates or overwrites the file, so no line from the previous version
        ' survives.
        IO.File.WriteAllText(configpath, content)

    End Sub

    ''' <summary>
    ''' Steps run in this order: ticket settings, group config, image copies, company.ini, then
    ''' reload. An exception stops the later steps and leaves the earlier files already
    ''' replaced.
    ''' </summary>
    Public Sub save()

        save_ticketsettings()


        ' The file is built in memory as one string and written once. A failure while building
        ' leaves the old config file untouched.
        Dim content As String = ""
        ' Each default line has the form "default KEY value", and load keeps only the first
        ' whitespace-separated token of the value.
        content &= "default BUKRS " & bukrs_default & vbNewLine
        content &= "default MABER " & maber_default & vbNewLine
        content &= "default VKORG " & vkorg_default & vbNewLine
        content &= "default VTWEG " & vtweg_default & vbNewLine
        content &= "default KKBER " & kkber_default & vbNewLine
        content &= "default SPART " & spart_default & vbNewLine
        ' QMART and IWART are written further down. The position of a default line does not
        ' matter, because load assigns each key on its own.
        content &= "default HCI " & hci_default & vbNewLine
        content &= vbNewLine
        content &= vbNewLine
        ' load skips lines that start with "//", so these descriptive lines can be changed freely
        ' without affecting any value.
        content &= "// List of  visit types that can be created " & vbNewLine
        content &= "// For each visit type the text types TIDxxxx and class attributes CLSxxxx" & vbNewLine
        ' contact_ktaar_default is written in its stored form, with entries joined by "," and
        ' parts by "|", as validate_contact_ktaar_default_ext produces it.
        content &= "default CONTACT.KTAAR " & contact_ktaar_default & vbNewLine
        content &= "// Contact class and class type " & vbNewLine
        content &= "default CONTACT.CLASS " & contact_class_default & vbNewLine
        content &= "default CONTACT.KTART " & contact_klart_default & vbNewLine
        content &= "// Contact persons: text types TIDxxxx and class attributes CLSxxxx" & vbNewLine
        ' The double space is harmless, because load splits default lines on any run of
        ' whitespace.
        content &= "default  PERSONS.IDS " & persons_default & vbNewLine
        content &= "// Persons class and class type " & vbNewLine
        ' These four persons keys are read back under exactly the names written here.
        content &= "default PERSONS.CLASS " & persons_class_default & vbNewLine
        content &= "default PERSONS.KTART " & persons_klart_default & vbNewLine
        content &= "default PERSONS.PARTNERTYPE " & persons_partnertype_default & vbNewLine
        content &= "default PERSONS.PARTNERGROUP " & persons_partnergroup_default & vbNewLine


        content &= vbNewLine
        content &= "// Own VIS Informationstructure for S001" & vbNewLine
        content &= "default VISS001 " & viss001_default & vbNewLine

        content &= vbNewLine
        content &= "// Own table for S001 with material number" & vbNewLine
        content &= "default VISS001MATERIAL " & viss001material_default & vbNewLine

        content &= vbNewLine
        content &= "// Order type for availability check" & vbNewLine
        content &= "default AUARTVA01 " & auartva01_default & vbNewLine

        content &= vbNewLine
        content &= "// Order types for inquiry creation" & vbNewLine
        content &= "default AUARTVA11LIST " & auartva11list_default & vbNewLine

        content &= vbNewLine
        content &= "// Order types for inquiry change" & vbNewLine
        content &= "default AUARTVA12LIST " & auartva12list_default & vbNewLine

        content &= vbNewLine
        content &= "// Order types for offer creation" & vbNewLine
        content &= "default AUARTVA21LIST " & auartva21list_default & vbNewLine

        content &= vbNewLine
        content &= "// Order types for offer change" & vbNewLine
        content &= "default AUARTVA22LIST " & auartva22list_default & vbNewLine

        content &= vbNewLine
        content &= "// Partner role for customer assignment, standard VE" & vbNewLine
        content &= "default PARVW_VE " & parvw_ve_default & vbNewLine

        content &= vbNewLine
        content &= "// Partner role for contacts, standard ZM" & vbNewLine
        content &= "default PARVW_ZM " & parvw_zm_default & vbNewLine

        content &= vbNewLine
        content &= "// Customer relationships" & vbNewLine
        content &= "default RELATIONSHIPS " & relationships_default & vbNewLine

        content &= vbNewLine
        content &= "// Order types for order creation" & vbNewLine
        content &= "default AUARTVA01LIST " & auartva01list_default & vbNewLine

        content &= vbNewLine
        content &= "// Order types for order change" & vbNewLine
        content &= "default AUARTVA02LIST " & auartva02list_default & vbNewLine

        content &= vbNewLine
        content &= "// Order types based on offer" & vbNewLine
        content &= "default AUARTVA01LIST2 " & auartva01list2_default & vbNewLine

        content &= vbNewLine
        content &= "// Notification type QM01" & vbNewLine
        content &= "default QMART " & qmart_default & vbNewLine

        content &= vbNewLine
        content &= "// Notification type IW51" & vbNewLine
        content &= "default IWART " & iwart_default & vbNewLine

        content &= vbNewLine
        content &= "// Archive object type inquiry" & vbNewLine
        content &= "default ARCHIVE_OBJTYPE_INQUIRY " & archive_objtype_inquiry_default & vbNewLine

        content &= vbNewLine
        content &= "// Archive object type offer" & vbNewLine
        content &= "default ARCHIVE_OBJTYPE_OFFER " & archive_objtype_offer_default & vbNewLine

        content &= vbNewLine
        content &= "// Archive object type order" & vbNewLine
        content &= "default ARCHIVE_OBJTYPE_ORDER " & archive_objtype_order_default & vbNewLine

        content &= vbNewLine
        content &= "// Archive object type visit" & vbNewLine
        content &= "default ARCHIVE_OBJTYPE_VISIT " & archive_objtype_visit_default & vbNewLine

        content &= vbNewLine
        content &= "// Archive maxcount inquiry" & vbNewLine
        content &= "default ARCHIVE_MAXCOUNT_INQUIRY " & archive_maxcount_inquiry_default & vbNewLine

        content &= vbNewLine
        content &= "// Archive maxcount offer" & vbNewLine
        content &= "default ARCHIVE_MAXCOUNT_OFFER " & archive_maxcount_offer_default & vbNewLine

        content &= vbNewLine
        content &= "// Archive maxcount  order" & vbNewLine
        content &= "default ARCHIVE_MAXCOUNT_ORDER " & archive_maxcount_order_default & vbNewLine

        content &= vbNewLine
        content &= "// Archive maxcount visit" & vbNewLine
        content &= "default ARCHIVE_MAXCOUNT_VISIT " & archive_maxcount_visit_default & vbNewLine


        content &= vbNewLine
        content &= "// Leading 0 for material number until length x, standard 18" & vbNewLine
        ' MATNRZEROPAD and the two display limits are written as the text held in memory, with no
        ' numeric check.
        content &= "default MATNRZEROPAD " & matnrzeropad_default & vbNewLine

        content &= vbNewLine
        content &= "// Maximum customers initally displayed, empty or 0 = no limit" & vbNewLine
        content &= "default MAXDISPLAY " & maxdisplay_default & vbNewLine

        content &= vbNewLine
        content &= "// Maximum customers initally displayed, mobile devices, empty or 0 = no limit" & vbNewLine
        content &= "default MAXDISPLAYMOBILE " & maxdisplaymobile_default & vbNewLine

        content &= vbNewLine
        content &= "// SAP Report used to read prices conditions, with parameter names for kunnr, vkorg, vtweg" & vbNewLine
        ' Written without the "default" prefix and in upper case. load lower-cases the
        ' keyword, so the value lands in reportcond_default. Values on keyword lines keep
        ' everything after the first space, so they may contain spaces.
        content &= "REPORTCOND " & reportcond_default & vbNewLine


        content &= vbNewLine & vbNewLine
        content &= "// connection to SAP system" & vbNewLine
        ' The upper-case keywords are matched on load after lower-casing, like REPORTCOND.
        content &= "SAPCONNECT " & sapconnect & vbNewLine
        ' The client and user are written in plain text. Only the secret lines carry the ENCRYPTED
        ' prefix.
        content &= "SAPCONNECTCLIENT " & sapconnectclient & vbNewLine
        content &= "SAPCONNECTUSER " & sapconnectuser & vbNewLine
        ' p itself keeps the value assigned here, because PadRight returns a new string. Each
        ' Encrypt call below therefore gets the same padded key that load passes to Decrypt.
        Dim p As String = "s10"
        ' Every secret is written with the ENCRYPTED prefix, also when it is empty or was read
        ' as plain text. The key must match the one load builds.
        content &= "SAPCONNECTPASSWORD ENCRYPTED" & Encrypt(sapconnectpassword, p.PadRight(8, "X")) & vbNewLine


        content &= vbNewLine & vbNewLine
        content &= "// Usergroups (e.g. administrators admin1, admin2, admin3)" & vbNewLine
        ' No line break follows the value; the next block starts with one, which ends this
        ' line.
        content &= "administrators "
        ' With an empty administrators value the line is just "administrators" followed by line
        ' breaks. load trims it, finds no space and leaves administrators at its previous value.
        content &= administrators


        content &= vbNewLine & vbNewLine
        content &= "// SMTP configuration" & vbNewLine
        content &= "smtp_host " & smtp_host & vbNewLine
        ' smtp_port is written as a decimal number, which Integer.Parse in load reads back.
        content &= "smtp_port " & smtp_port.ToString & vbNewLine
        content &= "smtp_username " & smtp_username & vbNewLine
        ' Encrypted the same way as the connection password, so the plain smtp_password never
        ' reaches the file.
        content &= "smtp_password ENCRYPTED" & Encrypt(smtp_password, p.PadRight(8, "X")) & vbNewLine
        content &= "smtp_sender_email " & smtp_sender_email & vbNewLine
        content &= "smtp_name " & smtp_sender_name & vbNewLine
        ' boolean_output writes "yes" or "no", the form that boolean_input reads back.
        content &= "smtp_ssl_enabled " & boolean_output(smtp_ssl_enabled) & vbNewLine


        content &= vbNewLine & vbNewLine
        content &= "// Restrictions" & vbNewLine
        content &= "restriction_mycustomers " & boolean_output(restriction_mycustomers) & vbNewLine

        content &= vbNewLine & vbNewLine
        ' These two ticket flags live in the main file, separate from the settings
        ' save_ticketsettings writes.
        content &= "tickets_accept_addon " & boolean_output(tickets_accept_addon) & vbNewLine
        content &= "tickets_deactivated " & boolean_output(tickets_deactivated) & vbNewLine


        content &= vbNewLine & vbNewLine
        content &= "// Calendar Synchronisation" & vbNewLine
        ' calendar_sync_tool is written as held. load does not clear it before reading.
        content &= "calendar_sync_tool " & calendar_sync_tool & vbNewLine


        content &= vbNewLine & vbNewLine
        content &= "// Exchange Server configuration" & vbNewLine
        content &= "exchange_url " & exchange_url & vbNewLine
        content &= "exchange_username " & exchange_username & vbNewLine
        ' exchange_password and exchange_client_secret are both written with the prefix and the
        ' shared key.
        content &= "exchange_password ENCRYPTED" & Encrypt(exchange_password, p.PadRight(8, "X")) & vbNewLine
        content &= "exchange_impersonation " & boolean_output(exchange_impersonation) & vbNewLine
        content &= "exchange_send_email " & boolean_output(exchange_send_email) & vbNewLine
        content &= "exchange_365_service_url " & exchange_365_service_url & vbNewLine
        content &= "exchange_client_id " & exchange_client_id & vbNewLine
        content &= "exchange_tenant_id " & exchange_tenant_id & vbNewLine
        content &= "exchange_client_secret ENCRYPTED" & Encrypt(exchange_client_secret, p.PadRight(8, "X")) & vbNewLine


        content &= vbNewLine & vbNewLine
        content &= "// User Interface" & vbNewLine
        ' The seventeen tab lines are in a different order from build_tab_visibility. The file
        ' order does not matter, because load assigns each keyword by name.
        content &= "tab_suche " & boolean_output(tab_suche) & vbNewLine
        content &= "tab_monitor " & boolean_output(tab_monitor) & vbNewLine
        content &= "tab_calendar " & boolean_output(tab_calendar) & vbNewLine
        content &= "tab_visits " & boolean_output(tab_visits) & vbNewLine
        content &= "tab_inquiries " & boolean_output(tab_inquiries) & vbNewLine
        content &= "tab_offers " & boolean_output(tab_offers) & vbNewLine
        content &= "tab_orders " & boolean_output(tab_orders) & vbNewLine
        content &= "tab_material " & boolean_output(tab_material) & vbNewLine
        content &= "tab_spesen " & boolean_output(tab_spesen) & vbNewLine
        content &= "tab_serviceorder " & boolean_output(tab_serviceorder) & vbNewLine
        content &= "tab_absence " & boolean_output(tab_absence) & vbNewLine
        content &= "tab_matres " & boolean_output(tab_matres) & vbNewLine
        content &= "tab_servicelist " & boolean_output(tab_servicelist) & vbNewLine
        content &= "tab_faktura " & boolean_output(tab_faktura) & vbNewLine
        content &= "tab_campaigns " & boolean_output(tab_campaigns) & vbNewLine
        content &= "tab_reports " & boolean_output(tab_reports) & vbNewLine
        content &= "tab_drucker " & boolean_output(tab_drucker) & vbNewLine

        ' The layout lines follow the tab lines with no blank line between them. Their values keep
        ' their spaces on reload.
        content &= "layout_page_tiles " & layout_page_tiles & vbNewLine
        content &= "layout_page_customers " & layout_page_customers & vbNewLine
        content &= "layout_page_overview " & layout_page_overview & vbNewLine
        content &= "layout_page_product " & layout_page_product & vbNewLine
        content &= "layout_page_account " & layout_page_account & vbNewLine
        content &= "layout_page_pdf " & layout_page_pdf & vbNewLine
        content &= "layout_object_inquiry " & layout_object_inquiry & vbNewLine
        content &= "layout_object_inquiry_item " & layout_object_inquiry_item & vbNewLine
        content &= "layout_object_offer " & layout_object_offer & vbNewLine
        content &= "layout_object_offer_item " & layout_object_offer_item & vbNewLine
        content &= "layout_object_order " & layout_object_order & vbNewLine
        content &= "layout_object_order_item " & layout_object_order_item & vbNewLine
        content &= "layout_object_material " & layout_object_material & vbNewLine
        content &= "layout_object_equipment " & layout_object_equipment & vbNewLine
        content &= "layout_object_visit " & layout_object_visit & vbNewLine
        content &= "layout_object_customerinfo " & layout_object_customerinfo & vbNewLine
        content &= "layout_object_complaint " & layout_object_complaint & vbNewLine
        content &= "layout_object_contact " & layout_object_contact & vbNewLine
        content &= "layout_change_contact " & layout_change_contact & vbNewLine
        content &= "layout_object_equipmentorder " & layout_object_equipmentorder & vbNewLine


        content &= vbNewLine & vbNewLine
        content &= "// Sales statistics" & vbNewLine
        content &= "snnn_sales " & boolean_output(snnn_sales) & vbNewLine
        content &= "snnn_orderentry " & boolean_output(snnn_orderentry) & vbNewLine
        content &= "snnn_ordercount " & boolean_output(snnn_ordercount) & vbNewLine
        ' snnn_years and snnn_factor are written as text, so whatever the file held comes back
        ' unchanged.
        content &= "snnn_years " & snnn_years & vbNewLine
        content &= "snnn_factor " & snnn_factor & vbNewLine
        content &= "snnn_prodh " & snnn_prodh & vbNewLine

        content &= vbNewLine & vbNewLine
        content &= "// Multiple sales unit and company code selection" & vbNewLine
        ' The list values are written as held in memory, which is upper case after any load.
        content &= "customervkorglist " & customervkorglist & vbNewLine
        content &= "customervtweglist " & customervtweglist & vbNewLine
        content &= "customerspartlist " & customerspartlist & vbNewLine
        content &= "visitvkorglist " & visitvkorglist & vbNewLine
        content &= "visitvtweglist " & visitvtweglist & vbNewLine
        content &= "visitspartlist " & visitspartlist & vbNewLine
        content &= "inquiryvkorglist " & inquiryvkorglist & vbNewLine
        content &= "inquiryvtweglist " & inquiryvtweglist & vbNewLine
        content &= "inquiryspartlist " & inquiryspartlist & vbNewLine
        content &= "inquiryauartlist " & inquiryauartlist & vbNewLine
        content &= "offervkorglist " & offervkorglist & vbNewLine
        content &= "offervtweglist " & offervtweglist & vbNewLine
        content &= "offerspartlist " & offerspartlist & vbNewLine
        content &= "offerauartlist " & offerauartlist & vbNewLine
        content &= "ordervkorglist " & ordervkorglist & vbNewLine
        content &= "ordervtweglist " & ordervtweglist & vbNewLine
        content &= "orderspartlist " & orderspartlist & vbNewLine
        content &= "orderauartlist " & orderauartlist & vbNewLine
        content &= "salesvkorglist " & salesvkorglist & vbNewLine
        content &= "salesvtweglist " & salesvtweglist & vbNewLine
        content &= "salesspartlist " & salesspartlist & vbNewLine
        content &= "contractvkorglist " & contractvkorglist & vbNewLine
        content &= "contractvtweglist " & contractvtweglist & vbNewLine
        content &= "contractspartlist " & contractspartlist & vbNewLine
        content &= "complaintvkorglist " & complaintvkorglist & vbNewLine
        content &= "complaintvtweglist " & complaintvtweglist & vbNewLine
        content &= "complaintspartlist " & complaintspartlist & vbNewLine
        content &= "complaintqmartlist " & complaintqmartlist & vbNewLine
        content &= "complaintmaxage " & complaintmaxage & vbNewLine
        content &= "notificationvkorglist " & notificationvkorglist & vbNewLine
        content &= "notificationvtweglist " & notificationvtweglist & vbNewLine
        content &= "notificationspartlist " & notificationspartlist & vbNewLine
        content &= "notificationqmartlist " & notificationqmartlist & vbNewLine
        content &= "notificationmaxage " & notificationmaxage & vbNewLine
        content &= "uservkorglist " & uservkorglist & vbNewLine
        content &= "uservtweglist " & uservtweglist & vbNewLine
        content &= "userspartlist " & userspartlist & vbNewLine
        content &= "openitembukrslist " & openitembukrslist & vbNewLine
        content &= "openitemumskzlist " & openitemumskzlist & vbNewLine

        content &= vbNewLine & vbNewLine
        content &= "maststlanlist " & maststlanlist & vbNewLine
        content &= "eqststlanlist " & eqststlanlist & vbNewLine


        ' Blank lines are ignored on reload. Each one trims to an empty string, has no space and
        ' fails both parsers.
        content &= vbNewLine & vbNewLine


        content &= vbNewLine & vbNewLine
        content &= "// Expenses" & vbNewLine
        content &= "expenses_morei " & expenses_morei & vbNewLine
        content &= "expenses_schem " & expenses_schem & vbNewLine
        content &= "expenses_tabkostl " & expenses_tabkostl & vbNewLine


        content &= vbNewLine & vbNewLine


        content &= vbNewLine & vbNewLine
        content &= "// Service" & vbNewLine
        content &= "service_werks " & service_werks & vbNewLine
        ' Example: service_werks "1000" with an empty list writes "service_werkslist " with
        ' nothing after it. On reload that line is skipped, so the list becomes "1000" through the
        ' copy in load.
        content &= "service_werkslist " & service_werkslist & vbNewLine
        content &= "service_verwe " & service_verwe & vbNewLine
        content &= "service_auartlist " & service_auartlist & vbNewLine
        content &= "service_auartlist2 " & service_auartlist2 & vbNewLine
        content &= "service_sysstatlist " & service_sysstatlist & vbNewLine
        content &= "service_appstat_new " & service_appstat_new & vbNewLine
        content &= "service_appstat_acc " & service_appstat_acc & vbNewLine
        content &= "service_appstat_wrk " & service_appstat_wrk & vbNewLine
        content &= "service_appstat_cls " & service_appstat_cls & vbNewLine
        content &= "service_appstat_rev " & service_appstat_rev & vbNewLine
        content &= "service_appstat_res " & service_appstat_res & vbNewLine
        ' service_appstat_sto is written after the other statuses. Only the key matters on reload.
        content &= "service_appstat_sto " & service_appstat_sto & vbNewLine
        content &= "service_statlanguage " & service_statlanguage & vbNewLine
        content &= "service_statlongtext " & service_statlongtext & vbNewLine
        content &= "service_emailaddress " & service_emailaddress & vbNewLine
        content &= "service_neworder_emailaddress " & service_neworder_emailaddress & vbNewLine
        content &= "service_auartevent " & service_auartevent & vbNewLine
        content &= "service_auartlistconf " & service_auartlistconf & vbNewLine
        content &= "service_auartlistrefurb " & service_auartlistrefurb & vbNewLine
        content &= "service_refreshtime " & service_refreshtime & vbNewLine
        content &= "service_lstarlist " & service_lstarlist & vbNewLine
        content &= "service_bemottravel " & service_bemottravel & vbNewLine
        content &= "service_lstarlistetc " & service_lstarlistetc & vbNewLine
        content &= "service_lstarselect " & service_lstarselect & vbNewLine
        content &= "service_lstartravel " & service_lstartravel & vbNewLine
        content &= "service_lstarholiday " & service_lstarholiday & vbNewLine
        content &= "service_lstartravellist " & service_lstartravellist & vbNewLine
        content &= "service_lstargroupabs " & service_lstargroupabs & vbNewLine
        content &= "service_spartspareparts " & service_spartspareparts & vbNewLine
        content &= "service_auartspareparts " & service_auartspareparts & vbNewLine
        content &= "service_deliveryplant " & service_deliveryplant & vbNewLine
        content &= "service_carplant " & service_carplant & vbNewLine
        content &= "service_lgortcentral " & service_lgortcentral & vbNewLine
        content &= "service_carlgort " & service_carlgort & vbNewLine
        content &= "service_auartconsi " & service_auartconsi & vbNewLine
        content &= "service_blartconsi " & service_blartconsi & vbNewLine
        content &= "service_bwartres " & service_bwartres & vbNewLine
        content &= "service_bwartord " & service_bwartord & vbNewLine
        content &= "service_bwartcar " & service_bwartcar & vbNewLine
        content &= "service_bwartcar1 " & service_bwartcar1 & vbNewLine
        content &= "service_bwartcar2 " & service_bwartcar2 & vbNewLine
        content &= "service_bwartlist " & service_bwartlist & vbNewLine
        content &= "service_bwartpdf " & service_bwartpdf & vbNewLine
        ' The two service contact flags are written as yes/no and read back through boolean_input.
        content &= "service_contacts_ag " & boolean_output(service_contacts_ag) & vbNewLine
        content &= "service_contacts_we " & boolean_output(service_contacts_we) & vbNewLine

        content &= vbNewLine & vbNewLine

        content &= vbNewLine & vbNewLine
        content &= "// No contact selection in visit" & vbNewLine
        content &= "no_contact_selection " & boolean_output(no_contact_selection) & vbNewLine


        content &= vbNewLine & vbNewLine
        content &= "// Campaigns" & vbNewLine
        ' campaigns is written in the comma form that validate_campaigns_ext produces.
        content &= "campaigns " & campaigns & vbNewLine
        content &= "campaigns_charstatus " & campaigns_charstatus & vbNewLine
        content &= "campaigns_longtext " & campaigns_longtext & vbNewLine
        content &= "campaigns_textid " & campaigns_textid & vbNewLine
        content &= "campaigns_language " & campaigns_language & vbNewLine
        ' campaigns_mycustomers is written here as yes/no, but config_to_dictionary publishes it
        ' as True/False.
        content &= "campaigns_mycustomers " & boolean_output(campaigns_mycustomers) & vbNewLine

        content &= vbNewLine & vbNewLine
        content &= "// Leads" & vbNewLine
        content &= "leads_inquirytype " & leads_inquirytype & vbNewLine
        content &= "leads_partnerroles " & leads_partnerroles & vbNewLine
        content &= "leads_receiverrole " & leads_receiverrole & vbNewLine
        content &= "leads_senderrole " & leads_senderrole & vbNewLine
        content &= "leads_statusprofile " & leads_statusprofile & vbNewLine


        content &= vbNewLine & vbNewLine
        content &= "// Languages" & vbNewLine
        ' languages keeps its spaces on reload, because keyword lines keep everything after the
        ' first space.
        content &= "languages " & languages & vbNewLine


        content &= vbNewLine & vbNewLine
        content &= "// Country selections for customer search" & vbNewLine
        content &= "search_country " & search_country & vbNewLine


        content &= vbNewLine & vbNewLine
        content &= "// Classification attributes for customer search" & vbNewLine
        content &= "search_attributes " & search_attributes & vbNewLine


        content &= vbNewLine & vbNewLine
        content &= "// Preselection for customer search (fields from SDCUSTVIEW)" & vbNewLine
        content &= "search_precondition " & search_precondition & vbNewLine


        content &= vbNewLine
        content &= "// Defaults" & vbNewLine
        ' The customer search defaults are written under their full keyword names, which load
        ' matches after lower-casing.
        content &= "customersearch_selcount_default " & customersearch_selcount_default & vbNewLine
        content &= "customersearch_country_default " & customersearch_country_default & vbNewLine
        content &= "customersearch_braco_default " & customersearch_braco_default & vbNewLine
        content &= "customersearch_lifsd_default " & customersearch_lifsd_default & vbNewLine
        content &= "customersearch_loevm_default " & customersearch_loevm_default & vbNewLine
        content &= "materialsearch_inquiry_default " & materialsearch_inquiry_default & vbNewLine
        ' demo_default_kunnr is written as held. load does not clear it before reading.
        content &= "demo_default_kunnr " & demo_default_kunnr & vbNewLine

        content &= vbNewLine & vbNewLine
        content &= "// Specifies the type of customer hierarchy " & vbNewLine
        content &= "customer_hierarchy " & customer_hierarchy & vbNewLine

        ' This comment line follows the previous value directly, with no blank line, and load
        ' skips it either way.
        content &= "// Subisidaries only " & vbNewLine
        content &= "customer_hierarchy_sub " & boolean_output(customer_hierarchy_sub) & vbNewLine


        content &= vbNewLine & vbNewLine
        content &= "// Text ID of standard sap text on first tabh" & vbNewLine
        ' usertext_id is written as held, and load upper-cases it on the way back.
        content &= "usertext_id " & usertext_id & vbNewLine

        content &= vbNewLine
        content &= "// Reports: current customer only" & vbNewLine
        content &= "reportcurrentcustomer " & boolean_output(reportcurrentcustomer) & vbNewLine


        content &= vbNewLine
        content &= "// User selection" & vbNewLine
        content &= "userselection_visits " & boolean_output(userselection_visits) & vbNewLine
        content &= "userselection_allvisits " & boolean_output(userselection_allvisits) & vbNewLine
        content &= "userselection_inquiries " & boolean_output(userselection_inquiries) & vbNewLine
        content &= "pernrselection_inquiries " & boolean_output(pernrselection_inquiries) & vbNewLine
        content &= "userselection_offers " & boolean_output(userselection_offers) & vbNewLine
        content &= "pernrselection_offers " & boolean_output(pernrselection_offers) & vbNewLine
        content &= "userselection_orders " & boolean_output(userselection_orders) & vbNewLine


        content &= vbNewLine & vbNewLine
        content &= "// Trace " & vbNewLine
        ' trace_scripting is written as yes/no and read back through boolean_input.
        content &= "trace_scripting " & boolean_output(trace_scripting) & vbNewLine


        ' The whole file is replaced by the text built above. Lines this method does not emit,
        ' such as hand-written comments or keys it does not write, are gone after save. The
        ' path is the one build_configpath chose, so a user group without its own file writes
        ' to the shared config.ini.
        IO.File.WriteAllText(configpath, content)

        ' logosrc is a path relative to RootPath, as set by process_upload. The image always
        ' goes to the fixed names companylogo.png and logon.png and overwrites the previous
        ' file. After a reset, logosrc is empty and the existing file stays.
        If logosrc <> "" Then IO.File.Copy(ic.Session().RootPath & "\" & logosrc, ic.Session().RootPath & "\config\images\companylogo.png", True)
        ' This follows the same rule as the company logo, with the logon image going to logon.png.
        ' Both copies need the config\images folder to exist, because File.Copy does not create
        ' folders.
        If logonbildsrc <> "" Then IO.File.Copy(ic.Session().RootPath & "\" & logonbildsrc, ic.Session().RootPath & "\config\images\logon.png", True)

        ' dosave to files
        Dim companypath As String = ic.Session().RootPath & "\config\company.ini"
        ' File.Delete does not fail when the file is absent; WriteAllText below would replace
        ' the file anyway.
        IO.File.Delete(companypath)
        ' The company file is built the same way as the main file, with one "key value" line per
        ' field.
        Dim content2 As String = ""

        ' Only the eight fields that load reads are written. Values keep their inner spaces, and
        ' an empty value keeps its trailing space, which the company.ini parser reads back as
        ' empty.
        content2 &= "firmenname " & firmenname & vbNewLine
        content2 &= "strasse " & strasse & vbNewLine
        content2 &= "postleitzahl " & postleitzahl & vbNewLine
        content2 &= "ort " & ort & vbNewLine
        content2 &= "land " & land & vbNewLine
        content2 &= "telefon1 " & telefon1 & vbNewLine
        content2 &= "fax1 " & fax1 & vbNewLine
        content2 &= "internet " & internet & vbNewLine

        ' After this write save calls load, so memory holds what the parser makes of the
        ' files. Default values are cut at the first space, list fields are upper-cased, and
        ' empty fields fall back to their setdefaults values. reset_data also clears logo and
        ' logosrc.
        IO.File.WriteAllText(companypath, content2)

        ' now load 
        load()

        ' Info: config files saved
        ic.InfoMessage("INFO_CISCONFIG_SAVE_SUCCESS")

    End Sub

    ''' <summary>
    ''' Clears only the pending upload and its preview. companylogo.png is not removed, because
    ''' save copies only when logosrc is non-empty.
    ''' </summary>
    Public Sub cisconfig_reset_logo()
        ' Both fields are cleared because the preview uses logo and the copy in save tests
        ' logosrc. Clearing only one would leave them out of step.
        logo = ""
        logosrc = ""
    End Sub

    ''' <summary>
    ''' Same as cisconfig_reset_logo, for logon.png.
    ''' </summary>
    Public Sub cisconfig_reset_logonbild()
        ' Clears the preview and the source path together, so save leaves logon.png as it is.
        logonbild = ""
        logonbildsrc = ""
    End Sub


    ''' <summary>
    ''' logo holds an img tag for preview, with "../../../" prefixed to the returned path.
    ''' logosrc keeps the bare path relative to RootPath for the copy in save.
    ''' </summary>
    Public Sub process_upload()

        ' ufilename is passed to ic.UploadedFile, and the returned value is used unchanged for
        ' both the preview tag and the later copy.
        Dim filename As String = ic.UploadedFile(ufilename)

        logo = "<img src='../../../" & filename & "'>"
        ' logosrc must be a path relative to RootPath, because save joins it to RootPath with a
        ' backslash.
        logosrc = filename


    End Sub


    ''' <summary>
    ''' Same as process_upload, for the logon image that save copies to logon.png.
    ''' </summary>
    Public Sub process_upload2()

        ' ufilename2 plays the same role here that ufilename plays in process_upload.
        Dim filename As String = ic.UploadedFile(ufilename2)

        logonbild = "<img src='../../../" & filename & "'>"
        ' save copies from RootPath joined with this value to logon.png.
        logonbildsrc = filename

    End Sub


    ''' <summary>
    ''' Counterpart of boolean_input: "yes"/"no" is the only form load reads back correctly.
    ''' </summary>
    Public Function boolean_output(ByVal b As Boolean) As String
        ' The result is lower case. boolean_input lower-cases before comparing, so "YES" typed by
        ' hand also reads back as True.
        If b Then
            Return "yes"
        Else
            Return "no"
        End If
    End Function

    ''' <summary>
    ''' The 1/0 form is used only for the packed tab_visibility string.
    ''' </summary>
    Public Function boolean_output01(ByVal b As Boolean) As String
        ' In this class only build_tab_visibility uses this form.
        If b Then
            Return "1"
        Else
            Return "0"
        End If
    End Function

    ''' <summary>
    ''' Returns True only for "yes" in any letter case. "", "true", "1" and "y" all give False. The
    ''' values load passes in are never Nothing, because they come from Substring and Trim.
    ''' </summary>
    Public Function boolean_input(ByVal s As String) As Boolean
        If s.ToLower = "yes" Then Return True Else Return False
    End Function


    ''' <summary>
    ''' tab_visibility changes only when this method is called. load and save in this class do not
    ''' call it, so the string reflects the flags as they were at the last call.
    ''' </summary>
    Public Sub build_tab_visibility()
        ' One character per tab, in this fixed order, which differs from the declaration
        ' order; calendar is the 11th. Example: all tabs on except calendar gives
        ' "11111111110111111" (17 characters). Inserting a flag shifts every later position.
        tab_visibility = boolean_output01(tab_suche) & boolean_output01(tab_monitor) & boolean_output01(tab_visits) & boolean_output01(tab_inquiries) & boolean_output01(tab_offers) & boolean_output01(tab_orders) & boolean_output01(tab_material) & boolean_output01(tab_faktura) & boolean_output01(tab_reports) &
            boolean_output01(tab_drucker) & boolean_output01(tab_calendar) & boolean_output01(tab_spesen) & boolean_output01(tab_serviceorder) & boolean_output01(tab_absence) & boolean_output01(tab_matres) & boolean_output01(tab_servicelist) & boolean_output01(tab_campaigns)
    End Sub


    Public Sub config_to_dictionary()

        ' The user group is published as held in myuser, not the resolved configpath, so a group
        ' without its own file still shows its group name.
        dictionary.Insert("CONFIG_USERGROUP", myuser.usergroup)

        ' Each setting is published as its in-memory string after load's conversions. List fields
        ' therefore appear upper case, and default values appear as single tokens.
        dictionary.Insert("CONFIG_DEFAULT_BUKRS", bukrs_default)
        dictionary.Insert("CONFIG_DEFAULT_MABER", maber_default)
        dictionary.Insert("CONFIG_DEFAULT_VKORG", vkorg_default)
        dictionary.Insert("CONFIG_DEFAULT_VTWEG", vtweg_default)
        dictionary.Insert("CONFIG_DEFAULT_KKBER", kkber_default)
        dictionary.Insert("CONFIG_DEFAULT_QMART", qmart_default)
        dictionary.Insert("CONFIG_DEFAULT_IWART", iwart_default)
        dictionary.Insert("CONFIG_DEFAULT_HCI", hci_default)

        dictionary.Insert("CONFIG_DEFAULT_ARCHIVE_OBJTYPE_INQUIRY", archive_objtype_inquiry_default)
        dictionary.Insert("CONFIG_DEFAULT_ARCHIVE_OBJTYPE_OFFER", archive_objtype_offer_default)
        dictionary.Insert("CONFIG_DEFAULT_ARCHIVE_OBJTYPE_ORDER", archive_objtype_order_default)
        dictionary.Insert("CONFIG_DEFAULT_ARCHIVE_OBJTYPE_VISIT", archive_objtype_visit_default)
        dictionary.Insert("CONFIG_DEFAULT_ARCHIVE_MAXCOUNT_INQUIRY", archive_maxcount_inquiry_default)
        dictionary.Insert("CONFIG_DEFAULT_ARCHIVE_MAXCOUNT_OFFER", archive_maxcount_offer_default)
        dictionary.Insert("CONFIG_DEFAULT_ARCHIVE_MAXCOUNT_ORDER", archive_maxcount_order_default)
        dictionary.Insert("CONFIG_DEFAULT_ARCHIVE_MAXCOUNT_VISIT", archive_maxcount_visit_default)

        dictionary.Insert("CONFIG_DEFAULT_SPART", spart_default)

        ' The contact and persons keys contain a dot. They carry the stored forms with "," and
        ' "|", not the editor forms.
        dictionary.Insert("CONFIG_DEFAULT_CONTACT.KTAAR", contact_ktaar_default)
        dictionary.Insert("CONFIG_DEFAULT_CONTACT.CLASS", contact_class_default)
        dictionary.Insert("CONFIG_DEFAULT_CONTACT.KLART", contact_klart_default)

        dictionary.Insert("CONFIG_DEFAULT_PERSONS.IDS", persons_default)
        dictionary.Insert("CONFIG_DEFAULT_PERSONS.CLASS", persons_class_default)
        dictionary.Insert("CONFIG_DEFAULT_PERSONS.KLART", persons_klart_default)
        dictionary.Insert("CONFIG_DEFAULT_PERSONS.PARTNERTYPE", persons_partnertype_default)
        dictionary.Insert("CONFIG_DEFAULT_PERSONS.PARTNERGROUP", persons_partnergroup_default)
        dictionary.Insert("CONFIG_DEFAULT_VISS001", viss001_default)
        dictionary.Insert("CONFIG_DEFAULT_VISS001MATERIAL", viss001material_default)
        ' auartva01_default is published as "TA" whenever the file leaves it empty, because
        ' setdefaults supplies that value.
        dictionary.Insert("CONFIG_DEFAULT_AUARTVA01", auartva01_default)
        dictionary.Insert("CONFIG_DEFAULT_AUARTVA01LIST", auartva01list_default)
        dictionary.Insert("CONFIG_DEFAULT_AUARTVA02LIST", auartva02list_default)
        dictionary.Insert("CONFIG_DEFAULT_AUARTVA01LIST2", auartva01list2_default)
        dictionary.Insert("CONFIG_DEFAULT_AUARTVA11LIST", auartva11list_default)
        dictionary.Insert("CONFIG_DEFAULT_AUARTVA12LIST", auartva12list_default)
        dictionary.Insert("CONFIG_DEFAULT_AUARTVA21LIST", auartva21list_default)
        dictionary.Insert("CONFIG_DEFAULT_AUARTVA22LIST", auartva22list_default)
        dictionary.Insert("CONFIG_DEFAULT_PARVW_VE", parvw_ve_default)
        dictionary.Insert("CONFIG_DEFAULT_PARVW_ZM", parvw_zm_default)
        dictionary.Insert("CONFIG_DEFAULT_MATNRZEROPAD", matnrzeropad_default)
        ' On mobile devices the same key, CONFIG_DEFAULT_MAXDISPLAY, carries
        ' maxdisplaymobile_default.
        If IsMobileDevice() = True Then
            dictionary.Insert("CONFIG_DEFAULT_MAXDISPLAY", maxdisplaymobile_default)
        Else
            dictionary.Insert("CONFIG_DEFAULT_MAXDISPLAY", maxdisplay_default)
        End If
        ' The key has no DEFAULT part, although the field is reportcond_default.
        dictionary.Insert("CONFIG_REPORTCOND", reportcond_default)

        ' sapconnectpassword is not inserted. Only the connection, client and user are published.
        dictionary.Insert("CONFIG_SAPCONNECT", sapconnect)
        dictionary.Insert("CONFIG_SAPCONNECTCLIENT", sapconnectclient)
        dictionary.Insert("CONFIG_SAPCONNECTUSER", sapconnectuser)

        ' Readers must ask for exactly the key CONFIG_ADMINISTATORS as written here.
        dictionary.Insert("CONFIG_ADMINISTATORS", administrators)

        dictionary.Insert("CONFIG_SMTP_HOST", smtp_host)
        ' smtp_port is published as text, for example "25" when the file sets no port.
        dictionary.Insert("CONFIG_SMTP_PORT", smtp_port.ToString)
        dictionary.Insert("CONFIG_SMTP_USERNAME", smtp_username)
        ' smtp_password is published as held in memory, which after load is the decrypted value.
        dictionary.Insert("CONFIG_SMTP_PASSWORD", smtp_password)
        dictionary.Insert("CONFIG_SMTP_SENDER_EMAIL", smtp_sender_email)
        dictionary.Insert("CONFIG_SMTP_NAME", smtp_sender_name)
        ' SMTP SSL is published as yes/no through boolean_output.
        dictionary.Insert("CONFIG_SMTP_SSL_ENABLED", boolean_output(smtp_ssl_enabled))

        dictionary.Insert("CONFIG_CALENDAR_SYNC_TOOL", calendar_sync_tool)


        dictionary.Insert("CONFIG_EXCHANGE_URL", exchange_url)
        dictionary.Insert("CONFIG_EXCHANGE_USERNAME", exchange_username)
        ' exchange_password and, further down, exchange_client_secret are published as held in
        ' memory, decrypted by load.
        dictionary.Insert("CONFIG_EXCHANGE_PASSWORD", exchange_password)
        dictionary.Insert("CONFIG_EXCHANGE_IMPERSONATION", boolean_output(exchange_impersonation))
        dictionary.Insert("CONFIG_EXCHANGE_URL", exchange_url)
        dictionary.Insert("CONFIG_EXCHANGE_SEND_EMAIL", boolean_output(exchange_send_email))
        dictionary.Insert("CONFIG_EXCHANGE_365_SERVICE_URL", exchange_365_service_url)
        dictionary.Insert("CONFIG_EXCHANGE_CLIENT_ID", exchange_client_id)
        dictionary.Insert("CONFIG_EXCHANGE_TENANT_ID", exchange_tenant_id)
        dictionary.Insert("CONFIG_EXCHANGE_CLIENT_SECRET", exchange_client_secret)


        dictionary.Insert("CONFIG_CAMPAIGNS", campaigns)
        dictionary.Insert("CONFIG_CAMPAIGNS_CHARSTATUS", campaigns_charstatus)
        dictionary.Insert("CONFIG_CAMPAIGNS_LONGTEXT", campaigns_longtext)
        ' The TEXTID and LANGUAGE keys start with CONFIG_CAMPAIGN_, without the S used by the
        ' three keys above.
        dictionary.Insert("CONFIG_CAMPAIGN_TEXTID", campaigns_textid)
        dictionary.Insert("CONFIG_CAMPAIGN_LANGUAGE", campaigns_language)
        ' Boolean.ToString gives "True"/"False" here, unlike the "yes"/"no" of the other
        ' published flags.
        dictionary.Insert("CONFIG_CAMPAIGN_MYCUSTOMERS", campaigns_mycustomers.ToString)

        ' The lead values are already strings, so ToString returns the same text.
        dictionary.Insert("CONFIG_LEADS_INQUIRYTYPE", leads_inquirytype.ToString)
        dictionary.Insert("CONFIG_LEADS_PARTNERROLES", leads_partnerroles.ToString)
        dictionary.Insert("CONFIG_LEADS_RECEIVERROLE", leads_receiverrole.ToString)
        dictionary.Insert("CONFIG_LEADS_SENDERROLE", leads_senderrole.ToString)
        dictionary.Insert("CONFIG_LEADS_STATUSPROFILE", leads_statusprofile.ToString)

        dictionary.Insert("CONFIG_LANGUAGES", languages)

        dictionary.Insert("CONFIG_SEARCH_COUNTRY", search_country)
        dictionary.Insert("CONFIG_SEARCH_ATTRIBUTES", search_attributes)
        dictionary.Insert("CONFIG_SEARCH_PRECONDITION", search_precondition)

        ' The list fields go out under upper-case keys built from their names.
        dictionary.Insert("CONFIG_CUSTOMERVKORGLIST", customervkorglist)
        dictionary.Insert("CONFIG_CUSTOMERVTWEGLIST", customervtweglist)
        dictionary.Insert("CONFIG_CUSTOMERSPARTLIST", customerspartlist)

        dictionary.Insert("CONFIG_VISITVKORGLIST", visitvkorglist)
        dictionary.Insert("CONFIG_VISITVTWEGLIST", visitvtweglist)
        dictionary.Insert("CONFIG_VISITSPARTLIST", visitspartlist)

        dictionary.Insert("CONFIG_INQUIRYVKORGLIST", inquiryvkorglist)
        dictionary.Insert("CONFIG_INQUIRYVTWEGLIST", inquiryvtweglist)
        dictionary.Insert("CONFIG_INQUIRYSPARTLIST", inquiryspartlist)
        dictionary.Insert("CONFIG_INQUIRYAUARTLIST", inquiryauartlist)

        dictionary.Insert("CONFIG_OFFERVKORGLIST", offervkorglist)
        dictionary.Insert("CONFIG_OFFERVTWEGLIST", offervtweglist)
        dictionary.Insert("CONFIG_OFFERSPARTLIST", offerspartlist)
        dictionary.Insert("CONFIG_OFFERAUARTLIST", offerauartlist)

        dictionary.Insert("CONFIG_ORDERVKORGLIST", ordervkorglist)
        dictionary.Insert("CONFIG_ORDERVTWEGLIST", ordervtweglist)
        dictionary.Insert("CONFIG_ORDERSPARTLIST", orderspartlist)
        dictionary.Insert("CONFIG_ORDERAUARTLIST", orderauartlist)

        dictionary.Insert("CONFIG_SALESVKORGLIST", salesvkorglist)
        dictionary.Insert("CONFIG_SALESVTWEGLIST", salesvtweglist)
        dictionary.Insert("CONFIG_SALESSPARTLIST", salesspartlist)

        dictionary.Insert("CONFIG_CONTRACTVKORGLIST", contractvkorglist)
        dictionary.Insert("CONFIG_CONTRACTVTWEGLIST", contractvtweglist)
        dictionary.Insert("CONFIG_CONTRACTSPARTLIST", contractspartlist)

        dictionary.Insert("CONFIG_COMPLAINTVKORGLIST", complaintvkorglist)
        dictionary.Insert("CONFIG_COMPLAINTVTWEGLIST", complaintvtweglist)
        dictionary.Insert("CONFIG_COMPLAINTSPARTLIST", complaintspartlist)
        dictionary.Insert("CONFIG_COMPLAINTQMARTLIST", complaintqmartlist)
        dictionary.Insert("CONFIG_COMPLAINTMAXAGE", complaintmaxage)

        dictionary.Insert("CONFIG_NOTIFICATIONVKORGLIST", notificationvkorglist)
        dictionary.Insert("CONFIG_NOTIFICATIONVTWEGLIST", notificationvtweglist)
        dictionary.Insert("CONFIG_NOTIFICATIONSPARTLIST", notificationspartlist)
        dictionary.Insert("CONFIG_NOTIFICATIONQMARTLIST", notificationqmartlist)
        dictionary.Insert("CONFIG_NOTIFICATIONMAXAGE", notificationmaxage)


        dictionary.Insert("CONFIG_USERVKORGLIST", uservkorglist)
        dictionary.Insert("CONFIG_USERVTWEGLIST", uservtweglist)
        dictionary.Insert("CONFIG_USERSPARTLIST", userspartlist)

        dictionary.Insert("CONFIG_MASTSTLANLIST", maststlanlist)
        dictionary.Insert("CONFIG_EQSTSTLANLIST", eqststlanlist)

        dictionary.Insert("CONFIG_OPENITEMBUKRSLIST", openitembukrslist)
        dictionary.Insert("CONFIG_OPENITEMUMSKZLIST", openitemumskzlist)


        dictionary.Insert("CONFIG_EXPENSES_MOREI", expenses_morei)
        dictionary.Insert("CONFIG_EXPENSES_SCHEM", expenses_schem)
        dictionary.Insert("CONFIG_EXPENSES_TABKOSTL", expenses_tabkostl)

        ' Service values are published as held. service_werkslist may be a copy of service_werks
        ' that load made.
        dictionary.Insert("CONFIG_SERVICE_WERKS", service_werks)
        dictionary.Insert("CONFIG_SERVICE_WERKSLIST", service_werkslist)
        dictionary.Insert("CONFIG_SERVICE_VERWE", service_verwe)
        dictionary.Insert("CONFIG_SERVICE_AUARTLIST", service_auartlist)
        dictionary.Insert("CONFIG_SERVICE_AUARTLIST2", service_auartlist2)
        dictionary.Insert("CONFIG_SERVICE_AUARTEVENT", service_auartevent)
        dictionary.Insert("CONFIG_SERVICE_AUARTLISTCONF", service_auartlistconf)
        dictionary.Insert("CONFIG_SERVICE_AUARTLISTREFURB", service_auartlistrefurb)
        dictionary.Insert("CONFIG_SERVICE_REFRESHTIME", service_refreshtime)
        dictionary.Insert("CONFIG_SERVICE_LSTARLIST", service_lstarlist)
        dictionary.Insert("CONFIG_SERVICE_BEMOTTRAVEL", service_bemottravel)
        dictionary.Insert("CONFIG_SERVICE_LSTARLISTETC", service_lstarlistetc)
        dictionary.Insert("CONFIG_SERVICE_LSTARSELECT", service_lstarselect)
        dictionary.Insert("CONFIG_SERVICE_LSTARTRAVEL", service_lstartravel)
        dictionary.Insert("CONFIG_SERVICE_LSTARHOLIDAY", service_lstarholiday)
        dictionary.Insert("CONFIG_SERVICE_LSTARTRAVELLIST", service_lstartravellist)
        dictionary.Insert("CONFIG_SERVICE_LSTARGROUPABS", service_lstargroupabs)
        dictionary.Insert("CONFIG_SERVICE_SPARTSPAREPARTS", service_spartspareparts)
        dictionary.Insert("CONFIG_SERVICE_AUARTSPAREPARTS", service_auartspareparts)
        dictionary.Insert("CONFIG_SERVICE_DELIVERYPLANT", service_deliveryplant)
        dictionary.Insert("CONFIG_SERVICE_CARPLANT", service_carplant)
        dictionary.Insert("CONFIG_SERVICE_LGORTCENTRAL", service_lgortcentral)
        dictionary.Insert("CONFIG_SERVICE_CARLGORT", service_carlgort)
        dictionary.Insert("CONFIG_SERVICE_AUARTCONSI", service_auartconsi)
        dictionary.Insert("CONFIG_SERVICE_BLARTCONSI", service_blartconsi)
        dictionary.Insert("CONFIG_SERVICE_BWARTRES", service_bwartres)
        dictionary.Insert("CONFIG_SERVICE_BWARTORD", service_bwartord)
        dictionary.Insert("CONFIG_SERVICE_BWARTCAR", service_bwartcar)
        dictionary.Insert("CONFIG_SERVICE_BWARTCAR1", service_bwartcar1)
        dictionary.Insert("CONFIG_SERVICE_BWARTCAR2", service_bwartcar2)
        dictionary.Insert("CONFIG_SERVICE_BWARTLIST", service_bwartlist)
        dictionary.Insert("CONFIG_SERVICE_BWARTPDF", service_bwartpdf)
        dictionary.Insert("CONFIG_SERVICE_STATLANGUAGE", service_statlanguage)
        dictionary.Insert("CONFIG_SERVICE_STATLONGTEXT", service_statlongtext)
        dictionary.Insert("CONFIG_SERVICE_SYSSTATLIST", service_sysstatlist)

        dictionary.Insert("CONFIG_SERVICE_APPSTAT_NEW", service_appstat_new)
        dictionary.Insert("CONFIG_SERVICE_APPSTAT_ACC", service_appstat_acc)
        dictionary.Insert("CONFIG_SERVICE_APPSTAT_WRK", service_appstat_wrk)
        dictionary.Insert("CONFIG_SERVICE_APPSTAT_CLS", service_appstat_cls)
        dictionary.Insert("CONFIG_SERVICE_APPSTAT_REV", service_appstat_rev)
        dictionary.Insert("CONFIG_SERVICE_APPSTAT_RES", service_appstat_res)
        dictionary.Insert("CONFIG_SERVICE_APPSTAT_STO", service_appstat_sto)
        ' Builds a space-separated status list. Trim before each append keeps empty values
        ' from leaving extra spaces, and commas inside a value become spaces. Example: new
        ' "E1", acc "", wrk "E2,E3" gives "E1 E2 E3". A comma followed by a space leaves two
        ' spaces. service_appstat_sto is published on its own and is not part of this list.
        service_appstatlist = service_appstat_new
        ' Each step trims the list built so far and appends one status. Example: new "" and acc
        ' "E1" give " E1" after this line, and the next Trim removes the leading space.
        service_appstatlist = service_appstatlist.Trim & " " & service_appstat_acc
        service_appstatlist = service_appstatlist.Trim & " " & service_appstat_wrk
        service_appstatlist = service_appstatlist.Trim & " " & service_appstat_cls
        service_appstatlist = service_appstatlist.Trim & " " & service_appstat_rev
        service_appstatlist = service_appstatlist.Trim & " " & service_appstat_res

        ' The final Trim removes the trailing space left when the last values are empty, for
        ' example when res is "".
        service_appstatlist = service_appstatlist.Trim.Replace(",", " ")

        ' service_appstatlist is recomputed on every call. load and save neither read nor write
        ' it.
        dictionary.Insert("CONFIG_SERVICE_APPSTATLIST", service_appstatlist)
        dictionary.Insert("CONFIG_SERVICE_EMAILADDRESS", service_emailaddress)
        dictionary.Insert("CONFIG_SERVICE_NEWORDER_EMAILADDRESS", service_neworder_emailaddress)

        ' From here on, flags are published as yes/no through boolean_output.
        dictionary.Insert("CONFIG_NO_CONTACT_SELECTION", boolean_output(no_contact_selection))

        dictionary.Insert("CONFIG_USERTEXT_ID", usertext_id)

        dictionary.Insert("CONFIG_SNNN_SALES", boolean_output(snnn_sales))
        dictionary.Insert("CONFIG_SNNN_ORDERENTRY", boolean_output(snnn_orderentry))
        dictionary.Insert("CONFIG_SNNN_ORDERCOUNT", boolean_output(snnn_ordercount))
        ' snnn_years and snnn_factor are published as text, "5" and "1000" when the file does not
        ' set them.
        dictionary.Insert("CONFIG_SNNN_YEARS", snnn_years)

        dictionary.Insert("CONFIG_SNNN_FACTOR", snnn_factor)
        dictionary.Insert("CONFIG_SNNN_PRODH", snnn_prodh)

        dictionary.Insert("CONFIG_REPORTCURRENTCUSTOMER", boolean_output(reportcurrentcustomer))

        dictionary.Insert("CONFIG_USERSELECTION_VISITS", boolean_output(userselection_visits))
        dictionary.Insert("CONFIG_USERSELECTION_ALLVISITS", boolean_output(userselection_allvisits))
        dictionary.Insert("CONFIG_USERSELECTION_INQUIRIES", boolean_output(userselection_inquiries))
        dictionary.Insert("CONFIG_PERNRSELECTION_INQUIRIES", boolean_output(pernrselection_inquiries))
        dictionary.Insert("CONFIG_USERSELECTION_OFFERS", boolean_output(userselection_offers))
        dictionary.Insert("CONFIG_PERNRSELECTION_OFFERS", boolean_output(pernrselection_offers))
        dictionary.Insert("CONFIG_USERSELECTION_ORDERS", boolean_output(userselection_orders))

        ' customer_hierarchy is upper case after load.
        dictionary.Insert("CONFIG_CUSTOMER_HIERARCHY", customer_hierarchy)
        dictionary.Insert("CONFIG_CUSTOMER_HIERARCHY_SUB", boolean_output(customer_hierarchy_sub))


        ' Only the eight company fields read from company.ini are published.
        dictionary.Insert("CONFIG_FIRMENNAME", firmenname)
        dictionary.Insert("CONFIG_STRASSE", strasse)
        dictionary.Insert("CONFIG_POSTLEITZAHL", postleitzahl)
        dictionary.Insert("CONFIG_ORT", ort)
        dictionary.Insert("CONFIG_LAND", land)
        dictionary.Insert("CONFIG_TELEFON1", telefon1)
        dictionary.Insert("CONFIG_FAX1", fax1)
        dictionary.Insert("CONFIG_INTERNET", internet)

        ' trace_scripting is published as yes/no.
        dictionary.Insert("CONFIG_TRACE_SCRIPTING", boolean_output(trace_scripting))

        ' get waers
        Dim bx As New t001
        ' Currency and controlling area are read from SAP on every call, keyed by
        ' bukrs_default, so they follow whatever company code the file sets.
        bx.bukrs = bukrs_default
        bx.ic.RfcDatabaseRead(True, False, "")
        ' bx.waers is read after the call and published as CONFIG_DEFAULT_WAERS.
        dictionary.Insert("CONFIG_DEFAULT_WAERS", bx.waers)

        ' get kokrs 
        Dim kx As New tka02
        ' A second object, keyed by the same bukrs_default, is used for the controlling area.
        kx.bukrs = bukrs_default
        kx.ic.RfcDatabaseRead(True, False, "")
        ' kx.kokrs is read after its own call and published as CONFIG_DEFAULT_KOKRS.
        dictionary.Insert("CONFIG_DEFAULT_KOKRS", kx.kokrs)

        ' CRM objects default
        dictionary.Insert("CRM_AG", "00000001")
        dictionary.Insert("CRM_AP", "00000015")
        dictionary.Insert("CRM_ZM", "00000009")

    End Sub

End Class
