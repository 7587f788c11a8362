''' <summary>
''' Each test runs the real Form1 under Application.Run, as the program's Main does, and plays the
''' player's steps from a timer while Load's game loop runs.
''' </summary>
Public Class GameTests
    ''' <summary>
    ''' Thrown from the steps' timer once they are over: Load's loop has no way out but End, which
    ''' would end the test run too, and Mono stops Load at this exception so that Run returns.
    ''' </summary>
    Private Class StepsOver
        Inherits Exception
    End Class

    ''' <summary>Thrown by a step whose moment has not come: it is tried again on the next tick.</summary>
    Private Class NotYet
        Inherits Exception
        ''' <summary>
        ''' The message names what was awaited, so a step that waits too long fails with it: Play's
        ''' filter lets 400 NotYet retries pass, at 50 ms ticks at least 20 seconds, and the 401st
        ''' reaches the general Catch.
        ''' </summary>
        Public Sub New(what As String)
            MyBase.New("waited in vain for " & what)
        End Sub
    End Class

    ''' <summary>
    ''' Runs the steps in order, one per tick of a timer created before Run, so each step runs on
    ''' the form's thread whenever Load's loop pumps messages; a step counts only once it returns
    ''' without throwing.
    ''' </summary>
    Private Shared Sub Play(game As Form1, ParamArray steps As Action())
        Dim failure As Exception = Nothing
        ' done is both the number of finished steps and the index of the next one; tries counts
        ' the NotYet retries of that step; busy keeps out a tick that arrives while a step is
        ' still running, for example inside a message box's own loop.
        Dim done = 0, tries = 0, busy = False
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                If busy Then Return
                busy = True
                Try
                    ' A throwing step leaves done unchanged, so a NotYet makes the next tick run
                    ' the same step again.
                    If done < steps.Length AndAlso failure Is Nothing Then steps(done)() : done += 1 : tries = 0
                Catch ex As NotYet When tries < 400
                    ' tries is reset only when a step succeeds, so the 400 retries are a budget
                    ' per step.
                    tries += 1
                Catch ex As Exception
                    ' Assertion failures and an exhausted NotYet are kept rather than thrown, so
                    ' they are not mixed up with StepsOver; once failure is set, no further step
                    ' runs.
                    failure = ex
                Finally
                    busy = False
                End Try
                ' Nothing more happens on this tick while steps remain and none has failed.
                If done < steps.Length AndAlso failure Is Nothing Then Return
                Dim box = OpenDialog()
                ' Before ending, any leftover dialog is closed, one per tick, so the end is thrown
                ' only once no such form is open.
                If box IsNot Nothing Then box.Close() : Return
                ' Stopped before the throw so that no tick follows StepsOver.
                timer.Stop()
                Throw New StepsOver
            End Sub
        timer.Start()
        Try
            ' Returns only when StepsOver is thrown out of Load, or when the form's loop ends by
            ' itself.
            Application.Run(game)
        Catch ex As StepsOver
        End Try
        timer.Dispose()
        ' ExceptionDispatchInfo rethrows the step's own exception with its original stack trace.
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
        ' Fails when Run returned before every step had run.
        Assert.Equal(steps.Length, done)
    End Sub

    Private Shared Function OpenDialog() As Form
        ' The first open form of any type other than Form1 is treated as the dialog.
        Return Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(form) TypeOf form IsNot Form1)
    End Function

    ''' <summary>The open message box, with the text that Mono's message box form keeps.</summary>
    Private Shared Function Dialog(ByRef text As String) As Form
        Dim box = OpenDialog()
        If box Is Nothing Then Throw New NotYet("a message box")
        ' Mono's message box keeps its text in a private field read by reflection; if that field
        ' is absent, GetValue throws, failing the step instead of retrying it.
        text = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
        Return box
    End Function

    ''' <summary>The menu items below the four menus, at every depth.</summary>
    Private Shared Function Items(level As ToolStripItemCollection) As List(Of ToolStripMenuItem)
        ' Depth first: each item comes before the items below it, and every item must be a
        ' ToolStripMenuItem or the loop's cast throws.
        Dim found As New List(Of ToolStripMenuItem)
        For Each item As ToolStripMenuItem In level
            found.Add(item)
            found.AddRange(Items(item.DropDownItems))
        Next
        Return found
    End Function

    Private Shared Function Items(game As Form1) As List(Of ToolStripMenuItem)
        ' The four top-level menus themselves are left out; only the items below them are
        ' searched.
        Return game.MenuStrip1.Items.Cast(Of ToolStripMenuItem).SelectMany(Function(menu) Items(menu.DropDownItems)).ToList()
    End Function

    Private Shared Sub TakeOrder(game As Form1)
        ' Single requires exactly one item whose text equals the order label; none or two throw
        ' and fail the step.
        Items(game).Single(Function(item) item.Text = game.lblChumon.Text).PerformClick()
    End Sub

    Private Shared Sub AssertTitle(game As Form1)
        Assert.True(game.Button1.Visible And game.Button2.Visible)
        Assert.Equal({"注文受付開始", "説明"}, {game.Button1.Text, game.Button2.Text})
        Assert.False(game.MenuStrip1.Visible)
        ' The window is really on the screen: its corner shows the form's colour, not the root's.
        Using shot As New Bitmap(1, 1), screen = Graphics.FromImage(shot)
            ' Copies one screen pixel, 2 px in from the client area's left and bottom edges,
            ' converted to screen coordinates.
            screen.CopyFromScreen(game.PointToScreen(New Point(2, game.ClientSize.Height - 2)), Point.Empty, shot.Size)
            ' A window that is hidden or covered would show whatever lies beneath it there.
            Assert.Equal(game.BackColor.ToArgb(), shot.GetPixel(0, 0).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub StartShowsTheTitleScreen()
        Using game As New Form1
            Play(game, Sub() AssertTitle(game))
        End Using
    End Sub

    <Fact>
    Public Sub StoryButtonShowsTheStoryAndKeepsTheTitle()
        Dim story As String = Nothing
        Using game As New Form1
            ' BeginInvoke posts the click, so the step returns before the story's message box
            ' opens; the next step then waits for it through NotYet.
            Play(game,
                 Sub() game.BeginInvoke(New Action(AddressOf game.Button2.PerformClick)),
                 Sub() Dialog(story).Close(),
                 Sub() AssertTitle(game))
        End Using
        ' story was filled in through Dialog's ByRef argument.
        Assert.StartsWith("ここは、とあるファミリーレストラン。", story)
    End Sub

    <Fact>
    Public Sub StartButtonStartsARound()
        Using game As New Form1
            Play(game,
                 Sub() game.Button1.PerformClick(),
                 Sub()
                     Assert.False(game.Button1.Visible Or game.Button2.Visible)
                     Assert.True(game.MenuStrip1.Visible And game.lblChumon.Visible)
                     ' Recept is a private field of Form1, read by reflection.
                     Dim recept = DirectCast(GetType(Form1).GetField("Recept", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(game), String())
                     Dim dishes = Items(game).Select(Function(item) item.Text).ToList()
                     ' Thirty distinct texts; a repeated dish name would lower the count.
                     Assert.Equal(30, dishes.Distinct().Count())
                     ' Every entry of Recept after the first must be a menu item's text.
                     Assert.Subset(New HashSet(Of String)(recept.Skip(1)), New HashSet(Of String)(dishes))
                     Assert.Contains(game.lblChumon.Text, dishes)
                     Assert.Equal({"残り時間:60", "オーダー:0"}, {game.lblSeigenjikan.Text, game.lblScore.Text})
                     Assert.True(game.Timer1.Enabled)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub OnlyTheOrderedDishTakesTheOrder()
        Using game As New Form1
            Play(game,
                 Sub() game.Button1.PerformClick(),
                 Sub()
                     Dim order = game.lblChumon.Text
                     ' A dish other than the order must change neither the order nor the score.
                     Items(game).First(Function(item) item.Text <> order).PerformClick()
                     Assert.Equal({order, "オーダー:0"}, {game.lblChumon.Text, game.lblScore.Text})
                     ' A new order may name the same dish again; five in a row all but never do.
                     Dim changed = False
                     For taken = 1 To 5
                         order = game.lblChumon.Text
                         TakeOrder(game)
                         ' Each correct dish adds one: after the third, the label reads オーダー:3.
                         Assert.Equal("オーダー:" & taken, game.lblScore.Text)
                         ' The order only has to change at least once over the five.
                         changed = changed Or game.lblChumon.Text <> order
                     Next
                     Assert.True(changed, "no new order followed a taken one")
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub CountdownEndsTheRoundAtZero()
        Dim message As String = Nothing
        Using game As New Form1
            Play(game,
                 Sub()
                     ' Set before the click, so the round's countdown runs at a 10 ms interval.
                     game.Timer1.Interval = 10
                     game.Button1.PerformClick()
                 End Sub,
                 Sub()
                     ' Retries until the round's end message box is open.
                     Dim box = Dialog(message)
                     Assert.Equal("残り時間:0", game.lblSeigenjikan.Text)
                     Assert.False(game.Timer1.Enabled)
                     box.Close()
                 End Sub)
        End Using
        Assert.StartsWith("今回のオーダー件数:0品!!", message)
    End Sub

    <Fact>
    Public Sub EndingScoresTheRoundInItsBandAndReturnsToTheTitle()
        ' Keys are the numbers of orders to take in a round; values are the text the end message
        ' must close with; 2 and 9 share one text.
        Dim bands As New Dictionary(Of Integer, String) From {
            {1, "あれ?そんなにむずかしかった??"}, {2, "お疲れ様でした。"}, {9, "お疲れ様でした。"}, {10, "すごい!!!もしかして今後も" & vbCrLf & "この端末でもイケるんじゃね?"}}
        Dim messages As New List(Of String)
        Dim steps As New List(Of Action)
        Using game As New Form1
            ' Four steps per score, all played on one form, so each round must return to the title
            ' screen before the next one starts.
            For Each score In bands.Keys
                steps.Add(Sub()
                              ' A slow countdown while the orders are taken, so the round does not
                              ' end first.
                              game.Timer1.Interval = 1000
                              game.Button1.PerformClick()
                          End Sub)
                steps.Add(Sub()
                              For taken = 1 To score
                                  TakeOrder(game)
                              Next
                              ' Then sped up so the round ends within a few ticks.
                              game.Timer1.Interval = 10
                          End Sub)
                steps.Add(Sub()
                              Dim message As String = Nothing
                              Dialog(message).Close()
                              messages.Add(message)
                          End Sub)
                steps.Add(Sub()
                              Assert.False(game.lblChumon.Visible Or game.lblSeigenjikan.Visible Or game.lblScore.Visible Or game.Label1.Visible)
                              AssertTitle(game)
                          End Sub)
            Next
            Play(game, steps.ToArray())
        End Using
        ' Both this Select and the loop that built the steps enumerate the same unchanged
        ' dictionary, so the messages are compared in the order the rounds ran.
        Assert.Equal(bands.Select(Function(band) "今回のオーダー件数:" & band.Key & "品!! " & vbCrLf & vbCrLf & band.Value), messages)
    End Sub

    ''' <summary>
    ''' The program's window is found among the root's children by this exact name.
    ''' </summary>
    Const Title As String = "BAKAPOS - PrireZa(C)2008"
    Private Declare Function XOpenDisplay Lib "libX11.so.6" (name As IntPtr) As IntPtr
    Private Declare Function XDefaultRootWindow Lib "libX11.so.6" (display As IntPtr) As IntPtr
    Private Declare Function XQueryTree Lib "libX11.so.6" (display As IntPtr, window As IntPtr, ByRef root As IntPtr, ByRef parent As IntPtr, ByRef children As IntPtr, ByRef count As Integer) As Integer
    Private Declare Function XFetchName Lib "libX11.so.6" (display As IntPtr, window As IntPtr, ByRef name As IntPtr) As Integer
    Private Declare Function XInternAtom Lib "libX11.so.6" (display As IntPtr, name As String, onlyIfExists As Boolean) As IntPtr
    Private Declare Function XSendEvent Lib "libX11.so.6" (display As IntPtr, window As IntPtr, propagate As Boolean, mask As IntPtr, ByRef message As ClientMessage) As Integer
    Private Declare Function XFlush Lib "libX11.so.6" (display As IntPtr) As Integer
    Private Declare Function XCloseDisplay Lib "libX11.so.6" (display As IntPtr) As Integer

    ''' <summary>An X ClientMessage event, padded to the size of an XEvent.</summary>
    <StructLayout(LayoutKind.Sequential, Size:=192)>
    Private Structure ClientMessage
        ''' <summary>
        ''' Laid out like X's client message event; Data holds the first item of the event's data.
        ''' </summary>
        Public Type As Integer
        Public Serial As IntPtr
        Public SendEvent As Integer
        Public Display As IntPtr
        Public Window As IntPtr
        Public MessageType As IntPtr
        Public Format As Integer
        Public Data As IntPtr
    End Structure

    ''' <summary>
    ''' The window's close button: the program runs in a process of its own, and the test asks its
    ''' window to close the way a window manager does, with WM_DELETE_WINDOW.
    ''' </summary>
    <Fact>
    Public Sub ClosingTheWindowEndsTheProgram()
        ' A null name makes Xlib open the display named by the DISPLAY environment variable.
        Dim display = XOpenDisplay(IntPtr.Zero)
        Using program = Process.Start(New ProcessStartInfo("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BAKAPOS.exe") & """") With {.UseShellExecute = False})
            Try
                ' 33 is X's ClientMessage event type; format 32 with the WM_DELETE_WINDOW atom
                ' inside WM_PROTOCOLS is what a window manager sends for the close button.
                Dim close As New ClientMessage With {.Type = 33, .MessageType = XInternAtom(display, "WM_PROTOCOLS", False), .Format = 32, .Data = XInternAtom(display, "WM_DELETE_WINDOW", False)}
                ' Up to 60 rounds of at least 500 ms each, since the window may not exist yet when
                ' the process starts.
                For wait = 1 To 60
                    Dim root, parent, children As IntPtr, count As Integer
                    ' Only the root window's direct children are searched.
                    XQueryTree(display, XDefaultRootWindow(display), root, parent, children, count)
                    For i = 0 To count - 1
                        Dim window = Marshal.ReadIntPtr(children, i * IntPtr.Size), name As IntPtr
                        If XFetchName(display, window, name) <> 0 AndAlso Marshal.PtrToStringAnsi(name) = Title Then
                            close.Window = window
                            ' With an empty event mask, X delivers the event to the client that
                            ' created the window; it is sent again each round until the process
                            ' exits.
                            XSendEvent(display, window, False, IntPtr.Zero, close)
                            XFlush(display)
                        End If
                    Next
                    If program.WaitForExit(500) Then Exit For
                Next
                Assert.True(program.HasExited, "the program still runs after its window was closed")
                ' Closing the window must end the program with exit code 0.
                Assert.Equal(0, program.ExitCode)
            Finally
                ' Kills a program still running so that no process outlives the test, then closes
                ' the display.
                If Not program.HasExited Then program.Kill()
                XCloseDisplay(display)
            End Try
        End Using
    End Sub
End Class
