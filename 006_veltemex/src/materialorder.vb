' Drives a six-row material order dialog and submits it to SAP in one of three ways: as a sales
' order entered through the VA01 screens (check and save); as a reservation entered through MB21
' or, when no reservation movement type is configured, as a banf via the RFC
' CIS.MATERIAL_CREATE_BANF; or as a stock transfer via CIS.MATERIAL_TRANSFER. Each row is a group
' of inherited fields numbered 1 to 6 (matnr, menge, meins, arktx, bstkd, netwr, etdat, rsdat,
' rsdat…ymd, lgortdest). Every submission first compacts these rows with
' materialorder_del_empty_lines, so filled rows start at row 1. build_salesunit has to set vkorg,
' vtweg and spart before va01 or complete_input use them. Material search fills a Folder, either
' freely or limited to materials held in customer or car stock, and tags each hit with its stock
' quantity; entry points such as init, check, save and search increment changelevel.
Imports NormeLor

''' <summary>
''' All row fields, changelevel, the search fields and the configuration helpers used here are
''' inherited from S10_materialorder; this class declares no fields of its own and only adds
''' behaviour on top of them.
''' </summary>
Public Class materialorder
    Inherits S10_materialorder

    ''' <summary>
    ''' init_main
    ''' </summary>
    Public Sub init_main()
        ' ic.Clear() runs first and dialogpart is then forced to "1", which
        ' build_material_searchtype maps to an unrestricted material search.
        ic.Clear()
        dialogpart = "1"
    End Sub

    ''' <summary>
    ''' init
    ''' </summary>
    Public Sub init()
        ' changelevel is captured before ic.Clear(), so after init it is always the pre-call value
        ' plus one, whatever the clear step leaves in the field.
        Dim tmp_changelevel As Integer = changelevel
        ic.Clear()
        ' Runs after the clear, so the search type and search set are derived from the dialogpart
        ' value present at that point.
        build_material_searchtype()
        changelevel = tmp_changelevel + 1
    End Sub

    ''' <summary>
    ''' clear_input
    ''' </summary>
    Public Sub clear_input()
        ' Empties the user-entered columns of all six rows plus the requested dates and
        ' destination storage locations. bstkd, netwr and etdat keep their values, unlike save,
        ' which empties bstkd but keeps dates and storage locations.
        matnr1 = ""
        matnr2 = ""
        matnr3 = ""
        matnr4 = ""
        matnr5 = ""
        matnr6 = ""
        arktx1 = ""
        arktx2 = ""
        arktx3 = ""
        arktx4 = ""
        arktx5 = ""
        arktx6 = ""
        menge1 = ""
        menge2 = ""
        menge3 = ""
        menge4 = ""
        menge5 = ""
        menge6 = ""
        meins1 = ""
        meins2 = ""
        meins3 = ""
        meins4 = ""
        meins5 = ""
        meins6 = ""
        rsdat1 = Nothing
        rsdat2 = Nothing
        rsdat3 = Nothing
        rsdat4 = Nothing
        rsdat5 = Nothing
        rsdat6 = Nothing
        rsdat1ymd = ""
        rsdat2ymd = ""
        rsdat3ymd = ""
        rsdat4ymd = ""
        rsdat5ymd = ""
        rsdat6ymd = ""
        lgortdest1 = ""
        lgortdest2 = ""
        lgortdest3 = ""
        lgortdest4 = ""
        lgortdest5 = ""
        lgortdest6 = ""
    End Sub

    ''' <summary>
    ''' build_material_searchtype
    ''' </summary>
    Public Sub build_material_searchtype()
        ' Only an empty search type is filled: first from Slot history entry 0, and if that still
        ' leaves it empty, from the fixed default "MAKTG". A type that is already set is never
        ' overwritten.
        If material_searchtype = "" Then
            Slot.material_searchtype.FromHistory(0)
            If material_searchtype = "" Then
                material_searchtype = "MAKTG"
            End If
        End If
        ' dialogpart "1" selects the unrestricted search (empty set) and "2" selects the "CAR"
        ' stock search in search(); any other value leaves material_searchset unchanged.
        Select Case dialogpart
            Case "1"
                material_searchset = ""
            Case "2"
                material_searchset = "CAR"
        End Select
    End Sub


    ''' <summary>
    ''' check
    ''' </summary>
    Public Sub check()
        ' Runs the whole VA01 input without saving, so arktx, meins, netwr and etdat are filled
        ' from the order screen and statusmessage is built; changelevel is bumped afterwards.
        va01(False)
        changelevel = changelevel + 1
    End Sub

    ''' <summary>
    ''' save
    ''' </summary>
    Public Sub save()
        ' Saves through va01, then empties material, description, quantity, unit and bstkd in
        ' every row so the next order starts blank; netwr, etdat and the statusmessage of the
        ' saved run stay in place.
        va01(True)
        matnr1 = ""
        matnr2 = ""
        matnr3 = ""
        matnr4 = ""
        matnr5 = ""
        matnr6 = ""
        arktx1 = ""
        arktx2 = ""
        arktx3 = ""
        arktx4 = ""
        arktx5 = ""
        arktx6 = ""
        menge1 = ""
        menge2 = ""
        menge3 = ""
        menge4 = ""
        menge5 = ""
        menge6 = ""
        meins1 = ""
        meins2 = ""
        meins3 = ""
        meins4 = ""
        meins5 = ""
        meins6 = ""
        bstkd1 = ""
        bstkd2 = ""
        bstkd3 = ""
        bstkd4 = ""
        bstkd5 = ""
        bstkd6 = ""
        changelevel = changelevel + 1
    End Sub


    ''' <summary>
    ''' search
    ''' </summary>
    Public Overloads Sub search(materialsearch As Folder)
        ' The comment and the result folder are reset first, so on every path the folder holds
        ' only this call's hits. For a material_searchset value not handled below, the folder
        ' stays empty and only changelevel changes.
        material_searchcomment = ""
        materialsearch.Clear()
        Select Case material_searchset
            Case ""
                ' Free search on text and type; it passes Nothing where the stock searches pass
                ' their list of wanted material numbers.
                mys10cis.SearchMaterials(materialsearch, material_searchtext, material_searchtype, "", "", Nothing)
                ' Exactly 100 hits is taken as the search limit having been reached, so a message
                ' key saying more articles exist is chosen; any other count uses the plain found
                ' message.
                If materialsearch.Count = 100 Then
                    material_searchcomment = ic.MessageText("TEXTSTRING_MEHR_ARTIKEL_GEFUNDEN", materialsearch.Count.ToString)
                Else
                    material_searchcomment = ic.MessageText("TEXTSTRING_ARTIKEL_GEFUNDEN", materialsearch.Count.ToString)
                End If
            Case "CON"
                ' Stock-limited search: only rows for the bound customer with KULAB above zero are
                ' used, and each material's formatted quantity is later shown beside its hit.
                allmsku.RfcDatabaseSelect("KUNNR = @kunnr AND SOBKZ = 'W' AND KULAB GT 0")
                Dim wantedMaterials As New List(Of String)
                Dim wantedMaterialsStock As New Dictionary(Of String, String)
                For Each m As msku In allmsku
                    If wantedMaterialsStock.ContainsKey(m.matnr) Then
                        Continue For
                    End If
                    wantedMaterials.Add(m.matnr)
                    ' A zero fraction is dropped for either decimal separator: "12.00" or "12,00"
                    ' becomes "12", while "3,50" stays as it is.
                    Dim tmp As String = decformat(m.kulab)
                    If tmp.EndsWith(".00") OrElse tmp.EndsWith(",00") Then
                        tmp = tmp.Substring(0, tmp.Length - 3)
                    End If
                    ' Keyed by material number. Only the first row for a number is kept.
                    wantedMaterialsStock.Add(m.matnr, tmp)
                Next
                ' Material numbers are searched in slices of at most 100, taken from the front of
                ' the list and removed, so the loop ends once the list is empty. With 250 numbers
                ' it runs three times, with 100, 100 and 50 entries.
                While (wantedMaterials.Count > 0)
                    materialsearch2.Clear()
                    ' SearchMaterials can only find 100 materials at once
                    Dim wantedMaterialsPartial As New List(Of String)
                    For index As Integer = 0 To Math.Min(100, wantedMaterials.Count) - 1
                        wantedMaterialsPartial.Add(wantedMaterials(index))
                    Next
                    wantedMaterials.RemoveRange(0, Math.Min(100, wantedMaterials.Count))
                    ' Every slice uses the same text and type filters as the free search, so a
                    ' material that is in stock but does not match the search text is not
                    ' returned; hits from all slices are appended to materialsearch.
                    mys10cis.SearchMaterials(materialsearch2, material_searchtext, material_searchtype, "", "", wantedMaterialsPartial)
                    For Each m As matmini In materialsearch2
                        materialsearch.Add(m)
                    Next
                End While
                ' The stock quantity is looked up by the hit's material number. An empty addinfo
                ' becomes the quantity; otherwise the quantity is appended, e.g. addinfo "X" with
                ' stock "5" becomes "X  (5)".
                For Each m As matmini In materialsearch
                    If m.addinfo = "" Then
                        m.addinfo = wantedMaterialsStock.Item(m.matnr)
                    Else
                        m.addinfo += "  (" & wantedMaterialsStock.Item(m.matnr) & ")"
                    End If
                Next
                ' No 100-hit check is made here, since the results of several slices are combined;
                ' the merged list is then sorted by MAKTG.
                material_searchcomment = ic.MessageText("TEXTSTRING_ARTIKEL_GEFUNDEN", materialsearch.Count.ToString)
                materialsearch.Sort("MAKTG")
            Case "CAR"
                ' Same flow as the CON case, but stock comes from storage-location rows for the
                ' configured car plant and the /GUIXT/SIS003 storage location, with LABST above
                ' zero.
                Dim wantedPlant As String = dictionary.GetItem("CONFIG_SERVICE_CARPLANT")
                Dim wantedStorageLoc As String = dictionary.GetItem("/GUIXT/SIS003")
                allmard.RfcDatabaseSelect("WERKS = '" & wantedPlant & "' AND LGORT = '" & wantedStorageLoc & "' AND LABST GT 0")
                Dim wantedMaterials As New List(Of String)
                Dim wantedMaterialsStock As New Dictionary(Of String, String)
                For Each m As mard In allmard
                    wantedMaterials.Add(m.matnr)
                    Dim tmp As String = decformat(m.labst)
                    If tmp.EndsWith(".00") OrElse tmp.EndsWith(",00") Then
                        tmp = tmp.Substring(0, tmp.Length - 3)
                    End If
                    wantedMaterialsStock.Add(m.matnr, tmp)

                Next
                ' Same 100-per-slice batching as in the CON case, appending each slice's hits to
                ' materialsearch.
                While (wantedMaterials.Count > 0)
                    materialsearch2.Clear()
                    ' SearchMaterials can only find 100 materials at once
                    Dim wantedMaterialsPartial As New List(Of String)
                    For index As Integer = 0 To Math.Min(100, wantedMaterials.Count) - 1
                        wantedMaterialsPartial.Add(wantedMaterials(index))
                    Next
                    wantedMaterials.RemoveRange(0, Math.Min(100, wantedMaterials.Count))
                    mys10cis.SearchMaterials(materialsearch2, material_searchtext, material_searchtype, "", "", wantedMaterialsPartial)
                    For Each m As matmini In materialsearch2
                        materialsearch.Add(m)
                    Next
                End While
                ' Stock quantities are attached to the hits exactly as in the CON case.
                For Each m As matmini In materialsearch
                    If m.addinfo = "" Then
                        m.addinfo = wantedMaterialsStock.Item(m.matnr)
                    Else
                        m.addinfo += "  (" & wantedMaterialsStock.Item(m.matnr) & ")"
                    End If
                Next
                material_searchcomment = ic.MessageText("TEXTSTRING_ARTIKEL_GEFUNDEN", materialsearch.Count.ToString)
                materialsearch.Sort("MAKTG")
        End Select
        ' changelevel is bumped on every path, including an unhandled search set.
        changelevel = changelevel + 1
    End Sub

    ''' <summary>
    ''' materialorder_del_empty_lines
    ''' </summary>
    Public Sub materialorder_del_empty_lines()
        ' Compacts the six rows so that filled rows move up without gaps and keep their relative
        ' order. A row counts as empty only when its matnr is exactly "". Each pass checks the
        ' pairs from the bottom and moves a filled row one slot up into an empty slot above it;
        ' the loop repeats until a pass moves nothing.
        Dim stillSomthingToClean As Boolean = True
        While stillSomthingToClean
            stillSomthingToClean = False
            ' Example: only row 3 (A) and row 6 (B) are filled. Pass 1 moves B to 5 and then to 4,
            ' and A to 2 and then to 1. Pass 2 moves B to 3 and then to 2. Pass 3 changes nothing
            ' and ends the loop, leaving A in row 1 and B in row 2.
            If matnr5 = "" AndAlso matnr6 <> "" Then
                stillSomthingToClean = True
                ' All ten per-row fields move together, including the results (netwr, etdat) and
                ' the requested date in both its Date and text forms. The source row is then
                ' emptied so it can be refilled from the row below.
                matnr5 = matnr6
                menge5 = menge6
                meins5 = meins6
                arktx5 = arktx6
                bstkd5 = bstkd6
                netwr5 = netwr6
                etdat5 = etdat6
                rsdat5 = rsdat6
                rsdat5ymd = rsdat6ymd
                lgortdest5 = lgortdest6
                matnr6 = ""
                menge6 = ""
                meins6 = ""
                arktx6 = ""
                bstkd6 = ""
                netwr6 = ""
                etdat6 = ""
                rsdat6 = Nothing
                rsdat6ymd = ""
                lgortdest6 = ""
            End If
            If matnr4 = "" AndAlso matnr5 <> "" Then
                stillSomthingToClean = True
                matnr4 = matnr5
                menge4 = menge5
                meins4 = meins5
                arktx4 = arktx5
                bstkd4 = bstkd5
                netwr4 = netwr5
                etdat4 = etdat5
                rsdat4 = rsdat5
                rsdat4ymd = rsdat5ymd
                lgortdest4 = lgortdest5
                matnr5 = ""
                menge5 = ""
                meins5 = ""
                arktx5 = ""
                bstkd5 = ""
                netwr5 = ""
                etdat5 = ""
                rsdat5 = Nothing
                rsdat5ymd = ""
                lgortdest5 = ""
            End If
            If matnr3 = "" AndAlso matnr4 <> "" Then
                stillSomthingToClean = True
                matnr3 = matnr4
                menge3 = menge4
                meins3 = meins4
                arktx3 = arktx4
                bstkd3 = bstkd4
                netwr3 = netwr4
                etdat3 = etdat4
                rsdat3 = rsdat4
                rsdat3ymd = rsdat4ymd
                lgortdest3 = lgortdest4
                matnr4 = ""
                menge4 = ""
                meins4 = ""
                arktx4 = ""
                bstkd4 = ""
                netwr4 = ""
                etdat4 = ""
                rsdat4 = Nothing
                rsdat4ymd = ""
                lgortdest4 = ""
            End If
            If matnr2 = "" AndAlso matnr3 <> "" Then
                stillSomthingToClean = True
                matnr2 = matnr3
                menge2 = menge3
                meins2 = meins3
                arktx2 = arktx3
                bstkd2 = bstkd3
                netwr2 = netwr3
                etdat2 = etdat3
                rsdat2 = rsdat3
                rsdat2ymd = rsdat3ymd
                lgortdest2 = lgortdest3
                matnr3 = ""
                menge3 = ""
                meins3 = ""
                arktx3 = ""
                bstkd3 = ""
                netwr3 = ""
                etdat3 = ""
                rsdat3 = Nothing
                rsdat3ymd = ""
                lgortdest3 = ""
            End If
            If matnr1 = "" AndAlso matnr2 <> "" Then
                stillSomthingToClean = True
                matnr1 = matnr2
                menge1 = menge2
                meins1 = meins2
                arktx1 = arktx2
                bstkd1 = bstkd2
                netwr1 = netwr2
                etdat1 = etdat2
                rsdat1 = rsdat2
                rsdat1ymd = rsdat2ymd
                lgortdest1 = lgortdest2
                matnr2 = ""
                menge2 = ""
                meins2 = ""
                arktx2 = ""
                bstkd2 = ""
                netwr2 = ""
                etdat2 = ""
                rsdat2 = Nothing
                rsdat2ymd = ""
                lgortdest2 = ""
            End If
        End While
    End Sub

    ''' <summary>
    ''' va01
    ''' </summary>
    Public Sub va01(ByVal save As Boolean)
        ' Compacting first means a non-empty order starts in row 1, which the row-1 checks and the
        ' fixed item table row 0 below depend on; when no material is entered, ic.ErrorMessage is
        ' called with the missing-material key.
        materialorder_del_empty_lines()
        If matnr1.Trim = "" Then
            ic.ErrorMessage("ERROR_MATNR_MISSING")
        End If
        ' Fills in defaults for each filled row: quantity "1" when blank and the material's bstme
        ' when the unit is blank. For an empty material the quantity and unit are cleared.
        Call complete_input(matnr1, menge1, meins1, arktx1)
        Call complete_input(matnr2, menge2, meins2, arktx2)
        Call complete_input(matnr3, menge3, meins3, arktx3)
        Call complete_input(matnr4, menge4, meins4, arktx4)
        Call complete_input(matnr5, menge5, meins5, arktx5)
        Call complete_input(matnr6, menge6, meins6, arktx6)
        ' Results of any earlier check are discarded, so build_statusmessage reports only values
        ' read back in this run.
        statusmessage = ""
        netwr1 = ""
        netwr2 = ""
        netwr3 = ""
        netwr4 = ""
        netwr5 = ""
        netwr6 = ""
        etdat1 = ""
        etdat2 = ""
        etdat3 = ""
        etdat4 = ""
        etdat5 = ""
        etdat6 = ""

        ' Opens the session and starts VA01; the result of this first Enter is not checked.
        Dim _sapguisession As guinet.sapguisession = saplogon()
        _sapguisession.Enter("/NVA01", True, False, False, "")

        Dim auart As String
        ' check_element on VBAK-AUART runs before the header fields are set. The order type comes
        ' from configuration, and VKORG, VTWEG and SPART from the values set by build_salesunit.
        mysapdialog.check_element("VBAK-AUART")
        auart = dictionary.GetItem("CONFIG_SERVICE_AUARTSPAREPARTS")
        _sapguisession.SetField("VBAK-AUART", auart)
        _sapguisession.SetField("VBAK-VKORG", vkorg)
        _sapguisession.SetField("VBAK-VTWEG", vtweg)
        _sapguisession.SetField("VBAK-SPART", spart)
        _sapguisession.SetField("VBAK-VKBUR", "")
        ' When the header Enter fails, the session's message text is captured before QuitSapgui
        ' runs, so it is read while the session is still open, and is then passed to
        ' ic.ErrorMessage.
        If Not _sapguisession.Enter("", True, True, True, "") Then
            Dim sap_message As String = _sapguisession.MessageText
            QuitSapgui()
            ic.ErrorMessage("", sap_message)
        End If
        mysapdialog.check_element("KUAGV-KUNNR")
        ' kunn2 goes into KUAGV-KUNNR and kunnr into KUWEV-KUNNR; the header bstkd is taken from
        ' row 1.
        _sapguisession.SetField("KUAGV-KUNNR", kunn2)
        _sapguisession.SetField("KUWEV-KUNNR", kunnr)
        _sapguisession.SetField("VBKD-BSTKD", bstkd1)

        ' Input row i maps to item table row i-1. Row 0 is always written; rows 1 to 5 are written
        ' only when their material is set, so after compaction the filled rows form an unbroken
        ' prefix of the table. Every item gets the same division and the configured delivery
        ' plant.
        Dim wantedVAPlant As String = dictionary.GetItem("CONFIG_SERVICE_DELIVERYPLANT")
        _sapguisession.SetTableCell(0, "MABNR", matnr1)
        _sapguisession.SetTableCell(0, "KWMENG", menge1)
        _sapguisession.SetTableCell(0, "VRKME", meins1)
        _sapguisession.SetTableCell(0, "BSTKD_E", bstkd1)
        _sapguisession.SetTableCell(0, "SPART", spart)
        _sapguisession.SetTableCell(0, "WERKS", wantedVAPlant)
        If matnr2 <> "" Then
            _sapguisession.SetTableCell(1, "MABNR", matnr2)
            _sapguisession.SetTableCell(1, "KWMENG", menge2)
            _sapguisession.SetTableCell(1, "VRKME", meins2)
            _sapguisession.SetTableCell(1, "BSTKD_E", bstkd2)
            _sapguisession.SetTableCell(1, "SPART", spart)
            _sapguisession.SetTableCell(1, "WERKS", wantedVAPlant)
        End If
        If matnr3 <> "" Then
            _sapguisession.SetTableCell(2, "MABNR", matnr3)
            _sapguisession.SetTableCell(2, "KWMENG", menge3)
            _sapguisession.SetTableCell(2, "VRKME", meins3)
            _sapguisession.SetTableCell(2, "BSTKD_E", bstkd3)
            _sapguisession.SetTableCell(2, "SPART", spart)
            _sapguisession.SetTableCell(2, "WERKS", wantedVAPlant)
        End If
        If matnr4 <> "" Then
            _sapguisession.SetTableCell(3, "MABNR", matnr4)
            _sapguisession.SetTableCell(3, "KWMENG", menge4)
            _sapguisession.SetTableCell(3, "VRKME", meins4)
            _sapguisession.SetTableCell(3, "BSTKD_E", bstkd4)
            _sapguisession.SetTableCell(3, "SPART", spart)
            _sapguisession.SetTableCell(3, "WERKS", wantedVAPlant)
        End If
        If matnr5 <> "" Then
            _sapguisession.SetTableCell(4, "MABNR", matnr5)
            _sapguisession.SetTableCell(4, "KWMENG", menge5)
            _sapguisession.SetTableCell(4, "VRKME", meins5)
            _sapguisession.SetTableCell(4, "BSTKD_E", bstkd5)
            _sapguisession.SetTableCell(4, "SPART", spart)
            _sapguisession.SetTableCell(4, "WERKS", wantedVAPlant)
        End If
        If matnr6 <> "" Then
            _sapguisession.SetTableCell(5, "MABNR", matnr6)
            _sapguisession.SetTableCell(5, "KWMENG", menge6)
            _sapguisession.SetTableCell(5, "VRKME", meins6)
            _sapguisession.SetTableCell(5, "BSTKD_E", bstkd6)
            _sapguisession.SetTableCell(5, "SPART", spart)
            _sapguisession.SetTableCell(5, "WERKS", wantedVAPlant)
        End If
        ' enter() handles a failed Enter itself by closing SAP GUI; Skip_VA_PopUps is given the
        ' expected item screen id.
        enter()
        mys10cis.Skip_VA_PopUps("SAPMV45A.4001")

        ' All six table rows are read back however many were filled, so descriptions, units, net
        ' values and dates reflect what the order screen determined; rows left unused take
        ' whatever GetTableCell returns for them.
        arktx1 = _sapguisession.GetTableCell(0, "ARKTX")
        arktx2 = _sapguisession.GetTableCell(1, "ARKTX")
        arktx3 = _sapguisession.GetTableCell(2, "ARKTX")
        arktx4 = _sapguisession.GetTableCell(3, "ARKTX")
        arktx5 = _sapguisession.GetTableCell(4, "ARKTX")
        arktx6 = _sapguisession.GetTableCell(5, "ARKTX")

        meins1 = _sapguisession.GetTableCell(0, "VRKME")
        meins2 = _sapguisession.GetTableCell(1, "VRKME")
        meins3 = _sapguisession.GetTableCell(2, "VRKME")
        meins4 = _sapguisession.GetTableCell(3, "VRKME")
        meins5 = _sapguisession.GetTableCell(4, "VRKME")
        meins6 = _sapguisession.GetTableCell(5, "VRKME")

        netwr1 = _sapguisession.GetTableCell(0, "NETWR")
        netwr2 = _sapguisession.GetTableCell(1, "NETWR")
        netwr3 = _sapguisession.GetTableCell(2, "NETWR")
        netwr4 = _sapguisession.GetTableCell(3, "NETWR")
        netwr5 = _sapguisession.GetTableCell(4, "NETWR")
        netwr6 = _sapguisession.GetTableCell(5, "NETWR")

        etdat1 = _sapguisession.GetTableCell(0, "ETDAT")
        etdat2 = _sapguisession.GetTableCell(1, "ETDAT")
        etdat3 = _sapguisession.GetTableCell(2, "ETDAT")
        etdat4 = _sapguisession.GetTableCell(3, "ETDAT")
        etdat5 = _sapguisession.GetTableCell(4, "ETDAT")
        etdat6 = _sapguisession.GetTableCell(5, "ETDAT")
        ' The document currency is read once and appended to every line by build_statusmessage.
        waerk = _sapguisession.GetField("VBAK-WAERK")

        ' Save path: /11 is sent, and when the resulting screen is SAPLSPO2.0101, =OPT1 is sent as
        ' its answer. A non-empty message goes to ic.InfoMessage; otherwise check_element on
        ' VBAK-AUART is called.
        If save Then
            enter("/11")

            If _sapguisession.ScreenId = "SAPLSPO2.0101" Then
                enter("=OPT1")
            End If

            If _sapguisession.MessageText <> "" Then
                ic.InfoMessage("", _sapguisession.MessageText)
            Else
                mysapdialog.check_element("VBAK-AUART")
            End If
        Else
            ' Check path: nothing is sent beyond the item Enter; only the INFO_CHECK_OK key is
            ' passed on.
            ic.InfoMessage("INFO_CHECK_OK")
        End If

        ' The status text is built from the read-back values before SAP GUI is closed, and both
        ' paths end by quitting the session.
        build_statusmessage()
        QuitSapgui()
    End Sub


    ''' <summary>
    ''' enter
    ''' </summary>
    ''' <param name="fcode"></param>
    Public Sub enter(Optional ByVal fcode As String = "")
        ' Shared wrapper around the session's Enter. When Enter returns False, SAP GUI is closed
        ' and the text held in EnterErrorMessage is passed to ic.ErrorMessage. With the default
        ' empty fcode, a plain Enter is sent.
        Dim _sapguisession As guinet.sapguisession = saplogon()
        Dim EnterErrorMessage As String = ""
        If Not _sapguisession.Enter(fcode, True, True, True, EnterErrorMessage) Then
            QuitSapgui()
            ic.ErrorMessage("", EnterErrorMessage)
        End If
    End Sub

    ''' <summary>
    ''' complete_input
    ''' </summary>
    Public Sub complete_input(ByRef matnr As String, ByRef menge As String, ByRef meins As String, ByVal arktx As String)
        ' matnr, menge and meins are ByRef, so defaults land in the caller's row fields. A blank
        ' unit triggers a mara lookup with vkorg and vtweg, so these must already be set. Example:
        ' matnr set with menge "" and meins "" yields menge "1" and meins equal to the material's
        ' bstme.
        If matnr = "" Then
            menge = ""
            meins = ""
            arktx = ""
        Else
            If menge = "" Then
                menge = "1"
            End If
            If meins = "" Then
                Dim my_mara As mara = New mara
                my_mara.display_details(matnr, vkorg, vtweg)
                meins = my_mara.bstme
            End If
        End If
    End Sub

    ''' <summary>
    ''' input
    ''' </summary>
    Public Sub input(ByVal comp As materialorder)
        ' Copies the user-editable order values and search settings from another instance:
        ' materials, quantities, units, bstkd and the three search fields. Descriptions, requested
        ' dates, destination storage locations and results are not copied and keep their current
        ' values.
        matnr1 = comp.matnr1
        matnr2 = comp.matnr2
        matnr3 = comp.matnr3
        matnr4 = comp.matnr4
        matnr5 = comp.matnr5
        matnr6 = comp.matnr6
        menge1 = comp.menge1
        menge2 = comp.menge2
        menge3 = comp.menge3
        menge4 = comp.menge4
        menge5 = comp.menge5
        menge6 = comp.menge6
        meins1 = comp.meins1
        meins2 = comp.meins2
        meins3 = comp.meins3
        meins4 = comp.meins4
        meins5 = comp.meins5
        meins6 = comp.meins6
        bstkd1 = comp.bstkd1
        bstkd2 = comp.bstkd2
        bstkd3 = comp.bstkd3
        bstkd4 = comp.bstkd4
        bstkd5 = comp.bstkd5
        bstkd6 = comp.bstkd6
        material_searchtext = comp.material_searchtext
        material_searchtype = comp.material_searchtype
        material_searchset = comp.material_searchset
    End Sub


    ''' <summary>
    ''' matres_change_dialogpart
    ''' </summary>
    Public Sub matres_change_dialogpart()
        ' dialogpart is kept across ic.Clear(), so the chosen dialog part survives the reset;
        ' changelevel is not touched here.
        Dim _dialogpart As String = dialogpart
        ic.Clear()
        dialogpart = _dialogpart
    End Sub

    ''' <summary>
    ''' matres_check_reservation
    ''' </summary>
    Public Sub matres_check_reservation()
        ' If BWARTRES is maintained use reservation else use banf
        If dictionary.GetItem("CONFIG_SERVICE_BWARTRES").Trim <> "" Then
            ' Check only: a non-blank CONFIG_SERVICE_BWARTRES (after Trim) routes to the GUI-based
            ' reservation, otherwise to the RFC-based banf, whose Boolean result is discarded
            ' here.
            do_material_reservation(True)
        Else
            do_material_banf(True)
        End If
    End Sub

    ''' <summary>
    ''' matres_save_reservation
    ''' </summary>
    Public Sub matres_save_reservation()
        ' If BWARTRES is maintained use reservation else create are BANF 
        If dictionary.GetItem("CONFIG_SERVICE_BWARTRES").Trim <> "" Then
            ' Same routing as the check, with checkOnly False. Afterwards the input is cleared
            ' regardless of the banf result, and an existing search result list is refreshed by
            ' running the search again.
            do_material_reservation(False)
        Else
            do_material_banf(False)
        End If
        clear_input()
        If mys10cis.materialselection.Count > 0 Then
            matres_search_material()
        End If
    End Sub

    ''' <summary>
    ''' matres_check_transfer1
    ''' </summary>
    Public Sub matres_check_transfer1()
        ' Check-only transfer; its Boolean result is not used.
        do_material_transfer1(True)
    End Sub

    ''' <summary>
    ''' matres_save_transfer1
    ''' </summary>
    Public Sub matres_save_transfer1()
        ' Unlike the reservation save, the input is cleared and the search refreshed only when the
        ' transfer returned True, i.e. when no RFC output rows came back.
        Dim db_update1 As Boolean = do_material_transfer1(False)
        If db_update1 Then
            clear_input()
            If mys10cis.materialselection.Count > 0 Then
                matres_search_material()
            End If
        End If
    End Sub

    ''' <summary>
    ''' matres_search_material
    ''' </summary>
    Public Sub matres_search_material()
        ' kunnr is copied from mys10cis before the search runs; the hits are written into
        ' mys10cis.materialselection.
        kunnr = mys10cis.kunnr
        search(mys10cis.materialselection)
    End Sub


    ''' <summary>
    ''' matres_search_material_restart
    ''' </summary>
    Public Sub matres_search_material_restart()
        ' Empties the shared selection list and the comment without searching. Since the save
        ' methods refresh only when that list has entries, a restart also stops those refreshes
        ' until the next search.
        material_searchcomment = ""
        mys10cis.materialselection.Clear()
        changelevel = changelevel + 1
    End Sub


    ''' <summary>
    ''' matres_select_material
    ''' </summary>
    Public Sub matres_select_material()
        ' The material number comes from ic.ActionParameter. Its short text is taken from the
        ' matching entry in the selection list, where the last match wins, and is empty when
        ' nothing matches.
        Dim param_matnr As String = ic.ActionParameter
        Dim wantedMaterialName As String = ""
        For Each m As matmini In mys10cis.materialselection
            If m.materialnumber = param_matnr Then
                wantedMaterialName = m.maktg
            End If
        Next
        ' The material goes into the first row whose matnr is blank after Trim, with quantity "1";
        ' when all six rows are filled, the selection is dropped without any message.
        If matnr1.Trim = "" Then
            matnr1 = param_matnr
            menge1 = "1"
            arktx1 = wantedMaterialName
        Else
            If matnr2.Trim = "" Then
                matnr2 = param_matnr
                menge2 = "1"
                arktx2 = wantedMaterialName
            Else
                If matnr3.Trim = "" Then
                    matnr3 = param_matnr
                    menge3 = "1"
                    arktx3 = wantedMaterialName
                Else
                    If matnr4.Trim = "" Then
                        matnr4 = param_matnr
                        menge4 = "1"
                        arktx4 = wantedMaterialName
                    Else
                        If matnr5.Trim = "" Then
                            matnr5 = param_matnr
                            menge5 = "1"
                            arktx5 = wantedMaterialName
                        Else
                            If matnr6.Trim = "" Then
                                matnr6 = param_matnr
                                menge6 = "1"
                                arktx6 = wantedMaterialName
                            Else
                                'Tabelle voll
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' do_material_banf
    ''' </summary>
    ''' <param name="checkOnly"></param>
    Public Function do_material_banf(Optional ByVal checkOnly As Boolean = False) As Boolean
        ' Compacts the rows, then calls ic.ErrorMessage when the first material or its quantity is
        ' blank.
        materialorder_del_empty_lines()
        If matnr1.Trim = "" Then
            ic.ErrorMessage("ERROR_MATNR_MISSING")
        End If
        If menge1.Trim = "" Then
            ic.ErrorMessage("ERROR_MENGE_MISSING")
        End If
        ' Each non-blank date text is parsed strictly as yyyy-MM-dd with invariant culture. Any
        ' other layout makes ParseExact throw a FormatException, and a blank text leaves the Date
        ' field unchanged.
        If rsdat1ymd.Trim <> "" Then
            rsdat1 = Date.ParseExact(rsdat1ymd.Trim, "yyyy-MM-dd", System.Globalization.DateTimeFormatInfo.InvariantInfo)
        End If
        If rsdat2ymd.Trim <> "" Then
            rsdat2 = Date.ParseExact(rsdat2ymd.Trim, "yyyy-MM-dd", System.Globalization.DateTimeFormatInfo.InvariantInfo)
        End If
        If rsdat3ymd.Trim <> "" Then
            rsdat3 = Date.ParseExact(rsdat3ymd.Trim, "yyyy-MM-dd", System.Globalization.DateTimeFormatInfo.InvariantInfo)
        End If
        If rsdat4ymd.Trim <> "" Then
            rsdat4 = Date.ParseExact(rsdat4ymd.Trim, "yyyy-MM-dd", System.Globalization.DateTimeFormatInfo.InvariantInfo)
        End If
        If rsdat5ymd.Trim <> "" Then
            rsdat5 = Date.ParseExact(rsdat5ymd.Trim, "yyyy-MM-dd", System.Globalization.DateTimeFormatInfo.InvariantInfo)
        End If
        If rsdat6ymd.Trim <> "" Then
            rsdat6 = Date.ParseExact(rsdat6ymd.Trim, "yyyy-MM-dd", System.Globalization.DateTimeFormatInfo.InvariantInfo)
        End If

        ' Both RFC tables are cleared, so rows from an earlier call are neither resent nor read
        ' back as messages.
        rfc_input.Clear()
        rfc_output.Clear()
        Dim doUpdate As String = ""
        ' The first input row is the mode flag: "X" in check mode, empty when the banf is to be
        ' created.
        If checkOnly Then
            doUpdate = "X"
        End If
        Dim r01 As simplestring
        r01 = rfc_input.AddNew
        r01.content = doUpdate

        ' Rows 2 to 5 carry, in this fixed order, the delivery plant, the central storage
        ' location, the car plant and the value under /GUIXT/SIS003; the item rows follow them.
        Dim r02 As simplestring
        r02 = rfc_input.AddNew
        r02.content = dictionary.GetItem("CONFIG_SERVICE_DELIVERYPLANT")

        Dim r03 As simplestring
        r03 = rfc_input.AddNew
        r03.content = dictionary.GetItem("CONFIG_SERVICE_LGORTCENTRAL")

        Dim r04 As simplestring
        r04 = rfc_input.AddNew
        r04.content = dictionary.GetItem("CONFIG_SERVICE_CARPLANT")

        Dim r05 As simplestring
        r05 = rfc_input.AddNew
        r05.content = dictionary.GetItem("/GUIXT/SIS003")

        Dim r106 As simplestring
        r106 = rfc_input.AddNew
        ' Each item row is tab-separated: padded material number, quantity in interface format,
        ' unit and requested date in SAP format. Row 1 is always sent; the other rows only when
        ' their material is set.
        r106.content = PadMatnr(matnr1) & vbTab & decformat_interface(menge1) & vbTab & meins1 & vbTab & formatDateSAP(rsdat1)

        If matnr2 <> "" Then
            Dim r107 As simplestring
            r107 = rfc_input.AddNew
            r107.content = PadMatnr(matnr2) & vbTab & decformat_interface(menge2) & vbTab & meins2 & vbTab & formatDateSAP(rsdat2)
        End If
        If matnr3 <> "" Then
            Dim r107 As simplestring
            r107 = rfc_input.AddNew
            r107.content = PadMatnr(matnr3) & vbTab & decformat_interface(menge3) & vbTab & meins3 & vbTab & formatDateSAP(rsdat3)
        End If
        If matnr4 <> "" Then
            Dim r107 As simplestring
            r107 = rfc_input.AddNew
            r107.content = PadMatnr(matnr4) & vbTab & decformat_interface(menge4) & vbTab & meins4 & vbTab & formatDateSAP(rsdat4)
        End If
        If matnr5 <> "" Then
            Dim r107 As simplestring
            r107 = rfc_input.AddNew
            r107.content = PadMatnr(matnr5) & vbTab & decformat_interface(menge5) & vbTab & meins5 & vbTab & formatDateSAP(rsdat5)
        End If
        If matnr6 <> "" Then
            Dim r107 As simplestring
            r107 = rfc_input.AddNew
            r107.content = PadMatnr(matnr6) & vbTab & decformat_interface(menge6) & vbTab & meins6 & vbTab & formatDateSAP(rsdat6)
        End If

        ' After the deferred call runs, every output row is passed as text to ic.InfoMessage. Any
        ' output at all counts as failure and returns False, so the OK message and True come only
        ' with empty output.
        ic.RfcRequest("CIS.MATERIAL_CREATE_BANF", "S", rfc_input, rfc_output, True, "material_banf")
        ic.RfcExecuteDeferredCalls(rfcmessages)
        For Each o As Object In rfc_output
            ic.InfoMessage("", o.content)
        Next
        If rfc_output.Count > 0 Then
            Return False
        End If

        If checkOnly = True Then
            ic.InfoMessage("BANF_CHECK_OK")
        Else
            ic.InfoMessage("BANF_UPDATE_OK")
        End If
        Return True

    End Function

    ''' <summary>
    ''' do_material_reservation
    ''' </summary>
    ''' <param name="checkOnly"></param>
    Public Sub do_material_reservation(Optional ByVal checkOnly As Boolean = False)
        ' Reservation entered through the SAP GUI: the header screen gets the movement type and
        ' delivery plant, /8 moves on to the receiving plant and storage location, then one item
        ' is entered per filled row. Only row 1 is validated before the session opens.
        materialorder_del_empty_lines()
        If matnr1.Trim = "" Then
            ic.ErrorMessage("ERROR_MATNR_MISSING")
        End If
        If menge1.Trim = "" Then
            ic.ErrorMessage("ERROR_MENGE_MISSING")
        End If
        If rsdat1ymd.Trim <> "" Then
            rsdat1 = Date.ParseExact(rsdat1ymd.Trim, "yyyy-MM-dd", System.Globalization.DateTimeFormatInfo.InvariantInfo)
        End If
        Dim _sapguisession As guinet.sapguisession = saplogon()
        ' mydialog is a fresh sapdialog used only here, separate from the mysapdialog used in
        ' va01.
        Dim mydialog As sapdialog = New sapdialog

        _sapguisession.Enter("/NMB21", True, False, False, "")
        mydialog.check_element("RM07M-BWART")

        _sapguisession.SetField("RM07M-BWART", dictionary.GetItem("CONFIG_SERVICE_BWARTRES"))
        _sapguisession.SetField("RM07M-WERKS", dictionary.GetItem("CONFIG_SERVICE_DELIVERYPLANT"))

        enter("/8")
        mydialog.check_element("RKPF-UMLGO")
        _sapguisession.SetField("RKPF-UMWRK", dictionary.GetItem("CONFIG_SERVICE_CARPLANT"))
        _sapguisession.SetField("RKPF-UMLGO", dictionary.GetItem("/GUIXT/SIS003"))
        enter()

        ' Row 1 uses the item screen reached by the header Enter. RESB-BDTER is set only when
        ' isValidDate accepts rsdat1, and every item is taken from the configured central storage
        ' location.
        mydialog.check_element("RESB-MATNR")
        _sapguisession.SetField("RESB-MATNR", matnr1)
        _sapguisession.SetField("RESB-ERFMG", menge1)
        _sapguisession.SetField("RESB-ERFME", meins1)
        If isValidDate(rsdat1) Then
            _sapguisession.SetField("RESB-BDTER", mys10cis.formatDate(rsdat1))
        End If
        Dim wantedLgortCentral As String = dictionary.GetItem("CONFIG_SERVICE_LGORTCENTRAL")
        _sapguisession.SetField("RESB-LGORT", wantedLgortCentral)
        enter()
        ' Description and unit are read back after Enter, so meins1 is overwritten by whatever
        ' RESB-ERFME holds on the screen.
        arktx1 = _sapguisession.GetField("DM07R-MAKTX")
        meins1 = _sapguisession.GetField("RESB-ERFME")

        ' Rows 2 to 6 repeat the item steps after /8. Their checks run inside the open session, so
        ' each failure path calls QuitSapgui first: before ic.ErrorMessage for a blank quantity,
        ' and before rethrowing a FormatException from the date.
        If matnr2.Trim <> "" Then
            If menge2.Trim = "" Then
                QuitSapgui()
                ic.ErrorMessage("ERROR_MENGE_MISSING")
            End If
            If rsdat2ymd.Trim <> "" Then
                Try
                    rsdat2 = Date.ParseExact(rsdat2ymd.Trim, "yyyy-MM-dd", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                Catch ex As FormatException
                    QuitSapgui()
                    Throw
                End Try
            End If
            enter("/8")
            mydialog.check_element("RESB-MATNR")
            _sapguisession.SetField("RESB-MATNR", matnr2)
            _sapguisession.SetField("RESB-ERFMG", menge2)
            _sapguisession.SetField("RESB-ERFME", meins2)
            If isValidDate(rsdat2) Then
                _sapguisession.SetField("RESB-BDTER", mys10cis.formatDate(rsdat2))
            End If
            _sapguisession.SetField("RESB-LGORT", wantedLgortCentral)
            enter()
            arktx2 = _sapguisession.GetField("DM07R-MAKTX")
            meins2 = _sapguisession.GetField("RESB-ERFME")
        End If

        If matnr3.Trim <> "" Then
            If menge3.Trim = "" Then
                QuitSapgui()
                ic.ErrorMessage("ERROR_MENGE_MISSING")
            End If
            If rsdat3ymd.Trim <> "" Then
                Try
                    rsdat3 = Date.ParseExact(rsdat3ymd.Trim, "yyyy-MM-dd", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                Catch ex As FormatException
                    QuitSapgui()
                    Throw
                End Try
            End If
            enter("/8")
            mydialog.check_element("RESB-MATNR")
            _sapguisession.SetField("RESB-MATNR", matnr3)
            _sapguisession.SetField("RESB-ERFMG", menge3)
            _sapguisession.SetField("RESB-ERFME", meins3)
            If isValidDate(rsdat3) Then
                _sapguisession.SetField("RESB-BDTER", mys10cis.formatDate(rsdat3))
            End If
            _sapguisession.SetField("RESB-LGORT", wantedLgortCentral)
            enter()
            arktx3 = _sapguisession.GetField("DM07R-MAKTX")
            meins3 = _sapguisession.GetField("RESB-ERFME")
        End If

        If matnr4.Trim <> "" Then
            If menge4.Trim = "" Then
                QuitSapgui()
                ic.ErrorMessage("ERROR_MENGE_MISSING")
            End If
            If rsdat4ymd.Trim <> "" Then
                Try
                    rsdat4 = Date.ParseExact(rsdat4ymd.Trim, "yyyy-MM-dd", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                Catch ex As FormatException
                    QuitSapgui()
                    Throw
                End Try
            End If
            enter("/8")
            mydialog.check_element("RESB-MATNR")
            _sapguisession.SetField("RESB-MATNR", matnr4)
            _sapguisession.SetField("RESB-ERFMG", menge4)
            _sapguisession.SetField("RESB-ERFME", meins4)
            If isValidDate(rsdat4) Then
                _sapguisession.SetField("RESB-BDTER", mys10cis.formatDate(rsdat4))
            End If
            _sapguisession.SetField("RESB-LGORT", wantedLgortCentral)
            enter()
            arktx4 = _sapguisession.GetField("DM07R-MAKTX")
            meins4 = _sapguisession.GetField("RESB-ERFME")
        End If

        If matnr5.Trim <> "" Then
            If menge5.Trim = "" Then
                QuitSapgui()
                ic.ErrorMessage("ERROR_MENGE_MISSING")
            End If
            If rsdat5ymd.Trim <> "" Then
                Try
                    rsdat5 = Date.ParseExact(rsdat5ymd.Trim, "yyyy-MM-dd", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                Catch ex As FormatException
                    QuitSapgui()
                    Throw
                End Try
            End If
            enter("/8")
            mydialog.check_element("RESB-MATNR")
            _sapguisession.SetField("RESB-MATNR", matnr5)
            _sapguisession.SetField("RESB-ERFMG", menge5)
            _sapguisession.SetField("RESB-ERFME", meins5)
            If isValidDate(rsdat5) Then
                _sapguisession.SetField("RESB-BDTER", mys10cis.formatDate(rsdat5))
            End If
            _sapguisession.SetField("RESB-LGORT", wantedLgortCentral)
            enter()
            arktx5 = _sapguisession.GetField("DM07R-MAKTX")
            meins5 = _sapguisession.GetField("RESB-ERFME")
        End If

        If matnr6.Trim <> "" Then
            If menge6.Trim = "" Then
                QuitSapgui()
                ic.ErrorMessage("ERROR_MENGE_MISSING")
            End If
            If rsdat6ymd.Trim <> "" Then
                Try
                    rsdat6 = Date.ParseExact(rsdat6ymd.Trim, "yyyy-MM-dd", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                Catch ex As FormatException
                    QuitSapgui()
                    Throw
                End Try
            End If
            enter("/8")
            mydialog.check_element("RESB-MATNR")
            _sapguisession.SetField("RESB-MATNR", matnr6)
            _sapguisession.SetField("RESB-ERFMG", menge6)
            _sapguisession.SetField("RESB-ERFME", meins6)
            If isValidDate(rsdat6) Then
                _sapguisession.SetField("RESB-BDTER", mys10cis.formatDate(rsdat6))
            End If
            _sapguisession.SetField("RESB-LGORT", wantedLgortCentral)
            enter()
            arktx6 = _sapguisession.GetField("DM07R-MAKTX")
            meins6 = _sapguisession.GetField("RESB-ERFME")
        End If

        ' The save path sends /11 and always passes on the screen message. The check path reports
        ' either a non-empty message or the RESERVATION_CHECK_OK key. The session is closed at the
        ' end in both cases.
        If Not checkOnly Then
            enter("/11")
            mydialog.check_element("RM07M-BWART")
            ic.InfoMessage("", _sapguisession.MessageText)
        Else
            If _sapguisession.MessageText <> "" Then
                ic.InfoMessage("", _sapguisession.MessageText)
            Else
                ic.InfoMessage("RESERVATION_CHECK_OK")
            End If
        End If
        QuitSapgui()
    End Sub

    ''' <summary>
    ''' do_material_transfer1
    ''' </summary>
    ''' <param name="checkOnly"></param>
    Public Function do_material_transfer1(Optional ByVal checkOnly As Boolean = False) As Boolean
        ' Same RFC pattern as do_material_banf, but without date parsing.
        materialorder_del_empty_lines()
        If matnr1.Trim = "" Then
            ic.ErrorMessage("ERROR_MATNR_MISSING")
        End If
        If menge1.Trim = "" Then
            ic.ErrorMessage("ERROR_MENGE_MISSING")
        End If

        rfc_input.Clear()
        rfc_output.Clear()
        Dim doUpdate As String = ""
        ' Mode flag: "T" in check mode, "C" otherwise.
        If checkOnly Then
            doUpdate = "T"
        Else
            doUpdate = "C"
        End If
        Dim r01 As simplestring
        r01 = rfc_input.AddNew
        r01.content = doUpdate

        Dim r02 As simplestring
        r02 = rfc_input.AddNew
        ' Header rows: the movement type from CONFIG_SERVICE_BWARTCAR1, then the car plant and the
        ' /GUIXT/SIS003 value.
        r02.content = dictionary.GetItem("CONFIG_SERVICE_BWARTCAR1")

        Dim wantedPlant As String = dictionary.GetItem("CONFIG_SERVICE_CARPLANT")
        Dim r03 As simplestring
        r03 = rfc_input.AddNew
        r03.content = wantedPlant

        Dim r04 As simplestring
        r04 = rfc_input.AddNew
        r04.content = dictionary.GetItem("/GUIXT/SIS003")

        Dim r105 As simplestring
        r105 = rfc_input.AddNew
        ' Item rows end with the car plant and the row's own destination storage location, so each
        ' row can target a different lgortdest; an empty lgortdest is sent as an empty last field.
        r105.content = PadMatnr(matnr1) & vbTab & decformat_interface(menge1) & vbTab & meins1 & vbTab & wantedPlant & vbTab & lgortdest1

        If matnr2 <> "" Then
            Dim r107 As simplestring
            r107 = rfc_input.AddNew
            r107.content = PadMatnr(matnr2) & vbTab & decformat_interface(menge2) & vbTab & meins2 & vbTab & wantedPlant & vbTab & lgortdest2
        End If
        If matnr3 <> "" Then
            Dim r107 As simplestring
            r107 = rfc_input.AddNew
            r107.content = PadMatnr(matnr3) & vbTab & decformat_interface(menge3) & vbTab & meins3 & vbTab & wantedPlant & vbTab & lgortdest3
        End If
        If matnr4 <> "" Then
            Dim r107 As simplestring
            r107 = rfc_input.AddNew
            r107.content = PadMatnr(matnr4) & vbTab & decformat_interface(menge4) & vbTab & meins4 & vbTab & wantedPlant & vbTab & lgortdest4
        End If
        If matnr5 <> "" Then
            Dim r107 As simplestring
            r107 = rfc_input.AddNew
            r107.content = PadMatnr(matnr5) & vbTab & decformat_interface(menge5) & vbTab & meins5 & vbTab & wantedPlant & vbTab & lgortdest5
        End If
        If matnr6 <> "" Then
            Dim r107 As simplestring
            r107 = rfc_input.AddNew
            r107.content = PadMatnr(matnr6) & vbTab & decformat_interface(menge6) & vbTab & meins6 & vbTab & wantedPlant & vbTab & lgortdest6
        End If

        ' Any output row means failure and a return of False; matres_save_transfer1 uses this
        ' result to decide whether to clear the input.
        ic.RfcRequest("CIS.MATERIAL_TRANSFER", "S", rfc_input, rfc_output, True, "material_transfer")
        ic.RfcExecuteDeferredCalls(rfcmessages)
        For Each o As Object In rfc_output
            ic.InfoMessage("", o.content)
        Next
        If rfc_output.Count > 0 Then
            Return False
        End If

        If checkOnly = True Then
            ic.InfoMessage("TRANSFER1_CHECK_OK")
        Else
            ic.InfoMessage("TRANSFER1_UPDATE_OK")
        End If
        Return True
    End Function

    ''' <summary>
    ''' build_kunnr_out
    ''' </summary>
    Public Sub build_kunnr_out()
        ' Removes only leading zeros: "0000123456" becomes "123456", and an all-zero value becomes
        ' empty.
        kunnr_out = kunnr.TrimStart("0"c)
    End Sub

    ''' <summary>
    ''' build_kunn2_out
    ''' </summary>
    Public Sub build_kunn2_out()
        ' Same zero stripping as build_kunnr_out, applied to kunn2.
        kunn2_out = kunn2.TrimStart("0"c)
    End Sub

    ''' <summary>
    ''' build_dropdown_meins
    ''' </summary>
    Public Sub build_dropdown_meins()
        ' The cache key includes the session language, so each language gets its own cached unit
        ' list.
        Dim cacheId As String = "CIS.DROPDOWNLIST_MEINS." & ic.Session.Language

        ' On a cache miss, the units are read for the SAP language and sorted by mseh3 before
        ' being exported, so later calls reuse the already sorted list.
        If s10foldercache.Import(all_meins, cacheId) = False Then
            all_meins.RfcDatabaseSelect("SPRAS = '" & ic.Session.SAPLanguageInt & "'")
            all_meins.Sort("mseh3")
            s10foldercache.Export(all_meins, cacheId)
        End If

        Dim dropdown_entries As New List(Of String)
        For Each my_t006a As t006a In all_meins
            ' Entries take the "label->value" form and are joined by "|"; a unit PC with the text
            ' Piece gives "PC Piece->PC".
            dropdown_entries.Add(my_t006a.mseh3 & " " & my_t006a.msehl & "->" & my_t006a.mseh3)
        Next
        dropdown_meins = String.Join("|", dropdown_entries.ToArray)
    End Sub

    ''' <summary>
    ''' build_dropdown_lgortdest
    ''' </summary>
    Public Sub build_dropdown_lgortdest()
        ' Cached per upper-cased user group; only a cache miss runs the selection below.
        Dim cacheId As String = "CIS.DROPDOWNLIST_LGORTDEST." & mys10cis.myuser.usergroup.ToUpper
        Dim wantedLgortCar As String = dictionary.GetItem("CONFIG_SERVICE_CARLGORT")

        If s10foldercache.Import(all_lgortdest, cacheId) = False Then
            Dim where As String = "WERKS = '" & dictionary.GetItem("CONFIG_SERVICE_CARPLANT") & "'"
            ' CONFIG_SERVICE_CARLGORT is a comma list of patterns whose * become % for LIKE, so
            ' "A*, B1" gives LGORT like 'A%' OR LGORT like 'B1', added to the plant condition. An
            ' empty setting selects every storage location of the car plant.
            If wantedLgortCar <> "" Then
                Dim likeExpr As String = ""
                For Each l As String In wantedLgortCar.Split(","c)
                    l = l.Trim
                    If likeExpr <> "" Then
                        likeExpr &= " OR "
                    End If
                    likeExpr &= "LGORT like '" & l.Replace("*", "%") & "'"
                Next
                where &= "AND ( " & likeExpr & " )"
            End If
            all_lgortdest.RfcDatabaseSelect(where)
            s10foldercache.Export(all_lgortdest, cacheId)
        End If

        Dim dropdown_entries As New List(Of String)
        For Each my_t001l As t001l In all_lgortdest
            ' Same label->value form as the unit list, built from the storage location and its
            ' text.
            dropdown_entries.Add(my_t001l.lgort & " " & my_t001l.lgobe & "->" & my_t001l.lgort)
        Next
        dropdown_lgortdest = String.Join("|", dropdown_entries.ToArray)
    End Sub

    ''' <summary>
    ''' build_salesunit
    ''' </summary>
    Public Sub build_salesunit()
        ' Starts from configured defaults; spart prefers the spare-parts division and falls back
        ' to SPART when that setting is blank.
        vkorg = dictionary.GetItem("VKORG")
        vtweg = dictionary.GetItem("VTWEG")
        spart = dictionary.GetItem("CONFIG_SERVICE_SPARTSPAREPARTS")
        If spart.Trim = "" Then
            spart = dictionary.GetItem("SPART")
        End If


        ' First try the defined default values
        Dim my_knvv As New knvv
        ' First try: a direct read of the customer's entry for vkorg with VTWKU and SPAKU. On
        ' success the method returns, keeping vkorg, vtweg and spart as taken from configuration.
        my_knvv.kunnr = kunn2
        my_knvv.vkorg = vkorg
        my_knvv.vtweg = dictionary.GetItem("VTWKU")
        my_knvv.spart = dictionary.GetItem("SPAKU")
        If my_knvv.ic.RfcDatabaseRead Then
            Exit Sub
        End If

        ' Otherwise all entries for kunn2 are listed. The first entry whose division equals spart
        ' supplies vkorg and vtweg; failing that, the first entry supplies all three values.
        kvs.RfcDatabaseSelect("KUNNR = @kunn2")
        For Each my_knvv_alt As knvv In kvs
            If spart = my_knvv_alt.spart Then
                vkorg = my_knvv_alt.vkorg
                vtweg = my_knvv_alt.vtweg
                Exit Sub
            End If
        Next
        For Each x As knvv In kvs
            vkorg = x.vkorg
            vtweg = x.vtweg
            spart = x.spart
            Exit Sub
        Next
        ' Reached only when the customer has no entry at all; ic.ErrorMessage gets kunn2 as its
        ' argument.
        ic.ErrorMessage("CUSTOMER_NO_SALES_UNIT", kunn2)
    End Sub

    ''' <summary>
    ''' build_statusmessage
    ''' </summary>
    Public Sub build_statusmessage()
        ' Only rows with both a material and a net value appear, and the INFO_CHECK_INFO prefix is
        ' added only when row 1 qualifies. Example: row 1 with M1, etdat D, netwr 10.00 and waerk
        ' EUR gives the prefix plus " M1: D 10.00 EUR" followed by five spaces.
        statusmessage = ""

        If matnr1 <> "" AndAlso netwr1 <> "" Then
            statusmessage = ic.MessageText("INFO_CHECK_INFO")
            statusmessage &= " " & matnr1 & ": " & etdat1 & " " & netwr1 & " " & waerk & "     "
        End If
        If matnr2 <> "" AndAlso netwr2 <> "" Then
            statusmessage &= matnr2 & ": " & etdat2 & " " & netwr2 & " " & waerk & "     "
        End If
        If matnr3 <> "" AndAlso netwr3 <> "" Then
            statusmessage &= matnr3 & ": " & etdat3 & " " & netwr3 & " " & waerk & "     "
        End If
        If matnr4 <> "" AndAlso netwr4 <> "" Then
            statusmessage &= matnr4 & ": " & etdat4 & " " & netwr4 & " " & waerk & "     "
        End If
        If matnr5 <> "" AndAlso netwr5 <> "" Then
            statusmessage &= matnr5 & ": " & etdat5 & " " & netwr5 & " " & waerk & "     "
        End If
        If matnr6 <> "" AndAlso netwr6 <> "" Then
            statusmessage &= matnr6 & ": " & etdat6 & " " & netwr6 & " " & waerk & "     "
        End If
    End Sub

    ''' <summary>
    ''' build_lgort
    ''' </summary>
    Public Sub build_lgort()
        ' Reads the text of the car storage location (car plant plus /GUIXT/SIS003); lgortcartext
        ' is set to empty when the read fails.
        Dim wantedPlant As String = dictionary.GetItem("CONFIG_SERVICE_CARPLANT")
        lgortcar = dictionary.GetItem("/GUIXT/SIS003")
        Dim myt001l As New t001l
        myt001l.werks = wantedPlant
        myt001l.lgort = lgortcar
        If myt001l.ic.DatabaseRead(True) Then
            lgortcartext = myt001l.lgobe
        Else
            lgortcartext = ""
        End If
    End Sub

End Class
