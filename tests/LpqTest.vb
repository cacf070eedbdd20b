Imports ValidasiPontren

Public Class LpqTest

    ''' <summary>A row of the LPQ sheet that passes every column's rule; kat_wilayah (TEXT) is left empty.</summary>
    Private Shared Function BarisBaik(ByVal ns As String) As Object()
        ' Index 47 gives 48 cells, one per sheet column; every column from 22 on starts as 1.0 so
        ' it passes its number rule.
        Dim isi(47) As Object
        For k As Integer = 22 To 47
            isi(k) = 1.0
        Next
        ' These 22 values fill columns 0 to 21 in order, with the 12-digit number at 0, the region
        ' names at 5 to 7, gender 'p' at 9 and the empty kat_wilayah text at 12.
        Dim awal As Object() = {ns, "LPQ", "lpq al falah", "jl. masjid 2", "0357111", "jawa timur", "Pacitan", "Donorojo", "Ustadz Hasan", "p",
                                "1", "2", Nothing, 1995.0, "1", "3", "BKPRMI", "Iqro", "Ya", "Ya", "Tidak", "-"}
        Array.Copy(awal, isi, awal.Length)
        ' Column 44 holds text inside the numeric run; since the row passes every rule, that
        ' column accepts text.
        isi(44) = "Swadaya"
        Return isi
    End Function

    Private Shared Function Buka() As FrmDataLPQ
        Dim f As New FrmDataLPQ()
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub ProsesSavesTheGoodRowsAndTheErrorWorkbookImportsAgainOnceCorrected()
        SiapkanDatabase()
        ' The second row has a 4-digit number and the fourth has gender 'X', so two of the four
        ' rows fail, at columns 0 and 9.
        Dim baris As Object()() = {BarisBaik("100000000001"), BarisBaik("1000"), BarisBaik("100000000002"), BarisBaik("100000000004")}
        baris(3)(9) = "X"
        Dim f As FrmDataLPQ = Buka()
        Dim pesan As List(Of String) = PilihDanProses(f, BuatWorkbook("LPQ", 6, baris))

        ' Exactly two messages are expected, the save notice and the upload notice; failed rows
        ' add none.
        Assert.Equal({"Informasi menyimpan database LPQ: Hasil Eksport berhasil disimpan.", "Informasi mengupload data LPQ: Data selesai di Upload."}, pesan)
        Dim simpan As List(Of String()) = Baca("select lpq_ns, lpq_nama, lpq_alamat, lpq_provinsi, kepala_jenis_kelamin, cprov, cdist, tahun, semester, create_by, thekey from lpq_detail order by lpq_ns",
                                               "lpq_ns", "lpq_nama", "lpq_alamat", "lpq_provinsi", "kepala_jenis_kelamin", "cprov", "cdist", "tahun", "semester", "create_by", "thekey")
        Assert.Equal({"100000000001", "100000000002"}, simpan.Select(Function(r) r(0)))
        ' Saving title-cases the text fields and upper-cases the gender. It derives cprov 35 and
        ' cdist 3501 from the province and district names, and stamps the current period and
        ' operator name.
        Assert.Equal({"Lpq Al Falah", "Jl. Masjid 2", "Jawa Timur", "P", "35", "3501", "2015/2016", "1", "Operator Uji"}, simpan(0).Skip(1).Take(9))
        ' thekey holds an encrypted copy of the insert statement; decrypting it must give back
        ' that statement, carrying this row's number.
        Dim perintah As String = BukaKunci(simpan(0)(10))
        Assert.StartsWith(" insert into lpq_detail", perintah)
        Assert.Contains("'100000000001' ", perintah)
        Assert.Equal(2, Kontrol(Of DataGridView)(f, "DataGridView1").RowCount)
        Assert.Equal("2", Kontrol(Of Label)(f, "Label2").Text)
        ' The path box is cleared after a successful run.
        Assert.Equal("", Kontrol(Of TextBox)(f, "TextBox1").Text)

        Dim gagal As DataGridView = Kontrol(Of DataGridView)(f, "DataGridView2")
        Assert.Equal(2, gagal.RowCount)
        ' Each failed row is red only in the cells that broke a rule: column 0 for the short
        ' number, column 9 for the gender.
        Assert.Equal({0}, WarnaMerah(gagal, 0))
        Assert.Equal({9}, WarnaMerah(gagal, 1))
        ' The error workbook's name combines the form, the operator and today's date, and it is
        ' stored under validasi-Error beside the executable.
        Dim berkas As String = Path.Combine(Application.StartupPath, "validasi-Error", "Validasi LPQ (error) op01 -- " & Now.ToString("ddMMyyyy") & ".xls")
        Dim lembar As NPOI.SS.UserModel.ISheet = BukaWorkbook(berkas).GetSheet("LPQ")
        ' Failed rows are written from row index 5 on, with their original values and only the bad
        ' cell in red.
        Assert.Equal("1000", lembar.GetRow(5).GetCell(0).StringCellValue)
        Assert.True(Merah(lembar.GetRow(5).GetCell(0)))
        Assert.False(Merah(lembar.GetRow(5).GetCell(1)))
        Assert.Equal("X", lembar.GetRow(6).GetCell(9).StringCellValue)
        Assert.True(Merah(lembar.GetRow(6).GetCell(9)))

        ' Correcting the two red cells and importing the error workbook again must add both rows,
        ' bringing the total to 4 and emptying the failed grid.
        Dim betul As String = Betulkan(berkas, Tuple.Create(5, 0, "100000000003"), Tuple.Create(6, 9, "l"))
        PilihDanProses(f, betul)
        Assert.Equal(4, Baca("select lpq_ns from lpq_detail", "lpq_ns").Count)
        Assert.Equal(0, gagal.RowCount)
        Assert.Equal("4", Kontrol(Of Label)(f, "Label2").Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub OpeningAndRefreshListTheRowsOfTheCurrentPeriodOnly()
        SiapkanDatabase()
        ' Only row A matches province 35, district 3501, year 2015/2016 and semester 1; B differs
        ' in semester and C in district.
        Jalankan("insert into lpq_detail (lpq_ns, cprov, cdist, tahun, semester) values ('A','35','3501','2015/2016','1')")
        Jalankan("insert into lpq_detail (lpq_ns, cprov, cdist, tahun, semester) values ('B','35','3501','2015/2016','2')")
        Jalankan("insert into lpq_detail (lpq_ns, cprov, cdist, tahun, semester) values ('C','35','3502','2015/2016','1')")
        Dim f As FrmDataLPQ = Buka()
        Dim grid As DataGridView = Kontrol(Of DataGridView)(f, "DataGridView1")
        Assert.Equal({"A"}, grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(0).Value))
        Assert.Equal("1", Kontrol(Of Label)(f, "Label2").Text)

        Jalankan("insert into lpq_detail (lpq_ns, cprov, cdist, tahun, semester) values ('D','35','3501','2015/2016','1')")
        ' Button1 reloads the grid from the database, picking up row D, which was inserted after
        ' the form opened.
        Kontrol(Of Button)(f, "Button1").PerformClick()
        Assert.Equal({"A", "D"}, grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(0).Value))
        Assert.Equal("2", Kontrol(Of Label)(f, "Label2").Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub HapusRemovesTheRowsOnlyAfterOK()
        SiapkanDatabase()
        Jalankan("insert into lpq_detail (lpq_ns, cprov, cdist, tahun, semester) values ('A','35','3501','2015/2016','1')")
        Jalankan("insert into lpq_detail (lpq_ns, cprov, cdist, tahun, semester) values ('B','35','3501','2014/2015','1')")
        Dim f As FrmDataLPQ = Buka()
        Dim hapus As Button = Kontrol(Of Button)(f, "Button3")
        ' Cancelling the confirmation must leave both rows in place.
        Jawab(Sub() hapus.PerformClick(), "Cancel")
        Assert.Equal(2, Baca("select lpq_ns from lpq_detail", "lpq_ns").Count)
        Assert.Equal("1", Kontrol(Of Label)(f, "Label2").Text)

        Dim pesan As List(Of String) = Jawab(Sub() hapus.PerformClick(), "OK")
        Assert.Equal("Informasi penghapusan data LPQ: Data LPQ telah dihapus.", pesan.Last())
        ' Only row A, from the current period, is deleted; B from 2014/2015 stays.
        Assert.Equal({"B"}, Baca("select lpq_ns from lpq_detail", "lpq_ns").Single())
        Assert.Equal(0, Kontrol(Of DataGridView)(f, "DataGridView1").RowCount)
        Assert.Equal("0", Kontrol(Of Label)(f, "Label2").Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub EachKindOfColumnRulePassesAndFails()
        SiapkanDatabase()
        ' Each entry holds the column to spoil, its bad value, and the columns expected in red for
        ' that row.
        Dim rusak As New List(Of Tuple(Of Integer, Object, Integer()))
        rusak.Add(Tuple.Create(0, CObj("12345678901"), {0}))          ' NS12: 11 digits
        rusak.Add(Tuple.Create(2, CObj(" "), {2}))                    ' REQ: a single space
        rusak.Add(Tuple.Create(4, CObj("0357-111"), {4}))             ' NUM?: not numeric
        rusak.Add(Tuple.Create(5, CObj("Jawa Barat"), {5, 6, 7}))     ' REGION: unknown province, so its districts fail too
        rusak.Add(Tuple.Create(6, CObj("Ponorogo"), {7}))             ' REGION: Donorojo is no sub-district of Ponorogo
        rusak.Add(Tuple.Create(9, CObj("W"), {9}))                    ' JK
        rusak.Add(Tuple.Create(10, CObj("9"), {10}))                  ' PEND
        rusak.Add(Tuple.Create(11, CObj("9"), {11}))                  ' PENGL
        rusak.Add(Tuple.Create(13, CObj("95"), {13}))                 ' YEAR: 2 characters
        rusak.Add(Tuple.Create(14, CObj("9"), {14}))                  ' STAT
        rusak.Add(Tuple.Create(15, CObj("9"), {15}))                  ' RUANG
        rusak.Add(Tuple.Create(22, CObj("satu"), {22}))               ' NUM: not numeric
        rusak.Add(Tuple.Create(47, CObj(Nothing), {47}))              ' NUM: empty
        ' A good first row checks that clean rows are still saved alongside the failures.
        Dim baris As New List(Of Object()) From {BarisBaik("100000000001")}
        For Each r As Tuple(Of Integer, Object, Integer()) In rusak
            Dim isi As Object() = BarisBaik("100000000002")
            isi(r.Item1) = r.Item2
            baris.Add(isi)
        Next
        baris.Add(New Object(47) {})              ' a row whose first seven cells are empty ends the import
        ' This valid row comes after the stop row and must not be imported, which the single-row
        ' grid below confirms.
        baris.Add(BarisBaik("100000000003"))
        Dim f As FrmDataLPQ = Buka()
        PilihDanProses(f, BuatWorkbook("LPQ", 6, baris))

        Dim berhasil As DataGridView = Kontrol(Of DataGridView)(f, "DataGridView1")
        Assert.Equal(1, berhasil.RowCount)
        Assert.Equal("100000000001", berhasil.Item(0, 0).Value)
        Dim gagal As DataGridView = Kontrol(Of DataGridView)(f, "DataGridView2")
        ' The failed grid has one row per spoiled row, in the order they were added, each with
        ' exactly its expected red columns.
        Assert.Equal(rusak.Count, gagal.RowCount)
        For i As Integer = 0 To rusak.Count - 1
            Assert.Equal(rusak(i).Item3, WarnaMerah(gagal, i))
        Next
        f.Close()
    End Sub

    <Fact>
    Public Sub ProsesDoesNothingWithoutAPathAndStopsWithoutTheLpqSheet()
        SiapkanDatabase()
        Dim f As FrmDataLPQ = Buka()
        ' The data sits in a sheet named Sheet1, so the check for a sheet named LPQ must reject
        ' it.
        Dim berkas As String = BuatWorkbook("Sheet1", 6, {BarisBaik("100000000001")})
        ' Button2 puts the answered workbook path into the path box, which Button4 then reads.
        Jawab(Sub() Kontrol(Of Button)(f, "Button2").PerformClick(), berkas)
        Dim pesan As List(Of String) = Jawab(Sub() Kontrol(Of Button)(f, "Button4").PerformClick())
        Assert.Equal({"Kesalahan nama worksheet: Pastikan file yang diupload benar (nama worksheet sudah sesuai, 'LPQ')."}, pesan)
        ' Even after the sheet error, the workbook file must not be left open.
        Assert.True(Bebas(berkas))
        Assert.Equal(0, Kontrol(Of DataGridView)(f, "DataGridView1").RowCount)

        ' With an empty path, Button4 shows no message, leaves the progress label at 0.00% and
        ' writes nothing.
        Kontrol(Of TextBox)(f, "TextBox1").Text = ""
        pesan = Jawab(Sub() Kontrol(Of Button)(f, "Button4").PerformClick())
        Assert.Empty(pesan)
        Assert.Equal("0.00%", Kontrol(Of Label)(f, "Label3").Text)
        Assert.Empty(Baca("select lpq_ns from lpq_detail", "lpq_ns"))
        f.Close()
    End Sub

End Class
