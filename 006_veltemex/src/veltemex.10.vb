' Builds pipe-separated dropdown strings of "text->value" entries for regions, clists, search
' countries, industry codes and classification characteristics. It also runs and caches add-on
' reports for a selected set of customers, and turns tab-separated RFC output rows into contract,
' agreement, partner, relationship and equipment collections. Several builders share rfc_input and
' rfc_output and clear both before use. Cached lookups go through s10foldercache under a folder
' name that includes the session language, so a repeated call skips the remote read. The Request*
' methods read keys from dictionary, often look up the matching item in a list that a build method
' filled earlier, and increment a changelevel counter when they act.
Imports System.Web
Imports System.Collections.Concurrent
Imports NormeLor

Partial Public Class veltemex
    Inherits S10_veltemex

    ''' <summary>
    ''' Collects the distinct regiotext values of mycustomers_performance_all, maps each one to its
    ''' regio, sorts them by text and joins them as "text-&gt;regio" with "|". For example,
    ''' customers with ("North","01") and ("East","02") give "East-&gt;02|North-&gt;01".
    ''' </summary>
    Public Sub build_dropdown_performance_region()
        Dim entries As New List(Of String)
        Dim keyval As New Dictionary(Of String, String)
        For Each mydd As mycustomer In mycustomers_performance_all
            ' The customer whose kunnr equals average_character() is left out, so its region adds
            ' nothing to the list.
            If mydd.kunnr <> mycustomers_performance_average.average_character() Then
                ' When a text appears again, the regio of the first customer is kept and later
                ' customers with that text are ignored, even if their regio differs.
                If keyval.ContainsKey(mydd.regiotext) = False Then
                    keyval.Add(mydd.regiotext, mydd.regio)
                End If
            End If
        Next

        Dim kvlist As List(Of String) = keyval.Keys.ToList()
        ' The list is sorted by display text, not by regio code, so the order users see is
        ' alphabetical.
        kvlist.Sort()

        For Each key As String In kvlist
            entries.Add(key & "->" & keyval(key))
        Next
        dropdown_performance_region = String.Join("|", entries.ToArray)


    End Sub


    Public Sub build_dropdown_clist()

        ' this rfc offers all clists on the server to which the current user has display rights
        Dim entries As New List(Of String)
        ' Both lists are shared with other builders, so leftover rows from an earlier request must
        ' not reach this call.
        rfc_input.Clear()
        rfc_output.Clear()

        ' the first parameter for the RFC is if all clists shall be displayed or only the starups
        Dim const_all As simplestring = rfc_input.AddNew
        ' build_mycustomers_all runs first because the flag depends on mycustomers_all_start: the
        ' flag is "X" when that list is empty and blank otherwise.
        build_mycustomers_all()
        If mycustomers_all_start.Count = 0 Then
            const_all.content = "X"
        Else
            const_all.content = ""
        End If

        Dim userorclass As simplestring = rfc_input.AddNew
        userorclass.content = UserSession.User.ToUpper

        ic.RfcRequest("CIS.CLIST_USERLIST", "S", rfc_input, rfc_output, False)

        ' Each output row is tab-separated. Column 1 becomes the caption and column 0 the value,
        ' so "A1<tab>My list" yields "My list->A1".
        For Each hit As simplestring In rfc_output
            Dim row() As String = hit.content.Split(vbTab)
            entries.Add(row(1).Trim & "->" & row(0).Trim)

        Next

        dropdown_clist = String.Join("|", entries.ToArray)


    End Sub

    Public Sub build_dropdown_customersearch_countries()
        Dim entries As New List(Of String)
        ' search_country holds comma-separated codes, and each code is looked up in t005 in the
        ' session language to get its display name landx.
        For Each search_country As String In myuser.mycisconfig.search_country.Split(",")

            Dim d005x As New t005
            d005x.spras = ic.Session.SAPLanguageInt
            d005x.land1 = search_country
            d005x.ic.DatabaseRead(True)
            entries.Add(d005x.landx & "->" & search_country)
        Next

        dropdown_customersearch_countries = String.Join("|", entries.ToArray)
        ' Splitting an empty string still yields one empty element, so the loop above adds one
        ' entry with an empty code. This line discards that result and leaves the dropdown empty.
        If myuser.mycisconfig.search_country = "" Then dropdown_customersearch_countries = ""
    End Sub

    ''' <summary>
    ''' Loads all_bracos from the folder cache, or selects the rows for the session language and
    ''' caches them on a miss. It then builds entries as "braco vtext-&gt;braco", so braco "B1" with
    ''' vtext "Retail" gives "B1 Retail-&gt;B1".
    ''' </summary>
    Public Sub build_dropdown_customersearch_bracos()
        ' The language is part of the folder name, so each language keeps its own cached copy.
        Dim foldername As String = "CIS.CUSTOMERSEARCH_BRACOS." & ic.Session.Language
        If s10foldercache.Import(all_bracos, foldername) = False Then
            all_bracos.RfcDatabaseSelect("SPRAS EQ '" & ic.Session.SAPLanguageInt & "'")
            s10foldercache.Export(all_bracos, foldername)
        End If
        Dim entries As New List(Of String)
        For Each br As tbrct In all_bracos
            entries.Add(br.braco & " " & br.vtext & "->" & br.braco)
        Next
        dropdown_customersearch_bracos = String.Join("|", entries.ToArray)
    End Sub

    ''' <summary>
    ''' Works like the braco builder above, but on all_brschs. The miss path also filters on ISTYPE,
    ''' and entries take the form "ind_sector text-&gt;ind_sector".
    ''' </summary>
    Public Sub build_dropdown_customersearch_brschs()
        Dim foldername As String = "CIS.CUSTOMERSEARCH_BRSCH." & ic.Session.Language
        If s10foldercache.Import(all_brschs, foldername) = False Then
            all_brschs.RfcDatabaseSelect("ISTYPE = '0001' and SPRAS EQ '" & ic.Session.SAPLanguageInt & "'")
            s10foldercache.Export(all_brschs, foldername)
        End If
        Dim entries As New List(Of String)
        For Each br As tb038b In all_brschs
            entries.Add(br.ind_sector & " " & br.text & "->" & br.ind_sector)
        Next
        dropdown_customersearch_brschs = String.Join("|", entries.ToArray)
    End Sub

    ''' <summary>
    ''' Resets all ten dropdown, atinn and value slots. It then fills one slot for each
    ''' comma-separated attribute in search_attributes, which is trimmed and upper-cased first. Only
    ''' the first ten attributes get a slot, because lv values above 9 match no Case.
    ''' </summary>
    Public Sub build_search_classification_dropdowns()
        Dim att As String = myuser.mycisconfig.search_attributes.Trim.ToUpper
        dropdown_classification_0 = ""
        dropdown_classification_1 = ""
        dropdown_classification_2 = ""
        dropdown_classification_3 = ""
        dropdown_classification_4 = ""
        dropdown_classification_5 = ""
        dropdown_classification_6 = ""
        dropdown_classification_7 = ""
        dropdown_classification_8 = ""
        dropdown_classification_9 = ""

        classification_atinn_0 = ""
        classification_atinn_1 = ""
        classification_atinn_2 = ""
        classification_atinn_3 = ""
        classification_atinn_4 = ""
        classification_atinn_5 = ""
        classification_atinn_6 = ""
        classification_atinn_7 = ""
        classification_atinn_8 = ""
        classification_atinn_9 = ""

        classification_value_0 = CLASSIFICATION_NO_SELECTION
        classification_value_1 = CLASSIFICATION_NO_SELECTION
        classification_value_2 = CLASSIFICATION_NO_SELECTION
        classification_value_3 = CLASSIFICATION_NO_SELECTION
        classification_value_4 = CLASSIFICATION_NO_SELECTION
        classification_value_5 = CLASSIFICATION_NO_SELECTION
        classification_value_6 = CLASSIFICATION_NO_SELECTION
        classification_value_7 = CLASSIFICATION_NO_SELECTION
        classification_value_8 = CLASSIFICATION_NO_SELECTION
        classification_value_9 = CLASSIFICATION_NO_SELECTION

        ' With no attributes configured, every dropdown stays empty and every value stays at
        ' CLASSIFICATION_NO_SELECTION.
        If att = "" Then Return
        Dim sb As New System.Text.StringBuilder
        Dim lv As Integer = 0
        For Each attribute As String In att.Split(",")

            Select Case lv
                Case 0
                    ' classification_atinn_N is passed ByRef, so dropdown_classification writes
                    ' the ATINN it read into the matching slot.
                    dropdown_classification_0 = dropdown_classification(attribute, classification_value_0, classification_atinn_0)
                Case 1
                    dropdown_classification_1 = dropdown_classification(attribute, classification_value_1, classification_atinn_1)
                Case 2
                    dropdown_classification_2 = dropdown_classification(attribute, classification_value_2, classification_atinn_2)
                Case 3
                    dropdown_classification_3 = dropdown_classification(attribute, classification_value_3, classification_atinn_3)
                Case 4
                    dropdown_classification_4 = dropdown_classification(attribute, classification_value_4, classification_atinn_4)
                Case 5
                    dropdown_classification_5 = dropdown_classification(attribute, classification_value_5, classification_atinn_5)
                Case 6
                    dropdown_classification_6 = dropdown_classification(attribute, classification_value_6, classification_atinn_6)
                Case 7
                    dropdown_classification_7 = dropdown_classification(attribute, classification_value_7, classification_atinn_7)
                Case 8
                    dropdown_classification_8 = dropdown_classification(attribute, classification_value_8, classification_atinn_8)
                Case 9
                    dropdown_classification_9 = dropdown_classification(attribute, classification_value_9, classification_atinn_9)
            End Select
            lv += 1
        Next
    End Sub


    ''' <summary>
    ''' Reads the values of one characteristic, caching them per language and attribute, and returns
    ''' "ATBEZ-&gt;CLASSIFICATION_NO_SELECTION" followed by one "ATBEZ: ATWTB-&gt;ATWRT" entry per
    ''' row. For example, rows for Color with values R/Red and B/Blue give
    ''' "Color-&gt;CLASSIFICATION_NO_SELECTION|Color: Red-&gt;R|Color: Blue-&gt;B".
    ''' </summary>
    Public Function dropdown_classification(attribute As String, selval As String, ByRef classification_atinn As String) As String

        ' Clearing the shared lists means that, on a cache miss, the request sees only this
        ' attribute and the loop below reads no rows from an earlier call.
        rfc_input.Clear()
        rfc_output.Clear()
        Dim foldername As String = "RFC.CIS.CHARACTERISTICS_READ2." & ic.Session.Language & "." & attribute
        If s10foldercache.Import(rfc_output, foldername) = False Then
            Dim att As simplestring = rfc_input.AddNew
            att.content = attribute
            ' The request is queued as deferred, and the messages checked next come from executing
            ' the deferred calls.
            ic.RfcRequest("CIS.CHARACTERISTICS_READ2", "S", rfc_input, rfc_output, True)
            ic.RfcExecuteDeferredCalls(rfcmessages)
            ' The result is cached only when no messages came back. Otherwise each message is
            ' shown and nothing is exported, so the next call asks again.
            If rfcmessages.Count = 0 Then
                For Each out As simplestring In rfc_output
                    ' The rows are trimmed before export, so the cached copy is stored trimmed.
                    out.content = out.content.Trim
                Next
                s10foldercache.Export(rfc_output, foldername)
            Else
                For Each msg As rfcmsg In rfcmessages
                    ic.InfoMessage("", msg.msg)
                Next
            End If


        End If

        Dim entries As New List(Of String)
        Dim lv As Integer = 0

        For Each out As simplestring In rfc_output

            ' Each row needs five tab-separated columns: ATINN, ATBEZ, ATNAM, ATWRT and ATWTB.
            Dim row() As String = out.content.Split(vbTab)
            Dim ATINN As String = row(0).Trim
            Dim ATBEZ As String = row(1).Trim
            Dim ATNAM As String = row(2).Trim
            Dim ATWRT As String = row(3).Trim
            Dim ATWTB As String = row(4).Trim

            ' This is overwritten on every row, so it ends as the ATINN of the last row. With no
            ' rows it keeps the caller's value.
            classification_atinn = ATINN

            ' The no-selection entry is added once, captioned with the first row's ATBEZ. An
            ' attribute with no rows returns an empty string without it.
            If lv = 0 Then
                entries.Add(ATBEZ & "->" & CLASSIFICATION_NO_SELECTION)
            End If
            entries.Add(ATBEZ & ": " & ATWTB & "->" & ATWRT)
            lv += 1
        Next

        Return String.Join("|", entries.ToArray)

    End Function

    Public Sub executereport()
        ' report_id comes from the action parameter. Callers of executereport_internal must set
        ' report_id, report_current_customer and report_selected_regions themselves.
        report_id = ic.ActionParameter()
        executereport_internal()
    End Sub

    ' is also used by the customer360 page
    Public Sub executereport_internal()

        ' report_customers is rebuilt on every run.
        report_customers.Clear()

        ' in case of current customer create list only containing the current customer

        If report_current_customer = True Then
            ' The first customer whose kunnr equals kunnr is used, and its name1 becomes the
            ' title. If none matches, the list stays empty and NO_CUSTOMER_SELECTED is shown
            ' below.
            For Each mydd As mycustomer In mycustomers_all
                If mydd.kunnr = kunnr Then
                    report_customers.Add(mydd)
                    dictionary.Insert("selectedRegions", mydd.name1)
                    Exit For
                End If
            Next
        Else
            ' report_selected_regions is a "|"-separated list of regio codes, where "*" stands for
            ' every customer.
            Dim regios() As String = report_selected_regions.Split("|")


            ' in case of all region create list with all customers
            Dim titlestring As String = ""
            ' For each code other than "*", the regiotext of the first customer in that region is
            ' appended with a trailing space. For example, "01|*|02" gives "North East ". A code
            ' with no customers adds nothing.
            For Each regio As String In regios
                If regio <> "*" Then
                    For Each cust As mycustomer In mycustomers_all
                        If cust.regio = regio Then
                            titlestring = titlestring & cust.regiotext & " "
                            Exit For
                        End If
                    Next
                End If
            Next
            dictionary.Insert("selectedRegions", titlestring)



            ' in the case of selected sub region the cutomer list needs to be build by hand
            For Each cust As mycustomer In mycustomers_all
                ' A customer is added once if any code is "*" or equals its regio, even when codes
                ' repeat.
                Dim added As Boolean = False
                For Each regio As String In regios
                    If regio = "*" Then
                        added = True
                    Else
                        If cust.regio = regio Then
                            added = True
                        End If
                    End If

                Next
                If added Then report_customers.Add(cust)
            Next
            ' Sorting by kunnr makes the cache key below depend only on which customers are
            ' selected, not on the order of the region codes.
            report_customers.Sort("kunnr")
        End If


        Dim clistcount As Integer = report_customers.Count
        ' With no customers, the method stops before building the arrays and leaves
        ' report_output_html unchanged.
        If clistcount = 0 Then
            ic.InfoMessage("NO_CUSTOMER_SELECTED")
            Return
        End If
        Dim captions(clistcount - 1) As String
        Dim keyfields(clistcount - 1) As String
        Dim keyfieldstring As String = ""
        Dim idx As Integer = 0
        ' captions receives each kunnr and keyfields each name1, in report_customers order.
        ' keyfieldstring concatenates the kunnr values with no separator.
        For Each dd As mycustomer In report_customers
            captions(idx) = dd.kunnr
            keyfields(idx) = dd.name1
            keyfieldstring = keyfieldstring & dd.kunnr
            idx += 1
        Next

        ' Each of the ten options is prefixed with a tab. Customers "100" and "200" with option0
        ' "A" and the rest empty give the key "100200" followed by tab, "A" and nine more tabs.
        Dim rosta As String = ""
        rosta = rosta & vbTab & report_option0
        rosta = rosta & vbTab & report_option1
        rosta = rosta & vbTab & report_option2
        rosta = rosta & vbTab & report_option3
        rosta = rosta & vbTab & report_option4
        rosta = rosta & vbTab & report_option5
        rosta = rosta & vbTab & report_option6
        rosta = rosta & vbTab & report_option7
        rosta = rosta & vbTab & report_option8
        rosta = rosta & vbTab & report_option9

        Dim cachekeyfields As String = keyfieldstring & rosta

        ' Only the report whose id equals report_id is handled. If no report matches, nothing
        ' changes.
        For Each report As report In reports
            If report.id = report_id Then

                ' look for the chached report in the cache of the report folder
                For Each cachedreport As dropdownitem In report.cache
                    If cachedreport.keyfield = cachekeyfields Then
                        report_output_html = cachedreport.textfield
                        ' The changelevel is incremented on both the cached and the freshly built
                        ' path.
                        report_output_changelevel += 1
                        Return
                    End If
                Next

                ' if the report has not been found create the report
                write_report_options()
                report_output_html = AddonCreateReport(report_id, captions, keyfields)
                read_report_options()

                ' if the call did not return a string, the add-on info call returned false
                If report_output_html.ToLower = "false" Then report_output_html = "<div style='margin:20px;'><i>" & ic.MessageText("TEXTSTRING_REPORT_MISSING") & "</i></div>"

                ' if the report has been created, store it in the cache
                rosta = ""
                rosta = rosta & vbTab & report_option0
                rosta = rosta & vbTab & report_option1
                rosta = rosta & vbTab & report_option2
                rosta = rosta & vbTab & report_option3
                rosta = rosta & vbTab & report_option4
                rosta = rosta & vbTab & report_option5
                rosta = rosta & vbTab & report_option6
                rosta = rosta & vbTab & report_option7
                rosta = rosta & vbTab & report_option8
                rosta = rosta & vbTab & report_option9

                ' The key is rebuilt from the options as they were read back, so the stored entry
                ' matches the options after the add-on call.
                cachekeyfields = keyfieldstring & rosta
                report_output_changelevel += 1

                Dim newelem As dropdownitem = report.cache.AddNew()
                newelem.keyfield = cachekeyfields
                newelem.textfield = report_output_html
                Return
            End If

        Next

    End Sub

    Public Sub read_report_options()
        ' The options are read from keys of the form "<report_id>.OPTION.n", for example
        ' "R1.OPTION.3" for report_option3. This mirrors write_report_options.
        report_option0 = dictionary.GetItem(report_id & ".OPTION.0")
        report_option1 = dictionary.GetItem(report_id & ".OPTION.1")
        report_option2 = dictionary.GetItem(report_id & ".OPTION.2")
        report_option3 = dictionary.GetItem(report_id & ".OPTION.3")
        report_option4 = dictionary.GetItem(report_id & ".OPTION.4")
        report_option5 = dictionary.GetItem(report_id & ".OPTION.5")
        report_option6 = dictionary.GetItem(report_id & ".OPTION.6")
        report_option7 = dictionary.GetItem(report_id & ".OPTION.7")
        report_option8 = dictionary.GetItem(report_id & ".OPTION.8")
        report_option9 = dictionary.GetItem(report_id & ".OPTION.9")
    End Sub

    Public Sub write_report_options()
        ' Stores report_option0 to report_option9 under the same keys that read_report_options
        ' uses.
        dictionary.Insert(report_id & ".OPTION.0", report_option0)
        dictionary.Insert(report_id & ".OPTION.1", report_option1)
        dictionary.Insert(report_id & ".OPTION.2", report_option2)
        dictionary.Insert(report_id & ".OPTION.3", report_option3)
        dictionary.Insert(report_id & ".OPTION.4", report_option4)
        dictionary.Insert(report_id & ".OPTION.5", report_option5)
        dictionary.Insert(report_id & ".OPTION.6", report_option6)
        dictionary.Insert(report_id & ".OPTION.7", report_option7)
        dictionary.Insert(report_id & ".OPTION.8", report_option8)
        dictionary.Insert(report_id & ".OPTION.9", report_option9)
    End Sub

    Public Sub build_contracts()
        ' Rebuilds contracts from scratch out of contracts_output, where each row has fifteen
        ' tab-separated columns, and then applies sort_contracts. RequestContract searches this
        ' list.
        contracts.Clear()
        For Each contractline In contracts_output
            Dim row() As String = contractline.content.Split(vbTab)
            Dim mycontract As contract = contracts.AddNew()
            mycontract.vbeln = row(0).Trim
            mycontract.auart = row(1).Trim
            mycontract.auartt = row(2).Trim
            mycontract.status = row(3).Trim
            mycontract.bstnk = row(4).Trim
            ' netwr is parsed by decparse without trimming first, while the three dates go through
            ' parseDate.
            mycontract.netwr = decparse(row(5))
            mycontract.bstdk = row(6).Trim
            mycontract.waerk = row(7).Trim
            mycontract.wldat = row(8).Trim
            mycontract.statu = row(9).Trim
            mycontract.erdat = parseDate(row(10).Trim)
            mycontract.ernam = row(11).Trim
            mycontract.bnddt = parseDate(row(12).Trim)
            mycontract.angdt = parseDate(row(13).Trim)
            mycontract.vkbur = row(14).Trim
        Next
        sort_contracts()
    End Sub

    Public Sub RequestContract()
        ' Finds the first contract whose vbeln equals the VBELN item, places it in contract_detail
        ' and reads its details. If nothing matches, contract_detail stays as it was and no
        ' changelevel is incremented.
        Dim contractnummer As String = dictionary.GetItem("VBELN")
        For Each contract As contract In contracts
            If contract.vbeln = contractnummer Then
                contract_detail.contract = contract
                contract_detail.read_contract_details()
                Return
            End If
        Next
    End Sub



    Public Sub build_agreements()
        ' Rebuilds agreements from agreements_output, where each row has six tab-separated
        ' columns, with datab and datbi parsed as dates, and then applies sort_agreements.
        agreements.Clear()
        For Each agreementline In agreements_output
            Dim row() As String = agreementline.content.Split(vbTab)

            Dim myagreement As agreement = agreements.AddNew()
            myagreement.knuma = row(0).Trim
            myagreement.boart = row(1).Trim
            myagreement.abrex = row(2).Trim
            myagreement.botext = row(3).Trim
            myagreement.datab = parseDate(row(4).Trim)
            myagreement.datbi = parseDate(row(5).Trim)

        Next
        sort_agreements()
    End Sub

    Public Sub RequestClistddsamples()
        ' Only records the requested file name and increments the counter; nothing is looked up
        ' here.
        myclistadmin.ddsamplefname = dictionary.GetItem("CLISTDDFNAME")
        clistddsamples_changelevel += 1
    End Sub

    Public Sub RequestAgreement()
        ' Takes the first agreement whose knuma equals the KNUMA item, reads its details and
        ' increments agreement_changelevel.
        Dim agreementnummer As String = dictionary.GetItem("KNUMA")
        For Each agreement As agreement In agreements
            If agreement.knuma = agreementnummer Then
                agreement_detail = agreement
                agreement_detail.read_agreement_details()
                agreement_changelevel += 1
                Return
            End If
        Next
    End Sub


    Public Sub build_customerpartners()
        ' Each row has seven tab-separated columns, and the result is sorted by parvw, then name1.
        customerpartners.Clear()
        For Each customerpartnerline In customerpartners_output
            Dim row() As String = customerpartnerline.content.Split(vbTab)

            ' here we need to normalize the contact partner information
            ' sometimes vendor numer is provided in other cases the whole address
            Dim customerpartner As partnerinfo = customerpartners.AddNew()
            customerpartner.parvw = row(0).Trim
            customerpartner.parvw_text = row(1).Trim
            ' Leading zeros are stripped, so "0000012345" becomes "12345" and an all-zero value
            ' becomes empty.
            customerpartner.partner = row(2).Trim.TrimStart("0")  ' lifnr
            customerpartner.name1 = row(3).Trim
            customerpartner.street = row(4).Trim
            customerpartner.post_code1 = row(5).Trim
            customerpartner.city1 = row(6).Trim
        Next
        customerpartners.Sort("parvw,name1")

    End Sub

    Public Sub build_customerrelationships()
        ' Each row has four tab-separated columns, and leading zeros are stripped from bpnum as
        ' for partners.
        customerrelationships.Clear()
        For Each customerrelationshipline In customerrelationships_output
            Dim row() As String = customerrelationshipline.content.Split(vbTab)

            Dim customerrelationship As relationshipinfo = customerrelationships.AddNew()
            customerrelationship.reltyp = row(0).Trim
            customerrelationship.reltyp_text = row(1).Trim
            customerrelationship.bpnum = row(2).Trim.TrimStart("0")
            customerrelationship.partnername = row(3).Trim
        Next
        customerrelationships.Sort("reltyp,name1")

    End Sub


    ''' <summary>
    ''' Looks up the add-on method MyEquipments and invokes it on addoncis with dictionary.dict as
    ''' the only argument, returning its Boolean result. If no such method exists, it returns False.
    ''' </summary>
    Public Shared Function MyEquipments() As Boolean
        Dim mi As System.Reflection.MethodInfo
        mi = AddonMethodInfo("MyEquipments")
        If mi Is Nothing Then Return False
        Dim mp() As Object = {dictionary.dict}
        Try
            Dim b As Boolean = CType(mi.Invoke(addoncis, mp), Boolean)
            Return b
        Catch ex As Exception
            ' Reflection wraps exceptions thrown by the invoked method, so the inner exception is
            ' checked. An ErrorMessageException is shown as HTML-encoded text with a False result,
            ' and any other exception is rethrown.
            Dim em = TryCast(ex.InnerException, ErrorMessageException)
            If em IsNot Nothing Then
                UserSession.ic.InfoMessageInt("<br><div style='color:#ffff00; font-size:12pt; font-weight:normal;'>" & HttpUtility.HtmlEncode(em.msgtext) & "</div><br>")
                Return False
            Else
                Throw ex
            End If
        End Try
    End Function


    Public Sub build_equipments()
        ' Rebuilds equipments from equipments_output. Columns 0 to 4 are read from every row, and
        ' the result is sorted by datab, then equnr.
        equipments.Clear()
        For Each row In equipments_output

            Dim ar() As String = row.content.Split(vbTab)

            Dim myequipments As equipment = equipments.AddNew()
            myequipments.equnr = ar(0).Trim
            myequipments.eqktx = ar(1).Trim
            myequipments.matnr = ar(2).Trim
            ' Leading zeros are stripped from the serial number, as for partner numbers.
            myequipments.sernr = ar(3).Trim.TrimStart("0")
            myequipments.datab = parseDate(ar(4).Trim)
            ' Each warranty date column is read only when the row contains that field.
            ' Otherwise it keeps the value of a new element.
            If ar.Length > 5 Then
                myequipments.gwldt = parseDate(ar(5).Trim)
            End If
            If ar.Length > 6 Then
                myequipments.gwlen = parseDate(ar(6).Trim)
            End If

        Next
        equipments.Sort("datab,equnr")
    End Sub

    Public Sub RequestEquipment()
        ' Takes the first equipment whose equnr equals the EQUNR item, reads its details and
        ' increments equipment_changelevel.
        Dim equipmentnummer As String = dictionary.GetItem("EQUNR")
        For Each equipment As equipment In equipments
            If equipment.equnr = equipmentnummer Then
                equipment_detail = equipment
                equipment_detail.read_equipment_details()
                equipment_changelevel += 1
                Return
            End If
        Next
    End Sub

    Public Sub RequestEquipmentHistory()

        ' in this case there is no need to find the corresponding serviceorder object
        ' But use that coming with the screen request
        equipment_detail.equnr = dictionary.GetItem("EQUNR")
        equipment_detail.parentaufnr = dictionary.GetItem("AUFNR")
        equipment_detail.read_equipment_details()
        equipmenthistory_changelevel += 1
    End Sub


    Public Sub RequestEquipmentMeasurings()

        ' Only stores the key and increments the counter; no measurings are read in this method.
        equnr = dictionary.GetItem("EQUNR")

        equipmentmeasurings_changelevel += 1
    End Sub


    ''' <summary>
    ''' Searches equipment_detail.serviceorders in its current state, since read_equipment_details
    ''' is not called here. The match becomes both myserviceorder and myserviceoperation before its
    ''' details are read.
    ''' </summary>
    Public Sub RequestEquipmentOrder()
        Dim equipmentorder As String = dictionary.GetItem("EQUIAUFNR")
        Dim equipment As String = dictionary.GetItem("EQUNR")
        equipment_detail.equnr = equipment
        For Each myo As serviceorder In equipment_detail.serviceorders
            ' Both order numbers are compared as Long, so "0000123" matches "123".
            If CType(myo.aufnr, Long) = CType(equipmentorder, Long) Then
                myserviceorder = myo
                myserviceoperation = myo
                myserviceorder.read_details()
                serviceorder_changelevel += 1
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' Matches on a numeric aufnr and an exact-string vornr in equipment_detail.serviceoperations.
    ''' Only myserviceoperation is replaced, and myserviceorder keeps its value.
    ''' </summary>
    Public Sub RequestServiceOperation()

        Dim aufnr As String = dictionary.GetItem("EQUIAUFNR")
        Dim vornr As String = dictionary.GetItem("EQUIVORNR")
        Dim equipment As String = dictionary.GetItem("EQUNR")
        equipment_detail.equnr = equipment

        For Each myo As serviceorder In equipment_detail.serviceoperations
            If CType(myo.aufnr, Long) = CType(aufnr, Long) Then
                If myo.vornr = vornr Then
                    myserviceoperation = myo
                    myserviceoperation.read_details()
                    serviceoperation_changelevel += 1
                    Return
                End If
            End If
        Next
    End Sub

End Class
