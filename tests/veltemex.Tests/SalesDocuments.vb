Imports System.IO
Imports NormeLor
Imports veltemex
Imports Xunit

''' <summary>
''' Jobs of group D (sales documents) from the start. Creating and changing documents runs SAP
''' GUI transactions: here they stop where the stand-in logs on as a host with no SAP GUI.
''' </summary>
Public Class SalesDocuments

    ''' <summary>
    ''' Adds a row to the folder through AddNew, so it is part of that folder when a filter reads
    ''' it, and fills the document number, creator, net value and person number. The person number
    ''' defaults to empty.
    ''' </summary>
    Private Shared Function Order(f As Folder, vbeln As String, ernam As String, netwr As Decimal, Optional pernr As String = "") As order
        Dim o As order = CType(f.AddNew(), order)
        o.vbeln = vbeln : o.ernam = ernam : o.netwr = netwr : o.pernr = pernr
        Return o
    End Function

    ''' <summary>
    ''' The exact wording the host gives when a step needs SAP GUI. Both the info and the error
    ''' checks match it, and one check counts the messages that contain it, so it must stay in step
    ''' with the host's text.
    ''' </summary>
    Private Const NoSapGui As String = "SAP GUI is not available on this machine: no connection to erp (client 100, user cis)"

    ''' <summary>
    ''' The menu init reads the customer's orders from today minus orders_years months. For example,
    ''' a run on 2026-05-10 with "24" sends 20240510 in yyyyMMdd. With opencurryear, read_orders
    ''' instead sends "B" as the second field and 1 January of the current year as the start date.
    ''' </summary>
    <Fact>
    Sub OrdersOfTheCustomerAreAskedForSinceTheMonthsChosen()
        Using r As New JobRun()
            r.Main.kunnr = "0000012345"
            r.Main.orders_years = "24"
            Assert.True(r.Call("veltemex.on_init_menu_orders"))
            Assert.Equal({"0000012345", "A", "1000", "10", "00", Today.AddMonths(-24).ToString("yyyyMMdd"), "", ""}, JobRun.Rows(r.Main.orders_input))
            Assert.Contains("CIS.SALES_DOCUMENTS2", r.ErpCalls())
            Assert.True(r.Main.orders_loaded)
            Assert.Equal("0000012345", r.Main.kunnr_orders)
            r.Main.orders_years = "opencurryear"
            ' After the first load this held the customer number. It is emptied before the read
            ' below.
            r.Main.kunnr_orders = ""
            Assert.True(r.Call("veltemex.read_orders"))
            Assert.Equal({"B", Today.Year & "0101"}, {JobRun.Rows(r.Main.orders_input)(1), JobRun.Rows(r.Main.orders_input)(5)})
            r.Main.neworders_days = "30"
            ' Only reading newordersdb makes the new-orders call. The call is checked after this
            ' line, and with no ERP rows the count is 0.
            Assert.Equal(0, r.Main.newordersdb.Count)
            Assert.Contains("CIS.NEW_ORDERS2", r.ErpCalls())
        End Using
    End Sub

    ''' <summary>
    ''' Only rows created by DEMO are kept, and "netwr-" sorts them by net value, largest first: 30
    ''' before 20. The inquiry filter keeps every creator with "*" but only person 4711.
    ''' </summary>
    <Fact>
    Sub DocumentListsAreFilteredByCreatorAndPersonAndSorted()
        Using r As New JobRun()
            Dim m As veltemex = r.Main
            Order(m.allorders, "0000000001", "MEIER", 10)
            Order(m.allorders, "0000000002", "DEMO", 30)
            Order(m.allorders, "0000000003", "DEMO", 20)
            m.orders_ernam = "DEMO"
            m.orders_sort = "netwr-"
            ' Given without leading zeros, the number still matches "0000000003". After sorting,
            ' that row is at index 1, so the selected number starts with "1#".
            m.selected_order_vbeln = "3"
            m.filter_orders()
            Assert.Equal({"0000000002", "0000000003"}, m.orders.Cast(Of order).Select(Function(o) o.vbeln))
            Assert.StartsWith("1#", m.selected_order_number)
            Order(m.allinquiries, "0000000004", "DEMO", 1, "0815")
            Order(m.allinquiries, "0000000005", "DEMO", 1, "4711")
            m.inquiries_ernam = "*"
            m.inquiries_pernr = "4711"
            m.filter_inquiries()
            Assert.Equal("0000000005", Assert.Single(m.inquiries.Cast(Of order)).vbeln)
        End Using
    End Sub

    <Fact>
    Sub DocumentFlowOfAnOrderAndCallOffsOfAContractAreAskedFor()
        Using r As New JobRun()
            ' The argument is a list of KEY:value pairs separated by pipes; INCLUDE picks which
            ' part is loaded. VBELN 123 is padded to 10 digits.
            Assert.True(r.Call("veltemex.RequestInfo", "INCLUDE:OrderDocflow|VBELN:123"))
            Assert.Equal({"0000000123"}, JobRun.Rows(r.Main.orderpos_docflow_input))
            Assert.Contains("CIS.DOCUMENT_FLOW", r.ErpCalls())
            Assert.Equal("<div style='font-size:13px;'></div><br>", r.Main.order_docflow_html)
            Assert.Equal(1, r.Main.order_docflow_changelevel)
            ' The contract call-offs make a second document-flow call. With no rows, the fixed
            ' text "Keine Aufträge" is shown.
            Assert.True(r.Call("veltemex.RequestInfo", "INCLUDE:ContractOrders|VBELN:77|POSNR:10"))
            Assert.Equal(2, r.ErpCalls().Where(Function(c) c = "CIS.DOCUMENT_FLOW").Count())
            Assert.Equal("Keine Aufträge", r.Main.contractorders_html)
        End Using
    End Sub

    <Fact>
    Sub PartnersAndConditionsStopAtTheSapGuiLogon()
        Using r As New JobRun()
            ' The partners path reports the SAP GUI failure as info and leaves the partner list
            ' empty. The conditions path below reports it as an error and returns False.
            r.Call("veltemex.RequestInfo", "INCLUDE:OrderPartners|VBELN:123")
            Assert.True(r.Said("info", NoSapGui))
            Assert.Equal(0, r.Main.order_partner.partner.Count)
            ' A failed SAP GUI logon keeps its session until it is quit (as leaving a transaction does).
            veltemex.QuitSapgui()
            Assert.False(r.Call("veltemex.RequestOrderConditions", "VBELN:123"))
            Assert.True(r.Said("error", NoSapGui))
            Assert.Equal(0, r.Main.order_conditions.conditions.Count)
        End Using
    End Sub

    ''' <summary>
    ''' Each change path stores its document number before failing at SAP GUI. change_offer empties
    ''' kunnr, while change_order keeps the padded customer number taken from KUNNR:12345.
    ''' </summary>
    <Fact>
    Sub ChangingAnOfferOrOrderStopsAtTheSapGui()
        Using r As New JobRun()
            r.Main.kunnr = "0000012345"
            Assert.False(r.Call("veltemex.change_offer", "20000001"))
            Assert.True(r.Said("error", NoSapGui))
            Assert.Equal("20000001", r.Main.mycustomeroffer.vbeln)
            Assert.Equal("", r.Main.kunnr)
            veltemex.QuitSapgui()
            Assert.True(r.Call("veltemex.RequestInfo", "KUNNR:12345"))
            Assert.False(r.Call("veltemex.change_order", "30000001"))
            ' There are two messages because each change call adds one with the same SAP GUI text.
            Assert.Equal(2, r.Host.Messages.Where(Function(x) x.Text.Contains(NoSapGui)).Count())
            Assert.Equal({"30000001", "0000012345"}, {r.Main.mycustomerorder.vbeln, r.Main.kunnr})
            veltemex.QuitSapgui()
            ' The argument "number:type" is split into the offer number and the order type of the
            ' new order. No customer screen is opened.
            Assert.False(r.Call("veltemex.new_order_from_offer", "20000001:TA"))
            Assert.Equal({"20000001", "TA"}, {r.Main.mycustomerorder.offervbeln, r.Main.mycustomerorder.auart})
            Assert.DoesNotContain(r.Host.Screens, Function(s) s.StartsWith("veltemex.customer"))
        End Using
    End Sub

    <Fact>
    Sub OfferPdfIsWrittenToTheUsersExportFolderAndItsMailStopsAtSmtp()
        ' The JobRun text is a set of configuration lines separated by vbLf; here they point mail
        ' delivery at localhost, port 9.
        Using r As New JobRun("smtp_host localhost" & vbLf & "smtp_port 9" & vbLf & "smtp_username cis")
            r.Host.Run({"veltemex.offerpdf=<h1>Angebot</h1>", "veltemex.mycustomeroffer.vbeln=20000001"})
            Assert.True(r.Call("veltemex.offerToPDF_save"))
            ' The offer PDF is built from the HTML in offerpdf and written under
            ' files/demo/pdfexport. Its file name holds the offer number.
            Dim pdf As String = Assert.Single(Directory.GetFiles(r.Run.Disk("files/demo/pdfexport")))
            Assert.Contains("20000001", Path.GetFileName(pdf))
            Assert.True(r.Said("info", "INFO_PDF_OFFER_CREATED(20000001"))
            Assert.False(r.Call("veltemex.offerToPDF_email"))
            ' The mail path writes its own PDF before sending. So the folder holds two files even
            ' though sending then fails.
            Assert.Equal(2, Directory.GetFiles(r.Run.Disk("files/demo/pdfexport")).Length)
            Assert.True(r.Said("error", "Message could not be sent"))
        End Using
    End Sub

    <Fact>
    Sub ArchiveAndAttachmentsOfAnOfferAreAskedFor()
        Using r As New JobRun()
            r.Main.vbeln = "20000001"
            Assert.Equal(0, r.Main.offerarchive.Count)
            ' Reading offerarchive makes the archive call. attachments_input is shared: it holds
            ' three fields here and only the number after the attachments read. Each check must
            ' therefore follow its own read.
            Assert.Equal({"VBAK", "20000001", ""}, JobRun.Rows(r.Main.attachments_input))
            Assert.Equal(0, r.Main.offerattachments.Count)
            Assert.Equal({"20000001"}, JobRun.Rows(r.Main.attachments_input))
            Assert.Equal({"CIS.LIST_ARCHIVEDOCUMENTS", "CIS.OFFER_ATTACHMENTS"}, r.ErpCalls())
        End Using
    End Sub

    <Fact>
    Sub AttachmentUploadOpensItsScreenAndDeleteReadsTheDocumentFirst()
        Using r As New JobRun()
            ' The upload screen pads VBELN to 10 digits and sets the object type to "offer".
            Assert.True(r.Call("veltemex.goto_upload_offerattachment", "VBELN:20000002"))
            Assert.Contains("veltemex.offerattachment", r.Host.Screens)
            Assert.Equal({"0020000002", "offer"}, {r.Main.myofferattachment.vbeln, r.Main.myofferattachment.objecttype})
            ' The argument is type|number|document, separated by pipes. The document is read
            ' first, with just its id as input, and the delete call is not reached in this run.
            r.Call("veltemex.DeleteAttachment", "VBAK|20000002|DOC1")
            Assert.Equal({"DOC1"}, JobRun.Rows(r.Main.attachments_input))
            Assert.Contains("CIS.READ_ATTACHMENT", r.ErpCalls())
            Assert.DoesNotContain("CIS.DELETE_ATTACHMENT", r.ErpCalls())
        End Using
    End Sub

    <Fact>
    Sub UploadedAttachmentGoesToTheErpWithTheKeyAndContentAndTheListIsReadAgain()
        Using r As New JobRun()
            File.WriteAllBytes(r.Run.Disk("plan.pdf"), {37, 80, 0, 255})
            r.Host.Options.Uploads("plan.pdf") = r.Run.Disk("plan.pdf")
            Assert.True(r.Call("veltemex.goto_upload_offerattachment", "VBELN:20000002"))
            r.Host.Run({"veltemex.myofferattachment.ufilename=plan.pdf", "veltemex.myofferattachment.title=Plan"})
            Assert.True(r.Call("veltemex.myofferattachment.save_uploaded_file"))
            ' The row holds the object type, padded number, title, file name, byte count 4 and
            ' "X", then the content as three decimal digits per byte. 37, 80, 0 and 255 give
            ' "037080000255".
            Assert.Equal({"offer", "0020000002", "Plan", "plan.pdf", "4", "X", "037080000255"}, JobRun.Rows(r.Main.myofferattachment.rfc_input))
            ' Distinct keeps the order of first appearance, so this also proves the write comes
            ' before the list is read again.
            Assert.Equal({"CIS.WRITE_ATTACHMENT", "CIS.OFFER_ATTACHMENTS"}, r.ErpCalls().Distinct())
            Assert.Equal("veltemex.offerattachment", r.Host.Screens.Last())
        End Using
    End Sub

End Class
