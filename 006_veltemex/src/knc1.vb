''' <summary>
''' A customer's transaction figures of one fiscal year (KNC1).
''' </summary>
Public Class knc1
    Inherits S10_knc1

    ''' <summary>
    ''' The year's sales: the sum of the period fields um01u to um16u.
    ''' </summary>
    Public Sub build_umxxu()
        Dim sum As Decimal = 0
        For x = 1 To 16
            sum += ByName("um" & x.ToString("00") & "u")
        Next
        umxxu = sum
    End Sub

End Class
