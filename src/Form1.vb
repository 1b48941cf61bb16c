''' <summary>
''' Runs a solve stopwatch: Space calls PauseTime while TimeState is 1 and StartTime otherwise, and
''' Enter calls StopTime only from the paused state 2. TimeProc fits the winmm timer callback
''' signature, adds 10 ms to DateT on each call and posts the mm:ss:ff text to timeshowlabel.
''' Loading the window shows a scramble from daluanformula, and the two clickable labels drop the
''' latest time kept by chengji or discard a paused attempt.
''' </summary>
Public Class Form1
    Public DateT As Date
    ''' <summary>0 stopped, 1 running, 2 paused.</summary>
    Public TimeState As Integer

    Public Delegate Sub TimeProcCallback(uID As Integer, uMsg As Integer, dwUser As Integer, dw1 As Integer, dw2 As Integer)
    Public Declare Function timeSetEvent Lib "winmm.dll" (uDelay As Integer, uResolution As Integer, lpFunction As TimeProcCallback, dwUser As Integer, uFlags As Integer) As Integer
    Public Declare Function timeKillEvent Lib "winmm.dll" (uID As Integer) As Integer

    Public Sub TimeProc(uID As Integer, uMsg As Integer, dwUser As Integer, dw1 As Integer, dw2 As Integer)
        ' This runs on the timer's thread, so the label is set on the window's thread.
        DateT = DateT.AddMilliseconds(10)
        ' The ff field shows hundredths, so after 615 calls DateT holds 6,150 ms and shows
        ' "00:06:15".
        Dim t As String = DateT.ToString("mm:ss:ff")
        BeginInvoke(New MethodInvoker(Sub() timeshowlabel.Text = t))
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        daluanformula_labshow.Text = daluanformula.ReturnFormula
    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' A running clock is stopped, so that its callback no longer reaches the closed window.
        If TimeState = 1 Then PauseTime()
    End Sub

    Private Sub Form1_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Space Then
            If TimeState = 1 Then PauseTime() Else StartTime()
        ElseIf e.KeyCode = Keys.Enter And TimeState = 2 Then
            StopTime()
        End If
    End Sub

    Private Sub CleanLatest_labclick_Click(sender As Object, e As EventArgs) Handles CleanLatest_labclick.Click
        chengji.CleanLatest()
    End Sub

    Private Sub DontRecordNow_labclick_Click(sender As Object, e As EventArgs) Handles DontRecordNow_labclick.Click
        timeshowlabel.Text = "00:00:00"
        ' Resetting to 0 without calling StopTime leaves the paused attempt unrecorded.
        TimeState = 0
        DontRecordNow_labclick.Enabled = False
        ' Enabled only while chengji still reports at least one time.
        CleanLatest_labclick.Enabled = chengji.GetLatestMark() > 0
    End Sub
End Class
