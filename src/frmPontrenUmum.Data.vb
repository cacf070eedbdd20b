' Moves pontren_umum_detail records between DataGridView1 and an OleDb database, always scoped to
' the current myCprov, myCdist, myPendataanTahun and myPendataanSemester values. SimpanDetail
' turns each grid row into one INSERT and stores an encrypted copy of that statement in the thekey
' column. PPUmumLoad reads the matching records back into the grid, refreshJumlah puts their count
' in Label2, and PPUmumHapus deletes them after a confirmation. The save and load paths depend on
' the grid's columns being in the same order as the 132 fields both of them list. The MySQL and
' Cmd fields are shared and overwritten by several of these methods, so neither keeps a value
' between calls.
Imports System.Data.OleDb
Partial Public Class frmPontrenUmum

    ''' <summary>
    ''' Writes every grid row as a separate INSERT on its own connection. Each statement is built in
    ''' two halves: the shared column list in MySQL and the value list in sSQL. Two placeholders,
    ''' 'niprandom' and 'kuncigembok', are then replaced with the record number and the key string.
    ''' </summary>
    Sub SimpanDetail()
        Dim sSQL As String = ""
        ' Both are reused for every row and cell. myNomorRecord is rebuilt whenever the column
        ' index is 0, so each row gets its own value.
        Dim myNomorRecord, nilai As String

        myNomorRecord = ""
        nilai = ""
        ' Created once before the loop, so all rows draw successive values from one generator.
        Dim r As New Random
        Dim myRandom As Integer

        Dim myKunciRandom1 As String = ""
        Dim myKunciRandom2 As String = ""
        Dim myTeksEnkrip As String = ""

        Dim i, j As Integer
        Dim Cn As OleDbConnection
        Cn = New OleDbConnection(MyconnStr)

        ' Each row is opened, executed and closed on its own. Rows that were inserted before a
        ' failing row stay in the table, because no transaction spans the loop.
        For i = 0 To DataGridView1.Rows.Count - 1
            ' The column list has nomorrecord, then the same 132 umum_ fields that PPUmumLoad
            ' reads, in the same order, then seven bookkeeping columns. The value list built below
            ' must match this order position for position.
            MySQL = " insert into pontren_umum_detail (nomorrecord, " &
                                    "   umum_nspp, umum_nama, umum_tipe, umum_alamat, umum_telepon, " &
                                    "  umum_provinsi, umum_kabupaten, umum_kecamatan, umum_kelurahan, " &
                                    "  umum_kd_pos, umum_lat, umum_lng, umum_thn_masehi, umum_thn_hijriah, " &
                                    "  umum_kosentrasi, umum_usaha, umum_pimpinan, umum_jns_kelamin, " &
                                    "  umum_status, umum_pendidikan, umum_pengalaman, umum_k_tdk_lk, " &
                                    "  umum_k_tdk_pr, umum_k_ks1_lk, umum_k_ks1_pr, umum_k_s1_lk, umum_k_s1_pr, " &
                                    "  umum_k_bs1_lk, umum_k_bs1_pr, umum_k_pp_lk, umum_k_pp_pr, umum_bk_tdk_lk, " &
                                    "  umum_bk_tdk_pr, umum_bk_ks1_lk, umum_bk_ks1_pr, umum_bk_s1_lk, umum_bk_s1_pr, " &
                                    "  umum_bk_bs1_lk, umum_bk_bs1_pr, umum_bk_pp_lk, umum_bk_pp_pr, umum_u_tdk_lk, " &
                                    "  umum_u_tdk_pr, umum_u_ks1_lk, umum_u_ks1_pr, umum_u_s1_lk, umum_u_s1_pr, " &
                                    "  umum_u_bs1_lk, umum_u_bs1_pr, umum_u_pp_lk, umum_u_pp_pr, umum_santri_m_lk, " &
                                    "  umum_santri_m_pr, umum_santri_tm_lk, umum_santri_tm_pr, umum_santri_s_m_lk, " &
                                    "  umum_santri_s_m_pr, umum_santri_s_u_lk, umum_santri_s_u_pr, umum_santri_s_pt_lk, " &
                                    " umum_santri_s_pt_pr, umum_santri_s_ks_lk, umum_santri_s_ks_pr, umum_santri_bl_lk, " &
                                    "  umum_santri_bl_pr, umum_santri_l_lk, umum_santri_l_pr, umum_a_penyelenggara, " &
                                    "  umum_a_santri_lk, umum_a_santri_pr, umum_a_tutor_ks1, umum_a_tutor_s1, " &
                                    "  umum_a_tutor_bs1, umum_b_penyelenggara, umum_b_santri_lk, umum_b_santri_pr, " &
                                    "  umum_b_tutor_ks1, umum_b_tutor_s1, umum_b_tutor_bs1, umum_c_penyelenggara, " &
                                    "  umum_c_santri_lk, umum_c_santri_pr, umum_c_tutor_ks1, umum_c_tutor_s1, " &
                                    "  umum_c_tutor_bs1, umum_mahad_penyelenggara, umum_mahad_tahun, umum_mahad_nama, " &
                                    "  umum_mahad_pimpinan, umum_mahad_taksus, umum_mahad_santri_lk, umum_mahad_santri_pr, " &
                                    "  umum_mahad_ks1, umum_mahad_s1, umum_mahad_bs1, umum_tanah_milik, umum_tanah_wakaf, " &
                                    "  umum_tanah_sewa, umum_tanah_luas, umum_tanah_bangunan, umum_kat_ruang, umum_a_putra_b, " &
                                    "  umum_a_putra_rr, umum_a_putra_rb, umum_a_putri_b, umum_a_putri_rr, umum_a_putri_rb, " &
                                    "  umum_r_belajar_b, umum_r_belajar_rr, umum_r_belajar_rb, umum_masjid_b, umum_masjid_rr, " &
                                    "  umum_masjid_rb, umum_r_pimpinan_b, umum_r_pimpinan_rr, umum_r_pimpinan_rb, " &
                                    "  umum_r_ustadz_b, umum_r_ustadz_rr, umum_r_ustadz_rb, umum_r_tu_b, umum_r_tu_rr, " &
                                    "  umum_r_tu_rb, umum_r_perpus_b, umum_r_perpus_rr, umum_r_perpus_rb, umum_r_tol_g_b, " &
                                    "  umum_r_tol_g_rr, umum_r_tol_g_rb, umum_r_tol_s_b, umum_r_tol_s_rr, umum_r_tol_s_rb, " &
                                    "  umum_sumber_listrik, " &
                                    "  create_date, create_by, cprov, cdist, tahun, semester, thekey " &
                                    "  ) values "
            ' The record number is not known until the whole value list is built, so this literal
            ' holds its slot and is swapped out after the loop over columns.
            sSQL = "('niprandom' "
            ' Adds one quoted value per grid column after the placeholder. The grid must have
            ' exactly 132 columns for the value count to match the column list.
            For j = 0 To DataGridView1.ColumnCount - 1
                If j = 0 Then
                    ' Only on the first column: the current time text has "/", ":" and spaces
                    ' removed, so "14:07:09" becomes "140709". Any other separators that the
                    ' culture's date format uses are kept.
                    myNomorRecord = Now.ToString().Replace("/", "")
                    myNomorRecord = myNomorRecord.Replace(":", "")
                    myNomorRecord = myNomorRecord.Replace(" ", "")
                End If
                If j = 0 Then
                    ' The first cell's text, with "/" removed, is appended. A cell reading "12/34"
                    ' after that time gives "1407091234", and the random digits are added later.
                    myNomorRecord = myNomorRecord & DataGridView1.Item(j, i).Value.ToString().Replace("/", "")
                End If

                ' An empty cell becomes an empty string literal. Any other value is converted to a
                ' string by the implicit conversion on the next branch.
                If DataGridView1.Item(j, i).Value Is Nothing Then
                    nilai = ""
                Else
                    nilai = DataGridView1.Item(j, i).Value
                End If
                ' Doubling each single quote keeps a value such as O'Brien inside its quoted
                ' literal as 'O''Brien'.
                nilai = nilai.Replace("'", "''")
                sSQL = sSQL & ", '" & nilai & "' "
            Next

            ' The key and IV both come from the current time through GetMd5Hash. The IV input is
            ' the time text written twice in a row.
            Dim hashKey As String = hashClass.GetMd5Hash(Now)

            Dim hashIV As String = hashClass.GetMd5Hash(Now & Now)

            ' One snapshot of the time supplies both digit groups that wrap the key string below.
            Dim myDateTime As DateTime
            myDateTime = DateTime.Now

            ' The upper bound of Next is exclusive, so the result runs from 1000000 to 9999998 and
            ' always has seven digits.
            myRandom = r.Next(1000000, 9999999)
            ' date() is left unquoted so the database fills in create_date. The session values are
            ' quote-doubled like the cell values. The 'kuncigembok' literal reserves the thekey
            ' slot and closes the statement.
            sSQL = sSQL & ",  date(), '" & Replace(myRealname, "'", "''") & "', '" & Replace(myCprov, "'", "''") & "', '" & Replace(myCdist, "'", "''") & "', '" & Replace(myPendataanTahun, "'", "''") & "', '" & Replace(myPendataanSemester, "'", "''") & "', 'kuncigembok' ); " 'tambahan
            ' Joins the column list to the value list to form the complete statement.
            sSQL = MySQL & sSQL
            ' Replace acts on every occurrence of the placeholder. For the example above, the
            ' first value becomes something like '1407091234' followed by seven random digits.
            sSQL = sSQL.Replace("niprandom", myNomorRecord & myRandom)
            'encrypt
            myKunciRandom1 = myDateTime.Ticks.ToString.Substring(0, 5)
            ' The line above takes the first five digits of the tick count. This line takes the
            ' first digit of the millisecond value, so 472 ms gives "4" and 9 ms gives "9".
            myKunciRandom2 = myDateTime.Millisecond.ToString.Substring(0, 1)
            ' The whole statement is encrypted while it still contains 'kuncigembok'. The stored
            ' cipher therefore covers the statement as it was before its own key string was
            ' substituted.
            myTeksEnkrip = EncryptRJ256(hashKey, hashIV, sSQL)
            ' The key is laid out as ms digit, five tick digits, hashKey, cipher, hashIV, then the same
            ' five digits and ms digit. With "4" and "63845", it starts "463845" and ends
            ' "638454".
            nilai = myKunciRandom2 & myKunciRandom1 & hashKey & myTeksEnkrip & hashIV & myKunciRandom1 & myKunciRandom2
            ' The assembled key string replaces the placeholder, so the thekey column receives the
            ' wrapped cipher of this same insert.
            sSQL = sSQL.Replace("kuncigembok", nilai)

            ' A fresh connection is made for every row and closed after its single insert.
            Cn = New OleDbConnection(MyconnStr)
            Cn.Open()
            Cmd = New OleDbCommand(sSQL, Cn)

            ' No Try surrounds this call. An error here ends the loop, skips the remaining rows
            ' and skips the success message.
            Cmd.ExecuteNonQuery()
            Cn.Close()

        Next

        ' Shown once after the loop, including when the grid has no rows and nothing was inserted.
        MessageBox.Show("Hasil Eksport berhasil disimpan.", "Informasi menyimpan database Pontren Umum", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    ''' <summary>
    ''' Counts the records that PPUmumLoad would show and PPUmumHapus would delete, using the same
    ''' four filter values, and puts the number in Label2.
    ''' </summary>
    Sub refreshJumlah()
        Dim MysqlB As String

        ' The filter values are quote-doubled inside their literals, the same way SimpanDetail
        ' handles them.
        MysqlB = "select  count(*) as nilaiku from pontren_umum_detail  WHERE " _
            & " cdist ='" & Replace(myCdist, "'", "''") _
            & "'  AND cprov='" & Replace(myCprov, "'", "''") _
            & "'   and tahun ='" & Replace(myPendataanTahun, "'", "''") _
            & "'  AND semester='" & Replace(myPendataanSemester, "'", "''") & "' ; "

        ' CariData reads the nilaiku field of the count query.
        Label2.Text = CariData(MysqlB, "nilaiku")
        ' When CariData returns the field name itself instead of a number, the label shows "0".
        If Label2.Text = "nilaiku" Then
            Label2.Text = "0"
        End If

    End Sub
    ''' <summary>
    ''' Appends every matching record to DataGridView1 as one row of 132 strings. The grid is not
    ''' cleared first, so calling this twice shows each record twice.
    ''' </summary>
    Sub PPUmumLoad()
        Dim MyCon As OleDbConnection = Nothing
        Try
            'membuat koneksi baru
            MyCon = New OleDbConnection(MyconnStr)
            ' The same four session values that SimpanDetail writes into cprov, cdist, tahun and
            ' semester select the records here.
            MySQL = "select * from pontren_umum_detail where cprov='" & Replace(myCprov, "'", "''") _
            & "' and  cdist='" & Replace(myCdist, "'", "''") _
            & "' and  tahun='" & Replace(myPendataanTahun, "'", "''") _
            & "' and   semester='" & Replace(myPendataanSemester, "'", "''") _
            & "'        "

            Cmd = New OleDbCommand(MySQL, MyCon)
            MyCon.Open()
            ' Dr is a shared field. Each Read moves to the next record until none are left.
            Dr = Cmd.ExecuteReader()
            Do While Dr.Read()
                ' The array order is the grid's column order. SimpanDetail writes the grid back in
                ' this same order, so reordering one list means reordering the other and the
                ' INSERT column list. ToString turns database nulls into empty strings.
                Dim row As String() = {Dr.Item("umum_nspp").ToString(),
                    Dr.Item("umum_nama").ToString(),
                    Dr.Item("umum_tipe").ToString(),
                    Dr.Item("umum_alamat").ToString(),
                    Dr.Item("umum_telepon").ToString(),
                    Dr.Item("umum_provinsi").ToString(),
                    Dr.Item("umum_kabupaten").ToString(),
                    Dr.Item("umum_kecamatan").ToString(),
                    Dr.Item("umum_kelurahan").ToString(),
                    Dr.Item("umum_kd_pos").ToString(),
                    Dr.Item("umum_lat").ToString(),
                    Dr.Item("umum_lng").ToString(),
                    Dr.Item("umum_thn_masehi").ToString(),
                    Dr.Item("umum_thn_hijriah").ToString(),
                    Dr.Item("umum_kosentrasi").ToString(),
                    Dr.Item("umum_usaha").ToString(),
                    Dr.Item("umum_pimpinan").ToString(),
                    Dr.Item("umum_jns_kelamin").ToString(),
                    Dr.Item("umum_status").ToString(),
                    Dr.Item("umum_pendidikan").ToString(),
                    Dr.Item("umum_pengalaman").ToString(),
                    Dr.Item("umum_k_tdk_lk").ToString(),
                    Dr.Item("umum_k_tdk_pr").ToString(),
                    Dr.Item("umum_k_ks1_lk").ToString(),
                    Dr.Item("umum_k_ks1_pr").ToString(),
                    Dr.Item("umum_k_s1_lk").ToString(),
                    Dr.Item("umum_k_s1_pr").ToString(),
                    Dr.Item("umum_k_bs1_lk").ToString(),
                    Dr.Item("umum_k_bs1_pr").ToString(),
                    Dr.Item("umum_k_pp_lk").ToString(),
                    Dr.Item("umum_k_pp_pr").ToString(),
                    Dr.Item("umum_bk_tdk_lk").ToString(),
                    Dr.Item("umum_bk_tdk_pr").ToString(),
                    Dr.Item("umum_bk_ks1_lk").ToString(),
                    Dr.Item("umum_bk_ks1_pr").ToString(),
                    Dr.Item("umum_bk_s1_lk").ToString(),
                    Dr.Item("umum_bk_s1_pr").ToString(),
                    Dr.Item("umum_bk_bs1_lk").ToString(),
                    Dr.Item("umum_bk_bs1_pr").ToString(),
                    Dr.Item("umum_bk_pp_lk").ToString(),
                    Dr.Item("umum_bk_pp_pr").ToString(),
                    Dr.Item("umum_u_tdk_lk").ToString(),
                    Dr.Item("umum_u_tdk_pr").ToString(),
                    Dr.Item("umum_u_ks1_lk").ToString(),
                    Dr.Item("umum_u_ks1_pr").ToString(),
                    Dr.Item("umum_u_s1_lk").ToString(),
                    Dr.Item("umum_u_s1_pr").ToString(),
                    Dr.Item("umum_u_bs1_lk").ToString(),
                    Dr.Item("umum_u_bs1_pr").ToString(),
                    Dr.Item("umum_u_pp_lk").ToString(),
                    Dr.Item("umum_u_pp_pr").ToString(),
                    Dr.Item("umum_santri_m_lk").ToString(),
                    Dr.Item("umum_santri_m_pr").ToString(),
                    Dr.Item("umum_santri_tm_lk").ToString(),
                    Dr.Item("umum_santri_tm_pr").ToString(),
                    Dr.Item("umum_santri_s_m_lk").ToString(),
                    Dr.Item("umum_santri_s_m_pr").ToString(),
                    Dr.Item("umum_santri_s_u_lk").ToString(),
                    Dr.Item("umum_santri_s_u_pr").ToString(),
                    Dr.Item("umum_santri_s_pt_lk").ToString(),
                    Dr.Item("umum_santri_s_pt_pr").ToString(),
                    Dr.Item("umum_santri_s_ks_lk").ToString(),
                    Dr.Item("umum_santri_s_ks_pr").ToString(),
                    Dr.Item("umum_santri_bl_lk").ToString(),
                    Dr.Item("umum_santri_bl_pr").ToString(),
                    Dr.Item("umum_santri_l_lk").ToString(),
                    Dr.Item("umum_santri_l_pr").ToString(),
                    Dr.Item("umum_a_penyelenggara").ToString(),
                    Dr.Item("umum_a_santri_lk").ToString(),
                    Dr.Item("umum_a_santri_pr").ToString(),
                    Dr.Item("umum_a_tutor_ks1").ToString(),
                    Dr.Item("umum_a_tutor_s1").ToString(),
                    Dr.Item("umum_a_tutor_bs1").ToString(),
                    Dr.Item("umum_b_penyelenggara").ToString(),
                    Dr.Item("umum_b_santri_lk").ToString(),
                    Dr.Item("umum_b_santri_pr").ToString(),
                    Dr.Item("umum_b_tutor_ks1").ToString(),
                    Dr.Item("umum_b_tutor_s1").ToString(),
                    Dr.Item("umum_b_tutor_bs1").ToString(),
                    Dr.Item("umum_c_penyelenggara").ToString(),
                    Dr.Item("umum_c_santri_lk").ToString(),
                    Dr.Item("umum_c_santri_pr").ToString(),
                    Dr.Item("umum_c_tutor_ks1").ToString(),
                    Dr.Item("umum_c_tutor_s1").ToString(),
                    Dr.Item("umum_c_tutor_bs1").ToString(),
                    Dr.Item("umum_mahad_penyelenggara").ToString(),
                    Dr.Item("umum_mahad_tahun").ToString(),
                    Dr.Item("umum_mahad_nama").ToString(),
                    Dr.Item("umum_mahad_pimpinan").ToString(),
                    Dr.Item("umum_mahad_taksus").ToString(),
                    Dr.Item("umum_mahad_santri_lk").ToString(),
                    Dr.Item("umum_mahad_santri_pr").ToString(),
                    Dr.Item("umum_mahad_ks1").ToString(),
                    Dr.Item("umum_mahad_s1").ToString(),
                    Dr.Item("umum_mahad_bs1").ToString(),
                    Dr.Item("umum_tanah_milik").ToString(),
                    Dr.Item("umum_tanah_wakaf").ToString(),
                    Dr.Item("umum_tanah_sewa").ToString(),
                    Dr.Item("umum_tanah_luas").ToString(),
                    Dr.Item("umum_tanah_bangunan").ToString(),
                    Dr.Item("umum_kat_ruang").ToString(),
                    Dr.Item("umum_a_putra_b").ToString(),
                    Dr.Item("umum_a_putra_rr").ToString(),
                    Dr.Item("umum_a_putra_rb").ToString(),
                    Dr.Item("umum_a_putri_b").ToString(),
                    Dr.Item("umum_a_putri_rr").ToString(),
                    Dr.Item("umum_a_putri_rb").ToString(),
                    Dr.Item("umum_r_belajar_b").ToString(),
                    Dr.Item("umum_r_belajar_rr").ToString(),
                    Dr.Item("umum_r_belajar_rb").ToString(),
                    Dr.Item("umum_masjid_b").ToString(),
                    Dr.Item("umum_masjid_rr").ToString(),
                    Dr.Item("umum_masjid_rb").ToString(),
                    Dr.Item("umum_r_pimpinan_b").ToString(),
                    Dr.Item("umum_r_pimpinan_rr").ToString(),
                    Dr.Item("umum_r_pimpinan_rb").ToString(),
                    Dr.Item("umum_r_ustadz_b").ToString(),
                    Dr.Item("umum_r_ustadz_rr").ToString(),
                    Dr.Item("umum_r_ustadz_rb").ToString(),
                    Dr.Item("umum_r_tu_b").ToString(),
                    Dr.Item("umum_r_tu_rr").ToString(),
                    Dr.Item("umum_r_tu_rb").ToString(),
                    Dr.Item("umum_r_perpus_b").ToString(),
                    Dr.Item("umum_r_perpus_rr").ToString(),
                    Dr.Item("umum_r_perpus_rb").ToString(),
                    Dr.Item("umum_r_tol_g_b").ToString(),
                    Dr.Item("umum_r_tol_g_rr").ToString(),
                    Dr.Item("umum_r_tol_g_rb").ToString(),
                    Dr.Item("umum_r_tol_s_b").ToString(),
                    Dr.Item("umum_r_tol_s_rr").ToString(),
                    Dr.Item("umum_r_tol_s_rb").ToString(),
                    Dr.Item("umum_sumber_listrik").ToString()}
                ' Adding a string array fills the grid cells by position, starting at column 0.
                DataGridView1.Rows.Add(row)

            Loop
            ' This closes the connection on success. Finally closes it again on every path, and
            ' closing an already closed OleDbConnection raises no error.
            MyCon.Close()
        Catch ex As Exception
            ' Any failure while opening, reading or filling the grid ends the load with this
            ' message. Rows added before the failure stay in the grid.
            MessageBox.Show("Kesalahan : " & ex.Message, "Kesalahan dalam menghitung rekap data PP Umum", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If MyCon IsNot Nothing Then MyCon.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Resets Var1 to Var132 to empty strings, one for each of the 132 data fields, and sets the
    ''' StatVar series to its starting values.
    ''' </summary>
    Sub SetNilaiku()
        Var1 = "" :        Var2 = "" :        Var3 = "" :        Var4 = "" :        Var5 = ""
        Var6 = "" :        Var7 = "" :        Var8 = "" :        Var9 = "" :        Var10 = ""
        Var11 = "" :        Var12 = "" :        Var13 = "" :        Var14 = "" :        Var15 = ""
        Var16 = "" :        Var17 = "" :        Var18 = "" :        Var19 = "" :        Var20 = ""
        Var21 = "" :        Var22 = "" :        Var23 = "" :        Var24 = "" :        Var25 = ""
        Var26 = "" :        Var27 = "" :        Var28 = "" :        Var29 = "" :        Var30 = ""
        Var31 = "" :        Var32 = "" :        Var33 = "" :        Var34 = "" :        Var35 = ""
        Var36 = "" :        Var37 = "" :        Var38 = "" :        Var39 = "" :        Var40 = ""
        Var41 = "" :        Var42 = "" :        Var43 = "" :        Var44 = "" :        Var45 = ""
        Var46 = "" :        Var47 = "" :        Var48 = "" :        Var49 = "" :        Var50 = ""
        Var51 = "" :        Var52 = "" :        Var53 = "" :        Var54 = "" :        Var55 = ""
        Var56 = "" :        Var57 = "" :        Var58 = "" :        Var59 = "" :        Var60 = ""
        Var61 = "" :        Var62 = "" :        Var63 = "" :        Var64 = "" :        Var65 = ""
        Var66 = "" :        Var67 = "" :        Var68 = "" :        Var69 = "" :        Var70 = ""
        Var71 = "" :        Var72 = "" :        Var73 = "" :        Var74 = "" :        Var75 = ""
        Var76 = "" :        Var77 = "" :        Var78 = "" :        Var79 = "" :        Var80 = ""
        Var81 = "" :        Var82 = "" :        Var83 = "" :        Var84 = "" :        Var85 = ""
        Var86 = "" :        Var87 = "" :        Var88 = "" :        Var89 = "" :        Var90 = ""
        Var91 = "" :        Var92 = "" :        Var93 = "" :        Var94 = "" :        Var95 = ""
        Var96 = "" :        Var97 = "" :        Var98 = "" :        Var99 = "" :        Var100 = ""
        Var101 = "" :        Var102 = "" :        Var103 = "" :        Var104 = "" :        Var105 = ""
        Var106 = "" :        Var107 = "" :        Var108 = "" :        Var109 = "" :        Var110 = ""
        Var111 = "" :        Var112 = "" :        Var113 = "" :        Var114 = "" :        Var115 = ""
        Var116 = "" :        Var117 = "" :        Var118 = "" :        Var119 = "" :        Var120 = ""
        Var121 = "" :        Var122 = "" :        Var123 = "" :        Var124 = "" :        Var125 = ""
        Var126 = "" :        Var127 = "" :        Var128 = "" :        Var129 = "" :        Var130 = ""
        Var131 = "" :        Var132 = ""
        'stat
        StatVar1 = "0" :        StatVar2 = "0" :        StatVar3 = "0" :        StatVar4 = "0" :        StatVar5 = "0"
        StatVar6 = "0" :        StatVar7 = "0" :        StatVar8 = "0" :        StatVar9 = "0" :        StatVar10 = "0"
        StatVar11 = "0" :        StatVar12 = "0" :        StatVar13 = "0" :        StatVar14 = "0" :        StatVar15 = "0"
        StatVar16 = "0" :        StatVar17 = "0" :        StatVar18 = "0" :        StatVar19 = "0" :        StatVar20 = "0"
        StatVar21 = "0" :        StatVar22 = "0" :        StatVar23 = "0" :        StatVar24 = "0" :        StatVar25 = "0"
        StatVar26 = "0" :        StatVar27 = "0" :        StatVar28 = "0" :        StatVar29 = "0" :        StatVar30 = "0"
        StatVar31 = "0" :        StatVar32 = "0" :        StatVar33 = "0" :        StatVar34 = "0" :        StatVar35 = "0"
        StatVar36 = "0" :        StatVar37 = "0" :        StatVar38 = "0" :        StatVar39 = "0" :        StatVar40 = "0"
        StatVar41 = "0" :        StatVar42 = "0" :        StatVar43 = "0" :        StatVar44 = "0" :        StatVar45 = "0"
        StatVar46 = "0" :        StatVar47 = "0" :        StatVar48 = "0" :        StatVar49 = "0" :        StatVar50 = "0"
        ' StatVar1 to StatVar54 start at "0". From StatVar55 in this line onward, they start as
        ' empty strings.
        StatVar51 = "0" :        StatVar52 = "0" :        StatVar53 = "0" :        StatVar54 = "0" :        StatVar55 = ""
        StatVar56 = "" :        StatVar57 = "" :        StatVar58 = "" :        StatVar59 = "" :        StatVar60 = ""
        StatVar61 = "" :        StatVar62 = "" :        StatVar63 = "" :        StatVar64 = "" :        StatVar65 = ""
        StatVar66 = "" :        StatVar67 = "" :        StatVar68 = "" :        StatVar69 = "" :        StatVar70 = ""
        StatVar71 = "" :        StatVar72 = "" :        StatVar73 = "" :        StatVar74 = "" :        StatVar75 = ""
        StatVar76 = "" :        StatVar77 = "" :        StatVar78 = "" :        StatVar79 = "" :        StatVar80 = ""
        StatVar81 = "" :        StatVar82 = "" :        StatVar83 = "" :        StatVar84 = "" :        StatVar85 = ""
        StatVar86 = "" :        StatVar87 = "" :        StatVar88 = "" :        StatVar89 = "" :        StatVar90 = ""
        StatVar91 = "" :        StatVar92 = "" :        StatVar93 = "" :        StatVar94 = "" :        StatVar95 = ""
        StatVar96 = "" :        StatVar97 = "" :        StatVar98 = "" :        StatVar99 = "" :        StatVar100 = ""
        StatVar101 = "" :        StatVar102 = "" :        StatVar103 = "" :        StatVar104 = "" :        StatVar105 = ""
        StatVar106 = "" :        StatVar107 = "" :        StatVar108 = "" :        StatVar109 = "" :        StatVar110 = ""
        StatVar111 = "" :        StatVar112 = "" :        StatVar113 = "" :        StatVar114 = "" :        StatVar115 = ""
        StatVar116 = "" :        StatVar117 = "" :        StatVar118 = "" :        StatVar119 = "" :        StatVar120 = ""
        StatVar121 = "" :        StatVar122 = "" :        StatVar123 = "" :        StatVar124 = "" :        StatVar125 = ""
        StatVar126 = "" :        StatVar127 = "" :        StatVar128 = "" :        StatVar129 = "" :        StatVar130 = ""
        StatVar131 = "" :        StatVar132 = ""

    End Sub
    ''' <summary>
    ''' Deletes every record in the current cprov, cdist, year and semester scope, but only after
    ''' the user confirms with OK.
    ''' </summary>
    Sub PPUmumHapus()
        Dim MyCon As OleDbConnection = Nothing
        Try
            Dim hasil As DialogResult
            ' MsgBox returns a MsgBoxResult. Its OK value is equal to DialogResult.OK, so storing
            ' it in a DialogResult still works with the Case below. The prompt shows the semester
            ' and year as they are.
            hasil = MsgBox("Anda yakin akan hapus data semester " & myPendataanSemester _
                           & "   tahun='" & myPendataanTahun _
                           & "  ", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "Hapus Data LPQ")
            Select Case hasil
                Case System.Windows.Forms.DialogResult.OK

                    'membuat koneksi baru
                    MyCon = New OleDbConnection(MyconnStr)
                    ' Uses the same four filters as refreshJumlah and PPUmumLoad, so this removes
                    ' exactly the set they count and show.
                    MySQL = "delete from pontren_umum_detail where cprov='" & Replace(myCprov, "'", "''") _
                        & "' and  cdist='" & Replace(myCdist, "'", "''") _
                        & "' and  tahun='" & Replace(myPendataanTahun, "'", "''") _
                        & "' and  semester='" & Replace(myPendataanSemester, "'", "''") _
                        & "' "
                    MyCon.Open()
                    Cmd = New OleDbCommand(MySQL, MyCon)
                    ' The delete runs as a single statement, so all matching records go in one
                    ' command.
                    Cmd.ExecuteNonQuery()
                    MyCon.Close()
                    MessageBox.Show("Data PP Umum telah dihapus.", "Informasi penghapusan data PP Umum", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Cancel, or closing the prompt, leaves the table untouched and shows nothing.
                Case Else

            End Select

        Catch ex As Exception
            ' A failed open or delete reports the error here, and no success message is shown.
            MessageBox.Show("Kesalahan : " & ex.Message, "Kesalahan dalam menghapus data PP Umum", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Closes the connection whether the user confirmed, cancelled or hit an error. When
            ' the user cancelled, MyCon was never created and this line does nothing.
            If MyCon IsNot Nothing Then MyCon.Close()
        End Try
    End Sub
End Class
