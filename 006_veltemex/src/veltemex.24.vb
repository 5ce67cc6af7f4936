' Builds HTML panels and chart inputs that show a customer's address and revenue over several year
' ranges, reading address fields from the sapkna1 record and revenue from tab-separated rows or
' the mycustomers_performance list. A long run of build_ subs each fill one shared field, by key,
' from RequestAddonString or RequestAddonButtons. saplogon and QuitSapgui share the cached session
' in the shared sapgui field: saplogon creates it on first use, and QuitSapgui ends it and clears
' the field so the next saplogon builds a new one. The remaining shared helpers convert numbers,
' dates and times between the user's format and invariant text, pad keys with zeros, map language
' codes and build fixed-width selection rows. Number and date output follows
' Any.UserSession.Decimalseparator and Dateformat.
Imports guinet
Imports NormeLor
Imports System.Text
Imports System.Web

Partial Public Class veltemex
    Inherits S10_veltemex

    'to be adjusted in local config file


    Function CustomerRevenueMiniDiagramFinal(ByVal rfc_input As Folder, ByVal rfc_output As Folder, ByVal mykunnr As String, Optional ByVal roundcorners As Boolean = True) As String

        ' ein customer, aber mehrere Jahresbereiche
        Dim date_region_number As String = System.DateTime.Today.Year.ToString
        ' date_region_number holds the current year Y as text, and these lines derive Y-1, Y-2,
        ' Y-3 and Y-4 as chart labels.
        Dim date_year As String = (CInt(date_region_number) - 1).ToString
        Dim date_year_m1 As String = (CInt(date_region_number) - 2).ToString
        Dim date_year_m2 As String = (CInt(date_region_number) - 3).ToString
        Dim date_year_m3 As String = (CInt(date_region_number) - 4).ToString

        ' There are five accumulators, one for each of the tab columns 3 to 7 of every row.
        Dim rev_year As Decimal = 0
        Dim rev_year_m1 As Decimal = 0
        Dim rev_year_m2 As Decimal = 0
        Dim rev_year_m3 As Decimal = 0
        Dim rev_year_m4 As Decimal = 0

        ' Each entry is cast to simplestring and split on tabs. Columns 3 to 7 are summed over all
        ' rows, so a customer spread over several rows yields one total per column. Blank fields
        ' add zero through decparse, and a row with fewer than eight fields raises an index error.
        For Each myobj In rfc_output
            Dim zeile = CType(myobj, simplestring).content.Split(vbTab)
            rev_year = rev_year + decparse(zeile(3))
            rev_year_m1 = rev_year_m1 + decparse(zeile(4))
            rev_year_m2 = rev_year_m2 + decparse(zeile(5))
            rev_year_m3 = rev_year_m3 + decparse(zeile(6))
            rev_year_m4 = rev_year_m4 + decparse(zeile(7))
        Next

        ' Both folders are emptied after reading, so the rows cannot be read again and the next
        ' call starts from empty folders.
        rfc_input.Clear()
        rfc_output.Clear()


        ' Both arrays run oldest to newest. The first bar pairs rev_year_m4 with the label
        ' date_year_m3, and the last bar pairs rev_year with the current year Y.
        Dim revenues() As Double = {rev_year_m4, rev_year_m3, rev_year_m2, rev_year_m1, rev_year}
        Dim years() As String = {date_year_m3, date_year_m2, date_year_m1, date_year, date_region_number}
        Dim tickdisplay As Boolean = True

        ' Values "2", "3" and "4" keep only that many newest entries and turn tick display off.
        ' Any other value, including empty, keeps all five entries with ticks.
        Select Case myuser.mycisconfig.snnn_years
            Case "2"
                revenues = New Double() {rev_year_m1, rev_year}
                years = New String() {date_year, date_region_number}
                tickdisplay = False
            Case "3"
                revenues = New Double() {rev_year_m2, rev_year_m1, rev_year}
                years = New String() {date_year_m1, date_year, date_region_number}
                tickdisplay = False
            Case "4"
                revenues = New Double() {rev_year_m3, rev_year_m2, rev_year_m1, rev_year}
                years = New String() {date_year_m2, date_year_m1, date_year, date_region_number}
                tickdisplay = False
            Case Else

        End Select

        Return DiagramMycustomersRevenue(revenues, years, tickdisplay, roundcorners)

    End Function

    ''' <summary>
    ''' Builds a three-column HTML block (address, product revenue chart, and an optional
    ''' product-type chart), stores it in mycustomer_performance_details and raises the change level
    ''' by one on every call.
    ''' </summary>
    Sub RequestMycustomersPerformanceDetails()


        Dim htmlb As New Text.StringBuilder

        Dim customernumber = dictionary.GetItem("MYCUSTOMERSKUNNR")

        htmlb.Append("<div style='margin:6px;font-size:13px;width:960px;  background-color:#f0f0f0; -moz-border-radius:6px; -webkit-border-radius:6px; border-radius:6px;'>")
        htmlb.Append("<table style='width:100%;' >" &
                     "<tr>" &
                     "<td style='width:300px; vertical-align:top;  padding:10px; '>")

        ' When the key equals the marker from average_character(), the address column stays empty
        ' and the key is not padded. Otherwise the key is padded to 10 characters, and that padded
        ' value is also what the loop below compares with cust.kunnr.
        If customernumber <> mycustomers_performance_average.average_character() Then
            customernumber = PadZero(customernumber, 10)
            sapkna1.read_sapdata_immediate(customernumber)
            ' Each field is HTML-encoded before it is inserted. The phone label and number are
            ' encoded together as one string.
            htmlb.Append(HttpUtility.HtmlEncode(sapkna1.name1) + "<br>")
            htmlb.Append(HttpUtility.HtmlEncode(sapkna1.name2) + "<br><br>")
            htmlb.Append(HttpUtility.HtmlEncode(sapkna1.stras) + "<br>")
            htmlb.Append(HttpUtility.HtmlEncode(sapkna1.pstlz) + "&nbsp;" & HttpUtility.HtmlEncode(sapkna1.ort01) + "<br>")
            ' The country text comes through the land1 link cast to t005. There is no Try here, so
            ' a failing lookup propagates to the caller.
            htmlb.Append(HttpUtility.HtmlEncode(CType(sapkna1.Slot.land1.Link, t005).landx) + "<br><br>")
            htmlb.Append(HttpUtility.HtmlEncode(ic.MessageText("TEXTSTRING_TELEFON") + " " + sapkna1.telf1_out) + "<br>")
        End If


        htmlb.Append("</td>" &
                     "<td  style='width:300px; vertical-align:top;  padding:10px; '>")


        ' All six totals stay zero when no entry matches, so both charts then plot zeros.
        Dim this_year As Decimal = 0
        Dim this_year_m1 As Decimal = 0
        Dim this_year_m2 As Decimal = 0
        Dim this_year_prod As Decimal = 0
        Dim this_year_m1_prod As Decimal = 0
        Dim this_year_m2_prod As Decimal = 0


        ' The first matching customer wins. Its own revenue_12/24/36 fill the customer totals, and
        ' the product totals are summed over every entry in its prodrev.
        For Each cust As mycustomer In mycustomers_performance
            If cust.kunnr = customernumber Then
                this_year = cust.revenue_12
                this_year_m1 = cust.revenue_24
                this_year_m2 = cust.revenue_36
                For Each prod As prodrevenue In cust.prodrev
                    this_year_prod += prod.revenue_12
                    this_year_m1_prod += prod.revenue_24
                    this_year_m2_prod += prod.revenue_36
                Next
                Exit For
            End If
        Next

        ' Each label spans a 12-month window that ends with the previous month. If today is in
        ' March of year Y, previous_month is February of Y, so date_year runs 03/(Y-1) until 02/Y,
        ' and date_year_m1 and date_year_m2 shift that window back by one and two years. The three
        ' parts of a label are joined by line breaks.
        Dim until = ic.MessageText("TEXTSTRING_DIAGRAM_BIS")
        Dim previous_month As Date = System.DateTime.Today.AddMonths(-1)
        Dim date_year_m2 As String = previous_month.AddMonths(-(12 * 3 - 1)).ToString("MM/yyyy") & vbCrLf & until & vbCrLf & previous_month.AddYears(-2).ToString("MM/yyyy")
        Dim date_year_m1 As String = previous_month.AddMonths(-(12 * 2 - 1)).ToString("MM/yyyy") & vbCrLf & until & vbCrLf & previous_month.AddYears(-1).ToString("MM/yyyy")
        Dim date_year As String = previous_month.AddMonths(-(12 - 1)).ToString("MM/yyyy") & vbCrLf & until & vbCrLf & previous_month.ToString("MM/yyyy")


        Dim revenues() As Double = {this_year_m2, this_year_m1, this_year}
        Dim revenues_prod() As Double = {this_year_m2_prod, this_year_m1_prod, this_year_prod}
        Dim years() As String = {date_year_m2, date_year_m1, date_year}
        Dim tickdisplay As Boolean = True


        ' The middle column always plots the summed product totals.
        htmlb.Append(DiagramMycustomersSales(revenues_prod, years, ic.MessageText("TEXTSTRING_DIAGRAM_UMSATZ"), tickdisplay, True))

        htmlb.Append("</td>" &
                     "<td  style='width:300px; vertical-align:top;  padding:10px;'>")

        ' "*" means no product type is chosen, and then the right column stays empty. Otherwise
        ' the heading uses the textfield of the first dropdown entry whose keyfield matches, and
        ' falls back to the raw key when none does.
        If myperformance_producttype <> "*" Then
            Dim typ_text = myperformance_producttype
            For Each mydropdownitem As dropdownitem In all_producttypes
                If mydropdownitem.keyfield = myperformance_producttype Then
                    typ_text = mydropdownitem.textfield
                    Exit For
                End If
            Next

            ' This chart plots the customer-level totals, not the product sums.
            htmlb.Append(DiagramMycustomersSales(revenues, years, ic.MessageText("TEXTSTRING_DIAGRAM_UMSATZ") & vbCrLf & typ_text, tickdisplay, True))

        End If

        htmlb.Append("</td></tr></table></div>")


        mycustomer_performance_details = htmlb.ToString

        mycustomer_performance_details_changelevel = mycustomer_performance_details_changelevel + 1

    End Sub


    ''' <summary>
    ''' Builds a narrower panel with the address beside CustomerRevenueMiniDiagram. Unlike
    ''' RequestMycustomersPerformanceDetails, it passes mykunnr to the read as given, without
    ''' PadZero.
    ''' </summary>
    Function customer_minidetails_performance_html(ByVal mykunnr As String) As String

        Dim htmlb As New Text.StringBuilder

        ' This loads the record whose fields are read below.
        sapkna1.read_sapdata_immediate(mykunnr)

        htmlb.Append("<div style='margin:6px;font-size:13px;width:550px;  background-color:#f0f0f0; -moz-border-radius:6px; -webkit-border-radius:6px; border-radius:6px;'>")
        htmlb.Append("<table style='width:100%;' >" &
                     "<tr>" &
                     "<td style='width:300px; vertical-align:top;  padding:10px; '>")

        htmlb.Append(HttpUtility.HtmlEncode(sapkna1.name1) + "<br>")
        htmlb.Append(HttpUtility.HtmlEncode(sapkna1.name2) + "<br><br>")
        htmlb.Append(HttpUtility.HtmlEncode(sapkna1.stras) + "<br>")
        htmlb.Append(HttpUtility.HtmlEncode(sapkna1.pstlz) + "&nbsp;" & HttpUtility.HtmlEncode(sapkna1.ort01) + "<br>")
        htmlb.Append(HttpUtility.HtmlEncode(CType(sapkna1.Slot.land1.Link, t005).landx) + "<br><br>")
        htmlb.Append(HttpUtility.HtmlEncode(ic.MessageText("TEXTSTRING_TELEFON") + " " + sapkna1.telf1_out) + "<br>")

        htmlb.Append("</td>" &
             "<td style='vertical-align:top;  text-align:right; padding:10px; '>")

        htmlb.Append(CustomerRevenueMiniDiagram(mykunnr, True))


        htmlb.Append("</td>" &
             "</tr>" &
             "</table>" &
             "</div>")

        Return htmlb.ToString

    End Function


    ''' <summary>
    ''' Each build_ sub fills one field from the addon string whose key equals the text after
    ''' "build_".
    ''' </summary>
    Sub build_customerdetailaddon1()
        customerdetailaddon1 = RequestAddonString("CustomerDetailAddon1")


    End Sub

    Sub build_ContactAddon1()
        contactaddon1 = RequestAddonString("ContactAddon1")
    End Sub

    Sub build_customervisitPrintAddon1()
        customervisitprintaddon1 = RequestAddonString("CustomervisitPrintAddon1")
    End Sub
    Sub build_customervisitPrintAddon2()
        customervisitprintaddon2 = RequestAddonString("CustomervisitPrintAddon2")
    End Sub

    Sub build_ContactAddon2()
        contactaddon2 = RequestAddonString("ContactAddon2")
    End Sub

    Sub build_ComplaintAddon1()
        complaintaddon1 = RequestAddonString("ComplaintAddon1")
    End Sub

    Sub build_NotificationAddon1()
        notificationaddon1 = RequestAddonString("NotificationAddon1")
    End Sub

    Sub build_VisitAddon1()
        visitaddon1 = RequestAddonString("VisitAddon1")
    End Sub

    Sub build_VisitAddon2()
        visitaddon2 = RequestAddonString("VisitAddon2")
    End Sub

    Sub build_MaterialsInfoAddon1()
        materialsinfoaddon1 = RequestAddonString("MaterialsInfoAddon1")
    End Sub

    Sub build_MaterialsInfoAddon2()
        materialsinfoaddon2 = RequestAddonString("MaterialsInfoAddon2")
    End Sub

    Sub build_MaterialsInfoButtons1()
        materialsinfobuttons1 = RequestAddonString("MaterialsInfoButtons1")
    End Sub

    Sub build_MaterialsInfoButtons2()
        materialsinfobuttons2 = RequestAddonString("MaterialsInfoButtons2")
    End Sub

    Sub build_AccountAddon1()
        accountaddon1 = RequestAddonString("AccountAddon1")
    End Sub

    Sub build_AccountAddon2()
        accountaddon2 = RequestAddonString("AccountAddon2")
    End Sub

    Sub build_AccountButtons1()
        accountbuttons1 = RequestAddonString("AccountButtons1")
    End Sub

    Sub build_AccountButtons2()
        accountbuttons2 = RequestAddonString("AccountButtons2")
    End Sub

    ''' <summary>
    ''' addoncontrol is copied straight from the user object rather than looked up by key.
    ''' </summary>
    Sub build_addoncontrol()
        addoncontrol = myuser.addoncontrol
    End Sub

    ''' <summary>
    ''' From here on the fields are filled by RequestAddonButtons, including the CustomerAddon keys.
    ''' </summary>
    Sub build_MyCustomersButtons1()
        mycustomersbuttons1 = RequestAddonButtons("MyCustomersButtons1")
    End Sub

    Sub build_MyCustomersButtons2()
        mycustomersbuttons2 = RequestAddonButtons("MyCustomersButtons2")
    End Sub

    Sub build_CustomerInfoButtons1()
        customerinfobuttons1 = RequestAddonButtons("CustomerInfoButtons1")
    End Sub

    Sub build_CustomerInfoButtons2()
        customerinfobuttons2 = RequestAddonButtons("CustomerInfoButtons2")
    End Sub

    Sub build_CustomerInfoButtons3()
        customerinfobuttons3 = RequestAddonButtons("CustomerInfoButtons3")
    End Sub

    Sub build_CustomerAddon1()
        customeraddon1 = RequestAddonButtons("CustomerAddon1")
    End Sub

    Sub build_CustomerAddon2()
        customeraddon2 = RequestAddonButtons("CustomerAddon2")
    End Sub

    Sub build_CustomerAddon3()
        customeraddon3 = RequestAddonButtons("CustomerAddon3")
    End Sub

    Sub build_CustomerAddon4()
        customeraddon4 = RequestAddonButtons("CustomerAddon4")
    End Sub

    Sub build_CustomerAddon5()
        customeraddon5 = RequestAddonButtons("CustomerAddon5")
    End Sub

    Sub build_ContactButtons1()
        contactbuttons1 = RequestAddonButtons("ContactButtons1")
    End Sub

    Sub build_ContactButtons2()
        contactbuttons2 = RequestAddonButtons("ContactButtons2")
    End Sub

    Sub build_ComplaintButtons1()
        complaintbuttons1 = RequestAddonButtons("ComplaintButtons1")
    End Sub

    Sub build_NotificationButtons1()
        notificationbuttons1 = RequestAddonButtons("NotificationButtons1")
    End Sub

    Sub build_VisitButtons1()
        visitbuttons1 = RequestAddonButtons("VisitButtons1")
    End Sub

    Sub build_CustomerDetailButtons1()
        customerdetailbuttons1 = RequestAddonButtons("CustomerDetailButtons1")
    End Sub


    Sub build_AdministrationButtons1()
        administrationbuttons1 = RequestAddonButtons("AdministrationButtons1")
    End Sub



    ''' <summary>
    ''' The session is created only when sapgui is Nothing, and later calls return the cached one. A
    ''' failed Logon is only reported through ErrorMessage; the object stays in sapgui and is
    ''' returned, so later calls do not log on again until QuitSapgui clears it.
    ''' </summary>
    Shared Function saplogon() As sapguisession
        If sapgui Is Nothing Then
            sapgui = New sapguisession(sapconnect, sapconnectclient, sapconnectuser, sapconnectpassword, Any.UserSession.Language)
            ' Trace output goes to the logs folder under the session root path, switched on by
            ' trace_scripting.
            sapgui.TraceFolder = Any.UserSession.RootPath + "\logs"
            sapgui.TraceActive = mys10cis.myuser.mycisconfig.trace_scripting
            Dim Errormessage = ""
            If Not sapgui.Logon(Errormessage, False, "") Then
                mys10cis.ic.ErrorMessage("", Errormessage)

            End If

        End If
        Return sapgui
    End Function


    ''' <summary>
    ''' Returns the result of Quit, or True when no session exists. Clearing the field makes the
    ''' next saplogon create a new session.
    ''' </summary>
    Shared Function QuitSapgui() As Boolean
        Dim Result As Boolean = True
        If sapgui IsNot Nothing Then
            Result = sapgui.Quit
            sapgui = Nothing
        End If

        Return Result
    End Function


    ''' <summary>
    ''' Each character from GetInvalidPathChars is removed rather than replaced, so the result can
    ''' be shorter than the input.
    ''' </summary>
    Shared Function CleanPath(ByVal aFilename As String) As String
        Dim RetVal As String = aFilename

        For Each c As Char In System.IO.Path.GetInvalidPathChars
            RetVal = RetVal.Replace(c, String.Empty)
        Next

        Return RetVal
    End Function


    ''' <summary>
    ''' Numeric input loses its leading zeros and is padded back to n: "123" with n = 10 gives
    ''' "0000000123", and "0" gives ten zeros. Longer input is not cut. Non-numeric input is only
    ''' uppercased, so "ab12" gives "AB12".
    ''' </summary>
    Shared Function PadZero(ByVal s As String, ByVal n As Integer) As String

        ' enhance PadLeft function
        If s = "" Then Return s
        If IsNumeric(s) Then
            Return s.TrimStart("0").PadLeft(n, "0")
        Else
            Return s.ToUpper
        End If
    End Function

    ''' <summary>
    ''' The width comes from matnrzeropad_default: with 18, "123" becomes fifteen zeros followed by
    ''' 123. A width of zero or less, or non-numeric input, returns s unchanged, without the
    ''' uppercasing that PadZero applies.
    ''' </summary>
    Shared Function PadMatnr(ByVal s As String) As String

        ' enhance PadLeft function
        If s = "" Then Return s
        If IsNumeric(s) Then
            Dim z = CType(mys10cis.myuser.mycisconfig.matnrzeropad_default, Integer)
            If z > 0 Then
                Return s.TrimStart("0").PadLeft(z, "0")
            End If
        End If
        Return s


    End Function


    Shared Function is_rtl(ByVal language As String) As Boolean


        ' The match is case-insensitive, and every code not listed returns False.
        Select Case language.ToLower()

            Case "dr" ' farsi in sap 4.6c
                Return True
            Case "iw" ' hebraeisch in sap 4.6c
                Return True
            Case "he" ' hebraeisch in sap 4.7
                Return True


        End Select

        Return False

    End Function

    ''' <summary>
    ''' One-character codes are returned uppercased without any lookup. Longer codes are looked up
    ''' through t002 by LAISO and return its spras, or "" with an error message when none is found.
    ''' </summary>
    Shared Function saplanguage(ByVal lang2 As String) As String

        ' extern format to sap format translation
        lang2 = lang2.Trim


        If lang2.Length = 0 Then
            Any.UserSession.ic.ErrorMessage("", "Internal error: empty language code specified for saplanguage()")
        End If

        If lang2.Length = 1 Then
            Return lang2.ToUpper()
        Else


            ' These Static locals persist across all calls and hold only the last successful
            ' lookup; failures leave them unchanged. The comparison is case-sensitive on the
            ' trimmed input, so "en" and "EN" each trigger their own lookup.
            Static lastlang2 As String = ""
            Static lastsaplang As String = ""

            If lang2 = lastlang2 Then Return lastsaplang

            Dim mybo As New t002
            ' Single quotes are doubled so the code stays inside the quoted literal of the
            ' condition text.
            If mybo.ic.RfcDatabaseSelect("LAISO = '" & lang2.ToUpper.Replace("'", "''") & "'", False, "") Then
                lastlang2 = lang2
                lastsaplang = mybo.spras
                Return lastsaplang
            Else
                Any.UserSession.ic.ErrorMessage("", "Internal error: language code not found in saplanguage(), " & lang2)
                Return ""
            End If


        End If

    End Function


    Shared Function DateOutput(ByVal d As Date) As String
        Dim Dateformat = Any.UserSession.Dateformat
        ' Single format letters are widened: "d.m.y" becomes "dd.m.y", then "dd.m.yyyy", then
        ' "dd.MM.yyyy". Invariant info keeps the separators literal.
        Dateformat = Dateformat.Replace("d", "dd").Replace("y", "yyyy").Replace("m", "MM")
        Return d.ToString(Dateformat, System.Globalization.DateTimeFormatInfo.InvariantInfo)
    End Function

    ''' <summary>
    ''' Appends one fixed-width row of 8 + 1 + 1 + 2 + 45 + 45 = 102 characters to the first slot of
    ''' a new entry in f. The sign is P without high and S with it. An empty eqbt becomes EQ, which
    ''' clears high, for a single value or when low equals high, and becomes BT otherwise; a given
    ''' eqbt is kept.
    ''' </summary>
    Public Sub add_report_selection(ByVal f As Folder, ByVal selname As String, ByVal low As String, Optional ByVal high As String = "", Optional ByVal inclexcl As String = "I", Optional ByVal eqbt As String = "")
        Dim sign As String

        If high = "" Then
            sign = "P"
        Else
            sign = "S"
        End If

        If eqbt = "" Then
            If sign = "P" OrElse low = high Then
                eqbt = "EQ"
                high = ""
            Else
                eqbt = "BT"
            End If
        End If

        ' Each part is padded and then cut to its width, so longer values are truncated. For
        ' example, "KUNNR" becomes "KUNNR" plus three spaces.
        selname = selname.PadRight(8).Substring(0, 8)
        inclexcl = inclexcl.PadRight(1).Substring(0, 1)
        eqbt = eqbt.PadRight(2).Substring(0, 2)
        low = low.PadRight(45).Substring(0, 45)
        high = high.PadRight(45).Substring(0, 45)
        f.AddNew.ic.SlotByIndex(1).StringValue = selname & sign & inclexcl & eqbt & low & high
    End Sub

    Public Sub load_companydata()

        ' ReadAllLines raises an exception when this file is missing.
        Dim company_file = ic.Session.RootPath & "/config/company.ini"

        For Each myline In System.IO.File.ReadAllLines(company_file)
            ' The value is everything after the first space. A line without a space yields the
            ' whole line, because IndexOf returns -1 and the substring starts at 0.
            Dim myvalue = myline.Substring(myline.IndexOf(" ") + 1)
            With mycompany


                ' Keys are matched by case-insensitive prefix, and a later matching line
                ' overwrites an earlier value.
                If myline.ToLower.StartsWith("firmenname") Then .firmenname = myvalue
                If myline.ToLower.StartsWith("strasse") Then .strasse = myvalue
                If myline.ToLower.StartsWith("postleitzahl") Then .postleitzahl = myvalue
                If myline.ToLower.StartsWith("ort") Then .ort = myvalue
                If myline.ToLower.StartsWith("land") Then .land = myvalue
                If myline.ToLower.StartsWith("telefon1") Then .telefon1 = myvalue
                If myline.ToLower.StartsWith("fax1") Then .fax1 = myvalue
                If myline.ToLower.StartsWith("internet") Then .internet = myvalue

            End With
        Next


    End Sub




    ''' <summary>
    ''' Returns s prefixed with ", " so optional parts can be chained, and "" for empty s.
    ''' </summary>
    Public Function add_string_cond(ByVal s As String) As String
        If s <> "" Then
            Return ", " & s
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Returns pre, s and a line break, or nothing at all when s is empty.
    ''' </summary>
    Public Function add_with_newline_cond(ByVal s As String, Optional ByVal pre As String = "") As String
        If s <> "" Then
            Return pre & s & vbCrLf
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Builds plain multi-line text that is not HTML-encoded: street, postcode and city, country,
    ''' phone and fax.
    ''' </summary>
    Public Function build_customer_adress_details() As String

        Dim res = ""
        res = res & sapkna1.stras & vbCrLf
        res = res & sapkna1.pstlz & ", " & sapkna1.ort01 & vbCrLf
        ' A failing country lookup is swallowed, so only that line is left out.
        Try
            res = res & CType(sapkna1.Slot.land1.Link, t005).landx & vbCrLf
        Catch ex As Exception

        End Try

        res = res & ic.MessageText("TEXTSTRING_TELEFON") & " " & sapkna1.telf1_out & vbCrLf
        res = res & "Fax " & sapkna1.telfx_out & vbCrLf

        Return res

    End Function

    ''' <summary>
    ''' Builds a single comma-separated line. When the country lookup fails, the text ends with ", "
    ''' instead of the country and a line break.
    ''' </summary>
    Public Function build_customer_adress_head() As String


        Dim res = ""
        res = res & sapkna1.stras & ", "
        res = res & sapkna1.pstlz & " " & sapkna1.ort01 & ", "

        Try
            res = res & CType(sapkna1.Slot.land1.Link, t005).landx & vbCrLf
        Catch ex As Exception

        End Try

        Return res

    End Function


    ''' <summary>
    ''' All spaces are removed first, and empty input gives 0. NumberStyles.Any accepts group
    ''' separators and signs: with "," as separator, "1.234,5" gives 1234.5, and otherwise "1,234.5"
    ''' does. Text that cannot be parsed makes Decimal.Parse raise an exception.
    ''' </summary>
    Shared Function decparse(ByVal s As String) As Decimal
        ' international decimal number deserialisation
        s = s.Trim.Replace(" ", "")
        If s = "" Then Return 0
        If Any.UserSession.Decimalseparator = "," Then
            Return Decimal.Parse(s, System.Globalization.NumberStyles.Any, New System.Globalization.CultureInfo("de-DE"))
        Else
            Return Decimal.Parse(s, System.Globalization.NumberStyles.Any, New System.Globalization.CultureInfo("en-US"))
        End If
    End Function

    Shared Function decformat(ByVal d As Decimal, Optional ByVal myformat As String = "") As String
        ' international decimal number serialisation
        If myformat = "" Then
            ' Uses the smallest number of decimals, at least 2, that keeps d unchanged: 1.5 uses
            ' N2, and 1.2345 uses N4. The N format adds group separators, so 1234.5 under ","
            ' prints "1.234,50".
            Dim digits = 2
            While Math.Round(d, digits) <> d
                digits = digits + 1
            End While
            myformat = "N" & digits.ToString
        End If

        If Any.UserSession.Decimalseparator = "," Then
            Return d.ToString(myformat, New System.Globalization.CultureInfo("de-DE"))
        Else
            Return d.ToString(myformat, New System.Globalization.CultureInfo("en-US"))
        End If
    End Function

    Shared Function decformat_interface(ByVal d As Decimal, Optional ByVal myformat As String = "") As String
        ' international decimal number serialisation
        If myformat = "" Then
            ' Uses the same digit search with the F format and the invariant culture, so there is
            ' no grouping: 1234.5 gives "1234.50".
            Dim digits = 2
            While Math.Round(d, digits) <> d
                digits = digits + 1
            End While
            myformat = "F" & digits.ToString
        End If

        Return d.ToString(myformat, System.Globalization.CultureInfo.InvariantCulture)

    End Function

    ''' <summary>
    ''' Parses in the user's format but prints with en-US grouping, so "1.234,5" under "," becomes
    ''' "1,234.50".
    ''' </summary>
    Shared Function decformat_interface(ByVal s As String, Optional ByVal myformat As String = "") As String
        Dim d = decparse(s)
        If myformat = "" Then
            Dim digits = 2
            While Math.Round(d, digits) <> d
                digits = digits + 1
            End While
            myformat = "N" & digits.ToString
        End If

        Return d.ToString(myformat, New System.Globalization.CultureInfo("en-US"))
    End Function

    Shared Function parseTime(ByVal t As String) As String
        t = t.Trim
        t = t.TrimEnd("h")
        t = t.Trim
        ' Compact forms gain colons: "0930" becomes "09:30:00" and "093015" becomes "09:30:15". A
        ' trailing "h" has already been removed.
        If t.Length = 4 AndAlso Not t.Contains(":") Then
            t = t.Substring(0, 2) & ":" & t.Substring(2, 2) & ":00"
        End If
        If t.Length = 6 AndAlso Not t.Contains(":") Then
            t = t.Substring(0, 2) & ":" & t.Substring(2, 2) & ":" & t.Substring(4, 2)
        End If
        If t = "" Then Return "00:00:00"
        ' Appending ":0:0" guarantees at least three parts, and any extra parts are ignored, so
        ' "9:5" gives 09:05:00. A non-numeric part makes CInt raise an exception.
        Dim tt = (t & ":0:0").Split(":")
        Dim h = CInt(tt(0))
        Dim mi = CInt(tt(1))
        Dim se = CInt(tt(2))
        If h < 0 Then h = 0
        ' Hours above 23 become 24:00:00 and minutes above 59 become 60 with zero seconds; only
        ' seconds are capped at 59.
        If h > 23 Then
            h = 24
            mi = 0
            se = 0
        End If
        If mi < 0 Then mi = 0
        If mi > 59 Then
            mi = 60
            se = 0
        End If
        If se < 0 Then se = 0
        If se > 59 Then se = 59
        Return h.ToString("00") & ":" & mi.ToString("00") & ":" & se.ToString("00")
    End Function

    Shared Function parseDate(ByVal d As String) As Date
        ' international format de-CH de-DE
        d = d.Trim.TrimStart("0")
        ' Stripping leading zeros makes an all-zero value empty, which returns Date.MinValue. A
        ' day written with a leading zero loses it and is then matched by the single-digit d.
        ' formats. Any input that matches none of the formats also returns MinValue.
        If d = "" Then Return Date.MinValue
        Dim formats() As String = {"yyyyMMdd", "yyyy-MM-dd", "yyyy-MM-d", "yyyy-M-dd", "yyyy-M-d", _
                                   "dd.MM.yyyy", "d.MM.yyyy", "dd.M.yyyy", "d.M.yyyy", _
                                   "MM/dd/yyyy", "M/d/yyyy", "MM/d/yyyy", "M/dd/yyyy"}
        Dim dt As DateTime

        Try
            dt = System.DateTime.ParseExact(d, formats, System.Globalization.DateTimeFormatInfo.InvariantInfo, System.Globalization.DateTimeStyles.AllowWhiteSpaces)
        Catch ex As Exception
            Return Date.MinValue
        End Try
        Return dt

    End Function

    Shared Function dateSetTime(ByVal d As Date, ByVal time As String) As Date
        Dim newtime = parseTime(time)
        Dim t = newtime.Split(":")
        ' The parts are added to the day, so hour 24 and minute 60 that parseTime gives roll over
        ' into the next day or hour.
        Return New Date(d.Year, d.Month, d.Day).AddHours(t(0)).AddMinutes(t(1)).AddSeconds(t(2))
    End Function

    Shared Function parseDateTime(ByVal d As String) As Date
        d = d.Trim
        Dim p = d.IndexOf(" ")
        ' Without a space only the date is parsed, so the time is midnight.
        If p = -1 Then Return parseDate(d)
        Dim date_d = parseDate(d.Substring(0, p))
        Dim time_d = parseTime(d.Substring(p + 1))
        Dim t = time_d.Split(":")
        ' An unparsable date part arrives as Date.MinValue and still takes the time, which rolls
        ' over as in dateSetTime.
        Return New Date(date_d.Year, date_d.Month, date_d.Day).AddHours(t(0)).AddMinutes(t(1)).AddSeconds(t(2))
    End Function


    ''' <summary>
    ''' Instance method that uses ic.Session.Dateformat, while DateOutput uses Any.UserSession. All
    ''' zeros, empty or unmatched input gives "". Leading zeros are not stripped here, and
    ''' DateTimeStyles.None rejects inner whitespace.
    ''' </summary>
    Function formatDate(ByVal d As String) As String
        ' international format de-CH de-DE
        d = d.Trim()
        If d = "00000000" Or d = "" Then Return ""
        Dim formats() As String = {"yyyyMMdd", "yyyy-M-d", "yyyy-MM-d", "yyyy-M-dd", "yyyy-MM-dd", _
                                   "d.M.yyyy", "d.MM.yyyy", "dd.M.yyyy", "dd.MM.yyyy", _
                                   "M/d/yyyy", "MM/d/yyyy", "M/dd/yyyy", "MM/dd/yyyy"}
        Dim dt As DateTime
        Try
            dt = System.DateTime.ParseExact(d, formats, System.Globalization.DateTimeFormatInfo.InvariantInfo, System.Globalization.DateTimeStyles.None)
        Catch ex As Exception
            Return ""
        End Try
        Dim Dateformat = ic.Session.Dateformat
        Dateformat = Dateformat.Replace("d", "dd").Replace("y", "yyyy").Replace("m", "MM")
        Return dt.ToString(Dateformat, System.Globalization.DateTimeFormatInfo.InvariantInfo)

    End Function


End Class
