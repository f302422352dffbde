''' <summary>
''' Checks moving between logged runs in the main window with the previous and next buttons, the run
''' list dialog and the run info dialog. The constructor logs three runs, the second with two laps,
''' opens the window and ticks TimerUpdate once, so each test starts with the newest run on screen
''' in auto mode. Each dialog is answered through WhenShown, which must be registered before the
''' click or double-click that opens it modally.
''' </summary>
Public Class BrowsingTests
    Inherits WorkFolderTest

    Private ReadOnly form As Form1

    Public Sub New()
        LogRun("first", {21000, 4700, 780, 60, 300, 290})
        LogRun("second", {21500, 4800, 760, 65, 315, 298}, {22000, 4800, 750, 65, 315, 298})
        LogRun("third", {22500, 4900, 740, 66, 320, 300})
        form = OpenMainWindow()
        ' One tick in auto mode loads the newest run, run 3, which is where Prev and Next start
        ' from.
        Raise(form.TimerUpdate, "OnTick")
    End Sub

    <Fact>
    Public Sub PrevAndNextLeaveAutoModeAndStopAtTheCurrentRun()
        ' From run 3, Prev moves to run 2, and browsing by hand is expected to switch auto mode
        ' and its update timer off.
        form.ButtonPrev.PerformClick()

        Assert.False(form.CheckBoxAuto.Checked)
        Assert.False(form.TimerUpdate.Enabled)
        Assert.Equal("2", form.TextBoxCurRun.Text)
        Assert.Equal("2L", form.TextBoxLaps.Text)
        ' The shown title is the minute LogRun builds from the run number, here 10:32 for run 2,
        ' then the run's title.
        Assert.Equal("10:32 second", form.TextBoxTitle.Text)

        form.ButtonNext.PerformClick()
        ' Two clicks from run 2 still end on run 3, so Next stops at the newest run instead of
        ' moving past it.
        form.ButtonNext.PerformClick()

        Assert.Equal("3", form.TextBoxCurRun.Text)
        Assert.Equal("10:33 third", form.TextBoxTitle.Text)
    End Sub

    <Fact>
    Public Sub RunListShowsNewestFirstPicksARunAndCancelReturnsToAutoMode()
        Dim listed As New List(Of Object)
        WhenShown(Program.Forms.DialogRunList,
                  Sub()
                      With Program.Forms.DialogRunList.DataGridViewRunList
                          For Each row As DataGridViewRow In .Rows
                              If Not row.IsNewRow Then listed.Add(row.Cells(0).Value)
                          Next
                          ' The list is newest first, so the third row (index 2) holds run 1.
                          .CurrentCell = .Rows(2).Cells(0)
                      End With
                      Program.Forms.DialogRunList.OK_Button.PerformClick()
                  End Sub)

        Raise(form.TextBoxCurRun, "OnDoubleClick")

        ' Run numbers come back from SQLite as Long values, hence 3L and not 3.
        Assert.Equal(New Object() {3L, 2L, 1L}, listed)
        Assert.False(form.CheckBoxAuto.Checked)
        Assert.Equal("1", form.TextBoxCurRun.Text)
        Assert.Equal("first", Program.Forms.DialogRunList.Title)
        Assert.Equal("1L", form.TextBoxLaps.Text)
        Assert.Equal("10:31 first", form.TextBoxTitle.Text)

        ' Cancel closes the list without choosing a run and puts the window back in auto mode.
        WhenShown(Program.Forms.DialogRunList, Sub() Program.Forms.DialogRunList.Cancel_Button.PerformClick())
        Raise(form.TextBoxCurRun, "OnDoubleClick")

        Assert.True(form.CheckBoxAuto.Checked)
    End Sub

    <Fact>
    Public Sub RunInfoOkWritesTitleAndMemoOfTheShownRun()
        form.ButtonPrev.PerformClick()
        Dim shown As String = Nothing
        WhenShown(Program.Forms.DialogRunInfo,
                  Sub()
                      With Program.Forms.DialogRunInfo
                          shown = String.Join("|", .TextBoxRunNumber.Text, .TextBoxDateTime.Text, .TextBoxTitle.Text, .TextBoxMemo.Text)
                          .TextBoxTitle.Text = "wet track"
                          .TextBoxMemo.Text = "new tyres"
                          .OK_Button.PerformClick()
                      End With
                  End Sub)

        Raise(form.TextBoxTitle, "OnDoubleClick")

        ' The dialog shows the run as LogRun wrote it: the number, the logged time, the title and
        ' the memo "memo " plus the run number.
        Assert.Equal("2|2026-12-15 10:32:00|second|memo 2", shown)
        ' OK writes both edited fields back to the t_run_info row of the shown run only.
        Assert.Equal("wet track|new tyres", Sql("select title || '|' || memo from t_run_info where run_no = 2"))
        Assert.Equal("10:32 wet track", form.TextBoxTitle.Text)
    End Sub
End Class
