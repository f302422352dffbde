' Polls a SQLite logger database and charts each lap of the current run against a reference run
' and fixed target lines from My.Settings. Every refresh, whether from TimerUpdate or from manual
' navigation, runs in the same order: SetRefNo, OpenDB, the query methods that fill the shared
' DataTables, DrowChart, then CloseDB. The query methods do nothing while the connection is
' closed, so OpenDB must come first. DrowChartMain also drives the status boxes, the voice
' announcements and the timers. TimerWatchDog flags a stop when no new lap arrives in time, and
' three one-shot timers announce the time left.
Imports System.IO
Imports System.Data.SQLite


Public Class Form1
    ''' <summary>
    ''' Opened and closed around each refresh rather than held open. When the database file is
    ''' missing it stays closed, and every query method then returns without touching its table.
    ''' </summary>
    Private _connection As New SQLiteConnection

    ''' <summary>
    ''' Used only by UpdateRunInfo, which creates and disposes it on each call.
    ''' </summary>
    Private Command As System.Data.SQLite.SQLiteCommand
    Private DataReader As System.Data.SQLite.SQLiteDataReader

    ''' <summary>
    ''' Base name only; OpenDB appends ".db". The relative path resolves against the process's
    ''' current directory.
    ''' </summary>
    Private DBFileName As String = "loggerData"

    ''' <summary>
    ''' LapDt holds the displayed run's laps and LapDtRef the reference run's laps. RunList feeds
    ''' the run list dialog, and RunInfo holds the t_run_info row of the displayed run. These tables
    ''' are reused for the form's lifetime and refilled in place.
    ''' </summary>
    Private LapDt As New DataTable
    Private LapDtRef As New DataTable
    Private RunList As New DataTable
    Private RunInfo As New DataTable

    ''' <summary>
    ''' Latest run number read from sys_id_seq on the last poll. ButtonNext uses it as its upper
    ''' bound, so before the first tick (value 0) Next does nothing.
    ''' </summary>
    Private curRun As Integer

    Public VoiceRead As New VoiceReadClass

    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        DialogConfig.TextBoxRefRun.Text = My.Settings.RefLapNo.ToString

        Me.WindowState = FormWindowState.Maximized

        ' Allows 1.5 target laps in milliseconds before the watchdog fires; for example, LapTgt 20
        ' gives 20 × 1.5 × 1000 = 30000 ms.
        TimerWatchDog.Interval = My.Settings.LapTgt * 1.5 * 1000

    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PrintVerName()
    End Sub

    Private Sub PrintVerName()
        Dim VerInfo As System.Diagnostics.FileVersionInfo
        Dim VerNo As String

        ' Appends the executing assembly's file version to the window caption.
        VerInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)
        VerNo = VerInfo.FileVersion
        Me.Text = Me.Text & "  " & VerNo
    End Sub

    ''' <summary>
    ''' Auto-mode poll that always follows the newest run number. RunInfo is not queried here, so
    ''' the title DrowChart writes comes from whatever run UpdateChart or the title dialog last
    ''' loaded.
    ''' </summary>
    Private Sub TimerUpdate_Tick(sender As Object, e As EventArgs) Handles TimerUpdate.Tick
        SetRefNo()

        Call OpenDB()

        curRun = GetCurrentSeq("run_no")
        TextBoxCurRun.Text = curRun.ToString

        Call GetLogData(curRun, LapDt)
        Call GetLogData(My.Settings.RefLapNo, LapDtRef)
        Call DrowChart()

        Call CloseDB()

    End Sub

    ''' <summary>
    ''' Turning auto on starts polling and the watchdog but not the countdown timers; DrowChartMain
    ''' arms those on a run's first lap. Turning it off stops all five timers.
    ''' </summary>
    Private Sub CheckBoxAuto_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAuto.CheckedChanged
        If CheckBoxAuto.Checked Then
            TextBoxCurRun.ReadOnly = True
            TimerUpdate.Enabled = True
            TimerWatchDog.Enabled = True
            TextBoxStat.Visible = True
            TextBoxTitle.Visible = False
        Else
            TextBoxCurRun.ReadOnly = False
            TimerUpdate.Enabled = False
            Timer10min.Enabled = False
            Timer5min.Enabled = False
            Timer30sec.Enabled = False
            TimerWatchDog.Enabled = False
            TextBoxStat.Visible = False
            TextBoxTitle.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Copies the dialog textbox into My.Settings.RefLapNo through an implicit String-to-Integer
    ''' conversion. "12" stores 12. Empty text is skipped, and non-numeric text such as "abc"
    ''' throws, is caught, and leaves the previous setting in place.
    ''' </summary>
    Private Sub SetRefNo()
        If (DialogConfig.TextBoxRefRun.Text <> "") Then
            Dim refNo As Integer
            Try
                refNo = DialogConfig.TextBoxRefRun.Text
                My.Settings.RefLapNo = refNo
            Catch ex As Exception
                refNo = 0
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the whole chart on every call. The title takes the five characters from index 11 of
    ''' RunInfo column 1, then column 2; column 1 text shorter than 16 characters would throw
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub DrowChart()
        Cursor.Current = Cursors.WaitCursor

        ' Order matters: DrowChartInit clears and recreates the series by name, and the two later
        ' calls add points to those names.
        Call DrowChartInit()
        Call DrowChartMain()
        Call DrowChartRef()

        If RunInfo.Rows.Count > 0 Then
            TextBoxTitle.Text = RunInfo.Rows(0)(1).ToString.Substring(11, 5) & " " & RunInfo.Rows(0)(2).ToString
        Else
            TextBoxTitle.Text = ""
        End If


        Cursor.Current = Cursors.Default
    End Sub

    Private Sub DrowChartInit()
        With Chart1

            ' Clearing first keeps repeated refreshes from stacking duplicate areas and series.
            ' The area and series names added below must match those used by the axis setup and
            ' the plotting methods.
            .Legends.Clear()
            .Series.Clear()
            .ChartAreas.Clear()
            ' Four stacked areas, one per metric. Each area holds three series: target in green,
            ' reference in gray and current run in red.
            .ChartAreas.Add("ChartAreaLapTime")
            .ChartAreas.Add("ChartAreaRPM")
            .ChartAreas.Add("ChartAreaVOLT")
            .ChartAreas.Add("ChartCurrent")

            Dim bColor As Color
            bColor = Color.FromArgb(31, 31, 31)
            bColor = Color.Black
            .BackColor = bColor
            .ChartAreas("ChartAreaLapTime").BackColor = bColor
            .ChartAreas("ChartAreaRPM").BackColor = bColor
            .ChartAreas("ChartAreaVOLT").BackColor = bColor
            .ChartAreas("ChartCurrent").BackColor = bColor

            ' ダイアログで指定したRunの設定
            With .Series.Add("LAP_T_TGT")
                ' .Series.Add returns the new Series, so the With block configures it directly.
                ' DrowChartRef fills each target series with just two points, making a flat line.
                .ChartType = DataVisualization.Charting.SeriesChartType.Line
                .ChartArea = "ChartAreaLapTime"
                .Color = Color.Green
                .BorderWidth = 3
            End With

            With .Series.Add("RPM_TGT")
                .ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                .ChartArea = "ChartAreaRPM"
                .Color = Color.Green
                .BorderWidth = 3
            End With

            With .Series.Add("AVE_V_TGT")
                .ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                .ChartArea = "ChartAreaVOLT"
                .Color = Color.Green
                .BorderWidth = 3
            End With

            With .Series.Add("AVE_C_TGT")
                .ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                .ChartArea = "ChartCurrent"
                .Color = Color.Green
                .BorderWidth = 3
            End With

            ' 実績の設定
            .Series.Add("LAP_T_REF")
            ' Reference-run series, filled from LapDtRef by DrowChartRef.
            .Series("LAP_T_REF").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("LAP_T_REF").ChartArea = "ChartAreaLapTime"
            .Series("LAP_T_REF").Color = Color.Gray
            .Series("LAP_T_REF").BorderWidth = 3

            .Series.Add("RPM_REF")
            .Series("RPM_REF").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("RPM_REF").ChartArea = "ChartAreaRPM"
            .Series("RPM_REF").Color = Color.Gray
            .Series("RPM_REF").BorderWidth = 3

            .Series.Add("AVE_V_REF")
            .Series("AVE_V_REF").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("AVE_V_REF").ChartArea = "ChartAreaVOLT"
            .Series("AVE_V_REF").Color = Color.Gray
            .Series("AVE_V_REF").BorderWidth = 3

            .Series.Add("AVE_C_REF")
            .Series("AVE_C_REF").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("AVE_C_REF").ChartArea = "ChartCurrent"
            .Series("AVE_C_REF").Color = Color.Gray
            .Series("AVE_C_REF").BorderWidth = 3

            ' Current-run series, filled from LapDt by DrowChartMain. Added last so they draw over
            ' the target and reference lines.
            .Series.Add("LAP_T")
            .Series("LAP_T").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("LAP_T").ChartArea = "ChartAreaLapTime"
            .Series("LAP_T").Color = Color.Red
            .Series("LAP_T").BorderWidth = 3

            .Series.Add("RPM")
            .Series("RPM").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("RPM").ChartArea = "ChartAreaRPM"
            .Series("RPM").Color = Color.Red
            .Series("RPM").BorderWidth = 3

            .Series.Add("AVE_V")
            .Series("AVE_V").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("AVE_V").ChartArea = "ChartAreaVOLT"
            .Series("AVE_V").Color = Color.Red
            .Series("AVE_V").BorderWidth = 3

            .Series.Add("AVE_C")
            .Series("AVE_C").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("AVE_C").ChartArea = "ChartCurrent"
            .Series("AVE_C").Color = Color.Red
            .Series("AVE_C").BorderWidth = 3

        End With

        ' Must run after the areas exist, because it looks them up by name.
        Call DrowChartInitAxisChart1()

    End Sub


    ''' <summary>
    ''' Y ranges come from settings. Lap time is labelled every 1 s with a grid every 0.5 s, and RPM
    ''' every 500 with a grid every 100. Every X axis is labelled every 10 laps with a grid every 5;
    ''' the voltage and current Y axes keep default intervals.
    ''' </summary>
    Private Sub DrowChartInitAxisChart1()
        With Chart1


            ' グリッド、内容の色設定
            With .ChartAreas("ChartAreaLapTime").AxisY
                .Title = "LAP Time (sec)"
                .TitleForeColor = Color.LightGray
                ' Fixed limits keep the scale steady between refreshes; values outside LapMin to
                ' LapMax fall outside the plotted range.
                .Minimum = My.Settings.LapMin
                .Maximum = My.Settings.LapMax
                .LabelStyle.ForeColor = Color.LightGray
                .LineColor = Color.LightGray
                .MajorGrid.LineColor = Color.LightGray
                .Interval = 1.0
                .MajorTickMark.Enabled = False
                .MajorGrid.Interval = 0.5
            End With

            With .ChartAreas("ChartAreaLapTime").AxisX
                .LabelStyle.ForeColor = Color.LightGray
                .LineColor = Color.LightGray
                .InterlacedColor = Color.LightGray
                .MajorGrid.LineColor = Color.LightGray
                .Interval = 10.0
                .MajorTickMark.Enabled = False
                .MajorGrid.Interval = 5
            End With

            With .ChartAreas("ChartAreaRPM").AxisY
                .Title = "Rev. Sum (rpm)"
                .TitleForeColor = Color.LightGray
                .LabelStyle.ForeColor = Color.LightGray
                .LineColor = Color.LightGray
                .MajorGrid.LineColor = Color.LightGray
                .Minimum = My.Settings.RPMMin
                .Maximum = My.Settings.RPMMax
                .Interval = 500
                .MajorTickMark.Enabled = False
                .MajorGrid.Interval = 100
            End With

            With .ChartAreas("ChartAreaRPM").AxisX
                .LabelStyle.ForeColor = Color.LightGray
                .LineColor = Color.LightGray
                .MajorGrid.LineColor = Color.LightGray
                .Interval = 10.0
                .MajorTickMark.Enabled = False
                .MajorGrid.Interval = 5
            End With

            With .ChartAreas("ChartAreaVOLT").AxisY
                .Title = "Batt V (V)"
                .TitleForeColor = Color.LightGray
                .LabelStyle.ForeColor = Color.LightGray
                .LineColor = Color.LightGray
                .MajorGrid.LineColor = Color.LightGray
                .MajorTickMark.Enabled = False
                .Minimum = My.Settings.VMin
                .Maximum = My.Settings.VMax
            End With

            With .ChartAreas("ChartAreaVOLT").AxisX
                .LabelStyle.ForeColor = Color.LightGray
                .LineColor = Color.LightGray
                .MajorGrid.LineColor = Color.LightGray
                .Interval = 10.0
                .MajorTickMark.Enabled = False
                .MajorGrid.Interval = 5
            End With

            With .ChartAreas("ChartCurrent").AxisY
                .Title = "Current (A)"
                .TitleForeColor = Color.LightGray
                .LabelStyle.ForeColor = Color.LightGray
                .LineColor = Color.LightGray
                .MajorGrid.LineColor = Color.LightGray
                .MajorTickMark.Enabled = False
                .Minimum = My.Settings.CMin
                .Maximum = My.Settings.CMax
            End With

            With .ChartAreas("ChartCurrent").AxisX
                .LabelStyle.ForeColor = Color.LightGray
                .LineColor = Color.LightGray
                .MajorGrid.LineColor = Color.LightGray
                .Interval = 10.0
                .MajorTickMark.Enabled = False
                .MajorGrid.Interval = 5
            End With


        End With
    End Sub

    ''' <summary>
    ''' Raw values are scaled as they are plotted: lap_time is divided by 1000, ave_v by 100 and
    ''' ave_c by 10, while rpm_sum is plotted as is. For example, lap_time 21350 plots as 21.35 s
    ''' and ave_v 785 as 7.85 V.
    ''' </summary>
    Private Sub DrowChartMain()

        Dim lap_no As Integer
        Dim lap_time As Double
        Dim sumTime As Double
        ' Static locals keep their values between calls, starting at 0. They record the lap and
        ' run last processed, so announcements and status updates fire once per new lap instead of
        ' on every poll.
        Static lastCurRun As Integer
        Static lastLapNo As Integer

        For Each lapRow As DataRow In LapDt.Rows

            lap_no = CInt(lapRow("lap_no"))
            lap_time = lapRow("lap_time") / 1000
            Chart1.Series("LAP_T").Points.AddXY(lap_no, lap_time)
            Chart1.Series("RPM").Points.AddXY(lap_no, lapRow("rpm_sum"))
            Chart1.Series("AVE_V").Points.AddXY(lap_no, lapRow("ave_v") / 100)
            Chart1.Series("AVE_C").Points.AddXY(lap_no, lapRow("ave_c") / 10)

            ' Running total of every lap's seconds, i.e. elapsed run time through the latest lap.
            sumTime += lap_time

        Next

        ' ライブモードかどうか判断
        Dim liveMode As Boolean
        ' Set once an alert has taken TextBoxStat. Low battery outranks time-up, and either one
        ' suppresses the lap-time announcement.
        liveMode = False

        If LapDt.Rows.Count > 0 Then
            Dim LastRowNo As Integer
            LastRowNo = LapDt.Rows.Count - 1

            Dim voltAve As Double
            Dim sumTimeMin As Integer
            Dim lastTime, tempDbl As Double
            Dim timerSet As Integer

            ' Rows are ordered by lap_no, so the last row is the newest lap. VB's And evaluates
            ' both sides, so a non-numeric TextBoxCurRun throws here even when the lap numbers
            ' differ.
            If Not (lastLapNo = LapDt.Rows(LastRowNo)("lap_no") And lastCurRun = CInt(TextBoxCurRun.Text)) Then

                ' 前回取得データより更新されている場合、ビープタイマーを消す
                Call TimerWatchDogClear()

                '最新の電池の状態を表示する

                ' 電圧チェック
                voltAve = LapDt.Rows(LastRowNo)("ave_v") / 100
                ' Alerts on the newest lap's average voltage; voice is only spoken in auto mode,
                ' while the colours change in either mode.
                TextBoxBattV.Text = voltAve.ToString("0.00") & "V"
                If voltAve < My.Settings.VTgt Then
                    TextBoxBattV.BackColor = Color.Red
                    '低電圧のボイスを発生させる
                    If CheckBoxAuto.Checked Then VoiceRead.ReadLowBattery()
                    TextBoxStat.Text = "LOW BATTERY !!"
                    TextBoxStat.BackColor = Color.Red
                    TextBoxStat.ForeColor = Color.Gainsboro
                    liveMode = True
                Else
                    TextBoxBattV.BackColor = SystemColors.ButtonFace
                End If

                '周回数
                TextBoxLaps.Text = LapDt.Rows(LastRowNo)("lap_no").ToString & "L"

                'ラップタイム
                TextBoxLapTime.Text = CDbl(LapDt.Rows(LastRowNo)("lap_time") / 1000).ToString("0.00")

                'Run タイム
                sumTimeMin = Math.Truncate(sumTime / 60)
                ' Mod on a Double keeps the fraction; for example, sumTime 125.37 gives 2 and
                ' 5.37, shown as 2'05.37.
                tempDbl = sumTime Mod 60
                TextBoxRunTime.Text = sumTimeMin.ToString & "'" & tempDbl.ToString("00.00")
                ' RunTimeTgt is compared in seconds against the summed lap times.
                If sumTime > My.Settings.RunTimeTgt Then
                    TextBoxRunTime.BackColor = Color.Yellow
                    If Not liveMode Then
                        If CheckBoxAuto.Checked Then VoiceRead.ReadBox()
                        TextBoxStat.Text = "Time is up !"
                        TextBoxStat.BackColor = Color.Yellow
                        TextBoxStat.ForeColor = Color.Black
                        liveMode = True
                    End If
                Else
                    TextBoxRunTime.BackColor = SystemColors.ButtonFace
                End If

                '温度
                If LapDt.Rows(LastRowNo)("temp_1") IsNot DBNull.Value Then
                    TextBoxTemp1.Text = CDbl(LapDt.Rows(LastRowNo)("temp_1") / 10).ToString("0.0") & "C"
                    TextBoxTemp2.Text = CDbl(LapDt.Rows(LastRowNo)("temp_2") / 10).ToString("0.0") & "C"
                Else
                    TextBoxTemp1.Text = "-.-C"
                    TextBoxTemp2.Text = "-.-C"
                End If

                '電流
                TextBoxCurrent.Text = CDbl(LapDt.Rows(LastRowNo)("ave_c") / 10).ToString("0.0") & "A"

                ' アナウンス
                If Not liveMode Then
                    If CheckBoxAuto.Checked Then
                        VoiceRead.ReadLapTime(CDbl(LapDt.Rows(LastRowNo)("lap_time") / 1000).ToString("0.00"))
                    End If
                End If

                ' ライブ中の時のタイマーをセット
                lastLapNo = LapDt.Rows(LastRowNo)("lap_no")
                lastCurRun = TextBoxCurRun.Text

                ' 10分 5分 30秒残の設定
                lastTime = LapDt.Rows(0)("lap_time") / 1000 ' 1ラップ目の時間
                If LapDt.Rows.Count = 1 And Not (Timer10min.Enabled) Then
                    timerSet = My.Settings.RunTimeTgt - lastTime - 600
                    If timerSet > 10 Then
                        Timer10min.Interval = timerSet * 1000
                        Timer10min.Enabled = True
                    End If
                End If

                If LapDt.Rows.Count = 1 And Not (Timer5min.Enabled) Then
                    timerSet = My.Settings.RunTimeTgt - lastTime - 300
                    If timerSet > 10 Then
                        Timer5min.Interval = timerSet * 1000
                        Timer5min.Enabled = True
                    End If
                End If
                If LapDt.Rows.Count = 1 And Not (Timer30sec.Enabled) Then
                    timerSet = My.Settings.RunTimeTgt - lastTime - 30
                    If timerSet > 10 Then
                        Timer30sec.Interval = timerSet * 1000
                        Timer30sec.Enabled = True
                    End If
                End If

            End If

        Else
            ' データがない場合は表示を消す
            TextBoxLaps.Text = "--L"
            ' With no laps, the boxes show placeholders, the countdown timers are disarmed so the
            ' next run's first lap re-arms them, and the watchdog restarts.
            TextBoxBattV.Text = "--.-V"
            TextBoxBattV.BackColor = SystemColors.ButtonFace
            TextBoxRunTime.Text = "--'--.--"
            TextBoxRunTime.BackColor = SystemColors.ButtonFace
            TextBoxLapTime.Text = "--.--"
            TextBoxCurrent.Text = "-.-A"
            TextBoxTemp1.Text = "-.-C"
            TextBoxTemp2.Text = "-.-C"

            Timer10min.Enabled = False
            Timer5min.Enabled = False
            Timer30sec.Enabled = False

            Call TimerWatchDogClear()

        End If

    End Sub

    ''' <summary>
    ''' Plots the reference run with the same scaling as DrowChartMain. Each target line runs from
    ''' lap 1 to the reference lap count, so with no reference laps its second point sits at x = 0.
    ''' </summary>
    Private Sub DrowChartRef()

        Dim lap_no As Integer

        For Each lapRow As DataRow In LapDtRef.Rows

            lap_no = CInt(lapRow("lap_no"))
            Chart1.Series("LAP_T_REF").Points.AddXY(lap_no, lapRow("lap_time") / 1000)
            Chart1.Series("RPM_REF").Points.AddXY(lap_no, lapRow("rpm_sum"))
            Chart1.Series("AVE_V_REF").Points.AddXY(lap_no, lapRow("ave_v") / 100)
            Chart1.Series("AVE_C_REF").Points.AddXY(lap_no, lapRow("ave_c") / 10)

        Next

        Chart1.Series("LAP_T_TGT").Points.AddXY(1, My.Settings.LapTgt)
        Chart1.Series("LAP_T_TGT").Points.AddXY(LapDtRef.Rows.Count, My.Settings.LapTgt)
        Chart1.Series("RPM_TGT").Points.AddXY(1, My.Settings.RPMTgt)
        Chart1.Series("RPM_TGT").Points.AddXY(LapDtRef.Rows.Count, My.Settings.RPMTgt)
        Chart1.Series("AVE_V_TGT").Points.AddXY(1, My.Settings.VTgt)
        Chart1.Series("AVE_V_TGT").Points.AddXY(LapDtRef.Rows.Count, My.Settings.VTgt)
        Chart1.Series("AVE_C_TGT").Points.AddXY(1, My.Settings.CTgt)
        Chart1.Series("AVE_C_TGT").Points.AddXY(LapDtRef.Rows.Count, My.Settings.CTgt)

    End Sub


    ''' <summary>
    ''' Opens only when not already open. With Pooling=True, CloseDB returns the connection to the
    ''' pool, so the open on each refresh can reuse it.
    ''' </summary>
    Sub OpenDB()
        Dim Constring As String

        Constring = "Version=3;" & _
                    "Compress=True;" & _
                    "Pooling=True;" & _
                    "Data Source=" & DBFileName & ".db;"

        If _connection.State <> ConnectionState.Open Then
            If IO.File.Exists(DBFileName & ".db") Then
                _connection.ConnectionString = Constring & _
                                              "New=False"
                _connection.Open()
            Else
                ' Unchecking raises CheckedChanged, which stops the timers before the modal
                ' message box. While the box is shown, further ticks would otherwise keep
                ' reopening it.
                CheckBoxAuto.Checked = False
                MsgBox("DBファイルが見つかりません: " & DBFileName & ".db")
            End If
        End If

    End Sub

    Sub CloseDB()
        If _connection.State = ConnectionState.Open Then
            _connection.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns the m_param value for the key, or an empty string when the connection is closed or
    ''' the key does not match exactly one row.
    ''' </summary>
    Public Function GetParam(pKey As String) As String
        Dim result As String = ""
        If _connection.State = ConnectionState.Open Then
            Dim sqlDa As SQLiteDataAdapter
            Dim resultDt As New DataTable

            Dim sqlst = "select value from m_param where key=@key"
            sqlDa = New SQLiteDataAdapter(sqlst, _connection)
            sqlDa.SelectCommand.Parameters.AddWithValue("@key", pKey)

            sqlDa.Fill(resultDt)

            If resultDt.Rows.Count = 1 Then
                result = resultDt.Rows(0)("value")
            Else
                result = ""
            End If
            resultDt.Dispose()
        End If
        Return result
    End Function

    ''' <summary>
    ''' The lap_no &gt; 0 filter excludes lap-0 rows, and the ordering gives an ascending X axis
    ''' with the newest lap last. Rows are cleared before Fill so refreshes don't accumulate. With a
    ''' closed connection the table keeps its previous rows.
    ''' </summary>
    Public Sub GetLogData(pRunNo As String, ByRef pLapDt As DataTable)
        If _connection.State = ConnectionState.Open Then
            Dim sqlDa As SQLiteDataAdapter
            Dim sqlst As String

            sqlst = "select * from t_logdata where lap_no > 0 and run_no=@run_no order by lap_no"

            sqlDa = New SQLiteDataAdapter(sqlst, _connection)
            sqlDa.SelectCommand.Parameters.AddWithValue("@run_no", pRunNo)

            pLapDt.Rows.Clear()
            sqlDa.Fill(pLapDt)

            sqlDa.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Callers read this row by column position (0 run number, 1 date/time, 2 title, 3 memo), so
    ''' that select * must keep this table's column order.
    ''' </summary>
    Public Sub GetRunInfo(pRunNo As String, ByRef pRunInfoDt As DataTable)
        If _connection.State = ConnectionState.Open Then
            Dim sqlDa As SQLiteDataAdapter
            Dim sqlst As String

            sqlst = "select * from t_run_info where  run_no=@run_no"

            sqlDa = New SQLiteDataAdapter(sqlst, _connection)
            sqlDa.SelectCommand.Parameters.AddWithValue("@run_no", pRunNo)

            pRunInfoDt.Rows.Clear()
            sqlDa.Fill(pRunInfoDt)

            sqlDa.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' A run_no with no matching row updates nothing and raises no error.
    ''' </summary>
    Private Sub UpdateRunInfo(pRunNo As String, pTitle As String, pMemo As String)
        If _connection.State = ConnectionState.Open Then
            Command = _connection.CreateCommand

            Command.CommandText = "update t_run_info set title =@title, memo =@memo  where run_no=@run_no"
            Command.Parameters.AddWithValue("@title", pTitle)
            Command.Parameters.AddWithValue("@memo", pMemo)
            Command.Parameters.AddWithValue("@run_no", pRunNo)

            Command.ExecuteNonQuery()

            Command.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Returns 0 when the connection is closed or the name does not match exactly one row, so auto
    ''' mode then shows run 0.
    ''' </summary>
    Public Function GetCurrentSeq(pKey As String) As Integer
        Dim result As Integer = 0
        If _connection.State = ConnectionState.Open Then
            Dim sqlDa As SQLiteDataAdapter
            Dim resultDt As New DataTable

            Dim sqlst = "select value from sys_id_seq where id_name = @id_name"
            sqlDa = New SQLiteDataAdapter(sqlst, _connection)
            sqlDa.SelectCommand.Parameters.AddWithValue("@id_name", pKey)

            sqlDa.Fill(resultDt)

            If resultDt.Rows.Count = 1 Then
                result = resultDt.Rows(0)("value")
            Else
                result = 0
            End If
            resultDt.Dispose()
            sqlDa.Dispose()
        End If
        Return result
    End Function

    ''' <summary>
    ''' Newest run first, for the selection dialog.
    ''' </summary>
    Public Sub GetRunList(ByRef pRunListDt As DataTable)
        If _connection.State = ConnectionState.Open Then
            Dim sqlDa As SQLiteDataAdapter
            Dim sqlst As String

            sqlst = "select run_no, rec_date_time, title, memo from t_run_info order by run_no desc"

            sqlDa = New SQLiteDataAdapter(sqlst, _connection)

            pRunListDt.Rows.Clear()
            sqlDa.Fill(pRunListDt)

            sqlDa.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Each countdown timer disables itself in its tick, so its announcement plays once per arming.
    ''' </summary>
    Private Sub Timer10min_Tick(sender As Object, e As EventArgs) Handles Timer10min.Tick
        Call VoiceRead.Read10mToGo(False)
        Timer10min.Enabled = False
    End Sub

    Private Sub Timer5min_Tick(sender As Object, e As EventArgs) Handles Timer5min.Tick
        Call VoiceRead.Read5mToGo(False)
        Timer5min.Enabled = False
    End Sub

    Private Sub Timer30sec_Tick(sender As Object, e As EventArgs) Handles Timer30sec.Tick
        Call VoiceRead.Read30sToGo(False)
        Timer30sec.Enabled = False
    End Sub

    ''' <summary>
    ''' The watchdog interval is recomputed because the dialog can change LapTgt.
    ''' </summary>
    Private Sub ButtonConfig_Click(sender As Object, e As EventArgs) Handles ButtonConfig.Click
        If DialogConfig.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Call DialogConfig.DlgToSetting()
            Call SetRefNo()

            TimerWatchDog.Interval = My.Settings.LapTgt * 1.5 * 1000
        End If

    End Sub

    ''' <summary>
    ''' Stays enabled after firing, so it keeps rewriting the same warning until a new lap resets
    ''' it. In manual mode it ticks but changes nothing.
    ''' </summary>
    Private Sub TimerWatchDog_Tick(sender As Object, e As EventArgs) Handles TimerWatchDog.Tick
        If CheckBoxAuto.Checked Then
            TextBoxStat.Text = "STOP !??"
            TextBoxStat.ForeColor = Color.Gainsboro
            TextBoxStat.BackColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Stop then Start restarts the full interval. This also enables the watchdog in manual mode,
    ''' since UpdateChart reaches here through DrowChartMain.
    ''' </summary>
    Private Sub TimerWatchDogClear()
        TimerWatchDog.Stop()
        TimerWatchDog.Start()

        TextBoxStat.Text = "RUN"
        TextBoxStat.BackColor = Color.Green
        TextBoxStat.ForeColor = Color.Gainsboro
    End Sub

    ''' <summary>
    ''' Auto mode goes off first so the next poll does not jump back to the newest run.
    ''' </summary>
    Private Sub ButtonPrev_Click(sender As Object, e As EventArgs) Handles ButtonPrev.Click
        CheckBoxAuto.Checked = False

        Dim curid As Integer = TextBoxCurRun.Text

        curid = curid - 1
        TextBoxCurRun.Text = curid.ToString

        Call UpdateChart()
    End Sub

    Private Sub ButtonNext_Click(sender As Object, e As EventArgs) Handles ButtonNext.Click

        CheckBoxAuto.Checked = False

        Dim curid As Integer = TextBoxCurRun.Text

        ' Cannot go past the newest run seen by the last poll.
        If curid < Me.curRun Then
            curid = curid + 1
            TextBoxCurRun.Text = curid.ToString

            Call UpdateChart()
        End If

    End Sub

    ''' <summary>
    ''' Manual refresh for the run in TextBoxCurRun; unlike the poll, it also loads RunInfo so the
    ''' title matches that run.
    ''' </summary>
    Private Sub UpdateChart()
        Call SetRefNo()

        Call OpenDB()

        Call GetLogData(CInt(TextBoxCurRun.Text), LapDt)
        Call GetLogData(My.Settings.RefLapNo, LapDtRef)
        Call GetRunInfo(CInt(TextBoxCurRun.Text), RunInfo)
        Call DrowChart()

        Call CloseDB()

    End Sub

    ''' <summary>
    ''' Cancelling the list dialog turns auto mode on, which restarts polling, whether or not it was
    ''' on before.
    ''' </summary>
    Private Sub TextBoxCurRun_DoubleClick(sender As Object, e As EventArgs) Handles TextBoxCurRun.DoubleClick
        Cursor.Current = Cursors.WaitCursor
        CheckBoxAuto.Checked = False
        Call SetRefNo()
        Call OpenDB()

        Call GetRunList(RunList)
        Call DrowChart()
        Call CloseDB()

        DialogRunList.DataGridViewRunList.DataSource = RunList
        Cursor.Current = Cursors.Default

        If DialogRunList.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TextBoxCurRun.Text = DialogRunList.RunNo.ToString
            TextBoxTitle.Text = DialogRunList.Title

            Call UpdateChart()
        Else
            CheckBoxAuto.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Title editing is available only in manual mode, where TextBoxTitle is visible. After a save,
    ''' UpdateChart reloads RunInfo so the edited title is displayed.
    ''' </summary>
    Private Sub TextBoxTitle_DoubleClick(sender As Object, e As EventArgs) Handles TextBoxTitle.DoubleClick
        If Not CheckBoxAuto.Checked Then
            Call OpenDB()
            Call GetRunInfo(CInt(TextBoxCurRun.Text), RunInfo)
            Call CloseDB()

            With DialogRunInfo
                If RunInfo.Rows.Count > 0 Then
                    .TextBoxRunNumber.Text = RunInfo.Rows(0)(0).ToString
                    .TextBoxDateTime.Text = RunInfo.Rows(0)(1).ToString
                    .TextBoxTitle.Text = RunInfo.Rows(0)(2).ToString
                    .TextBoxMemo.Text = RunInfo.Rows(0)(3).ToString
                End If

                If DialogRunInfo.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Call OpenDB()
                    Call UpdateRunInfo(CInt(.TextBoxRunNumber.Text), .TextBoxTitle.Text, .TextBoxMemo.Text)
                    Call CloseDB()
                    Call UpdateChart()
                End If
            End With

        End If
    End Sub


End Class
