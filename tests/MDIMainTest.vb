Imports ValidasiPontren

Public Class MDIMainTest

    Private Shared Function Tombol(ByVal f As Form, ByVal nama As String) As ToolStripItem
        ' Searches every ToolStrip on the form, the status strip included, and returns the first
        ' item with the given name; First throws if none matches.
        Return f.Controls.OfType(Of ToolStrip)().SelectMany(Function(t) t.Items.Cast(Of ToolStripItem)()).First(Function(i) i.Name = nama)
    End Function

    <Fact>
    Public Sub OpensWithTheOperatorAndPeriodAndItsToolbarOpensOneFormAtATime()
        SiapkanDatabase()
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Dim f As New MDIMain()
        f.Show()
        ' The status text joins the operator id, the operator's name, the district, the province,
        ' an empty field, the semester and the school year.
        Assert.Equal("op01 - Operator Uji - Pacitan - Jawa Timur -  - Semester 1 - TP 2015/2016", Tombol(f, "ToolStripStatusLabel").Text)
        Assert.Equal("ValidasiPontren - 1.0.0.0 - Validasi Data Pontren", f.Text)
        Assert.True(Tombol(f, "ToolStripButton4").Enabled)
        Assert.False(Tombol(f, "ToolStripButton6").Visible)

        ' Each toolbar button replaces the open child, so exactly one MDI child exists after every
        ' click.
        Tombol(f, "ToolStripButton4").PerformClick()
        Assert.IsType(Of FrmDataLPQ)(f.MdiChildren.Single())
        Tombol(f, "ToolStripButton1").PerformClick()
        Assert.IsType(Of FrmDataDiniyah)(f.MdiChildren.Single())
        Tombol(f, "ToolStripButton8").PerformClick()
        Assert.IsType(Of EksportFile)(f.MdiChildren.Single())

        ' Answering Cancel to the exit prompt keeps the main window open and undisposed.
        Dim pesan As List(Of String) = Jawab(Sub() Tombol(f, "ToolStripButton5").PerformClick(), "Cancel")
        Assert.Equal({"Keluar Aplikasi: Anda yakin akan keluar dari sistem aplikasi ?"}, pesan)
        Assert.False(f.IsDisposed)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub LpqAndBackupAreOffWithoutAnOperator()
        SiapkanDatabase()
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        ' Clearing myID disables the LPQ and backup buttons while the Diniyah button stays
        ' enabled.
        myID = ""
        Dim f As New MDIMain()
        f.Show()
        Assert.False(Tombol(f, "ToolStripButton4").Enabled)
        Assert.False(Tombol(f, "ToolStripButton8").Enabled)
        Assert.True(Tombol(f, "ToolStripButton1").Enabled)
        f.Dispose()
    End Sub

End Class
