Option Strict On
Option Explicit On
Imports System.IO
Imports System.Web
Imports System.Text
Imports System.Web.HttpUtility

Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Web.Caching

Imports Newtonsoft.Json

Imports System.Data.SqlClient

Partial Class veltemex

    Inherits S10_veltemex

    ''' <summary>
    ''' Fetches attachment docid through the READ_ATTACHMENT request and rebuilds it from the output
    ''' rows. Row 0 is a type tag that is either "URL" or the file suffix, row 1 is the size, and
    ''' row 2 is a flag where "X" selects byte data. Rows from 3 onward carry the content. The
    ''' result is either written to a temp file that is then opened, or opened directly as a link.
    ''' </summary>
    Public Sub DisplayAttachmentST(ByVal docid As String)

        ' Both tables are shared fields, so they are cleared first to keep rows from an earlier
        ' request out of this one.
        attachments_input.Clear()
        attachments_output.Clear()

        Dim s As simplestring
        s = CType(attachments_input.AddNew(), simplestring)
        s.content = docid

        ' The output is walked by position only, so the loop below depends on the row order of
        ' this request's reply.
        ic.RfcRequest("CIS.READ_ATTACHMENT", "S", attachments_input, attachments_output, False, "read_attachment")

        Dim counter As Integer = 0
        Dim line As String = ""
        Dim size As Integer = 0
        Dim remaining As Integer = 0
        Dim filename As String = ""
        Dim path As String = ""
        Dim macrofile As String = ""
        Dim url As String = ""

        Dim b As New System.Collections.Generic.List(Of Byte)
        Dim str As New System.Text.StringBuilder

        ' The variable s is reused as the loop item, so the input row created above is no longer
        ' referenced here.
        For Each s In Me.attachments_output
            Select Case counter
                Case 0
                    ' Kept as the type tag and later reused as the file extension in suff, so for
                    ' example "pdf" gives a temp file ending in ".pdf".
                    line = s.content.Trim
                Case 1
                    If line <> "URL" Then
                        ' Prefixing "0" lets an empty size row convert to 0 instead of failing
                        ' CInt, and "0" & "42" still gives 42. For URL entries the size row is not
                        ' read at all.
                        Dim ssize As String = "0" + s.content.Trim
                        ' A size of 0 ends the method at once, before any file is written or
                        ' window opened.
                        size = CInt(ssize)
                        remaining = size
                        If size = 0 Then
                            ic.InfoMessage("ATTACHMENT_NOT_FOUND")
                            Exit Sub
                        End If
                    End If
                Case 2
                    ' When this flag is "X", the data rows are decoded as bytes below; any other
                    ' value makes them plain text.
                    path = s.content.Trim
                Case Else
                    If line = "URL" Then
                        ' Only the first data row is used for a URL, and its first five characters
                        ' are dropped before trimming. Later rows are ignored.
                        If counter = 3 Then
                            url = s.content.Substring(5).Trim
                        End If
                    Else
                        Dim wa As String = s.content.Trim
                        Dim i As Integer = 0
                        Dim usize As Integer
                        If path = "X" Then
                            ' Each byte is three decimal digits, so "065066067" holds three bytes.
                            ' wa.Length / 3 is a Double, and CInt rounds the smaller of it and
                            ' remaining. The remaining cap drops padding beyond the declared size
                            ' on the last row.
                            usize = CInt(Math.Min(wa.Length / 3, remaining))
                            Do While i < usize
                                ' Each three-character group such as "065" converts through CByte
                                ' to one byte, here 65. Any value above 255 or any non-digit group
                                ' makes the conversion throw.
                                b.Add(CByte(wa.Substring(i * 3, 3)))
                                i += 1
                            Loop
                            remaining -= usize
                        Else
                            ' Text rows are copied up to the bytes still owed. For example, with
                            ' remaining 3, a row "abcdef" contributes only "abc".
                            usize = Math.Min(wa.Length, remaining)
                            str.Append(wa.Substring(0, usize))
                            remaining -= usize
                        End If
                    End If
            End Select
            ' Rows are matched to their role by this running position, so it must advance on every
            ' row, including ignored ones.
            counter += 1
        Next

        ' For non-URL attachments the type tag itself becomes the file extension.
        Dim suff As String = line
        If line = "URL" Then
            ' For a URL, the extension comes from the text after the last dot. For example,
            ' "\\srv\share\report.docx" gives "docx".
            Dim pos As Integer = url.LastIndexOf(".")
            If pos > 0 Then
                If pos + 1 < url.Length Then
                    If Not url.ToLower.StartsWith("http://") AndAlso Not url.ToLower.StartsWith("https://") Then 'anything which looks like a file extension, unless http:
                        suff = url.Substring(pos + 1)
                        '3-4 characters, no "/" and no "\"
                        If Not (suff.Length <= 4 AndAlso suff.Length >= 3 AndAlso Not suff.Contains("/")) OrElse suff.Contains("\") Then
                            suff = "URL"
                        End If
                    End If
                End If
            End If
        End If

        ' Tick counts make the temp name distinct between calls, so files from separate requests
        ' do not overwrite each other.
        Dim tempname = Date.Now.Ticks.ToString
        ' macrofile stays relative to the session root, so the same value can be appended to
        ' ClientUrl when the file is opened.
        macrofile = ic.Session().TempPath & "\" & tempname & "." & suff
        filename = ic.Session().RootPath & "\" & macrofile

        If path = "X" Then
            My.Computer.FileSystem.WriteAllBytes(filename, b.ToArray, False)
        Else
            If line = "URL" Then
                If suff = "URL" Then
                    'leave opening to OpenWindow(url...)
                Else
                    ' A URL with a usable extension is copied from its location into the temp
                    ' file, so it is served under the session's client URL like any other
                    ' attachment.
                    My.Computer.FileSystem.CopyFile(url, filename)
                End If
            Else
                My.Computer.FileSystem.WriteAllText(filename, str.ToString, False)
            End If
        End If

        ' Only URLs without an accepted extension open the link itself. Every other case opens the
        ' temp file written above.
        If line = "URL" AndAlso suff = "URL" Then
            ic.OpenWindow(url, docid, "")
        Else
            ic.OpenWindow(ic.Session().ClientUrl & "/" & macrofile, docid, "")
        End If

    End Sub


    ''' <summary>
    ''' Archive-document variant with the type given by the caller. The file type is checked before
    ''' any request is made. Row 0 of the reply is the byte count, and every later row carries bytes
    ''' as three-digit groups.
    ''' </summary>
    Public Sub DisplayAttachmentAL(ByVal docid As String, ByVal crepid As String, ByVal filetype As String)

        ' The type later becomes the temp file's extension, so it is checked before anything is
        ' requested or written.
        If Not IsServableFileType(filetype) Then
            ic.InfoMessage("ATTACHMENT_NOT_FOUND")
            Exit Sub
        End If

        attachments_input.Clear()
        attachments_output.Clear()

        ' The three input rows must be added in this order, docid then crepid then filetype,
        ' because the request reads them by position.
        Dim s As simplestring
        s = CType(attachments_input.AddNew(), simplestring)
        s.content = docid
        s = CType(attachments_input.AddNew(), simplestring)
        s.content = crepid
        s = CType(attachments_input.AddNew(), simplestring)
        s.content = filetype

        ic.RfcRequest("CIS.READ_ARCHIVEDOCUMENT", "S", attachments_input, attachments_output, False, "read_archivedocument")

        Dim counter As Integer = 0
        Dim size As Integer = 0
        Dim remaining As Integer = 0
        Dim filename As String = ""
        Dim line As String = ""
        Dim path As String = ""

        Dim b As New System.Collections.Generic.List(Of Byte)
        Dim str As New System.Text.StringBuilder

        For Each s In Me.attachments_output
            Select Case counter
                Case 0
                    ' No "0" prefix is added here, so the size row must hold digits for CInt to
                    ' convert it.
                    size = CInt(s.content.Trim)
                    remaining = size
                    If size = 0 Then
                        ic.InfoMessage("ATTACHMENT_NOT_FOUND")
                        Exit Sub
                    End If
                    ' The file names are built only when row 0 is seen, so the data rows that
                    ' follow always have a target path.
                    Dim tempname = Date.Now.Ticks.ToString
                    path = ic.Session().TempPath & "\" & tempname & "." & filetype
                    filename = ic.Session().RootPath & "\" & path
                Case Else
                    Dim wa As String = s.content.Trim
                    Dim i As Integer = 0
                    Dim usize As Integer
                    ' Same decoding as in DisplayAttachmentST: three digits per byte, capped by
                    ' the bytes still owed. For example, a 12-digit row with remaining 2 yields 2
                    ' bytes.
                    usize = CInt(Math.Min(wa.Length / 3, remaining))
                    Do While i < usize
                        b.Add(CByte(wa.Substring(i * 3, 3)))
                        i += 1
                    Loop
                    remaining -= usize
            End Select
            counter += 1
        Next

        My.Computer.FileSystem.WriteAllBytes(filename, b.ToArray, False)
        ' Opened under docid alone, whereas DisplayArchiveDocument passes its full dotted
        ' parameter.
        ic.OpenWindow(ic.Session().ClientUrl & "/" & path, docid, "")

    End Sub

    ''' <summary>
    ''' Same flow as DisplayAttachmentAL, but all three keys come from one action parameter.
    ''' </summary>
    Public Sub DisplayArchiveDocument()

        attachments_input.Clear()
        attachments_output.Clear()

        Dim docidparam As String = ic.ActionParameter()

        ' The parameter must have the form docid.crepid.filetype, such as "100.A1.pdf". Fewer than
        ' three dot-separated parts makes the index 1 or 2 lookup throw.
        Dim docid As String = docidparam.Split("."c)(0)
        Dim crepid As String = docidparam.Split("."c)(1)
        Dim filetype As String = docidparam.Split("."c)(2)

        ' The check runs before the input table is filled, so a rejected type sends no request at
        ' all.
        If Not IsServableFileType(filetype) Then
            ic.InfoMessage("ATTACHMENT_NOT_FOUND")
            Exit Sub
        End If

        Dim s As simplestring
        s = CType(attachments_input.AddNew(), simplestring)
        s.content = docid
        s = CType(attachments_input.AddNew(), simplestring)
        s.content = crepid
        s = CType(attachments_input.AddNew(), simplestring)
        s.content = filetype

        ic.RfcRequest("CIS.READ_ARCHIVEDOCUMENT", "S", attachments_input, attachments_output, False, "read_archivedocument")

        Dim counter As Integer = 0
        Dim size As Integer = 0
        Dim remaining As Integer = 0
        Dim filename As String = ""
        Dim line As String = ""
        Dim macrofile As String = ""

        Dim b As New System.Collections.Generic.List(Of Byte)
        Dim str As New System.Text.StringBuilder

        For Each s In Me.attachments_output
            Select Case counter
                Case 0
                    size = CInt(s.content.Trim)
                    remaining = size
                    If size = 0 Then
                        ic.InfoMessage("ATTACHMENT_NOT_FOUND")
                        Exit Sub
                    End If
                    Dim tempname = Date.Now.Ticks.ToString
                    macrofile = ic.Session().TempPath & "\" & tempname & "." & filetype
                    filename = ic.Session().RootPath & "\" & macrofile
                Case Else
                    Dim wa As String = s.content.Trim
                    Dim i As Integer = 0
                    Dim usize As Integer
                    usize = CInt(Math.Min(wa.Length / 3, remaining))
                    Do While i < usize
                        b.Add(CByte(wa.Substring(i * 3, 3)))
                        i += 1
                    Loop
                    remaining -= usize
            End Select
            counter += 1
        Next

        My.Computer.FileSystem.WriteAllBytes(filename, b.ToArray, False)
        ' The full dotted parameter is passed as the second OpenWindow argument, while the other
        ' display methods pass the bare docid.
        ic.OpenWindow(ic.Session().ClientUrl & "/" & macrofile, docidparam, "")

    End Sub

    ''' <summary>
    ''' Accepts a type only if every character is a letter or digit, so dots, slashes and
    ''' backslashes cannot reach the temp file name. The name must also be absent from the blocked
    ''' extension list.
    ''' </summary>
    Private Shared Function IsServableFileType(ByVal filetype As String) As Boolean
        For Each c As Char In filetype
            If Not Char.IsLetterOrDigit(c) Then Return False
        Next
        Dim blocked() As String = {"asp", "aspx", "asa", "asax", "ascx", "ashx", "asmx", "axd", "cer", "cdx", "config", "cshtml", "vbhtml", "htr", "idc", "rem", "shtm", "shtml", "stm", "soap", "svc", "xamlx", "php", "jsp", "cgi", "pl", "py", "exe", "dll", "bat", "cmd"}
        ' The lookup uses the lower-cased type, so "ASPX" is rejected like "aspx".
        Return Array.IndexOf(blocked, filetype.ToLowerInvariant()) < 0
    End Function

    ''' <summary>
    ''' Customer uploads reuse the kunnr already held on this object instead of parsing the action
    ''' parameter.
    ''' </summary>
    Public Sub goto_upload_customerattachment()
        Me.mycustomerattachment.ic.Clear()
        Me.mycustomerattachment.kunnr = kunnr
        ' Each upload screen gets a reference back to this object through mys10cis, along with a
        ' fixed objecttype string.
        Me.mycustomerattachment.mys10cis = Me
        Me.mycustomerattachment.objecttype = "customer"
        ic.NextScreen("customerattachment", "")
    End Sub

    Public Sub goto_upload_materialattachment()
        Me.mymaterialattachment.ic.Clear()
        ' The action parameter is parsed into the shared dictionary first, and only then can
        ' GetItem return the key. Each goto_upload method below follows this order and then copies
        ' the key both onto this object and onto the target screen's object.
        veltemex.dictionary.keydictionary(ic.ActionParameter)
        Me.matnr = veltemex.dictionary.GetItem("MATNR")
        Me.mymaterialattachment.matnr = Me.matnr
        Me.mymaterialattachment.mys10cis = Me
        Me.mymaterialattachment.objecttype = "material"
        ic.NextScreen("materialattachment", "")
    End Sub

    Public Sub goto_upload_equipmentattachment()
        Me.myequipmentattachment.ic.Clear()
        veltemex.dictionary.keydictionary(ic.ActionParameter)
        Me.equnr = veltemex.dictionary.GetItem("EQUNR")
        Me.myequipmentattachment.equnr = Me.equnr
        Me.myequipmentattachment.mys10cis = Me
        Me.myequipmentattachment.objecttype = "equipment"
        ic.NextScreen("equipmentattachment", "")
    End Sub

    Public Sub goto_upload_visitattachment()
        Me.myvisitattachment.ic.Clear()
        veltemex.dictionary.keydictionary(ic.ActionParameter)
        Me.visit = veltemex.dictionary.GetItem("VISIT")
        Me.myvisitattachment.visit = Me.visit
        Me.myvisitattachment.mys10cis = Me
        Me.myvisitattachment.objecttype = "visit"
        ic.NextScreen("visitattachment", "")
    End Sub

    Public Sub goto_upload_complaintattachment()
        Me.mycomplaintattachment.ic.Clear()
        veltemex.dictionary.keydictionary(ic.ActionParameter)
        Me.qmnum = veltemex.dictionary.GetItem("QMNUM")
        Me.mycomplaintattachment.qmnum = Me.qmnum
        Me.mycomplaintattachment.mys10cis = Me
        Me.mycomplaintattachment.objecttype = "complaint"
        ic.NextScreen("complaintattachment", "")
    End Sub

    Public Sub goto_upload_notificationattachment()
        Me.mynotificationattachment.ic.Clear()
        veltemex.dictionary.keydictionary(ic.ActionParameter)
        ' Notifications share the qmnum field with complaints, so opening either overwrites the
        ' value left by the other.
        Me.qmnum = veltemex.dictionary.GetItem("QMNUM")
        Me.mynotificationattachment.qmnum = Me.qmnum
        Me.mynotificationattachment.mys10cis = Me
        Me.mynotificationattachment.objecttype = "notification"
        ic.NextScreen("notificationattachment", "")
    End Sub

    Public Sub goto_upload_contractattachment()
        Me.mycontractattachment.ic.Clear()
        veltemex.dictionary.keydictionary(ic.ActionParameter)
        ' Contract, inquiry, offer and order uploads all write the same vbeln field, so the last
        ' one opened decides its value.
        Me.vbeln = veltemex.dictionary.GetItem("VBELN")
        Me.mycontractattachment.vbeln = Me.vbeln
        Me.mycontractattachment.mys10cis = Me
        Me.mycontractattachment.objecttype = "contract"
        ic.NextScreen("contractattachment", "")
    End Sub

    Public Sub goto_upload_agreementattachment()
        Me.myagreementattachment.ic.Clear()
        veltemex.dictionary.keydictionary(ic.ActionParameter)
        Me.knuma = veltemex.dictionary.GetItem("KNUMA")
        Me.myagreementattachment.knuma = Me.knuma
        Me.myagreementattachment.mys10cis = Me
        Me.myagreementattachment.objecttype = "agreement"
        ic.NextScreen("agreementattachment", "")
    End Sub

    Public Sub goto_upload_inquiryattachment()
        Me.myinquiryattachment.ic.Clear()
        veltemex.dictionary.keydictionary(ic.ActionParameter)
        Me.vbeln = veltemex.dictionary.GetItem("VBELN")
        Me.myinquiryattachment.vbeln = Me.vbeln
        Me.myinquiryattachment.mys10cis = Me
        Me.myinquiryattachment.objecttype = "inquiry"
        ic.NextScreen("inquiryattachment", "")
    End Sub

    Public Sub goto_upload_offerattachment()
        Me.myofferattachment.ic.Clear()
        veltemex.dictionary.keydictionary(ic.ActionParameter)
        Me.vbeln = veltemex.dictionary.GetItem("VBELN")
        Me.myofferattachment.vbeln = Me.vbeln
        Me.myofferattachment.mys10cis = Me
        Me.myofferattachment.objecttype = "offer"
        ic.NextScreen("offerattachment", "")
    End Sub

    Public Sub goto_upload_orderattachment()
        Me.myorderattachment.ic.Clear()
        veltemex.dictionary.keydictionary(ic.ActionParameter)
        Me.vbeln = veltemex.dictionary.GetItem("VBELN")
        Me.myorderattachment.vbeln = Me.vbeln
        Me.myorderattachment.mys10cis = Me
        Me.myorderattachment.objecttype = "order"
        ic.NextScreen("orderattachment", "")
    End Sub

    Public Sub goto_upload_campaignattachment()
        Me.mycampaignattachment.ic.Clear()
        veltemex.dictionary.keydictionary(ic.ActionParameter)
        Me.clint = veltemex.dictionary.GetItem("CLINT")
        Me.mycampaignattachment.clint = Me.clint
        Me.mycampaignattachment.mys10cis = Me
        Me.mycampaignattachment.objecttype = "campaign"
        ic.NextScreen("campaignattachment", "")
    End Sub

    Public Sub RequestUser()
        Dim ticketuserid As String = veltemex.dictionary.GetItem("TICKETUSER")
        ' An empty or missing ticket user leaves the current details and change level untouched.
        If ticketuserid = "" Then Exit Sub
        Me.ticketuser.username = ticketuserid
        Me.ticketuser.read_details()
        ' The level is raised only after read_details has run, so it changes only when new details
        ' have been loaded.
        Me.ticketuser.changelevel += 1
    End Sub

    Public Sub RequestComplaint()
        Dim qmnum As String = veltemex.dictionary.GetItem("QMNUM")
        ' The complaint and notification request methods both raise viqmel_detail_changelevel
        ' after reading.
        If qmnum = "" Then Exit Sub
        Me.complaint.Read(qmnum)
        Me.viqmel_detail_changelevel += 1
    End Sub

    Public Sub create_customer_complaint()
        Me.complaint.init_notification()
        ' The default type is taken from the dictionary entry CONFIG_DEFAULT_QMART after
        ' initialisation, so it replaces whatever init_notification set.
        Me.complaint.qmart = dictionary.GetItem("CONFIG_DEFAULT_QMART")
        ic.NextScreen("complaint", "")
    End Sub

    Public Sub change_customer_complaint()

        Dim qmnum As String = ic.ActionParameter
        Me.complaint.init_complaint_change(qmnum)

        Dim allowchange As Boolean = True
        ' The status codes are a comma-separated list. If any entry equals I0072 after trimming,
        ' editing is refused, so "I0068, I0072" blocks the change.
        Dim ss() As String = Me.complaint.mystatuscodes.Split(","c)
        For Each sss As String In ss
            If sss.Trim = "I0072" Then allowchange = False
        Next
        If allowchange Then
            ic.NextScreen("complaint", "")
        Else
            ic.InfoMessage("TEXTSTRING_QMEL_EDIT_NOTPOSSIBLE", complaint.mystatus)
        End If

    End Sub

    Public Sub into_complaint_or_notification()
        ' The same material number is set on both the complaint and the notification object,
        ' whichever screen follows.
        Dim matnr As String = ic.ActionParameter
        Me.complaint.mymatnr = matnr
        Me.notification.mymatnr = matnr
    End Sub


    Public Sub RequestNotification()
        Dim qmnum As String = veltemex.dictionary.GetItem("QMNUM")
        If qmnum = "" Then Exit Sub
        Me.notification.Read(qmnum)
        Me.viqmel_detail_changelevel += 1
    End Sub

    Public Sub create_customer_notification()
        Me.notification.init_notification()
        ic.NextScreen("notification", "")
    End Sub

    Public Sub change_customer_notification()

        Dim qmnum As String = ic.ActionParameter
        Me.notification.init_notification_change(qmnum)

        Dim allowchange As Boolean = True
        Dim ss() As String = Me.notification.mystatuscodes.Split(","c)
        For Each sss As String In ss
            If sss.Trim = "I0072" Then allowchange = False
        Next
        If allowchange Then
            ic.NextScreen("notification", "")
        Else
            ic.InfoMessage("TEXTSTRING_QMEL_EDIT_NOTPOSSIBLE", notification.mystatus)
        End If

    End Sub

    Public Sub touch_visit()

        ' The action parameter must have the form visitid|contactid. Without a "|" the index 1
        ' lookup throws.
        Dim visitid As String = ic.ActionParameter.Split("|"c)(0)
        Dim contactid As String = ic.ActionParameter.Split("|"c)(1)

        myvisit.ic.Clear()
        myvisit.visitid = visitid
        ' visitid must be set before read() is called, and the fields used below come from that
        ' read.
        myvisit.read()

        Dim str As New System.Text.StringBuilder

        Dim ktagr As String = ""
        Dim ktast As String = ""
        Dim ktaer As String = ""
        Dim kteqp As String = ""

        str.Append("<div style='font-size:13px; background-color:#ffffff; padding-top:4px; width:800px;'>")

        ' Free text is HTML-encoded before it is inserted. The *_html members further down are
        ' appended unchanged.
        str.Append("<b>" & formatDate(CStr(myvisit.vdate)) & "&nbsp;" & myvisit.vtime & "&nbsp;" & HtmlEncode(myvisit.ktext) & "</b><br><br>")

        If myvisit.Slot.ktagr.Link IsNot Nothing Then
            ' DirectCast requires each Link to hold exactly the named type, so a Link of another
            ' type throws instead of being skipped.
            ktagr = DirectCast(myvisit.Slot.ktagr.Link, tvc2t).vtext
        End If
        If myvisit.Slot.ktast.Link IsNot Nothing Then
            ktast = DirectCast(myvisit.Slot.ktast.Link, tvc3t).vtext
        End If
        If myvisit.Slot.ktaer.Link IsNot Nothing Then
            ktaer = DirectCast(myvisit.Slot.ktaer.Link, tvc1t).vtext
        End If

        ' Non-empty texts are joined as "a,&nbsp;b". For example, with ktagr empty, ktast "X" and
        ' ktaer "Y", the output is ",&nbsp;X,&nbsp;Y".
        If ktagr <> "" Then
            str.Append(HtmlEncode(ktagr))
        End If
        If ktast <> "" Then
            str.Append(",&nbsp;" & HtmlEncode(ktast))
        End If
        If ktaer <> "" Then
            str.Append(",&nbsp;" & HtmlEncode(ktaer))
        End If
        If kteqp <> "" Then
            str.Append(",&nbsp;" & HtmlEncode(kteqp))
        End If

        str.Append("<br>")
        str.Append(myvisit.attendees_html)

        str.Append("<br>")
        str.Append(myvisit.classification_html)

        veltemex.dictionary.Insert("VISITID", visitid)
        str.Append(RequestAddonString("TouchVisit1"))

        str.Append(myvisit.texts_html)

        ' VISITID is inserted again before the second addon call so that both calls find the same
        ' visit id in the dictionary.
        veltemex.dictionary.Insert("VISITID", visitid)
        str.Append(RequestAddonString("TouchVisit2"))

        str.Append("</div>")

        ' The page fragment is stored first and the change level raised afterwards, so the new
        ' level always comes with finished content.
        visit_details = str.ToString
        visit_details_changelevel += 1

    End Sub

    Public Sub RequestVisit()

        Dim visitid As String = dictionary.GetItem("VISIT")
        If visitid = "" Then Exit Sub

        Dim errortext As String = ""

        ' Besides returning a result, locate_myvisit sets myvisit, which every following line
        ' reads. If it fails, nothing on this object changes.
        If Not locate_myvisit(visitid) Then
            ic.InfoMessage("", "Internal error, document " & visitid & " not found")
            Exit Sub
        End If

        Me.visit = visitid

        myvisit.read()
        ' Customer data is loaded for the visit's customer, and kunnr is then switched to that
        ' customer.
        sapkna1.read_sapdata_immediate(myvisit.kunnr)

        kunnr = myvisit.kunnr

        visit_attendees = myvisit.attendees_html
        visit_attributes = myvisit.classification_html
        visit_admin = myvisit.admin_html
        visit_status = myvisit.status_html
        visit_texts = myvisit.texts_html

        'visit_change

        Dim str As New System.Text.StringBuilder
        ' The parameter has the form visitid:kunnr, for example "12:100". The copy dropdown
        ' appends ":" and the selected value, giving "12:100:A1".
        Dim param As String = visitid & ":" & myvisit.kunnr


        str.Append("<br>")
        str.Append("<button style='margin-left:26px; margin-right:5px;' type='button'  class='infobutton' ")
        str.Append(" onclick='if (S10Busy(this,event)) return false; this.className=""infobuttonactive""; S10Apply(""change_customer_visit"",""")
        str.Append(param)
        str.Append(""");return false;'>")

        str.Append("<img style='vertical-align:middle;width:16px;height:16px;' src='../../../icons/change_48x48.png'> </img>")
        str.Append("&nbsp;" & ic.MessageText("TEXTSTRING_AENDERN") & "&nbsp;")
        str.Append("</button>")

        str.Append("<div class='processingmessage'>" & ic.MessageText("TEXTSTRING_AENDERN_PROCESSING") & "</div>")

        'visit_createnext

        visit_change = str.ToString
        ' visit_change must take the builder's text before Clear, because the same builder is
        ' reused for the dropdown.
        str.Clear()

        str.Append("<select size='1'  style='margin-left:20px; font-style:italic; width:200px; font-weight:600;color:#505050; font-size:12px;' ")
        str.Append("onchange='S10Apply(""copy_customer_visit"", """)
        str.Append(param)
        str.Append(""" + "":"" + this.options[this.selectedIndex].value);'>")

        ' The preselected first option has an empty value, so choosing an actual visit type is
        ' what fires onchange.
        str.Append("<option selected value=''>" & ic.MessageText("TEXTSTRING_VISIT_CREATE_NEXT") & "</option>")

        For Each ddi As dropdownitem In myvisit.ktaar_ddl
            ' Option keys and texts are inserted without HTML encoding.
            str.Append("<option value='" & ddi.keyfield & "'>" & ddi.textfield & "</option>")
        Next
        str.Append("</select>")

        str.Append("<div class='processingmessage'>" & ic.MessageText("TEXTSTRING_VISIT_CREATE_NEXT_PROCESSING") & "</div>")

        visit_createnext = str.ToString

        visit_details_changelevel += 1

    End Sub

    Public Sub RequestVisitCustomerinfo()

        Dim visitid As String = dictionary.GetItem("VISIT")
        If visitid = "" Then Exit Sub

        Dim errortext As String = ""

        ' As in RequestVisit, this call also sets myvisit, which the following lines depend on.
        If Not locate_myvisit(visitid) Then
            ic.InfoMessage("", "Internal error, document " & visitid & " not found")
            Exit Sub
        End If

        sapkna1.read_sapdata_immediate(myvisit.kunnr)

        kunnr = myvisit.kunnr

        ' kunnr is set before read_monitor_data, so the monitor data belongs to the visit's
        ' customer.
        read_monitor_data()

        visitcustomerinfo_changelevel += 1

    End Sub

    Public Sub RequestCampaignCustomerinfo()

        ' Unlike the visit variants, there is no check for an empty value, so an empty KUNNR is
        ' passed on unchanged.
        Dim customerid As String = dictionary.GetItem("KUNNR")

        sapkna1.read_sapdata_immediate(customerid)

        kunnr = customerid

        read_monitor_data()

        campaigncustomerinfo_changelevel += 1

    End Sub

    ''' <summary>
    ''' Finds a visit by id, ignoring leading zeros, so "00012" matches "12". allvisitsdb is
    ''' searched before myvisits, and the first match becomes myvisit.
    ''' </summary>
    Public Function locate_myvisit(ByVal visitid As String) As Boolean

        For Each v As customervisit In allvisitsdb
            If v.visitid.TrimStart("0"c) = visitid.TrimStart("0"c) Then
                myvisit = v
                Return True
            End If
        Next
        For Each v As customervisit In myvisits
            If v.visitid.TrimStart("0"c) = visitid.TrimStart("0"c) Then
                myvisit = v
                Return True
            End If
        Next

        Return False

    End Function

    ''' <summary>
    ''' Same matching rule as locate_myvisit, but it searches only myvisitscalendar.
    ''' </summary>
    Public Function locate_myvisit_calendar(ByVal visitid As String) As Boolean

        For Each v As customervisit In myvisitscalendar
            If v.visitid.TrimStart("0"c) = visitid.TrimStart("0"c) Then
                myvisit = v
                Return True
            End If
        Next

        Return False

    End Function

    Public Sub read_contacts()

        contacts_input.Clear()
        contacts_output.Clear()

        Dim s As simplestring
        s = CType(contacts_input.AddNew(), simplestring)
        s.content = kunnr

        ' Running the deferred calls right after the request fills contacts_output before
        ' build_contacts reads it.
        ic.RfcRequest("CIS.CUSTOMER_CONTACTS", "S", contacts_input, contacts_output, True, "contacts")
        ic.RfcExecuteDeferredCalls(rfcmessages)

        build_contacts()

    End Sub

    Public Function read_contact_phonenumber(ByVal partner As String) As String

        Dim phone As String = ""

        contact_details_input.Clear()
        contact_details_output.Clear()

        Dim s As simplestring
        s = CType(contact_details_input.AddNew(), simplestring)
        s.content = partner

        ic.RfcRequest("CIS.CONTACT_DETAILS", "S", contact_details_input, contact_details_output, True, "contact details")
        ic.RfcExecuteDeferredCalls(rfcmessages)

        ' Only the first output row is used, because of Exit For. With no rows, the result stays
        ' "".
        For Each s In contact_details_output
            ' Each row is tab-separated. When its first field is empty, the number is built from
            ' the fourth field with full_phone_number_out. Otherwise the first field goes through
            ' mobile_phone_number_out.
            Dim ss() As String = s.content.Split(ControlChars.Tab)
            Select Case ss(0).Trim
                Case ""
                    phone = contact.full_phone_number_out(ss(3).Trim)
                Case Else
                    phone = contact.mobile_phone_number_out(ss(0).Trim)
            End Select
            Exit For
        Next

        Return phone

    End Function

    Public Sub RequestVisitingtimes()

        Dim partner As String = dictionary.GetItem("PARTNER")
        If partner = "" Then Exit Sub

        mycontact.ic.Clear()
        ' Both keys are padded to 10 characters with PadZero before read(), so shorter ids are
        ' brought to a fixed width.
        mycontact.partner = PadZero(partner, 10)
        mycontact.customer = PadZero(kunnr, 10)
        mycontact.read()

        visitingtimes_changelevel += 1

    End Sub

    Public Sub read_orders_new()
        ' kunnr_orders is emptied right before read_orders, so that method starts from an empty
        ' value.
        kunnr_orders = ""
        read_orders()
    End Sub

End Class 'Class veltemex
