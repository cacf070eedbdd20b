' Stand-in for the OLE DB provider and the Microsoft Access database that the program was written
' for. Mono's own System.Data.OleDb is not implemented, so this assembly defines, in the same
' namespace, only the members the program calls, and hands the work on to SQLite through
' Mono.Data.Sqlite. The connection string is SQLite's ("Data Source=<file>"). Like OLE DB, "?"
' placeholders are bound by position and parameter names are ignored.
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb

    Public Class OleDbConnection
        Friend ReadOnly Koneksi As SqliteConnection
        Friend PembacaTerbuka As OleDbDataReader

        Public Sub New(ByVal connectionString As String)
            Koneksi = New SqliteConnection(connectionString)
        End Sub

        ''' <summary>The database file the connection string names.</summary>
        Public ReadOnly Property DataSource As String
            Get
                Return New SqliteConnectionStringBuilder(Koneksi.ConnectionString).DataSource
            End Get
        End Property

        Public Sub Open()
            Koneksi.Open()
        End Sub

        ''' <summary>Closes the reader left open on it too, as OLE DB does, so the file is not kept locked.</summary>
        Public Sub Close()
            If PembacaTerbuka IsNot Nothing Then PembacaTerbuka.Close()
            Koneksi.Close()
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Nilai As New List(Of Object)

        ''' <summary>The name is ignored: the value binds to the next "?".</summary>
        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Nilai.Add(If(value, DBNull.Value))
        End Sub
    End Class

    Public Class OleDbCommand
        Private ReadOnly Sql As String
        Private ReadOnly Koneksi As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            Sql = cmdText
            Koneksi = connection
        End Sub

        Private Function Perintah() As SqliteCommand
            Dim hasil As New SqliteCommand(Sql, Koneksi.Koneksi)
            For Each nilai As Object In Parameters.Nilai
                hasil.Parameters.Add(New SqliteParameter() With {.Value = nilai})
            Next
            Return hasil
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Perintah().ExecuteNonQuery()
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Koneksi.PembacaTerbuka = New OleDbDataReader(Perintah().ExecuteReader())
            Return Koneksi.PembacaTerbuka
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly Pembaca As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            Pembaca = reader
        End Sub

        Public Function Read() As Boolean
            Return Pembaca.Read()
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return Pembaca(name)
            End Get
        End Property

        Friend Sub Close()
            Pembaca.Close()
        End Sub
    End Class

End Namespace
