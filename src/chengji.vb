''' <summary>
''' Keeps a list of recorded times in milliseconds and shows them on Form1: the fastest, the
''' slowest, the average, the count, and the latest times in a ring of twenty panel labels. NowMark
''' always ends in one spare slot holding 0, so its length minus one, from GetLatestMark, is the
''' number of recorded times. RecordMark writes a time into that spare slot and grows the array. It
''' then refreshes the fastest, slowest and count labels and calls RecordPanelLabMark to fill the
''' next panel label. CleanLatest drops the last time, blanks its panel label and steps the ring
''' back. Each time becomes text by adding it to the epoch in Form1.DateT and formatting the result
''' as mm:ss:ff.
''' </summary>
Module chengji
    ''' <summary>
    ''' Recorded times in milliseconds, followed by one spare slot holding 0; it starts with only
    ''' the spare slot.
    ''' </summary>
    Private NowMark(0) As Integer
    ''' <summary>
    ''' Running result shared by GenFastest and GenSlowest; each overwrites it, so it holds
    ''' whichever of the two ran last.
    ''' </summary>
    Private Fastest As Integer = 0
    Private FastestCache(0) As Integer
    Private SlowestCache(0) As Integer
    ''' <summary>
    ''' Number, 1 to 20, of the panel label that shows the latest time.
    ''' </summary>
    Private OneTo20MarkTimes As Integer = 1
    Public Function RecordMark(a As Integer)
        ' The spare slot takes the time, and growing by one adds a new zero spare slot, so [1000,
        ' 0] with a = 2000 becomes [1000, 2000, 0].
        NowMark(GetLatestMark()) = a
        ReDim Preserve NowMark(NowMark.Length())
        ' Form1.DateT is reset to the epoch before each conversion, so the shown value is only the
        ' milliseconds added.
        Form1.DateT = "1970-1-1 00:00:00"
        Form1.DateT = Form1.DateT.AddMilliseconds(GenFastest)
        Form1.fastest_labshow.Text = Form1.DateT.ToString("mm:ss:ff")
        Form1.times_labshow.Text = "第" & GetLatestMark() & "次"
        Form1.DateT = "1970-1-1 00:00:00"
        Form1.DateT = Form1.DateT.AddMilliseconds(GenSlowest)
        Form1.slowest_labshow.Text = Form1.DateT.ToString("mm:ss:ff")
        RecordPanelLabMark()
        Return 0
    End Function
    Public Function GenNowMarkAverage()
        Dim MarkAdder As Integer, CountTimes As Integer
        ' The loop also adds the trailing spare slot, which is 0, so the sum is only the recorded
        ' times.
        While CountTimes <> NowMark.Length()
            MarkAdder = MarkAdder + NowMark(CountTimes)
            CountTimes = CountTimes + 1
        End While
        Form1.DateT = "1970-1-1 00:00:00"
        ' With no times the length is 1 and the sum is 0, so dividing by 1 shows 00:00:00 instead
        ' of dividing by zero. Otherwise the sum is divided by the count: [1000, 2000, 0] gives
        ' 3000 / 2 = 1500 ms, shown as 00:01:50.
        If CountTimes = 1 Then
            Form1.DateT = Form1.DateT.AddMilliseconds(MarkAdder / CountTimes)
        Else
            Form1.DateT = Form1.DateT.AddMilliseconds(MarkAdder / (CountTimes - 1))
        End If
        Return Form1.DateT.ToString("mm:ss:ff")
    End Function
    Public Function GetLatestMark()
        Return NowMark.Length() - 1
    End Function
    Public Function GenSlowest()
        Dim count As Integer = 0
        Fastest = NowMark(0)
        ' Scans only indexes below GetLatestMark, which leaves out the spare slot; with no times
        ' it returns NowMark(0), which is 0.
        While count < GetLatestMark()
            If Fastest < NowMark(count) Then
                Fastest = NowMark(count)
                count = count + 1
            Else
                count = count + 1
            End If
        End While
        Return Fastest
    End Function
    Public Function GenFastest()
        Dim count As Integer = 0
        Fastest = NowMark(0)
        ' Same scan as GenSlowest but keeps the smaller value, so the spare 0 has to stay out of
        ' range or it would always be the minimum.
        While count < GetLatestMark()
            If Fastest > NowMark(count) Then
                Fastest = NowMark(count)
                count = count + 1
            Else
                count = count + 1
            End If
        End While
        Return Fastest
    End Function
    Public Function CleanLatest()
        ' Shrinking to upper bound Length - 3 drops both the spare slot and the last time, and the
        ' next line adds a new spare: [1000, 2000, 0] becomes [1000], then [1000, 0]. At least one
        ' recorded time is needed here; CleanLatest_labclick is enabled below only while a time
        ' remains.
        ReDim Preserve NowMark(NowMark.Length() - 3)
        ReDim Preserve NowMark(NowMark.Length())
        ' This clears the panel label that showed the removed time, and steps back to the label
        ' before it, so the next time goes into the cleared one.
        CleanPanelLabMark(OneTo20MarkTimes)
        ' Steps back one within 1 to 20 with wrap: 5 gives 23 Mod 20 + 1 = 4, and 1 gives 19 Mod
        ' 20 + 1 = 20.
        OneTo20MarkTimes = (OneTo20MarkTimes + 18) Mod 20 + 1
        Form1.DateT = "1970-1-1 00:00:00"
        Form1.DateT = Form1.DateT.AddMilliseconds(GenFastest)
        Form1.fastest_labshow.Text = Form1.DateT.ToString("mm:ss:ff")
        Form1.times_labshow.Text = "第" & GetLatestMark() & "次"
        Form1.DateT = "1970-1-1 00:00:00"
        Form1.DateT = Form1.DateT.AddMilliseconds(GenSlowest)
        Form1.slowest_labshow.Text = Form1.DateT.ToString("mm:ss:ff")
        Form1.avg_labshow.Text = GenNowMarkAverage()
        ' Removal is allowed again only while at least one time remains.
        If GetLatestMark() > 0 Then
            Form1.CleanLatest_labclick.Enabled = True
        Else
            Form1.CleanLatest_labclick.Enabled = False
        End If
        Return 0
    End Function
    Public Function RecordPanelLabMark()
        ' Up to twenty times, the label number equals the count, so the third time goes to label
        ' 3. After that it moves on by one and wraps from 20 back to 1, so the 21st time
        ' overwrites label 1.
        If GetLatestMark() <= 20 Then
            OneTo20MarkTimes = GetLatestMark()
        ElseIf OneTo20MarkTimes <> 20 Then
            OneTo20MarkTimes = OneTo20MarkTimes + 1
        Else
            OneTo20MarkTimes = 1
        End If
        Dim ts As Integer
        If GetLatestMark() = 0 Then
            ts = 0
        Else
            ' The time just recorded sits one below the spare slot.
            ts = NowMark(GetLatestMark() - 1)
        End If
        ' Only the label matching OneTo20MarkTimes changes; a value outside 1 to 20 changes none.
        If OneTo20MarkTimes = 1 Then : Form1.marklab1.Text = RecordPanelLabMark_ChangeFormat(ts) : End If
        If OneTo20MarkTimes = 2 Then : Form1.marklab2.Text = RecordPanelLabMark_ChangeFormat(ts) : End If
        If OneTo20MarkTimes = 3 Then : Form1.marklab3.Text = RecordPanelLabMark_ChangeFormat(ts) : End If
        If OneTo20MarkTimes = 4 Then : Form1.marklab4.Text = RecordPanelLabMark_ChangeFormat(ts) : End If
        If OneTo20MarkTimes = 5 Then : Form1.marklab5.Text = RecordPanelLabMark_ChangeFormat(ts) : End If
        If OneTo20MarkTimes = 6 Then : Form1.marklab6.Text = RecordPanelLabMark_ChangeFormat(ts) : End If
        If OneTo20MarkTimes = 7 Then : Form1.marklab7.Text = RecordPanelLabMark_ChangeFormat(ts) : End If
        If OneTo20MarkTimes = 8 Then : Form1.marklab8.Text = RecordPanelLabMark_ChangeFormat(ts) : End If
        If OneTo20MarkTimes = 9 Then : Form1.marklab9.Text = RecordPanelLabMark_ChangeFormat(ts) : End If
        If OneTo20MarkTimes = 10 Then : Form1.marklab10.Text = RecordPanelLabMark_ChangeFormat(ts) : End If
        If OneTo20MarkTimes = 11 Then : Form1.marklab11.Text = RecordPanelLabMark_ChangeFormat(ts) : End If
        If OneTo20MarkTimes = 12 Then : Form1.marklab12.Text = RecordPanelLabMark_ChangeFormat(ts) : End If
        If OneTo20MarkTimes = 13 Then : Form1.marklab13.Text = RecordPanelLabMark_ChangeFormat(ts) : End If
        If OneTo20MarkTimes = 14 Then : Form1.marklab14.Text = RecordPanelLabMark_ChangeFormat(ts) : End If
        If OneTo20MarkTimes = 15 Then : Form1.marklab15.Text = RecordPanelLabMark_ChangeFormat(ts) : End If
        If OneTo20MarkTimes = 16 Then : Form1.marklab16.Text = RecordPanelLabMark_ChangeFormat(ts) : End If
        If OneTo20MarkTimes = 17 Then : Form1.marklab17.Text = RecordPanelLabMark_ChangeFormat(ts) : End If
        If OneTo20MarkTimes = 18 Then : Form1.marklab18.Text = RecordPanelLabMark_ChangeFormat(ts) : End If
        If OneTo20MarkTimes = 19 Then : Form1.marklab19.Text = RecordPanelLabMark_ChangeFormat(ts) : End If
        If OneTo20MarkTimes = 20 Then : Form1.marklab20.Text = RecordPanelLabMark_ChangeFormat(ts) : End If
        Return 0
    End Function
    Public Function RecordPanelLabMark_ChangeFormat(a As Integer)
        ' mm is minutes within the hour and ff is hundredths, truncated: 1234 ms gives 00:01:23,
        ' and 61500 ms gives 01:01:50.
        Form1.DateT = "1970-1-1 00:00:00"
        Form1.DateT = Form1.DateT.AddMilliseconds(a)
        Return Form1.DateT.ToString("mm:ss:ff")
    End Function
    Public Function CleanPanelLabMark(a As Integer)
        ' Puts back the zero text for label a; an a outside 1 to 20 changes nothing.
        If a = 1 Then : Form1.marklab1.Text = "00:00:00" : End If
        If a = 2 Then : Form1.marklab2.Text = "00:00:00" : End If
        If a = 3 Then : Form1.marklab3.Text = "00:00:00" : End If
        If a = 4 Then : Form1.marklab4.Text = "00:00:00" : End If
        If a = 5 Then : Form1.marklab5.Text = "00:00:00" : End If
        If a = 6 Then : Form1.marklab6.Text = "00:00:00" : End If
        If a = 7 Then : Form1.marklab7.Text = "00:00:00" : End If
        If a = 8 Then : Form1.marklab8.Text = "00:00:00" : End If
        If a = 9 Then : Form1.marklab9.Text = "00:00:00" : End If
        If a = 10 Then : Form1.marklab10.Text = "00:00:00" : End If
        If a = 11 Then : Form1.marklab11.Text = "00:00:00" : End If
        If a = 12 Then : Form1.marklab12.Text = "00:00:00" : End If
        If a = 13 Then : Form1.marklab13.Text = "00:00:00" : End If
        If a = 14 Then : Form1.marklab14.Text = "00:00:00" : End If
        If a = 15 Then : Form1.marklab15.Text = "00:00:00" : End If
        If a = 16 Then : Form1.marklab16.Text = "00:00:00" : End If
        If a = 17 Then : Form1.marklab17.Text = "00:00:00" : End If
        If a = 18 Then : Form1.marklab18.Text = "00:00:00" : End If
        If a = 19 Then : Form1.marklab19.Text = "00:00:00" : End If
        If a = 20 Then : Form1.marklab20.Text = "00:00:00" : End If
        Return 0
    End Function


End Module
