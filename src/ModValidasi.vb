Imports Excel = Microsoft.Office.Interop.Excel

''' <summary>
''' What the LPQ and Diniyah imports share: the reading of the workbook and the column rules, each
''' as frmPontrenUmum.Button4_Click applies it to its own columns. A rule takes the cell's value,
''' puts the value to keep into nilai and "1" (valid) or "0" (failed) into stat.
''' </summary>
Public Module ModValidasi

    Private Function Kosong(ByVal isi As Object) As Boolean
        Return isi Is Nothing OrElse IsDBNull(isi) OrElse CStr(isi) = ""
    End Function

    ''' <summary>Numeric and 12 characters long (umum_nspp).</summary>
    Public Sub CekNomorStatistik(ByVal isi As Object, ByRef nilai As String, ByRef stat As String)
        stat = "0"
        If Not Kosong(isi) Then
            nilai = isi
            If IsNumeric(nilai) And nilai.Length = 12 Then stat = "1"
        End If
    End Sub

    ''' <summary>Not empty and not a single space (umum_nama, umum_pimpinan); names may be put in proper case.</summary>
    Public Sub CekWajib(ByVal isi As Object, ByRef nilai As String, ByRef stat As String, Optional ByVal hurufJudul As Boolean = False)
        stat = "0"
        If Not Kosong(isi) AndAlso CStr(isi) <> " " Then
            nilai = isi
            stat = "1"
            If hurufJudul Then nilai = StrConv(nilai, VbStrConv.ProperCase)
        End If
    End Sub

    ''' <summary>Taken as given, always valid (umum_alamat); addresses may be put in proper case.</summary>
    Public Sub CekTeks(ByVal isi As Object, ByRef nilai As String, ByRef stat As String, Optional ByVal hurufJudul As Boolean = False)
        stat = "1"
        If Kosong(isi) Then Return
        nilai = isi
        If hurufJudul Then nilai = StrConv(nilai, VbStrConv.ProperCase)
    End Sub

    ''' <summary>Numeric when filled; empty is valid (umum_telepon).</summary>
    Public Sub CekAngkaBoleh(ByVal isi As Object, ByRef nilai As String, ByRef stat As String)
        stat = "1"
        If Kosong(isi) Then Return
        nilai = isi
        If Not IsNumeric(nilai) Then stat = "0"
    End Sub

    ''' <summary>Numeric; empty is invalid (the counts).</summary>
    Public Sub CekAngka(ByVal isi As Object, ByRef nilai As String, ByRef stat As String)
        If Not Kosong(isi) Then nilai = isi
        stat = If(IsNumeric(nilai), "1", "0")
    End Sub

    ''' <summary>Numeric and 4 characters long (umum_thn_masehi).</summary>
    Public Sub CekTahun(ByVal isi As Object, ByRef nilai As String, ByRef stat As String)
        stat = "0"
        If Kosong(isi) Then Return
        nilai = isi
        If IsNumeric(nilai) And nilai.Length = 4 Then stat = "1"
    End Sub

    ''' <summary>Numeric and 1 or 2 (umum_status).</summary>
    Public Sub CekSatuDua(ByVal isi As Object, ByRef nilai As String, ByRef stat As String)
        stat = "0"
        If Kosong(isi) Then Return
        nilai = isi
        If IsNumeric(nilai) AndAlso (nilai = 1 Or nilai = 2) Then stat = "1"
    End Sub

    ''' <summary>Numeric from terendah to tertinggi; empty is valid (umum_lat: -14 to 14, umum_lng: 89 to 143).</summary>
    Public Sub CekKoordinat(ByVal isi As Object, ByRef nilai As String, ByRef stat As String, ByVal terendah As Decimal, ByVal tertinggi As Decimal)
        stat = "1"
        If Kosong(isi) Then Return
        nilai = isi
        If Not IsNumeric(nilai) OrElse Convert.ToDecimal(nilai) < terendah OrElse Convert.ToDecimal(nilai) > tertinggi Then stat = "0"
    End Sub

    ''' <summary>The province found in mst_provinsi (umum_provinsi), then put in proper case.</summary>
    Public Sub CekProvinsi(ByVal isi As Object, ByRef nilai As String, ByRef stat As String)
        CekWilayah(isi, nilai, stat, "select cprov from mst_provinsi where propinsi=? group by cprov", "cprov")
    End Sub

    ''' <summary>The district found within the province (umum_kabupaten).</summary>
    Public Sub CekKabupaten(ByVal isi As Object, ByVal provinsi As String, ByRef nilai As String, ByRef stat As String)
        CekWilayah(isi, nilai, stat, "select cdist from mst_provinsi where propinsi=? and kabupaten=? group by cprov, cdist", "cdist", provinsi)
    End Sub

    ''' <summary>The sub-district found within the district (umum_kecamatan).</summary>
    Public Sub CekKecamatan(ByVal isi As Object, ByVal provinsi As String, ByVal kabupaten As String, ByRef nilai As String, ByRef stat As String)
        CekWilayah(isi, nilai, stat, "select ckec from mst_provinsi where propinsi=? and kabupaten=? and kecamatan=? group by cprov, cdist, ckec", "ckec", provinsi, kabupaten)
    End Sub

    Private Sub CekWilayah(ByVal isi As Object, ByRef nilai As String, ByRef stat As String, ByVal sql As String, ByVal kolom As String, ByVal ParamArray induk() As String)
        stat = "0"
        If Kosong(isi) Then Return
        nilai = isi
        Dim cari As New List(Of Object)(induk)
        cari.Add(nilai)
        stat = CekStatus(sql, kolom, cari.ToArray())
        nilai = StrConv(nilai, VbStrConv.ProperCase)
    End Sub

    ''' <summary>Upper-cased, then found in mst_jeniskelamin.</summary>
    Public Sub CekJenisKelamin(ByVal isi As Object, ByRef nilai As String, ByRef stat As String)
        CekMaster(If(Kosong(isi), isi, UCase(isi)), "mst_jeniskelamin", "jnskelamin_kd", nilai, stat)
    End Sub

    ''' <summary>The code found in the kode column of the master table.</summary>
    Public Sub CekMaster(ByVal isi As Object, ByVal tabel As String, ByVal kode As String, ByRef nilai As String, ByRef stat As String)
        stat = "0"
        If Kosong(isi) Then Return
        nilai = isi
        stat = CekStatus("select " & kode & " from " & tabel & " where " & kode & "=?", kode, nilai)
    End Sub

    ''' <summary>
    ''' Reads the sheet namaSheet of the workbook from row mulai on, as frmPontrenUmum.Button4_Click
    ''' does, handing each row's cells to bacaBaris until it answers False; bar and persen show the
    ''' share of rows done. Without that sheet it shows an error box naming it and answers False.
    ''' The workbook is closed and Excel quits however the reading ends, an error included.
    ''' </summary>
    Public Function BacaWorkbook(ByVal berkas As String, ByVal namaSheet As String, ByVal mulai As Integer, ByVal bar As ProgressBar, ByVal persen As Label, ByVal bacaBaris As Func(Of Object(), Boolean)) As Boolean
        Dim xlApp As Excel.Application = New Excel.ApplicationClass
        Dim xlBook As Excel.Workbook = Nothing
        Try
            xlBook = xlApp.Workbooks.Open(berkas)
            Dim ada As Boolean = False
            For Each sheet As Object In xlBook.Sheets
                If sheet.Name = namaSheet Then ada = True
            Next
            If ada = False Then
                MessageBox.Show("Pastikan file yang diupload benar (nama worksheet sudah sesuai, '" & namaSheet & "').", "Kesalahan nama worksheet", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            Dim xlRange As Excel.Range = xlBook.Worksheets(namaSheet).UsedRange
            Dim jmlFoto As Integer = xlRange.Rows.Count
            Dim isi(xlRange.Columns.Count - 1) As Object
            bar.Maximum = 100
            bar.Value = 0
            For mulaiBaris As Integer = mulai To jmlFoto
                For i As Integer = 1 To isi.Length
                    isi(i - 1) = xlRange.Cells(mulaiBaris, i).Value
                Next
                If Not bacaBaris(isi) Then Exit For
                bar.Value = (mulaiBaris - mulai + 1) * 100 \ (jmlFoto - mulai + 1)
                persen.Text = bar.Value & " %"
            Next
            Return True
        Finally
            If xlBook IsNot Nothing Then xlBook.Close()
            xlApp.Quit()
            releaseObject(xlApp)
            releaseObject(xlBook)
        End Try
    End Function

    ''' <summary>
    ''' A row with any failed column goes to gagal with its failed cells red, any other row to
    ''' berhasil. Empty values are shown as "".
    ''' </summary>
    Public Sub TampilkanBaris(ByVal berhasil As DataGridView, ByVal gagal As DataGridView, ByVal nilai() As String, ByVal stat() As String)
        For k As Integer = 0 To nilai.Length - 1
            If nilai(k) Is Nothing Then nilai(k) = ""
        Next
        If Array.IndexOf(stat, "0") < 0 Then
            berhasil.Rows.Add(nilai)
            Return
        End If
        Dim baris As Integer = gagal.Rows.Add(nilai)
        For k As Integer = 0 To stat.Length - 1
            If stat(k) = "0" Then gagal.Item(k, baris).Style.BackColor = Color.Red
        Next
    End Sub

End Module
