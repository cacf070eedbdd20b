' Loading the form clears both grids and the progress labels, then calls PersonelLoad and
' refreshJumlah. Picking a file stores its path and enables Button4, which stays disabled
' otherwise.
Partial Public Class FrmDataLPQ

  Private Sub FrmDataLPQ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Button4.Enabled = False
    Label5.Text = " "
    Label3.Text = " 0 % "
    DataGridView1.Rows.Clear()
    DataGridView1.Refresh()
    DataGridView2.Rows.Clear()
    DataGridView2.Refresh()
    PersonelLoad()
    refreshJumlah()
  End Sub

  Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    Dim dilFile As New OpenFileDialog()
    ProgressBar1.Value = 0
    dilFile.Filter = "  Excel > 2007 Files (*.xlsx)|*.xlsx|  Excel < 2007 Files (*.xls)|*.xls"
    ' FilterIndex counts from 1, so 2 preselects the .xls filter.
    dilFile.FilterIndex = 2
    dilFile.RestoreDirectory = True
    ' Disabled before the dialog opens, so a cancelled pick leaves Button4 off.
    Button4.Enabled = False

    If dilFile.ShowDialog() = DialogResult.OK Then

      TextBox1.Text = dilFile.FileName
      Button4.Enabled = True
    End If
  End Sub

End Class
