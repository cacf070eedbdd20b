Imports System.Data.OleDb
Imports System.Reflection
Imports System.Security.Cryptography
Imports System.Text
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports ValidasiPontren

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>What every test shares: its own database and settings, dialogs answered, workbooks made and read.</summary>
Public Module Bantuan

    ''' <summary>A new database from the shipped schema, with master rows, and ModGlobal pointed at it.</summary>
    Public Function SiapkanDatabase() As String
        Dim berkas As String = Path.Combine(Path.GetTempPath(), "vp-" & Guid.NewGuid().ToString("N") & ".db")
        MyconnStr = "Data Source=" & berkas
        Jalankan(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "schema.sql")))
        Jalankan("insert into mst_provinsi values ('35','Jawa Timur','3501','Pacitan','350101','Donorojo');" &
                 "insert into mst_provinsi values ('35','Jawa Timur','3502','Ponorogo','350201','Ngrayun');" &
                 "insert into mst_pontren_pendidikan values ('1'); insert into mst_pontren_pengalaman values ('2');" &
                 "insert into mst_pontren_status_tanah values ('1'); insert into mst_pontren_kategori_ruang values ('3');" &
                 "insert into mst_pontren_sumber values ('1'); insert into mst_pontren_konsentrasi values ('1');" &
                 "insert into mst_pontren_usaha values ('1'); insert into mst_pontren_takhasus values ('1');")
        myID = "op01" : myRealname = "Operator Uji" : myProvinsi = "Jawa Timur" : myKabupaten = "Pacitan"
        myCprov = "35" : myCdist = "3501" : myPendataanTahun = "2015/2016" : myPendataanSemester = "1"
        Directory.CreateDirectory(Path.Combine(Application.StartupPath, "validasi-Error"))
        Return berkas
    End Function

    Public Sub Jalankan(ByVal sql As String, ByVal ParamArray nilai() As Object)
        Dim koneksi As New OleDbConnection(MyconnStr)
        koneksi.Open()
        Dim perintah As New OleDbCommand(sql, koneksi)
        For Each n As Object In nilai
            perintah.Parameters.AddWithValue("?", n)
        Next
        perintah.ExecuteNonQuery()
        koneksi.Close()
    End Sub

    ''' <summary>Every row of the query, each as its column values.</summary>
    Public Function Baca(ByVal sql As String, ByVal ParamArray kolom() As String) As List(Of String())
        Dim hasil As New List(Of String())
        Dim koneksi As New OleDbConnection(MyconnStr)
        koneksi.Open()
        Dim pembaca As OleDbDataReader = New OleDbCommand(sql, koneksi).ExecuteReader()
        While pembaca.Read()
            hasil.Add(kolom.Select(Function(k) pembaca(k).ToString()).ToArray())
        End While
        koneksi.Close()
        Return hasil
    End Function

    ''' <summary>
    ''' Answers each modal dialog that opens while aksi runs: a message box with the button whose
    ''' text is the next answer (OK when none is left), a file dialog with the next answer as the
    ''' file name. Returns the captions with the texts of the message boxes and the file names the
    ''' file dialogs proposed, in order.
    ''' </summary>
    Public Function Jawab(ByVal aksi As Action, ByVal ParamArray jawaban() As String) As List(Of String)
        Dim pesan As New List(Of String)
        Dim antre As New Queue(Of String)(jawaban)
        Dim jam As New Timer() With {.Interval = 200}
        AddHandler jam.Tick, Sub()
                                 For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                     If Not f.Modal OrElse Not f.Visible Then Continue For
                                     Dim teks As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                     Dim kata As String = If(antre.Count > 0, antre.Dequeue(), "OK")
                                     If teks IsNot Nothing Then
                                         pesan.Add(f.Text & ": " & CStr(teks.GetValue(f)))
                                         Tombol(f, kata).PerformClick()
                                     Else
                                         Dim nama As ComboBox = SemuaKontrol(f).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                                         pesan.Add(f.Text & ": " & nama.Text)
                                         nama.Text = kata
                                         CType(f.AcceptButton, Button).PerformClick()
                                     End If
                                 Next
                             End Sub
        jam.Start()
        Try
            aksi()
        Finally
            jam.Stop()
            jam.Dispose()
        End Try
        Return pesan
    End Function

    Private Function Tombol(ByVal f As Control, ByVal kata As String) As Button
        Return SemuaKontrol(f).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = kata)
    End Function

    Private Iterator Function SemuaKontrol(ByVal induk As Control) As IEnumerable(Of Control)
        For Each c As Control In induk.Controls
            Yield c
            For Each anak As Control In SemuaKontrol(c)
                Yield anak
            Next
        Next
    End Function

    ''' <summary>The control of the form with that name, as the designer named it.</summary>
    Public Function Kontrol(Of T As Control)(ByVal f As Form, ByVal nama As String) As T
        Return CType(f.Controls.Find(nama, True)(0), T)
    End Function

    ''' <summary>Picks the workbook with "..." (Button2) and imports it with "Proses" (Button4); returns the message boxes.</summary>
    Public Function PilihDanProses(ByVal f As Form, ByVal berkas As String) As List(Of String)
        Jawab(Sub() Kontrol(Of Button)(f, "Button2").PerformClick(), berkas)
        Assert.Equal(berkas, Kontrol(Of TextBox)(f, "TextBox1").Text)
        Assert.True(Kontrol(Of Button)(f, "Button4").Enabled)
        Return Jawab(Sub() Kontrol(Of Button)(f, "Button4").PerformClick())
    End Function

    ''' <summary>The workbook saved under another name, with the cells given as (row, column, text) set first (0-based).</summary>
    Public Function Betulkan(ByVal berkas As String, ByVal ParamArray sel() As Tuple(Of Integer, Integer, String)) As String
        Dim buku As IWorkbook = BukaWorkbook(berkas)
        For Each s As Tuple(Of Integer, Integer, String) In sel
            buku.GetSheetAt(0).GetRow(s.Item1).GetCell(s.Item2).SetCellValue(s.Item3)
        Next
        Dim baru As String = Path.Combine(Path.GetTempPath(), "vp-" & Guid.NewGuid().ToString("N") & ".xls")
        Using t As New FileStream(baru, FileMode.Create)
            buku.Write(t)
        End Using
        Return baru
    End Function

    ''' <summary>A workbook with one sheet of that name, the rows written from row mulai (1-based).</summary>
    Public Function BuatWorkbook(ByVal nama As String, ByVal mulai As Integer, ByVal baris As IEnumerable(Of Object())) As String
        Dim berkas As String = Path.Combine(Path.GetTempPath(), "vp-" & Guid.NewGuid().ToString("N") & ".xls")
        Dim buku As New HSSFWorkbook()
        Dim lembar As ISheet = buku.CreateSheet(nama)
        lembar.CreateRow(0).CreateCell(0).SetCellValue("Judul")
        Dim r As Integer = mulai - 1
        For Each isi As Object() In baris
            Dim row As IRow = lembar.CreateRow(r)
            For k As Integer = 0 To isi.Length - 1
                If TypeOf isi(k) Is Double Then row.CreateCell(k).SetCellValue(CDbl(isi(k)))
                If TypeOf isi(k) Is String Then row.CreateCell(k).SetCellValue(CStr(isi(k)))
            Next
            r += 1
        Next
        Using s As New FileStream(berkas, FileMode.Create)
            buku.Write(s)
        End Using
        Return berkas
    End Function

    Public Function BukaWorkbook(ByVal berkas As String) As IWorkbook
        Using s As New FileStream(berkas, FileMode.Open, FileAccess.Read)
            Return New HSSFWorkbook(s)
        End Using
    End Function

    ''' <summary>Whether nothing holds the file open, as Excel holds a workbook until it is closed.</summary>
    Public Function Bebas(ByVal berkas As String) As Boolean
        Try
            File.Open(berkas, FileMode.Open, FileAccess.ReadWrite, FileShare.None).Close()
            Return True
        Catch ex As IOException
            Return False
        End Try
    End Function

    Public Function Merah(ByVal sel As ICell) As Boolean
        Return sel IsNot Nothing AndAlso sel.CellStyle.FillForegroundColor = IndexedColors.Red.Index AndAlso sel.CellStyle.FillPattern = FillPattern.SolidForeground
    End Function

    Public Function WarnaMerah(ByVal grid As DataGridView, ByVal baris As Integer) As List(Of Integer)
        Return Enumerable.Range(0, grid.ColumnCount).Where(Function(k) grid.Item(k, baris).Style.BackColor = Color.Red).ToList()
    End Function

    ''' <summary>The insert statement inside a thekey: r2, r1 (5), key (32), Base64 cipher, IV (32), r1, r2.</summary>
    Public Function BukaKunci(ByVal thekey As String) As String
        Dim kunci As String = thekey.Substring(6, 32)
        Dim iv As String = thekey.Substring(thekey.Length - 38, 32)
        Dim sandi As Byte() = Convert.FromBase64String(thekey.Substring(38, thekey.Length - 76))
        Using rijndael As New RijndaelManaged() With {.Padding = PaddingMode.Zeros, .Mode = CipherMode.CBC, .KeySize = 256, .BlockSize = 256}
            Dim hasil As Byte() = rijndael.CreateDecryptor(Encoding.ASCII.GetBytes(kunci), Encoding.ASCII.GetBytes(iv)).TransformFinalBlock(sandi, 0, sandi.Length)
            Return Encoding.UTF8.GetString(hasil).TrimEnd(ChrW(0))
        End Using
    End Function

End Module
