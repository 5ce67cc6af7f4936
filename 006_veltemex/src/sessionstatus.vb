''' <summary>
''' Derives display values: byte counts divided by 1024, the average runtime per step (zero when no
''' steps ran), and the process id prefixed by forwardhost when one is set.
''' </summary>
Public Class sessionstatus
  Inherits S10_sessionstatus

    Public Sub convert()
        kb_inbytes = inbytes / 1024.0
        kb_outbytes = outbytes / 1024.0
        If stepcount > 0 Then
            avgruntime = runtime / stepcount
        Else
            avgruntime = 0
        End If
    End Sub

    Sub build_extprocessid()
        If forwardhost = "" Then
            extprocessid = CStr(processid)
        Else
            extprocessid = forwardhost + " " + CStr(processid)
        End If
    End Sub

End Class
