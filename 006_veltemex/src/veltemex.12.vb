Imports S10_Connector
Imports NormeLor

Partial Public Class veltemex
    Inherits S10_veltemex
    ''' <summary>
    ''' Builds allcampaigns from the CONFIG_CAMPAIGNS entry. All configured names are sent in one
    ''' CIS.CAMPAIGNS_COUNT request. Each returned row is then filtered by a date window and by
    ''' search text. Kept campaigns get their clistid and read their results, and the list is sorted
    ''' at the end. With an empty config value the list stays empty and no request is sent.
    ''' </summary>
    Public Sub read_allcampaigns()
        ' Cleared first so that an early return still leaves no campaigns from a previous call.
        allcampaigns.Clear()
        Dim config = dictionary.GetItem("CONFIG_CAMPAIGNS")
        If config = "" Then Return
        Dim campaignList = New List(Of String)
        Dim clistidDictionary = New Dictionary(Of String, String)
        ' Entries are comma separated, each either "name" or "name:clistid". For "A:1,B" the list
        ' becomes A,B and the dictionary maps A to "1" and B to "". Only the first two
        ' colon-separated parts of an entry are used.
        For Each cc In config.Split(",")
            Try
                If cc.Contains(":") Then
                    Dim ccn = cc.Split(":")(0)
                    Dim cli = cc.Split(":")(1)
                    campaignList.Add(ccn)
                    clistidDictionary.Add(ccn, cli)
                Else
                    campaignList.Add(cc)
                    clistidDictionary.Add(cc, "")
                End If
            Catch ex As Exception
                ' Dictionary.Add throws on a repeated name, and the exception is caught here and
                ' reported together with the whole config string.
                ic.ErrorMessage("", "Duplicate campaign names in configuration:" + config)
            End Try
        Next
        If campaignList.Count = 0 Then Return
        ' d1 to d2 is the window that a campaign's validity must overlap. Both start at today, so
        ' CD and any interval value not listed below keep only campaigns valid today.
        Dim d1 = Date.Today
        Dim d2 = Date.Today
        ' With Y1, d1 is one year back and d2 is today, so a campaign that ended 13 months ago is
        ' dropped while one ending next month is kept. F leaves d1 at today and moves d2 out 50
        ' years, keeping campaigns whose bisdt is today or later. ALL widens both sides by 50
        ' years.
        Select Case allcampaigns_interval
            Case "ALL"
                d1 = d1.AddYears(-50)
                d2 = d2.AddYears(50)
            Case "Y3"
                d1 = d1.AddYears(-3)
            Case "Y1"
                d1 = d1.AddYears(-1)
            Case "M6"
                d1 = d1.AddMonths(-6)
            Case "CD"
                'd1 - d1 = current date
            Case "F"
                d2 = d2.AddYears(50)
        End Select

        ' Cleared so that rows left from an earlier request are neither sent again nor read back
        ' as campaigns.
        rfc_input.Clear()
        rfc_output.Clear()
        Dim i_system = DirectCast(rfc_input.AddNew, simplestring)
        ' All configured names go into a single input row as one comma-joined string, for example
        ' "A,B".
        i_system.content = String.Join(",", campaignList.ToArray)
        ic.RfcRequest("CIS.CAMPAIGNS_COUNT", "S", rfc_input, rfc_output)

        ' Each output row is tab separated with at least eight fields, in the order read below. A
        ' shorter row makes the index access throw.
        For Each o_campaign As simplestring In rfc_output
            Dim components = o_campaign.content.Split(vbTab)
            Dim campaign = New campaign
            campaign.clint = components(0).Trim
            campaign.klart = components(1).Trim
            campaign.class = components(2).Trim
            campaign.statu = components(3).Trim
            campaign.klagr = components(4).Trim
            campaign.vondt = parseDate(components(5).Trim)
            campaign.bisdt = parseDate(components(6).Trim)
            campaign.kschl = components(7).Trim

            Dim include = True
            ' This is an overlap test: a campaign is excluded only when it starts after d2 or ends
            ' before d1. A campaign running from before d1 to after d2 is therefore still kept.
            If (campaign.vondt > d2) Or (campaign.bisdt < d1) Then include = False
            ' An empty search or "*" means no text filter is applied. Only rows that passed the
            ' date test are searched.
            If include AndAlso (allcampaigns_search <> "") AndAlso (allcampaigns_search <> "*") Then
                Dim found = False
                ' The search text is lowercased and split on spaces and commas, so "abc, x" yields
                ' "abc", "" and "x". Empty terms are skipped. A match of any one term as a
                ' substring of the lowercased kschl includes the campaign.
                For Each sitem In allcampaigns_search.ToLower.Split(" "c, ","c)
                    If (sitem <> "") AndAlso (campaign.kschl.ToLower.Contains(sitem.Trim)) Then
                        found = True
                        Exit For
                    End If
                Next
                include = found
            End If

            If include Then
                allcampaigns.Add(campaign)
                ' The indexer throws KeyNotFoundException when the trimmed campaign.class is not
                ' one of the configured names. The returned class must therefore match a config
                ' entry exactly, including case.
                campaign.clistid = clistidDictionary(campaign.class)
                ic.ShowWaitingInfo(campaign.kschl + "...")
                ' The campaign is already in allcampaigns when its results are read.
                campaign.read_results()
            End If
        Next
        ' Sorting happens once, after every kept campaign has read its results.
        sort_allcampaigns()
    End Sub
    ''' <summary>
    ''' Loads the attachments for the current qmnum through CIS.NOTIFICATION_ATTACHMENTS into
    ''' notificationattachments. The other attachment builders below follow the same steps with a
    ''' different key field, request name and target list.
    ''' </summary>
    Public Sub build_notificationattachments()
        notificationattachments.Clear()
        ' attachments_input and attachments_output are reused by every builder and by
        ' DeleteAttachment. They are cleared before each request so that rows from the previous
        ' call are not sent or parsed again.
        attachments_input.Clear()
        attachments_output.Clear()
        Dim i_qmnum = DirectCast(attachments_input.AddNew, simplestring)
        i_qmnum.content = qmnum
        ic.RfcRequest("CIS.NOTIFICATION_ATTACHMENTS", "S", attachments_input, attachments_output)

        For Each o_attachment As simplestring In attachments_output
            ' Rows are tab separated with nine fields: dockey, doctype, docname, doctitle, size,
            ' author, creation date, objkey and objtype. A row with fewer fields makes the index
            ' access throw.
            Dim components = o_attachment.content.Split(vbTab)
            Dim a = DirectCast(notificationattachments.AddNew, attachment)
            a.dockey = components(0).Trim
            a.doctype = components(1).Trim
            a.docname = components(2).Trim
            a.doctitle = components(3).Trim
            ' Leading zeros are stripped, so "0001024" becomes "1024". An all-zero size such as
            ' "0000" becomes an empty string rather than "0".
            a.docsize = components(4).Trim.TrimStart("0")
            a.docauthor = components(5).Trim
            a.doccreated = parseDate(components(6).Trim)
            a.objkey = components(7).Trim
            a.objtype = components(8).Trim
        Next
        notificationattachments.Sort("doctitle,doccreated-")
    End Sub
    ''' <summary>
    ''' Same steps as the notification builder but keyed by vbeln. The inquiry, offer and order
    ''' builders send the same vbeln to their own request names, so one key fills several separate
    ''' lists.
    ''' </summary>
    Public Sub build_contractattachments()
        contractattachments.Clear()
        attachments_input.Clear()
        attachments_output.Clear()
        Dim i_vbeln = DirectCast(attachments_input.AddNew, simplestring)
        i_vbeln.content = vbeln

        ic.RfcRequest("CIS.CONTRACT_ATTACHMENTS", "S", attachments_input, attachments_output)

        For Each o_attachment As simplestring In attachments_output
            Dim components = o_attachment.content.Split(vbTab)
            Dim a = DirectCast(contractattachments.AddNew, attachment)
            a.dockey = components(0).Trim
            a.doctype = components(1).Trim
            a.docname = components(2).Trim
            a.doctitle = components(3).Trim
            a.docsize = components(4).Trim.TrimStart("0")
            a.docauthor = components(5).Trim
            a.doccreated = parseDate(components(6).Trim)
            a.objkey = components(7).Trim
            a.objtype = components(8).Trim
        Next
        contractattachments.Sort("doctitle,doccreated-")
    End Sub
    ''' <summary>
    ''' Keyed by knuma instead of a document number.
    ''' </summary>
    Public Sub build_agreementattachments()
        agreementattachments.Clear()
        attachments_input.Clear()
        attachments_output.Clear()
        Dim i_knuma = DirectCast(attachments_input.AddNew, simplestring)
        i_knuma.content = knuma

        ic.RfcRequest("CIS.AGREEMENT_ATTACHMENTS", "S", attachments_input, attachments_output)

        For Each o_attachment As simplestring In attachments_output
            Dim components = o_attachment.content.Split(vbTab)
            Dim a = DirectCast(agreementattachments.AddNew, attachment)
            a.dockey = components(0).Trim
            a.doctype = components(1).Trim
            a.docname = components(2).Trim
            a.doctitle = components(3).Trim
            a.docsize = components(4).Trim.TrimStart("0")
            a.docauthor = components(5).Trim
            a.doccreated = parseDate(components(6).Trim)
            a.objkey = components(7).Trim
            a.objtype = components(8).Trim
            ' Unlike the other attachment builders, agreement rows need a tenth field, which is
            ' read into crepid. A nine-field row makes this loop throw.
            a.crepid = components(9).Trim
        Next
        agreementattachments.Sort("doctitle,doccreated-")
    End Sub
    Public Sub build_inquiryattachments()
        inquiryattachments.Clear()
        attachments_input.Clear()
        attachments_output.Clear()
        Dim i_vbeln = DirectCast(attachments_input.AddNew, simplestring)
        i_vbeln.content = vbeln

        ic.RfcRequest("CIS.INQUIRY_ATTACHMENTS", "S", attachments_input, attachments_output)

        For Each o_attachment As simplestring In attachments_output
            Dim components = o_attachment.content.Split(vbTab)
            Dim a = DirectCast(inquiryattachments.AddNew, attachment)
            a.dockey = components(0).Trim
            a.doctype = components(1).Trim
            a.docname = components(2).Trim
            a.doctitle = components(3).Trim
            a.docsize = components(4).Trim.TrimStart("0")
            a.docauthor = components(5).Trim
            a.doccreated = parseDate(components(6).Trim)
            a.objkey = components(7).Trim
            a.objtype = components(8).Trim
        Next
        inquiryattachments.Sort("doctitle,doccreated-")
    End Sub
    Public Sub build_offerattachments()
        offerattachments.Clear()
        attachments_input.Clear()
        attachments_output.Clear()
        Dim i_vbeln = DirectCast(attachments_input.AddNew, simplestring)
        i_vbeln.content = vbeln

        ic.RfcRequest("CIS.OFFER_ATTACHMENTS", "S", attachments_input, attachments_output)

        For Each o_attachment As simplestring In attachments_output
            Dim components = o_attachment.content.Split(vbTab)
            Dim a = DirectCast(offerattachments.AddNew, attachment)
            a.dockey = components(0).Trim
            a.doctype = components(1).Trim
            a.docname = components(2).Trim
            a.doctitle = components(3).Trim
            a.docsize = components(4).Trim.TrimStart("0")
            a.docauthor = components(5).Trim
            a.doccreated = parseDate(components(6).Trim)
            a.objkey = components(7).Trim
            a.objtype = components(8).Trim
        Next
        offerattachments.Sort("doctitle,doccreated-")
    End Sub
    Public Sub build_orderattachments()
        orderattachments.Clear()
        attachments_input.Clear()
        attachments_output.Clear()
        Dim i_vbeln = DirectCast(attachments_input.AddNew, simplestring)
        i_vbeln.content = vbeln

        ic.RfcRequest("CIS.ORDER_ATTACHMENTS", "S", attachments_input, attachments_output)

        For Each o_attachment As simplestring In attachments_output
            Dim components = o_attachment.content.Split(vbTab)
            Dim a = DirectCast(orderattachments.AddNew, attachment)
            a.dockey = components(0).Trim
            a.doctype = components(1).Trim
            a.docname = components(2).Trim
            a.doctitle = components(3).Trim
            a.docsize = components(4).Trim.TrimStart("0")
            a.docauthor = components(5).Trim
            a.doccreated = parseDate(components(6).Trim)
            a.objkey = components(7).Trim
            a.objtype = components(8).Trim
        Next
        orderattachments.Sort("doctitle,doccreated-")
    End Sub
    ''' <summary>
    ''' Keyed by the object's clint value rather than by a document number.
    ''' </summary>
    Public Sub build_campaignattachments()
        campaignattachments.Clear()
        attachments_input.Clear()
        attachments_output.Clear()
        Dim i_box = DirectCast(attachments_input.AddNew, simplestring)
        i_box.content = clint

        ic.RfcRequest("CIS.CAMPAIGN_ATTACHMENTS", "S", attachments_input, attachments_output)

        For Each o_attachment As simplestring In attachments_output
            Dim components = o_attachment.content.Split(vbTab)
            Dim a = DirectCast(campaignattachments.AddNew, attachment)
            a.dockey = components(0).Trim
            a.doctype = components(1).Trim
            a.docname = components(2).Trim
            a.doctitle = components(3).Trim
            a.docsize = components(4).Trim.TrimStart("0")
            a.docauthor = components(5).Trim
            a.doccreated = parseDate(components(6).Trim)
            a.objkey = components(7).Trim
            a.objtype = components(8).Trim
        Next
        campaignattachments.Sort("doctitle,doccreated-")
    End Sub
    ''' <summary>
    ''' Lists archived documents for the current vbeln and keeps only the PDFs in offerarchive. The
    ''' order and visit archive builders differ only in their config keys, key value and target
    ''' list.
    ''' </summary>
    Public Sub build_offerarchive()
        offerarchive.Clear()
        attachments_input.Clear()
        attachments_output.Clear()
        ' Three input rows are added in a fixed order: the object type from
        ' CONFIG_DEFAULT_ARCHIVE_OBJTYPE_OFFER, then vbeln, then the count limit from
        ' CONFIG_DEFAULT_ARCHIVE_MAXCOUNT_OFFER. The request receives them in exactly this order.
        Dim i_objtype = DirectCast(attachments_input.AddNew, simplestring)
        i_objtype.content = dictionary.GetItem("CONFIG_DEFAULT_ARCHIVE_OBJTYPE_OFFER")
        i_objtype = DirectCast(attachments_input.AddNew, simplestring)
        i_objtype.content = vbeln
        i_objtype = DirectCast(attachments_input.AddNew, simplestring)
        i_objtype.content = dictionary.GetItem("CONFIG_DEFAULT_ARCHIVE_MAXCOUNT_OFFER")

        ic.RfcRequest("CIS.LIST_ARCHIVEDOCUMENTS", "S", attachments_input, attachments_output)

        For Each o_attachment As simplestring In attachments_output
            ' Archive rows carry at least five tab-separated fields: docid, crepid, title, type
            ' and creation date.
            Dim components = o_attachment.content.Split(vbTab)
            ' The type check ignores case, so "pdf" and "Pdf" both pass, while the stored doctype
            ' keeps the spelling that was returned.
            Dim doctype = components(3).Trim.ToUpperInvariant
            If (doctype = "PDF") Then
                Dim ad = DirectCast(offerarchive.AddNew, archivedocument)
                ad.docid = components(0).Trim()
                ad.crepid = components(1).Trim()
                ad.doctitle = components(2).Trim()
                ad.doctype = components(3).Trim()
                ad.doccreated = parseDate(components(4).Trim())
            End If
        Next
        ' Archive lists sort on doccreated alone, whereas the attachment lists sort on doctitle
        ' first.
        offerarchive.Sort("doccreated-")
    End Sub
    Public Sub build_orderarchive()
        orderarchive.Clear()
        attachments_input.Clear()
        attachments_output.Clear()
        Dim i_objtype = DirectCast(attachments_input.AddNew, simplestring)
        ' Uses the ORDER config entries with vbeln, in the same row order as the offer archive.
        i_objtype.content = dictionary.GetItem("CONFIG_DEFAULT_ARCHIVE_OBJTYPE_ORDER")
        i_objtype = DirectCast(attachments_input.AddNew, simplestring)
        i_objtype.content = vbeln
        i_objtype = DirectCast(attachments_input.AddNew, simplestring)
        i_objtype.content = dictionary.GetItem("CONFIG_DEFAULT_ARCHIVE_MAXCOUNT_ORDER")

        ic.RfcRequest("CIS.LIST_ARCHIVEDOCUMENTS", "S", attachments_input, attachments_output)

        For Each o_attachment As simplestring In attachments_output
            Dim components = o_attachment.content.Split(vbTab)
            Dim doctype = components(3).Trim.ToUpperInvariant
            If (doctype = "PDF") Then
                Dim ad = DirectCast(orderarchive.AddNew, archivedocument)
                ad.docid = components(0).Trim()
                ad.crepid = components(1).Trim()
                ad.doctitle = components(2).Trim()
                ad.doctype = components(3).Trim()
                ad.doccreated = parseDate(components(4).Trim())
            End If
        Next
        orderarchive.Sort("doccreated-")
    End Sub
    ''' <summary>
    ''' Same steps as the offer archive, but keyed by visit and using the VISIT config entries.
    ''' </summary>
    Public Sub build_visitarchive()
        visitarchive.Clear()
        attachments_input.Clear()
        attachments_output.Clear()
        Dim i_objtype = DirectCast(attachments_input.AddNew, simplestring)
        i_objtype.content = dictionary.GetItem("CONFIG_DEFAULT_ARCHIVE_OBJTYPE_VISIT")
        i_objtype = DirectCast(attachments_input.AddNew, simplestring)
        i_objtype.content = visit
        i_objtype = DirectCast(attachments_input.AddNew, simplestring)
        i_objtype.content = dictionary.GetItem("CONFIG_DEFAULT_ARCHIVE_MAXCOUNT_VISIT")

        ic.RfcRequest("CIS.LIST_ARCHIVEDOCUMENTS", "S", attachments_input, attachments_output)

        For Each o_attachment As simplestring In attachments_output
            Dim components = o_attachment.content.Split(vbTab)
            Dim doctype = components(3).Trim.ToUpperInvariant
            If (doctype = "PDF") Then
                Dim ad = DirectCast(visitarchive.AddNew, archivedocument)
                ad.docid = components(0).Trim()
                ad.crepid = components(1).Trim()
                ad.doctitle = components(2).Trim()
                ad.doctype = components(3).Trim()
                ad.doccreated = parseDate(components(4).Trim())
            End If
        Next
        visitarchive.Sort("doccreated-")
    End Sub
    ''' <summary>
    ''' ActionParameter must have the form "prefix|objkey1|objkey2", where objkey2 is the
    ''' attachment's dockey. The content is first read and written to a file under RootPath\trash.
    ''' The delete request is sent next. Finally, the matching entry is removed from each in-memory
    ''' attachment list.
    ''' </summary>
    Public Sub DeleteAttachment()
        Dim parameters = ic.ActionParameter.Split("|")
        Dim prefix = parameters(0)
        Dim objkey1 = parameters(1)
        Dim objkey2 = parameters(2)

        attachments_input.Clear()
        attachments_output.Clear()
        Dim i_dockey = DirectCast(attachments_input.AddNew, simplestring)
        i_dockey.content = objkey2
        ' Output rows are positional: row 0 is the filename, row 1 the size, row 2 the encoding,
        ' and every later row a chunk of content. The encoding is therefore set before any content
        ' row is handled.
        ic.RfcRequest("CIS.READ_ATTACHMENT", "S", attachments_input, attachments_output, , "read_attachment")
        Dim index As Integer = 0
        Dim filename As String = ""
        Dim filesize As Integer = 0
        Dim filesizeLocal As Integer = 0
        Dim encoding As String = ""
        Dim textContent As String = ""
        Dim binFileContent As New List(Of Byte)
        Dim txtFileContent As New Text.StringBuilder
        Dim fileFullname As String = ""
        For Each o_attachment As simplestring In attachments_output
            Select Case index
                Case 0 'filename
                    filename = o_attachment.content.Trim
                Case 1 'filesize
                    ' Prefixing "0" lets an empty or blank size parse as 0 instead of throwing.
                    ' For example, "512" becomes "0512", which parses as 512.
                    Dim s = "0" + o_attachment.content.Trim
                    filesize = CInt(s)
                    filesizeLocal = filesize
                    ' A zero size returns before any file is written and before
                    ' CIS.DELETE_ATTACHMENT is sent, so nothing is deleted in that case.
                    If filesize = 0 Then
                        ic.InfoMessage("ATTACHMENT_NOT_FOUND")
                        Return
                    End If
                    ' The target name combines the user, the current tick count and the returned
                    ' filename, so copies of the same file taken at different ticks do not
                    ' collide. GetFileName drops any directory part of the returned name, so the
                    ' file stays inside the trash folder.
                    Dim ticks = DateTime.Now.Ticks
                    Dim stickz = ticks.ToString()
                    Dim path = (ic.Session.RootPath + "\trash")
                    ' CreateDirectory does not fail when the folder already exists, so it is safe
                    ' to call on every deletion.
                    My.Computer.FileSystem.CreateDirectory(path)
                    fileFullname = path + "\" + Any.UserSession.User + "." + stickz + "." + Global.System.IO.Path.GetFileName(filename)
                Case 2 'encoding
                    encoding = o_attachment.content.Trim
                Case Else
                    Select Case encoding
                        ' Each byte arrives as three decimal digits, so "072101108" yields the
                        ' bytes 72, 101 and 108. filesizeLocal counts the bytes still expected.
                        ' With a size of 5 and two such rows, the first row adds 3 bytes and
                        ' leaves 2, and the second adds only 2. Digits beyond the declared size
                        ' are dropped.
                        Case "X" 'byte arrays decoded from decimal triples
                            Dim hexString = o_attachment.content.Trim
                            ' "/" is floating-point division, and CInt converts the smaller of the
                            ' two values back to an Integer.
                            Dim count = CInt(Math.Min(hexString.Length / 3, filesizeLocal))
                            Dim counter As Integer = 0
                            While counter < count
                                binFileContent.Add(CByte(hexString.Substring(counter * 3, 3)))
                                counter = counter + 1
                            End While
                            filesizeLocal = filesizeLocal - count
                        Case Else
                            ' Text chunks are trimmed and appended without separators. Each chunk
                            ' is capped by the characters still expected in filesizeLocal.
                            Dim textString = o_attachment.content.Trim
                            Dim count = Math.Min(textString.Length, filesizeLocal)
                            txtFileContent.Append(textString.Substring(0, count))
                            filesizeLocal = filesizeLocal - count
                    End Select
            End Select
            index = index + 1
        Next
        ' The False argument means any existing file with that name is replaced rather than
        ' appended to.
        If (encoding = "X") Then
            My.Computer.FileSystem.WriteAllBytes(fileFullname, binFileContent.ToArray, False)
        Else
            My.Computer.FileSystem.WriteAllText(fileFullname, txtFileContent.ToString, False)
        End If

        ' The delete request sends prefix, objkey1 and objkey2 as three rows, in that order.
        attachments_input.Clear()
        attachments_output.Clear()
        Dim i_objtype = DirectCast(attachments_input.AddNew, simplestring)
        i_objtype.content = prefix
        i_objtype = DirectCast(attachments_input.AddNew, simplestring)
        i_objtype.content = objkey1
        i_objtype = DirectCast(attachments_input.AddNew, simplestring)
        i_objtype.content = objkey2
        ic.RfcRequest("CIS.DELETE_ATTACHMENT", "S", attachments_input, attachments_output, , "delete_attachment")

        ' Each list drops at most one entry whose dockey equals objkey2. The loop exits right
        ' after Remove, so enumeration does not continue over the changed collection.
        For Each a As attachment In customerattachments
            If a.dockey = objkey2 Then
                customerattachments.Remove(a)
                Exit For
            End If
        Next
        For Each a As attachment In visitattachments
            If a.dockey = objkey2 Then
                visitattachments.Remove(a)
                Exit For
            End If
        Next
        For Each a As attachment In materialattachments
            If a.dockey = objkey2 Then
                materialattachments.Remove(a)
                Exit For
            End If
        Next
        For Each a As attachment In equipmentattachments
            If a.dockey = objkey2 Then
                equipmentattachments.Remove(a)
                Exit For
            End If
        Next
        For Each a As attachment In complaintattachments
            If a.dockey = objkey2 Then
                complaintattachments.Remove(a)
                Exit For
            End If
        Next
        For Each a As attachment In notificationattachments
            If a.dockey = objkey2 Then
                notificationattachments.Remove(a)
                Exit For
            End If
        Next
        For Each a As attachment In inquiryattachments
            If a.dockey = objkey2 Then
                inquiryattachments.Remove(a)
                Exit For
            End If
        Next
        For Each a As attachment In offerattachments
            If a.dockey = objkey2 Then
                offerattachments.Remove(a)
                Exit For
            End If
        Next
        For Each a As attachment In orderattachments
            If a.dockey = objkey2 Then
                orderattachments.Remove(a)
                Exit For
            End If
        Next
        For Each a As attachment In campaignattachments
            If a.dockey = objkey2 Then
                campaignattachments.Remove(a)
                Exit For
            End If
        Next
        For Each a As attachment In contractattachments
            If a.dockey = objkey2 Then
                contractattachments.Remove(a)
                Exit For
            End If
        Next
        For Each a As attachment In agreementattachments
            If a.dockey = objkey2 Then
                agreementattachments.Remove(a)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' ActionParameter is split into four parts: prefix, objkey1, lang and dockey. Prefix AL passes
    ''' objkey1, lang and dockey to DisplayAttachmentAL. ST passes only objkey1 to
    ''' DisplayAttachmentST. Any other prefix is reported through ic.ErrorMessage.
    ''' </summary>
    Public Sub DisplayAttachment()
        Dim parameters = ic.ActionParameter.Split("|")
        If parameters.Length <> 4 Then ic.ErrorMessage("", "DisplayAttachment, invalid key: " + ic.ActionParameter)
        Dim prefix = parameters(0)
        Dim objkey1 = parameters(1)
        Dim lang = parameters(2)
        Dim dockey = parameters(3)
        If prefix = "AL" Then
            DisplayAttachmentAL(objkey1, lang, dockey)
        ElseIf prefix = "ST" Then
            DisplayAttachmentST(objkey1)
        Else
            ic.ErrorMessage("", "DisplayAttachment, invalid prefix: " + ic.ActionParameter)
        End If
    End Sub
End Class
