Partial Public Class FrmDataDiniyah

    Sub SimpanDetail()

        Dim InputQuery As String = ""
        Dim myNomorRecord As String
        Dim nilai As String = ""
        myNomorRecord = ""

        Dim generator As New Random()
        Dim offset As Integer
        Dim hasil1, hasil2, hasil3 As String
        hasil1 = ""
        hasil2 = ""
        hasil3 = ""
        Dim Myconn = New OleDb.OleDbConnection(MyconnStr)

        For N = 0 To (DataGridView1.Rows.Count - 1)
            MySQL = " insert into diniyah_detail (nomorrecord,    diniyah_ns, diniyah_nama, diniyah_jenis, diniyah_alamat, diniyah_telp,   diniyah_provinsi, diniyah_kabupaten, diniyah_kecamatan, lat, lng, kat_wilayah,   tahun_berdiri, dibawah_pondok, nspp_pondok, kepala_nama, kepala_jenis_kelamin,   kepala_status, kepala_pendidikan, kepala_pengalaman, ust_tidak_lk, ust_tidak_pr,  ust_ks1_lk, ust_ks1_pr, ust_s1_lk, ust_s1_pr, ust_bs1_lk, ust_bs1_pr, ust_pondok_lk,  ust_pondok_pr, jumlah_rombel, santri_tidak_lk, santri_tidak_pr, santri_ra_lk, santri_ra_pr,   santri_mi_lk, santri_mi_pr, santri_mts_lk, santri_mts_pr, santri_ma_lk, santri_ma_pr,  tanah_wakaf, tanah_sendiri, tanah_sewa, bangunan_luas, bangunan_milik, bangunan_status,  kat_ruang, kelas_b, kelas_r, kelas_rb, kepala_b, kepala_r, kepala_rb, pendidik_b, pendidik_r,  pendidik_rb, tu_b, tu_r, tu_rb, perpus_b, perpus_r, perpus_rb, listrik, sumber_dana,  operasional, uiran, gaji,    create_date, create_by, cprov, cdist, tahun, semester, thekey   ) values "
            InputQuery = "('niprandom' "
            For B = 0 To (DataGridView1.ColumnCount - 1)
                If B = 0 Then
                    Dim nowDate As Date = Now
                    myNomorRecord = nowDate.ToString().Replace("/", "")
                    myNomorRecord = myNomorRecord.Replace(":", "")
                    myNomorRecord = myNomorRecord.Replace(" ", "")
                End If
                If B = 11 Then
                    myNomorRecord = myNomorRecord & DataGridView1.Item(B, N).Value.ToString().Replace("/", "")
                End If
                If DataGridView1.Item(B, N).Value Is Nothing Then
                    nilai = ""
                Else
                    nilai = DataGridView1.Item(B, N).Value
                End If
                nilai = nilai.Replace("'", "''")
                InputQuery = InputQuery & ", '" & nilai & "' "

            Next
            Dim oDate As DateTime
            Dim hashIV, hashKey As String
            hashKey = hashClass.GetMd5Hash(Now())
            hashIV = hashClass.GetMd5Hash(Now() & Now())
            oDate = System.DateTime.Now
            offset = generator.Next(1000000, 9999999)
            InputQuery = InputQuery & ",  date(), '" & Replace(myRealname, "'", "''") & "', '" & myCprov & "', '" & myCdist & "', '" & myPendataanTahun & "', '" & myPendataanSemester & "', 'kuncigembok' ); "
            InputQuery = MySQL & InputQuery
            InputQuery = InputQuery.Replace("niprandom", myNomorRecord & offset)

            hasil1 = oDate.Ticks.ToString.Substring(0, 5)
            hasil2 = oDate.Millisecond.ToString.Substring(0, 1)
            hasil3 = EncryptRJ256(hashKey, hashIV, InputQuery)
            nilai = hasil2 & hasil1 & hashKey & hasil3 & hashIV & hasil1 & hasil2
            InputQuery = InputQuery.Replace("kuncigembok", nilai)
            Myconn = New OleDb.OleDbConnection(MyconnStr)
            Myconn.Open()
            Cmd = New OleDb.OleDbCommand(InputQuery, Myconn)
            Cmd.ExecuteNonQuery()
            Myconn.Close()


        Next

        MessageBox.Show("Hasil Eksport berhasil disimpan.", "Informasi menyimpan database Diniyah", MessageBoxButtons.OK, MessageBoxIcon.Information)


    End Sub
    Sub refreshJumlah()
        Dim sSql As String
        sSql = "select  count(*) as nilaiku from diniyah_detail  WHERE  cdist ='" & myCdist & "'  AND cprov='" & myCprov & "'   and tahun ='" & myPendataanTahun & "'  AND semester='" & myPendataanSemester & "' ; "
        Label2.Text = CariData(sSql, "nilaiku")
        If Label2.Text = "nilaiku" Then
            Label2.Text = "0"
        End If

    End Sub

End Class
