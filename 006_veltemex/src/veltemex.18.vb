Imports System.IO
Imports System.Web
Imports System.Collections.Generic
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Net.Mail
Imports System.Text
Imports System.Text.RegularExpressions
Imports HiQPdf
Imports netcharts = ChartDirector

Partial Public Class veltemex
    Inherits S10_veltemex

    '---------------------------
    ' Global variables for page
    '---------------------------

    'Const HiQPdfLicense As String = "YOUR-HIQPDF-SERIAL-NUMBER"
    'Public Const ChartDirectorRedistributeLicense As String = "YOUR-CHARTDIRECTOR-LICENSE-CODE"

    Public Sub offer2pdf_both(Optional alsoSendEmail As Boolean = False)
        ' Renders the offer HTML held in offerpdf into a PDF in the user's pdfexport folder. When
        ' alsoSendEmail is True, it also mails that PDF to the address in myuser.email. The info
        ' message for a saved file is shown only when no mail is sent.
        Dim currentUser As user = CType(ic.ClassRep("user"), user)
        ' Same converter setup as visit2pdf_both and consignations2PDF_both, except that no
        ' margins or footer are set. The offer PDF therefore gets neither the creation date nor
        ' the page numbering that SetFooter draws.
        Dim converter As New HtmlToPdf()
        converter.SerialNumber = HiQPdfLicense
        converter.Document.PageOrientation = PdfPageOrientation.Portrait
        converter.Document.PageSize = PdfPageSize.A4
        converter.BrowserWidth = 793
        converter.Document.FontEmbedding = False

        ' Per-user export folder RootPath\files\<User>\pdfexport\. Directory.CreateDirectory also
        ' creates any missing parent folders, so the first export for a new user works without
        ' setup.
        Dim exportPath As String = ic.Session().RootPath & "\files\" & ic.Session().User & "\pdfexport\"
        If Not Directory.Exists(exportPath) Then Directory.CreateDirectory(exportPath)

        ' File name without extension: offer text, offer number and customer name, then an
        ' underscore and the current tick count. The tick count keeps repeated exports of the same
        ' offer from overwriting each other. ".pdf" is appended at every place the name is used.
        Dim fileName As String = ic.MessageText("TEXTSTRING_OFFER", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing) & " " & mycustomeroffer.vbeln & " " & sapkna1.name1 & "_" & DateTime.Now.Ticks.ToString()

        Dim styles As New StringBuilder()
        ' The hrefs are relative and are resolved against the base URL given to ConvertHtmlToFile
        ' (ClientUrl/classes/veltemex/views.de/). Three levels up reaches the client root. The
        ' usergroup sheet comes last, so its rules win over earlier ones of equal specificity.
        styles.Append("<link rel='stylesheet' type='text/css' href='../../../style/custom.style.css'/>")
        styles.Append(vbCrLf & "<link rel='stylesheet' type='text/css' href='../../../style/mystyle.bw.css'/>")
        styles.Append(vbCrLf & "<link rel='stylesheet' type='text/css' href='../../../style/pdfexport.css'/>")
        Dim usergroup As String = myuser.usergroup
        styles.Append(vbCrLf & "<link rel='stylesheet' type='text/css' href='../../../config/style/config." & usergroup & ".style.css'/>")

        ' Characters that Windows forbids in file names, plus '^', are replaced by '%'. For
        ' example, "A/B" becomes "A%B". The visit and consignment exports use '_' instead.
        fileName = Regex.Replace(fileName, "[\\/:?*^""<>|]", "%")

        Dim html As New StringBuilder()
        Dim htmlTag As String = "<html>"
        ' Right-to-left session languages get class 'rtl' on the root element, so the stylesheets
        ' can mirror the layout.
        If is_rtl(ic.Session().Language) Then htmlTag = "<html class='rtl'>"
        html.Append("<!DOCTYPE html>")
        html.Append(htmlTag)
        html.Append("<head>")
        html.Append(styles)
        html.Append("</head><body>")
        html.Append(offerpdf)
        html.Append("</body></html>")

        ' The HTML goes straight into the export folder. Only the second argument serves as the
        ' base for the relative stylesheet links.
        converter.ConvertHtmlToFile(html.ToString(), ic.Session().ClientUrl & "/classes/veltemex/views.de/", exportPath & fileName & ".pdf")

        If Not alsoSendEmail Then ic.InfoMessage("INFO_PDF_OFFER_CREATED", mycustomeroffer.vbeln, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

        If alsoSendEmail Then
            Dim mail As New MailMessage()
            Dim credentials As New NetworkCredential()
            ' Host, port, sender, credentials and SSL all come from the user's configuration. The
            ' recipient is the user themself.
            Dim smtp As New SmtpClient(myuser.mycisconfig.smtp_host, myuser.mycisconfig.smtp_port)

            mail.From = New MailAddress(myuser.mycisconfig.smtp_sender_email, myuser.mycisconfig.smtp_sender_name)
            mail.To.Add(New MailAddress(myuser.email))
            mail.Subject = ic.MessageText("INFO_SENDPDF_SUBJECT", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

            credentials.UserName = myuser.mycisconfig.smtp_username
            credentials.Password = myuser.mycisconfig.smtp_password

            Dim description As String = ""
            ' The description has one heading line with offer text, number and customer name. The
            ' next line holds, in parentheses, the PDF_GENERATED text followed by the file's
            ' creation time as formatted by DateOutput, then a blank line. It is passed as the
            ' first parameter of INFO_SENDPDF_BODY.
            description = description & ic.MessageText("TEXTSTRING_OFFER", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing) & " " & mycustomeroffer.vbeln & " " & sapkna1.name1 & vbCrLf & "(" & ic.MessageText("PDF_GENERATED", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing) & DateOutput(File.GetCreationTime(exportPath & fileName & ".pdf")) & ")" & vbCrLf & vbCrLf

            ' The PDF is copied into the session temp folder, overwriting any file of the same
            ' name. The attachment is then opened from that copy, not from the export file.
            File.Copy(exportPath & fileName & ".pdf", ic.Session().RootPath & "\" & ic.Session().TempPath & "\" & fileName & ".pdf", True)
            Dim pdfAttachment As New System.Net.Mail.Attachment(ic.Session().RootPath & "\" & ic.Session().TempPath & "\" & fileName & ".pdf")
            mail.Attachments.Add(pdfAttachment)

            Dim body As String = ""
            body = ic.MessageText("INFO_SENDPDF_BODY", description, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
            ' The body is plain text, so every ';' in the message text becomes a line break. For
            ' example, "Hello;see attached" turns into two lines.
            body = body.Replace(";", vbCrLf)
            mail.Body = body
            mail.IsBodyHtml = False

            ' An empty configured user name falls back to the default credentials of the running
            ' process. Otherwise the configured name and password are used.
            If credentials.UserName = "" Then
                smtp.UseDefaultCredentials = True
            Else
                smtp.UseDefaultCredentials = False
                smtp.Credentials = credentials
            End If

            smtp.EnableSsl = myuser.mycisconfig.smtp_ssl_enabled
            ' SmtpClient.Timeout is in milliseconds, so a send that takes longer than 10 seconds
            ' fails with an exception.
            smtp.Timeout = 10000
            smtp.DeliveryMethod = SmtpDeliveryMethod.Network

            ' Send failures are not rethrown. They are shown to the user as error messages
            ' carrying the exception text.
            Try
                smtp.Send(mail)
            Catch smtpError As SmtpException
                ic.ErrorMessage("", smtpError.Message, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
            Catch generalError As Exception
                ic.ErrorMessage("", generalError.Message, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
            End Try

            ic.InfoMessage("INFO_PDF_OFFER_SENT", mycustomeroffer.vbeln, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Save-only entry point: no mail is sent, and INFO_PDF_OFFER_CREATED is shown.
    ''' </summary>
    Public Sub offerToPDF_save()
        offer2pdf_both()
    End Sub

    ''' <summary>
    ''' Entry point that saves the offer PDF and mails it to the current user.
    ''' </summary>
    Public Sub offerToPDF_email()
        offer2pdf_both(True)
    End Sub

    ''' <summary>
    ''' The HTML to print arrives as the action parameter. In "save" mode the PDF is written to temp
    ''' and also copied into the export folder. The returned URL is not used here.
    ''' </summary>
    Public Sub visitToPDF_save()
        Dim content As String = ic.ActionParameter()
        visit2pdf_both(content, "save")
    End Sub

    ''' <summary>
    ''' Renders into the temp folder only and opens the returned URL in a new window.
    ''' </summary>
    Public Sub visitToPDF_display()
        Dim content As String = ic.ActionParameter()
        Dim url As String = visit2pdf_both(content, "display")
        ic.OpenWindow(url, "", "")
    End Sub

    ''' <summary>
    ''' Always writes the PDF into the session temp folder and returns its URL. When mode is exactly
    ''' "save" (case-sensitive), it also copies the file into the user's export folder and reports
    ''' it. Any other mode value only renders.
    ''' </summary>
    Public Function visit2pdf_both(pdfcontent As String, mode As String) As String
        Dim converter As New HtmlToPdf()
        converter.SerialNumber = HiQPdfLicense
        converter.Document.PageOrientation = PdfPageOrientation.Portrait
        converter.Document.PageSize = PdfPageSize.A4
        converter.BrowserWidth = 793
        converter.Document.FontEmbedding = False
        ' Unlike the offer export, these PDFs get margins and a footer. Footer.Enabled is set here
        ' and again inside SetFooter.
        converter.Document.Margins = New PdfMargins(15, 15, 20, 20)
        converter.Document.Footer.Enabled = True
        SetFooter(converter.Document)

        ' Here the name already ends in ".pdf". Forbidden characters become '_', so "Visit A:B"
        ' becomes "Visit A_B".
        Dim fileName As String = ic.MessageText("TEXTSTRING_VISIT", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing) & " " & myvisit.ktext & " " & sapkna1.name1 & "_" & DateTime.Now.Ticks.ToString() & ".pdf"
        fileName = Regex.Replace(fileName, "[\\/:?*^""<>|]", "_")

        ' URL and path share TempPath and the file name, so the returned URL points at the file
        ' written to filePath. The URL is joined with backslashes.
        Dim fileUrl As String = ic.Session().ClientUrl & "\" & ic.Session().TempPath & "\" & fileName
        Dim filePath As String = ic.Session().RootPath & "\" & ic.Session().TempPath & "\" & fileName

        Dim styles As New StringBuilder()
        styles.Append("<link rel='stylesheet' type='text/css' href='../../../style/custom.style.css'/>")
        styles.Append(vbCrLf & "<link rel='stylesheet' type='text/css' href='../../../style/mystyle.bw.css'/>")
        styles.Append(vbCrLf & "<link rel='stylesheet' type='text/css' href='../../../style/pdfexport.css'/>")
        Dim usergroup As String = myuser.usergroup
        styles.Append(vbCrLf & "<link rel='stylesheet' type='text/css' href='../../../config/style/config." & usergroup & ".style.css'/>")

        Dim html As New StringBuilder()
        Dim htmlTag As String = "<html>"
        If is_rtl(ic.Session().Language) Then htmlTag = "<html class='rtl'>"
        html.Append("<!DOCTYPE html>")
        html.Append(htmlTag)
        html.Append("<head>")
        html.Append(styles)
        html.Append("</head><body>")
        html.Append(pdfcontent)
        html.Append("</body></html>")

        ' The PDF always lands in the temp folder first. The save branch copies it from there with
        ' overwrite.
        converter.ConvertHtmlToFile(html.ToString(), ic.Session().ClientUrl & "/classes/veltemex/views.de/", filePath)

        If mode = "save" Then
            Dim exportPath As String = ic.Session().RootPath & "\files\" & ic.Session().User & "\pdfexport\"
            If Not Directory.Exists(exportPath) Then Directory.CreateDirectory(exportPath)
            File.Copy(filePath, exportPath & fileName, True)
            ic.InfoMessage("INFO_PDF_VISIT_CREATED", myvisit.visitid_out, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        End If

        Return fileUrl
    End Function

    Public Sub consignations2PDF_display()
        Dim content As String = ic.ActionParameter()
        Dim url As String = consignations2PDF_both(content, "display")
        ic.OpenWindow(url, "", "")
    End Sub

    ''' <summary>
    ''' Same flow and return value as visit2pdf_both. The file name holds the consignment text and
    ''' customer name but no document number.
    ''' </summary>
    Public Function consignations2PDF_both(pdfcontent As String, mode As String) As String
        Dim converter As New HtmlToPdf()
        converter.SerialNumber = HiQPdfLicense
        converter.Document.PageOrientation = PdfPageOrientation.Portrait
        converter.Document.PageSize = PdfPageSize.A4
        converter.BrowserWidth = 793
        converter.Document.FontEmbedding = False
        converter.Document.Margins = New PdfMargins(15, 15, 20, 20)
        converter.Document.Footer.Enabled = True
        SetFooter(converter.Document)

        Dim fileName As String = ic.MessageText("TEXTSTRING_CONSIGNATIONS", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing) & " " & sapkna1.name1 & "_" & DateTime.Now.Ticks.ToString() & ".pdf"
        fileName = Regex.Replace(fileName, "[\\/:?*^""<>|]", "_")
        ' Besides the characters handled by the regex, '+' is also replaced by '_'. For example,
        ' "A+B" becomes "A_B".
        fileName = fileName.Replace("+", "_")

        Dim fileUrl As String = ic.Session().ClientUrl & "\" & ic.Session().TempPath & "\" & fileName
        Dim filePath As String = ic.Session().RootPath & "\" & ic.Session().TempPath & "\" & fileName

        Dim styles As New StringBuilder()
        styles.Append("<link rel='stylesheet' type='text/css' href='../../../style/custom.style.css'/>")
        styles.Append(vbCrLf & "<link rel='stylesheet' type='text/css' href='../../../style/mystyle.bw.css'/>")
        styles.Append(vbCrLf & "<link rel='stylesheet' type='text/css' href='../../../style/pdfexport.css'/>")
        Dim usergroup As String = myuser.usergroup
        styles.Append(vbCrLf & "<link rel='stylesheet' type='text/css' href='../../../config/style/config." & usergroup & ".style.css'/>")

        Dim html As New StringBuilder()
        Dim htmlTag As String = "<html>"
        If is_rtl(ic.Session().Language) Then htmlTag = "<html class='rtl'>"
        html.Append("<!DOCTYPE html>")
        html.Append(htmlTag)
        html.Append("<head>")
        html.Append(styles)
        html.Append("</head><body>")
        html.Append(pdfcontent)
        html.Append("</body></html>")

        converter.ConvertHtmlToFile(html.ToString(), ic.Session().ClientUrl & "/classes/veltemex/views.de/", filePath)

        ' Same save branch as in visit2pdf_both, including the info message key and the visit id
        ' it reports.
        If mode = "save" Then
            Dim exportPath As String = ic.Session().RootPath & "\files\" & ic.Session().User & "\pdfexport\"
            If Not Directory.Exists(exportPath) Then Directory.CreateDirectory(exportPath)
            File.Copy(filePath, exportPath & fileName, True)
            ic.InfoMessage("INFO_PDF_VISIT_CREATED", myvisit.visitid_out, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        End If

        Return fileUrl
    End Function

    ' Footer of the visit and consignment PDFs: the creation date at the left and the page
    ' number out of the page count at the right of every page, in the bottom margin.
    Private Sub SetFooter(htmlToPdfDocument As PdfDocumentControl)
        htmlToPdfDocument.Footer.Enabled = True
        htmlToPdfDocument.Footer.Height = 20
        Dim footerFont As New System.Drawing.Font("Arial", 8)
        ' Both texts sit at x 0, y 5 inside the 20-unit footer. The date comes from
        ' DateOutput(Now), evaluated once when the converter is set up, so every page shows the
        ' same value.
        Dim created As New PdfText(0, 5, DateOutput(Now), footerFont)
        htmlToPdfDocument.Footer.Layout(created)
        ' HiQPdf replaces {CrtPage} and {PageCount} on each page, so page 2 of 5 shows "2 / 5".
        ' Right alignment keeps the numbering apart from the left-aligned date.
        Dim pageNumbering As New PdfText(0, 5, "{CrtPage} / {PageCount}", footerFont)
        pageNumbering.HorizontalAlign = PdfTextHAlign.Right
        htmlToPdfDocument.Footer.Layout(pageNumbering)
    End Sub

    Public Sub search()
        ' Builds a positional input list, so order and count matter. The list holds 3 organisation
        ' values, 6 address and block filters, the hit limit, 3 further filters, the precondition,
        ' 10 attribute/value pairs (20 entries) and 5 customer groups: 39 entries on every call.
        rfc_input.Clear()
        rfc_output.Clear()

        Dim param As simplestring = CType(rfc_input.AddNew(), simplestring)
        ' A non-empty list in the user's configuration overrides the single value stored in the
        ' dictionary. An empty configured string falls back to the dictionary. The same rule
        ' applies to VTWEG and SPART below.
        If myuser.mycisconfig.customervkorglist <> "" Then
            param.content = myuser.mycisconfig.customervkorglist
        Else
            param.content = dictionary.GetItem("VKORG")
        End If

        param = CType(rfc_input.AddNew(), simplestring)
        If myuser.mycisconfig.customervtweglist <> "" Then
            param.content = myuser.mycisconfig.customervtweglist
        Else
            param.content = dictionary.GetItem("VTWEG")
        End If

        param = CType(rfc_input.AddNew(), simplestring)
        If myuser.mycisconfig.customerspartlist <> "" Then
            param.content = myuser.mycisconfig.customerspartlist
        Else
            param.content = dictionary.GetItem("SPART")
        End If

        param = CType(rfc_input.AddNew(), simplestring)
        ' Name, city, postcode and country are sent in upper case. The two selection flags and the
        ' later filters are sent unchanged.
        param.content = sapkna1_search.name.ToUpper()
        param = CType(rfc_input.AddNew(), simplestring)
        param.content = sapkna1_search.city.ToUpper()
        param = CType(rfc_input.AddNew(), simplestring)
        param.content = sapkna1_search.pcode.ToUpper()
        param = CType(rfc_input.AddNew(), simplestring)
        param.content = sapkna1_search.country.ToUpper()
        param = CType(rfc_input.AddNew(), simplestring)
        param.content = sapkna1_search.lifsd_selection
        param = CType(rfc_input.AddNew(), simplestring)
        param.content = sapkna1_search.loevm_selection

        ' The hit limit is clamped to at least 1 and written back to the search model. An entered
        ' 0 or -5 is sent as "1" and is also shown as 1 afterwards.
        If sapkna1_search.selcount < 1 Then sapkna1_search.selcount = 1
        param = CType(rfc_input.AddNew(), simplestring)
        param.content = sapkna1_search.selcount.ToString()

        param = CType(rfc_input.AddNew(), simplestring)
        param.content = sapkna1_search.braco
        param = CType(rfc_input.AddNew(), simplestring)
        param.content = sapkna1_search.brsch
        param = CType(rfc_input.AddNew(), simplestring)
        param.content = sapkna1_search.sortx
        param = CType(rfc_input.AddNew(), simplestring)
        param.content = myuser.mycisconfig.search_precondition

        ' A pair is sent only when its attribute is non-empty and its value is not
        ' CLASSIFICATION_NO_SELECTION. Selected pairs are packed to the front in index order. If
        ' only pairs 2 and 7 are set, they become the first two pairs.
        Dim classificationCount As Integer = 0

        If classification_atinn_0 <> "" AndAlso classification_value_0 <> CLASSIFICATION_NO_SELECTION Then
            param = CType(rfc_input.AddNew(), simplestring)
            param.content = classification_atinn_0
            param = CType(rfc_input.AddNew(), simplestring)
            param.content = classification_value_0
            classificationCount += 1
        End If
        If classification_atinn_1 <> "" AndAlso classification_value_1 <> CLASSIFICATION_NO_SELECTION Then
            param = CType(rfc_input.AddNew(), simplestring)
            param.content = classification_atinn_1
            param = CType(rfc_input.AddNew(), simplestring)
            param.content = classification_value_1
            classificationCount += 1
        End If
        If classification_atinn_2 <> "" AndAlso classification_value_2 <> CLASSIFICATION_NO_SELECTION Then
            param = CType(rfc_input.AddNew(), simplestring)
            param.content = classification_atinn_2
            param = CType(rfc_input.AddNew(), simplestring)
            param.content = classification_value_2
            classificationCount += 1
        End If
        If classification_atinn_3 <> "" AndAlso classification_value_3 <> CLASSIFICATION_NO_SELECTION Then
            param = CType(rfc_input.AddNew(), simplestring)
            param.content = classification_atinn_3
            param = CType(rfc_input.AddNew(), simplestring)
            param.content = classification_value_3
            classificationCount += 1
        End If
        If classification_atinn_4 <> "" AndAlso classification_value_4 <> CLASSIFICATION_NO_SELECTION Then
            param = CType(rfc_input.AddNew(), simplestring)
            param.content = classification_atinn_4
            param = CType(rfc_input.AddNew(), simplestring)
            param.content = classification_value_4
            classificationCount += 1
        End If
        If classification_atinn_5 <> "" AndAlso classification_value_5 <> CLASSIFICATION_NO_SELECTION Then
            param = CType(rfc_input.AddNew(), simplestring)
            param.content = classification_atinn_5
            param = CType(rfc_input.AddNew(), simplestring)
            param.content = classification_value_5
            classificationCount += 1
        End If
        If classification_atinn_6 <> "" AndAlso classification_value_6 <> CLASSIFICATION_NO_SELECTION Then
            param = CType(rfc_input.AddNew(), simplestring)
            param.content = classification_atinn_6
            param = CType(rfc_input.AddNew(), simplestring)
            param.content = classification_value_6
            classificationCount += 1
        End If
        If classification_atinn_7 <> "" AndAlso classification_value_7 <> CLASSIFICATION_NO_SELECTION Then
            param = CType(rfc_input.AddNew(), simplestring)
            param.content = classification_atinn_7
            param = CType(rfc_input.AddNew(), simplestring)
            param.content = classification_value_7
            classificationCount += 1
        End If
        If classification_atinn_8 <> "" AndAlso classification_value_8 <> CLASSIFICATION_NO_SELECTION Then
            param = CType(rfc_input.AddNew(), simplestring)
            param.content = classification_atinn_8
            param = CType(rfc_input.AddNew(), simplestring)
            param.content = classification_value_8
            classificationCount += 1
        End If
        If classification_atinn_9 <> "" AndAlso classification_value_9 <> CLASSIFICATION_NO_SELECTION Then
            param = CType(rfc_input.AddNew(), simplestring)
            param.content = classification_atinn_9
            param = CType(rfc_input.AddNew(), simplestring)
            param.content = classification_value_9
            classificationCount += 1
        End If

        ' Pads with empty pairs up to exactly 10 pairs. In the example above, 8 empty pairs
        ' follow. This keeps the five customer-group values always at positions 35 to 39.
        Do While classificationCount < 10
            param = CType(rfc_input.AddNew(), simplestring)
            param.content = ""
            param = CType(rfc_input.AddNew(), simplestring)
            param.content = ""
            classificationCount += 1
        Loop

        param = CType(rfc_input.AddNew(), simplestring)
        param.content = search_kvgr1
        param = CType(rfc_input.AddNew(), simplestring)
        param.content = search_kvgr2
        param = CType(rfc_input.AddNew(), simplestring)
        param.content = search_kvgr3
        param = CType(rfc_input.AddNew(), simplestring)
        param.content = search_kvgr4
        param = CType(rfc_input.AddNew(), simplestring)
        param.content = search_kvgr5

        ' Returned messages end up in rfcmessages after RfcExecuteDeferredCalls. Each one is shown
        ' as an info message before the result is read.
        ic.RfcRequest("CIS.SEARCH_CUSTOMERS", "S", rfc_input, rfc_output, True, "")
        ic.RfcExecuteDeferredCalls(rfcmessages)

        For Each message As rfcmsg In rfcmessages
            ic.InfoMessage("", message.msg, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        Next

        ' Each output row is a tab-separated record, and its first 12 fields are mapped in fixed
        ' order with surrounding blanks trimmed. A row with fewer than 12 fields raises
        ' IndexOutOfRangeException. Fields beyond 12 are ignored.
        mydebitors.Clear()

        For Each row As simplestring In rfc_output
            Dim debitor As sdcustview = CType(mydebitors.AddNew(), sdcustview)
            Dim fields As String() = row.content.Split(New Char() {ControlChars.Tab})
            debitor.kunnr = fields(0).Trim()
            debitor.name = fields(1).Trim()
            debitor.pcode = fields(2).Trim()
            debitor.city = fields(3).Trim()
            debitor.country = fields(4).Trim()
            debitor.street = fields(5).Trim()
            debitor.street_no = fields(6).Trim()
            debitor.vkorg = fields(7).Trim()
            debitor.vtweg = fields(8).Trim()
            debitor.spart = fields(9).Trim()
            debitor.sort1 = fields(10).Trim()
            debitor.sort2 = fields(11).Trim()
        Next

        ' The record count is taken before sorting. The list is then ordered by the comparer in
        ' mydebitors_sort.
        sapkna1_search.reccount = mydebitors.Count
        sort_mydebitors()
    End Sub

    Public Sub sort_mydebitors()
        mydebitors.Sort(mydebitors_sort)
    End Sub

    ''' <summary>
    ''' Reads the selected customer's keys from the dictionary, fills them into mydebitor and reads
    ''' its record. The customer number passes through PadZero with length 10 before it becomes a
    ''' key.
    ''' </summary>
    Public Sub RequestMydebitorsDetails()
        Dim kunnr As String = dictionary.GetItem("MYDEBITORSKUNNR")
        Dim vkorg As String = dictionary.GetItem("MYDEBITORSVKORG")
        Dim vtweg As String = dictionary.GetItem("MYDEBITORSVTWEG")
        Dim spart As String = dictionary.GetItem("MYDEBITORSSPART")

        kunnr = PadZero(kunnr, 10)

        mydebitor.kunnr = kunnr
        mydebitor.vkorg = vkorg
        mydebitor.vtweg = vtweg
        mydebitor.spart = spart
        mydebitor.ic.RfcDatabaseRead(True, False, "")

        ' Partner lists and their input/output buffers are emptied, so no partner data of the
        ' previously selected customer remains.
        customerpartners.Clear()
        customerpartners_input.Clear()
        customerpartners_output.Clear()

        ' Incremented on every call, so anything comparing this counter can tell that a new read
        ' has happened.
        mydebitor_details_changelevel += 1
    End Sub

    Public Sub diagram_empty_template()
        ' Charts go to <temp>\charts\<User>. CreateDirectory does nothing if the folder exists.
        ' The tick count makes every call write a new file name.
        Dim chartPath As String = ic.Session().RootPath & "\" & ic.Session().TempPath & "\charts\" & ic.Session().User
        Directory.CreateDirectory(chartPath)
        Dim ticks As String = DateTime.Now.Ticks.ToString()

        ' An upper bound of -1 creates arrays of length zero, so the chart has axes and titles but
        ' no bars.
        Dim emptyValues As Double() = New Double(-1) {}
        Dim emptyLabels As String() = New String(-1) {}

        ' The license code is set before any chart object is created.
        ChartDirector.Chart.setLicenseCode(ChartDirectorRedistributeLicense)

        Dim chart As New ChartDirector.XYChart(800, 500, &HEEEEFF, 0, 1)
        chart.setRoundedFrame()
        chart.setPlotArea(80, 100, 650, 350, &HFFFFFF, -1, -1, &HC0C0C0, -1)

        Dim legend As ChartDirector.LegendBox = chart.addLegend(100, 50, False, "Helvetica", 10)
        legend.setBackground(&HFF000000)

        ' Data colors come from the user's style palette. Its first entry is also used as the
        ' title background below.
        chart.setColors2(&HFFFF0008, colordictionary(myuser.style))

        Dim title As ChartDirector.TextBox = chart.addTitle(ic.MessageText("TEXTSTRING_DIAGRAM_TEMPLATE", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing), "Helvetica", 11, &HFFFFFF)
        title.setBackground(colordictionary(myuser.style)(0))
        title.setMargin2(0, 0, 10, 10)

        chart.xAxis().setTitle(ic.MessageText("TEXTSTRING_DIAGRAM_TITLEX", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing))
        chart.xAxis().setLabels(emptyLabels)
        chart.xAxis().setLabelStep(1)
        chart.yAxis().setTitle(ic.MessageText("TEXTSTRING_DIAGRAM_TITLEY", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing))
        chart.yAxis().setAutoScale(0.1, 0.1, 1)

        Dim barLayer As ChartDirector.BarLayer = chart.addBarLayer2(3, 3)
        barLayer.addDataSet(emptyValues, &HC6CFFF, "name")
        barLayer.setLineWidth(2)

        Dim image As System.Drawing.Image = chart.makeImage()
        ' Backslashes are swapped for the platform directory separator before saving the PNG.
        image.Save((chartPath & "\diagram_" & ticks & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)

        ' The image is referenced by a relative URL with forward slashes, three levels up to the
        ' client root, then into the same temp chart folder.
        diagram_html = "<img alt='' src='../../../" & ic.Session().TempPath & "/charts/" & ic.Session().User & "/diagram_" & ticks & ".png'>"
    End Sub

    ''' <summary>
    ''' Draws yearly values from allknc1 as a line with a trend line. Without a BUKRS entry it
    ''' returns at once, leaving diagram_html and the change level untouched.
    ''' </summary>
    Public Sub RequestDiagramBalanceYears()
        Dim bukrs As String = dictionary.GetItem("BUKRS")
        If bukrs = "" Then Return

        Dim chartPath As String = ic.Session().RootPath & "\" & ic.Session().TempPath & "\charts\" & ic.Session().User
        Directory.CreateDirectory(chartPath)
        Dim ticks As String = DateTime.Now.Ticks.ToString()

        ' Without year rows a static placeholder image is shown. The change level still rises, so
        ' the view refreshes.
        If Not (allknc1.Count > 0) Then
            diagram_html = "<img alt='' style='width:290px; height:135px;' src='./images/diagram_empty.png'>"
            diagram_balanceyears_changelevel += 1
        Else
            Dim values As Double() = New Double(allknc1.Count - 1) {}
            Dim labels As String() = New String(allknc1.Count - 1) {}
            ' The loop fills the arrays from the end, and Array.Reverse then flips them back. The
            ' net order matches allknc1: rows A, B, C give labels C, B, A after the loop and A, B,
            ' C after the reverse.
            Dim index As Integer = allknc1.Count - 1

            For Each yearRow As knc1 In allknc1
                ' CDbl throws if umxxu cannot be converted to a number.
                values(index) = CDbl(yearRow.umxxu)
                labels(index) = yearRow.gjahr
                index -= 1
            Next

            Array.Reverse(values)
            Array.Reverse(labels)

            ChartDirector.Chart.setLicenseCode(ChartDirectorRedistributeLicense)

            ' Every size, position and font size is multiplied by CHARTFAC.
            Dim chart As New ChartDirector.XYChart(CHARTFAC * 800, CHARTFAC * 500, &HEEEEFF, 0, 1)
            chart.setRoundedFrame()
            chart.setPlotArea(CHARTFAC * 80, CHARTFAC * 75, CHARTFAC * 650, CHARTFAC * 370, &HFFFFFF, -1, -1, &HC0C0C0, -1)

            chart.addLegend(CHARTFAC * 80, CHARTFAC * 42, False, "Helvetica", CHARTFAC * 10).setBackground(&HFF000000)

            Dim title As ChartDirector.TextBox = chart.addTitle(ic.MessageText("TEXTSTRING_DIAGRAM_UMSATZTREND", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing), "Helvetica", CHARTFAC * 11, &HFFFFFF)
            title.setBackground(colordictionary(myuser.style)(0))
            title.setMargin2(CHARTFAC * 0, CHARTFAC * 0, CHARTFAC * 10, CHARTFAC * 10)

            chart.setColors2(&HFFFF0008, colordictionary(myuser.style))

            chart.yAxis().setTitle(ic.MessageText("TEXTSTRING_DIAGRAM_UMSATZ", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing), "Helvetica", CHARTFAC * 11)
            ' Year labels are rotated by 90 degrees.
            chart.xAxis().setLabels(labels).setFontAngle(90)
            chart.xAxis().setLabelStyle("Helvetica", CHARTFAC * 9)
            chart.yAxis().setLabelStyle("Helvetica", CHARTFAC * 9)
            chart.yAxis().setTickDensity(CHARTFAC * 25, -1)

            Dim lineLayer As ChartDirector.LineLayer = chart.addLineLayer()
            lineLayer.addDataSet(values, &HCC9966, ic.MessageText("TEXTSTRING_DIAGRAM_UMSATZ", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)).setDataSymbol(1, CHARTFAC * 7)
            lineLayer.setLineWidth(2)

            ' The trend layer receives a separate copy of the plotted values. ChartDirector fits a
            ' straight trend line through them.
            Dim trendValues As Double() = New Double(values.Count() - 1) {}
            For i As Integer = 0 To values.Count() - 1
                trendValues(i) = values(i)
            Next

            Dim trendLayer As ChartDirector.TrendLayer = chart.addTrendLayer(trendValues, &H8000, ic.MessageText("TEXTSTRING_DIAGRAM_TREND", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing))
            trendLayer.setLineWidth(2)

            Dim image As System.Drawing.Image = chart.makeImage()
            image.Save((chartPath & "\diagram_" & ticks & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)

            ' The img tag fixes the display size at 800x500 whatever the rendered size is. An
            ' image drawn larger through CHARTFAC is shown scaled down.
            diagram_html = "<img alt='' style='width:800px; height:500px;' src='../../../" & ic.Session().TempPath & "/charts/" & ic.Session().User & "/diagram_" & ticks & ".png'>"
            diagram_balanceyears_changelevel += 1
        End If
    End Sub

End Class
