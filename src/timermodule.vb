''' <summary>
''' Runs a stopwatch whose state is kept in Form1.TimeState (0 stopped, 1 running, 2 paused):
''' StartTime arms a timer and keeps its id in uid for PauseTime to kill, while StopTime records the
''' elapsed DateT and refreshes the labels.
''' </summary>
Module timermodule
    Public uid As Integer
    ' The timer's callback is kept here so that it is not collected while the clock runs.
    Dim TimeProcKeeper As Form1.TimeProcCallback
    Public Function StartTime()
        Form1.CleanLatest_labclick.Enabled = False

        ' Only a stopped clock is reset, so resuming from a pause keeps the elapsed time.
        If Form1.TimeState = 0 Then Form1.DateT = "1970-1-1 00:00:00"
        TimeProcKeeper = AddressOf Form1.TimeProc
        uid = Form1.timeSetEvent(10, 8, TimeProcKeeper, 1, 1)
        Form1.TimeState = 1
        Form1.DontRecordNow_labclick.Enabled = False
        Return 0
    End Function
    Public Function PauseTime()
        Form1.timeKillEvent(uid)
        Form1.DontRecordNow_labclick.Enabled = True
        Form1.TimeState = 2
        Return 0
    End Function
    Public Function StopTime()
        ' Hours are dropped here; 1 min 2.5 s gives 60000 + 2000 + 500 = 62500 ms.
        chengji.RecordMark(Form1.DateT.Minute * 60000 + Form1.DateT.Second * 1000 + Form1.DateT.Millisecond)
        Form1.timeshowlabel.Text = "00:00:00"
        Form1.TimeState = 0
        Form1.avg_labshow.Text = chengji.GenNowMarkAverage
        Form1.daluanformula_labshow.Text = daluanformula.ReturnFormula
        Form1.CleanLatest_labclick.Enabled = True
        Form1.DontRecordNow_labclick.Enabled = False
        Return 0
    End Function

End Module
