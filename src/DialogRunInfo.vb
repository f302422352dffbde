''' <summary>
''' Dialog whose OK and Cancel buttons set the matching DialogResult and close it; when shown, the
''' title box gets focus with its text selected.
''' </summary>
Public Class DialogRunInfo

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub DialogRunInfo_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Selecting all lets typing replace the existing title outright.
        TextBoxTitle.Focus()
        TextBoxTitle.SelectAll()
    End Sub

End Class
