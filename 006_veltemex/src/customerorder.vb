''' <summary>
''' Sales order form. Like customeroffer for quotations, it fills the form from the SAP GUI
''' transactions VA01 (create) and VA02 (change).
''' </summary>
Public Class customerorder
    Inherits S10_customerorder
    Public MAX_POS As Integer = 99

    Public Sub start_VA01()
        Dim sapgui As guinet.sapguisession = saplogon()
        sapgui.Enter("/NVA01", True, False, False, "")
        mysapdialog.check_element("VBAK-AUART", "")
        sapgui.SetField("VBAK-AUART", auart)
        sapgui.SetField("VBAK-VKORG", vkorg)
        sapgui.SetField("VBAK-VTWEG", vtweg)
        sapgui.SetField("VBAK-SPART", spart)
        sapgui.SetField("VBAK-VKBUR", "")
    End Sub

    Public Sub start_VA02()
        Dim sapgui As guinet.sapguisession = saplogon()
        enter("/NVA02")
        mysapdialog.check_element("VBAK-VBELN", "")
        sapgui.SetField("VBAK-VBELN", vbeln)
        enter()
        enter("=T\01")
    End Sub

    ''' <summary>
    ''' Empty form for a new order of the given type, for the session customer and sales area.
    ''' </summary>
    Public Sub init_create(ByVal par_ordertype As String)
        init_new(par_ordertype)
        start_VA01()
        enter()
        Dim sapgui As guinet.sapguisession = veltemex.sapgui
        mysapdialog.check_element("KUAGV-KUNNR", "")
        sapgui.SetField("KUAGV-KUNNR", kunnr)
        enter("=T\01")
        mys10cis.Skip_VA_PopUps("SAPMV45A.4001")
        read_header_from_screen(sapgui)
        bstdk = Date.Today
        bstdkymd = bstdk.ToString("yyyy-MM-dd")
        QuitSapgui()
    End Sub

    ''' <summary>
    ''' New order of the given type that copies quotation par_offervbeln (VA01 "create with
    ''' reference"), with the quotation's items.
    ''' </summary>
    Public Sub init_create_from_offer(ByVal par_offervbeln As String, ByVal par_ordertype As String)
        init_new(par_ordertype)
        offervbeln = par_offervbeln
        start_VA01()
        Dim sapgui As guinet.sapguisession = veltemex.sapgui
        enter("/8")
        mysapdialog.check_element("LV45C-VBELN", "")
        sapgui.SetField("LV45C-VBELN", offervbeln)
        enter("=RUEB")
        mys10cis.Skip_VA_PopUps("SAPMV45A.4001")
        read_header_from_screen(sapgui)
        kunnr = sapgui.GetField("KUAGV-KUNNR", False)
        read_positions_from_screen(sapgui)
        QuitSapgui()
    End Sub

    ''' <summary>
    ''' Fills the form from order par_vbeln as VA02 shows it.
    ''' </summary>
    Public Sub init_change(ByVal par_vbeln As String)
        ic.Clear()
        vbeln = par_vbeln
        start_VA02()
        Dim sapgui As guinet.sapguisession = veltemex.sapgui
        kunnr = mys10cis.kunnr
        read_header_from_screen(sapgui)
        read_positions_from_screen(sapgui)
        QuitSapgui()
    End Sub

    ''' <summary>
    ''' The customer chosen in the form becomes the session customer, and the user is told about
    ''' it.
    ''' </summary>
    Public Sub check_kunnr()
        If kunnr <> mys10cis.kunnr Then
            ic.InfoMessage("INFO_CUSTOMER_CHANGED")
            mys10cis.kunnr = kunnr
        End If
    End Sub

    Private Sub init_new(ByVal par_ordertype As String)
        ic.Clear()
        For i As Integer = 0 To MAX_POS - 1
            positions.AddNew()
        Next
        auart = par_ordertype
        kunnr = mys10cis.kunnr
        vkorg = dictionary.GetItem("VKORG")
        vtweg = dictionary.GetItem("VTWEG")
        spart = dictionary.GetItem("SPART")
    End Sub

    ''' <summary>
    ''' Reads the header fields of the order's overview screen. Empty dates null their slot.
    ''' </summary>
    Private Sub read_header_from_screen(sapgui As guinet.sapguisession)
        mysapdialog.check_element("RV45A-TXT_VBELN", "")
        auarttext = sapgui.GetField("RV45A-TXT_VBELN", False)
        wkunnr = sapgui.GetField("KUWEV-KUNNR", False)
        wkunnrtext = sapgui.GetField("KUAGV-TXTPA", False)
        autlf = sapgui.GetField("VBAK-AUTLF", False) = "X"
        inco1 = sapgui.GetField("VBKD-INCO1", False)
        inco2 = sapgui.GetField("VBKD-INCO2", False)
        augru = sapgui.GetField("VBAK-AUGRU", False)
        dropdown_augru = get_combobox_values(sapgui, "VBAK-AUGRU", augru)
        zterm = sapgui.GetField("VBKD-ZTERM", False)
        dwerk = sapgui.GetField("RV45A-DWERK", False)
        bstkd = sapgui.GetField("VBKD-BSTKD", False)
        bstdkymd = read_date_from_screen(sapgui, "VBKD-BSTDK", slotindex_bstdk)
        ketdatymd = read_date_from_screen(sapgui, "RV45A-KETDAT", slotindex_ketdat)
        prsdtymd = read_date_from_screen(sapgui, "VBKD-PRSDT", slotindex_prsdt)
        netwr = sapgui.GetField("VBAK-NETWR", False)
        waerk = sapgui.GetField("VBAK-WAERK", False)
    End Sub

    ''' <summary>
    ''' A date field of the screen into the Date slot at index; returns it as "yyyy-MM-dd". An empty field nulls
    ''' the slot and gives "".
    ''' </summary>
    Private Function read_date_from_screen(sapgui As guinet.sapguisession, field As String, index As Integer) As String
        Dim text As String = sapgui.GetField(field, False)
        If text = "" Then
            ic.SlotByIndex(index).SetNull()
            Return ""
        End If
        Dim d As Date = parseDate(text)
        ic.DateByIndex(index) = d
        Return d.ToString("yyyy-MM-dd")
    End Function

    ''' <summary>
    ''' Copies the items of the overview table into positions (rows with a material and a
    ''' quantity other than 0) and pads the list to MAX_POS rows.
    ''' </summary>
    Public Sub read_positions_from_screen(sapgui As guinet.sapguisession)
        positions.Clear()
        For row As Integer = 0 To MAX_POS - 1
            Dim mabnr_value As String = sapgui.GetTableCell(row, "MABNR")
            If mabnr_value = "" Then Exit For
            Dim kwmeng_value As String = sapgui.GetTableCell(row, "KWMENG")
            If kwmeng_value <> "0" AndAlso kwmeng_value <> "" Then
                Dim pos As customerorderpos = positions.AddNew()
                pos.mabnr = mabnr_value
                pos.kwmeng = kwmeng_value
                pos.posnr = sapgui.GetTableCell(row, "POSNR")
                pos.vrkme = sapgui.GetTableCell(row, "VRKME")
                pos.arktx = sapgui.GetTableCell(row, "ARKTX")
                pos.netwr = sapgui.GetTableCell(row, "NETWR")
                pos.kbetr = sapgui.GetTableCell(row, "KBETR")
                pos.waerk = sapgui.GetTableCell(row, "WAERK")
                pos.etdat = sapgui.GetTableCell(row, "ETDAT")
            End If
        Next
        poscount = positions.Count
        Do While positions.Count < MAX_POS
            positions.AddNew()
        Loop
    End Sub

    Public Sub enter(Optional fcode As String = "")
        Dim sapgui As guinet.sapguisession = veltemex.sapgui
        Dim message As String = ""
        ' On failure the session is quit before the message is reported.
        If Not sapgui.Enter(fcode, True, True, True, message) Then
            sapgui.Quit()
            ic.ErrorMessage("", message)
        End If
    End Sub

    ''' <summary>
    ''' Entries of a screen combobox as "text->key->X" (X for currvalue), sorted, joined by "|";
    ''' "" when the combobox cannot be read.
    ''' </summary>
    Private Function get_combobox_values(sapgui As guinet.sapguisession, comboboxname As String, currvalue As String) As String
        If sapgui.ComboBoxToFolder(ddl, comboboxname) = False Then
            Return ""
        End If
        Dim items As New List(Of String)
        For Each item As dropdownitem In ddl
            Dim selected As String = ""
            If currvalue.Trim() = item.keyfield.Trim() Then selected = "X"
            items.Add(item.textfield & "->" & item.keyfield & "->" & selected)
        Next
        items.Sort()
        Return String.Join("|", items.ToArray())
    End Function

End Class
