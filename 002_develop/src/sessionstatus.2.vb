''' <summary>
''' Derives display fields: byte counts divided by 1024, average runtime per step (0 when stepcount
''' is not positive), and processid, prefixed by forwardhost and a space when forwardhost is set.
''' </summary>
Public Class sessionstatus
    Inherits S10_sessionstatus

    Sub New()
    End Sub

    Sub convert()
        kb_inbytes = inbytes / 1024
        kb_outbytes = outbytes / 1024
        If stepcount > 0 Then
            avgruntime = runtime / stepcount
        Else
            avgruntime = 0
        End If
    End Sub

    Sub build_extprocessid()
        If forwardhost = "" Then
            extprocessid = processid
        Else
            extprocessid = forwardhost & " " & processid
        End If
    End Sub
End Class
