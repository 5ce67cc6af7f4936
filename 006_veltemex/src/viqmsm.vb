' Sends qmnum and manum to a remote call and turns each returned line into HTML-encoded text
' inside one div, stored in html_longtext.
Imports normeLor
Public Class viqmsm
    Inherits S10_viqmsm

    Public Sub read_details()

        ' The order of the AddNew calls sets the input order: qmnum first, then manum.
        Dim qmnum_input As simplestring = rfc_input.AddNew
        qmnum_input.content = qmnum
        Dim manum_input As simplestring = rfc_input.AddNew
        manum_input.content = manum


        ic.RfcRequest("CIS.ACTIVITY_LONGTEXT", "S", rfc_input, rfc_output, True, "ACTIVITY_LONGTEXT")
        ' rfc_output is read only after the deferred calls run here.
        ic.RfcExecuteDeferredCalls(rfcmessages)

        Dim sb As New Text.StringBuilder
        Dim text_qmnum As String = ""
        sb.Append("<div>")
        For Each item As simplestring In rfc_output
            ' Each line is encoded, so "a<b" becomes "a&lt;b<br>". Empty output gives
            ' "<div></div>".
            sb.Append(System.Web.HttpUtility.HtmlEncode(item.content) + "<br>")
        Next
        sb.Append("</div>")

        html_longtext = sb.ToString

    End Sub


End Class
