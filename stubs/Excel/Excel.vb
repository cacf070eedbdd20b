' Stand-in for Microsoft Excel, driven by the program through its interop assembly. No interop
' package can be had here, so this assembly holds, in the same namespace, only the members the
' program calls, and hands the work on to NPOI. As Excel does: a new workbook holds one sheet
' named "Sheet1"; a string that starts with an apostrophe is stored as text without it; a number
' reads back as Double and an empty cell as Nothing; UsedRange starts at A1; ColorIndex 3 fills
' the cell red; SaveAs writes the .xls format. Workbooks.Open reads .xls and .xlsx and, as Excel
' does, holds the file (others may read it, not write it) until the workbook is closed.
Imports System.IO
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

Namespace Microsoft.Office.Interop.Excel

    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks

        Public Sub Quit()
        End Sub
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Public Function Add(Optional ByVal Template As Object = Nothing) As Workbook
            Dim buku As New HSSFWorkbook()
            buku.CreateSheet("Sheet1")
            Return New Workbook(buku)
        End Function

        Public Function Open(ByVal Filename As String) As Workbook
            Dim buku As IWorkbook
            Using berkas As New FileStream(Filename, FileMode.Open, FileAccess.Read)
                buku = WorkbookFactory.Create(berkas)
            End Using
            Return New Workbook(buku, New FileStream(Filename, FileMode.Open, FileAccess.Read, FileShare.Read))
        End Function
    End Class

    Public Class Workbook
        Friend ReadOnly Buku As IWorkbook
        Friend MerahStyle As ICellStyle
        Private ReadOnly Berkas As FileStream

        Friend Sub New(ByVal buku As IWorkbook, Optional ByVal berkas As FileStream = Nothing)
            Me.Buku = buku
            Me.Berkas = berkas
        End Sub

        Public ReadOnly Property Sheets As Sheets
            Get
                Return New Sheets(Me)
            End Get
        End Property

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return Sheets
            End Get
        End Property

        Public Sub Close()
            Buku.Close()
            If Berkas IsNot Nothing Then Berkas.Close()
        End Sub
    End Class

    Public Class Sheets
        Implements IEnumerable

        Private ReadOnly Induk As Workbook

        Friend Sub New(ByVal induk As Workbook)
            Me.Induk = induk
        End Sub

        ''' <summary>A sheet by its name, as the program asks for it.</summary>
        Default Public ReadOnly Property Item(ByVal Index As String) As Worksheet
            Get
                Dim lembar As ISheet = Induk.Buku.GetSheet(Index)
                If lembar Is Nothing Then Throw New ArgumentException("No sheet named " & Index)
                Return New Worksheet(Induk, lembar)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Dim daftar As New List(Of Worksheet)
            For i As Integer = 0 To Induk.Buku.NumberOfSheets - 1
                daftar.Add(New Worksheet(Induk, Induk.Buku.GetSheetAt(i)))
            Next
            Return daftar.GetEnumerator()
        End Function
    End Class

    Public Class Worksheet
        Friend ReadOnly Induk As Workbook
        Friend ReadOnly Lembar As ISheet

        Friend Sub New(ByVal induk As Workbook, ByVal lembar As ISheet)
            Me.Induk = induk
            Me.Lembar = lembar
        End Sub

        Public Property Name As String
            Get
                Return Lembar.SheetName
            End Get
            Set(ByVal value As String)
                Induk.Buku.SetSheetName(Induk.Buku.GetSheetIndex(Lembar), value)
            End Set
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 0, 0, 1, 1)
            End Get
        End Property

        ''' <summary>One cell by its address, such as "AV6".</summary>
        Public ReadOnly Property Range(ByVal Cell1 As String) As Global.Microsoft.Office.Interop.Excel.Range
            Get
                Dim kolom As Integer = 0
                Dim i As Integer = 0
                While Char.IsLetter(Cell1(i))
                    kolom = kolom * 26 + AscW(Char.ToUpperInvariant(Cell1(i))) - AscW("A"c) + 1
                    i += 1
                End While
                Return New Range(Me, Integer.Parse(Cell1.Substring(i)) - 1, kolom - 1, 1, 1)
            End Get
        End Property

        ''' <summary>From A1 to the last row and column that hold a cell.</summary>
        Public ReadOnly Property UsedRange As Range
            Get
                Dim kolom As Integer = 1
                For Each baris As IRow In Lembar
                    kolom = Math.Max(kolom, CInt(baris.LastCellNum))
                Next
                Return New Range(Me, 0, 0, Lembar.LastRowNum + 1, kolom)
            End Get
        End Property

        Public Sub SaveAs(ByVal Filename As String)
            Using berkas As New FileStream(Filename, FileMode.Create, FileAccess.Write)
                Induk.Buku.Write(berkas)
            End Using
        End Sub
    End Class

    Public Class Range
        Friend ReadOnly Lembar As Worksheet
        Private ReadOnly Baris, Kolom, JumlahBaris, JumlahKolom As Integer

        Friend Sub New(ByVal lembar As Worksheet, ByVal baris As Integer, ByVal kolom As Integer, ByVal jumlahBaris As Integer, ByVal jumlahKolom As Integer)
            Me.Lembar = lembar
            Me.Baris = baris
            Me.Kolom = kolom
            Me.JumlahBaris = jumlahBaris
            Me.JumlahKolom = jumlahKolom
        End Sub

        ''' <summary>The cell at a 1-based row and column counted from this range's top left.</summary>
        Default Public ReadOnly Property Item(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer) As Range
            Get
                Return New Range(Lembar, Baris + RowIndex - 1, Kolom + ColumnIndex - 1, 1, 1)
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property Rows As Range
            Get
                Return New Range(Lembar, Baris, Kolom, JumlahBaris, 1)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Lembar, Baris, Kolom, 1, JumlahKolom)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return JumlahBaris * JumlahKolom
            End Get
        End Property

        Public ReadOnly Property Interior As Interior
            Get
                Return New Interior(Me)
            End Get
        End Property

        Friend Function Sel() As ICell
            Dim barisnya As IRow = If(Lembar.Lembar.GetRow(Baris), Lembar.Lembar.CreateRow(Baris))
            Return If(barisnya.GetCell(Kolom), barisnya.CreateCell(Kolom))
        End Function

        ''' <summary>The value of the top-left cell.</summary>
        Public Property Value As Object
            Get
                Dim barisnya As IRow = Lembar.Lembar.GetRow(Baris)
                Dim selnya As ICell = If(barisnya Is Nothing, Nothing, barisnya.GetCell(Kolom))
                If selnya Is Nothing Then Return Nothing
                Dim jenis As CellType = If(selnya.CellType = CellType.Formula, selnya.CachedFormulaResultType, selnya.CellType)
                Select Case jenis
                    Case CellType.Numeric
                        Return selnya.NumericCellValue
                    Case CellType.String
                        If selnya.StringCellValue = "" Then Return Nothing
                        Return selnya.StringCellValue
                    Case CellType.Boolean
                        Return selnya.BooleanCellValue
                    Case Else
                        Return Nothing
                End Select
            End Get
            Set(ByVal nilai As Object)
                Dim selnya As ICell = Sel()
                If nilai Is Nothing OrElse nilai.Equals("") Then
                    selnya.SetBlank()
                ElseIf TypeOf nilai Is String Then
                    Dim teks As String = nilai
                    selnya.SetCellValue(If(teks.StartsWith("'"), teks.Substring(1), teks))
                ElseIf TypeOf nilai Is Boolean Then
                    selnya.SetCellValue(CBool(nilai))
                Else
                    selnya.SetCellValue(Convert.ToDouble(nilai))
                End If
            End Set
        End Property
    End Class

    Public Class Interior
        Private ReadOnly Induk As Range

        Friend Sub New(ByVal induk As Range)
            Me.Induk = induk
        End Sub

        ''' <summary>3 is red in Excel's default palette, the one colour the program uses.</summary>
        Public WriteOnly Property ColorIndex As Integer
            Set(ByVal value As Integer)
                If value <> 3 Then Return
                Dim selnya As ICell = Induk.Sel()
                Dim buku As Workbook = Induk.Lembar.Induk
                If buku.MerahStyle Is Nothing Then
                    buku.MerahStyle = buku.Buku.CreateCellStyle()
                    buku.MerahStyle.FillForegroundColor = IndexedColors.Red.Index
                    buku.MerahStyle.FillPattern = FillPattern.SolidForeground
                End If
                selnya.CellStyle = buku.MerahStyle
            End Set
        End Property
    End Class

End Namespace
