''' <summary>
''' Builds per-user HTML fragments and loads user details for display. The ticket list filters the
''' tickets of the shared current user by this user's name. read_details resets an RFC call, sets
''' its upper-cased username and executes it. build_logondata copies the returned logon date into
''' both the date and time fields.
''' </summary>
Public Class cisuser
    Inherits S10_cisuser

    Public Sub build_ticketaction_html()
        ' The edit key is the user name and email joined with no separator.
        Dim _key As String = username & email
        ticketaction_html = "<button style='margin:0px;vertical-align:super;' type='button' class='infobutton'" &
                   "onclick='if (S10Busy(this,event)) return false; this.className=" & """infobuttonactive"";" &
                        "edit_ticketuser(" & """" & System.Web.HttpUtility.HtmlAttributeEncode(System.Web.HttpUtility.JavaScriptStringEncode(_key)) & """" & ");" &
                   "return false;' >" & ic.MessageText("TEXTSTRING_TICKET_EDIT") & "</button>" &
                   "<" & "div" & " class='" & "processingmessage" & "'>" & System.Web.HttpUtility.HtmlEncode(ic.MessageText("TEXTSTRING_TICKET_EDIT_PROCESSING")) & "</" & "div" & ">"
    End Sub

    Public Sub read_details()
        ' Clearing first keeps results from an earlier call from mixing with this one.
        rfcuserdetail.ic.Clear()
        rfcuserdetail.username = username.ToUpper
        rfcuserdetail.ic.RfcExecute(True)
    End Sub

    Public Sub build_tickets_html()
        tickets_html = ""
        For Each ticket As ticket In mys10cis.myuser.tickets
            ' The name match is exact and case-sensitive.
            If ticket.username = username Then
                ' The ticket key is HTML-encoded, but valid_html is inserted unchanged.
                tickets_html = tickets_html & ticket.valid_html & "&nbsp;&nbsp;" &
                DateOutput(ticket.valid_until) & "&nbsp;&nbsp;" & System.Web.HttpUtility.HtmlEncode(ticket.key) & "<br>"
            End If
        Next
    End Sub

    Public Sub build_logondata()
        With mys10cis.myuser
            Dim ft As Date = .read_logondata(username, logonipaddress, logonlanguage, logonusergroup, clientuseragent)
            logondate = ft
            ' Time and date both receive the same Date value.
            logontime = logondate
        End With
    End Sub

End Class
