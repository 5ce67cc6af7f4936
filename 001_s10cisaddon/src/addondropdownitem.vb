' Empty subclass; keyfield, textfield and selected come unchanged from S10_addondropdownitem.
Imports NormeLor
Public Class addondropdownitem
    Inherits S10_addondropdownitem

End Class
