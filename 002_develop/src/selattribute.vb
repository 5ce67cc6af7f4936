''' <summary>
''' Handles the edit gestures on one selectable attribute. A double-click toggles its mark and
''' highlight colour, and the move and width commands change position or width and then call
''' tview.on_enter_edittabview.
''' </summary>
Public Class selattribute
    Inherits S10_selattribute
    Sub New()
    End Sub

    Sub on_doubleclick()
        If mark = True Then
            mark = False
            slot().fname.BackgroundColor = RGB(250, 248, 248)
        Else
            mark = True
            slot().fname.BackgroundColor = RGB(255, 180, 90)
            ' Only an entry still at position 0 is placed. Each marked entry at or above the
            ' running value lifts it to that entry's position plus 10, so marked entries at 10 and
            ' 30, met in that order, give 20 and then 40.
            If position = 0 Then
                For Each selat As selattribute In tview.selat
                    If selat.mark Then
                        If selat.position >= position Then
                            position = selat.position + 10
                        End If
                    End If
                Next
            End If
        End If
    End Sub

    Sub upwards()
        position = position - 15
        tview.on_enter_edittabview()
    End Sub

    Sub downwards()
        position = position + 15
        tview.on_enter_edittabview()
    End Sub

    Sub widthplus()
        width = width + 10
        tview.on_enter_edittabview()
    End Sub

    Sub widthminus()
        ' Width shrinks only while it is above 10, so it never reaches zero or below: 15 becomes
        ' 5, and 10 stays 10.
        If width > 10 Then
            width = width - 10
        End If
        tview.on_enter_edittabview()
    End Sub

End Class
