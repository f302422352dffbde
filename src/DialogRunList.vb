''' <summary>
''' Lets the user pick one run from a grid and returns it through the public RunNo and Title fields,
''' taken from the first and third cells of the selected row. Shown resets both fields to -1 and
''' empty and sets column widths. OK or a double-click fills the fields and closes with OK, while
''' Cancel keeps the reset values.
''' </summary>
Public Class DialogRunList
    Public RunNo As Integer = -1
    Public Title As String = ""

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        ' With no row selected, OK does nothing and the dialog stays open.
        If DataGridViewRunList.SelectedRows.Count = 0 Then
            Return
        End If
        RunNo = DataGridViewRunList.SelectedRows(0).Cells(0).Value
        Me.Title = DataGridViewRunList.SelectedRows(0).Cells(2).Value
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub DialogRunList_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        RunNo = -1
        Me.Title = ""
        DataGridViewRunList.Columns(0).Width = 60
        DataGridViewRunList.Columns(1).Width = 200
        DataGridViewRunList.Columns(2).Width = 180
        DataGridViewRunList.Columns(3).Width = 300
    End Sub

    Private Sub DataGridViewRunList_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewRunList.CellMouseDoubleClick
        RunNo = DataGridViewRunList.SelectedRows(0).Cells(0).Value
        Me.Title = DataGridViewRunList.SelectedRows(0).Cells(2).Value
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


End Class
