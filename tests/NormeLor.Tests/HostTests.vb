Imports System.IO
Imports NormeLor
Imports smaragdwork
Imports Xunit

''' <summary>
''' The bridge as the host joins it: the stand-in host makes the records, the Factory and the
''' SmaragdObject of each business object and calls its methods by name.
''' </summary>
Public Class HostTests
    Private ReadOnly host As Host
    Private ReadOnly t As tally

    ''' <summary>
    ''' Every test builds a new Host over the same temp folder and loads this test assembly by its
    ''' path, so tally and line are the business classes it finds.
    ''' </summary>
    Public Sub New()
        Dim root As String = Path.Combine(Path.GetTempPath(), "normelor-tests")
        Directory.CreateDirectory(root)
        host = New Host(root, GetType(tally).Assembly.Location, New HostOptions With {.Out = Nothing})
        t = CType(host.ClassRep("tally"), tally)
    End Sub

    <Fact>
    Public Sub MethodsRunByNameAndAnUnknownNameRunsNothing()
        Assert.True(host.Call("tally.count"))
        Assert.Equal(1, host.Slot("tally.n"))

        ' Trace of n: 1 after host.Call; CallByName("COUNT", -1) matches without regard to case,
        ' runs count (2) and returns its number; passing that number back runs it again (3) and
        ' returns the same number.
        Dim netno As Integer = t.ic.CallByName("COUNT", -1)
        Assert.True(netno > 0)
        Assert.Equal(netno, t.ic.CallByName("count", netno))
        Assert.Equal(3, t.n)

        ' An unknown name and a method with parameters both return 0 and run nothing, so n stays 3
        ' and no message is raised.
        Assert.Equal(0, t.ic.CallByName("nosuch", -1))
        Assert.Equal(0, t.ic.CallByName("add_line", -1))
        Assert.Equal(3, t.n)
        Assert.Empty(host.Messages)
    End Sub

    <Fact>
    Public Sub AnErrorMessageReachesTheHostAsErrorAnyOtherExceptionAsInfo()
        t.n = 7
        Assert.False(host.Call("tally.refuse"))
        Dim e As HostMessage = Assert.Single(host.Messages)
        Assert.Equal("error", e.Kind)
        Assert.Equal("TOO_MANY(7)", e.Text)

        ' The exception's id is prefixed with the class name, while the message text joins the id
        ' and its argument in parentheses.
        Dim ex As ErrorMessageException = Assert.Throws(Of ErrorMessageException)(Sub() t.ic.ErrorMessage("TOO_MANY", 7))
        Assert.Equal("tally.TOO_MANY", ex.msgid)
        Assert.Equal("TOO_MANY(7)", ex.msgtext)

        ' Both lists are cleared so only crash's output is checked: one rollback event, then an
        ' info message naming the full type and method, followed by two log entries.
        host.Messages.Clear()
        host.Events.Clear()
        host.Call("tally.crash")
        Assert.Equal({"database rollback (no connection)"}, host.Events.ToArray())
        Assert.Equal({"info", "log", "log"}, host.Messages.Select(Function(m) m.Kind).ToArray())
        Assert.Equal("Runtime exception in method: " & GetType(tally).FullName & ".crash", host.Messages(0).Text)
        Assert.Contains("broken", host.Messages(0).Explanation)
    End Sub

    <Fact>
    Public Sub ValueByNameConvertsBySlotType()
        ' The string is converted by the slot's type: "12" becomes the Integer 12 and the date
        ' text a Date; a write to an unknown name is dropped and a read of it gives Nothing.
        t.ByName("qty") = "12"
        t.ByName("due") = "2026-03-01"
        t.ByName("nosuch") = "x"
        Assert.Equal(12, host.Slot("tally.qty"))
        Assert.Equal(New Date(2026, 3, 1), host.Slot("tally.due"))
        Assert.Equal(12, t.ByName("qty"))
        Assert.Null(t.ByName("nosuch"))
    End Sub

    <Fact>
    Public Sub AnObjectMadeWithNewGetsItsOwnHostRecord()
        ' A line made with New rather than AddNew still becomes item 0 itself, and the host sees
        ' its value under the path tally.lines[0].name.
        Dim l As New line
        l.name = "washer"
        t.lines.Add(l)
        Assert.Same(l, t.lines(0))
        Assert.Equal("washer", host.Slot("tally.lines[0].name"))
    End Sub

    <Fact>
    Public Sub AFolderComesBackFromItsTextAndAChangedTextIsRefused()
        t.add_line("bolt", 4)
        t.add_line("nut", 0)
        ' Slot 2 of the second line is set null, so the round trip below must carry a null and not
        ' a zero.
        t.lines(1).ic.SlotByIndex(2).SetNull()
        Dim text As String = t.lines.ToString()

        Assert.True(t.copies.FromString(text))
        Assert.Equal(2, t.copies.Count)
        Assert.Equal("nut", t.copy_of(1).name)
        Assert.Equal(4, t.copy_of(0).qty)
        Assert.True(t.copy_of(1).ic.SlotByIndex(2).IsNull())
        Assert.Equal(text, t.copies.ToString())

        ' A leading "9" makes the text unreadable: FromString returns False and leaves copies
        ' empty, even though it held two items before.
        Assert.False(t.copies.FromString("9" & text))
        Assert.Equal(0, t.copies.Count)
    End Sub
End Class
