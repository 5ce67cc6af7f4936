''' <summary>
''' One row of the customer lists (my customers, performance). The performance list carries an
''' extra average row whose kunnr is average_character.
''' </summary>
Public Class mycustomer
    Inherits S10_mycustomer

    ''' <summary>
    ''' Customer number of the average row: the sign for average (U+00D8), which is no SAP customer
    ''' number, so the row never collides with a real customer.
    ''' </summary>
    Public Function average_character() As String
        Return ChrW(216)
    End Function

End Class
