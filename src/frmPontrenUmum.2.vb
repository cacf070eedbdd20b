Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class frmPontrenUmum
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Call PPUmumHapus()
        ' Emptied before reloading, otherwise the reloaded rows would be appended after the old
        ' ones.
        DataGridView1.Rows.Clear()
        DataGridView1.Refresh()
        DataGridView2.Rows.Clear()
        DataGridView2.Refresh()
        Call PPUmumLoad()
        ' Totals run last so they count the reloaded records.
        Call refreshJumlah()
    End Sub
End Class
