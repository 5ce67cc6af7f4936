''' <summary>
''' Adds no members or overrides, so all behaviour comes from S10_report.
''' </summary>
Public Class report
    Inherits S10_report
End Class
