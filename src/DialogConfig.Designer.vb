<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogConfig
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.GroupBoxLap = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxLapTgt = New System.Windows.Forms.TextBox()
        Me.TextBoxLapMin = New System.Windows.Forms.TextBox()
        Me.TextBoxLapMax = New System.Windows.Forms.TextBox()
        Me.GroupBoxRpm = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBoxRpmTgt = New System.Windows.Forms.TextBox()
        Me.TextBoxRpmMin = New System.Windows.Forms.TextBox()
        Me.TextBoxRpmMax = New System.Windows.Forms.TextBox()
        Me.GroupBoxBattV = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBoxBattVTgt = New System.Windows.Forms.TextBox()
        Me.TextBoxBattVMin = New System.Windows.Forms.TextBox()
        Me.TextBoxBattVMax = New System.Windows.Forms.TextBox()
        Me.GroupBoxC = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBoxCTgt = New System.Windows.Forms.TextBox()
        Me.TextBoxCMin = New System.Windows.Forms.TextBox()
        Me.TextBoxCMax = New System.Windows.Forms.TextBox()
        Me.TextBoxRunTgt = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ButtonTest = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBoxRefRun = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBoxLap.SuspendLayout()
        Me.GroupBoxRpm.SuspendLayout()
        Me.GroupBoxBattV.SuspendLayout()
        Me.GroupBoxC.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(146, 316)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'GroupBoxLap
        '
        Me.GroupBoxLap.Controls.Add(Me.Label3)
        Me.GroupBoxLap.Controls.Add(Me.Label2)
        Me.GroupBoxLap.Controls.Add(Me.Label1)
        Me.GroupBoxLap.Controls.Add(Me.TextBoxLapTgt)
        Me.GroupBoxLap.Controls.Add(Me.TextBoxLapMin)
        Me.GroupBoxLap.Controls.Add(Me.TextBoxLapMax)
        Me.GroupBoxLap.Location = New System.Drawing.Point(12, 12)
        Me.GroupBoxLap.Name = "GroupBoxLap"
        Me.GroupBoxLap.Size = New System.Drawing.Size(133, 100)
        Me.GroupBoxLap.TabIndex = 1
        Me.GroupBoxLap.TabStop = False
        Me.GroupBoxLap.Text = "Lap Time (sec)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Target"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(24, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 12)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Min"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 12)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Max"
        '
        'TextBoxLapTgt
        '
        Me.TextBoxLapTgt.Location = New System.Drawing.Point(68, 68)
        Me.TextBoxLapTgt.Name = "TextBoxLapTgt"
        Me.TextBoxLapTgt.Size = New System.Drawing.Size(59, 19)
        Me.TextBoxLapTgt.TabIndex = 2
        Me.TextBoxLapTgt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxLapMin
        '
        Me.TextBoxLapMin.Location = New System.Drawing.Point(68, 43)
        Me.TextBoxLapMin.Name = "TextBoxLapMin"
        Me.TextBoxLapMin.Size = New System.Drawing.Size(59, 19)
        Me.TextBoxLapMin.TabIndex = 1
        Me.TextBoxLapMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxLapMax
        '
        Me.TextBoxLapMax.Location = New System.Drawing.Point(68, 18)
        Me.TextBoxLapMax.Name = "TextBoxLapMax"
        Me.TextBoxLapMax.Size = New System.Drawing.Size(59, 19)
        Me.TextBoxLapMax.TabIndex = 0
        Me.TextBoxLapMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBoxRpm
        '
        Me.GroupBoxRpm.Controls.Add(Me.Label4)
        Me.GroupBoxRpm.Controls.Add(Me.Label5)
        Me.GroupBoxRpm.Controls.Add(Me.Label6)
        Me.GroupBoxRpm.Controls.Add(Me.TextBoxRpmTgt)
        Me.GroupBoxRpm.Controls.Add(Me.TextBoxRpmMin)
        Me.GroupBoxRpm.Controls.Add(Me.TextBoxRpmMax)
        Me.GroupBoxRpm.Location = New System.Drawing.Point(12, 118)
        Me.GroupBoxRpm.Name = "GroupBoxRpm"
        Me.GroupBoxRpm.Size = New System.Drawing.Size(133, 100)
        Me.GroupBoxRpm.TabIndex = 6
        Me.GroupBoxRpm.TabStop = False
        Me.GroupBoxRpm.Text = "RPM Sum (rpm)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(19, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 12)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Target"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(24, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(23, 12)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Min"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(24, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(26, 12)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Max"
        '
        'TextBoxRpmTgt
        '
        Me.TextBoxRpmTgt.Location = New System.Drawing.Point(68, 68)
        Me.TextBoxRpmTgt.Name = "TextBoxRpmTgt"
        Me.TextBoxRpmTgt.Size = New System.Drawing.Size(59, 19)
        Me.TextBoxRpmTgt.TabIndex = 2
        Me.TextBoxRpmTgt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxRpmMin
        '
        Me.TextBoxRpmMin.Location = New System.Drawing.Point(68, 43)
        Me.TextBoxRpmMin.Name = "TextBoxRpmMin"
        Me.TextBoxRpmMin.Size = New System.Drawing.Size(59, 19)
        Me.TextBoxRpmMin.TabIndex = 1
        Me.TextBoxRpmMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxRpmMax
        '
        Me.TextBoxRpmMax.Location = New System.Drawing.Point(68, 18)
        Me.TextBoxRpmMax.Name = "TextBoxRpmMax"
        Me.TextBoxRpmMax.Size = New System.Drawing.Size(59, 19)
        Me.TextBoxRpmMax.TabIndex = 0
        Me.TextBoxRpmMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBoxBattV
        '
        Me.GroupBoxBattV.Controls.Add(Me.Label7)
        Me.GroupBoxBattV.Controls.Add(Me.Label8)
        Me.GroupBoxBattV.Controls.Add(Me.Label9)
        Me.GroupBoxBattV.Controls.Add(Me.TextBoxBattVTgt)
        Me.GroupBoxBattV.Controls.Add(Me.TextBoxBattVMin)
        Me.GroupBoxBattV.Controls.Add(Me.TextBoxBattVMax)
        Me.GroupBoxBattV.Location = New System.Drawing.Point(151, 12)
        Me.GroupBoxBattV.Name = "GroupBoxBattV"
        Me.GroupBoxBattV.Size = New System.Drawing.Size(133, 100)
        Me.GroupBoxBattV.TabIndex = 7
        Me.GroupBoxBattV.TabStop = False
        Me.GroupBoxBattV.Text = "Batt V (volt)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(19, 71)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 12)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Target"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(24, 46)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(23, 12)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Min"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(24, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(26, 12)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Max"
        '
        'TextBoxBattVTgt
        '
        Me.TextBoxBattVTgt.Location = New System.Drawing.Point(68, 68)
        Me.TextBoxBattVTgt.Name = "TextBoxBattVTgt"
        Me.TextBoxBattVTgt.Size = New System.Drawing.Size(59, 19)
        Me.TextBoxBattVTgt.TabIndex = 2
        Me.TextBoxBattVTgt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxBattVMin
        '
        Me.TextBoxBattVMin.Location = New System.Drawing.Point(68, 43)
        Me.TextBoxBattVMin.Name = "TextBoxBattVMin"
        Me.TextBoxBattVMin.Size = New System.Drawing.Size(59, 19)
        Me.TextBoxBattVMin.TabIndex = 1
        Me.TextBoxBattVMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxBattVMax
        '
        Me.TextBoxBattVMax.Location = New System.Drawing.Point(68, 18)
        Me.TextBoxBattVMax.Name = "TextBoxBattVMax"
        Me.TextBoxBattVMax.Size = New System.Drawing.Size(59, 19)
        Me.TextBoxBattVMax.TabIndex = 0
        Me.TextBoxBattVMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBoxC
        '
        Me.GroupBoxC.Controls.Add(Me.Label10)
        Me.GroupBoxC.Controls.Add(Me.Label11)
        Me.GroupBoxC.Controls.Add(Me.Label12)
        Me.GroupBoxC.Controls.Add(Me.TextBoxCTgt)
        Me.GroupBoxC.Controls.Add(Me.TextBoxCMin)
        Me.GroupBoxC.Controls.Add(Me.TextBoxCMax)
        Me.GroupBoxC.Location = New System.Drawing.Point(151, 118)
        Me.GroupBoxC.Name = "GroupBoxC"
        Me.GroupBoxC.Size = New System.Drawing.Size(133, 100)
        Me.GroupBoxC.TabIndex = 8
        Me.GroupBoxC.TabStop = False
        Me.GroupBoxC.Text = "Current (A)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(19, 71)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 12)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Target"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(24, 46)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(23, 12)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Min"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(24, 21)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(26, 12)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Max"
        '
        'TextBoxCTgt
        '
        Me.TextBoxCTgt.Location = New System.Drawing.Point(68, 68)
        Me.TextBoxCTgt.Name = "TextBoxCTgt"
        Me.TextBoxCTgt.Size = New System.Drawing.Size(59, 19)
        Me.TextBoxCTgt.TabIndex = 2
        Me.TextBoxCTgt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxCMin
        '
        Me.TextBoxCMin.Location = New System.Drawing.Point(68, 43)
        Me.TextBoxCMin.Name = "TextBoxCMin"
        Me.TextBoxCMin.Size = New System.Drawing.Size(59, 19)
        Me.TextBoxCMin.TabIndex = 1
        Me.TextBoxCMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxCMax
        '
        Me.TextBoxCMax.Location = New System.Drawing.Point(68, 18)
        Me.TextBoxCMax.Name = "TextBoxCMax"
        Me.TextBoxCMax.Size = New System.Drawing.Size(59, 19)
        Me.TextBoxCMax.TabIndex = 0
        Me.TextBoxCMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxRunTgt
        '
        Me.TextBoxRunTgt.Location = New System.Drawing.Point(219, 236)
        Me.TextBoxRunTgt.Name = "TextBoxRunTgt"
        Me.TextBoxRunTgt.Size = New System.Drawing.Size(59, 19)
        Me.TextBoxRunTgt.TabIndex = 9
        Me.TextBoxRunTgt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(92, 239)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(121, 12)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "Run Time Target (sec)"
        '
        'ButtonTest
        '
        Me.ButtonTest.Location = New System.Drawing.Point(23, 316)
        Me.ButtonTest.Name = "ButtonTest"
        Me.ButtonTest.Size = New System.Drawing.Size(75, 23)
        Me.ButtonTest.TabIndex = 11
        Me.ButtonTest.Text = "test"
        Me.ButtonTest.UseVisualStyleBackColor = True
        Me.ButtonTest.Visible = False
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(92, 280)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(81, 12)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "Reference Run"
        '
        'TextBoxRefRun
        '
        Me.TextBoxRefRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBoxRefRun.Location = New System.Drawing.Point(219, 276)
        Me.TextBoxRefRun.Name = "TextBoxRefRun"
        Me.TextBoxRefRun.Size = New System.Drawing.Size(59, 19)
        Me.TextBoxRefRun.TabIndex = 12
        Me.TextBoxRefRun.TabStop = False
        Me.TextBoxRefRun.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DialogConfig
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(304, 354)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TextBoxRefRun)
        Me.Controls.Add(Me.ButtonTest)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TextBoxRunTgt)
        Me.Controls.Add(Me.GroupBoxC)
        Me.Controls.Add(Me.GroupBoxBattV)
        Me.Controls.Add(Me.GroupBoxRpm)
        Me.Controls.Add(Me.GroupBoxLap)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogConfig"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Config"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBoxLap.ResumeLayout(False)
        Me.GroupBoxLap.PerformLayout()
        Me.GroupBoxRpm.ResumeLayout(False)
        Me.GroupBoxRpm.PerformLayout()
        Me.GroupBoxBattV.ResumeLayout(False)
        Me.GroupBoxBattV.PerformLayout()
        Me.GroupBoxC.ResumeLayout(False)
        Me.GroupBoxC.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBoxLap As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxLapTgt As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLapMin As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLapMax As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxRpm As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBoxRpmTgt As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxRpmMin As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxRpmMax As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxBattV As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBoxBattVTgt As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxBattVMin As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxBattVMax As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxC As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCTgt As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxCMin As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxCMax As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxRunTgt As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ButtonTest As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBoxRefRun As System.Windows.Forms.TextBox
End Class
