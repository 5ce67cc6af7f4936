' Declares sales_key as S10_sales_key with nothing added.
Imports System.Web
Public Class sales_key
    Inherits S10_sales_key
End Class
