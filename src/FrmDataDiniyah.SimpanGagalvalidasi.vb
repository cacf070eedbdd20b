' Exports the contents of DataGridView2 to a new Excel workbook through COM interop, so that
' records which failed Diniyah validation can be corrected in a spreadsheet. The method starts
' Excel, writes a title row and 67 column headers, then copies every grid cell into the sheet
' starting at row 7. Any grid cell whose background is red is shaded red in the matching sheet
' cell. The file is saved under the application folder, Excel is closed and quit, Explorer is
' opened on that folder and Label5 shows the saved path. Whether the method succeeds or fails, the
' Finally block closes any workbook and Excel instance still open.
Imports ValidasiPontren.ModGlobal
Imports System.IO
Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices.Marshal

Partial Public Class FrmDataDiniyah


#Region "fungsi"

    'untuk simpan data gagal validasi
    Private Sub SimpanGagalvalidasi()
        ' Declared outside the Try and set to Nothing so the Finally block can tell whether Excel
        ' and the workbook were ever created and still need closing.
        Dim excelApp As Excel.Application = Nothing
        Dim excelWb As Excel.Workbook = Nothing
        Try
            ' Missing.Value fills the optional template argument, so Workbooks.Add makes a default
            ' blank workbook.
            Dim MissingValue As Object = System.Reflection.Missing.Value
            ' Builds the file name from myID and the current date in ddMMyyyy form (two digits for
            ' day, two for month, four for year), so saves made on the same day give the same
            ' name. The validasi-Error folder is not created here; SaveAs depends on it already
            ' being there, and if it is missing the error is reported by the Catch block.
            Dim file_baru As String = Application.StartupPath & "\validasi-Error\Validasi Diniyah (error) " & _
                    myID & " -- " & Now.ToString("ddMMyyyy") & ".xls"

            ' Creating the Application object starts an Excel process, so Excel must be installed;
            ' from here on that process must be quit on every path.
            excelApp = New Excel.Application
            excelWb = excelApp.Workbooks.Add(MissingValue)
            ' Relies on the new workbook having a sheet named "Sheet1"; if there is none, this
            ' call throws and the Catch block reports the error.
            Dim excelWs As Excel.Worksheet = excelWb.Sheets("Sheet1")
            Dim baris As Integer
            Dim kolom As Integer
            Dim value As String

            ' The leading apostrophe makes Excel store the title as plain text. Row 1 holds the
            ' title, row 2 the headers, and rows 3 to 6 stay empty because data starts at row 7.
            excelWs.Cells(1, 1).value = "'Format Pendataan Lembaga Pendidikan Al Qur'an (Diniyah) - Tahun Pelajaran 2015/2016 (Baca Petunjuk Pengisian Data pada Sheet 'PETUNJUK'dengan seksama !!)"
            ' Header cell (2, c + 1) names grid column c. For example, grid column 0 is NSDT in
            ' sheet column 1 (A), and grid column 66 is the last header, in column 67 (BO). The
            ' grid's column order must match this list or the headers will sit over the wrong
            ' data.
            excelWs.Cells(2, 1).value = "NSDT"
            excelWs.Cells(2, 2).value = "Nama Madrasah Diniyah Takmiliyah"
            excelWs.Cells(2, 3).value = " Jenjang Madin "
            excelWs.Cells(2, 4).value = "Alamat"
            excelWs.Cells(2, 5).value = "Telepon"
            excelWs.Cells(2, 6).value = "Provinsi"
            excelWs.Cells(2, 7).value = "Kab./Kota"
            excelWs.Cells(2, 8).value = "Kecamatan"
            excelWs.Cells(2, 9).value = "Latitude"
            excelWs.Cells(2, 10).value = "Longitude"
            excelWs.Cells(2, 11).value = "Kategori Wilayah"
            excelWs.Cells(2, 12).value = " Tahun   Berdiri "
            excelWs.Cells(2, 13).value = "Apakah di bawah naungan Pondok Pesantren ?"
            excelWs.Cells(2, 14).value = "NSPP Pondok Pesantren Tempat Bernaung "
            excelWs.Cells(2, 15).value = " Identitas Kepala/Pimpinan Diniyah - Nama Lengkap Kepala/Pimpinan Diniyah"
            excelWs.Cells(2, 16).value = "Identitas Kepala/Pimpinan Diniyah- Jenis Kelamin"
            excelWs.Cells(2, 17).value = "Identitas Kepala/Pimpinan Diniyah - Status Pegawai"
            excelWs.Cells(2, 18).value = "Identitas Kepala/Pimpinan Diniyah - Pendidikan Formal"
            excelWs.Cells(2, 19).value = "Identitas Kepala/Pimpinan Diniyah-Pengalaman Menuntut Ilmu di Pesantren"
            excelWs.Cells(2, 20).value = "Jumlah Pendidik/Ustadz - Tidak Berpendidikan Formal - Lk"
            excelWs.Cells(2, 21).value = "Jumlah Pendidik/Ustadz - Tidak Berpendidikan Formal - Pr"
            excelWs.Cells(2, 22).value = "Jumlah Pendidik/Ustadz - < S1/D4 - Lk"
            excelWs.Cells(2, 23).value = "Jumlah Pendidik/Ustadz - < S1/D4 - Pr"
            excelWs.Cells(2, 24).value = "Jumlah Pendidik/Ustadz - S1/D4 - Lk"
            excelWs.Cells(2, 25).value = "Jumlah Pendidik/Ustadz - S1/D4 - Pr"
            excelWs.Cells(2, 26).value = "Jumlah Pendidik/Ustadz - >S1/D4 - Lk"
            excelWs.Cells(2, 27).value = "Jumlah Pendidik/Ustadz - >S1/D4 - Pr"
            excelWs.Cells(2, 28).value = "Jumlah Pendidik/Ustadz Memiliki Pendidikan Pondok Pesantren - Lk"
            excelWs.Cells(2, 29).value = "Jumlah Pendidik/Ustadz Memiliki Pendidikan Pondok Pesantren - Pr"
            excelWs.Cells(2, 30).value = "Jumlah Rombongan Belajar (Rombel)"
            excelWs.Cells(2, 31).value = " Santri  Jenjang Sekolah Formal - Tidak Formal  - Lk"
            excelWs.Cells(2, 32).value = " Santri  Jenjang Sekolah Formal - Tidak Formal  - Pr"
            excelWs.Cells(2, 33).value = " Santri  Jenjang Sekolah Formal  - Ra/TK - Lk"
            excelWs.Cells(2, 34).value = " Santri  Jenjang Sekolah Formal - RA/ TK  - Pr"
            excelWs.Cells(2, 35).value = " Santri  Jenjang Sekolah Formal  - MI/SD - Lk"
            excelWs.Cells(2, 36).value = " Santri  Jenjang Sekolah Formal - MI/SD  - Pr"
            excelWs.Cells(2, 37).value = " Santri  Jenjang Sekolah Formal  -MTS/SMP - Lk"
            excelWs.Cells(2, 38).value = " Santri  Jenjang Sekolah Formal - MTS/SMP  - Pr"
            excelWs.Cells(2, 39).value = " Santri  Jenjang Sekolah Formal  - MA/SMA/SMK - Lk"
            excelWs.Cells(2, 40).value = " Santri  Jenjang Sekolah Formal - MA/SMA/SMK  - Pr"
            excelWs.Cells(2, 41).value = "Luas Tanah - Milik Sendiri"
            excelWs.Cells(2, 42).value = "Luas Tanah - Wakaf"
            excelWs.Cells(2, 43).value = "Luas Tanah - Sewa"
            excelWs.Cells(2, 44).value = "Luas Bangunan  - "
            excelWs.Cells(2, 45).value = "Status Kepemilikan Bangunan  "
            excelWs.Cells(2, 46).value = "Status Penggunaan Bangunan  "
            excelWs.Cells(2, 47).value = " Kategori Ruang Belajar "
            excelWs.Cells(2, 48).value = "R Belajar - B"
            excelWs.Cells(2, 49).value = "R Belajar - RR"
            excelWs.Cells(2, 50).value = "R Belajar - RB"
            excelWs.Cells(2, 51).value = "R Pimpinan - B"
            excelWs.Cells(2, 52).value = "R Pimpinan - RR"
            excelWs.Cells(2, 53).value = "R Pimpinan - RB"
            excelWs.Cells(2, 54).value = "R Pendidik - B"
            excelWs.Cells(2, 55).value = "R Pendidik - RR"
            excelWs.Cells(2, 56).value = "R Pendidik - RB"
            excelWs.Cells(2, 57).value = "R TU - B"
            excelWs.Cells(2, 58).value = "R TU - RR"
            excelWs.Cells(2, 59).value = "R TU - RB"
            excelWs.Cells(2, 60).value = "R Perpus - B"
            excelWs.Cells(2, 61).value = "R Perpus - RR"
            excelWs.Cells(2, 62).value = "R Perpus - RB"
            excelWs.Cells(2, 63).value = " Sumber  Listrik "
            excelWs.Cells(2, 64).value = " Sumber Utama  Pendanaan "
            excelWs.Cells(2, 65).value = "Total Biaya Operasional selama Tahun 2014 (Rp)"
            excelWs.Cells(2, 66).value = " Iuran Ortu Santri per Bulan"
            excelWs.Cells(2, 67).value = "Rata-Rata Gaji Pendidik per Bulan"

            ' Walks every grid row and column. With zero rows, only the title and headers are
            ' saved.
            For baris = 0 To DataGridView2.RowCount - 1
                For kolom = 0 To DataGridView2.ColumnCount - 1
                    'nilai cell kalo yang kosong dikasih "", dengan tetap nyimpen 0 value :), kalo null nanti lari cell
                    If DataGridView2.Item(kolom, baris).Value Is Nothing Then
                        value = ""
                    Else
                        ' The apostrophe prefix makes Excel keep the value as text. For example, a
                        ' value such as "0812" stays "0812" instead of being turned into the
                        ' number 812, and zeros are kept as written.
                        value = "'" & DataGridView2.Item(kolom, baris).Value
                    End If

                    ' Excel cells are 1-based and data starts at row 7. For example, grid cell
                    ' (kolom 2, baris 0) goes to sheet row 7, column 3 (C).
                    excelWs.Cells(baris + 7, kolom + 1).value = value

                    'kode kalo merah:
                    If (DataGridView2.Item(kolom, baris).Style.BackColor = Color.Red) Then
                        ' Grid column c is coloured in the sheet column with letter c + 1, so 0 is
                        ' A, 25 is Z, 26 is AA and 66 is BO. Only columns 0 to 66 are covered. A
                        ' red cell in a later grid column still gets its value written, but is not
                        ' coloured. ColorIndex 3 is red in the default Excel palette.
                        If (kolom = 0) Then 'nsdt
                            ' Each branch uses the same baris + 7 row offset as the value write,
                            ' so the red shading lands on the cell that received the value.
                            excelWs.Range("A" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 1) Then 'nama madin
                            excelWs.Range("B" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 2) Then ''jenjang
                            excelWs.Range("C" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 3) Then ' alamat
                            excelWs.Range("D" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 4) Then ' telp
                            excelWs.Range("E" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 5) Then
                            excelWs.Range("F" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 6) Then
                            excelWs.Range("G" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 7) Then
                            excelWs.Range("H" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 8) Then
                            excelWs.Range("I" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 9) Then
                            excelWs.Range("J" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 10) Then
                            excelWs.Range("K" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 11) Then
                            excelWs.Range("L" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 12) Then
                            excelWs.Range("M" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 13) Then
                            excelWs.Range("N" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 14) Then
                            excelWs.Range("O" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 15) Then
                            excelWs.Range("P" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 16) Then
                            excelWs.Range("Q" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 17) Then
                            excelWs.Range("R" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 18) Then
                            excelWs.Range("S" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 19) Then
                            excelWs.Range("T" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 20) Then
                            excelWs.Range("U" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 21) Then
                            excelWs.Range("V" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 22) Then
                            excelWs.Range("W" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 23) Then
                            excelWs.Range("X" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 24) Then
                            excelWs.Range("Y" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 25) Then
                            excelWs.Range("Z" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 26) Then
                            excelWs.Range("AA" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 27) Then
                            excelWs.Range("AB" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 28) Then
                            excelWs.Range("AC" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 29) Then
                            excelWs.Range("AD" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 30) Then
                            excelWs.Range("AE" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 31) Then
                            excelWs.Range("AF" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 32) Then
                            excelWs.Range("AG" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 33) Then
                            excelWs.Range("AH" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 34) Then
                            excelWs.Range("AI" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 35) Then
                            excelWs.Range("AJ" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 36) Then
                            excelWs.Range("AK" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 37) Then
                            excelWs.Range("AL" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 38) Then
                            excelWs.Range("AM" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 39) Then
                            excelWs.Range("AN" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 40) Then
                            excelWs.Range("AO" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 41) Then
                            excelWs.Range("AP" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 42) Then
                            excelWs.Range("AQ" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 43) Then
                            excelWs.Range("AR" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 44) Then
                            excelWs.Range("AS" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 45) Then
                            excelWs.Range("AT" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 46) Then
                            excelWs.Range("AU" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 47) Then
                            excelWs.Range("AV" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 48) Then
                            excelWs.Range("AW" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 49) Then
                            excelWs.Range("AX" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 50) Then
                            excelWs.Range("AY" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 51) Then
                            excelWs.Range("AZ" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 52) Then
                            excelWs.Range("BA" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 53) Then
                            excelWs.Range("BB" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 54) Then
                            excelWs.Range("BC" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 55) Then
                            excelWs.Range("BD" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 56) Then
                            excelWs.Range("BE" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 57) Then
                            excelWs.Range("BF" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 58) Then
                            excelWs.Range("BG" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 59) Then
                            excelWs.Range("BH" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 60) Then
                            excelWs.Range("BI" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 61) Then
                            excelWs.Range("BJ" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 62) Then
                            excelWs.Range("BK" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 63) Then
                            excelWs.Range("BL" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 64) Then
                            excelWs.Range("BM" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 65) Then
                            excelWs.Range("BN" & (baris + 7)).Interior.ColorIndex = 3
                        ElseIf (kolom = 66) Then
                            excelWs.Range("BO" & (baris + 7)).Interior.ColorIndex = 3
                        End If
                    End If
                Next kolom
            Next baris

            ' Renames the sheet before saving, so the saved file holds the sheet as "Diniyah".
            excelWs.Name = "Diniyah"
            ' SaveAs called on the worksheet writes the whole workbook to file_baru.
            excelWs.SaveAs(file_baru)
            ' The workbook is closed before Excel quits, so Quit does not meet an open, unsaved
            ' workbook.
            excelWb.Close()
            excelApp.Quit()
            ' All three COM references are passed to releaseObject only after Excel has quit.
            releaseObject(excelApp)
            releaseObject(excelWb)
            releaseObject(excelWs)
            ' Setting these to Nothing makes the Finally block skip its Close and Quit calls, so
            ' it does not act a second time on a workbook and Excel already closed and released.
            ' Without this step, a successful run would call Close and Quit again in Finally.
            excelWb = Nothing : excelApp = Nothing


            'tampilin file (quoted, with no backslash at its end, so that Mono passes it on whole)
            Process.Start("Explorer.exe", """" & Application.StartupPath & "\validasi-Error" & """")

            ' Shows the full path, including the myID and date parts, so the user can find the
            ' file inside the folder Explorer opened.
            Label5.Text = "Data gagal validasi disimpan di " & file_baru

        Catch ex As Exception
            ' Any failure is reported with its message, whether it comes from starting Excel,
            ' writing cells, saving or opening Explorer.
            MessageBox.Show("Kesalahan : " & ex.Message, "Kesalahan dalam menyimpan data gagal validasi Diniyah", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Exit Sub inside Catch still runs the Finally block, so a failure still leads to the
            ' cleanup below.
            Exit Sub
        Finally
            ' When a step fails before the workbook is closed, close it and quit Excel all the same.
            If excelWb IsNot Nothing Then excelWb.Close() : releaseObject(excelWb)
            ' Closes the workbook before quitting Excel, in the same order as the success path.
            ' Each reference is non-Nothing here only when a failure happened before the success
            ' path cleared it. This keeps a failed run from leaving an Excel process running.
            If excelApp IsNot Nothing Then excelApp.Quit() : releaseObject(excelApp)
        End Try

    End Sub

#End Region


End Class
