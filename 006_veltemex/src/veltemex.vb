' Holds the screen logic of the veltemex partial class: a holiday badge for the page header,
' authorization checks for a fixed set of transaction codes, a logon test for a GUI session, and
' upkeep of access tickets and of the users they are issued to. The HTML built here calls handlers
' such as xmas_explanation or ticket_goto_ticketusers back by name through S10Apply, and handlers
' move between screens with ic.NextScreen. Ticket and ticket-user handlers check the current
' ticket or ticketuser, update the lists in myuser, save them, rebuild their views and write a log
' event, in that order. Shared fields are common to every instance in the process, while
' tcode_dictionary and the holiday flags belong to a single instance.
Imports System.Web
Imports System.Web.HttpContext
Imports System.Xml
Imports System.IO
Imports NormeLor
Imports WebGui
Imports System.Collections.Generic
Imports Newtonsoft.Json.Linq
Imports Microsoft.SqlServer.Server
Imports s10cisaddon

Partial Public Class veltemex
    Inherits S10_veltemex

    Public Shared ini_loaded As Boolean

    ''' <summary>
    ''' Shared, so one reference is seen by every instance in the process.
    ''' </summary>
    Public Shared mys10cis As veltemex

    ''' <summary>
    ''' Xmas_active chooses between the badge and the company logo in build_xmas_logo_html; the
    ''' other four flags each add one to the badge count there.
    ''' </summary>
    Public Xmas_active As Boolean = False
    Public Xmas_performance As Boolean = False
    Public Xmas_contact As Boolean = False
    Public Xmas_offer As Boolean = False
    ''' <summary>
    ''' Set by xmas_save after a successful entry, so further calls on the same instance write
    ''' nothing.
    ''' </summary>
    Public Xmas_issolved As Boolean = False

    ''' <summary>
    ''' Shared, so concurrent calls of test_logon_sapgui from different sessions replace each
    ''' other's reference.
    ''' </summary>
    Public Shared sapgui As guinet.sapguisession = Nothing

    Public Shared reportcond_default As String = ""

    Public Shared dictionary As New cisdictionary

    Public Shared colordictionary As New Dictionary(Of String, Integer())

    Public Shared sapconnect As String
    Public Shared sapconnectclient As String
    Public Shared sapconnectuser As String
    Public Shared sapconnectpassword As String

    Public Shared html2pdfstring As String

    Private Shared addonassembly As System.Reflection.Assembly = Nothing
    Private Shared addontype As Type = Nothing

    Private Shared addondict As New Dictionary(Of String, System.Reflection.MethodInfo)

    ''' <summary>
    ''' Unit labels in ascending powers, indexed from zero for bytes.
    ''' </summary>
    Private Shared suffix As String() = {"B", "KB", "MB", "GB"}

    ''' <summary>
    ''' Separator character used when favorites are stored as one string.
    ''' </summary>
    Public Const favorites_delimiter As String = "|"

    Private Const HiQPdfLicense As String = "YOUR_HIQPDF_LICENSE_KEY"
    Public Const ChartDirectorRedistributeLicense As String = "YOUR_CHARTDIRECTOR_LICENSE_KEY"

    Public Shared CHARTFAC As Integer = 2
    Public Shared CLASSIFICATION_NO_SELECTION As String = "???"
    ''' <summary>
    ''' VB's RGB packs red + green*256 + blue*65536, so this is 240 + 46080 + 11796480 = 11842800.
    ''' </summary>
    Public Shared rgb_pos_cancelled As Integer = RGB(240, 180, 180)

    ''' <summary>
    ''' Builds one of six header snippets from the holiday flags. The four sub-flags are counted,
    ''' and for counts 0 to 2 four icons are drawn with count+1 of them coloured and the rest grey;
    ''' for example contact and offer set gives count 2, so one grey and three coloured icons. Count
    ''' 3 adds a tree and links to xmas_solved instead of xmas_explanation, and count 4 adds a tree
    ''' and a present with no click handler. Because each image is aligned right, the first image in
    ''' the string appears rightmost.
    ''' </summary>
    Public Sub build_xmas_logo_html()
        Dim countxmas As Integer = 0
        xmas_logo_html = ""
        If Xmas_active Then
            If Xmas_contact Then
                countxmas += 1
            End If
            If Xmas_performance Then
                countxmas += 1
            End If
            If Xmas_offer Then
                countxmas += 1
            End If
            If Xmas_issolved Then
                countxmas += 1
            End If
            Dim prefix1 As String
            prefix1 = " style='width:48px;padding-top:10px;cursor:pointer;' onclick='S10Apply(""xmas_explanation"");return false;' "
            Select Case countxmas
                Case 0
                    xmas_logo_html = "<img" + prefix1 + " align='right' style='width:48px;padding-top:10px;'  src='../../../icons/xmas_grey.png'>"
                    xmas_logo_html += "<img " + prefix1 + "align='right' style='width:48px;padding-top:10px;'  src='../../../icons/xmas_grey.png'>"
                    xmas_logo_html += "<img " + prefix1 + "align='right' style='width:48px;padding-top:10px;'  src='../../../icons/xmas_grey.png'>"
                    xmas_logo_html += "<img " + prefix1 + "align='right' style='width:48px;padding-top:10px;'  src='../../../icons/xmas.png'>"
                Case 1
                    xmas_logo_html = "<img " + prefix1 + "align='right' style='width:48px;padding-top:10px;'  src='../../../icons/xmas_grey.png'>"
                    xmas_logo_html += "<img" + prefix1 + " align='right' style='width:48px;padding-top:10px;'  src='../../../icons/xmas_grey.png'>"
                    xmas_logo_html += "<img " + prefix1 + "align='right' style='width:48px;padding-top:10px;'  src='../../../icons/xmas.png'>"
                    xmas_logo_html += "<img " + prefix1 + "align='right' style='width:48px;padding-top:10px;'  src='../../../icons/xmas.png'>"
                Case 2
                    xmas_logo_html = "<img " + prefix1 + "align='right' style='width:48px;padding-top:10px;'  src='../../../icons/xmas_grey.png'>"
                    xmas_logo_html += "<img " + prefix1 + "align='right' style='width:48px;padding-top:10px;'  src='../../../icons/xmas.png'>"
                    xmas_logo_html += "<img " + prefix1 + "align='right' style='width:48px;padding-top:10px;'  src='../../../icons/xmas.png'>"
                    xmas_logo_html += "<img " + prefix1 + "align='right' style='width:48px;padding-top:10px;'  src='../../../icons/xmas.png'>"
                Case 3
                    ' At count 3 the click target changes, so the user is led to the entry form
                    ' handled by xmas_save.
                    Dim prefix3 As String = " style='width:48px;padding-top:10px;cursor:pointer;' onclick='S10Apply(""xmas_solved"");return false;' "
                    xmas_logo_html = "<img" + prefix3 + "align='right'  src='../../../icons/xmas.png'>"
                    xmas_logo_html += "<img" + prefix3 + "align='right' src='../../../icons/xmas.png'>"
                    xmas_logo_html += "<img" + prefix3 + "align='right' src='../../../icons/xmas.png'>"
                    xmas_logo_html += "<img" + prefix3 + "align='right' src='../../../icons/xmas.png'>"
                    xmas_logo_html += "<img" + prefix3 + "align='right' src='../../../icons/xmas_tree.png'>"
                Case 4
                    xmas_logo_html = "<img align='right' style='width:48px;padding-top:10px;'  src='../../../icons/xmas.png'>"
                    xmas_logo_html += "<img align='right' style='width:48px;padding-top:10px;'  src='../../../icons/xmas.png'>"
                    xmas_logo_html += "<img align='right' style='width:48px;padding-top:10px;'  src='../../../icons/xmas.png'>"
                    xmas_logo_html += "<img align='right' style='width:48px;padding-top:10px;'  src='../../../icons/xmas.png'>"
                    xmas_logo_html += "<img align='right' style='width:48px;padding-top:10px;'  src='../../../icons/xmas_tree.png'>"
                    xmas_logo_html += "<img align='right' style='width:48px;padding-top:10px;'  src='../../../icons/xmas_present.png'>"
            End Select
        Else
            ' With the holiday badge off, only the company logo is shown and every sub-flag is
            ' ignored.
            xmas_logo_html = "<img align='right' style='padding-top:10px;'  src='../../../config/images/companylogo.png'>"
        End If
    End Sub

    Public Sub xmas_solved()
        ic.NextScreen("menu_xmas", "")
    End Sub
    Public Sub xmas_explanation()
        ic.NextScreen("menu_xmas_explanation", "")
    End Sub
    ''' <summary>
    ''' Appends one tab-separated entry (email, name, timestamp, client IP, feedback, language) to a
    ''' text file under the users folder and reports the entry count. Nothing is written if the
    ''' entry was already made on this instance, or if email or name is empty.
    ''' </summary>
    Public Sub xmas_save()
        If Xmas_issolved Then
            Exit Sub
        End If
        If xmas_email = "" Then
            Exit Sub
        End If
        If xmas_name = "" Then
            Exit Sub
        End If
        Dim xmaspath As String = ic.Session.RootPath + "/users/" + "xmas_2013.txt"
        Dim loginfo As String = xmas_field(xmas_email) + vbTab + xmas_field(xmas_name) + vbTab + Now.ToString + vbTab + ic.Session.ClientIPAddress + vbTab + xmas_field(xmas_feedback) + vbTab + ic.Session.Language + vbCrLf
        IO.File.AppendAllText(xmaspath, loginfo)
        ' The count covers every line in the file, including this entry, so the fifth entry shows
        ' 5. xmas_field turns line breaks in the fields into spaces, so each entry is one line.
        Dim l As Integer = System.Linq.Enumerable.Count(IO.File.ReadAllLines(xmaspath))
        ic.InfoMessage("TEXSTRING_XMAS_SOLVED", l)
        Xmas_issolved = True
    End Sub
    ''' <summary>
    ''' Null becomes an empty string, and CR, LF and tab become spaces, so a field can neither break
    ''' the line nor shift the tab-separated columns.
    ''' </summary>
    Private Function xmas_field(s As String) As String
        If s Is Nothing Then
            Return ""
        End If
        Return s.Replace(vbCr, " ").Replace(vbLf, " ").Replace(vbTab, " ")
    End Function
    ''' <summary>
    ''' Authorization cache per instance, keyed by upper-case transaction code, filled once by
    ''' init_check_tcode.
    ''' </summary>
    Dim tcode_dictionary As New Dictionary(Of String, Boolean)
    ''' <summary>
    ''' Returns True when the code is authorized. The cache is loaded on the first call, and because
    ''' the code is upper-cased first, "va01" and "VA01" share one entry. A code missing from the
    ''' cache raises ERROR_TCODE_NOT_FOUND, and an unauthorized code raises
    ''' ERROR_TCODE_NOT_AUTHORIZED, both with the description read from tstct. False is returned
    ''' without a message only when message is False.
    ''' </summary>
    Public Function check_tcode(tcode As String, Optional message As Boolean = True) As Boolean
        ' If the remote call returns no lines, the cache stays empty and the request is repeated
        ' on the next call.
        If tcode_dictionary.Count = 0 Then
            init_check_tcode()
        End If
        tcode = tcode.ToUpper
        If tcode_dictionary.ContainsKey(tcode) = False Then
            Dim tstct As New tstct
            tstct.tcode = tcode
            tstct.ic.DatabaseRead(True)
            ic.ErrorMessage("ERROR_TCODE_NOT_FOUND", tcode, tstct.ttext)
        End If
        If tcode_dictionary(tcode) Then
            Return True
        Else
            If message Then
                Dim tstct As New tstct
                tstct.tcode = tcode
                tstct.ic.DatabaseRead(True)
                ic.ErrorMessage("ERROR_TCODE_NOT_AUTHORIZED", tcode, tstct.ttext)
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Sends a fixed list of eight transaction codes to the remote function in one request and
    ''' stores the answer. Each output line is expected as code, tab, flag, and only a flag of "X"
    ''' after trimming counts as authorized. Dictionary.Add throws if the output repeats a code, and
    ''' a line without a tab fails when part(1) is read.
    ''' </summary>
    Public Sub init_check_tcode()
        tcode_input.Clear()
        tcode_output.Clear()
        Dim p As simplestring
        p = CType(tcode_input.AddNew, simplestring)
        p.content = "VD03"
        p = CType(tcode_input.AddNew, simplestring)
        p.content = "VAP3"
        p = CType(tcode_input.AddNew, simplestring)
        p.content = "VA25"
        p = CType(tcode_input.AddNew, simplestring)
        p.content = "VA05"
        p = CType(tcode_input.AddNew, simplestring)
        p.content = "VC/2"
        p = CType(tcode_input.AddNew, simplestring)
        p.content = "VC01N"
        p = CType(tcode_input.AddNew, simplestring)
        p.content = "VA23"
        p = CType(tcode_input.AddNew, simplestring)
        p.content = "VA01"
        ic.RfcRequest("CIS.TCODE_AUTHORIZATION", "S", tcode_input, tcode_output)
        Dim part() As String
        For Each p In tcode_output
            part = p.content.Split(vbTab)
            tcode_dictionary.Add(part(0), part(1).Trim = "X")
        Next
    End Sub

    ''' <summary>
    ''' Checks the configured connection by logging on with the user's config credentials and the
    ''' session language, then entering a transaction. Every outcome shows a message and ends with
    ''' QuitSapgui, so no session stays open after the test.
    ''' </summary>
    Public Sub test_logon_sapgui()
        sapgui = New guinet.sapguisession(myuser.mycisconfig.sapconnect, myuser.mycisconfig.sapconnectclient, myuser.mycisconfig.sapconnectuser, myuser.mycisconfig.sapconnectpassword, ic.Session.Language)
        Dim msg As String = ""
        If sapgui.Logon(msg) = False Then
            ic.LogEvent("Fehler bei SAP GUI Anmeldung: " + msg)
            ic.InfoMessage("", "Error: " + msg)
            QuitSapgui()
            Exit Sub
        End If
        Try
            ' A successful logon alone is not taken as proof; entering a transaction shows whether
            ' the session can actually work.
            sapgui.Enter("/nVA03", True, False, False)
        Catch ex As ErrorMessageException
            ic.LogEvent("Fehler bei SAP GUI Anmeldung: " + ex.msgid + " " + ex.msgtext + " " + ex.msgexplanation)
            ic.InfoMessage("", "Error: " + ex.msgid + " " + ex.msgtext + " " + ex.msgexplanation)
            ' On this path the session is quit, which also drops the reference.
            QuitSapgui()
            Exit Sub
        End Try
        ic.InfoMessage("", "ok")
        QuitSapgui()
    End Sub

    ''' <summary>
    ''' Builds the administration button bar for administrators, or a notice for everyone else. A
    ''' user is an administrator when their name is in myuser.administrators, or when that list is
    ''' empty, so a fresh setup with no administrators configured lets every user in. Each button
    ''' calls S10Busy first to block double clicks, then runs the named handler, and the
    ''' processingmessage div after it holds the text shown while it runs.
    ''' </summary>
    Public Sub build_cisconfightmldiv()
        Dim isadmin As Boolean = False
        For Each a As cisuser In myuser.administrators
            If ic.Session.User = a.username Then
                isadmin = True
                Exit For
            End If
        Next
        If myuser.administrators.Count = 0 Then
            isadmin = True
        End If
        If isadmin Then
            cisconfightmldiv = "<br>"
            cisconfightmldiv += "<button style='margin-left:38px;' type='button' class='infobutton' onclick='if (S10Busy(this,event)) return false; this.className=""infobuttonactive""; S10Apply(""goto_administration"");' > <img style='vertical-align:middle;width:16px;height:16px; margin-right:4px;' src='../../../icons/admin_32x32.png'>" + ic.MessageText("INFO_ADMINBUTTON") + "</button>"
            cisconfightmldiv += "<div class='processingmessage'>" + ic.MessageText("INFO_PREPARING_ADMIN") + "</div>"
            cisconfightmldiv += "<button  style='margin-left:5px;' type='button' class='infobutton' onclick='if (S10Busy(this,event)) return false; this.className=""infobuttonactive""; S10Apply(""ticket_goto_ticketusers"");' > <img style='vertical-align:middle;width:16px;height:16px; margin-right:4px;' src='../../../icons/ticket_32x32.png'>" + ic.MessageText("INFO_TICKETBUTTON") + "</button>"
            cisconfightmldiv += "<div class='processingmessage'>" + ic.MessageText("INFO_PREPARING_TICKET") + "</div>"
            cisconfightmldiv += "<button  style='margin-left:5px;' type='button' class='infobutton' onclick='if (S10Busy(this,event)) return false; this.className=""infobuttonactive""; S10Apply(""goto_clists"");' > <img style='vertical-align:middle;width:16px;height:16px; margin-right:4px;' src='../../../icons/clist_32x32.png'>" + ic.MessageText("INFO_CLISTBUTTON") + "</button>"
            cisconfightmldiv += "<div class='processingmessage'>" + ic.MessageText("INFO_PREPARING_CLIST") + "</div>"
            cisconfightmldiv += "<button  style='margin-left:5px;' type='button' class='infobutton' onclick='if (S10Busy(this,event)) return false; this.className=""infobuttonactive""; S10Apply(""goto_sessions"");' > <img style='vertical-align:middle;width:16px;height:16px; margin-right:4px;' src='../../../icons/active_32x32.png'>" + ic.MessageText("INFO_SESSIONBUTTON") + "</button>"
            cisconfightmldiv += "<div class='processingmessage'>" + ic.MessageText("INFO_PREPARING_SESSION") + "</div>"
            cisconfightmldiv += "<br><br><br>"
        Else
            cisconfightmldiv = ic.MessageText("INFO_NO_ADMIN")
        End If
    End Sub

    Public Sub build_path_logonscreens()
        ' Uses a backslash-separated path under the application root.
        myuser.mycisconfig.path_logonscreens = ic.Session.RootPath + "\config\logon"
    End Sub

    ''' <summary>
    ''' Copies ticket settings from the key/value dictionary into the config; nothing changes if
    ''' ticket.load_ticketsettings reports failure. Only the exact value "yes" turns a flag on, and
    ''' any other value turns it off. A missing key or a non-numeric number lands in the Catch and
    ''' is shown as a message, and values assigned before the failing line stay set.
    ''' </summary>
    Public Sub load_ticketsettings()
        Dim tickettext As New Dictionary(Of String, String)
        If ticket.load_ticketsettings(tickettext) = False Then
            Exit Sub
        End If
        Try
            If tickettext("onlynewestvalid") = "yes" Then
                myuser.mycisconfig.tickets_onlynewestvalid = True
            Else
                myuser.mycisconfig.tickets_onlynewestvalid = False
            End If
            If tickettext("usedigits") = "yes" Then
                myuser.mycisconfig.tickets_generate_usedigits = True
            Else
                myuser.mycisconfig.tickets_generate_usedigits = False
            End If
            If tickettext("usecapital") = "yes" Then
                myuser.mycisconfig.tickets_generate_usecapital = True
            Else
                myuser.mycisconfig.tickets_generate_usecapital = False
            End If
            myuser.mycisconfig.tickets_validindays = Integer.Parse(tickettext("validindays"))
            myuser.mycisconfig.tickets_generate_minlength = Integer.Parse(tickettext("minlength"))
            myuser.mycisconfig.tickets_generate_maxlength = Integer.Parse(tickettext("maxlength"))
        Catch ex As Exception
            ic.InfoMessage("", "Error in load_ticketsettings():" + ex.Message)
        End Try
    End Sub

    Public Sub ticket_goto_createnew()
        ' A fresh ticket object is created so the create screen starts with empty fields.
        ticket = ic.Create("ticket")
        ic.NextScreen("menu_createTicket", "")
    End Sub

    Public Sub ticketuser_goto_createnew()
        ticketuser = ic.Create("cisuser")
        ic.NextScreen("menu_createTicketuser", "")
    End Sub

    Public Sub ticket_goto_ticketusers()
        ic.NextScreen("menu_ticketusers", "")
    End Sub

    Public Sub ticket_goto_ticketevents()
        ic.NextScreen("menu_ticketevents", "")
    End Sub

    Public Sub ticket_goto_tickets()
        ic.NextScreen("menu_tickets", "")
    End Sub

    ''' <summary>
    ''' Checks the current ticket, fills in what can be derived, and stores it. With no key a random
    ''' one is generated; with no email, the first ticket user with the same username supplies one.
    ''' The key must differ from every stored ticket's key. valid_until is the current time plus
    ''' valid_days, so valid_days 14 set on a Monday morning gives the Monday morning two weeks
    ''' later. The ticket is then added, saved, the list rebuilt and the creation logged, in that
    ''' order.
    ''' </summary>
    Public Sub ticket_saveNew()
        If ticket.username = "" Then
            ic.ErrorMessage("VALIDATE_USERNAME")
        End If
        If ticket.Slot.valid_days.IsNull Then
            ic.ErrorMessage("VALIDATE_VALID_DAYS")
        End If
        If ticket.key = "" Then
            ticket_generateRandom()
        End If
        If ticket.email = "" Then
            For Each u As cisuser In myuser.ticketusers
                If u.username = ticket.username Then
                    ticket.email = u.email
                    Exit For
                End If
            Next
        End If
        ' Checked again after the lookup, because the username may have no ticket user or a ticket
        ' user without an email.
        If ticket.email = "" Then
            ic.ErrorMessage("VALIDATE_EMAIL")
        End If
        For Each t As ticket In myuser.tickets
            If ticket.key = t.key Then
                ic.ErrorMessage("ERROR_TICKET_EXISTS")
            End If
        Next
        ticket.created = Now
        ticket.valid_until = Now.AddDays(ticket.valid_days)
        ticket.createdby = ic.Session.User
        myuser.tickets.Add(ticket)
        myuser.savetickets()
        myuser.build_tickets()
        ticket_add_logevent("LOG_TICKET_CREATED", ticket.key)
        ic.InfoMessage("", ic.MessageText("INFO_TICKET_CREATED"))
    End Sub

    Public Sub ticket_sendNew()
        ' A ticket that is not yet stored passes through ticket_saveNew before it is emailed.
        If Not myuser.tickets.Contains(ticket) OrElse ticket.username = "" OrElse ticket.key = "" OrElse ticket.email = "" OrElse ticket.Slot.valid_days.IsNull() Then
            ticket_saveNew()
        End If
        ticket.send_email(Me)
        ic.InfoMessage("", ic.MessageText("INFO_TICKET_EMAIL_SENT"))
    End Sub

    ''' <summary>
    ''' Counts the selected tickets first, so an empty selection is reported before any email goes
    ''' out and the final message can tell one email from many, e.g. three selected tickets give
    ''' INFO_TICKET_EMAILS_SENT with "3".
    ''' </summary>
    Public Sub ticket_sendemails()
        Dim count As Integer = 0
        For Each t As ticket In myuser.tickets
            If t.selected Then
                count += 1
            End If
        Next
        If count = 0 Then
            ic.ErrorMessage("ERROR_TICKET_NOSELECTION")
        End If
        For Each t As ticket In myuser.tickets
            If t.selected Then
                t.send_email(Me)
            End If
        Next
        If count = 1 Then
            ic.InfoMessage("INFO_TICKET_EMAIL_SENT")
        End If
        If count > 1 Then
            ic.InfoMessage("INFO_TICKET_EMAILS_SENT", count.ToString)
        End If
    End Sub


    ''' <summary>
    ''' Adds the current ticketuser after checking that username and email are filled and that no
    ''' existing entry has the same username. The list is sorted by username before saving, so the
    ''' stored order follows usernames, and the edit screen opens afterwards.
    ''' </summary>
    Public Sub ticketuser_saveNew()
        If ticketuser.username = "" Then
            ic.ErrorMessage("", ic.MessageText("INFO_TICKETUSER_VALIDATE_USERNAME"))
        End If
        If ticketuser.email = "" Then
            ic.ErrorMessage("", ic.MessageText("INFO_TICKETUSER_VALIDATE_EMAIL"))
        End If
        For Each u As cisuser In myuser.ticketusers
            If u.username = ticketuser.username Then
                ic.ErrorMessage("", ic.MessageText("INFO_TICKETUSER_VALIDATE_UNIQUE"))
            End If
        Next
        myuser.ticketusers.Add(ticketuser)
        myuser.ticketusers.Sort("username")
        myuser.saveticketusers()
        myuser.build_ticketusers_view()
        ticket_add_logevent("LOG_TICKETUSER_ADDED", ticketuser.username, ticketuser.email)
        ic.NextScreen("menu_editTicketuser", "")
        ic.InfoMessage("", ic.MessageText("INFO_TICKETUSER_ADDED"))
    End Sub

    ''' <summary>
    ''' Rebuilds the ticket-user list and merges in users from an outside source: MyUsers when it
    ''' returns True, otherwise the remote user-email function. Each line is read as username, tab,
    ''' email, both trimmed. An existing username gets its email replaced, and any other name is
    ''' added as a new entry, so running it twice adds no duplicates.
    ''' </summary>
    Public Sub ticketuser_add_list()
        myuser.ticketusers.Clear()
        myuser.build_ticketusers()
        userlist_input.Clear()
        userlist_output.Clear()
        Dim listusers() As String = {}
        If MyUsers(listusers) Then
            For Each s As String In listusers
                Dim p As simplestring = CType(userlist_output.AddNew, simplestring)
                p.content = s
            Next
        Else
            ' The request is queued as deferred and only run by RfcExecuteDeferredCalls on the
            ' next line, so userlist_output is filled only after that call.
            ic.RfcRequest("CIS.USER_EMAIL_LIST", "S", userlist_input, userlist_output, True)
            ic.RfcExecuteDeferredCalls(rfcmessages)
        End If

        For Each s As simplestring In userlist_output
            Dim sp() As String = s.content.Split(vbTab)
            Dim username As String = sp(0).Trim
            Dim email As String = sp(1).Trim
            Dim found As Boolean = False
            ' This loop variable is a new local that shadows the ticketuser member, so the
            ' screen's current ticketuser is not changed here.
            For Each ticketuser As cisuser In myuser.ticketusers
                If ticketuser.username = username Then
                    ticketuser.email = email
                    found = True
                    Exit For
                End If
            Next
            If found = False Then
                Dim k As cisuser = myuser.ticketusers.AddNew
                k.username = username
                k.email = email
            End If
        Next
        myuser.saveticketusers()
        ' The logged count is the number of lines read, updated users included, not the number of
        ' users added.
        ticket_add_logevent("LOG_TICKETUSER_LIST_ADDED", userlist_output.Count)
        userlist_input.Clear()
        userlist_output.Clear()
        myuser.build_ticketusers_view()
        ic.InfoMessage("", ic.MessageText("INFO_TICKETUSER_LIST_ADDED"))
    End Sub

    ''' <summary>
    ''' Saves changes to the current ticketuser. The uniqueness check skips the entry itself through
    ''' Equals, so keeping the same username is allowed, while taking another entry's username is
    ''' refused. Usergroup is logged along with username and email.
    ''' </summary>
    Public Sub ticketuser_save()
        If ticketuser.username = "" Then
            ic.ErrorMessage("", ic.MessageText("INFO_TICKETUSER_VALIDATE_USERNAME"))
        End If
        If ticketuser.email = "" Then
            ic.ErrorMessage("", ic.MessageText("INFO_TICKETUSER_VALIDATE_EMAIL"))
        End If
        For Each u As cisuser In myuser.ticketusers
            If u.Equals(ticketuser) = False Then
                If u.username = ticketuser.username Then
                    ic.ErrorMessage("", ic.MessageText("INFO_TICKETUSER_VALIDATE_UNIQUE"))
                End If
            End If
        Next
        myuser.saveticketusers()
        ticket_add_logevent("LOG_TICKETUSER_SAVEDCHANGES", ticketuser.username, ticketuser.email, ticketuser.usergroup)
        ic.InfoMessage("", ic.MessageText("INFO_TICKETUSER_SAVEDCHANGES"))
    End Sub


End Class
