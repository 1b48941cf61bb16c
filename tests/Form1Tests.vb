<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives a real Form1 together with the chengji and daluanformula modules, whose state outlives
''' each test, so tests in this assembly run one at a time.
''' </summary>
Public Class Form1Tests
    ' The window the modules use: this thread's default instance, new for each test.
    Private f As Form1

    Private Sub Open()
        ' chengji's times are shared by all tests: each starts with none.
        While chengji.GetLatestMark() > 0 : chengji.CleanLatest() : End While
        ' Dropping the default instance makes the next read build a fresh Form1.
        Global.稻草魔方计时器.My.MyProject.Forms.Form1 = Nothing
        f = Global.稻草魔方计时器.My.MyProject.Forms.Form1
        ' Showing the form raises Load, which fills in the scramble, and creates the window handle
        ' that BeginInvoke posts to.
        f.Show()
    End Sub

    Private Shared Sub Raise(c As Control, name As String, e As EventArgs)
        ' Calls the protected On method through reflection, as a real key press or click would, so
        ' the form's Handles methods run.
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    Private Sub Press(key As Keys)
        ' The key goes to the form itself rather than to any focused control.
        Raise(f, "OnKeyDown", New KeyEventArgs(key))
    End Sub

    ' Lets the clock run, with a garbage collection on the way, and handles what it posts.
    Private Shared Sub Run(ms As Integer)
        Dim until As Date = Now.AddMilliseconds(ms)
        ' A collection while the clock runs means a test passes only if the callback keeps working
        ' afterwards.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        While Now < until
            ' DoEvents handles the label updates TimeProc posted, so they run here on the window's
            ' thread.
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        End While
    End Sub

    <Fact>
    Public Sub StartShowsAScrambleAndZeroes()
        Open()
        Assert.NotEqual("", f.daluanformula_labshow.Text)
        For Each l In {f.timeshowlabel, f.fastest_labshow, f.slowest_labshow, f.avg_labshow, f.marklab1, f.marklab20}
            Assert.Equal("00:00:00", l.Text)
        Next
        Assert.Equal("第0次", f.times_labshow.Text)
        Assert.False(f.CleanLatest_labclick.Enabled)
        Assert.False(f.DontRecordNow_labclick.Enabled)
    End Sub

    <Fact>
    Public Sub ScrambleHas25MovesWithNoRepeatOrOppositeFaces()
        ' Maps each face to the faces that may not follow it: itself, plus its opposite for R/L
        ' and U/D; F has no opposite among these letters.
        Dim faces As New Dictionary(Of Char, String) From {{"R"c, "RL"}, {"L"c, "RL"}, {"U"c, "UD"}, {"D"c, "UD"}, {"F"c, "F"}}
        Dim seen As String = ""
        ' Across 100 scrambles, 2,500 moves must use every face and both suffixes.
        For n = 1 To 100
            Dim moves = daluanformula.ReturnFormula().Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
            Assert.Equal(25, moves.Length)
            For i = 0 To 24
                Assert.Matches("^[RLFUD]['2]?$", moves(i))
                If i > 0 Then Assert.DoesNotContain(moves(i)(0), faces(moves(i - 1)(0)))
                seen &= moves(i)
            Next
        Next
        For Each c In "RLFUD'2"
            Assert.Contains(CStr(c), seen)
        Next
    End Sub

    <Fact>
    Public Sub RecordedTimesShowStatisticsAndRecentTimes()
        Open()
        ' Times are in milliseconds, so 12000 shows as "00:12:00".
        chengji.RecordMark(12000)
        chengji.RecordMark(15000)
        Assert.Equal("00:12:00", f.fastest_labshow.Text)
        Assert.Equal("00:15:00", f.slowest_labshow.Text)
        ' (12000 + 15000) / 2 = 13500 ms, shown as "00:13:50".
        Assert.Equal("00:13:50", chengji.GenNowMarkAverage())
        Assert.Equal("第2次", f.times_labshow.Text)
        Assert.Equal("00:15:00", f.marklab2.Text)
        ' Time n lands in slot ((n - 1) mod 20) + 1, so time 21 overwrites marklab1 while marklab2
        ' keeps time 2.
        For n = 3 To 21 : chengji.RecordMark(n * 1000) : Next
        Assert.Equal("00:20:00", f.marklab20.Text)
        Assert.Equal("00:21:00", f.marklab1.Text)
        Assert.Equal("00:15:00", f.marklab2.Text)
    End Sub

    <Fact>
    Public Sub RemoveLatestRecomputesAndClearsItsLabel()
        Open()
        chengji.RecordMark(12000)
        chengji.RecordMark(15000)
        ' Removing 15000 leaves only 12000, so the slowest time and the average are both 12000 and
        ' slot 2 is cleared.
        Raise(f.CleanLatest_labclick, "OnClick", EventArgs.Empty)
        Assert.Equal("第1次", f.times_labshow.Text)
        Assert.Equal("00:12:00", f.slowest_labshow.Text)
        Assert.Equal("00:12:00", f.avg_labshow.Text)
        Assert.Equal("00:00:00", f.marklab2.Text)
        Assert.True(f.CleanLatest_labclick.Enabled)
        Raise(f.CleanLatest_labclick, "OnClick", EventArgs.Empty)
        Assert.Equal("第0次", f.times_labshow.Text)
        Assert.Equal("00:00:00", f.avg_labshow.Text)
        Assert.Equal("00:00:00", f.marklab1.Text)
        Assert.False(f.CleanLatest_labclick.Enabled)
    End Sub

    <Fact>
    Public Sub RemoveLatestPastTwentyKeepsTheOtherRecentTimes()
        Open()
        ' Time 22 sits in slot 2; removing it clears only that slot, and the next time, 30000,
        ' fills slot 2 again.
        For n = 1 To 22 : chengji.RecordMark(n * 1000) : Next
        Raise(f.CleanLatest_labclick, "OnClick", EventArgs.Empty)
        Assert.Equal("00:00:00", f.marklab2.Text)
        Assert.Equal("00:03:00", f.marklab3.Text)
        chengji.RecordMark(30000)
        Assert.Equal("00:30:00", f.marklab2.Text)
    End Sub

    <Fact>
    Public Sub SpaceTimesAndEnterRecordsTheSolve()
        Open()
        Dim scramble = f.daluanformula_labshow.Text
        Dim offThread As Boolean
        ' Notes whether any change to the label happened off the window's thread.
        AddHandler f.timeshowlabel.TextChanged, Sub() offThread = offThread Or f.InvokeRequired
        Press(Keys.Space)
        Run(300)
        ' Enter while running (state 1) must leave the clock running.
        Press(Keys.Enter)
        Assert.Equal(1, f.TimeState)
        Assert.Matches("^\d\d:\d\d:\d\d$", f.timeshowlabel.Text)
        Assert.NotEqual("00:00:00", f.timeshowlabel.Text)
        Assert.False(offThread)
        Press(Keys.Space)
        Run(50)
        ' Extra running time after the pause must not change what Enter records, which has to
        ' equal this shown value.
        Dim shown = f.timeshowlabel.Text
        Run(50)
        Press(Keys.Enter)
        Assert.Equal("00:00:00", f.timeshowlabel.Text)
        Assert.Equal("第1次", f.times_labshow.Text)
        For Each l In {f.fastest_labshow, f.slowest_labshow, f.avg_labshow, f.marklab1}
            Assert.Equal(shown, l.Text)
        Next
        ' Stopping is expected to bring a new scramble.
        Assert.NotEqual(scramble, f.daluanformula_labshow.Text)
        Assert.True(f.CleanLatest_labclick.Enabled)
    End Sub

    <Fact>
    Public Sub SpaceResumesFromTheElapsedTime()
        Open()
        Press(Keys.Space) : Run(300) : Press(Keys.Space)
        ' Resuming for 100 ms must pass 300 ms plus 50; restarting at zero would leave DateT near
        ' 100 ms and fail.
        Dim paused = f.DateT
        Press(Keys.Space) : Run(100) : Press(Keys.Space)
        Assert.True(f.DateT > paused.AddMilliseconds(50))
    End Sub

    <Fact>
    Public Sub ClosingTheWindowStopsARunningClock()
        Open()
        Press(Keys.Space) : Run(50)
        f.Close()
        ' After closing, further waiting must leave DateT unchanged.
        Dim stopped = f.DateT
        Run(50)
        Assert.Equal(stopped, f.DateT)
    End Sub

    <Fact>
    Public Sub DontRecordNowDropsThePausedAttempt()
        Open()
        chengji.RecordMark(12000)
        Press(Keys.Space) : Run(100) : Press(Keys.Space)
        Raise(f.DontRecordNow_labclick, "OnClick", EventArgs.Empty)
        Assert.Equal("00:00:00", f.timeshowlabel.Text)
        Assert.Equal(0, f.TimeState)
        ' The one time recorded before the dropped attempt is still the only time kept.
        Assert.Equal(1, chengji.GetLatestMark())
        Assert.False(f.DontRecordNow_labclick.Enabled)
        Assert.True(f.CleanLatest_labclick.Enabled)
    End Sub
End Class
