''' <summary>
''' Shows a web page from a server path, a text clock and an analog clock, and lets clicks on fixed
''' image regions show or hide a desktop overlay. The path comes from the first command-line
''' argument, or a local default, and always gets a query appended before navigation. A one-second
''' timer and the load handler both call Do_update_clock, which updates the text clock and forces
''' myclock to repaint. myclock_Paint then draws the hands from the current time.
''' </summary>
Public Class browsercontrol
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim serverpath As String = "http://localhost/devcis"
        If My.Application.CommandLineArgs.Count > 0 Then
            serverpath = My.Application.CommandLineArgs(0)
        End If

        serverpath = serverpath + "?click=yes"

        WebBrowser1.Navigate(serverpath)
        ' Called once before the timer starts, so the clock shows the time at once instead of
        ' after the first tick.
        Do_update_clock()


        Timer1.Interval = 1000 ' once a second...
        Timer1.Start()
        myclock.Visible = True          ' put up the pretty clock too
    End Sub

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Shell("cmd.exe /c start osk", AppWinStyle.MinimizedFocus)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Call Do_update_clock()
    End Sub
    Sub Do_update_clock()
        Clock.Text = (DateTime.Now.ToShortTimeString)   ' a regular clock for the black title bar at top
        ' Refresh repaints immediately, so myclock_Paint draws the hands for the new time.
        myclock.Refresh()
    End Sub

    Private Sub PictureBox1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseClick


        ' Strict bounds give a 49x49 pixel hot spot in PictureBox1 coordinates; for example, a
        ' click at (1225,490) shows the desktop and the clock.
        If e.X > 1200 AndAlso e.X < 1250 AndAlso e.Y > 468 AndAlso e.Y < 518 Then
            desktop.Visible = True
            myclock.Visible = True
        End If
    End Sub

    Private Sub desktop_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles desktop.MouseClick

        ' A 74x74 hot spot on desktop that hides the overlay and the analog clock again.
        If e.X > 285 AndAlso e.X < 360 AndAlso e.Y > 43 AndAlso e.Y < 118 Then
            desktop.Visible = False
            myclock.Visible = False
        End If
    End Sub

    Private Sub myclock_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles myclock.Paint
        If myclock.Visible Then
            Dim wid As Double = myclock.ClientRectangle.Width / 2
            Dim hig As Double = myclock.ClientRectangle.Height / 2
            Dim r As Double
            Dim t As TimeSpan = Now.TimeOfDay
            Dim x2 As Double
            Dim y2 As Double
            ' Subtracting pi/2 makes zero point up, because screen y grows downward; at 3:00 the
            ' angle is 3/12*2pi - pi/2 = 0, so the hand points right, and 15:00 gives 2pi, the
            ' same direction.
            r = t.TotalHours / 12 * 2 * Math.PI - Math.PI / 2
            ' Scaling half-width and half-height separately traces an ellipse on a non-square
            ' control.
            x2 = wid + wid * Math.Cos(r) * 0.3
            y2 = hig + hig * Math.Sin(r) * 0.3
            Using hourPen As New Pen(Color.Gray, 2)
                e.Graphics.DrawLine(hourPen, CType(wid, Single), CType(hig, Single), CType(x2, Single), CType(y2, Single))
            End Using
            ' TotalMinutes counts the whole day, but cos and sin repeat every turn; at 10:15 it is
            ' 615/60 = 10.25 turns, which gives the same angle as a quarter turn.
            r = t.TotalMinutes / 60 * 2 * Math.PI - Math.PI / 2
            x2 = wid + wid * Math.Cos(r) * 0.5
            y2 = hig + hig * Math.Sin(r) * 0.5
            Using minutePen As New Pen(Color.Black, 1)
                e.Graphics.DrawLine(minutePen, CType(wid, Single), CType(hig, Single), CType(x2, Single), CType(y2, Single))
            End Using
            r = t.TotalSeconds / 60 * 2 * Math.PI - Math.PI / 2
            x2 = wid + wid * Math.Cos(r) * 0.75
            y2 = hig + hig * Math.Sin(r) * 0.75
            e.Graphics.DrawLine(Pens.Red, CType(wid, Single), CType(hig, Single), CType(x2, Single), CType(y2, Single))
        End If
    End Sub
End Class
