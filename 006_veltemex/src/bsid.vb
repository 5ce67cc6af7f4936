''' <summary>
''' An open item of a customer (BSID). The due date and the days overdue are computed.
''' </summary>
Public Class bsid
    Inherits S10_bsid

    ''' <summary>
    ''' The net due date: the baseline date plus the last payment term that is set (zbd3t, else
    ''' zbd2t, else zbd1t).
    ''' </summary>
    Public Sub build_duedate()
        Dim days As Decimal = zbd1t
        If zbd2t <> 0 Then days = zbd2t
        If zbd3t <> 0 Then days = zbd3t
        duedate = zfbdt.AddDays(days)
    End Sub

    ''' <summary>
    ''' Days overdue: today less the due date (negative while not yet due).
    ''' </summary>
    Public Sub build_duedays()
        duedays = (Date.Today - duedate).Days
    End Sub

End Class
