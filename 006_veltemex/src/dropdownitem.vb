''' <summary>
''' All behaviour comes from S10_dropdownitem.
''' </summary>
Public Class dropdownitem
    Inherits S10_dropdownitem

End Class
