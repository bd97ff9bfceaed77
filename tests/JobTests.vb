''' <summary>One test for each job in shared/jobs.md, run on the program's own MainWindow.</summary>
Public Class JobTests

    ''' <summary>Runs the action while a timer reads and closes each message box it opens, as "caption|text".</summary>
    Private Shared Function Boxes(action As Action) As List(Of String)
        Dim seen As New List(Of String)
        ' The WinForms timer ticks on the UI thread, so it fires only while the action pumps
        ' messages; a modal box runs its own loop, which lets the tick read and close it within
        ' about 50 ms.
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick,
            Sub()
                ' ToList copies Application.OpenForms before any Close changes that collection.
                ' Every open form other than MainWindow is treated as a box.
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If Not TypeOf f Is MainWindow Then
                        ' This depends on each such form having a private instance field named
                        ' msgbox_text.
                        seen.Add(f.Text & "|" & f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                        f.Close()
                    End If
                Next
            End Sub
        closer.Start()
        action()
        ' Disposing stops the ticks, so boxes opened after the action returns are neither closed
        ' nor recorded.
        closer.Dispose()
        Return seen
    End Function

    ''' <summary>Pumps messages until the condition holds, failing after 20 seconds; returns the boxes shown meanwhile.</summary>
    Private Shared Function PumpUntil(done As Func(Of Boolean)) As List(Of String)
        Dim deadline = DateTime.Now.AddSeconds(20)
        Dim shown = Boxes(
            Sub()
                ' DoEvents delivers pending ticks, including CountTimer's and the closer's, while
                ' Sleep keeps the loop from spinning.
                While Not done() AndAlso DateTime.Now < deadline
                    Application.DoEvents()
                    Threading.Thread.Sleep(10)
                End While
            End Sub)
        ' Checking done again makes a 20-second timeout fail here instead of returning quietly.
        Assert.True(done())
        Return shown
    End Function

    ''' <summary>
    ''' Checks the state after 終了 or a first close: the window is off-screen, fully transparent and
    ''' out of the taskbar, and CountTimer is set to 300000 ms.
    ''' </summary>
    Private Shared Sub AssertHiddenAndWaiting(w As MainWindow)
        Assert.True(w.TopMost)
        Assert.Equal(0.0, w.Opacity)
        Assert.False(w.ShowInTaskbar)
        Assert.Equal(New Point(-800, -800), w.Location)
        Assert.Equal("EndWindows", w.Text)
        Assert.True(w.CountTimer.Enabled)
        Assert.Equal(300000, w.CountTimer.Interval)
    End Sub

    ''' <summary>Hides the window with 終了 and lets the first tick come at once.</summary>
    Private Shared Sub StartCountdown(w As MainWindow)
        w.Show()
        w.LauncherButton6.PerformClick()
        ' Dropping the interval to 10 ms brings the first tick into the pump instead of minutes
        ' later. CountLable turning visible marks that tick, and no box may appear.
        w.CountTimer.Interval = 10
        Assert.Empty(PumpUntil(Function() w.CountLable.Visible))
    End Sub

    <Fact>
    Public Sub Job1_StartOpensTheLauncher()
        Dim seen As MainWindow = Nothing
        Dim shown As Boolean
        ' MainWindow.Main blocks in its message loop until ExitThread, so this probe inspects the
        ' window from inside that loop and disposes itself to fire once.
        Dim probe As New Timer With {.Interval = 100}
        AddHandler probe.Tick,
            Sub()
                probe.Dispose()
                seen = Application.OpenForms.OfType(Of MainWindow).FirstOrDefault()
                shown = seen IsNot Nothing AndAlso seen.Visible AndAlso seen.LauncherLable.Visible
                Application.ExitThread()
            End Sub
        probe.Start()
        MainWindow.Main()
        Assert.True(shown)
        Assert.Equal("ランチャー", seen.Text)
        Assert.Equal({"メモ帳", "ペイント", "IE", "電源を切る", "寝る", "終了"},
                     {seen.LauncherButton1, seen.LauncherButton2, seen.LauncherButton3, seen.LauncherButton4, seen.LauncherButton5, seen.LauncherButton6}.Select(Function(b) b.Text))
        ' A fresh Form carries the default icon, so a different icon shows that one was set.
        Assert.NotSame(New Form().Icon, seen.Icon)
        seen.Dispose()
    End Sub

    <Fact>
    Public Sub Job2_LauncherButtonsTellTheirJokes()
        Using w As New MainWindow
            w.Show()
            Dim buttons = {w.LauncherButton1, w.LauncherButton2, w.LauncherButton3, w.LauncherButton4, w.LauncherButton5}
            Dim lines = {"メモ帳なら100円均一の手帳を使おう。", "絵はノートに描こう。", "IEってインスタントエビフライの略？", "電源をぶち抜けっ！", "おやすみなさいませ。"}
            For i = 0 To 4
                ' Single fails unless each click opens exactly one box, and index 1 of the split
                ' is the text part.
                Dim shown = Boxes(AddressOf buttons(i).PerformClick)
                Assert.Equal(lines(i), shown.Single().Split("|"c)(1))
                Assert.Equal("ランチャー", w.Text)
                Assert.Equal(1.0, w.Opacity)
                Assert.False(w.CountTimer.Enabled)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Job3_EndButtonHidesTheWindow()
        Using w As New MainWindow
            w.Show()
            w.LauncherButton6.PerformClick()
            AssertHiddenAndWaiting(w)
        End Using
    End Sub

    <Fact>
    Public Sub Job4_ClosingHidesThenIsIgnored()
        Using w As New MainWindow
            w.Show()
            ' The first close opens no box and leaves the hidden waiting state. The second is
            ' ignored and leaves the window undisposed.
            Assert.Empty(Boxes(AddressOf w.Close))
            AssertHiddenAndWaiting(w)
            Assert.Empty(Boxes(AddressOf w.Close))
            Assert.False(w.IsDisposed)
            AssertHiddenAndWaiting(w)
        End Using
    End Sub

    <Fact>
    Public Sub Job5_FirstTickShowsTheCountdown()
        Using w As New MainWindow
            StartCountdown(w)
            Assert.Equal(New Point(0, 0), w.Location)
            Assert.Equal(1.0, w.Opacity)
            Assert.False(w.LauncherLable.Visible)
            Assert.DoesNotContain({w.LauncherButton1, w.LauncherButton2, w.LauncherButton3, w.LauncherButton4, w.LauncherButton5, w.LauncherButton6}, Function(b) b.Visible)
            Assert.True(w.MessageLable.Visible AndAlso w.CountdownLable.Visible AndAlso w.SecLable.Visible AndAlso w.MessageGroupBox.Visible)
            ' The three labels read as one line, and the count starts at 120.
            Assert.Equal("強制終了まで：120秒", w.CountdownLable.Text & w.CountLable.Text & w.SecLable.Text)
            Assert.Equal(1000, w.CountTimer.Interval)
        End Using
    End Sub

    <Fact>
    Public Sub Job6_CountdownRunsAndRefusesToClose()
        Using w As New MainWindow
            StartCountdown(w)
            ' At 100 ms per tick, stopping once the text leaves "120" shows that one tick
            ' subtracts one, giving 119.
            w.CountTimer.Interval = 100
            Assert.Empty(PumpUntil(Function() w.CountLable.Text <> "120"))
            w.CountTimer.Stop()
            Assert.Equal("119", w.CountLable.Text)
            Assert.Equal({"EndWindows|終了できません。"}, Boxes(AddressOf w.Close))
            Assert.False(w.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub Job7_RevealThenCloseEnds()
        Using w As New MainWindow
            StartCountdown(w)
            ' From "2", two 10 ms ticks reach "0" (2 → 1 → 0). Exactly one box then appears, and
            ' the timer stops.
            w.CountLable.Text = "2"
            w.CountTimer.Interval = 10
            Assert.StartsWith("すいません。|これは5分前あなたが終了させた", PumpUntil(Function() w.CountLable.Text = "0").Single())
            Assert.False(w.CountTimer.Enabled)
            Assert.False(w.TopMost)
            Assert.True(w.ControlBox)
            ' Once the count is over, a close shows no box and disposes the window.
            Assert.Empty(Boxes(AddressOf w.Close))
            Assert.True(w.IsDisposed)
        End Using
    End Sub
End Class
