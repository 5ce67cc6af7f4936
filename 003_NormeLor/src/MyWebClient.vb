Imports System.Net

''' <summary>
''' WebClient with Timeout-Property
''' </summary>
Public Class MyWebClient
    Inherits WebClient

    Private _timeout As Integer

    Public Property timeout() As Integer
        Get
            Return _timeout
        End Get
        Set(ByVal value As Integer)
            _timeout = value
        End Set
    End Property

    Public Sub New()

    End Sub

    Public Sub SetLongTimeout()
        timeout = 600000
    End Sub

    ''' <summary>
    ''' Sets the timeout
    ''' </summary>
    ''' <param name="address"></param>
    Protected Overrides Function GetWebRequest(ByVal address As System.Uri) As System.Net.WebRequest
        ' Every request this client creates gets the timeout property's value, or a
        ' ten-minute timeout of 600000 milliseconds when none has been set.
        Const TIMEOUTMILLISECS As Integer = 600000 '10 minutes
        ' Late binding lets Timeout be set on whatever request type the base class returns.
        Dim w As Object = MyBase.GetWebRequest(address)
        w.Timeout = If(_timeout > 0, _timeout, TIMEOUTMILLISECS)
        Return w
    End Function

End Class
