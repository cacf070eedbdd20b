' Imports survey rows for LPQ institutions from a workbook, checks them, and stores, lists, counts
' and deletes them in the lpq_detail table through OLE DB. Each imported row is checked cell by
' cell by BacaBaris into the shared Var1..Var48 and StatVar1..StatVar48 fields, and then placed in
' DataGridView1 or DataGridView2. SimpanDetail inserts every DataGridView1 row and stamps it with
' the current province, district, year and semester. PersonelLoad, PersonelHapus and refreshJumlah
' select, delete or count rows by those same four values, so they only ever see what SimpanDetail
' wrote under the same settings. All of them share the form-level MySQL, Cmd, Dr and connection
' string, so each method overwrites whatever the previous one left there.
Imports System.Data.OleDb
Imports System.Collections.Generic

Partial Public Class FrmDataLPQ

    ''' <summary>
    ''' Inserts each row of DataGridView1 as one lpq_detail record with a generated record number
    ''' and an encrypted key string. The record number is the current time with its separators
    ''' removed, plus the column-1 value and a random seven-digit number.
    ''' </summary>
    Public Sub SimpanDetail()
        Dim DbConn As OleDbConnection = Nothing
        Try
            Dim sSQL As String
            Dim myNomorRecord As String
            Dim nilai As String
            Dim hashKey As String
            Dim hashIV As String
            Dim myTeksEnkrip As String
            Dim myKunciRandom1 As String
            Dim myKunciRandom2 As String

            sSQL = ""
            nilai = ""
            myNomorRecord = ""
            myKunciRandom1 = ""
            myKunciRandom2 = ""
            myTeksEnkrip = ""
            Dim Rand As New Random

            DbConn = New OleDbConnection(MyconnStr)
            'detil -----------------

            For df As Integer = 0 To DataGridView1.Rows.Count - 1
                ' The column list names 48 survey columns between nomorrecord and create_date.
                ' DataGridView1 must therefore have exactly 48 columns, or the placeholders built
                ' in sParam will not match the column count. MySQL is reused below as the prefix
                ' of both the literal statement and the parameterized insert.
                MySQL = " insert into lpq_detail " & _
              "(nomorrecord, " & _
                    "    lpq_ns, lpq_jenis, lpq_nama, lpq_alamat, lpq_telp,   lpq_provinsi, lpq_kabupaten, lpq_kecamatan,   kepala_nama, kepala_jenis_kelamin, kepala_pendidikan, kepala_pengalaman,   kat_wilayah, tahun_berdiri, bagunan_status, kat_ruang,   pembina, metode, belajar_ibadah, belajar_qiroraat, belajar_seni, belajar_lain,   ust_tidak_lk, ust_tidak_pr, ust_ks1_lk, ust_ks1_pr,   ust_s1_lk, ust_s1_pr, ust_bs1_lk, ust_bs1_pr, ust_pondok_lk, ust_pondok_pr,   jumlah_rombel, santri_tidak_lk, santri_tidak_pr, santri_ra_lk, santri_ra_pr,  santri_mi_lk, santri_mi_pr, santri_mts_lk, santri_mts_pr,   santri_miskin_lk, santri_miskin_pr, lulusan, sumber_dana, operasional, uiran, gaji,  create_date, create_by, cprov, cdist, tahun, semester, thekey   ) values "

                ' The literal value list starts with a placeholder token. After the loop, that
                ' token is replaced by the final record number.
                sSQL = "('niprandom' "
                Dim nilaiKolom As New List(Of String)
                ' The first "?" is for nomorrecord. The cell loop adds one more for each grid
                ' column.
                Dim sParam As String = "(?"

                For xy As Integer = 0 To (DataGridView1.ColumnCount - 1)

                    If xy = 0 Then
                        ' Now.ToString() depends on the current culture. Removing "/", ":" and
                        ' spaces leaves the date and time digits run together, plus any AM/PM
                        ' marker the culture adds.
                        myNomorRecord = Now.ToString().Replace("/", "")
                        myNomorRecord = myNomorRecord.Replace(":", "")
                        myNomorRecord = myNomorRecord.Replace(" ", "")
                    End If
                    ' Column 1's value is appended with "/" removed (an empty cell adds nothing). This
                    ' makes records created in the same second differ by type.
                    If xy = 1 Then
                        myNomorRecord = myNomorRecord & Convert.ToString(DataGridView1.Item(xy, df).Value).Replace("/", "")
                    End If

                    ' An empty cell becomes "", so every column still contributes one value and
                    ' one placeholder.
                    If DataGridView1.Item(xy, df).Value Is Nothing Then
                        nilai = ""
                    Else
                        nilai = DataGridView1.Item(xy, df).Value

                    End If
                    ' The raw cell text is kept for the parameters before the quotes are doubled.
                    ' Doubling applies only to the literal statement text.
                    nilaiKolom.Add(nilai)
                    sParam = sParam & ", ?"
                    ' Doubling single quotes keeps a value such as O'Neil from ending the quoted
                    ' literal early in sSQL.
                    nilai = nilai.Replace("'", "''")

                    sSQL = sSQL & ", '" & nilai & "' "

                Next

                'key pertama
                hashKey = hashClass.GetMd5Hash(Now)
                'key kedua

                hashIV = hashClass.GetMd5Hash(Now & Now)


                Dim myTanggal As Date = DateTime.Now
                ' Random.Next excludes its upper bound, so the value lies between 1000000 and
                ' 9999998 and always has seven digits.
                Dim myRandom As Integer = Rand.Next(1000000, 9999999)
                ' Closes the literal value list with the same trailing fields the parameterized
                ' insert uses. The last of these is a placeholder token for thekey.
                sSQL = sSQL & ",  date(), '" & myRealname & "', '" & myCprov & "', '" & myCdist & "', '" & myPendataanTahun & "', '" & myPendataanSemester & "', 'kuncigembok' ); "
                sSQL = MySQL & sSQL


                ' This literal now carries the same record number that is passed as the
                ' @nomorrecord parameter.
                sSQL = sSQL.Replace("niprandom", myNomorRecord & myRandom)

                ' Takes the first five digits of the tick count. An 18-digit tick value gives its
                ' leading five characters.
                myKunciRandom1 = myTanggal.Ticks.ToString().Substring(0, 5)

                ' Millisecond lies between 0 and 999, and only its first character is taken. For
                ' example, 457 gives "4" and 7 gives "7", so this is always one digit.
                myKunciRandom2 = myTanggal.Millisecond.ToString().Substring(0, 1)


                ' The literal statement is encrypted before the key placeholder is replaced. The
                ' ciphertext therefore still contains the placeholder token in the thekey
                ' position.
                myTeksEnkrip = EncryptRJ256(hashKey, hashIV, sSQL)

                ' Frames the ciphertext symmetrically. The digit and five-digit prefix appear in
                ' reverse order at the end, and the two hashes sit on either side of the
                ' ciphertext. The nilai variable is reused, so from here on it holds this key
                ' string and not a cell value.
                nilai = myKunciRandom2 & myKunciRandom1 & hashKey & myTeksEnkrip & hashIV & myKunciRandom1 & myKunciRandom2  'cukup tukar posisi

                sSQL = sSQL.Replace("kuncigembok", nilai)


                ' The placeholder count is 1 + ColumnCount + 6. The parameters below are added in
                ' exactly that order, because OLE DB binds "?" markers by position and ignores the
                ' parameter names.
                Dim sInsert As String = MySQL & sParam & ",  date(), ?, ?, ?, ?, ?, ? ); "

                ' Each row opens its own connection and closes it after the insert, so every row
                ' is committed separately.
                DbConn = New OleDbConnection(MyconnStr)
                DbConn.Open()
                Cmd = New OleDbCommand(sInsert, DbConn)
                Cmd.Parameters.AddWithValue("@nomorrecord", myNomorRecord & myRandom)
                For ip As Integer = 0 To nilaiKolom.Count - 1
                    Cmd.Parameters.AddWithValue("@p" & ip, nilaiKolom(ip))
                Next
                ' Concatenating with "" turns a Nothing realname into an empty string.
                Cmd.Parameters.AddWithValue("@create_by", "" & myRealname)
                Cmd.Parameters.AddWithValue("@cprov", If(myCprov, ""))
                Cmd.Parameters.AddWithValue("@cdist", If(myCdist, ""))
                Cmd.Parameters.AddWithValue("@tahun", If(myPendataanTahun, ""))
                Cmd.Parameters.AddWithValue("@semester", If(myPendataanSemester, ""))
                ' Stores the framed key string built above.
                Cmd.Parameters.AddWithValue("@thekey", nilai)
                Cmd.ExecuteNonQuery()
                DbConn.Close()

            Next

            ' Reached only if every row was inserted without an exception.
            MessageBox.Show("Hasil Eksport berhasil disimpan.", "Informasi menyimpan database LPQ", MessageBoxButtons.OK, _
                           MessageBoxIcon.Information)

        Catch ex As Exception
            ' An exception stops the loop at the failing row. Rows inserted before it stay in the
            ' table, because there is no enclosing transaction.
            MessageBox.Show("Kesalahan : " & ex.Message, "Kesalahan menyimpan database LPQ", MessageBoxButtons.OK, _
                           MessageBoxIcon.Error)

        Finally
            ' Closes the connection left open when an exception was thrown between Open and Close.
            If DbConn IsNot Nothing Then DbConn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Appends every lpq_detail row for the current province, district, year and semester to
    ''' DataGridView1. Callers clear the grid first, so repeated loads do not duplicate rows.
    ''' </summary>
    Public Sub PersonelLoad()
        Dim DbConn As OleDbConnection = Nothing

        Try

            DbConn = New OleDbConnection(MyconnStr)

            ' The placeholder order cprov, cdist, tahun, semester must match the order in which
            ' the parameters are added below.
            MySQL = "select * from lpq_detail " _
                           & "where cprov=? and  cdist=? and  tahun=? and   semester=?"

            Cmd = New OleDbCommand(MySQL, DbConn)
            Cmd.Parameters.AddWithValue("@cprov", If(myCprov, ""))
            Cmd.Parameters.AddWithValue("@cdist", If(myCdist, ""))
            Cmd.Parameters.AddWithValue("@tahun", If(myPendataanTahun, ""))
            Cmd.Parameters.AddWithValue("@semester", If(myPendataanSemester, ""))
            DbConn.Open()
            ' Dr is a form-level reader shared with other code. It is read to the end here, and
            ' the connection is then closed.
            Dr = Cmd.ExecuteReader
            While Dr.Read
                ' Holds 48 slots, indices 0 to 47, in the same column order as the insert in
                ' SimpanDetail and the grid's columns. A NULL field becomes "" through ToString.
                Dim myData(47) As String
                myData(0) = Dr("lpq_ns").ToString
                myData(1) = Dr("lpq_jenis").ToString
                myData(2) = Dr("lpq_nama").ToString
                myData(3) = Dr("lpq_alamat").ToString
                myData(4) = Dr("lpq_telp").ToString
                myData(5) = Dr("lpq_provinsi").ToString
                myData(6) = Dr("lpq_kabupaten").ToString
                myData(7) = Dr("lpq_kecamatan").ToString

                myData(8) = Dr("kepala_nama").ToString
                myData(9) = Dr("kepala_jenis_kelamin").ToString
                myData(10) = Dr("kepala_pendidikan").ToString
                myData(11) = Dr("kepala_pengalaman").ToString

                myData(12) = Dr("kat_wilayah").ToString
                myData(13) = Dr("tahun_berdiri").ToString
                myData(14) = Dr("bagunan_status").ToString
                myData(15) = Dr("kat_ruang").ToString

                myData(16) = Dr("pembina").ToString
                myData(17) = Dr("metode").ToString
                myData(18) = Dr("belajar_ibadah").ToString
                myData(19) = Dr("belajar_qiroraat").ToString
                myData(20) = Dr("belajar_seni").ToString
                myData(21) = Dr("belajar_lain").ToString

                myData(22) = Dr("ust_tidak_lk").ToString
                myData(23) = Dr("ust_tidak_pr").ToString
                myData(24) = Dr("ust_ks1_lk").ToString
                myData(25) = Dr("ust_ks1_pr").ToString
                myData(26) = Dr("ust_s1_lk").ToString
                myData(27) = Dr("ust_s1_pr").ToString
                myData(28) = Dr("ust_bs1_lk").ToString
                myData(29) = Dr("ust_bs1_pr").ToString
                myData(30) = Dr("ust_pondok_lk").ToString
                myData(31) = Dr("ust_pondok_pr").ToString

                myData(32) = Dr("jumlah_rombel").ToString

                myData(33) = Dr("santri_tidak_lk").ToString
                myData(34) = Dr("santri_tidak_pr").ToString
                myData(35) = Dr("santri_ra_lk").ToString
                myData(36) = Dr("santri_ra_pr").ToString
                myData(37) = Dr("santri_mi_lk").ToString
                myData(38) = Dr("santri_mi_pr").ToString
                myData(39) = Dr("santri_mts_lk").ToString
                myData(40) = Dr("santri_mts_pr").ToString
                myData(41) = Dr("santri_miskin_lk").ToString
                myData(42) = Dr("santri_miskin_pr").ToString

                myData(43) = Dr("lulusan").ToString

                myData(44) = Dr("sumber_dana").ToString
                myData(45) = Dr("operasional").ToString
                myData(46) = Dr("uiran").ToString
                myData(47) = Dr("gaji").ToString


                ' Adds one grid row per record, with its cells in array order.
                DataGridView1.Rows.Add(myData)
            End While
            DbConn.Close()

        Catch ex As Exception
            MessageBox.Show("Kesalahan : " & ex.Message, "Kesalahan dalam menghitung rekap data LPQ", MessageBoxButtons.OK, _
                           MessageBoxIcon.Error)

        Finally
            If DbConn IsNot Nothing Then DbConn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' After the user confirms, deletes every lpq_detail row for the current province, district,
    ''' year and semester.
    ''' </summary>
    Public Sub PersonelHapus()
        Dim DbConn As OleDbConnection = Nothing

        Try
            Dim jawab As DialogResult

            ' The prompt names only the semester and year, but the delete below is also limited to
            ' the current province and district.
            jawab = MsgBox("Anda yakin akan hapus data semester " & myPendataanSemester & "   tahun='" & myPendataanTahun & "  ", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton1, "Hapus Data LPQ")
            Select Case jawab
                Case Windows.Forms.DialogResult.OK

                    ' Deletes all matching rows in one statement. With no match, it removes
                    ' nothing and still shows the success message.
                    MySQL = "delete from lpq_detail " _
                     & "where cprov=? and  cdist=? and  tahun=? and  semester=? "

                    DbConn = New OleDbConnection(MyconnStr)
                    DbConn.Open()
                    Cmd = New OleDbCommand(MySQL, DbConn)
                    Cmd.Parameters.AddWithValue("@cprov", If(myCprov, ""))
                    Cmd.Parameters.AddWithValue("@cdist", If(myCdist, ""))
                    Cmd.Parameters.AddWithValue("@tahun", If(myPendataanTahun, ""))
                    Cmd.Parameters.AddWithValue("@semester", If(myPendataanSemester, ""))
                    Cmd.ExecuteNonQuery()
                    DbConn.Close()

                    MessageBox.Show("Data LPQ telah dihapus.", "Informasi penghapusan data LPQ", MessageBoxButtons.OK, _
                           MessageBoxIcon.Information)


                ' On Cancel, nothing is deleted and no message is shown.
                Case Windows.Forms.DialogResult.Cancel


            End Select

        Catch ex As Exception
            MessageBox.Show("Kesalahan : " & ex.Message, "Kesalahan dalam menghapus data LPQ", MessageBoxButtons.OK, _
                           MessageBoxIcon.Error)

        Finally
            If DbConn IsNot Nothing Then DbConn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Deletes after confirmation, then clears both grids and reloads them. After a confirmed
    ''' delete the reload shows no rows; after Cancel it shows the unchanged data.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        PersonelHapus()
        DataGridView1.Rows.Clear()
        DataGridView1.Refresh()
        DataGridView2.Rows.Clear()
        DataGridView2.Refresh()
        ' Reloads the rows and then recounts them, so the grid and Label2 reflect the same
        ' filters.
        PersonelLoad()
        refreshJumlah()
    End Sub

    ''' <summary>
    ''' Reloads the stored rows for the current filters without importing anything.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Resets the progress bar left at 100 by a previous import.
        ProgressBar1.Value = 0

        DataGridView1.Rows.Clear()
        DataGridView1.Refresh()
        DataGridView2.Rows.Clear()
        DataGridView2.Refresh()
        PersonelLoad()
        refreshJumlah()

    End Sub

    ''' <summary>
    ''' Shows in Label2 how many lpq_detail rows the current province, district, year and semester hold.
    ''' </summary>
    Sub refreshJumlah()
        ' This query lists cdist before cprov. The arguments passed to CariData follow that same
        ' order, because the markers bind by position.
        MySQL = "select  count(*) as nilaiku from lpq_detail  WHERE  cdist =?  AND cprov=?   and tahun =?  AND semester=? ; "
        Label2.Text = CariData(MySQL, "nilaiku", If(myCdist, ""), If(myCprov, ""), If(myPendataanTahun, ""), If(myPendataanSemester, ""))
        ' When CariData returns the field name itself, the label shows 0 instead.
        If Label2.Text = "nilaiku" Then
            Label2.Text = "0"
        End If
    End Sub


    ''' <summary>
    ''' Imports the workbook named in TextBox1: the sheet "LPQ" from row 6, where SimpanGagalvalidasi
    ''' writes its data. Valid rows go to DataGridView1 and the database, failed rows to DataGridView2
    ''' and the error workbook.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            ' Resets the percentage label before the empty-path check, so it reads 0.00% even when
            ' nothing is imported.
            Label3.Text = "0.00%"
            ' With no file path, the handler exits and the grids keep their current contents.
            If TextBox1.Text = "" Then Exit Sub
            DataGridView1.Rows.Clear()
            DataGridView1.Refresh()
            DataGridView2.Rows.Clear()
            DataGridView2.Refresh()
            ' Each sheet row is passed to BacaBaris. If BacaWorkbook returns False, the import
            ' stops before anything is saved.
            If Not BacaWorkbook(TextBox1.Text, "LPQ", 6, ProgressBar1, Label3, AddressOf BacaBaris) Then Exit Sub
            ' Saves only the rows that reached DataGridView1. SimpanDetail catches its own errors,
            ' so the completion message below still appears after a failed save.
            SimpanDetail()
            ' The error workbook is written only when at least one row failed validation.
            If DataGridView2.RowCount > 0 Then
                SimpanGagalvalidasi()
            End If
            refreshJumlah()
            ProgressBar1.Value = 100
            Label3.Text = "100 %"
            ' Clearing TextBox1 afterwards means that pressing the button again does nothing until
            ' a new path is entered.
            MessageBox.Show("Data selesai di Upload.", "Informasi mengupload data LPQ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TextBox1.Text = ""
        Catch ex As Exception
            MessageBox.Show("Kesalahan : " & ex.Message, "Kesalahan mengupload data LPQ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Checks one row of the sheet into Var1..Var48 and StatVar1..StatVar48 and shows it in its grid;
    ''' False for a row whose first seven cells are empty, which ends the import.
    ''' </summary>
    Private Function BacaBaris(ByVal isi As Object()) As Boolean
        ' Resetting first keeps the previous row's values and statuses from carrying into cells
        ' that this row leaves short or empty.
        SetNilaiku()
        ' Cells beyond the 48th match no Case and are ignored. A shorter row leaves its remaining
        ' Var fields at "" and their StatVar fields at "0".
        For i As Integer = 1 To isi.Length
            Dim sel As Object = isi(i - 1)
            Select Case i
                Case 1 : CekNomorStatistik(sel, Var1, StatVar1)
                Case 2 : CekTeks(sel, Var2, StatVar2)
                Case 3 : CekWajib(sel, Var3, StatVar3, True)
                Case 4 : CekTeks(sel, Var4, StatVar4, True)
                Case 5 : CekAngkaBoleh(sel, Var5, StatVar5)
                Case 6 : CekProvinsi(sel, Var6, StatVar6)
                ' District and subdistrict checks read Var6 and Var7, which were set by earlier
                ' cases. The province, then district, then subdistrict order of the cases must
                ' therefore be kept.
                Case 7 : CekKabupaten(sel, Var6, Var7, StatVar7)
                Case 8 : CekKecamatan(sel, Var6, Var7, Var8, StatVar8)
                Case 9 : CekWajib(sel, Var9, StatVar9)
                Case 10 : CekJenisKelamin(sel, Var10, StatVar10)
                Case 11 : CekMaster(sel, "mst_pontren_pendidikan", "pendidikan_kd", Var11, StatVar11)
                Case 12 : CekMaster(sel, "mst_pontren_pengalaman", "pengalaman_kd", Var12, StatVar12)
                Case 13 : CekTeks(sel, Var13, StatVar13)
                Case 14 : CekTahun(sel, Var14, StatVar14)
                Case 15 : CekMaster(sel, "mst_pontren_status_tanah", "status_tanah_kd", Var15, StatVar15)
                Case 16 : CekMaster(sel, "mst_pontren_kategori_ruang", "kategori_ruang_kd", Var16, StatVar16)
                Case 17 : CekTeks(sel, Var17, StatVar17)
                Case 18 : CekTeks(sel, Var18, StatVar18)
                Case 19 : CekTeks(sel, Var19, StatVar19)
                Case 20 : CekTeks(sel, Var20, StatVar20)
                Case 21 : CekTeks(sel, Var21, StatVar21)
                Case 22 : CekTeks(sel, Var22, StatVar22)
                Case 23 : CekAngka(sel, Var23, StatVar23)
                Case 24 : CekAngka(sel, Var24, StatVar24)
                Case 25 : CekAngka(sel, Var25, StatVar25)
                Case 26 : CekAngka(sel, Var26, StatVar26)
                Case 27 : CekAngka(sel, Var27, StatVar27)
                Case 28 : CekAngka(sel, Var28, StatVar28)
                Case 29 : CekAngka(sel, Var29, StatVar29)
                Case 30 : CekAngka(sel, Var30, StatVar30)
                Case 31 : CekAngka(sel, Var31, StatVar31)
                Case 32 : CekAngka(sel, Var32, StatVar32)
                Case 33 : CekAngka(sel, Var33, StatVar33)
                Case 34 : CekAngka(sel, Var34, StatVar34)
                Case 35 : CekAngka(sel, Var35, StatVar35)
                Case 36 : CekAngka(sel, Var36, StatVar36)
                Case 37 : CekAngka(sel, Var37, StatVar37)
                Case 38 : CekAngka(sel, Var38, StatVar38)
                Case 39 : CekAngka(sel, Var39, StatVar39)
                Case 40 : CekAngka(sel, Var40, StatVar40)
                Case 41 : CekAngka(sel, Var41, StatVar41)
                Case 42 : CekAngka(sel, Var42, StatVar42)
                Case 43 : CekAngka(sel, Var43, StatVar43)
                Case 44 : CekAngka(sel, Var44, StatVar44)
                Case 45 : CekTeks(sel, Var45, StatVar45)
                Case 46 : CekAngka(sel, Var46, StatVar46)
                Case 47 : CekAngka(sel, Var47, StatVar47)
                Case 48 : CekAngka(sel, Var48, StatVar48)
            End Select
        Next
        ' A row counts as the end of the data only when all of the first seven values are empty. A
        ' row with any of them filled is still shown, even if the rest is blank.
        If Var1 = "" And Var2 = "" And Var3 = "" And Var4 = "" And Var5 = "" And Var6 = "" And Var7 = "" Then Return False
        TampilkanBaris(DataGridView1, DataGridView2, New String() { _
            Var1, Var2, Var3, Var4, Var5, Var6, Var7, Var8, Var9, Var10, Var11, Var12, _
            Var13, Var14, Var15, Var16, Var17, Var18, Var19, Var20, Var21, Var22, Var23, Var24, _
            Var25, Var26, Var27, Var28, Var29, Var30, Var31, Var32, Var33, Var34, Var35, Var36, _
            Var37, Var38, Var39, Var40, Var41, Var42, Var43, Var44, Var45, Var46, Var47, Var48}, New String() { _
            StatVar1, StatVar2, StatVar3, StatVar4, StatVar5, StatVar6, StatVar7, StatVar8, StatVar9, StatVar10, StatVar11, StatVar12, _
            StatVar13, StatVar14, StatVar15, StatVar16, StatVar17, StatVar18, StatVar19, StatVar20, StatVar21, StatVar22, StatVar23, StatVar24, _
            StatVar25, StatVar26, StatVar27, StatVar28, StatVar29, StatVar30, StatVar31, StatVar32, StatVar33, StatVar34, StatVar35, StatVar36, _
            StatVar37, StatVar38, StatVar39, StatVar40, StatVar41, StatVar42, StatVar43, StatVar44, StatVar45, StatVar46, StatVar47, StatVar48})
        ' True tells the caller to continue with the next sheet row.
        Return True
    End Function

    ''' <summary>
    ''' Resets Var1 to Var48 and StatVar1 to StatVar48, one per survey column, before each row.
    ''' </summary>
    Public Sub SetNilaiku()
        ' These are form-level fields shared with BacaBaris and the Cek routines. After this
        ' reset, each value is "" and each status is "0" until a check sets it.
        Var1 = "" : Var2 = "" : Var3 = "" : Var4 = "" : Var5 = "" : Var6 = ""
        Var7 = "" : Var8 = "" : Var9 = "" : Var10 = "" : Var11 = "" : Var12 = ""
        Var13 = "" : Var14 = "" : Var15 = "" : Var16 = "" : Var17 = "" : Var18 = ""
        Var19 = "" : Var20 = "" : Var21 = "" : Var22 = "" : Var23 = "" : Var24 = ""
        Var25 = "" : Var26 = "" : Var27 = "" : Var28 = "" : Var29 = "" : Var30 = ""
        Var31 = "" : Var32 = "" : Var33 = "" : Var34 = "" : Var35 = "" : Var36 = ""
        Var37 = "" : Var38 = "" : Var39 = "" : Var40 = "" : Var41 = "" : Var42 = ""
        Var43 = "" : Var44 = "" : Var45 = "" : Var46 = "" : Var47 = "" : Var48 = ""
        StatVar1 = "0" : StatVar2 = "0" : StatVar3 = "0" : StatVar4 = "0" : StatVar5 = "0" : StatVar6 = "0"
        StatVar7 = "0" : StatVar8 = "0" : StatVar9 = "0" : StatVar10 = "0" : StatVar11 = "0" : StatVar12 = "0"
        StatVar13 = "0" : StatVar14 = "0" : StatVar15 = "0" : StatVar16 = "0" : StatVar17 = "0" : StatVar18 = "0"
        StatVar19 = "0" : StatVar20 = "0" : StatVar21 = "0" : StatVar22 = "0" : StatVar23 = "0" : StatVar24 = "0"
        StatVar25 = "0" : StatVar26 = "0" : StatVar27 = "0" : StatVar28 = "0" : StatVar29 = "0" : StatVar30 = "0"
        StatVar31 = "0" : StatVar32 = "0" : StatVar33 = "0" : StatVar34 = "0" : StatVar35 = "0" : StatVar36 = "0"
        StatVar37 = "0" : StatVar38 = "0" : StatVar39 = "0" : StatVar40 = "0" : StatVar41 = "0" : StatVar42 = "0"
        StatVar43 = "0" : StatVar44 = "0" : StatVar45 = "0" : StatVar46 = "0" : StatVar47 = "0" : StatVar48 = "0"
    End Sub

End Class
