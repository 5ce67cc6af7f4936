''' <summary>
''' Extends S10_schedule without adding or overriding any members.
''' </summary>
Public Class schedule
 Inherits [S10_schedule]
End Class
