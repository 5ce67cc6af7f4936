' Runs an automatic PDF export job and fills the order, offer and inquiry lists shown in the
' customer views, plus some small UI helpers. The export job reads its options from a per-user XML
' job file, loads the customer, then loads each selected section in turn. Each section's diagram
' method leaves its result in the shared diagram_html, which is copied into that section's field
' straight away. The three list builders send positional rows through orders_input to an RFC call
' and parse tab-separated rows from orders_output into order objects. These builders share
' orders_input and orders_output, so they must run one at a time.
Imports Newtonsoft.Json
Imports System.IO
Imports guinet
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Web
Imports System.Xml
Imports s10cisaddon

Imports Newtonsoft.Json.Linq
Imports System.Web.Script.Serialization
Imports System.Threading
Imports netchartdir

Partial Public Class veltemex
    Inherits S10_veltemex

    ''' <summary>
    ''' The menu is initialised and the style forced to "bw" before the job file is read. Without a
    ''' job file the session is logged off and nothing is exported.
    ''' </summary>
    Sub on_init_pdfexport_auto()
        on_init_menu_suche()
        myuser.style = "bw"


        Dim myuserc As user = ic.ClassRep("user")

        ' The job file sits under the session root path, then the user name, then pdfexport, and
        ' is named pdfjob_<pdf_jobid>.xml, with pdf_jobid taken from the "user" class.
        Dim apath As String = ic.Session().RootPath + "/files/" + ic.Session().User + "/pdfexport/pdfjob_" + myuserc.pdf_jobid + ".xml"
        If My.Computer.FileSystem.FileExists(apath) = False Then
            ic.Session().Logoff()
        Else
            Dim xmlFile As XmlReader
            xmlFile = New XmlTextReader(apath)

            ' Parse the file.
            Dim mywait As Integer
            ' Try/Finally closes the reader even when a read throws. The exception still reaches
            ' the caller, but only after the whole XML block has been skipped.
            Try
            With xmlFile
                ' Element names are ignored: every attribute of every element is matched by name
                ' alone. If a name appears more than once, the last one wins. Names that are not
                ' listed are skipped.
                While .Read
                    Select Case .NodeType
                        Case XmlNodeType.Element
                            If .AttributeCount > 0 Then
                                While .MoveToNextAttribute
                                    Select Case .Name
                                        Case "kunnr"
                                            kunnr = .Value

                                        Case "pdf_select_monitor"
                                            ' The pdf_select_* flags are only ever set to True
                                            ' here. A value other than "true" leaves the current
                                            ' value unchanged.
                                            If .Value = "true" Then pdf_select_monitor = True
                                        Case "pdf_select_visits"
                                            If .Value = "true" Then pdf_select_visits = True
                                        Case "pdf_select_contacts_withtexts"
                                            If .Value = "true" Then pdf_select_contacts_withtexts = True
                                        Case "pdf_select_inquiries"
                                            If .Value = "true" Then pdf_select_inquiries = True
                                        Case "pdf_select_offers"
                                            If .Value = "true" Then pdf_select_offers = True
                                        Case "pdf_select_orders"
                                            If .Value = "true" Then pdf_select_orders = True
                                        Case "pdf_select_basic"
                                            If .Value = "true" Then pdf_select_basic = True
                                        Case "pdf_select_artikel"
                                            If .Value = "true" Then pdf_select_artikel = True
                                        Case "pdf_select_faktura"
                                            If .Value = "true" Then pdf_select_faktura = True

                                        ' Unlike the select flags, pdf_with_diagrams,
                                        ' pdf_use_vkbur and send_email are set on both branches,
                                        ' so any value other than "true" turns them off.
                                        Case "pdf_with_diagrams"
                                            If .Value = "true" Then
                                                pdf_with_diagrams = True
                                            Else
                                                pdf_with_diagrams = False
                                            End If
                                        Case "pdf_use_vkbur"
                                            If .Value = "true" Then
                                                pdf_use_vkbur = True
                                            Else
                                                pdf_use_vkbur = False
                                            End If
                                        Case "orders_years"
                                            orders_years = .Value
                                        Case "visits_years"
                                            visits_years = .Value
                                        Case "orders_sort"
                                            orders_sort = .Value

                                        Case "inquiries_years"
                                            inquiries_years = .Value
                                        Case "inquiries_sort"
                                            inquiries_sort = .Value

                                        Case "offers_years"
                                            offers_years = .Value
                                        Case "offers_sort"
                                            offers_sort = .Value

                                        Case "materials_years"
                                            materials_years = .Value
                                        Case "materials_count"
                                            materials_count = .Value

                                        Case "openitems_selection"
                                            openitems_selection = .Value

                                        Case "send_email"
                                            If .Value = "true" Then
                                                pdf_send_email = True
                                            Else
                                                pdf_send_email = False
                                            End If


                                    End Select
                                End While
                            End If
                        Case XmlNodeType.Text
                        Case XmlNodeType.Comment

                    End Select
                End While
            End With
            Finally
                xmlFile.Close()
            End Try
            ' Sets the pause in milliseconds that Thread.Sleep uses after the customer read and
            ' after each selected section.
            mywait = 500



            ' The customer record is read synchronously before any section is loaded, using the
            ' kunnr taken from the job file.
            sapkna1.read_sapdata_immediate(kunnr)


            ' The sales-office address is fetched only when the has-address check returns True for
            ' this customer and the organisation keys from the dictionary.
            If pdf_use_vkbur = True Then
                Dim mysodone As Boolean = mysalesoffice.rfc_has_address(kunnr, dictionary.GetItem("VKORG"), dictionary.GetItem("VTWEG"), dictionary.GetItem("SPART"))
                If mysodone = True Then
                    mysalesoffice.rfc_get_address(kunnr, dictionary.GetItem("VKORG"), dictionary.GetItem("VTWEG"), dictionary.GetItem("SPART"))
                End If
            End If

            Thread.Sleep(mywait)

            ' Each section follows the same pattern: clear its kunnr_* field and diagram_html,
            ' read its data, and if diagrams are on, request the chart and copy diagram_html into
            ' the section's field. An unselected section is flagged as loaded instead.
            If pdf_select_monitor = True Then

                kunnr_monitor = ""


                diagram_html = ""
                read_monitor_data()

                If pdf_with_diagrams = True Then
                    RequestDiagramStats001()
                    monitor_pdfdiagram1 = diagram_html
                End If

                Thread.Sleep(mywait)
            Else
                monitor_loaded = True
            End If

            If pdf_select_visits = True Then
                kunnr_visits = ""

                diagram_html = ""
                read_visits_data()

                If pdf_with_diagrams = True Then
                    RequestDiagramVisitsTimetable()
                    visits_pdfdiagram = diagram_html
                End If
                ' Contact texts are built only when visits are also selected. Each visit is read
                ' before build_pdf_texts runs on it.
                If pdf_select_contacts_withtexts = True Then
                    For Each myvisit As customervisit In allvisits
                        myvisit.read()
                        myvisit.build_pdf_texts()
                    Next
                End If

                Thread.Sleep(mywait)
            Else
                visits_loaded = True
            End If


            If pdf_select_inquiries = True Then
                kunnr_inquiries = ""

                diagram_html = ""

                read_inquiries()
                If pdf_with_diagrams = True Then
                    RequestDiagraminquiriesTimetable()
                    inquiries_pdfdiagram = diagram_html
                End If
                Thread.Sleep(mywait)
            Else
                inquiries_loaded = True
            End If

            If pdf_select_offers = True Then
                kunnr_offers = ""

                diagram_html = ""

                read_offers()
                If pdf_with_diagrams = True Then
                    RequestDiagramOffersTimetable()
                    offers_pdfdiagram = diagram_html
                End If
                Thread.Sleep(mywait)
            Else
                offers_loaded = True
            End If

            If pdf_select_orders = True Then
                kunnr_orders = ""

                diagram_html = ""

                read_orders()
                If pdf_with_diagrams = True Then
                    RequestDiagramOrdersTimetable()
                    orders_pdfdiagram = diagram_html
                End If

                Thread.Sleep(mywait)
            Else
                orders_loaded = True
            End If

            If pdf_select_basic = True Then
                kunnr_basic = ""

                diagram_html = ""

                read_basic_data()
                Thread.Sleep(mywait)
            Else
                basic_loaded = True
            End If

            ' This section reads no data of its own. It sets materials_from_orders_displayed to
            ' "X" before requesting the materials sales diagram.
            If pdf_select_artikel = True Then
                kunnr_artikel = ""

                diagram_html = ""
                materials_from_orders_displayed = "X"
                If pdf_with_diagrams = True Then
                    RequestDiagramMaterialsSales()
                    artikel_pdfdiagram = diagram_html
                End If

                Thread.Sleep(mywait)
            Else
                artikel_loaded = True
            End If

            If pdf_select_faktura = True Then
                kunnr_faktura = ""

                diagram_html = ""

                read_faktura_data()

                ' The two invoice diagrams both write to diagram_html. The first result must be
                ' copied before the second request overwrites it.
                If pdf_with_diagrams = True Then
                    RequestDiagramOverdueItems()
                    faktura_pdfdiagram1 = diagram_html
                    RequestDiagramBalanceYears()
                    faktura_pdfdiagram2 = diagram_html
                End If
                Thread.Sleep(mywait)
            Else
                faktura_loaded = True
            End If

            ' The header flags are set only after every section has run.
            pdfhead_loaded = True
            pdfheadsmall_loaded = -1

            pdfhead_vkbur_loaded = True
            pdfheadsmall_vkbur_loaded = -1


        End If
    End Sub


    ''' <summary>
    ''' Only bumps a change counter. Nothing is built here.
    ''' </summary>
    Sub build_customer_additionalinfo()
        customer_additionalinfo_changelevel += 1
    End Sub

    ''' <summary>
    ''' Input rows are positional: VKORG, VTWEG and SPART lists, the document type list, a flag row,
    ''' a date row, then either the default partner role or an empty row followed by one row per
    ''' customer number. Each of the first three rows comes from the user's config list, or from the
    ''' dictionary value when that list is empty.
    ''' </summary>
    Sub build_newinquiriesdb()
        newinquiriesdb.Clear()
        orders_input.Clear()
        orders_output.Clear()

        Dim mytable As simplestring
        mytable = orders_input.AddNew()
        If myuser.mycisconfig.inquiryvkorglist <> "" Then
            mytable.content = myuser.mycisconfig.inquiryvkorglist
        Else
            mytable.content = dictionary.GetItem("VKORG")
        End If
        mytable = orders_input.AddNew()
        If myuser.mycisconfig.inquiryvtweglist <> "" Then
            mytable.content = myuser.mycisconfig.inquiryvtweglist
        Else
            mytable.content = dictionary.GetItem("VTWEG")
        End If
        mytable = orders_input.AddNew()
        If myuser.mycisconfig.inquiryspartlist <> "" Then
            mytable.content = myuser.mycisconfig.inquiryspartlist
        Else
            mytable.content = dictionary.GetItem("SPART")
        End If
        mytable = orders_input.AddNew()
        mytable.content = myuser.mycisconfig.inquiryauartlist
        ' This row is added before its content is known. It is filled below with "G" for the open
        ' variants and "F" for all others.
        mytable = orders_input.AddNew()
        Dim wldat As String = ""
        ' A plain number counts months back from now. For example, "12" gives the date twelve
        ' months ago as yyyyMMdd. "curryear" gives January 1 of this year. Any other value leaves
        ' wldat empty unless an open variant sets it.
        If IsNumeric(newinquiries_years) Then
            Dim months As Integer = newinquiries_years
            Dim d As Date = DateTime.Now
            d = d.AddMonths(-months)
            wldat = d.ToString("yyyyMMdd")
        End If
        If newinquiries_years = "curryear" Then
            wldat = Date.Today.Year.ToString() + "0101"
        End If
        ' "open" keeps wldat empty. "opencurryear" uses January 1 of this year. For any other open
        ' variant, the text after the first four characters is converted to a month count, so
        ' "open6" goes six months back. A non-numeric suffix makes that conversion throw.
        If newinquiries_years.StartsWith("open") Then
            mytable.content = "G"
            Select Case newinquiries_years
                Case "open"
                Case "opencurryear"
                    wldat = Date.Today.Year.ToString() + "0101"
                Case Else
                    Dim months As Integer = newinquiries_years.Substring(4)
                    Dim d As Date = DateTime.Now
                    d = d.AddMonths(-months)
                    wldat = d.ToString("yyyyMMdd")
            End Select


        Else
            mytable.content = "F"
        End If
        mytable = orders_input.AddNew()
        mytable.content = wldat
        mytable = orders_input.AddNew()
        ' With partner selection on, the default partner role is sent and no customer rows are
        ' added. Otherwise an empty role row is followed by the numbers of all customers from
        ' build_mycustomers.
        If myuser.mycisconfig.pernrselection_inquiries = True Then
            mytable.content = myuser.mycisconfig.parvw_ve_default
        Else
            mytable.content = ""

            build_mycustomers()
            For Each mycust As mycustomer In mycustomers_all
                mytable = orders_input.AddNew()
                mytable.content = mycust.kunnr
            Next
        End If

        ' The request is queued and then run by RfcExecuteDeferredCalls. Messages from the call go
        ' to rfcmessages.
        ic.RfcRequest("CIS.NEW_INQUIRIES2", "S", orders_input, orders_output, True, "")
        ic.RfcExecuteDeferredCalls(rfcmessages)

        Dim neworder As order
        Dim sbb() As String
        ' Each output row must hold at least 24 tab-separated fields in this fixed order, or
        ' indexing throws. netwr goes through decparse, and erdat, bnddt and angdt go through
        ' parseDate.
        For Each mytable In orders_output
            sbb = mytable.content.Split(ControlChars.Tab)
            neworder = newinquiriesdb.AddNew()


            neworder.kunnr = sbb(0).Trim
            neworder.vbeln = sbb(1).Trim
            neworder.auart = sbb(2).Trim
            neworder.auartt = sbb(3).Trim
            neworder.status = sbb(4).Trim
            neworder.bstnk = sbb(5).Trim
            neworder.netwr = decparse(sbb(6))
            neworder.bstdk = sbb(7).Trim
            neworder.waerk = sbb(8).Trim
            neworder.wldat = sbb(9).Trim
            neworder.statu = sbb(10).Trim
            neworder.erdat = parseDate(sbb(11).Trim)
            neworder.ernam = sbb(12).Trim
            neworder.bnddt = parseDate(sbb(13).Trim)
            neworder.angdt = parseDate(sbb(14).Trim)
            neworder.vkbur = sbb(15).Trim
            neworder.awahr = sbb(16).Trim
            neworder.vkorg = sbb(17).Trim
            neworder.vtweg = sbb(18).Trim
            neworder.spart = sbb(19).Trim
            neworder.pernr = sbb(20).Trim
            neworder.pernrname = sbb(21).Trim
            neworder.addontext = sbb(22).Trim
            neworder.kunnr_name1 = sbb(23).Trim
            ' Empty span placeholders carry the document number in their id. order_details uses an
            ' "orddetails_" prefix so its id differs from the plain id_vbeln span.
            neworder.order_details = "<span id='orddetails_" + neworder.vbeln + "'></span>"
            neworder.id_vbeln = "<span id='" + neworder.vbeln + "'></span>"
        Next

        ' Paging restarts at the first entry, showing one step's worth of rows.
        newinquiries_display_from = 1

        newinquiries_display_to = newinquiries_display_step
    End Sub


    ''' <summary>
    ''' Same input layout, period rules and 24-field output parsing as build_newinquiriesdb, but it
    ''' uses the offer config lists and the flags "D" and "C", and it sorts the result at the end.
    ''' </summary>
    Sub build_newoffersdb()
        newoffersdb.Clear()
        orders_input.Clear()
        orders_output.Clear()

        Dim mytable As simplestring
        mytable = orders_input.AddNew()
        If myuser.mycisconfig.offervkorglist <> "" Then
            mytable.content = myuser.mycisconfig.offervkorglist
        Else
            mytable.content = dictionary.GetItem("VKORG")
        End If
        mytable = orders_input.AddNew()
        If myuser.mycisconfig.offervtweglist <> "" Then
            mytable.content = myuser.mycisconfig.offervtweglist
        Else
            mytable.content = dictionary.GetItem("VTWEG")
        End If
        mytable = orders_input.AddNew()
        If myuser.mycisconfig.offerspartlist <> "" Then
            mytable.content = myuser.mycisconfig.offerspartlist
        Else
            mytable.content = dictionary.GetItem("SPART")
        End If
        mytable = orders_input.AddNew()
        mytable.content = myuser.mycisconfig.offerauartlist
        mytable = orders_input.AddNew()
        Dim wldat As String = ""
        If IsNumeric(newoffers_years) Then
            Dim months As Integer = newoffers_years
            Dim d As Date = DateTime.Now
            d = d.AddMonths(-months)
            wldat = d.ToString("yyyyMMdd")
        End If
        If newoffers_years = "curryear" Then
            wldat = Date.Today.Year.ToString() + "0101"
        End If
        If newoffers_years.StartsWith("open") Then
            mytable.content = "D"
            Select Case newoffers_years
                Case "open"
                Case "opencurryear"
                    wldat = Date.Today.Year.ToString() + "0101"
                Case Else
                    ' The same four-character "open" prefix is stripped here, so "open3" goes
                    ' three months back.
                    Dim months As Integer = newoffers_years.Substring(4)
                    Dim d As Date = DateTime.Now
                    d = d.AddMonths(-months)
                    wldat = d.ToString("yyyyMMdd")
            End Select


        Else
            mytable.content = "C"
        End If
        mytable = orders_input.AddNew()
        mytable.content = wldat
        mytable = orders_input.AddNew()
        If myuser.mycisconfig.pernrselection_offers = True Then
            mytable.content = myuser.mycisconfig.parvw_ve_default
        Else
            mytable.content = ""


            build_mycustomers()
            For Each mycust As mycustomer In mycustomers_all
                mytable = orders_input.AddNew()
                mytable.content = mycust.kunnr
            Next
        End If

        ic.RfcRequest("CIS.NEW_OFFERS2", "S", orders_input, orders_output, True, "")
        ic.RfcExecuteDeferredCalls(rfcmessages)

        Dim neworder As order
        Dim sbb() As String
        For Each mytable In orders_output
            sbb = mytable.content.Split(ControlChars.Tab)
            neworder = newoffersdb.AddNew()


            neworder.kunnr = sbb(0).Trim
            neworder.vbeln = sbb(1).Trim
            neworder.auart = sbb(2).Trim
            neworder.auartt = sbb(3).Trim
            neworder.status = sbb(4).Trim
            neworder.bstnk = sbb(5).Trim
            neworder.netwr = decparse(sbb(6))
            neworder.bstdk = sbb(7).Trim
            neworder.waerk = sbb(8).Trim
            neworder.wldat = sbb(9).Trim
            neworder.statu = sbb(10).Trim
            neworder.erdat = parseDate(sbb(11).Trim)
            neworder.ernam = sbb(12).Trim
            neworder.bnddt = parseDate(sbb(13).Trim)
            neworder.angdt = parseDate(sbb(14).Trim)
            neworder.vkbur = sbb(15).Trim
            neworder.awahr = sbb(16).Trim
            neworder.vkorg = sbb(17).Trim
            neworder.vtweg = sbb(18).Trim
            neworder.spart = sbb(19).Trim
            neworder.pernr = sbb(20).Trim
            neworder.pernrname = sbb(21).Trim
            neworder.addontext = sbb(22).Trim
            neworder.kunnr_name1 = sbb(23).Trim
            neworder.order_details = "<span id='orddetails_" + neworder.vbeln + "'></span>"
            neworder.id_vbeln = "<span id='" + neworder.vbeln + "'></span>"
        Next

        newoffers_display_from = 1

        newoffers_display_to = newoffers_display_step
        ' Sorting happens after the paging range is reset, so the range applies to the sorted
        ' list.
        newoffersdb.Sort(newoffers_sort)
    End Sub


    ''' <summary>
    ''' Unlike inquiries and offers, there is no flag row and no partner-role option. The date row
    ''' comes right after the document types, and customer numbers are always appended.
    ''' </summary>
    Sub build_newordersdb()
        newordersdb.Clear()
        orders_input.Clear()
        orders_output.Clear()

        Dim mytable As simplestring
        mytable = orders_input.AddNew()
        If myuser.mycisconfig.ordervkorglist <> "" Then
            mytable.content = myuser.mycisconfig.ordervkorglist
        Else
            mytable.content = dictionary.GetItem("VKORG")
        End If
        mytable = orders_input.AddNew()
        If myuser.mycisconfig.ordervtweglist <> "" Then
            mytable.content = myuser.mycisconfig.ordervtweglist
        Else
            mytable.content = dictionary.GetItem("VTWEG")
        End If
        mytable = orders_input.AddNew()
        If myuser.mycisconfig.orderspartlist <> "" Then
            mytable.content = myuser.mycisconfig.orderspartlist
        Else
            mytable.content = dictionary.GetItem("SPART")
        End If
        mytable = orders_input.AddNew()
        mytable.content = myuser.mycisconfig.orderauartlist

        Dim erdat As String = ""
        Dim mydays As Integer
        ' "curryear" counts the days from January 1 to today. For example, on the 40th day of the
        ' year this gives 39, so erdat becomes January 1. Any other value is implicitly converted
        ' to a day count.
        If neworders_days = "curryear" Then
            mydays = DateDiff(DateInterval.Day, New Date(DateTime.Today.Year, 1, 1), DateTime.Today)
        Else
            mydays = neworders_days
        End If

        Dim d As Date = DateTime.Now
        erdat = d.AddDays(-mydays).ToString("yyyyMMdd")
        mytable = orders_input.AddNew()
        mytable.content = erdat

        build_mycustomers()
        For Each mycust As mycustomer In mycustomers_all
            mytable = orders_input.AddNew()
            mytable.content = mycust.kunnr
        Next

        ic.RfcRequest("CIS.NEW_ORDERS2", "S", orders_input, orders_output, True, "")
        ic.RfcExecuteDeferredCalls(rfcmessages)


        Dim neworder As order
        Dim sbb() As String
        ' The order rows use a shorter 18-field layout: the organisation keys sit at fields 13 to
        ' 15, and the text and customer name at 16 and 17.
        For Each mytable In orders_output
            sbb = mytable.content.Split(ControlChars.Tab)
            neworder = newordersdb.AddNew()


            neworder.kunnr = sbb(0).Trim
            neworder.vbeln = sbb(1).Trim
            neworder.auart = sbb(2).Trim
            neworder.auartt = sbb(3).Trim
            neworder.status = sbb(4).Trim
            neworder.bstnk = sbb(5).Trim
            neworder.netwr = decparse(sbb(6))
            neworder.bstdk = sbb(7).Trim
            neworder.waerk = sbb(8).Trim
            neworder.wldat = sbb(9).Trim
            neworder.statu = sbb(10).Trim
            neworder.erdat = parseDate(sbb(11).Trim)
            neworder.ernam = sbb(12).Trim
            neworder.vkorg = sbb(13).Trim
            neworder.vtweg = sbb(14).Trim
            neworder.spart = sbb(15).Trim
            neworder.addontext = sbb(16).Trim
            neworder.kunnr_name1 = sbb(17).Trim
            neworder.order_details = "<span id='orddetails_" + neworder.vbeln + "'></span>"
            neworder.id_vbeln = "<span id='" + neworder.vbeln + "'></span>"
        Next

        neworders_display_from = 1
        neworders_display_to = neworders_display_step


    End Sub

    ''' <summary>
    ''' Builds a "|"-joined list of document types for the dropdown. Each entry is the type's
    ''' description, then "-&gt;", then its code, and the list is sorted by the whole entry text.
    ''' </summary>
    Sub build_dropdown_neworders_auart()
        Dim myliste As String = myuser.mycisconfig.orderauartlist.Trim


        ' "*" selects every type with TRVOG = '0' through the RFC database select and reads each
        ' type's text by RFC. These entries also show the code in parentheses.
        If myliste = "*" Then
            all_neworders_auart.RfcDatabaseSelect("WHERE TRVOG = '0' ", 0, False, "")
            Dim tlist As New List(Of String)
            For Each myauart As tvak In all_neworders_auart
                Dim myauartt As New tvakt
                myauartt.auart = myauart.auart
                myauartt.ic.RfcDatabaseRead(True, False, "")
                tlist.Add(myauartt.bezei + " (" + myauartt.auart + ")->" + myauartt.auart)
            Next
            tlist.Sort()
            dropdown_neworders_auart = String.Join("|", tlist.ToArray)
        Else
            ' For an explicit comma-separated list, one text object is reused. Each read
            ' overwrites bezei before the entry is added, and the parts are not trimmed.
            Dim myauartt As New tvakt
            Dim belist() As String = myliste.Split(","c)
            Dim tlist As New List(Of String)
            For Each myauart As String In belist
                myauartt.auart = myauart
                myauartt.ic.DatabaseRead(True)
                tlist.Add(myauartt.bezei + "->" + myauartt.auart)
            Next
            tlist.Sort()
            dropdown_neworders_auart = String.Join("|", tlist.ToArray)
        End If



    End Sub


    ''' <summary>
    ''' Linear scan using VB string equality. It returns True on the first match and False for an
    ''' empty list.
    ''' </summary>
    Public Function stringInArray(ByVal searchtext As String, ByVal a As ArrayList) As Boolean
        For Each element As String In a
            If (element = searchtext) Then Return True

        Next
        Return False
    End Function

    ''' <summary>
    ''' Only forwards to RequestMyCustomersGoogleMap.
    ''' </summary>
    Public Sub update_mycustomers_googlemap()

        RequestMyCustomersGoogleMap()

    End Sub

    ''' <summary>
    ''' Reads the partner-function record whose key is the dictionary's PARVW_ZM value and uses its
    ''' text as the employee label.
    ''' </summary>
    Sub build_labelemployee()
        Dim tpart1 As New tpart
        tpart1.parvw = dictionary.GetItem("PARVW_ZM")
        tpart1.ic.DatabaseRead(True)
        labelemployee = tpart1.vtext
    End Sub

    ''' <summary>
    ''' Builds a map-search link from the customer's street, postal code, city and country. Street,
    ''' city and country are URL-encoded. The icon's onclick sets the s10ciscontinue cookie to
    ''' "monitor".
    ''' </summary>
    Sub build_location_button()
        With sapkna1
            ' Without a city there is no button, only an empty string.
            If .ort01 <> "" Then
                location_button = "<a target='_blank' href='http://maps.google.com/maps?q=" + HttpUtility.UrlEncode(.stras) + ", " + .pstlz + " " + HttpUtility.UrlEncode(.ort01) + ", " + HttpUtility.UrlEncode(.land1) + "'><img border=0 src='../../../icons/location.png' style='width:32px;height:32px; border-radius: 4px;'  onclick='S10SetCookie(" + """s10ciscontinue""" + ", " + """monitor""" + ", 1/24/4);'></a>"
            Else
                location_button = ""
            End If
        End With

    End Sub


End Class
