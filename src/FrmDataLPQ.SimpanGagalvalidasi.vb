' Exports the rows of DataGridView2 to a new Excel workbook through Office interop, so that the
' records that failed validation can be reviewed outside the program. A title goes in row 1 and 48
' column headers in row 2. Each grid cell is then copied as text from row 6 down, and any grid
' cell whose background is red gets a red fill in the matching sheet cell. The workbook is saved
' in the validasi-Error subfolder of the application folder, Explorer is opened on that folder,
' and Label5 reports the path. Excel and the workbook are held in locals declared before the Try,
' so the Finally block can close them whether or not saving succeeded.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Partial Public Class FrmDataLPQ

    Private Sub SimpanGagalvalidasi()
        'Define variable (Excel objects) untuk off Excel
        Dim excelApp As Excel.Application = Nothing
        Dim excelWb As Excel.Workbook = Nothing

        Try
            ' baris is the grid row index and kolom the grid column index; both are zero-based,
            ' while sheet rows and columns are one-based.
            Dim baris, kolom As Integer
            Dim file_baru As String
            Dim missing As Object
            ' The file name is built from myID and today's date, formatted as day, month and
            ' four-digit year with no separators. A second export on the same day with the same
            ' myID therefore gets the same name. The validasi-Error folder under the startup path
            ' has to exist for SaveAs to write there.
            file_baru = Application.StartupPath & "\validasi-Error\" & "Validasi LPQ (error) " & myID & " -- " & Now.ToString("ddMMyyyy") & ".xls"
            ' Reflection.Missing.Value is passed where the interop call expects an optional
            ' argument, so Workbooks.Add falls back to its default behaviour.
            missing = Reflection.Missing.Value
            Dim excelWs As Excel.Worksheet
            'Instantiate 'dynamic' variables of the Excel class
            excelApp = New Excel.ApplicationClass
            excelWb = excelApp.Workbooks.Add(missing)
            ' The sheet is looked up by the name Sheet1, so the new workbook must contain a sheet
            ' with that name. Otherwise this call throws and the Catch block reports it.
            excelWs = excelWb.Sheets("Sheet1")
            'Add a few values


            excelWs.Cells(1, 1).value = "'Format Pendataan Lembaga Pendidikan Al Qur'an (LPQ) - Tahun Pelajaran 2015/2016 (Baca Petunjuk Pengisian Data pada Sheet 'PETUNJUK'dengan seksama !!)"

            ' Header texts start with an apostrophe, which Excel treats as a text prefix and does
            ' not display. The 48 headers cover columns A (1) to AV (48), the same range the
            ' colouring branches below handle.
            excelWs.Cells(2, 1).value = "'NS LPQ"
            excelWs.Cells(2, 2).value = "'Jenis Lembaga"
            excelWs.Cells(2, 3).value = "'Nama Lembaga"
            excelWs.Cells(2, 4).value = "'Alamat"
            excelWs.Cells(2, 5).value = "'Telepon"
            excelWs.Cells(2, 6).value = "'Provinsi"
            excelWs.Cells(2, 7).value = "'Kabupaten"
            excelWs.Cells(2, 8).value = "'Kecamatan"
            excelWs.Cells(2, 9).value = "'Nama Kepala/Pimpinan"
            excelWs.Cells(2, 10).value = "'Jenis Kelamin"
            excelWs.Cells(2, 11).value = "'Pendidikan Formal "
            excelWs.Cells(2, 12).value = "'Pengalaman"
            excelWs.Cells(2, 13).value = "'Kategori Wilayah"
            excelWs.Cells(2, 14).value = "'Tahun Berdiri"
            excelWs.Cells(2, 15).value = "'Status Bangunan"
            excelWs.Cells(2, 16).value = "'Kategori Ruangan"
            excelWs.Cells(2, 17).value = "'Organisasi Pembina"
            excelWs.Cells(2, 18).value = "'Metode yang digunakan"
            excelWs.Cells(2, 19).value = "'Praktek Ibadah"
            excelWs.Cells(2, 20).value = "'Seni Qiro'aat"
            excelWs.Cells(2, 21).value = "'Seni Kaligrafi"
            excelWs.Cells(2, 22).value = "'Lainnya"
            excelWs.Cells(2, 23).value = "'Ustd. Tdk Lk"
            excelWs.Cells(2, 24).value = "'Ustd. Tdk Pr"
            excelWs.Cells(2, 25).value = "'Ustd. <S1 Lk"
            excelWs.Cells(2, 26).value = "'Ustd. <S1 Pr"
            excelWs.Cells(2, 27).value = "'Ustd. =S1 Lk"
            excelWs.Cells(2, 28).value = "'Ustd. =S1 Pr"
            excelWs.Cells(2, 29).value = "'Ustd. >S2 Lk"
            excelWs.Cells(2, 30).value = "'Ustd. >S2 Pr"
            excelWs.Cells(2, 31).value = "'Ustd. Pondok Lk"
            excelWs.Cells(2, 32).value = "'Ustd. Pondok Pr"
            excelWs.Cells(2, 33).value = "'Jumlah Rombel"
            excelWs.Cells(2, 34).value = "'Santri Tdk Lk"
            excelWs.Cells(2, 35).value = "'Santri Tdk Pr"
            excelWs.Cells(2, 36).value = "'Santri RA Lk"
            excelWs.Cells(2, 37).value = "'Santri RA Pr"
            excelWs.Cells(2, 38).value = "'Santri SD Lk"
            excelWs.Cells(2, 39).value = "'Santri SD Pr"
            excelWs.Cells(2, 40).value = "'Santri =>SMP Lk"
            excelWs.Cells(2, 41).value = "'Santri =>SMP Pr"
            excelWs.Cells(2, 42).value = "'Santri Miskin Lk"
            excelWs.Cells(2, 43).value = "'Santri Miskin Pr"
            excelWs.Cells(2, 44).value = "'Lulusan"
            excelWs.Cells(2, 45).value = "'Sumber Pendanaan"
            excelWs.Cells(2, 46).value = "'Biaya Operasional"
            excelWs.Cells(2, 47).value = "'Iuran Ortu "
            excelWs.Cells(2, 48).value = "'Rata-rata Gaji pengajar"


            ' Each grid cell at (kolom, baris) lands in sheet cell (baris + 6, kolom + 1), which
            ' leaves rows 3 to 5 empty. For example, grid row 0, column 2 goes to C6.
            ' DataGridView.Item takes the column index first and the row index second.
            For baris = 0 To DataGridView2.RowCount - 1
                For kolom = 0 To DataGridView2.ColumnCount - 1
                    Dim value As String
                    ' A Nothing value is written as an empty string. Anything else is concatenated
                    ' after an apostrophe so that Excel keeps it as text, which preserves leading
                    ' zeros in numbers and stops values from being reread as dates.
                    If DataGridView2.Item(kolom, baris).Value Is Nothing Then
                        value = ""
                    Else
                        value = "'" & DataGridView2.Item(kolom, baris).Value
                    End If
                    excelWs.Cells(baris + 6, kolom + 1).value = value
                    ' Only cells flagged with a red background in the grid are marked. The check
                    ' compares against the exact Color.Red value, so other shades of red are not
                    ' matched.
                    If DataGridView2.Item(kolom, baris).Style.BackColor = Color.Red Then
                        ' Each branch maps kolom to its column letter in the same sheet row, from
                        ' A for kolom 0 to AV for kolom 47. ColorIndex 3 is red in Excel's default
                        ' palette. Grid columns past index 47 are still written by the line above
                        ' but get no fill.
                        If kolom = 0 Then
                            excelWs.Range("A" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 1 Then
                            excelWs.Range("B" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 2 Then
                            excelWs.Range("C" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 3 Then
                            excelWs.Range("D" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 4 Then
                            excelWs.Range("E" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 5 Then
                            excelWs.Range("F" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 6 Then
                            excelWs.Range("G" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 7 Then
                            excelWs.Range("H" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 8 Then
                            excelWs.Range("I" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 9 Then
                            excelWs.Range("J" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 10 Then
                            excelWs.Range("K" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 11 Then
                            excelWs.Range("L" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 12 Then
                            excelWs.Range("M" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 13 Then
                            excelWs.Range("N" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 14 Then
                            excelWs.Range("O" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 15 Then
                            excelWs.Range("P" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 16 Then
                            excelWs.Range("Q" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 17 Then
                            excelWs.Range("R" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 18 Then
                            excelWs.Range("S" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 19 Then
                            excelWs.Range("T" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 20 Then
                            excelWs.Range("U" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 21 Then
                            excelWs.Range("V" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 22 Then
                            excelWs.Range("W" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 23 Then
                            excelWs.Range("X" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 24 Then
                            excelWs.Range("Y" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 25 Then
                            excelWs.Range("Z" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 26 Then
                            excelWs.Range("AA" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 27 Then
                            excelWs.Range("AB" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 28 Then
                            excelWs.Range("AC" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 29 Then
                            excelWs.Range("AD" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 30 Then
                            excelWs.Range("AE" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 31 Then
                            excelWs.Range("AF" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 32 Then
                            excelWs.Range("AG" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 33 Then
                            excelWs.Range("AH" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 34 Then
                            excelWs.Range("AI" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 35 Then
                            excelWs.Range("AJ" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 36 Then
                            excelWs.Range("AK" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 37 Then
                            excelWs.Range("AL" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 38 Then
                            excelWs.Range("AM" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 39 Then
                            excelWs.Range("AN" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 40 Then
                            excelWs.Range("AO" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 41 Then
                            excelWs.Range("AP" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 42 Then
                            excelWs.Range("AQ" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 43 Then
                            excelWs.Range("AR" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 44 Then
                            excelWs.Range("AS" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 45 Then
                            excelWs.Range("AT" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 46 Then
                            excelWs.Range("AU" & baris + 6).Interior.ColorIndex = 3
                        End If
                        If kolom = 47 Then
                            excelWs.Range("AV" & baris + 6).Interior.ColorIndex = 3
                        End If
                    End If

                Next
            Next
            ' Renaming to LPQ happens before SaveAs, so the saved file carries that sheet name
            ' instead of Sheet1.
            excelWs.Name = "LPQ"
            excelWs.SaveAs(file_baru)
            excelWb.Close()
            excelApp.Quit()
            releaseObject(excelApp)
            releaseObject(excelWb)
            releaseObject(excelWs)
            ' Clearing both locals after they are closed and passed to releaseObject is what stops
            ' the Finally block from calling Close and Quit on them a second time.
            excelWb = Nothing : excelApp = Nothing
            ' This opens the same folder that file_baru was saved into, so staff can find the
            ' exported file. The folder is quoted, with no backslash at its end, so that Mono
            ' passes it on whole as well.
            System.Diagnostics.Process.Start("Explorer.exe", """" & Application.StartupPath & "\validasi-Error" & """")
            ' The label shows the full path, including the file name, so the user can see which
            ' export was written.
            Label5.Text = "Data gagal validasi disimpan di " + file_baru


        Catch ex As Exception
            ' Any exception from starting Excel through opening Explorer ends up here. The message
            ' joins a fixed prefix to the exception text, and the Finally block still runs
            ' afterwards.
            MessageBox.Show("Kesalahan : " & ex.Message, "Kesalahan dalam menyimpan data gagal validasi LPQ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' When the save fails, the workbook is still open: close it and quit Excel all the same.
            If excelWb IsNot Nothing Then excelWb.Close() : releaseObject(excelWb)
            ' On the success path both locals are already Nothing, so these lines act only when an
            ' exception was thrown before they were cleared. If Excel started but Workbooks.Add
            ' failed, only the Quit line runs.
            If excelApp IsNot Nothing Then excelApp.Quit() : releaseObject(excelApp)
        End Try
    End Sub

End Class
