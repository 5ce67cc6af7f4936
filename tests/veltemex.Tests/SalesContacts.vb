Imports veltemex
Imports Xunit

''' <summary>Jobs of group C (contacts and visits; the calendar is another's) from the start.</summary>
Public Class SalesContacts

    ''' <summary>A row of CIS.CUSTOMER_CONTACTS as the ERP sends it (valid flag in field 14).</summary>
    Private Shared Function ContactRow(partner As String, lastname As String, valid As String) As String()
        ' Of the sixteen fields, the partner comes first, the customer second, the last name third
        ' and the first name fourth; the fullname assertion below shows that the fourth and third
        ' make "Eva Adam".
        Return {partner, "0000012345", lastname, "Eva", "Frau", "030 1", "", "", "Einkauf", "e@x.de", "", "", "", "", valid, "D"}
    End Function

    ''' <summary>A contact of the list as build_contacts makes it from a row.</summary>
    Private Shared Function Contact(r As JobRun, partner As String, lastname As String) As contact
        ' The contact is added to contacts, the list in which RequestInfo and
        ' change_customer_contact look the partner up.
        Dim c As contact = CType(r.Main.contacts.AddNew(), contact)
        c.fill_contact_from_interface(ContactRow(partner, lastname, "X"))
        Return c
    End Function

    Private Shared Function Visit(r As JobRun, id As String, kunnr As String) As customervisit
        ' Visits go into allvisitsdb, where change_customer_visit and copy_customer_visit find
        ' them by visitid.
        Dim v As customervisit = CType(r.Main.allvisitsdb.AddNew(), customervisit)
        v.visitid = id : v.kunnr = kunnr : v.ktext = "Besuch " & id : v.ernam = "DEMO"
        Return v
    End Function

    <Fact>
    Sub ContactsOfTheCustomerAreAskedForAndTheValidOnesListed()
        Using r As New JobRun()
            r.Main.kunnr = "0000012345"
            ' read_contacts sends the customer number as its only input row.
            Assert.True(r.Call("veltemex.read_contacts"))
            Assert.Equal({"0000012345"}, JobRun.Rows(r.Main.contacts_input))
            Assert.Contains("CIS.CUSTOMER_CONTACTS", r.ErpCalls())
            Assert.True(r.Main.valid_contact_from_interface(ContactRow("0000004711", "Adam", "X")))
            Assert.False(r.Main.valid_contact_from_interface(ContactRow("0000004712", "Berg", "")))
            ' A row too short to reach the flag field still counts as valid; of these rows, only
            ' the one with an empty flag is refused.
            Assert.True(r.Main.valid_contact_from_interface({"0000004713", "0000012345", "Cole"}))
            Dim c As contact = Contact(r, "0000004711", "Adam")
            Assert.Equal({"0000004711", "Eva Adam"}, {c.partner, c.fullname})
            ' PARTNER:4711 finds the contact stored as 0000004711, so the lookup does without the
            ' leading zeros; selecting it sets contact_details_changelevel to 1.
            Assert.True(r.Call("veltemex.RequestInfo", "INCLUDE:Contact|PARTNER:4711"))
            Assert.Same(c, r.Main.mycontact)
            Assert.Equal(1, r.Main.contact_details_changelevel)
        End Using
    End Sub

    <Fact>
    Sub CreateAndChangeContactOpenTheContactScreen()
        Using r As New JobRun()
            r.Main.kunnr = "0000012345"
            ' Create opens the screen with an empty partner for the current customer. Change,
            ' after a partner is selected, opens the screen again, filled from the list.
            Assert.True(r.Call("veltemex.create_customer_contact"))
            Assert.Contains("veltemex.customercontact", r.Host.Screens)
            Assert.Equal({"0000012345", ""}, {r.Main.mycontact.customer, r.Main.mycontact.partner})
            Contact(r, "0000004711", "Adam")
            Assert.True(r.Call("veltemex.RequestInfo", "PARTNER:0000004711"))
            Assert.True(r.Call("veltemex.change_customer_contact"))
            Assert.Equal({"0000004711", "Eva Adam"}, {r.Main.mycontact.partner, r.Main.mycontact.fullname})
            Assert.Equal(2, r.Host.Screens.Where(Function(s) s = "veltemex.customercontact").Count())
        End Using
    End Sub

    <Fact>
    Sub MyVisitsAskForTheWeekChosen()
        Using r As New JobRun("userselection_allvisits yes")
            r.Main.myvisits_filter = "w01"
            r.Main.myvisits_pernr = "00001234"
            Assert.True(r.Call("veltemex.filter_myvisits"))
            ' (DayOfWeek + 6) Mod 7 counts the days since Monday, with Sunday giving 6;
            ' subtracting that and adding 7 gives next week's Monday, the week w01 asks for. On a
            ' Wednesday, (3 + 6) Mod 7 = 2, so the result is two days back plus seven.
            Dim monday As Date = Today.AddDays(-((CInt(Today.DayOfWeek) + 6) Mod 7) + 7)
            ' The request carries Monday and Sunday of that week, the three sales area values and
            ' the personnel number; with no answer from the ERP, the list stays empty.
            Assert.Equal({monday.ToString("yyyyMMdd"), monday.AddDays(6).ToString("yyyyMMdd"), "1000", "10", "00", "00001234"},
                         JobRun.Rows(r.Main.myvisitscalendar_input).Take(6))
            Assert.Contains("CIS.MYVISITS", r.ErpCalls())
            Assert.Equal(0, r.Main.myvisits.Count)
        End Using
    End Sub

    <Fact>
    Sub MyVisitsNeedTheUsersBusinessPartnerFromTheErp()
        Using r As New JobRun()
            ' Without myvisits_pernr the job still returns True, so the empty result comes from a
            ' skipped request rather than an empty answer.
            Assert.True(r.Call("veltemex.filter_myvisits"))
            Assert.DoesNotContain("CIS.MYVISITS", r.ErpCalls())
        End Using
    End Sub

    <Fact>
    Sub VisitsOfTheCustomerAreAskedForSinceTheYearsChosen()
        Using r As New JobRun()
            r.Main.kunnr = "0000012345"
            r.Main.visits_years = 3
            ' Reading the count is what starts the read. The input checked afterwards already
            ' holds the customer, the date visits_years back from today, and the sales area.
            Assert.Equal(0, r.Main.allvisitsdb.Count)
            Assert.Equal({"0000012345", Today.AddYears(-3).ToString("yyyyMMdd"), "1000", "10", "00"}, JobRun.Rows(r.Main.allvisits_input).Take(5))
            Assert.Contains("CIS.CUSTOMER_VISITS", r.ErpCalls())
        End Using
    End Sub

    <Fact>
    Sub ChangeAndCopyOpenTheVisit()
        Using r As New JobRun()
            Visit(r, "0000004711", "0000099999")
            ' The first part, 4711, finds visit 0000004711 without its zeros. Opening that visit
            ' makes its customer the session's current one.
            Assert.True(r.Call("veltemex.change_customer_visit", "4711:x"))
            Assert.Contains("veltemex.customervisit", r.Host.Screens)
            Assert.Equal("0000099999", r.Main.kunnr)
            Assert.Equal("0000004711", r.Main.myvisit.visitid)
            Assert.Contains("4711", r.Main.myvisit.admin_html)
            ' The third part of the copy argument, ZB, becomes the copied visit's ktaar.
            Assert.True(r.Call("veltemex.copy_customer_visit", "4711:x:ZB"))
            Assert.True(r.Main.myvisit.copyvisit)
            Assert.Equal("ZB", r.Main.myvisit.ktaar)
            ' An unknown id is not an error: the job returns True and only gives an info message
            ' that the document was not found.
            Assert.True(r.Call("veltemex.change_customer_visit", "9999:x"))
            Assert.True(r.Said("info", "document 9999 not found"))
        End Using
    End Sub

    ''' <summary>Attendees are "partner=customer" entries: shown by the name of the contact the session holds, else the number.</summary>
    <Fact>
    Sub VisitAttendeesAreShownByName()
        Using r As New JobRun()
            Contact(r, "0000004711", "Adam")
            CType(r.Main.mycontactscalendar.AddNew(), contact).fill_contact_from_interface(ContactRow("0000004712", "Berg", "X"))
            ' 4711 is found in contacts and 0000004712 in mycontactscalendar, and each is shown by
            ' first and last name. 4713 matches neither and is shown as written, and every entry
            ' ends in <br>.
            Visit(r, "0000004711", "0000012345").contacts = "4711=0000012345;0000004712=0000012345;4713=0000012345"
            Assert.True(r.Call("veltemex.change_customer_visit", "4711:x"))
            Assert.Equal("Eva Adam<br>Eva Berg<br>4713<br>", r.Main.myvisit.attendees_html)
        End Using
    End Sub

End Class
