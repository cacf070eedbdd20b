Imports ValidasiPontren

''' <summary>
''' Tests for FrmDataDiniyah. Each test builds a fresh database with SiapkanDatabase, which also
''' sets the operator, region and period globals the form reads. Where a workbook is needed, it is
''' written with data from row 7. The test then shows the form and drives it by clicking its
''' buttons, with Jawab answering the dialogs. Checks cover diniyah_detail, the saved and failed
''' grids (DataGridView1 and DataGridView2), the count in Label2 and the error workbook.
''' </summary>
Public Class DiniyahTest

    ''' <summary>A row of the Diniyah sheet that passes every column's rule.</summary>
    Private Shared Function BarisBaik(ByVal ns As String) As Object()
        ' The row has 67 cells, indices 0 to 66. Indices 19 to 66 start as 2.0, and later lines
        ' overwrite indices 0 to 18 and a few named ones.
        Dim isi(66) As Object
        For k As Integer = 19 To 66
            isi(k) = 2.0
        Next
        ' These 19 values fill indices 0 to 18. Index 8 holds the latitude and index 9 the
        ' longitude, and the coordinate test replaces these.
        Dim awal As Object() = {ns, "madin al ikhlas", "Ula", "jl. pesantren 3", "0357222", "Jawa Timur", "pacitan", "Donorojo", -8.1, 111.2,
                                "Perdesaan", 2001.0, 1.0, "510035010001", "Ustadz Karim", "L", 2.0, "1", "2"}
        Array.Copy(awal, isi, awal.Length)
        ' Index 62 is the LISTRIK column, checked against mst_pontren_sumber. SiapkanDatabase
        ' inserts only '1' there, so "1" passes.
        isi(44) = "1" : isi(45) = "Milik sendiri" : isi(46) = "3" : isi(62) = "1" : isi(63) = "Swadaya"
        Return isi
    End Function

    Private Shared Function Buka() As FrmDataDiniyah
        Dim f As New FrmDataDiniyah()
        ' The form is shown first because Button.PerformClick raises Click only when the button
        ' can be selected, and that needs a visible form.
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub ProsesSavesTheGoodRowsAndTheErrorWorkbookImportsAgainOnceCorrected()
        SiapkanDatabase()
        ' The apostrophe checks that create_by stores the operator's name unchanged (see the
        ' assertion on create_by below).
        myRealname = "Nur'aini"
        Dim baris As Object()() = {BarisBaik("200000000001"), BarisBaik("200000000002"), BarisBaik("200000000003")}
        ' Only row 2 gets a bad value, at column 15. It should fail with that one column red,
        ' while rows 1 and 3 are saved.
        baris(1)(15) = "W"
        Dim f As FrmDataDiniyah = Buka()
        ' The data starts at row 7, which is 0-based row 6. That is why the error workbook is read
        ' at GetRow(6).
        Dim pesan As List(Of String) = PilihDanProses(f, BuatWorkbook("Diniyah", 7, baris))

        Assert.Equal({"Informasi menyimpan database Diniyah: Hasil Eksport berhasil disimpan.", "Informasi mengupload data Diniyah: Data selesai di Upload."}, pesan)
        Dim simpan As List(Of String()) = Baca("select diniyah_ns, diniyah_nama, diniyah_kabupaten, lat, cprov, cdist, tahun, semester, create_by, thekey from diniyah_detail order by diniyah_ns",
                                               "diniyah_ns", "diniyah_nama", "diniyah_kabupaten", "lat", "cprov", "cdist", "tahun", "semester", "create_by", "thekey")
        Assert.Equal({"200000000001", "200000000003"}, simpan.Select(Function(r) r(0)))
        ' The name and kabupaten come back title-cased ("madin al ikhlas" becomes "Madin Al
        ' Ikhlas"). cprov, cdist, tahun and semester come from the globals that SiapkanDatabase
        ' set.
        Assert.Equal({"Madin Al Ikhlas", "Pacitan", "-8.1", "35", "3501", "2015/2016", "1", "Nur'aini"}, simpan(0).Skip(1).Take(8))
        ' thekey carries the encrypted insert statement. BukaKunci decrypts it, so the test can
        ' check that the statement names this row's ns.
        Dim perintah As String = BukaKunci(simpan(0)(9))
        Assert.StartsWith(" insert into diniyah_detail", perintah)
        Assert.Contains("'200000000001' ", perintah)
        Assert.Equal("2", Kontrol(Of Label)(f, "Label2").Text)

        Dim gagal As DataGridView = Kontrol(Of DataGridView)(f, "DataGridView2")
        Assert.Equal(1, gagal.RowCount)
        Assert.Equal({15}, WarnaMerah(gagal, 0))
        ' The error workbook is named after myID ("op01") and today's date in ddMMyyyy format.
        Dim berkas As String = Path.Combine(Application.StartupPath, "validasi-Error", "Validasi Diniyah (error) op01 -- " & Now.ToString("ddMMyyyy") & ".xls")
        Dim lembar As NPOI.SS.UserModel.ISheet = BukaWorkbook(berkas).GetSheet("Diniyah")
        Assert.Equal("W", lembar.GetRow(6).GetCell(15).StringCellValue)
        Assert.True(Merah(lembar.GetRow(6).GetCell(15)))
        Assert.False(Merah(lembar.GetRow(6).GetCell(14)))

        ' The error workbook is copied with cell (6,15) set to "P" and imported again. The table
        ' then holds 3 rows, and the failed grid empties.
        PilihDanProses(f, Betulkan(berkas, Tuple.Create(6, 15, "P")))
        Assert.Equal(3, Baca("select diniyah_ns from diniyah_detail", "diniyah_ns").Count)
        Assert.Equal(0, gagal.RowCount)
        Assert.Equal("3", Kontrol(Of Label)(f, "Label2").Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub RefreshListsTheRowsOfTheCurrentPeriodOnly()
        SiapkanDatabase()
        ' The two rows differ only in tahun. Only 2015/2016 matches myPendataanTahun, so Refresh
        ' lists "A" alone.
        Jalankan("insert into diniyah_detail (diniyah_ns, cprov, cdist, tahun, semester) values ('A','35','3501','2015/2016','1')")
        Jalankan("insert into diniyah_detail (diniyah_ns, cprov, cdist, tahun, semester) values ('B','35','3501','2016/2017','1')")
        Dim f As FrmDataDiniyah = Buka()
        Kontrol(Of Button)(f, "Button1").PerformClick()
        Dim grid As DataGridView = Kontrol(Of DataGridView)(f, "DataGridView1")
        Assert.Equal({"A"}, grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(0).Value))
        Assert.Equal("1", Kontrol(Of Label)(f, "Label2").Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub HapusRemovesTheRowsOnlyAfterOK()
        SiapkanDatabase()
        Jalankan("insert into diniyah_detail (diniyah_ns, cprov, cdist, tahun, semester) values ('A','35','3501','2015/2016','1')")
        ' "B" is in semester 2, outside the current period, so the grid shows only "A" and
        ' deleting leaves "B" in the table.
        Jalankan("insert into diniyah_detail (diniyah_ns, cprov, cdist, tahun, semester) values ('B','35','3501','2015/2016','2')")
        Dim f As FrmDataDiniyah = Buka()
        Dim hapus As Button = Kontrol(Of Button)(f, "Button3")
        ' "Cancel" answers the confirmation box, so nothing may be deleted.
        Jawab(Sub() hapus.PerformClick(), "Cancel")
        Assert.Equal(2, Baca("select diniyah_ns from diniyah_detail", "diniyah_ns").Count)
        Assert.Equal(1, Kontrol(Of DataGridView)(f, "DataGridView1").RowCount)

        Dim pesan As List(Of String) = Jawab(Sub() hapus.PerformClick(), "OK")
        Assert.Equal("Informasi penghapusan data Diniyah: Data Diniyah telah dihapus.", pesan.Last())
        Assert.Equal({"B"}, Baca("select diniyah_ns from diniyah_detail", "diniyah_ns").Single())
        Assert.Equal("0", Kontrol(Of Label)(f, "Label2").Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub CoordinatesOneOrTwoAndElectricityRules()
        SiapkanDatabase()
        ' Each case gives a column, the value to put there, and the columns expected to be red. An
        ' empty array means the row must be saved.
        Dim kasus As New List(Of Tuple(Of Integer, Object, Integer()))
        kasus.Add(Tuple.Create(8, CObj(Nothing), New Integer() {}))   ' LAT: empty is valid
        kasus.Add(Tuple.Create(8, CObj(-14.5), {8}))                   ' LAT: below -14
        kasus.Add(Tuple.Create(8, CObj("utara"), {8}))                 ' LAT: not numeric
        kasus.Add(Tuple.Create(9, CObj(143.0), New Integer() {}))      ' LNG: at its highest
        kasus.Add(Tuple.Create(9, CObj(88.9), {9}))                    ' LNG: below 89
        kasus.Add(Tuple.Create(12, CObj(3.0), {12}))                   ' ONE2: neither 1 nor 2
        kasus.Add(Tuple.Create(16, CObj("dua"), {16}))                 ' ONE2: not numeric
        kasus.Add(Tuple.Create(62, CObj("7"), {62}))                   ' LISTRIK: not in mst_pontren_sumber
        Dim baris As New List(Of Object())
        For Each k As Tuple(Of Integer, Object, Integer()) In kasus
            ' Each case starts from a good row and changes one cell, so a failing row is red only
            ' where that cell is.
            Dim isi As Object() = BarisBaik("200000000001")
            isi(k.Item1) = k.Item2
            baris.Add(isi)
        Next
        Dim f As FrmDataDiniyah = Buka()
        PilihDanProses(f, BuatWorkbook("Diniyah", 7, baris))

        Dim berhasil As DataGridView = Kontrol(Of DataGridView)(f, "DataGridView1")
        Dim gagal As DataGridView = Kontrol(Of DataGridView)(f, "DataGridView2")
        Assert.Equal(2, berhasil.RowCount)
        ' A Nothing value makes BuatWorkbook write no cell, and the saved grid then shows "".
        ' 143.0 is shown as "143".
        Assert.Equal("", berhasil.Item(8, 0).Value)
        Assert.Equal("143", berhasil.Item(9, 1).Value)
        ' The failed grid keeps the order of the failing cases, so row i is compared with the i-th
        ' non-empty expectation.
        Dim salah As List(Of Integer()) = kasus.Select(Function(k) k.Item3).Where(Function(m) m.Length > 0).ToList()
        Assert.Equal(salah.Count, gagal.RowCount)
        For i As Integer = 0 To salah.Count - 1
            Assert.Equal(salah(i), WarnaMerah(gagal, i))
        Next
        f.Close()
    End Sub

    <Fact>
    Public Sub ProsesStopsWithoutTheDiniyahSheet()
        SiapkanDatabase()
        Dim f As FrmDataDiniyah = Buka()
        ' The sheet is named "LPQ" rather than "Diniyah", so Proses must stop at the sheet check.
        Dim berkas As String = BuatWorkbook("LPQ", 7, {BarisBaik("200000000001")})
        Dim pesan As List(Of String) = PilihDanProses(f, berkas)
        Assert.Equal({"Kesalahan nama worksheet: Pastikan file yang diupload benar (nama worksheet sudah sesuai, 'Diniyah')."}, pesan)
        Assert.True(Bebas(berkas))
        Assert.Empty(Baca("select diniyah_ns from diniyah_detail", "diniyah_ns"))
        f.Close()
    End Sub

End Class
