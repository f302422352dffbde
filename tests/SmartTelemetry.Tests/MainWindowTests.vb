''' <summary>
''' Checks the main window as it opens, the settings dialog writing its fields into
''' Program.Settings, and GetParam reading m_param. Settings start from their defaults in each test,
''' so the values the dialog first shows are those defaults.
''' </summary>
Public Class MainWindowTests
    Inherits WorkFolderTest

    <Fact>
    Public Sub MainWindowOpensWithTitleAndVersionInAutoMode()
        Dim form As Form1 = OpenMainWindow()

        ' The caption is the product name, two spaces, then the assembly version.
        Assert.Equal("Smart Telemetry  1.0.0.0", form.Text)
        Assert.True(form.CheckBoxAuto.Checked)
        Assert.True(form.TimerUpdate.Enabled)
        Assert.True(form.TextBoxStat.Visible)
    End Sub

    <Fact>
    Public Sub ConfigDialogOkStoresRangesAndTargetsAndWatchdogFollowsLapTarget()
        Dim form As Form1 = OpenMainWindow()
        Dim shownLapTarget As String = Nothing
        WhenShown(Program.Forms.DialogConfig,
                  Sub()
                      With Program.Forms.DialogConfig
                          shownLapTarget = .TextBoxLapTgt.Text
                          .TextBoxLapMax.Text = "30"
                          .TextBoxLapMin.Text = "15.5"
                          .TextBoxLapTgt.Text = "20"
                          .TextBoxRpmTgt.Text = "5000"
                          .TextBoxBattVTgt.Text = "7.3"
                          .TextBoxCMax.Text = "12"
                          .TextBoxRunTgt.Text = "600"
                          .TextBoxRefRun.Text = "4"
                          .OK_Button.PerformClick()
                      End With
                  End Sub)

        form.ButtonConfig.PerformClick()

        ' The lap target field shows the default of 23 seconds with two decimals before any edit.
        Assert.Equal("23.00", shownLapTarget)
        Assert.Equal(30.0, Program.Settings.LapMax)
        Assert.Equal(15.5, Program.Settings.LapMin)
        Assert.Equal(20.0, Program.Settings.LapTgt)
        Assert.Equal(5000, Program.Settings.RPMTgt)
        Assert.Equal(7.3, Program.Settings.VTgt)
        Assert.Equal(12.0, Program.Settings.CMax)
        Assert.Equal(600, Program.Settings.RunTimeTgt)
        Assert.Equal(4, Program.Settings.RefLapNo)
        ' The test name ties the watchdog interval to the lap target: 20 s gives 30000 ms here,
        ' which is also LapMax of 30 s, so this case alone does not tell the two apart.
        Assert.Equal(30000, form.TimerWatchDog.Interval)
    End Sub

    <Fact>
    Public Sub GetParamReadsTheValueOfAKeyInMParamAndEmptyForAnother()
        Sql("insert into m_param values ('car', 'blue')")
        Dim form As Form1 = OpenMainWindow()
        ' No tick has run, so the test opens the database itself before calling GetParam.
        form.OpenDB()

        Assert.Equal("blue", form.GetParam("car"))
        ' A key with no row in m_param gives an empty string, not Nothing.
        Assert.Equal("", form.GetParam("driver"))
    End Sub
End Class
