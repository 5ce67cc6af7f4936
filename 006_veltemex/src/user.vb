''' <summary>
''' Runs a user's session: at logon it parses the session's logon options, checks a login ticket,
''' fills the shared dictionary from SAP user settings, configuration and per-user XML preferences,
''' and records logon data per user. Tickets, ticket users and ticket events live in encrypted,
''' semicolon-separated text files under config\tickets. For each of these, a build_ method reloads
''' the in-memory collection and a save method rewrites the whole file from it. The dictionary is
''' the hand-off point: read_sap_usersettings, the configuration, load_usersettings and
''' map_vkorg_vtweg_spart write keys such as VKORG, VTWEG and SPART, and later steps read them, so
''' call order decides which source wins. Other methods mail new tickets, register demo users,
''' filter and chart usage from log files, and build HTML blocks for system and user messages.
''' </summary>
Public Class user

    Inherits S10_user

    ''' <summary>
    ''' Logon handler: it reads the logon options, sets the SAP connect credentials and the start
    ''' screen, handles a ticket request, then decides whether a ticket check is needed. Three paths
    ''' end early: an anonymous sign-up goes to the register screen, a remote session only saves
    ''' logon data, and a PDF export job (pdf_jobid set by a pdfexport= option) skips both the
    ''' ticket check and the logon data.
    ''' </summary>
    Sub on_logon()
        ' The configuration object gets this user before load(), the same order used in logon and
        ' register.
        mycisconfig.myuser = Me

        'usergroup handling
        Dim options() As String = ic.Session.LogonOptions.Split(";")
        ' LogonOptions is a semicolon-separated list of key=value pairs and bare flags; e.g.
        ' "usergroup= HDB ;ticket=abc" gives usergrouplogon "hdb", trimmed and lowercased, which
        ' build_usergroup later prefers over the stored group.
        For Each option_ As String In options
            If option_.StartsWith("usergroup=") Then
                usergrouplogon = option_.Substring("usergroup=".Length()).Trim().ToLower()

            End If
        Next

        mycisconfig.load()
        ' When the session is not an SAP user logon, the SAP connection uses the configured
        ' connect user and password instead of the session's own.
        If Not ic.Session().SAPUserLogon Then
            ic.Session().SAPUser = mycisconfig.sapconnectuser
            ic.Session().SAPPassword = mycisconfig.sapconnectpassword

            If usergrouplogon.ToLower = "hdb" Or usergrouplogon.ToLower = "s01" Then

            End If
        End If

        'Setting Standard Tabs
        ic.Session().Startscreen = "veltemex.menu_suche"
        ' Later lines override earlier ones, so the precedence is suche, then spesen, absence,
        ' reports, with menu_suche also as the default; e.g. tab_reports and tab_spesen both set
        ' gives menu_spesen.
        If mycisconfig.tab_reports Then ic.Session().Startscreen = "veltemex.menu_reports"
        If mycisconfig.tab_absence Then ic.Session().Startscreen = "veltemex.menu_absence"
        If mycisconfig.tab_spesen Then ic.Session().Startscreen = "veltemex.menu_spesen"
        If mycisconfig.tab_suche Then ic.Session().Startscreen = "veltemex.menu_suche"

        ' The options are parsed a second time here for the ticket, the export job, the language
        ' and the sign-up flag.
        Dim ticket_ As String = ""
        Dim signup_ As Boolean = False
        ' Getting ticket
        For Each logonoption As String In ic.Session().LogonOptions.Split(";")
            ' The ticket value is URL-decoded before it is compared with stored keys; pdfexport=
            ' and language= take the text between the first and second "=", e.g. "language=de"
            ' gives "de".
            If logonoption.StartsWith("ticket=") Then ticket_ = System.Web.HttpUtility.UrlDecode(logonoption.Substring("ticket=".Length()))
            If logonoption.StartsWith("pdfexport=") Then pdf_jobid = logonoption.Split("=")(1)
            If logonoption.StartsWith("language=") Then ic.Session().Language = logonoption.Split("=")(1)
            If logonoption.StartsWith("SignUp") Then signup_ = True


            ' A ticket request tries the addon first; only an empty addon result falls back to the
            ' built-in ticket_requestnew, while an addon exception puts its message in returntext
            ' and skips the fallback. Success and failure texts alike are shown through
            ' ic.ErrorMessage with an empty message id.
            If logonoption.StartsWith("requestNewLogonTicket") Then
                ' ticket_requestnew reads this array by position as host, port, user, password,
                ' sender name, sender address and SSL flag, so the order here must stay the same.
                Dim params() As Object = {mycisconfig.smtp_host, mycisconfig.smtp_port, mycisconfig.smtp_username, mycisconfig.smtp_password, mycisconfig.smtp_sender_name, mycisconfig.smtp_sender_email, mycisconfig.smtp_ssl_enabled}
                Dim texts As New Dictionary(Of String, String)

                ' The message texts are resolved here and passed in by key; ticket_requestnew
                ' returns the success entry under exactly this key, which contains ChrW(31).
                texts.Item("INFO" & ChrW(31) & "_TICKET_REQUEST_SUCCESS") = ic.MessageText("INFO" & ChrW(31) & "_TICKET_REQUEST_SUCCESS")
                texts.Item("ERROR_TICKET_NOVALIDEMAIL") = ic.MessageText("ERROR_TICKET_NOVALIDEMAIL")
                texts.Item("TEXTSTRING_EMAIL") = ic.MessageText("TEXTSTRING_EMAIL")
                texts.Item("LOG_TICKET_REQUEST_SUCCESS") = ic.MessageText("LOG_TICKET_REQUEST_SUCCESS")

                Dim returntext As String = ""
                Try
                    returntext = AddonRequestTicket(params)
                Catch ex As Exception
                    returntext = ex.Message
                End Try
                If returntext = "" Then
                    returntext = ticket_requestnew(params, texts)
                End If
                ic.ErrorMessage("", returntext)
            End If
        Next

        ' An anonymous session with the SignUp flag goes straight to the registration screen and
        ' returns, skipping remote handling, the ticket check and logon data.
        If NormeLor.Any.UserSession.Anonymous Then
            If signup_ Then
                NormeLor.Any.UserSession.Startscreen = "user.register"
                Return
            End If
        End If

        ' Remote sessions record their logon data and return without a ticket or password check.
        If ic.Session().Remote Then
            save_userlogondata()
            Return
        End If

        If Me.pdf_jobid = "" Then
            Dim returntext As String = ""
            ' CheckTicket searches the in-memory tickets collection filled by build_tickets and
            ' sets returntext to the reason a found ticket is not valid.
            Dim ticket_check As Boolean = CheckTicket(ticket_, ic.Session().User, ic.Session().ClientIPAddress, ic.Session().RootPath, returntext)

            ' The ticket is accepted if any of three holds: CheckTicket passed, tickets are
            ' switched off in the configuration, or the addon check passed. The addon check runs
            ' only with tickets_accept_addon, and any exception from it counts as not passed.
            If mycisconfig.tickets_deactivated = True Then ticket_check = True
            Dim ticket_addon_check As Boolean = False
            Try
                If mycisconfig.tickets_accept_addon Then
                    ticket_addon_check = CBool(AddonCheckTicket(ticket_, ic.Session().User, ic.Session().ClientIPAddress))
                End If
            Catch ex As Exception
            End Try

            ' The detail shown is CheckTicket's returntext, also when the addon check was tried as
            ' well.
            If Not (ticket_check Or ticket_addon_check) Then
                ic.ErrorMessage("TICKET_NOT_ACCEPTED", returntext)
            End If
            If Not ic.Session().SAPUserLogon Then
                If ic.Session().User.Trim() <> ic.Session().Password Then
                    ic.ErrorMessage("TEXTSTRING_WRONG_PASSWORD")
                End If
            End If
            ' Logon data is written after the checks; read_logondata reads this file back.
            save_userlogondata()

        End If

    End Sub

    ''' <summary>
    ''' Fills the shared dictionary for the session in a fixed order: defaults from dictionary.init,
    ''' SAP user settings, configuration, SAP user texts, then XML user settings. Each step can
    ''' overwrite keys set by an earlier one, and read_standard_saptexts needs VKORG, VTWEG and
    ''' SPART already in place.
    ''' </summary>
    Sub logon()

        mycisconfig.myuser = Me
        ' A PDF export job only needs the dictionary, SAP settings and configuration; texts and
        ' XML preferences are skipped and the start screen is the automatic export.
        If Me.pdf_jobid <> "" Then
            dictionary.init()
            read_sap_usersettings()
            mycisconfig.load()
            mycisconfig.config_to_dictionary()
            ic.Session.Startscreen = "veltemex.pdfexport_auto"
            Return
        End If

        ' Names longer than 12 characters are rejected only for non-anonymous SAP logons; e.g. a
        ' 13-character name raises ERROR_USERNAME_TOO_LONG with the name and the limit 12.
        If ic.Session.User.Length() > 12 AndAlso Not ic.Session.Anonymous AndAlso Me.ic.Session.SAPUserLogon Then
            ic.ErrorMessage("ERROR_USERNAME_TOO_LONG", ic.Session.User, 12)
        End If

        'vernünftige Startwerte für Dictionary
        dictionary.init()

        'alle Einstellungen werden in dictionary gespeichert
        read_sap_usersettings()

        ' Configuration is loaded after the SAP settings, so config_to_dictionary runs on top of
        ' the SAP values.
        mycisconfig.load()
        mycisconfig.config_to_dictionary()

        'User Texts aus SAP einlesen
        read_standard_saptexts()

        'settings from XML files
        Me.load_usersettings()

        ' Nur für Navigationsmode K: Tiles-Menü (modern Design) als Startscreen eintragen
        If navigationmode = "K" AndAlso Not ic.Session.Anonymous Then
            ' navigationmode was just set by load_usersettings, which defaults it to K when the
            ' XML file holds no value, so such users also get the tiles menu unless anonymous.
            ic.Session().Startscreen = "veltemex.menu_tiles"
        End If
    End Sub

    ''' <summary>
    ''' Reads one SAP text as HTML and wraps its rows in a styled table stored in htmlusermessages.
    ''' The text id comes from configuration with &amp;VKORG, &amp;VTWEG and &amp;SPART replaced
    ''' from the dictionary, so logon's call uses the values present before load_usersettings may
    ''' replace them.
    ''' </summary>
    Sub read_standard_saptexts()
        usermessages_input.Clear()
        usermessages_output.Clear()

        Me.htmlusermessages = ""

        ' The id is uppercased before the replacements, so placeholders written in lower case
        ' still match; e.g. "z_text_&vkorg" with VKORG 1000 becomes "Z_TEXT_1000", while the
        ' inserted values keep their own case.
        Dim usertext_id_final As String = mycisconfig.usertext_id.ToUpper()
        usertext_id_final = usertext_id_final.Replace("&VKORG", dictionary.GetItem("VKORG"))
        usertext_id_final = usertext_id_final.Replace("&VTWEG", dictionary.GetItem("VTWEG"))
        usertext_id_final = usertext_id_final.Replace("&SPART", dictionary.GetItem("SPART"))

        Dim ss As simplestring
        ' The four input rows are read by position: text id, "ST", "TEXT" and the session language
        ' in upper case.
        ss = Me.usermessages_input.AddNew()
        ss.content = usertext_id_final
        ss = Me.usermessages_input.AddNew()
        ss.content = "ST"
        ss = Me.usermessages_input.AddNew()
        ss.content = "TEXT"
        ss = Me.usermessages_input.AddNew()
        ss.content = NormeLor.Any.UserSession.Language.ToUpper()

        ' This request is passed False and its output is read right after, unlike the settings
        ' requests in read_sap_usersettings, which are followed by RfcExecuteDeferredCalls.
        ic.RfcRequest("CIS.READ_TEXT_AS_HTML", "S", Me.usermessages_input, Me.usermessages_output, False, "USERTEXTS")

        For Each ss In Me.usermessages_output

            ' The table opens on the first output row only; each row's <P> tags become DIVs with a
            ' bottom margin.
            If Me.htmlusermessages = "" Then
                htmlusermessages = "<table><tr><td style='width:840px; padding:10px 60px 4px 10px; background-color:#f8f8f8; "
                htmlusermessages += " background: linear-gradient(to bottom, #f8f8f8 0%,#e8e8e8 100%); border-radius: 4px; border: 1px solid #e0e0e0;'>"
            End If
            Me.htmlusermessages = Me.htmlusermessages + ss.content.Replace("<P>", "<DIV style='margin-bottom:5px;'>").Replace("</P>", "</DIV>")

        Next

        ' No output rows leave htmlusermessages empty, which selects the italic no-messages text;
        ' otherwise the open table is closed.
        If Me.htmlusermessages = "" Then
            htmlusermessages = "<div style='font-style:italic;'>"
            htmlusermessages += ic.MessageText("TEXT_NO_USERMESSAGES")
            htmlusermessages += "</div>"

        Else
            htmlusermessages = htmlusermessages + "</td></tr></table><br>"
        End If
    End Sub

    ''' <summary>
    ''' Calls SAP for user settings and system messages, then turns tab-separated result rows into
    ''' dictionary keys and session formats. An addon step can then override the business partner
    ''' number and the organisation keys, and the system messages are rendered to
    ''' htmlsystemmessages.
    ''' </summary>
    Sub read_sap_usersettings()

        Dim ss As simplestring
        usersettings_input.Clear()
        usersettings_output.Clear()

        ' PARVW_ZM defaults to "ZM" and is stored back, so later readers of the key see the value
        ' that was sent to SAP.
        Dim PARVW_ZM As String = dictionary.GetItem("PARVW_ZM")
        If PARVW_ZM = "" Then
            PARVW_ZM = "ZM"
            dictionary.Insert("PARVW_ZM", PARVW_ZM)
        End If

        ss = Me.usersettings_input.AddNew()
        ss.content = PARVW_ZM

        ' Both requests are passed True, and their outputs are read only after
        ' RfcExecuteDeferredCalls, which collects messages in rfcmessages.
        ic.RfcRequest("CIS.USER_SETTINGS", "S", Me.usersettings_input, Me.usersettings_output, True, "")

        systemmessages_input.Clear()
        systemmessages_output.Clear()
        ic.RfcRequest("CIS.SYSTEM_MESSAGES", "S", Me.systemmessages_input, Me.systemmessages_output, True, "")

        ic.RfcExecuteDeferredCalls(rfcmessages)

        Dim s_splitted() As String
        For Each ss In Me.usersettings_output
            ' Rows are tab-separated with the kind first; e.g. "PAR<tab>VKO<tab>1000" stores VKORG
            ' 1000, and "DATEFORMAT<tab>x" sets the session date format from the second column. A
            ' PAR or SET row with fewer than three columns throws at the index access.
            s_splitted = ss.content.Split(Chr(9))
            Select Case s_splitted(0)
                Case "PAR"


                    Dim s_value As String = s_splitted(2).Trim()
                    ' Empty PAR values are skipped so they do not overwrite keys already in the
                    ' dictionary.
                    If s_value <> "" Then

                        Select Case s_splitted(1)
                            Case "VKO"
                                dictionary.Insert("VKORG", s_value)
                            Case "VTW"
                                dictionary.Insert("VTWEG", s_value)
                            Case "SPA"
                                dictionary.Insert("SPART", s_value)
                            Case "VKB"
                                dictionary.Insert("VKBUR", s_value)
                            Case "BUK"
                                dictionary.Insert("BUKRS", s_value)
                            Case "WRK"
                                dictionary.Insert("WERKS", s_value)
                            Case "/GUIXT/SIS001"
                                dictionary.Insert("/GUIXT/SIS001", s_value)
                            Case "/GUIXT/SIS002"
                                dictionary.Insert("/GUIXT/SIS002", s_value)
                            Case "/GUIXT/SIS003"
                                dictionary.Insert("/GUIXT/SIS003", s_value)
                            Case "/GUIXT/SIS004"
                                dictionary.Insert("/GUIXT/SIS004", s_value)
                        End Select
                    End If
                Case "SET"
                    Select Case s_splitted(1)
                        Case "MYPERNR"
                            Dim pernr_ As String = s_splitted(2).Trim()

                            ' The personnel number goes through PadZero with width 8, the partner
                            ' number below with width 10, before being stored.
                            pernr_ = PadZero(pernr_, 8)

                            dictionary.Insert("MYPERNR", pernr_)
                        Case "MYBPNUM"

                            Dim bpnum_ As String = s_splitted(2).Trim()

                            bpnum_ = PadZero(bpnum_, 10)
                            dictionary.Insert("MYBPNUM", bpnum_)
                    End Select

                Case "DECIMALSEPARATOR"
                    ic.Session().Decimalseparator = s_splitted(1).Trim()

                Case "DATEFORMAT"
                    ic.Session().Dateformat = s_splitted(1).Trim()

                Case "FULLNAME"
                    dictionary.Insert("MYFULLNAME", s_splitted(1).Trim())
                Case "DBSYSTEM"
                    dictionary.Insert("DBSYSTEM", s_splitted(1).Trim())
            End Select
        Next

        Dim myssouname As String = ""
        Dim myssoekarto As String = ""
        Dim myssoebpmnr As String = ""
        Dim myssoevkorg As String = ""

        'Get user parameters from ZSDCISADDON_USERPARAMETER
        If veltemex.AddonUserParameters(ic.Session.SAPUser) Then

            ' The condition is checked with the session's SAP user, while the request sends
            ' Me.username in upper case; the settings buffers are cleared and reused, and this
            ' call is read at once without deferral.
            usersettings_input.Clear()
            usersettings_output.Clear()
            Dim ss_user As simplestring = Me.usersettings_input.AddNew()
            ss_user.content = Me.username.ToUpper()

            ic.RfcRequest("CISADDON.USERPARAMETERS", "S", usersettings_input, usersettings_output, False, "")

            'Sample line return: "PERNR" TAB "10000001"
            'PERNR or KUNNR are set into dictionary as MYBPNUM

            Dim sSplitted_ As String()
            For Each ss_param As simplestring In Me.usersettings_output

                sSplitted_ = ss_param.content.Split(vbTab)

                'Only lines with exactly one key and one value are taken
                If sSplitted_.Length = 2 Then
                    ' Keys compare case-insensitively. pernr and kunnr both land in MYBPNUM, so
                    ' with both present the later row wins and replaces any value from a SET
                    ' MYBPNUM row above. vkorg, vtweg, spart and bukrs are stored under their
                    ' upper-case names and override the PAR values; e.g. "vkorg<tab>2000" sets
                    ' VKORG to 2000.
                    Select Case sSplitted_(0).ToLowerInvariant()

                        Case "pernr"
                            dictionary.Insert("MYBPNUM", sSplitted_(1))
                        Case "kunnr"
                            dictionary.Insert("MYBPNUM", sSplitted_(1))

                        Case "vkorg", "vtweg", "spart", "bukrs"

                            dictionary.Insert(sSplitted_(0).ToUpper(), sSplitted_(1))
                            Try
                                System.IO.File.AppendAllText("c:\temp\debug.txt", sSplitted_(0).ToUpper() + " " + sSplitted_(1) + vbCrLf)
                            Catch ex As Exception
                            End Try
                    End Select
                End If
            Next

        End If

        ' Each system message becomes a list item with CRLF turned into <br>; the table and <ul>
        ' open only on the first row, and an empty result gives the italic no-messages text
        ' instead.
        htmlsystemmessages = ""
        For Each s As simplestring In systemmessages_output
            If Me.htmlsystemmessages = "" Then
                htmlsystemmessages = "<table><tr><td style='width:840px; padding:10px 60px 0px 10px; background-color:#f8f8f8;  font-weight:normal; color:#404040; "
                htmlsystemmessages += " background: linear-gradient(to bottom, #f8f8f8 0%,#e8e8e8 100%);border-radius: 4px; border: 1px solid #e0e0e0;'>"
                htmlsystemmessages += "<ul>"
            End If
            htmlsystemmessages += "<li>"
            htmlsystemmessages += s.content.Replace(vbCrLf, "<br>")
            htmlsystemmessages += "<br><br></li>"

        Next

        If Me.htmlsystemmessages = "" Then
            htmlsystemmessages = "<div style='font-style:italic;'>"
            htmlsystemmessages += ic.MessageText("TEXT_NO_SYSTEMMESSAGES")
            htmlsystemmessages += "</div>"
        Else
            htmlsystemmessages = htmlsystemmessages + "</ul></td></tr></table><br>"
        End If
    End Sub

    ''' <summary>
    ''' Looks up mapping records keyed by the dictionary's VKORG with VTWEG and with SPART through
    ''' DatabaseRead, and stores VTWKO, VTWKU and SPAKU. Each of the three keys is written on both
    ''' branches, falling back to the unmapped VTWEG or SPART when no record is found.
    ''' </summary>
    Sub map_vkorg_vtweg_spart()

        Dim vtweg2mapto As String
        vkweg2vtwku.vkorg = dictionary.GetItem("VKORG")
        vkweg2vtwku.vtweg = dictionary.GetItem("VTWEG")

        If vkweg2vtwku.ic.DatabaseRead(True) Then
            ' Empty mapped fields fall back to the plain channel; e.g. VTWEG 10 with a record
            ' whose vtwko is empty and vtwku is 20 stores VTWKO 10 and VTWKU 20.
            If vkweg2vtwku.vtwko = "" Then vkweg2vtwku.vtwko = vkweg2vtwku.vtweg
            If vkweg2vtwku.vtwku = "" Then vkweg2vtwku.vtwku = vkweg2vtwku.vtweg
            dictionary.Insert("VTWKO", vkweg2vtwku.vtwko)
            dictionary.Insert("VTWKU", vkweg2vtwku.vtwku)
        Else
            dictionary.Insert("VTWKO", vkweg2vtwku.vtweg)
            dictionary.Insert("VTWKU", vkweg2vtwku.vtweg)
        End If

        Dim spart2mapto As String
        spart2spaku.vkorg = dictionary.GetItem("VKORG")
        spart2spaku.spart = dictionary.GetItem("SPART")

        If spart2spaku.ic.DatabaseRead(True) Then
            ' SPAKU is taken from a found record as it is, with no fallback for an empty field,
            ' unlike the channel mapping above.
            dictionary.Insert("SPAKU", spart2spaku.spaku)
        Else
            dictionary.Insert("SPAKU", spart2spaku.spart)
        End If
    End Sub

    ''' <summary>
    ''' Copies the e-mail of the first ticket user whose name equals the session user; without a
    ''' match email keeps its previous value, and ticket_requestnew refuses to send when it is
    ''' empty.
    ''' </summary>
    Sub build_email()
        For Each usr As cisuser In ticketusers
            If usr.username = ic.Session().User Then
                Me.email = usr.email
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' A usergroup= logon option wins over the stored assignment. Otherwise the first ticket user
    ''' with the session's name supplies the group, an empty group meaning the main group, and the
    ''' outcome goes to the event log. Without a match usergroup is left unchanged.
    ''' </summary>
    Sub build_usergroup()
        If usergrouplogon <> "" Then
            usergroup = usergrouplogon
            Return
        End If

        For Each usr As cisuser In ticketusers
            If usr.username = ic.Session().User Then
                Me.usergroup = usr.usergroup
                If Me.usergroup = "" Then
                    ic.LogEvent("Main user group")
                Else
                    ic.LogEvent("User group: " + Me.usergroup)
                End If
                Return
            End If
        Next
        ic.LogEvent("Searching user group: user not found")

    End Sub
    ''' <summary>
    ''' Writes one logondata element with logon time, client IP, language, user group and user agent
    ''' as attributes into users/&lt;user&gt;/logondata.xml in UTF-16, creating the folder first and
    ''' replacing any earlier file.
    ''' </summary>
    Sub save_userlogondata()
        Dim ue As New System.Text.UnicodeEncoding()
        Dim wrt_set As New System.Xml.XmlWriterSettings()
        wrt_set.Encoding = System.Text.Encoding.Unicode
        Dim filename As String = ic.Session().RootPath + "/users/" + ic.Session().User + "/logondata.xml"
        If Not IO.Directory.Exists(ic.Session().RootPath + "/users/" + ic.Session().User) Then
            IO.Directory.CreateDirectory(ic.Session().RootPath + "/users/" + ic.Session().User)
        End If
        Dim wrt As System.Xml.XmlWriter = System.Xml.XmlWriter.Create(filename, wrt_set)
        wrt.WriteStartDocument()

        Dim logontime As DateTime = DateTime.Now

        With wrt
            .WriteStartElement("logondata")
            ' Local time in yyyy-MM-dd HH:mm:ss is the text read_logondata later hands to
            ' parseDateTime.
            .WriteAttributeString("logontime", logontime.ToString("yyyy-MM-dd HH:mm:ss"))
            .WriteAttributeString("ipaddress", ic.Session().ClientIPAddress)
            .WriteAttributeString("language", ic.Session().Language)
            .WriteAttributeString("usergroup", usergroup)
            .WriteAttributeString("clientuseragent", ic.Session.ClientUserAgent)
            .WriteEndElement()
        End With
        wrt.Flush()
        wrt.Close()

    End Sub
    ''' <summary>
    ''' Returns the last logon time of par_user (the session user when empty) and fills the optional
    ''' ByRef outputs from the attributes written by save_userlogondata. The outputs are cleared
    ''' first, so a missing attribute yields an empty string. Without the file, the time comes from
    ''' legacy_logontime and the outputs stay empty.
    ''' </summary>
    Function read_logondata(Optional par_user As String = "", Optional ByRef par_ipaddress As String = "", Optional ByRef par_language As String = "", Optional ByRef par_usergroup As String = "", Optional ByRef par_clientuseragent As String = "") As DateTime
        If par_user = "" Then par_user = ic.Session.User
        Dim result As DateTime = DateTime.MinValue

        par_ipaddress = ""
        par_language = ""
        par_usergroup = ""
        par_clientuseragent = ""

        Dim filename As String = ic.Session().RootPath + "/users/" + par_user + "/logondata.xml"
        If Not My.Computer.FileSystem.FileExists(filename) Then
            Return legacy_logontime(par_user)
        End If

        Dim rdr As System.Xml.XmlTextReader = New System.Xml.XmlTextReader(filename)
        ' With XmlResolver set to Nothing, the reader resolves no external resources such as a
        ' DTD.
        rdr.XmlResolver = Nothing
        With rdr
            Do While .Read()
                Select Case .NodeType
                    Case System.Xml.XmlNodeType.Element

                        ' Attributes are read from every element in the file, not only the root,
                        ' and a missing logontime leaves DateTime.MinValue.
                        If .AttributeCount > 0 Then
                            While .MoveToNextAttribute()
                                Select Case .Name
                                    Case "logontime"
                                        result = veltemex.parseDateTime(.Value)
                                    Case "language"
                                        par_language = .Value()
                                    Case "ipaddress"
                                        par_ipaddress = .Value()
                                    Case "usergroup"
                                        par_usergroup = .Value()
                                    Case "clientuseragent"
                                        par_clientuseragent = .Value()
                                End Select
                            End While
                        End If
                    Case System.Xml.XmlNodeType.Text
                    Case System.Xml.XmlNodeType.Comment

                End Select

            Loop
            .Close()
        End With
        Return result
    End Function

    ''' <summary>
    ''' Falls back to the newest LastWriteTime among the files in users/&lt;user&gt;/history. With
    ''' no folder, no files or any exception while reading, it returns DateTime.MinValue.
    ''' </summary>
    Function legacy_logontime(ByVal par_user As String) As DateTime
        Dim result As DateTime = DateTime.MinValue
        Dim usersdirectory As String = ic.Session().RootPath + "/users/" + par_user + "/history"
        Try
            If IO.Directory.Exists(usersdirectory) Then
                Dim pdfdir As System.IO.DirectoryInfo = New IO.DirectoryInfo(usersdirectory)
                Dim files As IO.FileInfo() = pdfdir.GetFiles()
                For Each thefile As IO.FileInfo In files
                    ' MinValue marks nothing found yet: the first file seeds result, and later
                    ' files replace it only when newer; e.g. write times T1, T3, T2 in that order
                    ' leave T3.
                    If DateTime.Compare(result, DateTime.MinValue) = 0 Then
                        result = thefile.LastWriteTime
                    Else
                        If DateTime.Compare(result, thefile.LastWriteTime) < 0 Then result = thefile.LastWriteTime
                    End If
                Next
            End If

        Catch ex As Exception
            legacy_logontime = DateTime.MinValue
            Exit Function
        End Try
        legacy_logontime = result
    End Function

    ''' <summary>
    ''' Returns True only when a stored ticket has exactly this user name and key and build_valid
    ''' then marks it valid; returntext gets that ticket's unvalid_reason. The search stops at the
    ''' first match; with no match the result is False and returntext is not touched.
    ''' </summary>
    Function CheckTicket(ByVal ticket As String, ByVal user As String, ByVal ipaddress As String, ByVal ticketpath As String, Optional ByRef returntext As String = "") As Boolean
        CheckTicket = False
        For Each t As ticket In tickets
            If t.username = user And t.key = ticket Then
                t.build_valid()
                returntext = t.unvalid_reason
                CheckTicket = t.valid
                Exit For

            End If
        Next
        Slot().tickets.SetNull()
    End Function

    ''' <summary>
    ''' Reloads tickets from config\tickets\tickets.cis, creating the folder if needed and leaving
    ''' the list empty when the file is missing. Each line is decrypted and split on ";" into key,
    ''' user name, e-mail, creation time, creator, valid-until time and lock state, the layout
    ''' savetickets, ticket_requestnew and register write. A line with fewer than seven fields or a
    ''' time not in yyyyMMdd HH:mm:ss throws.
    ''' </summary>
    Sub build_tickets()
        tickets.Clear()
        Dim filename As String
        filename = ic.Session().RootPath + "\config\tickets\tickets.cis"
        If Not IO.Directory.Exists(ic.Session().RootPath + "\config\tickets") Then
            IO.Directory.CreateDirectory(ic.Session().RootPath + "\config\tickets")
        End If

        If Not IO.File.Exists(filename) Then Return

        ' The key is a short literal right-padded with "X" to eight characters; every encrypt and
        ' decrypt in this class builds it the same way, so a file written by one method stays
        ' readable by the others.
        Dim s As String = "s10"
        s = s.PadRight(8, "X")
        Dim allline() As String = IO.File.ReadAllLines(filename)

        For Each singleline As String In allline

            Dim singlelinedecrypted As String = Decrypt(singleline, s)
            Dim singlelinesplitted() As String = singlelinedecrypted.Split(";")
            ticket = tickets.AddNew()
            Dim line As Integer
            line = 0
            ticket.key = singlelinesplitted(0)
            ticket.username = singlelinesplitted(1)
            ticket.email = singlelinesplitted(2)
            ticket.created = Date.ParseExact(singlelinesplitted(3).Trim(), "yyyyMMdd HH:mm:ss", Nothing)
            ' A creator field holding the id TEXTSTRING_EMAIL is shown as its message text; any
            ' other value is taken literally.
            If singlelinesplitted(4) = "TEXTSTRING_EMAIL" Then
                ticket.createdby = ic.MessageText(singlelinesplitted(4))
            Else
                ticket.createdby = singlelinesplitted(4)
            End If
            ticket.valid_until = Date.ParseExact(singlelinesplitted(5).Trim(), "yyyyMMdd HH:mm:ss", Nothing)
            ' Only the exact word "locked" locks a ticket; savetickets writes either "locked" or
            ' "notlocked".
            If singlelinesplitted(6) = "locked" Then
                ticket.locked = True
            Else
                ticket.locked = False
            End If

        Next
        ' Every reload ends sorted with the tickets_sort ordering.
        sort_tickets()
    End Sub

    Sub sort_tickets()
        tickets.Sort(tickets_sort)
    End Sub

    ''' <summary>
    ''' Rewrites tickets.cis from the in-memory list, one encrypted line per ticket in the layout
    ''' build_tickets parses. Deleting a missing file does not throw, and WriteAllText replaces the
    ''' file in any case, so an empty list leaves an empty file.
    ''' </summary>
    Sub savetickets()
        Dim filename As String
        filename = ic.Session().RootPath + "\config\tickets\tickets.cis"
        If Not IO.Directory.Exists(ic.Session().RootPath + "\config\tickets") Then
            IO.Directory.CreateDirectory(ic.Session().RootPath + "\config\tickets")
        End If

        IO.File.Delete(filename)
        Dim result As String = ""
        For Each u As ticket In tickets
            Dim locked_ As String = ""
            If u.locked Then
                locked_ = "locked"
            Else
                locked_ = "notlocked"
            End If
            Dim singleline As String = u.key + ";" + u.username + ";" + u.email + ";" + u.created.ToString("yyyyMMdd HH:mm:ss") + ";" + u.createdby + ";" + u.valid_until.ToString("yyyyMMdd HH:mm:ss") + ";" + locked_

            Dim keystring As String = "s10"
            keystring = keystring.PadRight(8, "X")
            result = result + Encrypt(singleline, keystring) + vbCrLf
        Next

        IO.File.WriteAllText(filename, result)

    End Sub
    ''' <summary>
    ''' Rewrites ticketusers.cis as one encrypted "username;email;usergroup" line per ticket user,
    ''' the three-field form build_ticketusers reads.
    ''' </summary>
    Sub saveticketusers()
        Dim filename As String
        filename = ic.Session().RootPath + "\config\tickets\ticketusers.cis"
        If Not IO.Directory.Exists(ic.Session().RootPath + "\config\tickets") Then
            IO.Directory.CreateDirectory(ic.Session().RootPath + "\config\tickets")
        End If

        IO.File.Delete(filename)
        Dim result As String = ""
        For Each u As cisuser In ticketusers
            Dim singleline As String = u.username + ";" + u.email + ";" + u.usergroup

            Dim keystring As String = "s10"
            keystring = keystring.PadRight(8, "X")
            result = result + Encrypt(singleline, keystring) + vbCrLf
        Next

        IO.File.WriteAllText(filename, result)

    End Sub

    ''' <summary>
    ''' Reloads ticket users from ticketusers.cis, builds each user's action HTML, and counts
    ''' distinct user names to set license_message. Lines with only user name and e-mail get an
    ''' empty user group; a line without any ";" throws at the e-mail field.
    ''' </summary>
    Sub build_ticketusers()
        ticketusers.Clear()
        Dim filename As String
        filename = ic.Session().RootPath + "\config\tickets\ticketusers.cis"

        ' unique count criteria
        Dim usercount As New Dictionary(Of String, Boolean)

        If Not IO.Directory.Exists(ic.Session().RootPath + "\config\tickets") Then
            IO.Directory.CreateDirectory(ic.Session().RootPath + "\config\tickets")
        End If

        ' A missing file leaves the list empty and license_message unchanged.
        If Not IO.File.Exists(filename) Then Return


        Dim allline() As String = IO.File.ReadAllLines(filename)

        For Each singleline As String In allline
            Dim keystring As String = "s10"
            keystring = keystring.PadRight(8, "X")
            Dim singlelinedecrypted As String = Decrypt(singleline, keystring)
            Dim singlelinesplitted() As String = singlelinedecrypted.Split(";")
            ticketuser = ticketusers.AddNew()
            ticketuser.username = singlelinesplitted(0)
            ticketuser.email = singlelinesplitted(1)
            If singlelinesplitted.Length > 2 Then
                ticketuser.usergroup = singlelinesplitted(2)
            Else
                ticketuser.usergroup = ""
            End If

            ticketuser.build_ticketaction_html()

            ' update unique dict
            If Not usercount.ContainsKey(ticketuser.username) Then
                usercount.Add(ticketuser.username, True)
            End If
        Next

        ' check for license reach
        If (usercount.Count > ic.LicenseMaxUsers() + 5) Then
            ' The message appears only when distinct names exceed the licensed maximum by more
            ' than five; e.g. a maximum of 50 tolerates 55 names and reports at 56, with repeated
            ' names counted once.
            license_message = ic.MessageText("LICENSE_MAX_USERS", usercount.Count, ic.LicenseMaxUsers())
        Else
            license_message = ""
        End If

    End Sub

    ''' <summary>
    ''' Fills ticketusers_view with the ticket users whose group equals list_usergroup ("*" for all)
    ''' and whose logondate passes the list_logoninterval filter, then sorts it with
    ''' ticketusers_view_sort.
    ''' </summary>
    Sub build_ticketusers_view()
        ticketusers_view.Clear()

        Dim today As Date = Date.Today
        For Each ticketuser As cisuser In ticketusers

            ' filtering for usergroup
            If list_usergroup <> "*" AndAlso list_usergroup <> ticketuser.usergroup Then
                Continue For
            End If

            If Not logondate_matching(ticketuser) Then
                Continue For
            End If
            ticketusers_view.Add(ticketuser)
        Next

        sort_ticketusers_view()
    End Sub

    Sub sort_ticketusers_view()
        ticketusers_view.Sort(ticketusers_view_sort)
    End Sub

    ''' <summary>
    ''' Builds the group dropdown from the users that pass the logon-date filter, passing one value
    ''' per user with repeated groups included. If the selected list_usergroup belongs to none of
    ''' these users, it falls back to "*" and rebuilds the view, so calling this can change
    ''' ticketusers_view.
    ''' </summary>
    Sub build_dropdown_usergroup()
        dropdown_usergroup = ""
        Dim list_usergroupinclist As Boolean = list_usergroup = "*"
        Dim usergroup_value As New List(Of String)
        Dim usergroup_display As New List(Of String)
        For Each ticketuser As cisuser In ticketusers
            If Not logondate_matching(ticketuser) Then
                Continue For
            End If
            usergroup_value.Add(ticketuser.usergroup)
            usergroup_display.Add(ticketuser.usergroup)
            If Not list_usergroupinclist AndAlso ticketuser.usergroup = list_usergroup Then
                list_usergroupinclist = True
            End If
        Next

        dropdown_usergroup = build_dropdown(usergroup_value, usergroup_display)

        If Not list_usergroupinclist Then
            list_usergroup = "*"
            build_ticketusers_view()
        End If
    End Sub

    ''' <summary>
    ''' Applies the logon interval filter of date_matching to the user's logondate.
    ''' </summary>
    Function logondate_matching(ByVal c As cisuser) As Boolean
        Return date_matching(c.logondate)
    End Function

    ''' <summary>
    ''' Tests a date against list_logoninterval; "*" and any unknown code accept everything. Nothing
    ''' here means DateTime's default value, a date never set: M6- accepts it, every other code
    ''' rejects it. Limits count from today's midnight, so with D7 a date at any hour seven days
    ''' back passes, and a date exactly at the six-month limit passes both M6 and M6-. Future dates
    ''' pass every code except M6-.
    ''' </summary>
    Function date_matching(ByVal d As DateTime) As Boolean
        Select Case list_logoninterval
            Case "*"
            Case "M6-"
                '   Daten die länger als 6 Monate zurück liegen.
                If d <> Nothing AndAlso d > Date.Today.AddMonths(-6) Then
                    Return False
                End If
            Case "M6"
                '   Daten die genau 6 Monate oder weniger zurück liegen.
                If d = Nothing OrElse d < Date.Today.AddMonths(-6) Then
                    Return False
                End If
            Case "D30"
                '   Daten die genau 30 Tage oder weniger zurück liegen.
                If d = Nothing OrElse d < Date.Today.AddDays(-30) Then
                    Return False
                End If
            Case "D7"
                '   Daten die genau 7 Tage oder weniger zurück liegen.
                If d = Nothing OrElse d < Date.Today.AddDays(-7) Then
                    Return False
                End If

            Case "CD"
                '   Daten nur vom aktuellen Tag
                If d = Nothing OrElse d < Date.Today Then
                    Return False
                End If
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Loads ticketlogs.cis into ticketevents, turning each line's first field into display text.
    ''' Without the file it returns before clearing, so the previous list stays.
    ''' </summary>
    Sub build_ticketevents()
        Dim filename As String
        filename = ic.Session().RootPath + "\config\tickets\ticketlogs.cis"

        If Not IO.Directory.Exists(ic.Session().RootPath + "\config\tickets") Then
            IO.Directory.CreateDirectory(ic.Session().RootPath + "\config\tickets")
        End If

        If Not IO.File.Exists(filename) Then Return
        ticketevents.Clear()


        Dim allline() As String = IO.File.ReadAllLines(filename)

        For Each singleline As String In allline
            Dim singleevent As protocolevent = ticketevents.AddNew()
            Dim keystring As String = "s10"
            keystring = keystring.PadRight(8, "X")
            Dim singlelinedecrypted As String = Decrypt(singleline, keystring)
            Dim singlelinesplitted() As String = singlelinedecrypted.Split(";")


            ' The first field is a message id followed by up to four tab-separated arguments; e.g.
            ' "LOG_TICKET_REQUEST_SUCCESS<tab>ticket<tab>address" is resolved with two arguments,
            ' and more than four arguments leave the name empty.
            Dim eventnamesplitted() As String = singlelinesplitted(0).Split(Chr(9))
            Dim eventname As String = eventnamesplitted(0)
            Dim finaltext As String = ""
            Select Case eventnamesplitted.Length()
                Case 1
                    finaltext = ic.MessageText(eventname)
                Case 2
                    finaltext = ic.MessageText(eventname, eventnamesplitted(1))
                Case 3
                    finaltext = ic.MessageText(eventname, eventnamesplitted(1), eventnamesplitted(2))
                Case 4
                    finaltext = ic.MessageText(eventname, eventnamesplitted(1), eventnamesplitted(2), eventnamesplitted(3))
                Case 5
                    finaltext = ic.MessageText(eventname, eventnamesplitted(1), eventnamesplitted(2), eventnamesplitted(3), eventnamesplitted(4))
            End Select
            ' name now holds the resolved text, and ticket_saveloggedevents writes name back as it
            ' is.
            singleevent.name = finaltext
            singleevent.username = singlelinesplitted(1)
            ' The time must be in yyyyMMdd HH:mm:ss, the format ticket_saveloggedevents and
            ' ticket_logevent's callers use; other text throws.
            singleevent.occured = Date.ParseExact(singlelinesplitted(2).Trim(), "yyyyMMdd HH:mm:ss", Nothing)
            singleevent.ipaddress = singlelinesplitted(3)

        Next
        ticketevents.Sort("occured-")
    End Sub

    ''' <summary>
    ''' Rewrites ticketlogs.cis from ticketevents, one encrypted "name;user;time;ip" line per event,
    ''' creating the folder first; an empty list leaves an empty file.
    ''' </summary>
    Sub ticket_saveloggedevents()
        Dim result As String = ""
        Dim path As String = ic.Session().RootPath + "\config\tickets\"
        Dim filename As String = "ticketlogs.cis"
        If Not IO.Directory.Exists(path) Then
            IO.Directory.CreateDirectory(path)
        End If

        For Each event_ As protocolevent In ticketevents

            With event_
                Dim keystring As String = "s10"
                keystring = keystring.PadRight(8, "X")
                Dim singlelineencrypted As String = event_.name + ";" + event_.username + ";" + event_.occured.ToString("yyyyMMdd HH:mm:ss") + ";" + event_.ipaddress
                Dim singleeventlinewithcarrigereturn As String = Encrypt(singlelineencrypted, keystring) + vbCrLf

                result = result + singleeventlinewithcarrigereturn
            End With
        Next

        IO.File.WriteAllText(path + "\" + filename, result)
        result = ""
    End Sub
    ''' <summary>
    ''' Reloads the log, drops events more than 90 days from today in either direction, saves the
    ''' rest and reports. The loop runs backwards so RemoveAt does not shift entries still to be
    ''' visited. Days truncates: an event at 10:00 ninety-one days ago gives -90 and stays, one
    ''' ninety-two days ago is removed.
    ''' </summary>
    Sub ticket_deleteoldevents()
        build_ticketevents()

        For i = ticketevents.Count - 1 To 0 Step -1
            Dim event_ As protocolevent = ticketevents.Item(i)
            If Math.Abs(event_.occured.Subtract(Date.Today).Days) > 90 Then         ' if eventlog is older than X days then remove it.
                ticketevents.RemoveAt(i)
            End If
        Next

        ticket_saveloggedevents()

        ic.InfoMessage("INFO_TICKETEVENTS_CLEARED")
    End Sub

    ''' <summary>
    ''' Creates a random ticket for the current user, mails it, and only after a successful send
    ''' appends it to tickets.cis and logs the request. Length limits, validity days and character
    ''' rules come from the ticket settings. Any exception, including a missing setting or a bad
    ''' number, is returned as its message instead of the success text, and the result is what
    ''' on_logon shows.
    ''' </summary>
    Function ticket_requestnew(ByRef params() As Object, ByRef texts As Dictionary(Of String, String)) As String


        Try
            ticket_doBackup()
            Dim user_ As String = NormeLor.Any.UserSession.User
            Dim ipaddress_ As String = NormeLor.Any.UserSession.ClientIPAddress
            Dim rootpath_ As String = NormeLor.Any.UserSession.RootPath
            Dim mailtemplate_path As String = rootpath_ + "/config/tickets/views." + NormeLor.Any.UserSession.Language
            Dim mailtemplate_subject As String = "email_subject.txt"
            Dim mailtemplate_body As String = "email_body.txt"
            Dim n As Integer = 0
            ' params is read strictly by position, so the array built in on_logon must keep this
            ' order; a value of the wrong type makes CType throw, which the outer Catch returns as
            ' text.
            Dim smtphost As String = CType(params(n), String)
            n = n + 1
            Dim smtpport As Integer = CType(params(n), Integer)
            n = n + 1
            Dim smtpuser As String = CType(params(n), String)
            n = n + 1
            Dim smtppassword As String = CType(params(n), String)
            n = n + 1
            Dim smtpsendername As String = CType(params(n), String)
            n = n + 1
            Dim smtpsenderemail As String = CType(params(n), String)
            n = n + 1
            Dim smtpsslenabled As Boolean = CType(params(n), Boolean)
            n = n + 1

            Dim tickets_filename As String = rootpath_ + "\config\tickets\tickets.cis"
            Dim ticketusers_filename As String = rootpath_ + "\config\tickets\ticketusers.cis"

            If Not IO.Directory.Exists(rootpath_ + "\config\tickets") Then
                IO.Directory.CreateDirectory(rootpath_ + "\config\tickets")
            End If

            ' read configured settings
            Dim settings As New Dictionary(Of String, String)
            ticket.load_ticketsettings(settings, rootpath_)
            ' The settings validindays, minlength, maxlength, usecapital and usedigits must all
            ' exist, or the lookup throws and the request ends without mail.
            Dim validindays As Integer = Integer.Parse(settings("validindays"))
            Dim minlength As Integer = Integer.Parse(settings("minlength"))
            Dim maxlength As Integer = Integer.Parse(settings("maxlength"))
            Dim usecapital As String = settings("usecapital")
            Dim usedigits As String = settings("usedigits")

            ' Settings are clamped: minlength at least 3 and maxlength at least minlength; e.g.
            ' minlength 1 and maxlength 2 become 3 and 3.
            If minlength < 3 Then minlength = 3
            If maxlength < minlength Then maxlength = minlength

            ' email is this object's field, not a parameter; when it is empty the request ends
            ' with the no-valid-e-mail text and nothing is written.
            If email = "" Then
                Return texts("ERROR_TICKET_NOVALIDEMAIL")
            End If

            Dim initpass As String = ""
            ' Capitals and digits are used only when the setting reads exactly "yes".
            initpass = ticket_generateRandom(minlength, maxlength, usecapital = "yes", usedigits = "yes")

            ' Email Session


            Dim emailmessage As New System.Net.Mail.MailMessage
            Dim emailcredential As New System.Net.NetworkCredential
            Dim smtpclient As New System.Net.Mail.SmtpClient(smtphost, smtpport)

            emailmessage.From() = New System.Net.Mail.MailAddress((smtpsenderemail), (smtpsendername))
            emailmessage.To().Add(New System.Net.Mail.MailAddress((email)))
            emailmessage.Subject = "Ticket for CIS mobile"
            ' Subject and body can be replaced by text files in config/tickets/views.<language>;
            ' the body's @ticket@ becomes the ticket, and @validuntil@ becomes now plus
            ' validindays in short date form.
            If IO.File.Exists(mailtemplate_path + "/" + mailtemplate_subject) Then
                emailmessage.Subject = IO.File.ReadAllText(mailtemplate_path + "/" + mailtemplate_subject)
            End If

            Dim bodytext As String = "Ticket: @ticket@, valid until: @validuntil@"
            If IO.File.Exists(mailtemplate_path + "/" + mailtemplate_body) Then
                bodytext = IO.File.ReadAllText(mailtemplate_path + "/" + mailtemplate_body)
            End If
            bodytext = bodytext.Replace("@ticket@", initpass)
            bodytext = bodytext.Replace("@validuntil@", DateTime.Now().AddDays(validindays).ToShortDateString())
            emailmessage.Body() = bodytext
            emailmessage.IsBodyHtml() = False

            emailcredential.UserName() = smtpuser
            emailcredential.Password() = smtppassword


            ' An empty SMTP user name makes the client use default credentials; otherwise the
            ' configured user and password are sent. The timeout below is 10000 ms, ten seconds.
            If emailcredential.UserName = "" Then
                smtpclient.UseDefaultCredentials() = True
            Else
                smtpclient.UseDefaultCredentials() = False
                smtpclient.Credentials() = emailcredential
            End If
            smtpclient.EnableSsl() = smtpsslenabled

            smtpclient.Timeout() = 10000
            smtpclient.DeliveryMethod() = System.Net.Mail.SmtpDeliveryMethod.Network

            ' A failed send returns its message before the ticket line is written, so no ticket is
            ' stored that was not mailed.
            Try
                smtpclient.Send(emailmessage)
            Catch e As System.Net.Mail.SmtpException
                Return e.Message
            Catch e As Exception
                Return e.Message
            End Try

            Dim result As String = ""
            Dim pdfname_ As String = ""
            Dim s As String = "s10"
            s = s.PadRight(8, "X")
            ' Same seven-field layout build_tickets parses: the creator field is the resolved
            ' TEXTSTRING_EMAIL text passed in, and validity ends validindays from now.
            Dim singlelineencrypted As String = result + initpass + ";" + user_ + ";" + email + ";" + DateTime.Now.ToString("yyyyMMdd HH:mm:ss") + ";" + texts("TEXTSTRING_EMAIL") + ";" + DateTime.Now.AddDays(validindays).ToString("yyyyMMdd HH:mm:ss") + ";" + "notlocked"
            Dim singleticketlinewithcarrigereturn As String = Encrypt(singlelineencrypted, s) + vbCrLf


            ' Appending keeps the existing tickets; the logged event that follows stores the
            ' message id with ticket and address as tab-separated arguments, which
            ' build_ticketevents resolves with two arguments.
            IO.File.AppendAllText(tickets_filename, singleticketlinewithcarrigereturn)
            result = ""
            ' Logging Activity
            ticket_logevent(rootpath_ + "\config\tickets\", "ticketlogs.cis", "LOG_TICKET_REQUEST_SUCCESS" + vbTab + initpass + vbTab + email, user_, DateTime.Now, ipaddress_)
            Return texts("INFO" & ChrW(31) & "_TICKET_REQUEST_SUCCESS")
        Catch ex As Exception
            Return ex.Message
        End Try


    End Function

    ''' <summary>
    ''' Writes the preference fields as attributes of one usersettings element into
    ''' users/&lt;user&gt;/usersettings.xml in UTF-16, creating the folder and replacing the file;
    ''' load_usersettings reads the same attribute names.
    ''' </summary>
    Sub save_usersettings()
        Dim ue As New System.Text.UnicodeEncoding()
        Dim wrt_set As New System.Xml.XmlWriterSettings()
        wrt_set.Encoding = System.Text.Encoding.Unicode
        Dim filename As String = ic.Session().RootPath + "/users/" + ic.Session().User + "/usersettings.xml"
        If Not IO.Directory.Exists(ic.Session().RootPath + "/users/" + ic.Session().User) Then
            IO.Directory.CreateDirectory(ic.Session().RootPath + "/users/" + ic.Session().User)
        End If
        Dim wrt As System.Xml.XmlWriter = System.Xml.XmlWriter.Create(filename, wrt_set)
        wrt.WriteStartDocument()

        With wrt
            .WriteStartElement("usersettings")
            .WriteAttributeString("username", username)
            .WriteAttributeString("backgroundimage", backgroundimage)
            .WriteAttributeString("style", style)
            .WriteAttributeString("audio_volume", audio_volume)
            .WriteAttributeString("headericons", headericons)
            .WriteAttributeString("phoneicon", phoneicon)
            .WriteAttributeString("navigationmode", navigationmode)
            .WriteAttributeString("addoncontrol", addoncontrol)
            .WriteAttributeString("vkorg", vkorg)
            .WriteAttributeString("vtweg", vtweg)
            .WriteAttributeString("spart", spart)
            .WriteAttributeString("rs_arbidlist", rs_arbidlist)
            .WriteEndElement()
        End With
        wrt.Flush()
        wrt.Close()
    End Sub

    ''' <summary>
    ''' Sets defaults, creates the file from them on first use, then overwrites each field present
    ''' as an attribute. vkorg, vtweg, spart and rs_arbidlist get no default here, so they keep
    ''' their previous value when the file lacks them.
    ''' </summary>
    Sub load_usersettings()
        backgroundimage = "blue"
        style = "default"
        audio_volume = "100"
        phoneicon = "N"
        addoncontrol = "1"
        navigationmode = "K"
        headericons = ""

        Dim filename As String = ic.Session().RootPath + "/users/" + ic.Session().User + "/usersettings.xml"
        ' On first use, save_usersettings writes the defaults just set, so the reader below finds
        ' a file.
        If Not My.Computer.FileSystem.FileExists(filename) Then save_usersettings()
        Dim rdr As System.Xml.XmlTextReader = New System.Xml.XmlTextReader(filename)
        ' With XmlResolver set to Nothing, no external resources such as a DTD are resolved while
        ' reading.
        rdr.XmlResolver = Nothing
        With rdr
            Do While .Read()
                Select Case .NodeType
                    Case System.Xml.XmlNodeType.Element

                        If .AttributeCount > 0 Then
                            While .MoveToNextAttribute()
                                Select Case .Name
                                    Case "username"
                                        If Not ic.Session().User = .Value() Then

                                        End If
                                    Case "backgroundimage"
                                        backgroundimage = .Value()
                                    Case "style"
                                        style = .Value()
                                    Case "audio_volume"
                                        audio_volume = .Value()
                                    Case "headericons"
                                        headericons = .Value()
                                    Case "phoneicon"
                                        phoneicon = .Value()
                                    Case "navigationmode"
                                        navigationmode = .Value()
                                    Case "addoncontrol"
                                        addoncontrol = .Value()
                                    Case "vkorg"
                                        vkorg = .Value()
                                    Case "vtweg"
                                        vtweg = .Value()
                                    Case "spart"
                                        spart = .Value()
                                    Case "rs_arbidlist"
                                        rs_arbidlist = .Value()

                                End Select
                            End While
                        End If
                    Case System.Xml.XmlNodeType.Text
                    Case System.Xml.XmlNodeType.Comment

                End Select

            Loop
            .Close()
        End With


        '       Check for vkorg and vtweg
        '       if not set, then read in defaults from SAP
        If vkorg <> "" AndAlso vtweg <> "" AndAlso spart <> "" Then
            ' All three must be non-empty; a partial set leaves the dictionary values from SAP and
            ' configuration in place.
            dictionary.Insert("VKORG", vkorg)
            dictionary.Insert("VTWEG", vtweg)
            dictionary.Insert("SPART", spart)
        End If

    End Sub

    ''' <summary>
    ''' Scans the system's daily log files in logs, keeps the days that pass list_logoninterval, and
    ''' sums steps, step-weighted response time and distinct users per week. Three ChartDirector
    ''' charts are then rendered as PNGs under the session's temp charts folder. diagram_html
    ''' receives their image tags, or a placeholder image when no week has data, and
    ''' diagram_ticketusers_changelevel is raised in both cases.
    ''' </summary>
    Sub RequestDiagramTicketusers()
        Dim dir_logsdirectory As String = ic.Session().RootPath + "\logs"
        Dim fileprefix As String = dir_logsdirectory + "/" + ic.Session().SystemID + ".log."
        Dim lengthprefix As Integer = fileprefix.Length()
        Me.diagram_html = ""

        Dim diagramdate As New List(Of DateTime)
        Dim diagramsteps As New List(Of Integer)
        Dim diagramseconds As New List(Of Decimal)
        Dim diagramusers As New List(Of List(Of String))

        ' filtering for usergroup
        Dim UsergroupUserMatching As New Dictionary(Of String, Boolean)

        ' Files are named <SystemID>.log.<date...>; the ten characters right after the prefix are
        ' parsed as the file's date, and at least eleven characters must follow the prefix or the
        ' file is skipped.
        Dim files() As String = IO.Directory.GetFiles(dir_logsdirectory, ic.Session().SystemID + ".log.*")
        For Each file As String In files
            If file.Length() > lengthprefix + 10 Then
                Dim filedate As DateTime = parseDate(file.Substring(lengthprefix, 10))
                If date_matching(filedate) Then

                    ' Checking for matching time interval
                    Dim steps As Integer = 0
                    Dim seconds As Decimal = 0
                    Dim users As New List(Of String)
                    Dim lines() As String = IO.File.ReadAllLines(file)
                    For Each line As String In lines
                        ' Only lines containing Steps=, AvgTime= and User= after position 0 count;
                        ' each value runs to the next tab, or for AvgTime to "sec". E.g.
                        ' "x<tab>Steps=12<tab>AvgTime=0.8sec<tab>User=abc<tab>" gives 12 steps,
                        ' 0.8 seconds and user ABC.
                        Dim stepsstart As Integer = line.IndexOf("Steps=")
                        Dim secondsstart As Integer = line.IndexOf("AvgTime=")
                        Dim usersstart As Integer = line.IndexOf("User=")
                        If stepsstart > 0 AndAlso secondsstart > 0 AndAlso usersstart > 0 Then
                            stepsstart = stepsstart + "Steps=".Length
                            secondsstart = secondsstart + "AvgTime=".Length
                            usersstart = usersstart + "User=".Length
                            Dim stepsstop As Integer = line.Substring(stepsstart).IndexOf(vbTab)
                            Dim secondsstop As Integer = line.Substring(secondsstart).IndexOf("sec")
                            Dim usersstop As Integer = line.Substring(usersstart).IndexOf(vbTab)
                            If stepsstop > 0 AndAlso secondsstop > 0 AndAlso usersstop > 0 Then
                                Try
                                    Dim stepsvalue As Integer = Integer.Parse(line.Substring(stepsstart, stepsstop))
                                    ' AvgTime is parsed with en-US rules, so a point is the
                                    ' decimal separator whatever the server culture; a line that
                                    ' fails to parse is dropped by the empty Catch.
                                    Dim secondsvalue As Decimal = Decimal.Parse(line.Substring(secondsstart, secondsstop), Globalization.NumberStyles.Any, New Globalization.CultureInfo("en-US"))
                                    Dim uservalue As String = line.Substring(usersstart, usersstop).ToUpper()

                                    Dim match_usergroupuser As Boolean = True
                                    ' With a group filter, each log user name is matched
                                    ' case-insensitively against the ticket users once and the
                                    ' result is cached in UsergroupUserMatching; names without a
                                    ' ticket user never match.
                                    If list_usergroup <> "*" Then
                                        If UsergroupUserMatching.ContainsKey(uservalue) Then
                                            match_usergroupuser = UsergroupUserMatching(uservalue)
                                        Else
                                            match_usergroupuser = False
                                            For Each u As cisuser In ticketusers
                                                If u.username.ToUpper = uservalue Then
                                                    match_usergroupuser = (u.usergroup = list_usergroup)
                                                    Exit For
                                                End If
                                            Next
                                            UsergroupUserMatching.Add(uservalue, match_usergroupuser)
                                        End If
                                    End If

                                    If match_usergroupuser Then
                                        ' Entries with zero steps or an average of 20 seconds or
                                        ' more are ignored. Summing average times steps lets chart
                                        ' 2 divide by the step total for a weighted mean: 10 steps
                                        ' at 0.5 s and 30 at 1.0 s give 35 / 40 = 0.875 s.
                                        If stepsvalue > 0 AndAlso secondsvalue < 20 Then
                                            steps += stepsvalue
                                            seconds += secondsvalue * stepsvalue  ' weight of average by number of steps
                                            If Not users.Contains(uservalue) Then users.Add(uservalue)
                                        End If
                                    End If
                                Catch ex As Exception
                                End Try
                            End If
                        End If
                    Next
                    If steps > 0 Then

                        ' Assign value to weekly timefield
                        Dim dayofweek As Integer = (filedate.DayOfWeek + 6) Mod 7   ' dayofweek start with sunday=0, switch to monday=0
                        ' datekey is the Monday of the file's week; e.g. a Wednesday (DayOfWeek 3)
                        ' gives (3+6) Mod 7 = 2 and steps back two days, while a Sunday gives 6.
                        Dim datekey As Date = filedate.AddDays(-dayofweek)
                        ' Days of the same week add their steps and weighted seconds, and users
                        ' are merged without duplicates, so chart 1 counts distinct users per
                        ' week.
                        If diagramdate.Contains(datekey) Then
                            Dim index As Integer = diagramdate.IndexOf(datekey)
                            diagramsteps(index) += steps
                            diagramseconds(index) += seconds
                            For Each user As String In users
                                If Not diagramusers(index).Contains(user) Then
                                    diagramusers(index).Add(user)
                                End If
                            Next
                        Else
                            diagramdate.Add(datekey)
                            diagramsteps.Add(steps)
                            diagramseconds.Add(seconds)
                            diagramusers.Add(users)
                        End If
                    End If
                End If

            End If
        Next

        ' Images go to <root>\<temp>\charts\<user>; CreateDirectory does nothing when the folder
        ' exists, and the tick count gives each call's files new names.
        Dim directory_ As [String] = ic.Session().RootPath + "\" + ic.Session().TempPath + "\charts\" + ic.Session().User
        ' CHARTFAC scales every pixel size and font of the chart, while the img tags keep a
        ' display size of 950 by 500.
        Dim facf As Integer = CHARTFAC
        IO.Directory.CreateDirectory(directory_)

        Dim uniquefile As String = System.DateTime.Now.Ticks.ToString()

        If diagramdate.Count = 0 Then
            Me.diagram_html = "<img alt='' ' style='width:97px; height:45px;' src='./images/diagram_empty.png'>"
            diagram_ticketusers_changelevel += 1    ' incrementing this valu triggers the menu_reports to reload
            Return
        End If

        Dim bgcolor As Integer = RGB(250, 250, 250)

        ' Chart 1 plots distinct users per week, chart 2 seconds per step, and chart 3 the
        ' weighted seconds turned into minutes and divided by the week's users; e.g. 35 s and 2
        ' users give 35 / 60 / 2, about 0.29. Titles come from message ids numbered 1 to 3.
        For I = 1 To 3


            ' dx and y0 share diagramdate's index order, so each value stays aligned with its
            ' week.
            Dim dx() As Date = New DateTime((diagramdate.Count) - 1) {}
            Dim y0() As Double = New Double((diagramdate.Count) - 1) {}
            Dim cou As Integer = 0

            For Each da As Date In diagramdate
                dx(cou) = da
                Select Case I
                    Case 1
                        y0(cou) = diagramusers(cou).Count
                    Case 2
                        y0(cou) = diagramseconds(cou) / diagramsteps(cou)
                    Case 3
                        y0(cou) = diagramseconds(cou) / 60 / diagramusers(cou).Count
                End Select

                cou += 1
            Next


            ChartDirector.Chart.setLicenseCode("YOUR-CHARTDIRECTOR-LICENSE-CODE")
            Dim c As ChartDirector.XYChart = New ChartDirector.XYChart((facf * 950), (facf * 500), &HEEEEFF)

            c.setRoundedFrame()
            c.xAxis().setMultiFormat(ChartDirector.Chart.StartOfDayFilter(), "<*font=Helvetica*>{value|dd mmm yyyy}", ChartDirector.Chart.StartOfMonthFilter(), "-{value|mmm}")
            c.setPlotArea((facf * 80), (facf * 60), (facf * 800), (facf * 400), &HFFFFFF, -1, -1, &HC0C0C0, -1)
            c.addLegend((facf * 100), (facf * 50), False, "Helvetica", (facf * 10)).setBackground(&HFF000000)

            Dim b As ChartDirector.TextBox = c.addTitle(ic.MessageText("TEXTSTRING_DIAGRAM_TICKETUSERS_" + I.ToString() + "_TITLE"), "Helvetica", (facf * 11), &HFFFFFF)
            ' The title background and series colours come from colordictionary for the user's
            ' style, whose first entry colours the title.
            b.setBackground(colordictionary(style)(0))
            b.setMargin2((facf * 0), (facf * 0), (facf * 10), (facf * 10))

            c.xAxis().setTitle(ic.MessageText("TEXTSTRING_DIAGRAM_TICKETUSERS_" + I.ToString() + "_TITLEX"), "Helvetica", (facf * 11))
            c.setColors2(&HFFFF0008, colordictionary(style))

            c.xAxis().setLabelStep(1)
            c.yAxis().setTickDensity(25)
            c.xAxis().setLabelStyle("Helvetica", facf * 9)
            c.yAxis().setTitle(ic.MessageText("TEXTSTRING_DIAGRAM_TICKETUSERS_" + I.ToString() + "_TITLEY"), "Helvetica", facf * 11)
            c.yAxis().setAutoScale(0.1, 0.1)
            c.yAxis().setLabelStyle("Helvetica", facf * 9)
            Dim scatterLayer As ChartDirector.ScatterLayer = c.addScatterLayer(ChartDirector.Chart.CTime(dx), y0, Nothing, 17, (facf * 10), bgcolor)

            ' Create the trend line Object
            Dim y(y0.Count() - 1) As Double
            ' The trend layer gets its own copy of the plotted values.
            For idx = 0 To y0.Count() - 1
                y(idx) = y0(idx)
            Next

            Dim trendLayer As ChartDirector.TrendLayer = c.addTrendLayer(ChartDirector.Chart.CTime(dx), y, CType(&H8000, Integer), ic.MessageText("TEXTSTRING_DIAGRAM_TREND"))
            trendLayer.setLineWidth(2)

            Dim fileresult As ChartDirector.BaseChart = c

            Dim fileresultimage As System.Drawing.Image = fileresult.makeImage()
            ' Backslashes become the platform separator before saving; the img src below reaches
            ' the same file through a relative path with forward slashes.
            fileresultimage.Save((directory_ + "\diagram_" + uniquefile + "." + I.ToString() + ".png").Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)

            Me.diagram_html = Me.diagram_html + "<br><img alt=''  style='width:950px; height:500px;' src='../../../" + ic.Session().TempPath + "/charts/" + ic.Session().User + "/diagram_" + uniquefile + "." + I.ToString() + ".png'><br><br>"
        Next
        diagram_ticketusers_changelevel += 1    ' incrementing this valu triggers the menu_reports to reload

    End Sub


    ''' <summary>
    ''' Handles a demo sign-up: it derives a user name from the e-mail, adds the ticket user when
    ''' new, writes a five-character ticket valid for 60 days to tickets.cis and logs it. It then
    ''' mails the credentials to the registrant and a form summary to the sender address. SMTP
    ''' errors are reported through EMAIL_SMTP_ERROR after the ticket is already stored.
    ''' </summary>
    Sub register()
        mycisconfig.myuser = Me

        mycisconfig.load()
        Dim params() As Object = {mycisconfig.smtp_host, mycisconfig.smtp_port, mycisconfig.smtp_username, mycisconfig.smtp_password, mycisconfig.smtp_sender_name, mycisconfig.smtp_sender_email, mycisconfig.smtp_ssl_enabled}

        ic.LogEvent("Registrierungsanfrage für CIS mobile Demo: " & demoregister_name & " " & demoregister_email & " " & demoregister_company & " " & demoregister_country)

        ' Ticket users are reloaded first so the duplicate check below sees the current file.
        build_ticketusers()
        Me.ticketuser = New cisuser()
        If demoregister_email.IndexOf("@") < 0 Then
            ic.ErrorMessage("ERROR_TICKET_NOVALIDEMAIL")
        End If
        ' The user name is everything before the first "@"; e.g. "name@host" gives "name".
        ticketuser.username = demoregister_email.Substring(0, demoregister_email.IndexOf("@"))
        ticketuser.email = demoregister_email
        Dim newuser As Boolean = False
        ' newuser is set when a ticket user with the same name and e-mail (compared after
        ' trimming) exists, and then no user is added; the same name in any case with a different
        ' e-mail raises ERROR_TICKET_NOVALIDEMAIL.
        For Each u As cisuser In ticketusers
            If ticketuser.username.Trim() = u.username.Trim() AndAlso ticketuser.email.Trim() = u.email.Trim() Then
                newuser = True
            ElseIf String.Equals(ticketuser.username.Trim(), u.username.Trim(), StringComparison.OrdinalIgnoreCase) AndAlso Not String.Equals(ticketuser.email.Trim(), u.email.Trim(), StringComparison.OrdinalIgnoreCase) Then
                ic.ErrorMessage("ERROR_TICKET_NOVALIDEMAIL")
            End If
        Next
        If Not newuser Then
            ' saveticketusers rewrites the whole file, including the users just loaded.
            ticketusers.Add(ticketuser)
            saveticketusers()
        End If

        ' initpass
        ticket_logevent(ic.Session().RootPath + "\config\tickets\", "ticketlogs.cis", ticketuser.username, "anonymous", DateTime.Now, ic.Session().ClientIPAddress)
        Dim initpass As String = ""
        ' The ticket has exactly five characters, without capitals or digits, unlike
        ' ticket_requestnew, which uses the configured settings.
        initpass = ticket_generateRandom(5, 5, False, False)

        '   write file
        Dim tickets_filename As String = NormeLor.Any.UserSession.RootPath & "\config\tickets\tickets.cis"
        Dim result As String = ""
        Dim pdfname_ As String = ""
        Dim s As String = "s10"
        s = s.PadRight(8, "X")
        ' Same seven-field layout as ticket_requestnew, with the resolved TEXTSTRING_EMAIL text as
        ' creator and validity fixed at 60 days.
        Dim singlelineencrypted As String = result + initpass + ";" + ticketuser.username + ";" + demoregister_email + ";" + DateTime.Now.ToString("yyyyMMdd HH:mm:ss") + ";" + ic.MessageText("TEXTSTRING_EMAIL") + ";" + DateTime.Now.AddDays(60).ToString("yyyyMMdd HH:mm:ss") + ";" + "notlocked"
        Dim singleticketlinewithcarrigereturn As String = Encrypt(singlelineencrypted, s) + vbCrLf


        IO.File.AppendAllText(tickets_filename, singleticketlinewithcarrigereturn)
        result = ""
        ' Logging Activity
        ticket_logevent(ic.Session().RootPath + "\config\tickets\", "ticketlogs.cis", "LOG_TICKET_REQUEST_SUCCESS" + vbTab + initpass + vbTab + demoregister_email, "anonymous", DateTime.Now, ic.Session().ClientIPAddress)


        ' Email Session

        Dim email_to_user As New System.Net.Mail.MailMessage()
        Dim email_to_admin As New System.Net.Mail.MailMessage()
        Dim emailcredential As New System.Net.NetworkCredential
        Dim smtpclient As New System.Net.Mail.SmtpClient(mycisconfig.smtp_host, mycisconfig.smtp_port)

        email_to_user.From() = New System.Net.Mail.MailAddress(mycisconfig.smtp_sender_email, mycisconfig.smtp_sender_name)
        email_to_admin.From() = New System.Net.Mail.MailAddress(mycisconfig.smtp_sender_email, mycisconfig.smtp_sender_name)

        email_to_user.To().Add(New System.Net.Mail.MailAddress(demoregister_email, demoregister_prename & " " & demoregister_name))
        email_to_user.Bcc().Add(New System.Net.Mail.MailAddress("office@qualeto.example", "Qualeto"))
        email_to_user.Bcc().Add(New System.Net.Mail.MailAddress("sales@qualeto.example", "Qualeto"))

        email_to_admin.To().Add(New System.Net.Mail.MailAddress(mycisconfig.smtp_sender_email, mycisconfig.smtp_sender_name))
        email_to_admin.CC().Add(New System.Net.Mail.MailAddress("sales@qualeto.example", "Sam Sample"))
        email_to_admin.CC().Add(New System.Net.Mail.MailAddress("partner@partner.example", "Alex Example"))

        ' The admin mail carries all form fields, the derived user name and the ticket as plain
        ' text.
        email_to_admin.Subject = "Formulardaten für CIS mobile Demo"
        Dim fullemail As String = ""
        fullemail += "Name: " & demoregister_name & vbCrLf
        fullemail += "Vorname: " & demoregister_prename & vbCrLf
        fullemail += "Firma: " & demoregister_company & vbCrLf
        fullemail += "E-Mail: " & demoregister_email & vbCrLf
        fullemail += "Telefon: " & demoregister_phone & vbCrLf
        fullemail += "Benutzername: " & ticketuser.username & vbCrLf
        fullemail += "Land: " & demoregister_country & vbCrLf
        fullemail += "Ticket: " & initpass & vbCrLf
        email_to_admin.Body() = fullemail
        email_to_admin.IsBodyHtml() = False

        ' The registrant's mail follows the session language: de and fr get their own text, and en
        ' and every other language get the English one.
        Select Case ic.Session.Language.ToLower()

            Case "de"
                email_to_user.Subject = "Registrierung für CIS mobile Demo"
                email_to_user.Body() = Me.register_email_german(initpass)

            Case "fr"
                email_to_user.Subject = "Inscription pour la démo CIS mobile"
                email_to_user.Body() = Me.register_email_french(initpass)

            Case "en"
                email_to_user.Subject = "Registration for CIS mobile demo"
                email_to_user.Body() = Me.register_email_english(initpass)

            Case Else
                email_to_user.Subject = "Registration for CIS mobile demo"
                email_to_user.Body() = Me.register_email_english(initpass)
        End Select


        email_to_user.IsBodyHtml() = False

        emailcredential.UserName() = mycisconfig.smtp_username
        emailcredential.Password() = mycisconfig.smtp_password

        ' Same credential rule as ticket_requestnew: an empty SMTP user means default credentials.
        If emailcredential.UserName = "" Then
            smtpclient.UseDefaultCredentials() = True
        Else
            smtpclient.UseDefaultCredentials() = False
            smtpclient.Credentials() = emailcredential
        End If

        smtpclient.EnableSsl() = mycisconfig.smtp_ssl_enabled

        smtpclient.Timeout() = 10000
        smtpclient.DeliveryMethod() = System.Net.Mail.SmtpDeliveryMethod.Network
        ' Both mails use the same client in sequence, so a failure on the first leaves the second
        ' unsent.
        Try
            smtpclient.Send(email_to_user)
            smtpclient.Send(email_to_admin)

        Catch e As System.Net.Mail.SmtpException
            ic.ErrorMessage("EMAIL_SMTP_ERROR", e.ToString(), e.Source())

        Catch e As Exception
            ic.ErrorMessage("EMAIL_SMTP_ERROR", e.Message, e.Source())
        End Try

        ic.InfoMessage("REGISTRIERUNG_ABGESCHLOSSEN")

    End Sub


    Sub exit_logoff()

        NormeLor.Any.UserSession.Logoff()

    End Sub

    ''' <summary>
    ''' Builds the German plain-text body; the password line repeats the user name and the ticket
    ''' line shows initpass, as in the French and English variants.
    ''' </summary>
    Function register_email_german(ByVal initpass As String) As String
        Dim builder As New System.Text.StringBuilder()
        builder.AppendLine("Sehr geehrte(r) " & demoregister_prename & " " & demoregister_name & ",")
        builder.AppendLine("")
        builder.AppendLine("vielen Dank für Ihre Registrierung und Ihr Interesse an CIS mobile!")
        builder.AppendLine("")
        builder.AppendLine("Sie können sich nun mit folgenden Daten am Demosystem anmelden:")
        builder.AppendLine("")
        builder.AppendLine("Benutzername: " & ticketuser.username)
        builder.AppendLine("Passwort: " & ticketuser.username)
        builder.AppendLine("Ticket: " & initpass)
        builder.AppendLine("")
        builder.AppendLine("Falls Ihnen die Demo gefällt, würden wir uns über eine Rückmeldung freuen,")
        builder.AppendLine("mehr Informationen finden Sie unter www.product-info.example")
        builder.AppendLine("")
        builder.AppendLine("Schöne Grüße,")
        builder.AppendLine("Sam Sample")
        builder.AppendLine("")
        builder.AppendLine("Qualeto GmbH")
        builder.AppendLine("www.qualeto.example")
        builder.AppendLine("")

        Return builder.ToString
    End Function
    ''' <summary>
    ''' French variant of the registration body, with the same credential lines.
    ''' </summary>
    Function register_email_french(ByVal initpass As String) As String
        Dim builder As New System.Text.StringBuilder()
        builder.AppendLine("Madame / Monsieur " & demoregister_prename & " " & demoregister_name & ",")
        builder.AppendLine("")
        builder.AppendLine("nous vous remercions pour l’intérêt que vous portez à notre solution CIS mobile")
        builder.AppendLine("et votre demande de données de connexion pour vos tests.")
        builder.AppendLine("")
        builder.AppendLine("Vous pouvez vous connecter à notre système de démonstration avec les données suivantes:")
        builder.AppendLine("")
        builder.AppendLine("Nom d'utilisateur: " & ticketuser.username)
        builder.AppendLine("Mot de passe: " & ticketuser.username)
        builder.AppendLine("Ticket: " & initpass)
        builder.AppendLine("")
        builder.AppendLine("Nous vous souhaitons beaucoup de succès pour vos tests.")
        builder.AppendLine("")
        builder.AppendLine("N’hésitez pas à nous contacter si vous avez des questions ou pour nous faire part de vos impressions et suggestions.")
        builder.AppendLine("")
        builder.AppendLine("Vous trouvez également plus d’informations sur CIS mobile sous:")
        builder.AppendLine("www.product-info.example")
        builder.AppendLine("")
        builder.AppendLine("Salutations,")
        builder.AppendLine("Sam Sample")
        builder.AppendLine("")
        builder.AppendLine("Qualeto GmbH")
        builder.AppendLine("www.qualeto.example")
        Return builder.ToString

    End Function
    ''' <summary>
    ''' English variant, also used for every language without its own text.
    ''' </summary>
    Function register_email_english(ByVal initpass As String) As String
        Dim builder As New System.Text.StringBuilder()
        builder.AppendLine("Dear " & demoregister_prename & " " & demoregister_name & ",")
        builder.AppendLine("")
        builder.AppendLine("Thank you for your registration and your interest in CIS mobile!")
        builder.AppendLine("")
        builder.AppendLine("You can now log in with the following data on the Demo System:")
        builder.AppendLine("")
        builder.AppendLine("Username: " & ticketuser.username)
        builder.AppendLine("Password: " & ticketuser.username)
        builder.AppendLine("Ticket: " & initpass)
        builder.AppendLine("")
        builder.AppendLine("If you like the demo, we would be pleased about feedback,")
        builder.AppendLine("for more information, see www.product-info.example")
        builder.AppendLine("")
        builder.AppendLine("Kind regards,")
        builder.AppendLine("Sam Sample")
        builder.AppendLine("")
        builder.AppendLine("Qualeto GmbH")
        builder.AppendLine("www.qualeto.example")
        Return builder.ToString

    End Function


    ''' <summary>
    ''' Returns MYPERNR from the dictionary, as stored by read_sap_usersettings, and raises
    ''' ERROR_PERNR_MISSING when it is empty.
    ''' </summary>
    Function mypernr() As String
        Dim result As String = dictionary.GetItem("MYPERNR")
        If result = "" Then ic.ErrorMessage("ERROR_PERNR_MISSING")
        Return result
    End Function

    ''' <summary>
    ''' Returns MYBPNUM, which may come from a SET row or from the addon's pernr or kunnr parameter,
    ''' and raises ERROR_BPNUM_MISSING when it is empty.
    ''' </summary>
    Function mybpnum() As String
        Dim result As String = dictionary.GetItem("MYBPNUM")
        If result = "" Then ic.ErrorMessage("ERROR_BPNUM_MISSING")
        Return result
    End Function

End Class
