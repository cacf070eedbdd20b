Imports ValidasiPontren

Public Class PontrenUmumTest

    ''' <summary>A row of the PP Umum sheet that passes every column's rule.</summary>
    Private Shared Function BarisBaik(ByVal nspp As String) As Object()
        ' 132 cells, one per column of the PP Umum sheet, each starting as 1.0.
        Dim isi(131) As Object
        For k As Integer = 0 To 131
            isi(k) = 1.0
        Next
        ' These 21 values fill columns 0 to 20, with type code 1.0 at column 2 and the region
        ' names at columns 5 to 7.
        Dim teks As Object() = {nspp, "pondok al hikmah", 1.0, "jl. merdeka 1", "0351123", "Jawa Timur", "Pacitan", "Donorojo", "Sendang", 63581.0,
                                -8.2, 111.1, 1990.0, 1410.0, "1", "1", "Kyai Ahmad", "l", 1.0, "1", "2"}
        Array.Copy(teks, isi, teks.Length)
        ' These columns hold text or codes inside the numeric run, set so that the row passes.
        isi(86) = "2000" : isi(87) = "Mahad Aly" : isi(88) = "Kyai Umar" : isi(89) = "1"
        isi(99) = "1" : isi(100) = "3" : isi(131) = "1"
        Return isi
    End Function

    <Fact>
    Public Sub ProsesSavesTheGoodRowsAndWritesTheFailedOnes()
        SiapkanDatabase()
        Dim baris As New List(Of Object())
        ' Six rows, numbered 100000000001 to 100000000006; three of them are spoiled below.
        For n As Integer = 1 To 6
            baris.Add(BarisBaik((100000000000L + n).ToString()))
        Next
        baris(1)(0) = "12345" ' NSPP too short
        baris(3)(6) = "Ponorogo" ' Donorojo is no sub-district of it
        baris(4)(2) = "Salafiyah" ' the type's name, not its code 1 or 2
        Dim f As New frmPontrenUmum()
        f.Show()
        ' Here the path box is filled directly, without going through the file picker.
        Kontrol(Of TextBox)(f, "TextBox1").Text = BuatWorkbook("Pontren", 8, baris)
        Dim pesan As List(Of String) = Jawab(Sub() Kontrol(Of Button)(f, "Button4").PerformClick())

        Assert.Equal({"Informasi menyimpan database Pontren Umum: Hasil Eksport berhasil disimpan.",
                      "Informasi mengupload data PP Umum: Data selesai di Upload."}, pesan)
        Dim simpan As List(Of String()) = Baca("select umum_nspp, umum_nama, cprov, cdist, tahun, semester, thekey from pontren_umum_detail", "umum_nspp", "umum_nama", "cprov", "cdist", "tahun", "semester", "thekey")
        ' Three of the six rows are saved: the first, the third and the sixth.
        Assert.Equal(3, simpan.Count)
        ' The name is title-cased, and cprov, cdist, year and semester are filled in from the
        ' region names and the current period, as in the LPQ form.
        Assert.Equal({"100000000001", "Pondok Al Hikmah", "35", "3501", "2015/2016", "1"}, simpan(0).Take(6).ToArray())
        For Each r As String() In simpan
            ' Every saved row's thekey decrypts to an insert statement that contains that row's
            ' own number.
            Dim perintah As String = BukaKunci(r(6))
            Assert.StartsWith(" insert into pontren_umum_detail", perintah)
            Assert.Contains("'" & r(0) & "'", perintah)
        Next
        Assert.Equal("3", Kontrol(Of Label)(f, "Label2").Text)
        ' After a completed run the progress label reads "100 %", a different format from the LPQ
        ' form's 0.00%.
        Assert.Equal("100 %", Kontrol(Of Label)(f, "Label3").Text)

        Dim gagal As DataGridView = Kontrol(Of DataGridView)(f, "DataGridView2")
        Assert.Equal(3, gagal.RowCount)
        Assert.Equal({0}, WarnaMerah(gagal, 0))
        ' The wrong district in the fourth row reddens only column 7, the sub-district, and not
        ' column 6, which holds the changed value.
        Assert.Equal({7}, WarnaMerah(gagal, 1))
        ' A type name in place of its code fails column 2.
        Assert.Equal({2}, WarnaMerah(gagal, 2))

        Dim berkas As String = Path.Combine(Application.StartupPath, "validasi-Error", "Validasi PP Umum (error) op01 -- " & Now.ToString("ddMMyyyy") & ".xls")
        Dim lembar As NPOI.SS.UserModel.ISheet = BukaWorkbook(berkas).GetSheet("Pontren")
        ' Failed rows in this error sheet start at row index 7.
        Assert.Equal("12345", lembar.GetRow(7).GetCell(0).StringCellValue)
        Assert.True(Merah(lembar.GetRow(7).GetCell(0)))
        Assert.False(Merah(lembar.GetRow(7).GetCell(1)))
        Assert.True(Merah(lembar.GetRow(8).GetCell(7)))
        ' Label5 reports the error workbook's path; both sides use backslashes so the separator
        ' does not affect the match.
        Assert.Contains(berkas.Replace("/", "\"), Kontrol(Of Label)(f, "Label5").Text.Replace("/", "\"))
        f.Close()
    End Sub

    <Fact>
    Public Sub ProsesErrorsLeaveTheWorkbookFree()
        SiapkanDatabase()
        Dim f As New frmPontrenUmum()
        f.Show()
        ' A workbook whose only sheet is named PP Umum is rejected; the successful run uses a
        ' sheet named Pontren.
        Dim tanpaSheet As String = BuatWorkbook("PP Umum", 8, {BarisBaik("100000000001")})
        Kontrol(Of TextBox)(f, "TextBox1").Text = tanpaSheet
        Dim pesan As List(Of String) = Jawab(Sub() Kontrol(Of Button)(f, "Button4").PerformClick())
        Assert.Equal({"Kesalahan nama worksheet: Pastikan file yang diupload benar (nama worksheet sudah sesuai, 'PP Umum')."}, pesan)
        Assert.True(Bebas(tanpaSheet))

        Dim baris As Object() = BarisBaik("100000000001")
        baris(1) = 7.0 ' a name typed as a number stops the reading with an error
        Dim rusak As String = BuatWorkbook("Pontren", 8, {baris})
        Kontrol(Of TextBox)(f, "TextBox1").Text = rusak
        pesan = Jawab(Sub() Kontrol(Of Button)(f, "Button4").PerformClick())
        ' The read error arrives as a single message and, like the sheet error, must leave the
        ' file free.
        Assert.StartsWith("Kesalahan mengupload data PP Umum: Kesalahan : ", pesan.Single())
        Assert.True(Bebas(rusak))
        f.Close()
    End Sub

    <Fact>
    Public Sub HapusRemovesTheRowsOnlyAfterOK()
        SiapkanDatabase()
        Jalankan("insert into pontren_umum_detail (umum_nspp, cprov, cdist, tahun, semester) values ('1','35','3501','2015/2016','1')")
        Jalankan("insert into pontren_umum_detail (umum_nspp, cprov, cdist, tahun, semester) values ('2','35','3501','2014/2015','1')")
        Dim f As New frmPontrenUmum()
        f.Show()
        Dim hapus As Button = Kontrol(Of Button)(f, "Button3")
        ' Cancel keeps both rows, and the grid lists only the current-period row.
        Jawab(Sub() hapus.PerformClick(), "Cancel")
        Assert.Equal(2, Baca("select umum_nspp from pontren_umum_detail", "umum_nspp").Count)
        Assert.Equal(1, Kontrol(Of DataGridView)(f, "DataGridView1").RowCount)
        Assert.Equal("1", Kontrol(Of Label)(f, "Label2").Text)

        Dim pesan As List(Of String) = Jawab(Sub() hapus.PerformClick(), "OK")
        Assert.Equal("Informasi penghapusan data PP Umum: Data PP Umum telah dihapus.", pesan.Last())
        ' OK deletes only row 1, from 2015/2016; row 2, from 2014/2015, remains.
        Assert.Equal({"2"}, Baca("select umum_nspp from pontren_umum_detail", "umum_nspp").Single())
        Assert.Equal(0, Kontrol(Of DataGridView)(f, "DataGridView1").RowCount)
        Assert.Equal("0", Kontrol(Of Label)(f, "Label2").Text)
        f.Close()
    End Sub

End Class
