''' <summary>
''' Raised by SmaragdObject.ErrorMessage; CallByName shows msgtext and msgexplanation as the
''' host's error message. msgid is the class name, a dot and the message id.
''' </summary>
Public Class ErrorMessageException
    Inherits Exception

    Public msgid As String
    Public msgtext As String
    Public msgexplanation As String

    Public Sub New(id As String, text As String, explanation As String)
        MyBase.New(text)
        msgid = id
        msgtext = text
        msgexplanation = explanation
    End Sub
End Class
