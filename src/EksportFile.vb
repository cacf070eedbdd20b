' Copies the database file named in the shared connection string to a path the user picks, and
' reports success or any error in a message box.
Imports System.Data.OleDb
Imports System.IO

Public Class EksportFile

    ''' <summary>Copies the database file to where the user chooses to save it.</summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim sumber As String = New OleDbConnection(MyconnStr).DataSource
            Dim dlg As New SaveFileDialog()
            ' The suggested name joins the operator ID, today's date as ddMMyyyy and the
            ' database's own extension.
            dlg.FileName = "Backup " & myID & " -- " & Now.ToString("ddMMyyyy") & Path.GetExtension(sumber)
            dlg.RestoreDirectory = True
            If dlg.ShowDialog() = DialogResult.OK Then
                ' True lets an existing file be overwritten.
                File.Copy(sumber, dlg.FileName, True)
                MessageBox.Show("Backup data disimpan di " & dlg.FileName, "Informasi backup data", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show("Kesalahan : " & ex.Message, "Kesalahan backup data", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
