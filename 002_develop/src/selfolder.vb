''' <summary>
''' A double-click hands this folder entry to the application's folder_selected.
''' </summary>
Public Class selfolder
    Inherits S10_selfolder
    Sub New()
    End Sub

    Sub on_doubleclick()
        Dim application As main = CType(ic.ParentApplication, main)
        application.folder_selected(Me)
    End Sub
End Class
