Imports System.Configuration
Imports System.Data.OleDb
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' What the forms share: the connection, the last statement, command and reader, the operator and
''' the period of the data, the program's icon and title, and the helpers that query, encrypt and
''' release. Main fills it from the settings file and opens the main window.
''' </summary>
Public Module ModGlobal
    Public MyconnStr As String
    Public MySQL As String
    Public Cmd As OleDbCommand
    Public Dr As OleDbDataReader

    Public myID, myRealname, myProvinsi, myKabupaten, myCprov, myCdist As String
    Public myPendataanTahun, myPendataanSemester As String

    Public Ico As Icon
    Private ReadOnly Info As New ApplicationServices.AssemblyInfo(GetType(ModGlobal).Assembly)
    Public setCompanyName1 As String = Info.CompanyName
    Public setAppVer As String = Info.Version.ToString()
    Public setCompanyName2 As String = Info.ProductName

    ''' <summary>
    ''' Reads the database file, the operator and the period from the settings file
    ''' (ValidasiPontren.exe.config) and runs the main window.
    ''' </summary>
    Public Sub Main()
        Dim setelan As Specialized.NameValueCollection = ConfigurationManager.AppSettings
        MyconnStr = "Data Source=" & Path.Combine(Application.StartupPath, setelan("Database"))
        myID = setelan("myID")
        myRealname = setelan("myRealname")
        myProvinsi = setelan("myProvinsi")
        myKabupaten = setelan("myKabupaten")
        myCprov = setelan("myCprov")
        myCdist = setelan("myCdist")
        myPendataanTahun = setelan("myPendataanTahun")
        myPendataanSemester = setelan("myPendataanSemester")
        Ico = New Icon(Path.Combine(Application.StartupPath, "ValidasiPontren.ico"))
        Application.EnableVisualStyles()
        Application.Run(New MDIMain())
    End Sub

    ''' <summary>The first row's value of the column, or Nothing when there is no row or the query fails.</summary>
    Private Function NilaiPertama(ByVal sql As String, ByVal kolom As String, ByVal nilai() As Object) As String
        Dim koneksi As New OleDbConnection(MyconnStr)
        Try
            Dim perintah As New OleDbCommand(sql, koneksi)
            For Each n As Object In nilai
                perintah.Parameters.AddWithValue("?", n)
            Next
            koneksi.Open()
            Dim pembaca As OleDbDataReader = perintah.ExecuteReader()
            If pembaca.Read() Then Return pembaca(kolom).ToString()
        Catch ex As Exception
        Finally
            koneksi.Close()
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' The column's value in the first row of the query; the column's own name when there is no row
    ''' or the query fails. The values bind to the "?" in order.
    ''' </summary>
    Public Function CariData(ByVal sql As String, ByVal kolom As String, ByVal ParamArray nilai() As Object) As String
        Return If(NilaiPertama(sql, kolom, nilai), kolom)
    End Function

    ''' <summary>"1" when the query finds a row, else "0". The values bind to the "?" in order.</summary>
    Public Function CekStatus(ByVal sql As String, ByVal kolom As String, ByVal ParamArray nilai() As Object) As String
        Return If(NilaiPertama(sql, kolom, nilai) Is Nothing, "0", "1")
    End Function

    ''' <summary>
    ''' Rijndael with a 256-bit block and a 256-bit key, CBC and zero padding, over the UTF-8 bytes
    ''' of the text; the key and the IV are the bytes of two 32-character texts. Returns Base64.
    ''' </summary>
    Public Function EncryptRJ256(ByVal prm_key As String, ByVal prm_iv As String, ByVal prm_text_to_encrypt As String) As String
        Using rijndael As New RijndaelManaged()
            rijndael.Padding = PaddingMode.Zeros
            rijndael.Mode = CipherMode.CBC
            rijndael.KeySize = 256
            rijndael.BlockSize = 256
            Dim enkriptor As ICryptoTransform = rijndael.CreateEncryptor(Encoding.ASCII.GetBytes(prm_key), Encoding.ASCII.GetBytes(prm_iv))
            Dim teks As Byte() = Encoding.UTF8.GetBytes(prm_text_to_encrypt)
            Return Convert.ToBase64String(enkriptor.TransformFinalBlock(teks, 0, teks.Length))
        End Using
    End Function

    ''' <summary>Releases a COM object, drops the reference and collects; never throws.</summary>
    Public Sub releaseObject(ByVal obj As Object)
        Try
            If obj IsNot Nothing AndAlso Marshal.IsComObject(obj) Then Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub
End Module
