Imports System.Web
Public Class salesarea
    Inherits S10_salesarea

    Public Sub build_salesareaid()
        ' For example, vkorg 1000, vtweg 10 and spart 00 give "1000 / 10 / 00".
        salesareaid = vkorg & " / " & vtweg & " / " & spart
    End Sub
End Class
