Imports System.Collections.ObjectModel
Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

' Windows Forms under Mono is not safe to drive from test threads running side by side.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The kiosk window, driven through its own handlers. Windows Forms needs a display: run under xvfb-run.
Public Class BrowserControlTests
    Implements IDisposable

    ''' <summary>
    ''' The designer's controls and handlers are not public, so the tests reach them with these
    ''' flags.
    ''' </summary>
    Private Const Inner As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
    Private ReadOnly form As New SimpleBrowser.browsercontrol()
    ''' <summary>
    ''' Field initializers run in order, so the form exists before its WebBrowser gets the recorder,
    ''' and that happens before any test opens the window.
    ''' </summary>
    Private ReadOnly addresses As List(Of String) = BrowserEngine.Attach(CType(Part("WebBrowser1"), WebBrowser))

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    ''' <summary>
    ''' WithEvents controls are compiled as properties, which is why Part looks them up with
    ''' GetProperty.
    ''' </summary>
    Private Function Part(name As String) As Control
        Return CType(form.GetType().GetProperty(name, Inner).GetValue(form), Control)
    End Function

    ''' <summary>
    ''' The handler is invoked with the form as sender, so it must take the usual (sender, e) pair.
    ''' </summary>
    Private Sub Handle(handler As String, e As EventArgs)
        form.GetType().GetMethod(handler, Inner).Invoke(form, {form, e})
    End Sub

    Private Sub Click(handler As String, x As Integer, y As Integer)
        Handle(handler, New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
    End Sub

    ' Opens the window as the program does, with these command line arguments.
    Private Sub Open(ParamArray args() As String)
        ' The arguments are set through My.Application's command line before Show, so anything the
        ' form reads from its command line while opening sees them.
        Dim app As Object = form.GetType().Assembly.GetType("SimpleBrowser.My.MyProject").GetProperty("Application", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        app.GetType().GetProperty("InternalCommandLine", Inner).SetValue(app, New ReadOnlyCollection(Of String)(args))
        form.Show()
    End Sub

    ''' <summary>
    ''' With no arguments the default address gets ?click=yes; with arguments the first one is used
    ''' and the second is ignored, since exactly one address is expected.
    ''' </summary>
    <Theory>
    <InlineData("http://localhost/devcis?click=yes")>
    <InlineData("http://server/cis?click=yes", "http://server/cis", "second")>
    Public Sub OpensTheAddressWithTheClickSuffix(expected As String, ParamArray args() As String)
        Open(args)
        Assert.Equal({expected}, addresses)
    End Sub

    <Fact>
    Public Sub HotSpotsShowAndHideTheDesktopAndTheClockAndClicksBesideThemDoNothing()
        ' Both parts start hidden; a click at x 1250 leaves them hidden, a click at x 1225 shows
        ' both, a click on the desktop at y 43 keeps it shown, and one at y 80 hides both again.
        Open()
        Part("desktop").Visible = False
        Part("myclock").Visible = False
        Click("PictureBox1_MouseClick", 1250, 493)
        Assert.False(Part("desktop").Visible)
        Click("PictureBox1_MouseClick", 1225, 493)
        Assert.True(Part("desktop").Visible)
        Assert.True(Part("myclock").Visible)
        Click("desktop_MouseClick", 320, 43)
        Assert.True(Part("desktop").Visible)
        Click("desktop_MouseClick", 320, 80)
        Assert.False(Part("desktop").Visible)
        Assert.False(Part("myclock").Visible)
    End Sub

    <Fact>
    Public Sub TickSetsTheClockLabelAndTheAnalogClockDrawsItsThreeHands()
        Open()
        Part("Clock").Text = ""
        ' The time is read before and after the tick, so the check still passes if the minute
        ' changes in between.
        Dim before As String = DateTime.Now.ToShortTimeString()
        Handle("Timer1_Tick", EventArgs.Empty)
        Assert.Contains(Part("Clock").Text, {before, DateTime.Now.ToShortTimeString()})

        Dim face As Control = Part("myclock")
        ' The face is painted onto a white bitmap, and every colour found on it is collected;
        ' gray, black and red must all appear.
        Using image As New Bitmap(face.ClientSize.Width, face.ClientSize.Height)
            Using g As Graphics = Graphics.FromImage(image)
                g.Clear(Color.White)
                Handle("myclock_Paint", New PaintEventArgs(g, face.ClientRectangle))
            End Using
            Dim colours As New HashSet(Of Integer)
            For x As Integer = 0 To image.Width - 1
                For y As Integer = 0 To image.Height - 1
                    colours.Add(image.GetPixel(x, y).ToArgb())
                Next
            Next
            For Each hand As Color In {Color.Gray, Color.Black, Color.Red}
                Assert.Contains(hand.ToArgb(), colours)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub CloseButtonClosesTheWindow()
        Open()
        ' Close on a form shown without ShowDialog disposes it, so IsDisposed shows the window
        ' closed.
        Handle("Button1_Click", EventArgs.Empty)
        Assert.True(form.IsDisposed)
    End Sub
End Class
