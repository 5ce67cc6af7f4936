''' <summary>
''' All behaviour comes from S10_inquirypartner.
''' </summary>
Public Class inquirypartner
    Inherits S10_inquirypartner

End Class
