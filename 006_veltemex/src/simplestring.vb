''' <summary>
''' Adds nothing to its base; elsewhere each instance carries one content line of remote-call data.
''' </summary>
Public Class simplestring
  Inherits S10_simplestring

End Class
