<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TextBoxCurRun = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.CheckBoxAuto = New System.Windows.Forms.CheckBox()
        Me.TimerUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.TextBoxBattV = New System.Windows.Forms.TextBox()
        Me.TextBoxRunTime = New System.Windows.Forms.TextBox()
        Me.TextBoxLaps = New System.Windows.Forms.TextBox()
        Me.TextBoxLapTime = New System.Windows.Forms.TextBox()
        Me.Timer10min = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5min = New System.Windows.Forms.Timer(Me.components)
        Me.Timer30sec = New System.Windows.Forms.Timer(Me.components)
        Me.ButtonConfig = New System.Windows.Forms.Button()
        Me.TimerWatchDog = New System.Windows.Forms.Timer(Me.components)
        Me.TextBoxStat = New System.Windows.Forms.TextBox()
        Me.TextBoxTemp2 = New System.Windows.Forms.TextBox()
        Me.TextBoxTemp1 = New System.Windows.Forms.TextBox()
        Me.TextBoxCurrent = New System.Windows.Forms.TextBox()
        Me.ButtonNext = New System.Windows.Forms.Button()
        Me.ButtonPrev = New System.Windows.Forms.Button()
        Me.TextBoxTitle = New System.Windows.Forms.TextBox()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TextBoxCurRun
        '
        Me.TextBoxCurRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBoxCurRun.Font = New System.Drawing.Font("MS UI Gothic", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxCurRun.Location = New System.Drawing.Point(131, 322)
        Me.TextBoxCurRun.Name = "TextBoxCurRun"
        Me.TextBoxCurRun.Size = New System.Drawing.Size(68, 42)
        Me.TextBoxCurRun.TabIndex = 1
        Me.TextBoxCurRun.TabStop = False
        Me.TextBoxCurRun.Text = "999"
        Me.TextBoxCurRun.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(57, 325)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Cur Run"
        '
        'Chart1
        '
        Me.Chart1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chart1.BackColor = System.Drawing.Color.Black
        Me.Chart1.Location = New System.Drawing.Point(2, 2)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Size = New System.Drawing.Size(1318, 309)
        Me.Chart1.TabIndex = 4
        Me.Chart1.Text = "Chart1"
        '
        'CheckBoxAuto
        '
        Me.CheckBoxAuto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxAuto.AutoSize = True
        Me.CheckBoxAuto.Checked = True
        Me.CheckBoxAuto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxAuto.Location = New System.Drawing.Point(59, 342)
        Me.CheckBoxAuto.Name = "CheckBoxAuto"
        Me.CheckBoxAuto.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxAuto.TabIndex = 7
        Me.CheckBoxAuto.Text = "Auto"
        Me.CheckBoxAuto.UseVisualStyleBackColor = True
        '
        'TimerUpdate
        '
        Me.TimerUpdate.Interval = 1000
        '
        'TextBoxBattV
        '
        Me.TextBoxBattV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxBattV.Font = New System.Drawing.Font("MS UI Gothic", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxBattV.Location = New System.Drawing.Point(832, 322)
        Me.TextBoxBattV.Name = "TextBoxBattV"
        Me.TextBoxBattV.ReadOnly = True
        Me.TextBoxBattV.Size = New System.Drawing.Size(115, 42)
        Me.TextBoxBattV.TabIndex = 8
        Me.TextBoxBattV.Text = "0.00V"
        Me.TextBoxBattV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxRunTime
        '
        Me.TextBoxRunTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxRunTime.Font = New System.Drawing.Font("MS UI Gothic", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxRunTime.Location = New System.Drawing.Point(543, 322)
        Me.TextBoxRunTime.Name = "TextBoxRunTime"
        Me.TextBoxRunTime.ReadOnly = True
        Me.TextBoxRunTime.Size = New System.Drawing.Size(157, 42)
        Me.TextBoxRunTime.TabIndex = 9
        Me.TextBoxRunTime.Text = "99''99.00"
        Me.TextBoxRunTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxLaps
        '
        Me.TextBoxLaps.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxLaps.Font = New System.Drawing.Font("MS UI Gothic", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxLaps.Location = New System.Drawing.Point(457, 322)
        Me.TextBoxLaps.Name = "TextBoxLaps"
        Me.TextBoxLaps.ReadOnly = True
        Me.TextBoxLaps.Size = New System.Drawing.Size(80, 42)
        Me.TextBoxLaps.TabIndex = 10
        Me.TextBoxLaps.Text = "99L"
        Me.TextBoxLaps.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxLapTime
        '
        Me.TextBoxLapTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxLapTime.Font = New System.Drawing.Font("MS UI Gothic", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxLapTime.Location = New System.Drawing.Point(706, 322)
        Me.TextBoxLapTime.Name = "TextBoxLapTime"
        Me.TextBoxLapTime.ReadOnly = True
        Me.TextBoxLapTime.Size = New System.Drawing.Size(120, 42)
        Me.TextBoxLapTime.TabIndex = 11
        Me.TextBoxLapTime.Text = "99.000"
        Me.TextBoxLapTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Timer10min
        '
        Me.Timer10min.Interval = 10000
        '
        'Timer5min
        '
        '
        'Timer30sec
        '
        '
        'ButtonConfig
        '
        Me.ButtonConfig.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonConfig.Image = CType(resources.GetObject("ButtonConfig.Image"), System.Drawing.Image)
        Me.ButtonConfig.Location = New System.Drawing.Point(8, 325)
        Me.ButtonConfig.Name = "ButtonConfig"
        Me.ButtonConfig.Size = New System.Drawing.Size(45, 36)
        Me.ButtonConfig.TabIndex = 12
        Me.ButtonConfig.TabStop = False
        Me.ButtonConfig.UseVisualStyleBackColor = True
        '
        'TimerWatchDog
        '
        Me.TimerWatchDog.Interval = 25000
        '
        'TextBoxStat
        '
        Me.TextBoxStat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxStat.BackColor = System.Drawing.Color.Green
        Me.TextBoxStat.Font = New System.Drawing.Font("MS UI Gothic", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxStat.ForeColor = System.Drawing.Color.Gainsboro
        Me.TextBoxStat.Location = New System.Drawing.Point(236, 322)
        Me.TextBoxStat.Name = "TextBoxStat"
        Me.TextBoxStat.ReadOnly = True
        Me.TextBoxStat.Size = New System.Drawing.Size(215, 42)
        Me.TextBoxStat.TabIndex = 14
        Me.TextBoxStat.Text = "Run"
        Me.TextBoxStat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxTemp2
        '
        Me.TextBoxTemp2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxTemp2.Font = New System.Drawing.Font("MS UI Gothic", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxTemp2.Location = New System.Drawing.Point(1195, 322)
        Me.TextBoxTemp2.Name = "TextBoxTemp2"
        Me.TextBoxTemp2.ReadOnly = True
        Me.TextBoxTemp2.Size = New System.Drawing.Size(115, 42)
        Me.TextBoxTemp2.TabIndex = 15
        Me.TextBoxTemp2.Text = "0.0C"
        Me.TextBoxTemp2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxTemp1
        '
        Me.TextBoxTemp1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxTemp1.Font = New System.Drawing.Font("MS UI Gothic", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxTemp1.Location = New System.Drawing.Point(1074, 322)
        Me.TextBoxTemp1.Name = "TextBoxTemp1"
        Me.TextBoxTemp1.ReadOnly = True
        Me.TextBoxTemp1.Size = New System.Drawing.Size(115, 42)
        Me.TextBoxTemp1.TabIndex = 16
        Me.TextBoxTemp1.Text = "0.0C"
        Me.TextBoxTemp1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxCurrent
        '
        Me.TextBoxCurrent.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxCurrent.Font = New System.Drawing.Font("MS UI Gothic", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxCurrent.Location = New System.Drawing.Point(953, 322)
        Me.TextBoxCurrent.Name = "TextBoxCurrent"
        Me.TextBoxCurrent.ReadOnly = True
        Me.TextBoxCurrent.Size = New System.Drawing.Size(115, 42)
        Me.TextBoxCurrent.TabIndex = 17
        Me.TextBoxCurrent.Text = "0.0A"
        Me.TextBoxCurrent.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonNext
        '
        Me.ButtonNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonNext.Location = New System.Drawing.Point(200, 321)
        Me.ButtonNext.Name = "ButtonNext"
        Me.ButtonNext.Size = New System.Drawing.Size(25, 42)
        Me.ButtonNext.TabIndex = 18
        Me.ButtonNext.TabStop = False
        Me.ButtonNext.Text = ">"
        Me.ButtonNext.UseVisualStyleBackColor = True
        '
        'ButtonPrev
        '
        Me.ButtonPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonPrev.Location = New System.Drawing.Point(105, 322)
        Me.ButtonPrev.Name = "ButtonPrev"
        Me.ButtonPrev.Size = New System.Drawing.Size(25, 42)
        Me.ButtonPrev.TabIndex = 19
        Me.ButtonPrev.TabStop = False
        Me.ButtonPrev.Text = "<"
        Me.ButtonPrev.UseVisualStyleBackColor = True
        '
        'TextBoxTitle
        '
        Me.TextBoxTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxTitle.Font = New System.Drawing.Font("MS UI Gothic", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxTitle.Location = New System.Drawing.Point(236, 322)
        Me.TextBoxTitle.Name = "TextBoxTitle"
        Me.TextBoxTitle.ReadOnly = True
        Me.TextBoxTitle.Size = New System.Drawing.Size(215, 42)
        Me.TextBoxTitle.TabIndex = 20
        Me.TextBoxTitle.Text = "Title"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1322, 368)
        Me.Controls.Add(Me.TextBoxTitle)
        Me.Controls.Add(Me.ButtonPrev)
        Me.Controls.Add(Me.ButtonNext)
        Me.Controls.Add(Me.TextBoxCurrent)
        Me.Controls.Add(Me.TextBoxTemp1)
        Me.Controls.Add(Me.TextBoxTemp2)
        Me.Controls.Add(Me.TextBoxStat)
        Me.Controls.Add(Me.ButtonConfig)
        Me.Controls.Add(Me.TextBoxLapTime)
        Me.Controls.Add(Me.TextBoxLaps)
        Me.Controls.Add(Me.TextBoxRunTime)
        Me.Controls.Add(Me.TextBoxBattV)
        Me.Controls.Add(Me.CheckBoxAuto)
        Me.Controls.Add(Me.Chart1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBoxCurRun)
        Me.Name = "Form1"
        Me.Text = "Smart Telemetry"
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBoxCurRun As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents CheckBoxAuto As System.Windows.Forms.CheckBox
    Friend WithEvents TimerUpdate As System.Windows.Forms.Timer
    Friend WithEvents TextBoxBattV As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxRunTime As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLaps As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLapTime As System.Windows.Forms.TextBox
    Friend WithEvents Timer10min As System.Windows.Forms.Timer
    Friend WithEvents Timer5min As System.Windows.Forms.Timer
    Friend WithEvents Timer30sec As System.Windows.Forms.Timer
    Friend WithEvents ButtonConfig As System.Windows.Forms.Button
    Friend WithEvents TimerWatchDog As System.Windows.Forms.Timer
    Friend WithEvents TextBoxStat As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTemp2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTemp1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxCurrent As System.Windows.Forms.TextBox
    Friend WithEvents ButtonNext As System.Windows.Forms.Button
    Friend WithEvents ButtonPrev As System.Windows.Forms.Button
    Friend WithEvents TextBoxTitle As System.Windows.Forms.TextBox

End Class
