Imports System.Reflection

''' <summary>
''' Each test drives one helper class by itself, without starting the main window, and checks what
''' it leaves in a control, an event or a file.
''' </summary>
Public Class HelperTests
    Inherits ProgramTest

    <Fact>
    Public Sub TrayIconShowsItsTextBlinksAndShowsABalloon()
        Dim icon As New NotifyIcon
        ' TrayNotifier shows everything on the NotifyIcon it is given, so the test reads the icon
        ' and its text straight from that object.
        Dim tray As New TrayNotifier(50, icon)
        Dim online As Drawing.Icon = Global.ComPort.My.Resources.Online
        Dim offline As Drawing.Icon = Global.ComPort.My.Resources.Offline
        tray.IconAdd(offline)
        tray.IconAdd(online)
        tray.StaticIcon = offline
        tray.Text = "No modem"

        ' The balloon is looked for among Application.OpenForms by its message text, so the test
        ' needs the balloon to appear as an open form.
        tray.StartBlink(300, "Warning", "No modem was found.", ToolTipIcon.Warning)

        Assert.Equal("No modem", icon.Text)
        ' Each icon is awaited in turn, so the icon must change after StartBlink rather than keep
        ' the static one.
        Assert.True(Within(Function() icon.Icon Is online))
        Assert.True(Within(Function() icon.Icon Is offline))
        Assert.True(Within(Function() Application.OpenForms.Cast(Of Form).Any(Function(form) form.Text = "No modem was found.")))
        tray.StopBlink()
        ' StopBlink must leave StaticIcon showing, whichever icon the blink had reached.
        Assert.Same(offline, icon.Icon)
        tray.Dispose()
    End Sub

    <Fact>
    Public Sub WorkerAndMinTimerRaiseTheirEvents()
        Dim worker As New Worker("data")
        Dim changed As String = Nothing
        AddHandler worker.DataChanged, Sub(sender, args) changed = args.Data
        worker.DoSomeWork()
        ' DoSomeWork raises DataChanged with the data the worker was built with, followed by a
        ' fixed suffix.
        Assert.Equal("data with changes made!!", changed)

        Dim timer As New MinTimer With {.Interval = 3}
        ' A tick is a minute.
        Assert.Equal(60000, CType(GetType(MinTimer).GetProperty("secTimer", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(timer), Timer).Interval)
        Dim minutes As Integer = 0
        AddHandler timer.MinutesTick, Sub() minutes += 1
        timer.StartTimer()
        ' MinuteTick is private, so it is called by reflection seven times to count seven minutes
        ' without waiting for the timer.
        Dim tick As MethodInfo = GetType(MinTimer).GetMethod("MinuteTick", BindingFlags.NonPublic Or BindingFlags.Instance)
        For i As Integer = 1 To 7
            tick.Invoke(timer, {Nothing, EventArgs.Empty})
        Next
        ' With Interval 3, seven ticks raise MinutesTick twice, after the third and the sixth; the
        ' seventh is two short of the next.
        Assert.Equal(2, minutes)
        timer.StopTimer()
    End Sub

    <Fact>
    Public Sub SortersOrderTreeNodesAndListItems()
        Dim tree As New TreeView With {.TreeViewNodeSorter = New AscSorter}
        tree.Nodes.AddRange({New TreeNode("b"), New TreeNode("c"), New TreeNode("a")})
        tree.Sort()
        Assert.Equal("abc", String.Concat(tree.Nodes.Cast(Of TreeNode).Select(Function(node) node.Text)))
        tree.TreeViewNodeSorter = New DescSorter
        tree.Sort()
        Assert.Equal("cba", String.Concat(tree.Nodes.Cast(Of TreeNode).Select(Function(node) node.Text)))

        ' Items showing picture 0 (or 7) go after the others; each group is in order.
        Dim items As New List(Of ListViewItem) From {New ListViewItem("d", 0), New ListViewItem("c", 2), New ListViewItem("a", 0), New ListViewItem("b", 3)}
        ' Pictures 3 and 2 put b and c in the first group, in text order; a and d have picture 0
        ' and follow, giving bcad.
        items.Sort(AddressOf New AscSorterByImage().Compare)
        Assert.Equal("bcad", String.Concat(items.Select(Function(item) item.Text)))
    End Sub

    <Fact>
    Public Sub LogKeepsTheLastLineInViewAndExceptionsGoToEX_LOG()
        Dim box As New RichTextBox
        Dim log As New RichTextLog(box)
        log.AppendText("first")
        log.AppendText("second")
        Assert.Equal("first" & Environment.NewLine & "second" & Environment.NewLine, box.Text)
        ' The caret ends at the last character, which is what keeps the newest line in view.
        Assert.Equal(box.TextLength, box.SelectionStart)

        ' The file is removed first, so the heading the pattern expects must be written by the
        ' first call.
        File.Delete("EX_LOG")
        DebugLogger.ExeptionLogger("port lost")
        DebugLogger.ExeptionLogger("port found")
        ' The heading once, then a dated line for each message.
        Assert.Matches("^Exeption Log [^\r]*\r\r[^\n]* port lost\n[^\n]* port found\n$", File.ReadAllText("EX_LOG"))
    End Sub

End Class
