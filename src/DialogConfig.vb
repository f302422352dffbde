''' <summary>
''' A settings dialog for lap-time, RPM, battery-voltage, current and run-time limits and targets,
''' kept in My.Settings. When the form appears, the stored values are formatted into the text boxes.
''' DlgToSetting is public and parses the boxes back into the settings. The OK and Cancel buttons
''' only set DialogResult and close the form, so nothing is written to the settings unless
''' DlgToSetting is called. A test button plays sample announcements through the VoiceRead member of
''' the Form1 default instance.
''' </summary>
Public Class DialogConfig

    '----------------------------------------------------------------
    ' [OK] Clicked
    '----------------------------------------------------------------
    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click

        ' Setting DialogResult before Close lets the code that opened the form tell OK from
        ' Cancel.
        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    '----------------------------------------------------------------
    ' [Cancel] Clicked
    '----------------------------------------------------------------
    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click

        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    '----------------------------------------------------------------
    ' Setting to Dialog
    '----------------------------------------------------------------
    Private Sub DialogConfig_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown

        ' Runs when the form is first displayed, so the boxes show the settings as they are at
        ' that moment.
        SettingToDlg()

    End Sub

    '----------------------------------------------------------------
    ' Setting to Dialog
    '----------------------------------------------------------------
    Private Sub SettingToDlg()

        ' Get Application Setting
        With My.Settings

            'Lap
            TextBoxLapMax.Text = .LapMax.ToString("0.00")
            ' "0.00" rounds to two decimals, so 3.14159 shows as "3.14". ToString uses the current
            ' culture, as CDbl does when the text is read back.
            TextBoxLapMin.Text = .LapMin.ToString("0.00")
            TextBoxLapTgt.Text = .LapTgt.ToString("0.00")

            'RPM
            TextBoxRpmMax.Text = .RPMMax.ToString("0")
            ' "0" rounds to a whole number, so 1234.6 shows as "1235".
            TextBoxRpmMin.Text = .RPMMin.ToString("0")
            TextBoxRpmTgt.Text = .RPMTgt.ToString("0")

            'Batt
            TextBoxBattVMax.Text = .VMax.ToString("0.00")
            TextBoxBattVMin.Text = .VMin.ToString("0.00")
            TextBoxBattVTgt.Text = .VTgt.ToString("0.00")

            'Current
            TextBoxCMax.Text = .CMax.ToString("0.0")
            TextBoxCMin.Text = .CMin.ToString("0.0")
            TextBoxCTgt.Text = .CTgt.ToString("0.0")

            ' Run Time
            TextBoxRunTgt.Text = .RunTimeTgt.ToString("0")

        End With
    End Sub

    '----------------------------------------------------------------
    ' Setting from Dialog
    '----------------------------------------------------------------
    Public Sub DlgToSetting()

        ' Get Application Setting
        With My.Settings

            'Lap
            .LapMax = CDbl(TextBoxLapMax.Text)
            ' CDbl throws InvalidCastException on empty or non-numeric text. Any settings assigned
            ' before the failing line keep their new values.
            .LapMin = CDbl(TextBoxLapMin.Text)
            .LapTgt = CDbl(TextBoxLapTgt.Text)

            'RPM
            .RPMMax = CInt(TextBoxRpmMax.Text)
            ' CInt rounds halves to even, so "2.5" gives 2 and "3.5" gives 4.
            .RPMMin = CInt(TextBoxRpmMin.Text)
            .RPMTgt = CInt(TextBoxRpmTgt.Text)

            'Batt
            .VMax = CDbl(TextBoxBattVMax.Text)
            .VMin = CDbl(TextBoxBattVMin.Text)
            .VTgt = CDbl(TextBoxBattVTgt.Text)

            'Current
            .CMax = CDbl(TextBoxCMax.Text)
            .CMin = CDbl(TextBoxCMin.Text)
            .CTgt = CDbl(TextBoxCTgt.Text)

            ' Run Time
            .RunTimeTgt = CInt(CDbl(TextBoxRunTgt.Text))

        End With
    End Sub

    '----------------------------------------------------------------
    ' Test for Voice
    '----------------------------------------------------------------
    Private Sub ButtonTest_Click(sender As System.Object, e As System.EventArgs) Handles ButtonTest.Click
        Dim i, n As Integer

        ' Plays each announcement once so the voice output can be heard without running a session.
        Form1.VoiceRead.Read10mToGo(True)
        Form1.VoiceRead.Read5mToGo(True)
        Form1.VoiceRead.Read30sToGo(True)
        ' Passes a whole lap time, then a fractional one.
        Form1.VoiceRead.ReadLapTime(11)
        Form1.VoiceRead.ReadLapTime(11.1)

        For i = 0 To 9
            For n = 0 To 9
            Next
        Next

    End Sub
End Class
