''' <summary>
''' Checks what one TimerUpdate or TimerWatchDog tick puts on the live screen for runs logged
''' through WorkFolderTest. Lap fields arrive as raw integers and the boxes show them scaled:
''' milliseconds as seconds, ave_v in hundredths of a volt, ave_c and temperatures in tenths. The
''' tests cover the status text and its colours, empty or missing values and the error shown when
''' the database file is gone.
''' </summary>
Public Class LiveScreenTests
    Inherits WorkFolderTest

    <Fact>
    Public Sub TickShowsCurrentRunNewestLapAndChartAgainstReferenceAndTargets()
        LogRun("reference", {21000, 4700, 780, 60, 300, 290}, {21200, 4750, 770, 61, 305, 292}, {21400, 4800, 765, 62, 310, 295})
        LogRun("current", {21500, 4800, 760, 65, 315, 298}, {22340, 4900, 745, 62, 320, 301})
        ' Run 1 becomes the reference run, whose three laps fill the *_REF series next to the
        ' current run.
        Program.Settings.RefLapNo = 1
        Dim form As Form1 = OpenMainWindow()

        Raise(form.TimerUpdate, "OnTick")

        Assert.Equal("2", form.TextBoxCurRun.Text)
        Assert.Equal("2L", form.TextBoxLaps.Text)
        Assert.Equal("22.34", form.TextBoxLapTime.Text)
        ' Run time is the sum of the laps: 21500 + 22340 = 43840 ms, shown as 0 minutes 43.84
        ' seconds.
        Assert.Equal("0'43.84", form.TextBoxRunTime.Text)
        ' 745 hundredths give 7.45 V, 62 tenths 6.2 A and 320 tenths 32.0 C.
        Assert.Equal("7.45V", form.TextBoxBattV.Text)
        Assert.Equal("6.2A", form.TextBoxCurrent.Text)
        Assert.Equal("32.0C", form.TextBoxTemp1.Text)
        Assert.Equal("30.1C", form.TextBoxTemp2.Text)
        Assert.Equal("RUN", form.TextBoxStat.Text)
        With form.Chart1
            Assert.Equal({21.5, 22.34}, .Series("LAP_T").Points.Select(Function(p) p.YValues(0)))
            Assert.Equal({4800.0, 4900.0}, .Series("RPM").Points.Select(Function(p) p.YValues(0)))
            Assert.Equal({7.6, 7.45}, .Series("AVE_V").Points.Select(Function(p) p.YValues(0)))
            Assert.Equal({6.5, 6.2}, .Series("AVE_C").Points.Select(Function(p) p.YValues(0)))
            Assert.Equal({21.0, 21.2, 21.4}, .Series("LAP_T_REF").Points.Select(Function(p) p.YValues(0)))
            Assert.Equal(3, .Series("AVE_C_REF").Points.Count)
            ' The target series is a flat line of two points, at lap 1 and lap 3, where the longer
            ' of the two runs has three laps.
            Assert.Equal({1.0, 3.0}, .Series("LAP_T_TGT").Points.Select(Function(p) p.XValue))
            ' No voltage target is set here, so 7.18 is the value after Settings.Reset.
            Assert.Equal({7.18, 7.18}, .Series("AVE_V_TGT").Points.Select(Function(p) p.YValues(0)))
        End With
    End Sub

    <Fact>
    Public Sub LowBatteryWinsOverTimeUpAndMissingTemperaturesShowDashes()
        Program.Settings.RunTimeTgt = 40
        ' A 41000 ms first lap already passes the 40 s run target, and DBNull temperatures stand
        ' for sensors that sent nothing.
        Dim run As Integer = LogRun("long", {41000, 4800, 760, 65, DBNull.Value, DBNull.Value})
        Dim form As Form1 = OpenMainWindow()

        Raise(form.TimerUpdate, "OnTick")

        Assert.Equal("Time is up !", form.TextBoxStat.Text)
        Assert.Equal(Color.Yellow, form.TextBoxStat.BackColor)
        Assert.Equal(Color.Yellow, form.TextBoxRunTime.BackColor)
        Assert.Equal("-.-C", form.TextBoxTemp1.Text)
        Assert.Equal("-.-C", form.TextBoxTemp2.Text)

        ' The new lap's ave_v of 717 is 7.17 V, one hundredth below the 7.18 default target, and
        ' turns the status to low battery.
        LogLap(run, {21000, 4800, 717, 65, 300, 290})
        Raise(form.TimerUpdate, "OnTick")

        Assert.Equal("LOW BATTERY !!", form.TextBoxStat.Text)
        Assert.Equal(Color.Red, form.TextBoxStat.BackColor)
        Assert.Equal(Color.Red, form.TextBoxBattV.BackColor)
        ' Low battery takes the status box and its red colour, but the run time box keeps the
        ' yellow of time up.
        Assert.Equal(Color.Yellow, form.TextBoxRunTime.BackColor)
    End Sub

    <Fact>
    Public Sub MissingDatabaseIsReportedAndTurnsAutoModeOff()
        ' Removes the database that the WorkFolderTest constructor built, so the tick cannot open
        ' it.
        File.Delete("loggerData.db")
        Dim form As Form1 = OpenMainWindow()
        Dim message As String = Nothing
        ' The handler must be in place before the tick, because the message box is modal and the
        ' tick does not return until it is closed.
        WhenMessageShown(Sub(text) message = text)

        Raise(form.TimerUpdate, "OnTick")

        ' The expected text is Japanese for "DB file not found" followed by the file name.
        Assert.Equal("DBファイルが見つかりません: loggerData.db", message)
        Assert.False(form.CheckBoxAuto.Checked)
        Assert.False(form.TimerUpdate.Enabled)
    End Sub

    <Fact>
    Public Sub RunWithNoLapsBlanksTheBoxes()
        LogRun("earlier", {21500, 4800, 700, 65, 315, 298})
        Dim form As Form1 = OpenMainWindow()
        Raise(form.TimerUpdate, "OnTick")
        ' The second run is logged with no laps after the window has already shown run 1.
        LogRun("new")

        Raise(form.TimerUpdate, "OnTick")

        Assert.Equal("2", form.TextBoxCurRun.Text)
        Assert.Equal("--L", form.TextBoxLaps.Text)
        Assert.Equal("--.-V", form.TextBoxBattV.Text)
        ' With no lap, the voltage box goes back to the plain ButtonFace colour instead of keeping
        ' an alert colour.
        Assert.Equal(SystemColors.ButtonFace, form.TextBoxBattV.BackColor)
        Assert.Equal("--'--.--", form.TextBoxRunTime.Text)
        Assert.Equal("--.--", form.TextBoxLapTime.Text)
        Assert.Equal("-.-A", form.TextBoxCurrent.Text)
        Assert.Equal("-.-C", form.TextBoxTemp1.Text)
    End Sub

    <Fact>
    Public Sub StalledCarShowsStopUntilTheNextLap()
        Dim run As Integer = LogRun("current", {21500, 4800, 760, 65, 315, 298})
        Dim form As Form1 = OpenMainWindow()
        Raise(form.TimerUpdate, "OnTick")

        ' A watchdog tick without a new lap since the last update is expected to mark the car as
        ' stopped.
        Raise(form.TimerWatchDog, "OnTick")

        Assert.Equal("STOP !??", form.TextBoxStat.Text)
        Assert.Equal(Color.Red, form.TextBoxStat.BackColor)

        LogLap(run, {21000, 4800, 760, 65, 300, 290})
        ' A new lap followed by an update tick brings the status back to RUN in green.
        Raise(form.TimerUpdate, "OnTick")

        Assert.Equal("RUN", form.TextBoxStat.Text)
        Assert.Equal(Color.Green, form.TextBoxStat.BackColor)
    End Sub
End Class
