' Part of the S10_veltemex partial class, inheriting NormeLor.Any, whose constructor stores the
' name "veltemex" in the inherited S10classname member.
Imports System.Data.OleDb
Imports NormeLor
Imports NormeLor.Any
Imports NormeLor.S10Common
Imports System.Web
Imports System.Web.Mail
Imports System.Dynamic
Imports Newtonsoft.Json
Imports System.Net.Mail

Imports Microsoft.Exchange.WebServices.Data
Imports Microsoft.Exchange.WebServices.Autodiscover

Imports System.Net.Http
Imports System.Net.Http.Headers

Partial Public Class S10_veltemex
    Inherits NormeLor.Any

    Public Sub New()
        ' Assigned during construction, so each new instance carries this name.
        MyBase.S10classname = "veltemex"
    End Sub

End Class
