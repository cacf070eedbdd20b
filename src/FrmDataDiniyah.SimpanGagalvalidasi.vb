Imports ValidasiPontren.ModGlobal
Imports System.IO
Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices.Marshal

Partial Public Class FrmDataDiniyah


#Region "fungsi"

    'untuk simpan data gagal validasi
    Private Sub SimpanGagalvalidasi()
        ' Exports every cell of DataGridView2 to a new workbook and marks the cells whose grid
        ' background is red. It saves the file, opens its folder and shows the path. Any exception
        ' is caught below and shown to the user, and nothing is passed on to the caller.
        Dim objExcel As Excel.Application = Nothing
        Dim hargBook As Excel.Workbook = Nothing
        Try
            ' Missing.Value fills the optional template argument, so Workbooks.Add creates a
            ' default blank workbook.
            Dim MissingValue As Object = System.Reflection.Missing.Value
            ' The file name is built from myID and today's date as ddMMyyyy, so 5 March 2016 gives
            ' 05032016. Two exports with the same id on the same day get the same path. The
            ' validasi-Error folder under the startup folder is not created here, so it has to
            ' exist before SaveAs.
            Dim pathSourceHeader As String = Application.StartupPath & "\validasi-Error\Validasi Diniyah (error) " & _
                    myID & " -- " & Now.ToString("ddMMyyyy") & ".xls"

            ' Each export starts its own Excel instance, so Excel must be installed on the machine
            ' that runs this.
            objExcel = New Excel.Application
            hargBook = objExcel.Workbooks.Add(MissingValue)
            ' The sheet is found by name. If the new workbook has no sheet called Sheet1, this
            ' line throws and the export ends in the Catch block.
            Dim xsheetHargaBook As Excel.Worksheet = hargBook.Sheets("Sheet1")
            Dim irowheader As Integer
            Dim icolheader As Integer
            Dim sValuesh As String

            ' Row 1 holds the title and row 2 the headings for 67 columns, A to BO. These headings
            ' must stay in the same order as the grid columns, because the data loop writes by
            ' position, not by name.
            xsheetHargaBook.Cells(1, 1).value = "'Format Pendataan Lembaga Pendidikan Al Qur'an (Diniyah) - Tahun Pelajaran 2015/2016 (Baca Petunjuk Pengisian Data pada Sheet 'PETUNJUK'dengan seksama !!)"
            xsheetHargaBook.Cells(2, 1).value = "NSDT"
            xsheetHargaBook.Cells(2, 2).value = "Nama Madrasah Diniyah Takmiliyah"
            xsheetHargaBook.Cells(2, 3).value = " Jenjang Madin "
            xsheetHargaBook.Cells(2, 4).value = "Alamat"
            xsheetHargaBook.Cells(2, 5).value = "Telepon"
            xsheetHargaBook.Cells(2, 6).value = "Provinsi"
            xsheetHargaBook.Cells(2, 7).value = "Kab./Kota"
            xsheetHargaBook.Cells(2, 8).value = "Kecamatan"
            xsheetHargaBook.Cells(2, 9).value = "Latitude"
            xsheetHargaBook.Cells(2, 10).value = "Longitude"
            xsheetHargaBook.Cells(2, 11).value = "Kategori Wilayah"
            xsheetHargaBook.Cells(2, 12).value = " Tahun   Berdiri "
            xsheetHargaBook.Cells(2, 13).value = "Apakah di bawah naungan Pondok Pesantren ?"
            xsheetHargaBook.Cells(2, 14).value = "NSPP Pondok Pesantren Tempat Bernaung "
            xsheetHargaBook.Cells(2, 15).value = " Identitas Kepala/Pimpinan Diniyah - Nama Lengkap Kepala/Pimpinan Diniyah"
            xsheetHargaBook.Cells(2, 16).value = "Identitas Kepala/Pimpinan Diniyah- Jenis Kelamin"
            xsheetHargaBook.Cells(2, 17).value = "Identitas Kepala/Pimpinan Diniyah - Status Pegawai"
            xsheetHargaBook.Cells(2, 18).value = "Identitas Kepala/Pimpinan Diniyah - Pendidikan Formal"
            xsheetHargaBook.Cells(2, 19).value = "Identitas Kepala/Pimpinan Diniyah-Pengalaman Menuntut Ilmu di Pesantren"
            xsheetHargaBook.Cells(2, 20).value = "Jumlah Pendidik/Ustadz - Tidak Berpendidikan Formal - Lk"
            xsheetHargaBook.Cells(2, 21).value = "Jumlah Pendidik/Ustadz - Tidak Berpendidikan Formal - Pr"
            xsheetHargaBook.Cells(2, 22).value = "Jumlah Pendidik/Ustadz - < S1/D4 - Lk"
            xsheetHargaBook.Cells(2, 23).value = "Jumlah Pendidik/Ustadz - < S1/D4 - Pr"
            xsheetHargaBook.Cells(2, 24).value = "Jumlah Pendidik/Ustadz - S1/D4 - Lk"
            xsheetHargaBook.Cells(2, 25).value = "Jumlah Pendidik/Ustadz - S1/D4 - Pr"
            xsheetHargaBook.Cells(2, 26).value = "Jumlah Pendidik/Ustadz - >S1/D4 - Lk"
            xsheetHargaBook.Cells(2, 27).value = "Jumlah Pendidik/Ustadz - >S1/D4 - Pr"
            xsheetHargaBook.Cells(2, 28).value = "Jumlah Pendidik/Ustadz Memiliki Pendidikan Pondok Pesantren - Lk"
            xsheetHargaBook.Cells(2, 29).value = "Jumlah Pendidik/Ustadz Memiliki Pendidikan Pondok Pesantren - Pr"
            xsheetHargaBook.Cells(2, 30).value = "Jumlah Rombongan Belajar (Rombel)"
            xsheetHargaBook.Cells(2, 31).value = " Santri  Jenjang Sekolah Formal - Tidak Formal  - Lk"
            xsheetHargaBook.Cells(2, 32).value = " Santri  Jenjang Sekolah Formal - Tidak Formal  - Pr"
            xsheetHargaBook.Cells(2, 33).value = " Santri  Jenjang Sekolah Formal  - Ra/TK - Lk"
            xsheetHargaBook.Cells(2, 34).value = " Santri  Jenjang Sekolah Formal - RA/ TK  - Pr"
            xsheetHargaBook.Cells(2, 35).value = " Santri  Jenjang Sekolah Formal  - MI/SD - Lk"
            xsheetHargaBook.Cells(2, 36).value = " Santri  Jenjang Sekolah Formal - MI/SD  - Pr"
            xsheetHargaBook.Cells(2, 37).value = " Santri  Jenjang Sekolah Formal  -MTS/SMP - Lk"
            xsheetHargaBook.Cells(2, 38).value = " Santri  Jenjang Sekolah Formal - MTS/SMP  - Pr"
            xsheetHargaBook.Cells(2, 39).value = " Santri  Jenjang Sekolah Formal  - MA/SMA/SMK - Lk"
            xsheetHargaBook.Cells(2, 40).value = " Santri  Jenjang Sekolah Formal - MA/SMA/SMK  - Pr"
            xsheetHargaBook.Cells(2, 41).value = "Luas Tanah - Milik Sendiri"
            xsheetHargaBook.Cells(2, 42).value = "Luas Tanah - Wakaf"
            xsheetHargaBook.Cells(2, 43).value = "Luas Tanah - Sewa"
            xsheetHargaBook.Cells(2, 44).value = "Luas Bangunan  - "
            xsheetHargaBook.Cells(2, 45).value = "Status Kepemilikan Bangunan  "
            xsheetHargaBook.Cells(2, 46).value = "Status Penggunaan Bangunan  "
            xsheetHargaBook.Cells(2, 47).value = " Kategori Ruang Belajar "
            xsheetHargaBook.Cells(2, 48).value = "R Belajar - B"
            xsheetHargaBook.Cells(2, 49).value = "R Belajar - RR"
            xsheetHargaBook.Cells(2, 50).value = "R Belajar - RB"
            xsheetHargaBook.Cells(2, 51).value = "R Pimpinan - B"
            xsheetHargaBook.Cells(2, 52).value = "R Pimpinan - RR"
            xsheetHargaBook.Cells(2, 53).value = "R Pimpinan - RB"
            xsheetHargaBook.Cells(2, 54).value = "R Pendidik - B"
            xsheetHargaBook.Cells(2, 55).value = "R Pendidik - RR"
            xsheetHargaBook.Cells(2, 56).value = "R Pendidik - RB"
            xsheetHargaBook.Cells(2, 57).value = "R TU - B"
            xsheetHargaBook.Cells(2, 58).value = "R TU - RR"
            xsheetHargaBook.Cells(2, 59).value = "R TU - RB"
            xsheetHargaBook.Cells(2, 60).value = "R Perpus - B"
            xsheetHargaBook.Cells(2, 61).value = "R Perpus - RR"
            xsheetHargaBook.Cells(2, 62).value = "R Perpus - RB"
            xsheetHargaBook.Cells(2, 63).value = " Sumber  Listrik "
            xsheetHargaBook.Cells(2, 64).value = " Sumber Utama  Pendanaan "
            xsheetHargaBook.Cells(2, 65).value = "Total Biaya Operasional selama Tahun 2014 (Rp)"
            xsheetHargaBook.Cells(2, 66).value = " Iuran Ortu Santri per Bulan"
            xsheetHargaBook.Cells(2, 67).value = "Rata-Rata Gaji Pendidik per Bulan"

            ' Grid row r goes to sheet row r + 7 and grid column c to sheet column c + 1. For
            ' example, grid row 0, column 0 lands in A7. Rows 3 to 6 stay empty, between the
            ' headings and the data.
            For irowheader = 0 To DataGridView2.RowCount - 1 'row 0 header
                For icolheader = 0 To DataGridView2.ColumnCount - 1 'kolm 0 : no (rowheader)
                    'nilai cell kalo yang kosong dikasih "", dengan tetap nyimpen 0 value :), kalo null nanti lari cell
                    If DataGridView2.Item(icolheader, irowheader).Value Is Nothing Then
                        sValuesh = ""
                    Else
                        ' The leading apostrophe makes Excel store the value as text, so codes and
                        ' numbers with leading zeros, such as NSDT or telephone numbers, keep
                        ' them. The apostrophe does not show in the cell. An empty grid cell
                        ' (Nothing) is written as an empty string instead.
                        sValuesh = "'" & DataGridView2.Item(icolheader, irowheader).Value
                    End If

                    ' Every cell is written, blank ones too, so the sheet has the same shape as
                    ' the grid.
                    xsheetHargaBook.Cells(irowheader + 7, icolheader + 1).value = sValuesh

                    'kode kalo merah:
                    If (DataGridView2.Item(icolheader, irowheader).Style.BackColor = Color.Red) Then
                        ' Grid column c is coloured in the sheet column with letter c + 1, so 0 is
                        ' A, 25 is Z, 26 is AA and 66 is BO. Only columns 0 to 66 are covered. A
                        ' red cell in a later grid column still gets its value written, but is not
                        ' coloured. The string literals are converted for the numeric comparison
                        ' with icolheader. ColorIndex 3 is red in the default Excel palette.
                        If (icolheader = "0") Then 'No
                            xsheetHargaBook.Range("A" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "1") Then 'nsdt
                            xsheetHargaBook.Range("B" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "2") Then 'nama madin
                            xsheetHargaBook.Range("C" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "3") Then ''jenjang
                            xsheetHargaBook.Range("D" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "4") Then ' alamat
                            xsheetHargaBook.Range("E" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "5") Then ' telp
                            xsheetHargaBook.Range("F" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "6") Then
                            xsheetHargaBook.Range("G" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "7") Then
                            xsheetHargaBook.Range("H" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "8") Then
                            xsheetHargaBook.Range("I" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "9") Then
                            xsheetHargaBook.Range("J" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "10") Then
                            xsheetHargaBook.Range("K" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "11") Then
                            xsheetHargaBook.Range("L" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "12") Then
                            xsheetHargaBook.Range("M" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "13") Then
                            xsheetHargaBook.Range("N" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "14") Then
                            xsheetHargaBook.Range("O" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "15") Then
                            xsheetHargaBook.Range("P" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "16") Then
                            xsheetHargaBook.Range("Q" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "17") Then
                            xsheetHargaBook.Range("R" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "18") Then
                            xsheetHargaBook.Range("S" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "19") Then
                            xsheetHargaBook.Range("T" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "20") Then
                            xsheetHargaBook.Range("U" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "21") Then
                            xsheetHargaBook.Range("V" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "22") Then
                            xsheetHargaBook.Range("W" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "23") Then
                            xsheetHargaBook.Range("X" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "24") Then
                            xsheetHargaBook.Range("Y" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "25") Then
                            xsheetHargaBook.Range("Z" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "26") Then
                            xsheetHargaBook.Range("AA" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "27") Then
                            xsheetHargaBook.Range("AB" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "28") Then
                            xsheetHargaBook.Range("AC" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "29") Then
                            xsheetHargaBook.Range("AD" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "30") Then
                            xsheetHargaBook.Range("AE" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "31") Then
                            xsheetHargaBook.Range("AF" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "32") Then
                            xsheetHargaBook.Range("AG" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "33") Then
                            xsheetHargaBook.Range("AH" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "34") Then
                            xsheetHargaBook.Range("AI" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "35") Then
                            xsheetHargaBook.Range("AJ" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "36") Then
                            xsheetHargaBook.Range("AK" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "37") Then
                            xsheetHargaBook.Range("AL" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "38") Then
                            xsheetHargaBook.Range("AM" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "39") Then
                            xsheetHargaBook.Range("AN" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "40") Then
                            xsheetHargaBook.Range("AO" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "41") Then
                            xsheetHargaBook.Range("AP" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "42") Then
                            xsheetHargaBook.Range("AQ" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "43") Then
                            xsheetHargaBook.Range("AR" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "44") Then
                            xsheetHargaBook.Range("AS" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "45") Then
                            xsheetHargaBook.Range("AT" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "46") Then
                            xsheetHargaBook.Range("AU" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "47") Then
                            xsheetHargaBook.Range("AV" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "48") Then
                            xsheetHargaBook.Range("AW" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "49") Then
                            xsheetHargaBook.Range("AX" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "50") Then
                            xsheetHargaBook.Range("AY" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "51") Then
                            xsheetHargaBook.Range("AZ" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "52") Then
                            xsheetHargaBook.Range("BA" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "53") Then
                            xsheetHargaBook.Range("BB" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "54") Then
                            xsheetHargaBook.Range("BC" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "55") Then
                            xsheetHargaBook.Range("BD" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "56") Then
                            xsheetHargaBook.Range("BE" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "57") Then
                            xsheetHargaBook.Range("BF" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "58") Then
                            xsheetHargaBook.Range("BG" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "59") Then
                            xsheetHargaBook.Range("BH" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "60") Then
                            xsheetHargaBook.Range("BI" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "61") Then
                            xsheetHargaBook.Range("BJ" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "62") Then
                            xsheetHargaBook.Range("BK" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "63") Then
                            xsheetHargaBook.Range("BL" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "64") Then
                            xsheetHargaBook.Range("BM" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "65") Then
                            xsheetHargaBook.Range("BN" & (irowheader + 7)).Interior.ColorIndex = 3
                        ElseIf (icolheader = "66") Then
                            xsheetHargaBook.Range("BO" & (irowheader + 7)).Interior.ColorIndex = 3
                        End If
                    End If
                Next icolheader
            Next irowheader

            ' The sheet is renamed before saving so the saved file carries the new name.
            xsheetHargaBook.Name = "Diniyah"
            ' SaveAs on the worksheet writes the whole workbook, including the sheet name set just
            ' above.
            xsheetHargaBook.SaveAs(pathSourceHeader)
            ' Close the workbook, quit Excel, and only then hand the references to releaseObject.
            ' This lets the Excel instance started above end once the file is written.
            hargBook.Close()
            objExcel.Quit()
            releaseObject(objExcel)
            releaseObject(hargBook)
            releaseObject(xsheetHargaBook)
            hargBook = Nothing : objExcel = Nothing


            'tampilin file (quoted, with no backslash at its end, so that Mono passes it on whole)
            Process.Start("Explorer.exe", """" & Application.StartupPath & "\validasi-Error" & """")

            ' The full path is shown, and it is the same path used for SaveAs.
            Label5.Text = "Data gagal validasi disimpan di " & pathSourceHeader

        Catch ex As Exception
            ' Any failure, from starting Excel to saving or opening the folder, ends here with a
            ' message box. Whether a file was written depends on how far the steps got.
            MessageBox.Show("Kesalahan : " & ex.Message, "Kesalahan dalam menyimpan data gagal validasi Diniyah", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Finally
            ' When a step fails before the workbook is closed, close it and quit Excel all the same.
            If hargBook IsNot Nothing Then hargBook.Close() : releaseObject(hargBook)
            If objExcel IsNot Nothing Then objExcel.Quit() : releaseObject(objExcel)
        End Try

    End Sub

#End Region


End Class
