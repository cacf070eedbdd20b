Imports ValidasiPontren

Public Class ModGlobalTest

    <Fact>
    Public Sub CariDataGivesTheValueOrTheColumnName()
        SiapkanDatabase()
        ' CariData returns the value of the named column; when no row is found or the query fails,
        ' it returns the column name itself, as the last two asserts show.
        Assert.Equal("2", CariData("select count(*) as nilaiku from mst_provinsi", "nilaiku"))
        Assert.Equal("Pacitan", CariData("select kabupaten from mst_provinsi where cdist=?", "kabupaten", "3501"))
        Assert.Equal("kabupaten", CariData("select kabupaten from mst_provinsi where cdist=?", "kabupaten", "9999"))
        Assert.Equal("nilaiku", CariData("select count(*) as nilaiku from tabel_tidak_ada", "nilaiku"))
    End Sub

    <Fact>
    Public Sub CekStatusTellsWhetherARowIsFound()
        SiapkanDatabase()
        ' CekStatus returns '1' when the query finds a row, and '0' when it finds none or the
        ' table does not exist.
        Assert.Equal("1", CekStatus("select jnskelamin_kd from mst_jeniskelamin where jnskelamin_kd=?", "jnskelamin_kd", "l"))
        Assert.Equal("0", CekStatus("select jnskelamin_kd from mst_jeniskelamin where jnskelamin_kd=?", "jnskelamin_kd", "X"))
        Assert.Equal("0", CekStatus("select kode from tabel_tidak_ada", "kode"))
    End Sub

    <Fact>
    Public Sub GetMd5HashIsTheLowerCaseHexMd5()
        ' The expected value is the MD5 digest of 'abc' in lowercase hex.
        Assert.Equal("900150983cd24fb0d6963f7d28e17f72", New myLogin.MD5Class().GetMd5Hash("abc"))
    End Sub

    <Fact>
    Public Sub EncryptRJ256DecryptsWithTheSameKeyAndIV()
        Dim md5 As New myLogin.MD5Class()
        Dim kunci As String = md5.GetMd5Hash("kunci")
        Dim iv As String = md5.GetMd5Hash("iv")
        ' The statement holds a doubled quote and a semicolon, so the round trip is tested on such
        ' characters.
        Dim teks As String = " insert into lpq_detail (nomorrecord) values ('O''Brien', 'Pondok') ; "
        Dim sandi As String = EncryptRJ256(kunci, iv, teks)
        Assert.NotEqual(teks, sandi)
        ' BukaKunci gets the ciphertext with the key before it, the IV after it and six characters
        ' of padding on each side, and must return the original text.
        Assert.Equal(teks, BukaKunci("123456" & kunci & sandi & iv & "123456"))
    End Sub

End Class
