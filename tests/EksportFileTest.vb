Imports ValidasiPontren

Public Class EksportFileTest

    <Fact>
    Public Sub BackupCopiesTheDatabaseWhereTheUserSaysOrReportsTheError()
        ' The returned path is the source database; the inserted row gives the byte-for-byte
        ' comparison below some content to match.
        Dim database As String = SiapkanDatabase()
        Jalankan("insert into lpq_detail (lpq_ns) values ('A')")
        ' A fresh GUID in the name gives each run its own backup target.
        Dim tujuan As String = Path.Combine(Path.GetTempPath(), "vp-" & Guid.NewGuid().ToString("N") & ".db")
        Dim f As New EksportFile()
        f.Show()
        Dim pesan As List(Of String) = Jawab(Sub() Kontrol(Of Button)(f, "Button1").PerformClick(), tujuan)
        Assert.EndsWith(": Backup op01 -- " & Now.ToString("ddMMyyyy") & ".db", pesan(0))
        Assert.Equal("Informasi backup data: Backup data disimpan di " & tujuan, pesan(1))
        Assert.Equal(File.ReadAllBytes(database), File.ReadAllBytes(tujuan))

        ' Deleting the source makes the second backup fail, so the second message must be the
        ' error report instead of the save notice.
        File.Delete(database)
        pesan = Jawab(Sub() Kontrol(Of Button)(f, "Button1").PerformClick(), tujuan & ".2")
        Assert.StartsWith("Kesalahan backup data: Kesalahan : ", pesan(1))
        f.Close()
    End Sub

End Class
