<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.daluanformula_labshow = New System.Windows.Forms.Label()
        Me.timeshowlabel = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.fastest_labshow = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.slowest_labshow = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.avg_labshow = New System.Windows.Forms.Label()
        Me.times_labshow = New System.Windows.Forms.Label()
        Me.CleanLatest_labclick = New System.Windows.Forms.Label()
        Me.DontRecordNow_labclick = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.marklab1 = New System.Windows.Forms.Label()
        Me.marklab2 = New System.Windows.Forms.Label()
        Me.marklab3 = New System.Windows.Forms.Label()
        Me.marklab4 = New System.Windows.Forms.Label()
        Me.marklab5 = New System.Windows.Forms.Label()
        Me.marklab6 = New System.Windows.Forms.Label()
        Me.marklab7 = New System.Windows.Forms.Label()
        Me.marklab8 = New System.Windows.Forms.Label()
        Me.marklab9 = New System.Windows.Forms.Label()
        Me.marklab10 = New System.Windows.Forms.Label()
        Me.marklab11 = New System.Windows.Forms.Label()
        Me.marklab12 = New System.Windows.Forms.Label()
        Me.marklab13 = New System.Windows.Forms.Label()
        Me.marklab14 = New System.Windows.Forms.Label()
        Me.marklab15 = New System.Windows.Forms.Label()
        Me.marklab16 = New System.Windows.Forms.Label()
        Me.marklab17 = New System.Windows.Forms.Label()
        Me.marklab18 = New System.Windows.Forms.Label()
        Me.marklab19 = New System.Windows.Forms.Label()
        Me.marklab20 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'daluanformula_labshow
        '
        Me.daluanformula_labshow.Font = New System.Drawing.Font("宋体", 12.0!)
        Me.daluanformula_labshow.Location = New System.Drawing.Point(12, 9)
        Me.daluanformula_labshow.Name = "daluanformula_labshow"
        Me.daluanformula_labshow.Size = New System.Drawing.Size(776, 44)
        Me.daluanformula_labshow.TabIndex = 0
        Me.daluanformula_labshow.Text = ""
        '
        'timeshowlabel
        '
        Me.timeshowlabel.AutoSize = True
        Me.timeshowlabel.Font = New System.Drawing.Font("宋体", 48.0!)
        Me.timeshowlabel.Location = New System.Drawing.Point(240, 60)
        Me.timeshowlabel.Name = "timeshowlabel"
        Me.timeshowlabel.TabIndex = 1
        Me.timeshowlabel.Text = "00:00:00"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 160)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "最快"
        '
        'fastest_labshow
        '
        Me.fastest_labshow.AutoSize = True
        Me.fastest_labshow.Location = New System.Drawing.Point(60, 160)
        Me.fastest_labshow.Name = "fastest_labshow"
        Me.fastest_labshow.TabIndex = 3
        Me.fastest_labshow.Text = "00:00:00"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 185)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "最慢"
        '
        'slowest_labshow
        '
        Me.slowest_labshow.AutoSize = True
        Me.slowest_labshow.Location = New System.Drawing.Point(60, 185)
        Me.slowest_labshow.Name = "slowest_labshow"
        Me.slowest_labshow.TabIndex = 5
        Me.slowest_labshow.Text = "00:00:00"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 210)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "平均"
        '
        'avg_labshow
        '
        Me.avg_labshow.AutoSize = True
        Me.avg_labshow.Location = New System.Drawing.Point(60, 210)
        Me.avg_labshow.Name = "avg_labshow"
        Me.avg_labshow.TabIndex = 7
        Me.avg_labshow.Text = "00:00:00"
        '
        'times_labshow
        '
        Me.times_labshow.AutoSize = True
        Me.times_labshow.Location = New System.Drawing.Point(12, 235)
        Me.times_labshow.Name = "times_labshow"
        Me.times_labshow.TabIndex = 8
        Me.times_labshow.Text = "第0次"
        '
        'CleanLatest_labclick
        '
        Me.CleanLatest_labclick.AutoSize = True
        Me.CleanLatest_labclick.Enabled = False
        Me.CleanLatest_labclick.Location = New System.Drawing.Point(12, 270)
        Me.CleanLatest_labclick.Name = "CleanLatest_labclick"
        Me.CleanLatest_labclick.TabIndex = 9
        Me.CleanLatest_labclick.Text = "删除最近一次"
        '
        'DontRecordNow_labclick
        '
        Me.DontRecordNow_labclick.AutoSize = True
        Me.DontRecordNow_labclick.Enabled = False
        Me.DontRecordNow_labclick.Location = New System.Drawing.Point(12, 295)
        Me.DontRecordNow_labclick.Name = "DontRecordNow_labclick"
        Me.DontRecordNow_labclick.TabIndex = 10
        Me.DontRecordNow_labclick.Text = "本次不记录"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.marklab1)
        Me.Panel1.Controls.Add(Me.marklab2)
        Me.Panel1.Controls.Add(Me.marklab3)
        Me.Panel1.Controls.Add(Me.marklab4)
        Me.Panel1.Controls.Add(Me.marklab5)
        Me.Panel1.Controls.Add(Me.marklab6)
        Me.Panel1.Controls.Add(Me.marklab7)
        Me.Panel1.Controls.Add(Me.marklab8)
        Me.Panel1.Controls.Add(Me.marklab9)
        Me.Panel1.Controls.Add(Me.marklab10)
        Me.Panel1.Controls.Add(Me.marklab11)
        Me.Panel1.Controls.Add(Me.marklab12)
        Me.Panel1.Controls.Add(Me.marklab13)
        Me.Panel1.Controls.Add(Me.marklab14)
        Me.Panel1.Controls.Add(Me.marklab15)
        Me.Panel1.Controls.Add(Me.marklab16)
        Me.Panel1.Controls.Add(Me.marklab17)
        Me.Panel1.Controls.Add(Me.marklab18)
        Me.Panel1.Controls.Add(Me.marklab19)
        Me.Panel1.Controls.Add(Me.marklab20)
        Me.Panel1.Location = New System.Drawing.Point(200, 160)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(588, 160)
        Me.Panel1.TabIndex = 11
        '
        'marklab1
        '
        Me.marklab1.AutoSize = True
        Me.marklab1.Location = New System.Drawing.Point(10, 10)
        Me.marklab1.Name = "marklab1"
        Me.marklab1.TabIndex = 0
        Me.marklab1.Text = "00:00:00"
        '
        'marklab2
        '
        Me.marklab2.AutoSize = True
        Me.marklab2.Location = New System.Drawing.Point(125, 10)
        Me.marklab2.Name = "marklab2"
        Me.marklab2.TabIndex = 1
        Me.marklab2.Text = "00:00:00"
        '
        'marklab3
        '
        Me.marklab3.AutoSize = True
        Me.marklab3.Location = New System.Drawing.Point(240, 10)
        Me.marklab3.Name = "marklab3"
        Me.marklab3.TabIndex = 2
        Me.marklab3.Text = "00:00:00"
        '
        'marklab4
        '
        Me.marklab4.AutoSize = True
        Me.marklab4.Location = New System.Drawing.Point(355, 10)
        Me.marklab4.Name = "marklab4"
        Me.marklab4.TabIndex = 3
        Me.marklab4.Text = "00:00:00"
        '
        'marklab5
        '
        Me.marklab5.AutoSize = True
        Me.marklab5.Location = New System.Drawing.Point(470, 10)
        Me.marklab5.Name = "marklab5"
        Me.marklab5.TabIndex = 4
        Me.marklab5.Text = "00:00:00"
        '
        'marklab6
        '
        Me.marklab6.AutoSize = True
        Me.marklab6.Location = New System.Drawing.Point(10, 48)
        Me.marklab6.Name = "marklab6"
        Me.marklab6.TabIndex = 5
        Me.marklab6.Text = "00:00:00"
        '
        'marklab7
        '
        Me.marklab7.AutoSize = True
        Me.marklab7.Location = New System.Drawing.Point(125, 48)
        Me.marklab7.Name = "marklab7"
        Me.marklab7.TabIndex = 6
        Me.marklab7.Text = "00:00:00"
        '
        'marklab8
        '
        Me.marklab8.AutoSize = True
        Me.marklab8.Location = New System.Drawing.Point(240, 48)
        Me.marklab8.Name = "marklab8"
        Me.marklab8.TabIndex = 7
        Me.marklab8.Text = "00:00:00"
        '
        'marklab9
        '
        Me.marklab9.AutoSize = True
        Me.marklab9.Location = New System.Drawing.Point(355, 48)
        Me.marklab9.Name = "marklab9"
        Me.marklab9.TabIndex = 8
        Me.marklab9.Text = "00:00:00"
        '
        'marklab10
        '
        Me.marklab10.AutoSize = True
        Me.marklab10.Location = New System.Drawing.Point(470, 48)
        Me.marklab10.Name = "marklab10"
        Me.marklab10.TabIndex = 9
        Me.marklab10.Text = "00:00:00"
        '
        'marklab11
        '
        Me.marklab11.AutoSize = True
        Me.marklab11.Location = New System.Drawing.Point(10, 86)
        Me.marklab11.Name = "marklab11"
        Me.marklab11.TabIndex = 10
        Me.marklab11.Text = "00:00:00"
        '
        'marklab12
        '
        Me.marklab12.AutoSize = True
        Me.marklab12.Location = New System.Drawing.Point(125, 86)
        Me.marklab12.Name = "marklab12"
        Me.marklab12.TabIndex = 11
        Me.marklab12.Text = "00:00:00"
        '
        'marklab13
        '
        Me.marklab13.AutoSize = True
        Me.marklab13.Location = New System.Drawing.Point(240, 86)
        Me.marklab13.Name = "marklab13"
        Me.marklab13.TabIndex = 12
        Me.marklab13.Text = "00:00:00"
        '
        'marklab14
        '
        Me.marklab14.AutoSize = True
        Me.marklab14.Location = New System.Drawing.Point(355, 86)
        Me.marklab14.Name = "marklab14"
        Me.marklab14.TabIndex = 13
        Me.marklab14.Text = "00:00:00"
        '
        'marklab15
        '
        Me.marklab15.AutoSize = True
        Me.marklab15.Location = New System.Drawing.Point(470, 86)
        Me.marklab15.Name = "marklab15"
        Me.marklab15.TabIndex = 14
        Me.marklab15.Text = "00:00:00"
        '
        'marklab16
        '
        Me.marklab16.AutoSize = True
        Me.marklab16.Location = New System.Drawing.Point(10, 124)
        Me.marklab16.Name = "marklab16"
        Me.marklab16.TabIndex = 15
        Me.marklab16.Text = "00:00:00"
        '
        'marklab17
        '
        Me.marklab17.AutoSize = True
        Me.marklab17.Location = New System.Drawing.Point(125, 124)
        Me.marklab17.Name = "marklab17"
        Me.marklab17.TabIndex = 16
        Me.marklab17.Text = "00:00:00"
        '
        'marklab18
        '
        Me.marklab18.AutoSize = True
        Me.marklab18.Location = New System.Drawing.Point(240, 124)
        Me.marklab18.Name = "marklab18"
        Me.marklab18.TabIndex = 17
        Me.marklab18.Text = "00:00:00"
        '
        'marklab19
        '
        Me.marklab19.AutoSize = True
        Me.marklab19.Location = New System.Drawing.Point(355, 124)
        Me.marklab19.Name = "marklab19"
        Me.marklab19.TabIndex = 18
        Me.marklab19.Text = "00:00:00"
        '
        'marklab20
        '
        Me.marklab20.AutoSize = True
        Me.marklab20.Location = New System.Drawing.Point(470, 124)
        Me.marklab20.Name = "marklab20"
        Me.marklab20.TabIndex = 19
        Me.marklab20.Text = "00:00:00"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 340)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.DontRecordNow_labclick)
        Me.Controls.Add(Me.CleanLatest_labclick)
        Me.Controls.Add(Me.times_labshow)
        Me.Controls.Add(Me.avg_labshow)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.slowest_labshow)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.fastest_labshow)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.timeshowlabel)
        Me.Controls.Add(Me.daluanformula_labshow)
        Me.KeyPreview = True
        Me.Name = "Form1"
        Me.Text = "稻草魔方计时器"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents daluanformula_labshow As Label
    Friend WithEvents timeshowlabel As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents fastest_labshow As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents slowest_labshow As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents avg_labshow As Label
    Friend WithEvents times_labshow As Label
    Friend WithEvents CleanLatest_labclick As Label
    Friend WithEvents DontRecordNow_labclick As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents marklab1 As Label
    Friend WithEvents marklab2 As Label
    Friend WithEvents marklab3 As Label
    Friend WithEvents marklab4 As Label
    Friend WithEvents marklab5 As Label
    Friend WithEvents marklab6 As Label
    Friend WithEvents marklab7 As Label
    Friend WithEvents marklab8 As Label
    Friend WithEvents marklab9 As Label
    Friend WithEvents marklab10 As Label
    Friend WithEvents marklab11 As Label
    Friend WithEvents marklab12 As Label
    Friend WithEvents marklab13 As Label
    Friend WithEvents marklab14 As Label
    Friend WithEvents marklab15 As Label
    Friend WithEvents marklab16 As Label
    Friend WithEvents marklab17 As Label
    Friend WithEvents marklab18 As Label
    Friend WithEvents marklab19 As Label
    Friend WithEvents marklab20 As Label
End Class
