Imports NormeLor
Imports System.Text.RegularExpressions
Imports System.Net
Imports System.Net.Mail
Imports System.Globalization
Imports System.Text

Partial Public Class veltemex
    Inherits S10_veltemex

    ''' <summary>
    ''' True for any date at or after the start of 1900, so DateTime.MinValue and similar
    ''' placeholder dates count as invalid.
    ''' </summary>
    Public Shared Function isValidDate(d As DateTime) As Boolean
        If d >= New DateTime(1900, 1, 1) Then Return True
        Return False
    End Function

    Public Shared Function formatDateSAP(d As DateTime) As String
        Dim minDate As New DateTime(1900, 1, 1)
        ' In VB, d = Nothing compares against DateTime.MinValue, which the 1900 cutoff already
        ' covers; both give the all-zero eight-digit empty date.
        If d = Nothing OrElse d < minDate Then
            Return "00000000"
        End If
        Return d.ToString("yyyyMMdd")
    End Function

    Public Shared Function FormatMaterialnumber(matnr As String) As String
        ' Numeric material numbers lose their leading zero padding, so 000000000000012345 becomes
        ' 12345; alphanumeric numbers are returned unchanged.
        If IsNumeric(matnr) Then Return matnr.TrimStart("0"c)
        Return matnr
    End Function

    ''' <summary>
    ''' Removes commas and dots before testing, so amounts such as 1.234,50 or 1,234.50 both count
    ''' as numeric.
    ''' </summary>
    Private Function MyIsNumeric(s As String) As Boolean
        Return IsNumeric(s.Trim().Replace(",", "").Replace(".", ""))
    End Function

    Public Function MonthName(k As Integer) As String
        ' Reads a message text keyed by the month number padded to two digits, e.g. k = 3 reads
        ' MONAT03.
        Return ic.MessageText("MONAT" & k.ToString("00"))
    End Function
    Public Function GetMonthName(d As DateTime, ci As CultureInfo) As String
        ' Unlike MonthName, this takes the name from the given culture instead of from message
        ' texts.
        Return ci.DateTimeFormat.GetMonthName(d.Month)
    End Function

    Public Function DayName(d As DateTime) As String
        ' DayOfWeek formatted with "d" gives its numeric value, from Sunday 0 to Saturday 6, so a
        ' Monday reads DAYNAME1.
        Return ic.MessageText("DAYNAME" & d.DayOfWeek.ToString("d"))
    End Function

    Public Shared Function longdateformat(d As DateTime, Optional language As String = "") As String
        ' Without a language argument the session language is used. The lowercased code must be a
        ' culture name CultureInfo accepts, and "D" gives that culture's long date pattern.
        If language = "" Then language = UserSession.Language
        Dim ci As CultureInfo = New CultureInfo(language.ToLower)
        Return d.ToString("D", ci)
    End Function

    Public Shared Function MakeNiceSize(size As Double, Optional run As Integer = 0) As String
        ' Each recursion divides by 1024 and raises run, which picks the entry from suffix; e.g.
        ' 1536 becomes 1.5 with run 1. Math.Round rounds half to even here, so 1.5 shows as 2 and
        ' 2.5 also as 2.
        If size >= 1024 Then Return MakeNiceSize(size / 1024, run + 1)
        Return Math.Round(size, 0).ToString() & " " & suffix(run)
    End Function

    Private Sub parse3num(s As String, ByRef text As String, ByRef numvalue As String, ByRef currency As String)
        text = s
        numvalue = ""
        currency = ""

        ' Empty entries are removed, so runs of spaces never produce empty words.
        Dim separator As String() = New String() {" "}
        Dim words As String() = s.Split(separator, StringSplitOptions.RemoveEmptyEntries)
        Dim counter = System.Linq.Enumerable.Count(words)

        ' With fewer than two words nothing can be separated, so text keeps the whole input and
        ' the other two outputs stay empty.
        If counter < 2 Then Return

        ' With two words, a numeric second word gives text plus value ("Price 12,50") and a
        ' numeric first word gives value plus currency ("12,50 EUR"). Two non-numeric words fall
        ' through to the checks below, which also fail.
        If counter = 2 Then
            If MyIsNumeric(words(1)) Then
                text = words(0)
                numvalue = words(1)
                currency = ""
                Return
            End If
            If MyIsNumeric(words(0)) Then
                text = ""
                numvalue = words(0)
                currency = words(1)
                Return
            End If
        End If

        ' When the last word is numeric, all words before it become the text, joined by single
        ' spaces.
        If MyIsNumeric(words(counter - 1)) Then
            text = ""
            For i As Integer = 0 To counter - 2
                If text <> "" Then text &= " "
                text &= words(i)
            Next
            numvalue = words(counter - 1)
            currency = ""
            Return
        End If

        ' Otherwise a numeric second-to-last word is the value and the last word the currency:
        ' "Total net 100 EUR" gives text "Total net", value 100 and currency EUR. If neither check
        ' matches, text stays the original string.
        If MyIsNumeric(words(counter - 2)) Then
            text = ""
            For i As Integer = 0 To counter - 3
                If text <> "" Then text &= " "
                text &= words(i)
            Next
            numvalue = words(counter - 2)
            currency = words(counter - 1)
            Return
        End If
    End Sub

    ''' <summary>
    ''' Forces the value to exactly n characters, then blanks it if its trimmed form starts with a
    ''' colon.
    ''' </summary>
    Private Sub FormatTime(ByRef s As String, n As Integer)
        SetMaxLength(s, n)
        If s.Trim.StartsWith(":") Then s = ""
    End Sub

    Public Shared Sub SetMaxLength(ByRef s As String, n As Integer)
        ' Pads with spaces and then cuts, so the result is always n characters long: "abc" with n
        ' = 5 gives "abc  ", and "abcdef" with n = 3 gives "abc".
        s = s.PadRight(n).Substring(0, n)
    End Sub

    Public Sub reset_hidden_folders()
    End Sub

    ''' <summary>
    ''' Guards the three Static cache variables of getMeasureUnit, which all callers share across
    ''' threads.
    ''' </summary>
    Private Shared ReadOnly measureUnitLock As New Object

    Public Shared Function getMeasureUnit(meins As String, Optional langu As String = "") As String
        ' caching
        Static cached_langu As String = ""
        Static cached_meins As String = ""
        Static cached_mseh3 As String = ""
        ' An implicit language is keyed as "*" plus the session's numeric SAP language, which
        ' keeps it apart from explicit language codes.
        Dim key_langu As String = If(langu = "", "*" & UserSession.SAPLanguageInt.ToString(), langu)
        SyncLock measureUnitLock
            ' The lock is released before the database read, so concurrent misses may each read.
            ' The last one to store its result wins.
            If cached_langu = key_langu AndAlso cached_meins = meins Then Return cached_mseh3
        End SyncLock

        Dim t As New t006a
        If langu = "" Then
            t.spras = UserSession.SAPLanguageInt
        Else
            t.spras = saplanguage(langu)
        End If

        ' The lookup uses the uppercased unit, but the cache compares meins as given, so the same
        ' unit in other casing misses the cache.
        t.msehi = meins.ToUpper

        Dim result As String
        If t.ic.DatabaseRead(True) Then
            result = t.mseh3
        Else
            ' When no row is found, the input unit itself is the result, in its original casing.
            result = meins
        End If
        SyncLock measureUnitLock
            cached_langu = key_langu
            cached_meins = meins
            cached_mseh3 = result
        End SyncLock
        Return result
    End Function

    Public Function material_convert_quantity(matnr As String, quantity As Decimal, unit1 As String, unit2 As String, Optional ByRef errmsg As String = Nothing) As Decimal
        If errmsg IsNot Nothing Then errmsg = ""
        ' Equal units or a zero quantity need no conversion, so the RFC is skipped.
        If unit1 = unit2 OrElse quantity = 0 Then Return quantity

        rfc_input.Clear()
        rfc_output.Clear()
        Dim q1 = quantity
        Dim factor = 1D

        ' Scales the quantity to a whole number, because it is sent as an integer string: 2.5
        ' becomes 25 with factor 10, and 1.25 becomes 125 with factor 100.
        While Math.Truncate(q1) <> q1
            q1 *= 10
            factor *= 10
        End While
        ' Parameters go in this order: padded material number, source unit, scaled quantity,
        ' target unit. Both units are uppercased.
        DirectCast(rfc_input.AddNew(), simplestring).content = PadMatnr(matnr)
        DirectCast(rfc_input.AddNew(), simplestring).content = unit1.ToUpper
        DirectCast(rfc_input.AddNew(), simplestring).content = Decimal.Truncate(q1).ToString(CultureInfo.InvariantCulture)
        DirectCast(rfc_input.AddNew(), simplestring).content = unit2.ToUpper

        ic.RfcRequest("CIS.MATERIAL_CONVERT_QUANTITY", "S", rfc_input, rfc_output, False, "")
        Dim ok As Boolean = False
        Dim i = 0
        ' Output row 0 holds the status in its first tab-separated field. Row 1 holds the
        ' converted value, or the error text when the status is not OK.
        For Each s1 As simplestring In rfc_output
            Dim s() = s1.content.Split(Chr(9))
            If i = 0 Then If CStr(s(0)).Trim = "OK" Then ok = True Else ok = False
            If i = 1 Then
                ' On failure q1 keeps the scaled input, so the division below returns the original
                ' quantity. errmsg is filled only when the caller passed a non-Nothing string.
                If ok Then q1 = decparse(s(0)) Else If errmsg IsNot Nothing Then errmsg = CStr(s(0)).Trim
            End If
            i += 1
        Next
        rfc_input.Clear()
        rfc_output.Clear()
        ' The converted value is for the scaled quantity, so dividing restores the scale: if 2.5
        ' KG is sent as 25 and returns 25000 G, the result is 2500.
        Return q1 / factor

    End Function

    ' Calendar week to date conversion
    Public Shared Function CalendarWeek(nWeek As Integer, nYear As Integer) As DateTime
        ' The 4th of January always lies in week 1, so week 1's Monday is found from it.
        Dim returnDate As DateTime = New DateTime(nYear, 1, 4)
        ' Maps DayOfWeek (Sunday 0) onto Monday 1 through Sunday 7. A Thursday (4) gives (4+6) mod
        ' 7 + 1 = 4, so the date steps back three days to Monday, then forward nWeek-1 whole
        ' weeks.
        Dim nDayOfWeek As Integer = ((returnDate.DayOfWeek + 6) Mod 7) + 1
        Return returnDate.AddDays(1 - nDayOfWeek).AddDays((nWeek - 1) * 7)
    End Function

    Public Shared Sub DateToWeek(dDate As Date, ByRef year As Integer, ByRef week As Integer)
        Dim week_monday As Date = CalendarWeek(1, dDate.Year)
        Dim next_week_monday As Date = CalendarWeek(1, dDate.Year + 1)
        ' Dates on or after next year's week-1 Monday belong to that year's week 1, so the method
        ' recurses with the 1st of January of the next year.
        If dDate >= next_week_monday Then
            DateToWeek(New DateTime(dDate.Year + 1, 1, 1), year, week) : Return
        End If

        ' Dates before this year's week-1 Monday belong to the previous year's last week, so the
        ' method recurses with the 31st of December of that year.
        If dDate < week_monday Then
            DateToWeek(New DateTime(dDate.Year - 1, 12, 31), year, week) : Return
        End If
        year = dDate.Year
        ' Whole days since week-1 Monday are integer-divided by 7, plus one: a date 10 days after
        ' that Monday is week 2.
        week = dDate.Subtract(week_monday).Days \ 7 + 1
    End Sub

    Public Shared Function isSameDay(date1 As Date, date2 As Date) As Boolean
        ' Compares only the calendar date and ignores the time of day.
        Return date1.Year = date2.Year AndAlso date1.Month = date2.Month AndAlso date1.Day = date2.Day
    End Function

    'mobile device
    Public Shared Function IsMobileDevice() As Boolean
        Dim u As String = UserSession.ClientUserAgent.ToLower
        ' A substring match on the lowercased user agent. "mobile" and "touch" also catch agents
        ' that none of the named platforms match.
        Return u.Contains("ipad") Or u.Contains("iphone") Or u.Contains("android") Or u.Contains("blackberry") Or u.Contains("windows phone") Or u.Contains("mobile") Or u.Contains("touch")
    End Function

    Public Sub reset_s10_cache()
        ic.ResetCache()
        ic.InfoMessage("INFO_CACHE_RESET")
    End Sub


    ' build_dropdown, je key wordt maar eenmaal gebruikt, maar er wordt wel een aantal keer gekeken welke key het meest wordt gebruikt
    ' het resultaat wordt ook gesorteerd, t/m een sort van value strings
    Public Shared Function build_dropdown(l As List(Of String), r As List(Of String)) As String
        ' An empty key list, or lists of different length, gives an empty string instead of a
        ' partial dropdown.
        If l.Count = 0 OrElse r.Count <> l.Count Then Return ""
        Dim ht_keys_cnt As New Dictionary(Of String, Integer)
        Dim ht_keys_val As New Dictionary(Of String, String)

        ' The first value seen for a key is kept; later duplicates only raise that key's count.
        For i = 0 To l.Count - 1
            If ht_keys_cnt.ContainsKey(l(i)) Then
                Dim t As Integer
                t = ht_keys_cnt(l(i)) + 1
                ht_keys_cnt(l(i)) = t
                Continue For
            End If
            ht_keys_cnt.Add(l(i), 1)
            ht_keys_val.Add(l(i), r(i))
        Next
        Dim l1 As New List(Of String)
        For Each kvp As KeyValuePair(Of String, String) In ht_keys_val
            ' Each entry is the value, two spaces, the count in parentheses, then "->" and the
            ' key. For l = {A, B, A} and r = {x, y, z}, the entries are "x  (2) ->A" and "y  (1)
            ' ->B".
            l1.Add(kvp.Value & "  (" & ht_keys_cnt(kvp.Key).ToString & ") ->" & kvp.Key)
        Next
        ' Sorting the formatted strings orders the entries by value text first; the sorted entries
        ' are joined with "|".
        l1.Sort()
        Return String.Join("|", l1.ToArray())
    End Function

    'html to text
    Public Shared Function HtmlToPlainText(html As String) As String
        Const tagBreaks As String = "<(br|BR|div|DIV|p|P)(\s[^>]*)?>"
        Const tagDIVBreaks = "<(div|DIV)(\s[^>]*)?><(br|BR)>"
        Const tagWhiteSpace As String = "<[^>]*(>|$)"
        Const stripFormatting As String = "(>|$)(\W|\n|\r)+<"

        Dim _regex_div_break As Regex = New Regex(tagDIVBreaks, RegexOptions.Multiline)
        Dim _regex As Regex = New Regex(tagBreaks, RegexOptions.Multiline)
        Dim _regex_whiteSpace As Regex = New Regex(tagWhiteSpace, RegexOptions.Multiline)
        Dim _regex_stripFormatting As Regex = New Regex(stripFormatting, RegexOptions.Multiline)

        ' Order matters. First, whitespace and non-word characters between tags are collapsed, so
        ' a div directly followed by a br is matched and becomes one line break instead of two.
        ' Next, the remaining br, div and p opening tags become line breaks and all other tags are
        ' removed. Entities are decoded last, so decoded angle brackets are not taken for tags.
        Dim returnValue As String = html
        returnValue = _regex_stripFormatting.Replace(returnValue, "><")
        returnValue = _regex_div_break.Replace(returnValue, vbCrLf)
        returnValue = _regex.Replace(returnValue, vbCrLf)
        returnValue = _regex_whiteSpace.Replace(returnValue, String.Empty)
        returnValue = WebUtility.HtmlDecode(returnValue)
        Return returnValue
    End Function

    ' split line
    Public Function splitlongtext(text As String, Optional maxlength As Integer = 132) As List(Of String)
        Dim l1 As New List(Of String)
        Dim aline() = Regex.Split(text, vbCrLf)

        For Each s As String In aline
            Dim s1 As String = ""
            ' Only CRLF splits lines; a bare line feed left at the start of a line is removed
            ' here.
            s = s.TrimStart(vbLf(0))
            ' The first row of each line gets the prefix "* ", and continuation rows get two
            ' spaces.
            s1 = "* "
            While s.Length > maxlength
                Dim i1 = maxlength
                ' Moves the cut back until the character before it is a space, so words stay
                ' whole. With maxlength 20 and a space at index 14, the row takes 15 characters.
                ' If no space is found above position 10, the cut falls at 10 characters.
                While i1 > 10 And s.Substring(i1 - 1, 1) <> " "
                    i1 -= 1
                End While
                s1 &= s.Substring(0, i1)
                l1.Add(s1)
                s = s.Substring(i1)
                s1 = "  "

            End While
            s1 &= s
            l1.Add(s1)
        Next
        Return l1
    End Function

    Public Function splitlongtext_old(text As String, Optional maxlength As Integer = 132) As List(Of String)
        Dim l1 As New List(Of String)
        Dim aline() = Regex.Split(text, vbCrLf)

        For Each s As String In aline
            Dim s1 As String = ""
            s = s.TrimStart(vbLf(0))
            s1 = "/ "
            While s.Length > maxlength
                Dim i1 = maxlength
                ' Unlike splitlongtext, this steps back only over spaces, so a cut that lands
                ' inside a word stays at maxlength. Rows are prefixed "/ " and then "= ".
                While i1 > 10 And s.Substring(i1 - 1, 1) = " "
                    i1 -= 1
                End While
                s1 &= s.Substring(0, i1)
                l1.Add(s1)
                s = s.Substring(i1)
                s1 = "= "

            End While
            s1 &= s
            l1.Add(s1)
        Next
        Return l1
    End Function

    Public Function read_saptext_as_html(tdobject As String, tdname As String, tdid As String, tdlanguage As String) As String
        ' rfc_input_text and rfc_output_text are shared by the three text methods, and each method
        ' clears them at its start.
        rfc_input_text.Clear()
        rfc_output_text.Clear()
        Dim sb1 As New StringBuilder
        ' Parameters go in the order name, id, object, language, which differs from the order of
        ' this method's arguments.
        DirectCast(rfc_input_text.AddNew(), simplestring).content = tdname
        DirectCast(rfc_input_text.AddNew(), simplestring).content = tdid
        DirectCast(rfc_input_text.AddNew(), simplestring).content = tdobject
        DirectCast(rfc_input_text.AddNew(), simplestring).content = tdlanguage

        ic.RfcRequest("CIS.READ_TEXT_AS_HTML", "S", rfc_input_text, rfc_output_text, False, "READTEXT")
        For Each s1 As simplestring In rfc_output_text
            ' Each output row is trimmed and followed by a non-breaking space, and P tags become
            ' DIVs with a 5px bottom margin.
            s1.content = s1.content.Trim & "&nbsp;"
            sb1.Append(s1.content.Replace("<P>", "<DIV style='margin-bottom:5px;'>").Replace("</P>", "</DIV>"))
        Next

        Return sb1.ToString
    End Function

    Public Function read_saptext_as_ascii(tdobject As String, tdname As String, tdid As String, tdlanguage As String) As String
        rfc_input_text.Clear()
        rfc_output_text.Clear()
        Dim sb1 As New StringBuilder
        DirectCast(rfc_input_text.AddNew(), simplestring).content = tdname
        DirectCast(rfc_input_text.AddNew(), simplestring).content = tdid
        DirectCast(rfc_input_text.AddNew(), simplestring).content = tdobject
        DirectCast(rfc_input_text.AddNew(), simplestring).content = tdlanguage

        ic.RfcRequest("CIS.READ_TEXT_AS_ASCII", "S", rfc_input_text, rfc_output_text, False, "READTEXT")
        For Each s1 As simplestring In rfc_output_text
            ' Rows are concatenated with no separator between them.
            sb1.Append(s1.content)
        Next

        Return sb1.ToString
    End Function

    Public Function save_saptext_as_ascii(tdobject As String, tdname As String, tdid As String, tdlanguage As String, longtext As String) As String
        rfc_input_text.Clear()
        rfc_output_text.Clear()

        Dim ss As simplestring = DirectCast(rfc_input_text.AddNew(), simplestring)
        ss.content = tdname
        ss = DirectCast(rfc_input_text.AddNew(), simplestring)
        ss.content = tdid
        ss = DirectCast(rfc_input_text.AddNew(), simplestring)
        ss.content = tdobject
        ss = DirectCast(rfc_input_text.AddNew(), simplestring)
        ss.content = tdlanguage

        ' The HTML input is flattened to plain text and then split on CRLF, CR or LF.
        Dim s1 As String = HtmlToPlainText(longtext).Trim
        Dim aline() = s1.Split(New String() {vbCrLf, vbCr, vbLf}, StringSplitOptions.None)

        For i = 0 To aline.Length - 1
            Dim line As String = aline(i)

            ss = DirectCast(rfc_input_text.AddNew(), simplestring)
            ' Each text line starts a row prefixed "/ ". Longer lines continue in rows prefixed "=
            ' ", cut near 132 characters by the same rule as splitlongtext_old.
            ss.content = "/ "

            While line.Length > 132
                Dim i1 = 132
                While i1 > 10 And line.Substring(i1 - 1, 1) = " "
                    i1 -= 1
                End While
                ss.content &= line.Substring(0, i1)
                line = line.Substring(i1)
                ss = DirectCast(rfc_input_text.AddNew(), simplestring)
                ss.content = "= "
            End While
            ss.content &= line
        Next

        ' The save request is followed by RfcExecuteDeferredCalls, and its messages are shown as
        ' info. The same pattern then runs CIS.COMMIT with emptied buffers.
        ic.RfcRequest("CIS.SAVE_TEXT_AS_ASCII", "S", rfc_input_text, rfc_output_text, True, "SAVETEXT")
        ic.RfcExecuteDeferredCalls(rfcmessages)
        For Each msg As rfcmsg In rfcmessages
            ic.InfoMessage("", msg.msg)
        Next

        rfc_input_text.Clear()
        rfc_output_text.Clear()
        ic.RfcRequest("CIS.COMMIT", "S", rfc_input_text, rfc_output_text, True, "COMMIT")
        ic.RfcExecuteDeferredCalls(rfcmessages)
        For Each msg As rfcmsg In rfcmessages
            ic.InfoMessage("", msg.msg)
        Next

        ' Returns the saved plain text for display with CRLF replaced by <br>; bare CR or LF
        ' breaks stay as they are.
        Return s1.Replace(vbCrLf, "<br>")
    End Function

    ' Encrypt / Decrypt strings
    Public Shared Function Encrypt(ByVal strText As String, ByVal strEncrKey As String) As String
        ' The key bytes are the UTF-8 encoding of strEncrKey. DES needs exactly 8 bytes, so a key
        ' of any other length makes CreateEncryptor throw.
        Dim byKey() As Byte = {}
        ' Decrypt uses the same fixed IV, so the two must stay identical for a round trip to work.
        Dim IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}

        Try
            byKey = System.Text.Encoding.UTF8.GetBytes(strEncrKey)
            Dim des = New System.Security.Cryptography.DESCryptoServiceProvider()
            Dim inputByteArray() As Byte = Encoding.UTF8.GetBytes(strText)
            Dim ms As New System.IO.MemoryStream
            Dim cs = New System.Security.Cryptography.CryptoStream(ms, des.CreateEncryptor(byKey, IV), System.Security.Cryptography.CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            cs.FlushFinalBlock()
            Encrypt = Convert.ToBase64String(ms.ToArray())
        Catch ex As Exception
            ' Any exception is returned as its message text in place of the Base64 result.
            Return ex.Message
        End Try
    End Function

    Public Shared Function Decrypt(ByVal strText As String, ByVal sDecrKey As String) As String
        Dim byKey() As Byte = {}
        Dim IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}
        ' This initial buffer is replaced by the output of FromBase64String.
        Dim inputByteArray(strText.Length) As Byte

        Try
            byKey = System.Text.Encoding.UTF8.GetBytes(sDecrKey)
            Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()
            inputByteArray = Convert.FromBase64String(strText)
            Dim ms As New System.IO.MemoryStream
            Dim cs = New System.Security.Cryptography.CryptoStream(ms, des.CreateDecryptor(byKey, IV), System.Security.Cryptography.CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            cs.FlushFinalBlock()
            Dim encoding = System.Text.Encoding.UTF8
            ' The decrypted bytes are read as UTF-8, matching Encrypt. A wrong key or malformed
            ' Base64 lands in the Catch, which returns the exception message.
            Return encoding.GetString(ms.ToArray)
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ' SMTP to specific user
    Public Shared Sub send_email(email As String, subject As String, body As String)
        ' SMTP host, port, sender and credentials all come from the current user's configuration
        ' object.
        Dim u = mys10cis.myuser
        Dim mail As New MailMessage
        Dim credentials As New System.Net.NetworkCredential
        Dim smtp As New SmtpClient(u.mycisconfig.smtp_host, u.mycisconfig.smtp_port)
        mail.From = New MailAddress(u.mycisconfig.smtp_sender_email, u.mycisconfig.smtp_sender_name)
        mail.To.Add(New MailAddress(email))
        mail.Subject = subject
        mail.Body = body
        mail.IsBodyHtml = False
        credentials.UserName = u.mycisconfig.smtp_username
        credentials.Password = u.mycisconfig.smtp_password
        ' When no user name is configured, the process's default credentials are used instead of
        ' the configured pair.
        If credentials.UserName = "" Then
            smtp.UseDefaultCredentials = True
        Else
            smtp.UseDefaultCredentials = False
            smtp.Credentials = credentials
        End If
        smtp.EnableSsl = u.mycisconfig.smtp_ssl_enabled
        ' Timeout is in milliseconds, so 10000 is 10 seconds.
        smtp.Timeout = 10000
        smtp.DeliveryMethod = SmtpDeliveryMethod.Network
        ' Send failures are reported to the session as error messages rather than thrown. The
        ' message and the client are disposed in every case.
        Try
            smtp.Send(mail)

        Catch ex As SmtpException
            Any.UserSession.ic.ErrorMessage("", ex.Message)
        Catch ex As Exception
            Any.UserSession.ic.ErrorMessage("", ex.Message)
        Finally
            mail.Dispose()
            smtp.Dispose()
        End Try
    End Sub

End Class
