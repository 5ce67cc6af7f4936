''' <summary>
''' Weekly expense sheet. Its rows (allspesen) are built from the row template of the sheet
''' (allspesentemplate, one spesenzeile per expense line: rtype, spkzl, sptxt, detail, dtext), each
''' with one spesen receipt per weekday. Row types: 10, 20, 22, 30 section titles, 11 flat rates,
''' 21 private kilometres, 31 expenses with receipts, 90 the day totals.
''' </summary>
Public Class spesenbeleg
    Inherits S10_spesenbeleg

    ''' <summary>
    ''' Sets up the sheet for its calendar week (the current ISO week when none is set yet): the
    ''' seven dates and, on an empty sheet, the rows from the template with a receipt per day;
    ''' then the rows are styled and summed.
    ''' </summary>
    Public Sub initialize()
        If spesen_year = 0 OrElse spesen_kw = 0 Then
            Dim thursday As Date = week_monday(Date.Today).AddDays(3)
            spesen_year = thursday.Year
            spesen_kw = (thursday.DayOfYear - 1) \ 7 + 1
        End If
        ' Monday of week 1 is the Monday of the week that holds January 4.
        Dim monday As Date = week_monday(New Date(spesen_year, 1, 4)).AddDays((spesen_kw - 1) * 7)
        spesen_mo = monday
        spesen_di = monday.AddDays(1)
        spesen_mi = monday.AddDays(2)
        spesen_do = monday.AddDays(3)
        spesen_fr = monday.AddDays(4)
        spesen_sa = monday.AddDays(5)
        spesen_so = monday.AddDays(6)
        If is_readonly = "" Then is_readonly = "0"

        ' Rows already on the sheet keep what was entered; only an empty sheet gets its rows.
        If allspesen.Count = 0 Then
            Dim waers As String = dictionary.GetItem("CONFIG_DEFAULT_WAERS")
            For Each template As spesenzeile In allspesentemplate
                Dim row As spesenzeile = CType(allspesen.AddNew, spesenzeile)
                row.rtype = template.rtype
                row.spkzl = template.spkzl
                row.sptxt = template.sptxt
                row.detail = template.detail
                row.dtext = template.dtext
                Dim day As Integer = 0
                For Each receipt As spesen In receipts(row)
                    receipt.bldat = monday.AddDays(day)
                    receipt.waers = waers
                    receipt.spesenzeile = row
                    day += 1
                Next
                row.build_details()
            Next
        End If
        enter()
    End Sub

    ''' <summary>
    ''' Runs on each entry of the expense screen: the rows get their style for is_readonly and the
    ''' sums are rebuilt from the amounts entered.
    ''' </summary>
    Public Sub enter()
        For Each row As spesenzeile In allspesen
            row.set_style(is_readonly)
        Next
        build_sums()
    End Sub

    ''' <summary>
    ''' Row sums: amounts of rows 11 and 31, kilometres of row 21. Row 90 gets per day the amounts
    ''' of all rows 11 and 31 and their total.
    ''' </summary>
    Public Sub build_sums()
        Dim daytotal(6) As Decimal
        Dim total As Decimal = 0
        For Each row As spesenzeile In allspesen
            Dim sum As Decimal = 0
            Dim day As Integer = 0
            For Each receipt As spesen In receipts(row)
                Select Case row.rtype
                    Case "11", "31"
                        sum += receipt.betrg
                        daytotal(day) += receipt.betrg
                    Case "21"
                        sum += receipt.kmval
                End Select
                day += 1
            Next
            If row.rtype = "11" OrElse row.rtype = "31" OrElse row.rtype = "21" Then
                row.spesenbeleg_summe = sum
            End If
            If row.rtype = "11" OrElse row.rtype = "31" Then total += sum
        Next
        For Each row As spesenzeile In allspesen
            If row.rtype <> "90" Then Continue For
            Dim day As Integer = 0
            For Each receipt As spesen In receipts(row)
                receipt.betrg = daytotal(day)
                day += 1
            Next
            row.spesenbeleg_summe = total
        Next
    End Sub

    ''' <summary>
    ''' The seven receipts of a row, Monday first; a missing one is created.
    ''' </summary>
    Private Function receipts(ByVal row As spesenzeile) As spesen()
        If row.spesenbeleg_1 Is Nothing Then row.spesenbeleg_1 = New spesen
        If row.spesenbeleg_2 Is Nothing Then row.spesenbeleg_2 = New spesen
        If row.spesenbeleg_3 Is Nothing Then row.spesenbeleg_3 = New spesen
        If row.spesenbeleg_4 Is Nothing Then row.spesenbeleg_4 = New spesen
        If row.spesenbeleg_5 Is Nothing Then row.spesenbeleg_5 = New spesen
        If row.spesenbeleg_6 Is Nothing Then row.spesenbeleg_6 = New spesen
        If row.spesenbeleg_7 Is Nothing Then row.spesenbeleg_7 = New spesen
        Return New spesen() {row.spesenbeleg_1, row.spesenbeleg_2, row.spesenbeleg_3, row.spesenbeleg_4, row.spesenbeleg_5, row.spesenbeleg_6, row.spesenbeleg_7}
    End Function

    Private Shared Function week_monday(ByVal d As Date) As Date
        Return d.Date.AddDays(-((CInt(d.DayOfWeek) + 6) Mod 7))
    End Function

End Class
