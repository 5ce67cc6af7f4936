' Gets material and bill-of-material data for the current customer and shows it, and steps a GUI
' session past a set of intermediate screens. Most methods read their keys from the shared
' dictionary. Each then hands them to a material display call, a database select or a named remote
' request whose tab-separated rows are parsed into typed lists. The request buffers
' materials_input and materials_output are reused across methods, so each user clears them before
' filling them and again after parsing. Counters such as materialsearch_changelevel and
' materialsearch_updatelevel are only incremented, and kunnr_artikel records which customer's
' material data is already loaded so read_material_data can skip repeat work.
Imports guinet
Imports NormeLor
Imports s10cisaddon.Utils

Partial Public Class veltemex
    Inherits S10_veltemex


#Region "Util"

    ''' <summary>
    ''' Runs at most 12 passes; each pass compares the current screen id against a fixed set of ids
    ''' and sends the matching function code, until the session shows screenId. The checks are
    ''' sequential Ifs that re-read ScreenId after every enter, so one pass can clear several
    ''' screens in a row. If the target is still not reached after 12 passes, the session is quit
    ''' and an error is raised with the last captured message text, or the screen title if none was
    ''' captured.
    ''' </summary>
    Public Sub Skip_VA_PopUps(ByVal screenId As String)
        Dim i As Integer
        Dim sap As sapguisession
        sap = saplogon()
        i = 0
        Dim messagetext1 As String = ""
        Dim messagetext2 As String = ""
        ' A pass that matches no known id still counts, so an unhandled screen ends the loop after
        ' 12 passes instead of looping forever.
        Do While sap.ScreenId <> screenId And i < 12
            i += 1
            ' Selects grid row "0" and clicks it before sending =CONFIRM, so the confirm acts on
            ' that row.
            If sap.ScreenId = "SAPLZSD_AUFTRAG.9000" Then
                sap.GuiGridView.SelectedRows = "0"
                sap.GuiGridView.ClickCurrentCell()
                enter("=CONFIRM")
            End If
            If sap.ScreenId = "SAPMSSY0.0120" Then
                enter("=OKAY")
            End If
            If sap.ScreenId = "SAPLSPO2.0300" Then
                enter("=OPT1")
            End If
            If sap.ScreenId = "SAPLCEI0.0104" Then
                enter("/8")
            End If
            ' j is reset on every outer pass, so this screen gets up to 10 plain Enters per pass
            ' before the remaining checks run.
            Dim j As Integer = 0
            Do While sap.ScreenId = "SAPLV45T.0101" And j < 10
                enter("")
                j += 1
            Loop
            ' Steps through this screen in up to three tries: /7 first, then =WEIT or =VOLL
            ' depending on whether RV03V-BMNGE is empty or "0", and finally /18 if the screen is
            ' still showing.
            If sap.ScreenId = "SAPLATP4.0500" Then
                enter("/7")
                If sap.ScreenId = "SAPLATP4.0500" Then
                    Dim bmng As String
                    bmng = sap.GetField("RV03V-BMNGE")
                    If bmng = "" OrElse bmng = "0" Then
                        enter("=WEIT")
                    Else
                        enter("=VOLL")
                    End If
                End If
                If sap.ScreenId = "SAPLATP4.0500" Then
                    enter("/18")
                End If
            End If
            If sap.ScreenId = "SAPMV45A.0810" Then
                enter("/12")
            End If
            ' Both message fields are kept across passes, and a later visit to this screen
            ' overwrites them, so the final error shows the most recent texts.
            If sap.ScreenId = "SAPMSDYP.0010" Then
                messagetext1 = sap.GetField("MESSTXT1")
                messagetext2 = sap.GetField("MESSTXT2")
                enter("")
            End If
        Loop
        ' Reached with a different screen only after all 12 passes ran without landing on
        ' screenId.
        If sap.ScreenId <> screenId Then
            Dim text As String
            text = sap.ScreenTitle
            ' When either message field was filled, the two are joined with a space and replace
            ' the screen title as the error text.
            If messagetext1 <> "" OrElse messagetext2 <> "" Then
                text = messagetext1 & " " & messagetext2
            End If
            ' The session is quit before the error is raised.
            QuitSapgui()
            ic.ErrorMessage("", text)
        End If
    End Sub

    ''' <summary>
    ''' Sends fcode through the session, where an empty fcode is a plain Enter. On a False result
    ''' the GUI is quit and the error carries whatever text holds after the call, so every screen
    ''' step here either succeeds or ends the action.
    ''' </summary>
    Public Sub enter(Optional ByVal fcode As String = "")
        Dim sap As sapguisession
        sap = saplogon()
        Dim text As String = ""
        If Not sap.Enter(fcode, True, True, True, text) Then
            QuitSapgui()
            ic.ErrorMessage("", text)
        End If
    End Sub

    ''' <summary>
    ''' Uses the document-level VKORG/VTWEG keys (DOCUMENTVKORG, DOCUMENTVTWEG) rather than
    ''' VKORG/VTWEG.
    ''' </summary>
    Public Sub RequestMaterial()
        Dim matnr As String
        Dim parvkorg As String
        Dim parvtweg As String
        matnr = dictionary.GetItem("MATNR")
        parvkorg = dictionary.GetItem("DOCUMENTVKORG")
        parvtweg = dictionary.GetItem("DOCUMENTVTWEG")
        material.display_details(matnr, parvkorg, parvtweg)
    End Sub

    ''' <summary>
    ''' Same keys as RequestMaterial, but shows texts instead of details.
    ''' </summary>
    Public Sub RequestMaterialTexts()
        Dim matnr As String
        Dim parvkorg As String
        Dim parvtweg As String
        matnr = dictionary.GetItem("MATNR")
        parvkorg = dictionary.GetItem("DOCUMENTVKORG")
        parvtweg = dictionary.GetItem("DOCUMENTVTWEG")
        material.display_texts(matnr, parvkorg, parvtweg)
    End Sub

    ''' <summary>
    ''' Passes the customer kunnr together with item-level organisation values, quantity and both
    ''' dates, all taken as strings from the dictionary.
    ''' </summary>
    Public Sub RequestMaterialAvailability()
        Dim matnr As String
        Dim vkorg As String
        Dim vtweg As String
        Dim spart As String
        Dim quantity As String
        Dim deliverydate As String
        Dim pricedate As String
        matnr = dictionary.GetItem("MATNR")
        vkorg = dictionary.GetItem("VKORG")
        vtweg = dictionary.GetItem("VTWEG")
        spart = dictionary.GetItem("SPART")
        quantity = dictionary.GetItem("QUANTITY")
        deliverydate = dictionary.GetItem("DELIVERYDATE")
        pricedate = dictionary.GetItem("PRICEDATE")
        material.display_availability(kunnr, matnr, vkorg, vtweg, spart, quantity, deliverydate, pricedate)
    End Sub

    ''' <summary>
    ''' Unlike the availability request, quantity is fixed at "1" and both dates are today formatted
    ''' as yyyyMMdd, so the conditions do not depend on dictionary quantity or dates.
    ''' </summary>
    Public Sub RequestMaterialConditions()
        Dim matnr As String
        Dim vkorg As String
        Dim vtweg As String
        Dim spart As String
        Dim quantity As String
        Dim deliverydate As String
        Dim pricedate As String
        matnr = dictionary.GetItem("MATNR")
        vkorg = dictionary.GetItem("VKORG")
        vtweg = dictionary.GetItem("VTWEG")
        spart = dictionary.GetItem("SPART")
        quantity = "1"
        deliverydate = Date.Today.ToString("yyyyMMdd")
        pricedate = Date.Today.ToString("yyyyMMdd")
        ' The session is created and logged on only once. It is kept in the sapgui field, so later
        ' calls reuse the same logged-on session.
        If sapgui Is Nothing Then
            sapgui = New sapguisession(sapconnect, sapconnectclient, sapconnectuser, sapconnectpassword, ic.Session().Language)
            sapgui.Logon()
        End If
        material.display_conditions(sapgui, kunnr, matnr, vkorg, vtweg, spart, quantity, deliverydate, pricedate)
    End Sub

    Public Sub RequestMaterialPlants()
        Dim matnr As String
        Dim vkorg As String
        Dim vtweg As String
        Dim spart As String
        Dim quantity As String
        Dim deliverydate As String
        Dim pricedate As String
        matnr = dictionary.GetItem("MATNR")
        vkorg = dictionary.GetItem("VKORG")
        vtweg = dictionary.GetItem("VTWEG")
        spart = dictionary.GetItem("SPART")
        quantity = dictionary.GetItem("QUANTITY")
        deliverydate = dictionary.GetItem("DELIVERYDATE")
        pricedate = dictionary.GetItem("PRICEDATE")
        material.display_plant_availability(kunnr, matnr, vkorg, vtweg, spart, quantity, deliverydate, pricedate)
    End Sub

    ''' <summary>
    ''' build_materials works only when this flag equals "X"; until then it just clears the material
    ''' lists.
    ''' </summary>
    Public Sub UpdateMaterialFromOrders()
        materials_from_orders_displayed = "X"
    End Sub

#End Region

#Region "Material Search"
    ''' <summary>
    ''' Only bumps the change counter; the search itself runs in doMaterialSearch.
    ''' </summary>
    Public Sub RequestMaterialSearch()
        materialsearch_changelevel += 1
    End Sub

    ''' <summary>
    ''' Basic data is read and the HTML built before the counter is bumped, so anything reacting to
    ''' the new level sees the fresh content.
    ''' </summary>
    Public Sub RequestMaterialPriceconditions()
        read_basic_data()
        build_htmlbasic()
        materialpriceconditions_changelevel += 1
    End Sub
    ''' <summary>
    ''' Expects the action parameter as exactly two tab-separated parts, search text then search
    ''' type, and stores both uppercased. Any other shape is ignored. The type is saved to history
    ''' so build_material_searchtype can restore it later.
    ''' </summary>
    Public Sub doMaterialSearch()
        Dim li = ic.ActionParameter().Split(vbTab)
        If li.Count <> 2 Then Return
        material_searchtext = ic.ActionParameter().Split(vbTab)(0).ToUpper
        material_searchtype = ic.ActionParameter().Split(vbTab)(1).ToUpper
        Slot().material_searchtype.ToHistory()
        doMaterialSearchInt()
    End Sub
    ''' <summary>
    ''' Builds a status line: the localized search prefix, the search text, a run of spaces, and a
    ''' count message.
    ''' </summary>
    Public Sub doMaterialSearchInt()
        material_searchcomment = ic.MessageText("TEXTSTRING_SUCHE_NACH")
        material_searchcomment += " "
        material_searchcomment += material_searchtext
        materialsearch.Clear()
        SearchMaterials(materialsearch, material_searchtext, material_searchtype)
        ' 100 is the row limit given to the final select in SearchMaterials, so a count of exactly
        ' 100 means the limit was hit and the "more found" message is used.
        If materialsearch.Count = 100 Then
            material_searchcomment += "&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;"
            material_searchcomment += ic.MessageText("TEXTSTRING_MEHR_ARTIKEL_GEFUNDEN", materialsearch.Count.ToString)
        Else
            material_searchcomment += "&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;"
            material_searchcomment += ic.MessageText("TEXTSTRING_ARTIKEL_GEFUNDEN", materialsearch.Count.ToString)
        End If
        ' Bumped after results and comment are complete, so consumers refresh only on finished
        ' data.
        materialsearch_updatelevel += 1
    End Sub

    ''' <summary>
    ''' Fills matminitab with at most 100 material rows for one language and sales
    ''' organisation/channel, matched by searchtype. An unknown searchtype selects nothing, so the
    ''' cleared table stays empty. Single quotes in every inserted value are doubled, so the text
    ''' stays inside the quoted literals of the where clause.
    ''' </summary>
    Public Sub SearchMaterials(ByVal matminitab As Folder, ByVal searchtext As String, ByVal searchtype As String, Optional ByVal parvkorg As String = "", Optional ByVal parvtweg As String = "", Optional ByVal matnrlist As List(Of String) = Nothing)
        matminitab.Clear()
        Dim searchtextlike As String = ""
        searchtext = searchtext.Trim
        searchtext = searchtext.Replace("'", "''")
        ' An empty search lists everything: the text becomes "*" and the type is forced to MATNR.
        If searchtext = "" Then
            searchtext = "*"
            searchtype = "MATNR"
        End If
        ' Builds the pattern for MAKTG: "*" becomes "%", and text without "*" is wrapped for a
        ' contains match. Example: "BO*" gives "BO%", while "BOLT" gives "%BOLT%".
        If searchtext.Contains("*") Then
            searchtextlike = searchtext.Replace("*", "%")
        Else
            searchtextlike = "%" & searchtext & "%"
        End If
        ' Padded from the trimmed, quote-doubled text; only the MATNR case uses it.
        Dim mymatnr As String = PadMatnr(searchtext)
        Dim vkorg As String = parvkorg
        Dim vtweg As String = parvtweg
        ' Blank parameters fall back to the dictionary. The channel fallback key is VTWKU, not
        ' VTWEG.
        If vkorg = "" Then
            vkorg = dictionary.GetItem("VKORG")
        End If
        If vtweg = "" Then
            vtweg = dictionary.GetItem("VTWKU")
        End If
        vkorg = Replace(vkorg, "'", "''")
        vtweg = Replace(vtweg, "'", "''")
        Dim whereclause As String
        Dim matnr_whereclause As String = ""
        ' Nothing means no restriction. An empty list returns at once and leaves matminitab empty.
        ' Example: {"A","B"} gives " AND MATNR IN ('A','B') ".
        If matnrlist IsNot Nothing Then
            If matnrlist.Count = 0 Then
                Return
            End If
            matnr_whereclause = ""
            For Each mat In matnrlist
                If matnr_whereclause = "" Then
                    matnr_whereclause = " AND MATNR IN ('" & Replace(mat, "'", "''") & "'"
                Else
                    matnr_whereclause = matnr_whereclause & ",'" & Replace(mat, "'", "''") & "'"
                End If
            Next
            matnr_whereclause = matnr_whereclause & ") "
        End If
        Select Case searchtype
            Case "MATNR"
                whereclause = "SPRAS = '" & ic.Session().SAPLanguageInt & "'"
                whereclause = whereclause & " AND VKORG = '" & vkorg & "'"
                whereclause = whereclause & " AND VTWEG = '" & vtweg & "'"
                ' When the padded number is blank or "*", no MATNR condition is added, so the
                ' select returns up to 100 rows for the language and organisation.
                If mymatnr.Trim <> "" AndAlso mymatnr.Trim <> "*" Then
                    whereclause = whereclause & " AND " & " MATNR = '" & mymatnr & "'"
                End If
                matminitab.RfcDatabaseSelect(whereclause & matnr_whereclause, 100)
            Case "MAKTG"
                whereclause = "SPRAS = '" & ic.Session().SAPLanguageInt & "'"
                whereclause = whereclause & " AND VKORG = '" & vkorg & "'"
                whereclause = whereclause & " AND VTWEG = '" & vtweg & "'"
                whereclause = whereclause & " AND MAKTG LIKE '" & searchtextlike & "'"
                matminitab.RfcDatabaseSelect(whereclause & matnr_whereclause, 100)
            ' Two steps. First, up to 200 rows matching the MFRPN pattern ("*" means any non-empty
            ' MFRPN) are selected into materialsearch2. Their MATNRs are then OR-joined into a
            ' second select on the language and organisation, and each hit's MFRPN is copied into
            ' addinfo. No first-step hits leaves matminitab empty.
            Case "MFRPN"
                materialsearch2.Clear()
                If searchtext = "*" Then
                    whereclause = "MFRPN NE ''"
                Else
                    whereclause = "MFRPN LIKE '" & searchtext.Replace("*", "%") & "'"
                End If
                materialsearch2.RfcDatabaseSelect(whereclause & matnr_whereclause, 200)
                If materialsearch2.Count > 0 Then
                    Dim mfrpndict As New Dictionary(Of String, String)
                    Dim matnrwhere As String = ""
                    For Each maramini1 As maramini In materialsearch2
                        If matnrwhere = "" Then
                            matnrwhere = "MATNR EQ '" & maramini1.matnr & "' "
                        Else
                            matnrwhere = matnrwhere & "OR MATNR EQ '" & maramini1.matnr & "' "
                        End If
                        ' When several first-step rows share a MATNR, the first value seen is the
                        ' one shown in addinfo.
                        If Not mfrpndict.ContainsKey(maramini1.matnr) Then
                            mfrpndict.Add(maramini1.matnr, maramini1.mfrpn)
                        End If
                    Next
                    whereclause = "SPRAS = '" & ic.Session().SAPLanguageInt & "'"
                    whereclause = whereclause & " AND VKORG = '" & vkorg & "'"
                    whereclause = whereclause & " AND VTWEG = '" & vtweg & "'"
                    whereclause = whereclause & " AND " & " ( "
                    whereclause = whereclause & matnrwhere
                    whereclause = whereclause & " )"
                    matminitab.RfcDatabaseSelect(whereclause & matnr_whereclause, 100)
                    For Each mat1 As matmini In matminitab
                        If mfrpndict.ContainsKey(mat1.matnr) Then
                            mat1.addinfo = mfrpndict(mat1.matnr)
                        End If
                    Next

                End If
            ' Same two-step pattern using materialsearch3 rows and IDNLF. Here the matnrlist
            ' restriction is applied only through the first select; the second select uses the
            ' built clause alone.
            Case "IDNLF"
                materialsearch3.Clear()
                If searchtext = "*" Then
                    whereclause = "IDNLF NE ''"
                Else
                    whereclause = "IDNLF LIKE '" & searchtext.Replace("*", "%") & "'"
                End If
                materialsearch3.RfcDatabaseSelect(whereclause & matnr_whereclause, 200)
                If materialsearch3.Count > 0 Then
                    Dim idnlfdict As New Dictionary(Of String, String)
                    Dim matnrwhere As String = ""
                    For Each eina1 As eina In materialsearch3
                        If matnrwhere = "" Then
                            matnrwhere = "MATNR EQ '" & eina1.matnr & "' "
                        Else
                            matnrwhere = matnrwhere & "OR MATNR EQ '" & eina1.matnr & "' "
                        End If
                        If Not idnlfdict.ContainsKey(eina1.matnr) Then
                            idnlfdict.Add(eina1.matnr, eina1.idnlf)
                        End If
                    Next
                    whereclause = "SPRAS = '" & ic.Session().SAPLanguageInt & "'"
                    whereclause = whereclause & " AND VKORG = '" & vkorg & "'"
                    whereclause = whereclause & " AND VTWEG = '" & vtweg & "'"
                    whereclause = whereclause & " AND " & " ( "
                    whereclause = whereclause & matnrwhere
                    whereclause = whereclause & " )"
                    matminitab.RfcDatabaseSelect(whereclause, 100)
                    For Each mat1 As matmini In matminitab
                        If idnlfdict.ContainsKey(mat1.matnr) Then
                            mat1.addinfo = idnlfdict(mat1.matnr)
                        End If
                    Next

                End If

            ' Same two-step pattern as MFRPN, reusing materialsearch2 and keyed on BISMT. The
            ' matnrlist restriction again goes only into the first select.
            Case "BISMT"
                materialsearch2.Clear()
                If searchtext = "*" Then
                    whereclause = "BISMT NE ''"
                Else
                    whereclause = "BISMT LIKE '" & searchtext.Replace("*", "%") & "'"
                End If
                materialsearch2.RfcDatabaseSelect(whereclause & matnr_whereclause, 200)
                If materialsearch2.Count > 0 Then
                    Dim bismtdict As New Dictionary(Of String, String)
                    Dim matnrwhere As String = ""
                    For Each maramini1 As maramini In materialsearch2
                        If matnrwhere = "" Then
                            matnrwhere = "MATNR EQ '" & maramini1.matnr & "' "
                        Else
                            matnrwhere = matnrwhere & "OR MATNR EQ '" & maramini1.matnr & "' "
                        End If
                        If Not bismtdict.ContainsKey(maramini1.matnr) Then
                            bismtdict.Add(maramini1.matnr, maramini1.bismt)
                        End If
                    Next
                    whereclause = "SPRAS = '" & ic.Session().SAPLanguageInt & "'"
                    whereclause = whereclause & " AND VKORG = '" & vkorg & "'"
                    whereclause = whereclause & " AND VTWEG = '" & vtweg & "'"
                    whereclause = whereclause & " AND " & " ( "
                    whereclause = whereclause & matnrwhere
                    whereclause = whereclause & " )"
                    matminitab.RfcDatabaseSelect(whereclause, 100)
                    For Each mat1 As matmini In matminitab
                        If bismtdict.ContainsKey(mat1.matnr) Then
                            mat1.addinfo = bismtdict(mat1.matnr)
                        End If
                    Next
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Falls back first to the value stored in history, and then to MAKTG, so the search type is
    ''' never left empty after this call.
    ''' </summary>
    Public Sub build_material_searchtype()
        If material_searchtype = "" Then
            Slot().material_searchtype.FromHistory()
            If material_searchtype = "" Then
                material_searchtype = "MAKTG"
            End If
        End If
    End Sub
#End Region

#Region "Material"
    ''' <summary>
    ''' Raises an error when no customer number is set. It does nothing when kunnr_artikel already
    ''' equals kunnr. kunnr_artikel is blanked before reading and set again only at the end, so an
    ''' interrupted load is not treated as done.
    ''' </summary>
    Public Sub read_material_data()
        If kunnr = "" Then
            ic.ErrorMessage("ERROR_NO_CUSTOMERNUMBER")
        End If
        If kunnr = kunnr_artikel Then Return
        sapkna1.init_read_sapdata(kunnr, True)
        ' Deferred remote calls queued by init_read_sapdata are executed before read_sapdata
        ' consumes the customer data.
        ic.RfcExecuteDeferredCalls(rfcmessages)
        kunnr_artikel = ""
        sapkna1.read_sapdata(kunnr)
        matpositions.Clear()
        ' A search that already has results is run again, so its list and comment are refreshed
        ' after the customer switch.
        If materialsearch.Count > 0 Then
            doMaterialSearchInt()
        End If
        kunnr_artikel = kunnr
    End Sub

    ''' <summary>
    ''' Both lists are cleared first, so when the flag is not "X" the caller gets empty lists. The
    ''' remote side reads the six input rows by position: customer, organisation list, channel list,
    ''' start period, row count, and the VISS001MATERIAL value.
    ''' </summary>
    Public Sub build_materials()
        materials.Clear()
        matpositions.Clear()
        If materials_from_orders_displayed <> "X" Then Return
        materials_input.Clear()
        Dim simplestring As simplestring
        simplestring = materials_input.AddNew()
        simplestring.content = kunnr
        simplestring = materials_input.AddNew()
        ' Configured lists take priority over the single dictionary value.
        If myuser.mycisconfig.ordervkorglist <> "" Then
            simplestring.content = myuser.mycisconfig.ordervkorglist
        Else
            simplestring.content = dictionary.GetItem("VKORG")
        End If
        simplestring = materials_input.AddNew()
        If myuser.mycisconfig.ordervtweglist <> "" Then
            simplestring.content = myuser.mycisconfig.ordervtweglist
        Else
            simplestring.content = dictionary.GetItem("VTWEG")
        End If
        simplestring = materials_input.AddNew()
        ' Six characters: the year minus materials_years followed by a two-digit month, for
        ' example month 3 becomes "03".
        simplestring.content = (Date.Today.Year - materials_years).ToString & Date.Today.Month.ToString("00")
        simplestring = materials_input.AddNew()
        simplestring.content = materials_count.ToString
        simplestring = materials_input.AddNew()
        simplestring.content = dictionary.GetItem("VISS001MATERIAL")
        ic.RfcRequest("CIS.CUSTOMER_MATERIALS", "S", materials_input, materials_output)
        Dim mat As matnetwr
        Dim parts() As String
        Dim defaultwaers As String = dictionary.GetItem("CONFIG_DEFAULT_WAERS")
        ' Each output row must have at least four tab-separated fields, or the index access
        ' throws. The second argument of every row is taken as the default currency, because the
        ' output carries none.
        For Each simplestring In materials_output
            parts = simplestring.content.Split(vbTab)
            mat = materials.AddNew()
            mat.matnr = parts(0).Trim
            mat.arktx = parts(1).Trim
            mat.netwr = decparse(parts(2))
            mat.netwrperc = parts(3).Trim
            mat.waers = defaultwaers
        Next
        ' Sorted before the buffers are cleared and before artikel_loaded is set.
        sort_materials()
        materials_input.Clear()
        materials_output.Clear()
        artikel_loaded = True
    End Sub

    ''' <summary>
    ''' Sorts in place using the comparer held in materials_sort.
    ''' </summary>
    Public Sub sort_materials()
        materials.Sort(materials_sort)
    End Sub

    ''' <summary>
    ''' Uses the configured year span; RequestMaterialOrders3 fixes it at 3.
    ''' </summary>
    Public Sub RequestMaterialOrders()
        IntRequestMaterialOrders(materials_years)
    End Sub

    Public Sub RequestMaterialOrders3()
        IntRequestMaterialOrders(3)
    End Sub

    ''' <summary>
    ''' Returns without touching matpositions when MATNR is blank. Otherwise it sends six positional
    ''' rows (customer, organisation, channel, division, start date, material) and parses each
    ''' result row into a position entry.
    ''' </summary>
    Public Sub IntRequestMaterialOrders(years As Integer)
        Dim matnr As String
        matnr = dictionary.GetItem("MATNR")
        If matnr = "" Then
            Return
        End If
        matpositions.Clear()
        matpositions_input.Clear()
        Dim simplestring As simplestring
        simplestring = matpositions_input.AddNew()
        simplestring.content = kunnr
        simplestring = matpositions_input.AddNew()
        If myuser.mycisconfig.ordervkorglist <> "" Then
            simplestring.content = myuser.mycisconfig.ordervkorglist
        Else
            simplestring.content = dictionary.GetItem("VKORG")
        End If
        simplestring = matpositions_input.AddNew()
        If myuser.mycisconfig.ordervtweglist <> "" Then
            simplestring.content = myuser.mycisconfig.ordervtweglist
        Else
            simplestring.content = dictionary.GetItem("VTWEG")
        End If
        simplestring = matpositions_input.AddNew()
        ' Division follows the same rule as organisation and channel: a configured list wins over
        ' the dictionary value.
        If myuser.mycisconfig.orderspartlist <> "" Then
            simplestring.content = myuser.mycisconfig.orderspartlist
        Else
            simplestring.content = dictionary.GetItem("SPART")
        End If
        simplestring = matpositions_input.AddNew()
        ' Eight digits: the year minus years, then a two-digit month and a two-digit day.
        simplestring.content = (Date.Today.Year - years).ToString & Date.Today.Month.ToString("00") & Date.Today.Day.ToString("00")
        simplestring = matpositions_input.AddNew()
        simplestring.content = matnr
        ic.RfcRequest("CIS.CUSTOMER_MATERIAL_ORDERS", "S", matpositions_input, matpositions_output)
        Dim matpos As vbapmini1
        Dim parts() As String
        ' Each row must have at least 12 tab-separated fields. POSNR loses its leading zeros, for
        ' example "000010" becomes "10".
        For Each simplestring In matpositions_output
            parts = simplestring.content.Split(vbTab)
            matpos = matpositions.AddNew()
            matpos.audat = parseDate(parts(0).Trim)
            matpos.vbeln = parts(1).Trim
            matpos.posnr = parts(2).Trim.TrimStart({"0"c})
            matpos.matnr = parts(3).Trim
            matpos.wktnr = parts(4).Trim
            matpos.kwmeng = decparse(parts(5))
            matpos.vrkme = parts(6).Trim
            matpos.netwr = decparse(parts(7))
            matpos.waerk = parts(8).Trim
            matpos.vkorg = parts(9).Trim
            matpos.vtweg = parts(10).Trim
            matpos.spart = parts(11).Trim
        Next
        matpositions_input.Clear()
        matpositions_output.Clear()
    End Sub

    ''' <summary>
    ''' Needs MATNR; WERKS is sent even when blank. The third input row is the configured list from
    ''' maststlanlist. Each result row yields one header, with the requested MATNR stored on it.
    ''' </summary>
    Public Sub RequestMaterialBOM()
        Dim matnr As String
        Dim werks As String
        matnr = dictionary.GetItem("MATNR")
        werks = dictionary.GetItem("WERKS")
        If matnr = "" Then
            Return
        End If
        material_bom_heads.Clear()
        materials_input.Clear()
        Dim simplestring As simplestring
        simplestring = materials_input.AddNew()
        simplestring.content = matnr
        simplestring = materials_input.AddNew()
        simplestring.content = werks
        simplestring = materials_input.AddNew()
        simplestring.content = myuser.mycisconfig.maststlanlist
        ic.RfcRequest("CIS.BILL_OF_MATERIAL", "S", materials_input, materials_output)
        Dim stko1 As stko
        Dim parts() As String
        For Each simplestring In materials_output
            parts = simplestring.content.Split(vbTab)
            stko1 = material_bom_heads.AddNew()
            ' Leading zeros are stripped, so "01" becomes "1", and an all-zero value becomes an
            ' empty string.
            stko1.stlnr = parts(0).Trim.TrimStart({"0"c})
            stko1.stlal = parts(1).Trim.TrimStart({"0"c})
            stko1.bmeng = decparse(parts(2).Trim)
            stko1.bmein = getMeasureUnit(parts(3).Trim)
            stko1.stlan = parts(4).Trim
            stko1.stlan_text = parts(5).Trim
            stko1.bom_text = parts(6).Trim
            stko1.alt_text = parts(7).Trim
            stko1.matnr = matnr
        Next
        materials_input.Clear()
        materials_output.Clear()
    End Sub

    ''' <summary>
    ''' Unlike RequestMaterialBOM there is no blank check: the list is cleared and the request is
    ''' sent with whatever MATNR, WERKS, STLAN and STLAL the dictionary holds. Each result row needs
    ''' at least 12 tab-separated fields.
    ''' </summary>
    Public Sub RequestMaterialBOMcomponents()
        material_bom_components.Clear()
        Dim matnr As String
        Dim werks As String
        Dim stlan As String
        Dim stlal As String
        matnr = dictionary.GetItem("MATNR")
        werks = dictionary.GetItem("WERKS")
        stlan = dictionary.GetItem("STLAN")
        stlal = dictionary.GetItem("STLAL")
        materials_input.Clear()
        Dim simplestring As simplestring
        simplestring = materials_input.AddNew()
        simplestring.content = matnr
        simplestring = materials_input.AddNew()
        simplestring.content = werks
        simplestring = materials_input.AddNew()
        simplestring.content = stlan
        simplestring = materials_input.AddNew()
        simplestring.content = stlal
        ic.RfcRequest("CIS.BILL_OF_MATERIAL_COMPONENTS", "S", materials_input, materials_output)
        For Each simplestring In materials_output
            Dim parts() As String
            parts = simplestring.content.Split(vbTab)
            Dim stpo1 As stpo
            stpo1 = material_bom_components.AddNew()
            stpo1.stlkn = parts(0).TrimStart({"0"c})
            ' The raw component number goes through FormatMaterialnumber instead of Trim.
            stpo1.idnrk = FormatMaterialnumber(parts(1))
            stpo1.idnrk_text = parts(2).Trim
            stpo1.postp = parts(3).Trim
            stpo1.postp_text = parts(4).Trim
            stpo1.menge = decparse(parts(5).Trim)
            stpo1.meins = getMeasureUnit(parts(6).Trim)
            stpo1.potx1 = parts(7).Trim
            stpo1.sortf = parts(8).Trim
            stpo1.mfrpn = parts(9).Trim
            stpo1.matkl = parts(10).Trim
            stpo1.wgbez = parts(11).Trim
            ' For item categories T, N and D (case-insensitive), the item text becomes the
            ' displayed component text and potx1 is cleared, so the text is not shown twice.
            If stpo1.postp.ToUpper = "T" Or stpo1.postp.ToUpper = "N" Or stpo1.postp.ToUpper = "D" Then
                stpo1.idnrk_text = stpo1.potx1
                stpo1.potx1 = ""
            End If
        Next
        materials_input.Clear()
        materials_output.Clear()
    End Sub


    ''' <summary>
    ''' Mirrors RequestMaterialBOM, keyed by EQUNR, with the list from eqststlanlist. The result
    ''' rows carry seven fields, with no alternative text.
    ''' </summary>
    Public Sub RequestEquipmentBOM()
        Dim equnr As String
        Dim werks As String
        equnr = dictionary.GetItem("EQUNR")
        werks = dictionary.GetItem("WERKS")
        If equnr = "" Then
            Return
        End If
        equipment_bom_heads.Clear()
        materials_input.Clear()
        Dim simplestring As simplestring
        simplestring = materials_input.AddNew()
        simplestring.content = equnr
        simplestring = materials_input.AddNew()
        simplestring.content = werks
        simplestring = materials_input.AddNew()
        simplestring.content = myuser.mycisconfig.eqststlanlist
        ic.RfcRequest("CIS.EQUIPMENT_BOM", "S", materials_input, materials_output)
        Dim stko1 As stko
        Dim parts() As String
        For Each simplestring In materials_output
            parts = simplestring.content.Split(vbTab)
            stko1 = equipment_bom_heads.AddNew()
            stko1.stlnr = parts(0).Trim.TrimStart({"0"c})
            stko1.stlal = parts(1).Trim.TrimStart({"0"c})
            stko1.bmeng = decparse(parts(2).Trim)
            stko1.bmein = getMeasureUnit(parts(3).Trim)
            stko1.stlan = parts(4).Trim
            stko1.stlan_text = parts(5).Trim
            stko1.bom_text = parts(6).Trim
            stko1.equnr = equnr
        Next
        materials_input.Clear()
        materials_output.Clear()
    End Sub

    ''' <summary>
    ''' Mirrors RequestMaterialBOMcomponents for equipment: there is no blank check, the same 12
    ''' fields are read, and the same T/N/D text swap is applied.
    ''' </summary>
    Public Sub RequestEquipmentBOMcomponents()
        equipment_bom_components.Clear()
        Dim equnr As String
        Dim werks As String
        Dim stlan As String
        Dim stlal As String
        equnr = dictionary.GetItem("EQUNR")
        werks = dictionary.GetItem("WERKS")
        stlan = dictionary.GetItem("STLAN")
        stlal = dictionary.GetItem("STLAL")
        materials_input.Clear()
        Dim simplestring As simplestring
        simplestring = materials_input.AddNew()
        simplestring.content = equnr
        simplestring = materials_input.AddNew()
        simplestring.content = werks
        simplestring = materials_input.AddNew()
        simplestring.content = stlan
        simplestring = materials_input.AddNew()
        simplestring.content = stlal
        ic.RfcRequest("CIS.EQUIPMENT_BOM_COMPONENTS", "S", materials_input, materials_output)
        For Each simplestring In materials_output
            Dim parts() As String
            parts = simplestring.content.Split(vbTab)
            Dim stpo1 As stpo
            stpo1 = equipment_bom_components.AddNew()
            stpo1.stlkn = parts(0).Trim.TrimStart({"0"c})
            stpo1.idnrk = FormatMaterialnumber(parts(1))
            stpo1.idnrk_text = parts(2).Trim
            stpo1.postp = parts(3).Trim
            stpo1.postp_text = parts(4).Trim
            stpo1.menge = decparse(parts(5).Trim)
            stpo1.meins = getMeasureUnit(parts(6).Trim)
            stpo1.potx1 = parts(7).Trim
            stpo1.sortf = parts(8).Trim
            stpo1.mfrpn = parts(9).Trim
            stpo1.matkl = parts(10).Trim
            stpo1.wgbez = parts(11).Trim
            If stpo1.postp.ToUpper = "T" Or stpo1.postp.ToUpper = "N" Or stpo1.postp.ToUpper = "D" Then
                stpo1.idnrk_text = stpo1.potx1
                stpo1.potx1 = ""
            End If
        Next
        materials_input.Clear()
        materials_output.Clear()
    End Sub

#End Region

End Class
