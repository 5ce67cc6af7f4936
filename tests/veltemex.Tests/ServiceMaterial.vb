Imports veltemex
Imports Xunit

''' <summary>Jobs of groups E (material) and F (finance), run from the start with input made here.</summary>
Public Class ServiceMaterial

    <Fact>
    Sub MaterialSearchSelectsBySalesAreaAndText()
        Using r As New JobRun()
            ' The argument is the search text and the search type, separated by a tab. The type is
            ' upper-cased.
            Assert.True(r.Call("veltemex.doMaterialSearch", "schraube*" & vbTab & "maktg"))
            Assert.Equal("MAKTG", r.Main.material_searchtype)
            ' The select joins the session language, 1000 and 10 with the text clause. The text is
            ' upper-cased and each "*" becomes "%".
            Assert.Equal("SPRAS = '" & r.Host.Session.SAPLanguageInt & "' AND VKORG = '1000' AND VTWEG = '10' AND MAKTG LIKE 'SCHRAUBE%'", r.Selects().Single())
            Assert.Equal(0, r.Main.materialsearch.Count)
            Assert.StartsWith("TEXTSTRING_SUCHE_NACH SCHRAUBE*", r.Main.material_searchcomment)
            Assert.EndsWith("TEXTSTRING_ARTIKEL_GEFUNDEN(0)", r.Main.material_searchcomment)
        End Using
    End Sub

    <Fact>
    Sub MaterialDetailAsksForMaterialTextsAndStocks()
        Using r As New JobRun()
            Assert.True(r.Request("Material", "MATNR:4711"))
            ' MATNR is padded to 18 digits and sent with 1000 and 10.
            Assert.Equal({"000000000000004711", "1000", "10"}, JobRun.Rows(r.Main.material.material_input))
            Assert.True(r.Said("info", "<br><div style='font-size:12pt; font-weight:normal;'>Material not found</div>"))
            Assert.True(r.Request("MaterialTexts", "MATNR:4711"))
            Assert.Contains("TEXTSTRING_TEXTE_LEER", r.Main.material.texts_html)
            Assert.True(r.Request("MaterialStocks", "MATNR:4711"))
            Assert.Equal({"CIS.MATERIAL", "CIS.MATERIAL_TEXTS", "CIS.MATERIALSTOCKS"}, r.ErpCalls())
            Assert.Equal(0, r.Main.matstocks.Count)
            ' The availability check needs SAP GUI. It reports the failure as info and still
            ' returns True.
            Assert.True(r.Request("MaterialAvailability", "MATNR:4711", "QUANTITY:5"))
            Assert.True(r.Said("info", "SAP GUI is not available"))
        End Using
    End Sub

    <Fact>
    Sub CustomerMaterialsAskForTheCustomersMaterialsAndOrders()
        Using r As New JobRun()
            r.Host.Input("veltemex.kunnr", "0000004711")
            Assert.True(r.Call("veltemex.on_init_menu_artikel"))
            Assert.True(r.Call("veltemex.UpdateMaterialFromOrders"))
            Assert.Equal(0, r.Main.materials.Count)
            Assert.True(r.Main.artikel_loaded)
            Assert.True(r.Request("MaterialOrders3", "MATNR:4711"))
            Assert.True(r.Request("MaterialBOM", "MATNR:4711", "WERKS:1000"))
            ' The whole run makes exactly these three ERP calls, in this order.
            Assert.Equal({"CIS.CUSTOMER_MATERIALS", "CIS.CUSTOMER_MATERIAL_ORDERS", "CIS.BILL_OF_MATERIAL"}, r.ErpCalls())
            Assert.Equal(0, r.Main.matpositions.Count)
        End Using
    End Sub

    <Fact>
    Sub MaterialOrderSendsTheFilledLinesAsPurchaseRequisition()
        Using r As New JobRun("service_carplant 1100" & vbLf & "service_deliveryplant 1000")
            Assert.True(r.Call("veltemex.on_init_menu_matres"))
            ' Only the third line is filled. Quantity "2,5" uses a decimal comma and the date is
            ' given as yyyy-MM-dd.
            r.Host.Run({"veltemex.mymaterialorder.matnr3=4711", "veltemex.mymaterialorder.menge3=2,5", "veltemex.mymaterialorder.meins3=ST", "veltemex.mymaterialorder.rsdat3ymd=2027-01-15"})
            Assert.True(r.Call("veltemex.mymaterialorder.matres_check_reservation"))
            Dim o As materialorder = r.Main.mymaterialorder
            ' The check moves the filled line to the first slot and empties the third.
            Assert.Equal("4711", o.matnr1)
            Assert.Equal("", o.matnr3)
            ' The header row holds the delivery plant 1000 and the car plant 1100 from the
            ' configuration. The item row joins the padded material, the quantity 2.50, the unit
            ' and 20270115 with tabs.
            Assert.Equal({"X", "1000", "", "1100", "", "000000000000004711" & vbTab & "2.50" & vbTab & "ST" & vbTab & "20270115"}, JobRun.Rows(o.rfc_input))
            Assert.Equal({"CIS.MATERIAL_CREATE_BANF"}, r.ErpCalls())
            Assert.True(r.Said("info", "BANF_CHECK_OK"))
        End Using
    End Sub

    <Fact>
    Sub ConsignmentPdfIsWrittenToTheTempFolder()
        Using r As New JobRun()
            Assert.True(r.Call("veltemex.consignations2PDF_display", "<h1>Konsignation</h1><p>4711 Schraube 12 ST</p>"))
            Dim pdf As String = IO.Directory.GetFiles(r.Run.Disk("temp"), "*.pdf").Single()
            ' The PDF built from the HTML argument lands in temp, under a name starting with the
            ' consignations text key.
            Assert.StartsWith("TEXTSTRING_CONSIGNATIONS _", IO.Path.GetFileName(pdf))
            ' The item text appears as plain bytes in the file, so an ASCII read finds it.
            Assert.Contains("4711 Schraube 12 ST", Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(pdf)))
            ' The log must have a line starting with "window" that names the written file.
            Assert.Contains(r.Log.ToString().Split({vbLf}, StringSplitOptions.None), Function(l) l.StartsWith("window ") AndAlso l.Contains(IO.Path.GetFileName(pdf)))
        End Using
    End Sub

    <Fact>
    Sub AccountSelectsBalancesAndOpenItemsOfTheConfiguredCompanies()
        ' In openitembukrslist, a minus sign turns a company into an exclusion and the space after
        ' the comma is dropped. openitemumskzlist adds A next to an empty indicator.
        Using r As New JobRun("openitembukrslist 1000, -2000" & vbLf & "openitemumskzlist A")
            r.Host.Input("veltemex.kunnr", "0000004711")
            Assert.True(r.Call("veltemex.on_init_menu_faktura"))
            ' Balances are limited to years after today's year minus 10; in 2026 that gives
            ' "2016".
            Dim y As String = (Date.Today.Year - 10).ToString()
            ' The first select reads the balances and the second reads the open items with no
            ' clearing date. Double spaces are part of the expected text.
            Assert.Equal({"KUNNR = '0000004711' AND ( BUKRS EQ '1000' AND BUKRS NE '2000' ) AND GJAHR GT '" & y & "'",
                          "KUNNR = '0000004711' AND ( BUKRS EQ '1000' AND BUKRS NE '2000' )  AND ( umskz EQ SPACE OR ( umskz EQ 'A' ) ) AND  AUGDT = '00000000'"}, r.Selects())
            Assert.True(r.Main.faktura_loaded)
            Assert.Equal(0D, r.Main.openitems2_total)
            Assert.True(r.Request("BalancePeriodItems", "BALANCESBUKRS:1000", "BALANCESGJAHR:2026", "BALANCESMONAT:3"))
            ' The month is padded to two digits: 3 becomes "03".
            Assert.Equal("BUKRS = '1000' AND KUNNR = '0000004711' AND GJAHR = '2026' AND MONAT = '03'", r.Selects().Last())
        End Using
    End Sub

End Class
