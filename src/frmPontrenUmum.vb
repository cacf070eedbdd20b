Imports System.Data.OleDb.OleDbType
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.Office.Interop
Imports VB = Microsoft.VisualBasic


Partial Public Class frmPontrenUmum

    ''' <summary>
    ''' Reads the workbook whose path is in TextBox1 through Excel automation and checks each data
    ''' row of its "Pontren" worksheet cell by cell. Every checked row goes to one of two grids:
    ''' DataGridView1 when no column failed, or DataGridView2 with its failing cells painted red.
    ''' For each row, the column loop fills the shared fields Var1..Var132 with cell values and
    ''' StatVar1..StatVar132 with "1"/"0" results. The rules are CekStatus lookups against master
    ''' tables, numeric, length or range tests, and switch columns that govern later columns of the
    ''' same row. Reading ends at the used range's end or at the first row whose first seven values
    ''' are empty, after which Excel is closed, SimpanDetail runs, SimpanGagalvalidasi runs only
    ''' when failed rows exist, and refreshJumlah updates the totals.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' i is the 1-based column number inside the current row; each If block below matches one
        ' value of i, so a column's position in the sheet, not its header text, decides which rule
        ' is applied to it.
        Dim i As Integer

        ' mulaiBaris is the sheet row being read; besides addressing cells it drives the progress
        ' percentage computed at the end of each pass of the row loop.
        Dim mulaiBaris As Integer
        ' barisTerakhir is the row count of the used range and is taken as the last row to read;
        ' it equals the last filled sheet row only when the used range starts at row 1.
        Dim barisTerakhir As Integer
        ' Number of columns in the used range. The inner loop runs that far, so sheet columns past
        ' 132 are visited but match no rule, and a sheet narrower than 132 columns leaves the
        ' higher Var and StatVar fields as they were after SetNilaiku for that row.
        Dim jmlKolom As Integer
        ' Point counts the rows added to DataGridView2 in this call and starts at 0; because that
        ' grid is emptied first, it equals the index of the row just added, which the red-cell
        ' coloring uses as its row index.
        Dim Point As Integer
        ' NilaiNya holds the Excel cell object for the current row and column, not its value;
        ' every rule reads NilaiNya.value through late binding.
        Dim NilaiNya As Object

        Dim xlRange As Excel.Range

        ' xlApp and xlBook start as Nothing so the Finally block can tell whether Excel was
        ' started and a workbook opened before an exit or exception, and skips the matching Close
        ' or Quit call when they were not.
        Dim xlApp As Excel.Application = Nothing
        Dim xlBook As Excel.Workbook = Nothing
        Dim xlSheet As Excel.Worksheet
        ' sheet is declared Object so the For Each over xlBook.Sheets can read Name late-bound;
        ' the Sheets collection also returns chart sheets, not just worksheets.
        Dim sheet As Object
        Dim namaSheet As String
        ' ada records whether any sheet is named exactly namaSheet; the comparison is plain string
        ' equality, so a sheet name with an extra trailing space does not match.
        Dim ada As Boolean

        Try
            ' The percentage label is reset before anything else, so an early exit shows 0.00%
            ' rather than the figure left by a previous import.
            Label3.Text = "0.00%"
            ' With no path there is nothing to open. Exit Sub inside Try still runs the Finally
            ' block, where xlBook and xlApp are still Nothing, so only refreshJumlah is called
            ' there.
            If TextBox1.Text = "" Then Exit Sub

            ' Only this worksheet name is accepted; the scan below looks for it among all sheets
            ' of the workbook before any row is read.
            namaSheet = "Pontren"
            ' Both grids are emptied so rows from a previous file never mix with this one;
            ' emptying DataGridView2 in particular keeps its row indexes aligned with Point, which
            ' restarts at 0 in this call.
            DataGridView1.Rows.Clear()
            DataGridView1.Refresh()
            DataGridView2.Rows.Clear()
            DataGridView2.Refresh()

            ' Starts a new Excel instance for this import. From here on the workbook and Excel are
            ' closed either after the last row, in the early-stop branch for a blank row, or by
            ' the Finally block after an exit or exception.
            xlApp = New Excel.ApplicationClass
            ' Opens the workbook at the path in TextBox1; a path that cannot be opened raises a
            ' COM exception, which the Catch block reports with its message.
            xlBook = xlApp.Workbooks.Open(TextBox1.Text)
            ada = False
            ' Scans all sheets without stopping at the first match; ada ends True if any sheet
            ' name equals namaSheet.
            For Each sheet In xlBook.Sheets
                If sheet.Name = namaSheet Then
                    ada = True
                End If
            Next
            ' Without this check, Worksheets(namaSheet) below would raise an error; stopping here
            ' gives a specific message instead of the generic one from the Catch block.
            If ada = False Then
                MessageBox.Show("Pastikan file yang diupload benar (nama worksheet sudah sesuai, 'PP Umum').", "Kesalahan nama worksheet", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The lookup by name cannot miss at this point because ada confirmed that a sheet with
            ' this name exists.
            xlSheet = xlBook.Worksheets(namaSheet)
            ' UsedRange spans from the first to the last used cell. Cells on a range is addressed
            ' relative to its top-left cell, so row 8 of this range is sheet row 8 only when the
            ' used range begins at row 1 and column A.
            xlRange = xlSheet.UsedRange

            barisTerakhir = xlRange.Rows.Count
            ' The bar works in percent from 0 to 100 regardless of how many rows the sheet has;
            ' its value is recomputed after each row and pinned at 90 while the save steps run.
            ProgressBar1.Maximum = 100
            ProgressBar1.Value = 0
            ' The column count is taken once per file, so every row is read to the same width even
            ' when some rows end earlier in the sheet.
            jmlKolom = xlRange.Columns.Count
            ' Reading starts at row 8, so rows 1 to 7 are never checked or imported; when
            ' barisTerakhir is below 8 the loop body does not run at all and the method goes
            ' straight to closing Excel and saving.
            For mulaiBaris = 8 To barisTerakhir
                ' Called once per row before any column is read. Several column rules assign their
                ' Var or StatVar field only in some branches, and in the other branches the field
                ' keeps the value it had right after this call.
                SetNilaiku()
                ' Columns are visited from 1 upward. Some rules read fields set by an earlier
                ' column of the same row: Var6 and Var7 for the region lookups, and Var68, Var74,
                ' Var80 and Var86 as switches. Reordering the blocks or the loop would change
                ' their results.
                For i = 1 To jmlKolom

                    ' Cells(row, column) returns a one-cell Range. An empty cell gives a value of
                    ' Nothing rather than DBNull, which is why many checks test both IsDBNull and
                    ' a comparison with Nothing.
                    NilaiNya = xlRange.Cells(mulaiBaris, i)
                    'COLUM A
                    If i = 1 Then
                        ' Column 1 fails by default, so an empty cell keeps "0". A filled cell
                        ' passes only when it is numeric and exactly 12 characters long:
                        ' "320101123456" passes, "32010112345" (11 characters) and "32010112345A"
                        ' fail.
                        StatVar1 = "0"
                        ' The block is entered only for a cell that is neither DBNull nor empty;
                        ' And evaluates both comparisons, but neither can fail on these values.
                        If Not IsDBNull(NilaiNya.value) And NilaiNya.value <> Nothing Then

                            Var1 = NilaiNya.value
                            ' IsNumeric alone would also accept values such as "1.5" or "-3"; the
                            ' length test is what restricts this column to 12-character numbers,
                            ' counted on the text as read.
                            If IsNumeric(Var1) And Var1.Length = 12 Then
                                StatVar1 = "1"
                            Else
                                StatVar1 = "0"
                            End If
                        End If
                    End If
                    If i = 2 Then
                        ' Column 2 fails by default and passes for any text other than an empty
                        ' value or a single space; the stored text then has its single quotes
                        ' doubled and is put in proper case.
                        StatVar2 = "0"
                        If Not IsDBNull(NilaiNya.value) And NilaiNya.value <> Nothing And NilaiNya.value <> "" And NilaiNya.value <> " " Then
                            Var2 = NilaiNya.value
                            StatVar2 = "1"
                            ' Doubling single quotes gives an apostrophe the form it takes inside
                            ' a SQL string literal, the same quoting this method uses when it
                            ' embeds cell values in queries; "O'a" becomes "O''a".
                            Var2 = Var2.Replace("'", "''")
                            ' ProperCase capitalizes the first letter of each word and lowers the
                            ' rest, so "KOTA baru" is stored as "Kota Baru"; the doubled quotes
                            ' from the previous step stay as they are.
                            Var2 = StrConv(Var2, VbStrConv.ProperCase)
                        End If
                    End If

                    If i = 3 Then
                        ' Column 3 fails by default and passes only for the number 1 or 2, whether
                        ' the cell holds it as a number or as text; 1, "2" and 1.0 pass, while 3
                        ' and "a" fail.
                        StatVar3 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var3 = NilaiNya.value
                            ' AndAlso stops evaluation when the value is not numeric, so text such
                            ' as "a" is never compared with 1; with a plain And that comparison
                            ' would still run and force a numeric conversion of the text.
                            If IsNumeric(Var3) AndAlso (Var3 = 1 Or Var3 = 2) Then
                                StatVar3 = "1"
                            End If
                        End If
                    End If
                    If i = 4 Then
                        ' Column 4 has no default status and this block never sets "0": a value
                        ' that is not DBNull gives "1", and a DBNull cell leaves StatVar4 as it
                        ' was after the per-row SetNilaiku call.
                        If Not IsDBNull(NilaiNya.value) Then
                            Var4 = NilaiNya.value
                            StatVar4 = "1"
                        End If
                        ' Quote doubling and proper case run outside the DBNull test, so they also
                        ' apply to a value already in Var4 when the cell is DBNull; the Nothing
                        ' guard skips both steps for an empty value.
                        If Var4 <> Nothing Then Var4 = Var4.ToString.Replace("'", "''")
                        If Var4 <> Nothing Then Var4 = StrConv(Var4, VbStrConv.ProperCase)
                    End If

                    If i = 5 Then
                        ' Column 5 starts as passing, so an empty cell is accepted; only a filled,
                        ' non-numeric value sets "0". For example "12" passes and "12a" fails.
                        StatVar5 = "1"
                        If Not IsDBNull(NilaiNya.value) And NilaiNya.value <> Nothing Then
                            Var5 = NilaiNya.value
                            If IsNumeric(Var5) = True Then
                                StatVar5 = "1"
                            Else
                                StatVar5 = "0"
                            End If

                        End If
                    End If

                    If i = 6 Then
                        ' Column 6 is checked by name against the province master table. An empty
                        ' or single-space cell skips the lookup and leaves both Var6 and StatVar6
                        ' as they were after SetNilaiku.
                        If Not IsDBNull(NilaiNya.value) And NilaiNya.value <> Nothing And NilaiNya.value <> "" And NilaiNya.value <> " " Then

                            Var6 = NilaiNya.value
                            ' The lookup uses the raw cell text, with quotes doubled only inside
                            ' the query. Grouping by cprov gives one result row per matching code,
                            ' and CekStatus receives the query together with the cprov column name
                            ' to produce this column's status.
                            StatVar6 = CekStatus("select cprov from mst_provinsi where propinsi='" & Replace(Var6, "'", "''") & "'    group by cprov ", "cprov")
                            ' Var6 is escaped and proper-cased only after its own lookup; columns
                            ' 7 and 8 embed this processed Var6 directly in their queries, which
                            ' is why those queries do not escape it a second time.
                            If Var6 <> Nothing Then Var6 = Var6.ToString.Replace("'", "''")
                            If Var6 <> Nothing Then Var6 = StrConv(Var6, VbStrConv.ProperCase)
                        End If
                    End If

                    If i = 7 Then
                        ' Column 7 is looked up within the province read from column 6, so the
                        ' same district name can pass under one province and fail under another;
                        ' an empty or single-space cell skips the lookup.
                        If Not IsDBNull(NilaiNya.value) And NilaiNya.value <> Nothing And NilaiNya.value <> "" And NilaiNya.value <> " " Then
                            Var7 = NilaiNya.value
                            ' Only this column's own text is escaped here because Var6 arrives
                            ' already quote-doubled and proper-cased. When column 6 was empty, the
                            ' query filters on whatever Var6 held after SetNilaiku.
                            StatVar7 = CekStatus("select cdist from mst_provinsi where propinsi='" & Var6 & "'  and  kabupaten='" & Replace(Var7, "'", "''") & "'  group by cprov, cdist ", "cdist")
                        End If
                        ' Unlike column 6, escaping and proper case run outside the non-empty
                        ' test, guarded only by the Nothing check, and column 8's query receives
                        ' Var7 in this processed form.
                        If Var7 <> Nothing Then Var7 = Var7.ToString.Replace("'", "''")
                        If Var7 <> Nothing Then Var7 = StrConv(Var7, VbStrConv.ProperCase)

                    End If

                    If i = 8 Then
                        ' Column 8 narrows the lookup to province, district and subdistrict
                        ' together. Only a DBNull cell skips it, so an empty cell is still looked
                        ' up, with an empty subdistrict name in the query.
                        If Not IsDBNull(NilaiNya.value) Then
                            Var8 = NilaiNya.value
                            ' Var6 and Var7 are embedded as already processed by their own
                            ' columns. Grouping by all three codes gives one result row per
                            ' matching combination, and the ckec column name is passed to
                            ' CekStatus with the query.
                            StatVar8 = CekStatus("select ckec from mst_provinsi where propinsi='" & Var6 & "'  and  kabupaten='" & Var7 & "' and  kecamatan='" & Replace(Var8, "'", "''") & "' group by cprov, cdist, ckec", "ckec")
                        End If
                        If Var8 <> Nothing Then Var8 = Var8.ToString.Replace("'", "''")
                        If Var8 <> Nothing Then Var8 = StrConv(Var8, VbStrConv.ProperCase)
                    End If

                    If i = 9 Then
                        ' Column 9 follows the column 4 pattern: only "1" is ever assigned here,
                        ' and a DBNull cell leaves Var9 and StatVar9 as they were after
                        ' SetNilaiku, with the quote doubling and proper case below then applied
                        ' to that value.
                        If Not IsDBNull(NilaiNya.value) Then
                            Var9 = NilaiNya.value
                            StatVar9 = "1"
                        End If
                        If Var9 <> Nothing Then Var9 = Var9.ToString.Replace("'", "''")
                        If Var9 <> Nothing Then Var9 = StrConv(Var9, VbStrConv.ProperCase)
                    End If

                    If i = 10 Then
                        ' Column 10 accepts an empty cell. A filled one must be numeric and
                        ' exactly 5 characters long: "40115" passes, while "4011" and "4011A"
                        ' fail.
                        StatVar10 = "1"

                        If Not IsDBNull(NilaiNya.value) And NilaiNya.value <> Nothing Then
                            Var10 = NilaiNya.value
                            ' Length is reached only for non-empty values because the enclosing
                            ' test excluded Nothing. IsNumeric would also accept forms such as
                            ' "-123", so the 5-character test is what fixes the size.
                            If IsNumeric(Var10) And Var10.Length = 5 Then
                                StatVar10 = "1"
                            Else

                                StatVar10 = "0"
                            End If
                        End If
                    End If

                    If i = 11 Then
                        ' Column 11 accepts an empty cell. A filled one must be a number from -14
                        ' to 14 inclusive: -14 and 7.25 pass, while -14.5 and 15 fail, and
                        ' non-numeric text fails without any conversion being tried.
                        StatVar11 = "1"
                        If Not IsDBNull(NilaiNya.value) And NilaiNya.value <> Nothing Then
                            Var11 = NilaiNya.value
                            If IsNumeric(Var11) Then
                                StatVar11 = "1"
                                ' Convert.ToDecimal runs only inside the IsNumeric branch, so it
                                ' is never handed non-numeric text. The bounds are inclusive
                                ' because only values strictly below -14 or above 14 set "0".
                                If Convert.ToDecimal(Var11) < -14 Or Convert.ToDecimal(Var11) > 14 Then
                                    StatVar11 = "0"
                                End If
                            Else
                                StatVar11 = "0"
                            End If
                        End If
                    End If

                    If i = 12 Then
                        ' Column 12 uses the same pattern with the inclusive range 89 to 143. An
                        ' empty cell passes, 89 and 120.5 pass, and 88.9 and 143.01 fail.
                        StatVar12 = "1"
                        If Not IsDBNull(NilaiNya.value) And NilaiNya.value <> Nothing Then
                            Var12 = NilaiNya.value
                            If IsNumeric(Var12) Then
                                StatVar12 = "1"
                                If Convert.ToDecimal(Var12) < 89 Or Convert.ToDecimal(Var12) > 143 Then
                                    StatVar12 = "0"
                                End If
                            Else
                                StatVar12 = "0"
                            End If
                        End If
                    End If

                    If i = 13 Then
                        ' Column 13 has no default. A filled cell passes when it is numeric and
                        ' exactly 4 characters long ("1234" passes, "123" and "12345" fail); an
                        ' empty cell matches neither branch and leaves StatVar13 as it was after
                        ' SetNilaiku.
                        If Not IsDBNull(NilaiNya.value) And NilaiNya.value <> Nothing Then
                            Var13 = NilaiNya.value
                            If IsNumeric(Var13) And Var13.Length = 4 Then
                                StatVar13 = "1"

                            Else

                                StatVar13 = "0"
                            End If

                        End If
                    End If

                    If i = 14 Then
                        ' Column 14 applies the same 4-character numeric rule as column 13, and
                        ' StatVar14 likewise keeps its earlier value when the cell is empty.
                        If Not IsDBNull(NilaiNya.value) And NilaiNya.value <> Nothing Then
                            Var14 = NilaiNya.value
                            If IsNumeric(Var14) And Var14.Length = 4 Then
                                StatVar14 = "1"

                            Else

                                StatVar14 = "0"
                            End If

                        End If
                    End If

                    If i = 15 Then
                        ' Column 15 passes only when CekStatus finds the cell's code in its master
                        ' table. The code is used unchanged apart from quote doubling, so
                        ' surrounding spaces are part of the value looked up.
                        If Not IsDBNull(NilaiNya.value) Then
                            Var15 = NilaiNya.value
                            ' mystrSQL is a shared field reused by each lookup in this method;
                            ' every lookup column overwrites it just before its CekStatus call, so
                            ' after the loop it holds only the last query built.
                            mystrSQL = "select konsentrasi_kd from mst_pontren_konsentrasi where konsentrasi_kd='" & Replace(Var15, "'", "''") & "'"
                            StatVar15 = CekStatus(mystrSQL, "konsentrasi_kd")
                        End If

                    End If

                    If i = 16 Then
                        ' Column 16 is checked the same way against its own master table; a DBNull
                        ' cell skips the lookup and leaves StatVar16 as it was after SetNilaiku.
                        If Not IsDBNull(NilaiNya.value) Then
                            Var16 = NilaiNya.value
                            mystrSQL = "select usaha_kd from mst_pontren_usaha where usaha_kd='" & Replace(Var16, "'", "''") & "'"
                            StatVar16 = CekStatus(mystrSQL, "usaha_kd")
                        End If
                    End If

                    If i = 17 Then
                        ' Column 17 fails by default and passes for any text other than an empty
                        ' value or a single space; it is quote-doubled but, unlike column 2, keeps
                        ' its original capitalization.
                        StatVar17 = "0"
                        If Not IsDBNull(NilaiNya.value) And NilaiNya.value <> Nothing And NilaiNya.value <> "" And NilaiNya.value <> " " Then
                            Var17 = NilaiNya.value
                            StatVar17 = "1"
                            Var17 = Var17.Replace("'", "''")
                        End If
                    End If

                    If i = 18 Then
                        ' Column 18 fails by default. The code is upper-cased before the lookup,
                        ' so "x" and "X" in the sheet are looked up identically; the quote
                        ' doubling applies only inside the query text, not to Var18 itself.
                        StatVar18 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var18 = NilaiNya.value
                            ' For an empty value both comparisons are false, since VB string
                            ' comparison treats Nothing and "" as equal, so ToUpper is never
                            ' called on Nothing; any non-empty text is upper-cased.
                            If Var18 <> "" Or Var18 <> Nothing Then
                                Var18 = Var18.ToUpper
                            End If
                            StatVar18 = CekStatus("select jnskelamin_kd from mst_jeniskelamin where jnskelamin_kd='" & Replace(Var18, "'", "''") & "'", "jnskelamin_kd")
                        End If
                    End If

                    If i = 19 Then
                        ' Column 19 uses the same 1-or-2 rule as column 3, again with AndAlso
                        ' keeping non-numeric text away from the numeric comparison.
                        StatVar19 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var19 = NilaiNya.value
                            If IsNumeric(Var19) AndAlso (Var19 = 1 Or Var19 = 2) Then
                                StatVar19 = "1"
                            End If
                        End If
                    End If

                    If i = 20 Then
                        ' Columns 20 and 21 look up the cell code in their own master tables; a
                        ' DBNull cell skips the lookup and leaves the status as it was after
                        ' SetNilaiku.
                        If Not IsDBNull(NilaiNya.value) Then
                            Var20 = NilaiNya.value
                            StatVar20 = CekStatus("select pendidikan_kd from mst_pontren_pendidikan where pendidikan_kd='" & Replace(Var20, "'", "''") & "'", "pendidikan_kd")
                        End If
                    End If

                    If i = 21 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var21 = NilaiNya.value
                            StatVar21 = CekStatus("select pengalaman_kd from mst_pontren_pengalaman where pengalaman_kd='" & Replace(Var21, "'", "''") & "'", "pengalaman_kd")
                        End If
                    End If

                    If i = 22 Then
                        ' Columns 22 to 67 share one rule: a cell that is not DBNull must be
                        ' numeric. Both branches assign the status, so the result depends only on
                        ' this cell: "0", "3" and "2.5" pass, while "abc" fails.
                        If Not IsDBNull(NilaiNya.value) Then
                            Var22 = NilaiNya.value
                            If IsNumeric(Var22) Then
                                StatVar22 = "1"
                            Else

                                StatVar22 = "0"
                            End If

                        End If
                    End If

                    If i = 23 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var23 = NilaiNya.value
                            If IsNumeric(Var23) Then
                                StatVar23 = "1"
                            Else

                                StatVar23 = "0"
                            End If

                        End If
                    End If

                    If i = 24 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var24 = NilaiNya.value
                            If IsNumeric(Var24) Then
                                StatVar24 = "1"
                            Else

                                StatVar24 = "0"
                            End If

                        End If
                    End If

                    If i = 25 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var25 = NilaiNya.value
                            If IsNumeric(Var25) Then
                                StatVar25 = "1"
                            Else

                                StatVar25 = "0"
                            End If

                        End If
                    End If

                    If i = 26 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var26 = NilaiNya.value
                            If IsNumeric(Var26) Then
                                StatVar26 = "1"
                            Else

                                StatVar26 = "0"
                            End If

                        End If
                    End If

                    If i = 27 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var27 = NilaiNya.value
                            If IsNumeric(Var27) Then
                                StatVar27 = "1"
                            Else

                                StatVar27 = "0"
                            End If

                        End If
                    End If

                    If i = 28 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var28 = NilaiNya.value
                            If IsNumeric(Var28) Then
                                StatVar28 = "1"
                            Else

                                StatVar28 = "0"
                            End If

                        End If
                    End If

                    If i = 29 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var29 = NilaiNya.value

                            If IsNumeric(Var29) Then
                                StatVar29 = "1"
                            Else

                                StatVar29 = "0"
                            End If

                        End If
                    End If

                    If i = 30 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var30 = NilaiNya.value

                            If IsNumeric(Var30) Then
                                StatVar30 = "1"
                            Else

                                StatVar30 = "0"
                            End If

                        End If
                    End If

                    If i = 31 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var31 = NilaiNya.value
                            If IsNumeric(Var31) Then
                                StatVar31 = "1"
                            Else

                                StatVar31 = "0"
                            End If

                        End If
                    End If

                    If i = 32 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var32 = NilaiNya.value
                            If IsNumeric(Var32) Then
                                StatVar32 = "1"
                            Else

                                StatVar32 = "0"
                            End If

                        End If
                    End If

                    If i = 33 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var33 = NilaiNya.value
                            If IsNumeric(Var33) Then
                                StatVar33 = "1"
                            Else

                                StatVar33 = "0"
                            End If

                        End If
                    End If

                    If i = 34 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var34 = NilaiNya.value
                            If IsNumeric(Var34) Then
                                StatVar34 = "1"
                            Else

                                StatVar34 = "0"
                            End If

                        End If
                    End If

                    If i = 35 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var35 = NilaiNya.value
                            If IsNumeric(Var35) Then
                                StatVar35 = "1"
                            Else

                                StatVar35 = "0"
                            End If

                        End If
                    End If

                    If i = 36 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var36 = NilaiNya.value
                            If IsNumeric(Var36) Then
                                StatVar36 = "1"
                            Else

                                StatVar36 = "0"
                            End If

                        End If
                    End If

                    If i = 37 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var37 = NilaiNya.value
                            If IsNumeric(Var37) Then
                                StatVar37 = "1"
                            Else

                                StatVar37 = "0"
                            End If

                        End If
                    End If

                    If i = 38 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var38 = NilaiNya.value
                            If IsNumeric(Var38) Then
                                StatVar38 = "1"
                            Else

                                StatVar38 = "0"
                            End If

                        End If
                    End If

                    If i = 39 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var39 = NilaiNya.value

                            If IsNumeric(Var39) Then
                                StatVar39 = "1"
                            Else

                                StatVar39 = "0"
                            End If

                        End If
                    End If

                    If i = 40 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var40 = NilaiNya.value
                            If IsNumeric(Var40) Then
                                StatVar40 = "1"
                            Else

                                StatVar40 = "0"
                            End If

                        End If
                    End If

                    If i = 41 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var41 = NilaiNya.value
                            If IsNumeric(Var41) Then
                                StatVar41 = "1"
                            Else

                                StatVar41 = "0"
                            End If

                        End If
                    End If

                    If i = 42 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var42 = NilaiNya.value
                            If IsNumeric(Var42) Then
                                StatVar42 = "1"
                            Else

                                StatVar42 = "0"
                            End If

                        End If
                    End If

                    If i = 43 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var43 = NilaiNya.value

                            If IsNumeric(Var43) Then
                                StatVar43 = "1"
                            Else

                                StatVar43 = "0"
                            End If

                        End If
                    End If

                    If i = 44 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var44 = NilaiNya.value
                            If IsNumeric(Var44) Then
                                StatVar44 = "1"
                            Else

                                StatVar44 = "0"
                            End If

                        End If
                    End If

                    If i = 45 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var45 = NilaiNya.value

                            If IsNumeric(Var45) Then
                                StatVar45 = "1"
                            Else

                                StatVar45 = "0"
                            End If

                        End If
                    End If

                    If i = 46 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var46 = NilaiNya.value
                            If IsNumeric(Var46) Then
                                StatVar46 = "1"
                            Else

                                StatVar46 = "0"
                            End If

                        End If
                    End If

                    If i = 47 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var47 = NilaiNya.value
                            If IsNumeric(Var47) Then
                                StatVar47 = "1"
                            Else

                                StatVar47 = "0"
                            End If

                        End If
                    End If

                    If i = 48 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var48 = NilaiNya.value
                            If IsNumeric(Var48) Then
                                StatVar48 = "1"
                            Else

                                StatVar48 = "0"
                            End If

                        End If
                    End If
                    If i = 49 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var49 = NilaiNya.value

                            If IsNumeric(Var49) Then
                                StatVar49 = "1"
                            Else

                                StatVar49 = "0"
                            End If

                        End If
                    End If

                    If i = 50 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var50 = NilaiNya.value
                            If IsNumeric(Var50) Then
                                StatVar50 = "1"
                            Else

                                StatVar50 = "0"
                            End If

                        End If
                    End If

                    If i = 51 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var51 = NilaiNya.value
                            If IsNumeric(Var51) Then
                                StatVar51 = "1"
                            Else

                                StatVar51 = "0"
                            End If

                        End If
                    End If

                    If i = 52 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var52 = NilaiNya.value
                            If IsNumeric(Var52) Then
                                StatVar52 = "1"
                            Else

                                StatVar52 = "0"
                            End If

                        End If
                    End If

                    If i = 53 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var53 = NilaiNya.value

                            If IsNumeric(Var53) Then
                                StatVar53 = "1"
                            Else

                                StatVar53 = "0"
                            End If

                        End If
                    End If

                    If i = 54 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var54 = NilaiNya.value
                            If IsNumeric(Var54) Then
                                StatVar54 = "1"
                            Else

                                StatVar54 = "0"
                            End If

                        End If
                    End If

                    If i = 55 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var55 = NilaiNya.value
                            If IsNumeric(Var55) Then
                                StatVar55 = "1"
                            Else

                                StatVar55 = "0"
                            End If

                        End If
                    End If

                    If i = 56 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var56 = NilaiNya.value

                            If IsNumeric(Var56) Then
                                StatVar56 = "1"
                            Else

                                StatVar56 = "0"
                            End If

                        End If
                    End If

                    If i = 57 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var57 = NilaiNya.value
                            If IsNumeric(Var57) Then
                                StatVar57 = "1"
                            Else

                                StatVar57 = "0"
                            End If

                        End If
                    End If

                    If i = 58 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var58 = NilaiNya.value

                            If IsNumeric(Var58) Then
                                StatVar58 = "1"
                            Else

                                StatVar58 = "0"
                            End If

                        End If
                    End If

                    If i = 59 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var59 = NilaiNya.value

                            If IsNumeric(Var59) Then
                                StatVar59 = "1"
                            Else

                                StatVar59 = "0"
                            End If

                        End If
                    End If

                    If i = 60 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var60 = NilaiNya.value
                            If IsNumeric(Var60) Then
                                StatVar60 = "1"
                            Else

                                StatVar60 = "0"
                            End If

                        End If
                    End If

                    If i = 61 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var61 = NilaiNya.value
                            If IsNumeric(Var61) Then
                                StatVar61 = "1"
                            Else

                                StatVar61 = "0"
                            End If

                        End If
                    End If

                    If i = 62 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var62 = NilaiNya.value

                            If IsNumeric(Var62) Then
                                StatVar62 = "1"
                            Else

                                StatVar62 = "0"
                            End If

                        End If
                    End If

                    If i = 63 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var63 = NilaiNya.value
                            If IsNumeric(Var63) Then
                                StatVar63 = "1"
                            Else

                                StatVar63 = "0"
                            End If

                        End If
                    End If

                    If i = 64 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var64 = NilaiNya.value

                            If IsNumeric(Var64) Then
                                StatVar64 = "1"
                            Else

                                StatVar64 = "0"
                            End If

                        End If
                    End If

                    If i = 65 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var65 = NilaiNya.value
                            If IsNumeric(Var65) Then
                                StatVar65 = "1"
                            Else

                                StatVar65 = "0"
                            End If

                        End If
                    End If

                    If i = 66 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var66 = NilaiNya.value
                            If IsNumeric(Var66) Then
                                StatVar66 = "1"
                            Else

                                StatVar66 = "0"
                            End If

                        End If
                    End If
                    If i = 67 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var67 = NilaiNya.value
                            If IsNumeric(Var67) Then
                                StatVar67 = "1"
                            Else

                                StatVar67 = "0"
                            End If

                        End If
                    End If

                    If i = 68 Then
                        ' Column 68 is a switch that fails by default and passes only for exactly
                        ' 0 or 1. Its value Var68 then decides how columns 69 to 73 of the same
                        ' row are judged.
                        StatVar68 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var68 = NilaiNya.value
                            If IsNumeric(Var68) AndAlso (Var68 = 1 Or Var68 = 0) Then
                                StatVar68 = "1"
                            End If
                        End If
                    End If

                    If i = 69 Then
                        ' Columns 69 to 73 depend on the column 68 switch, read earlier in this
                        ' row. With Var68 = 1 a numeric value passes; with Var68 = 0 an empty
                        ' value passes and a positive number fails. The three tests run in order,
                        ' and the last one that matches sets the status.
                        If Not IsDBNull(NilaiNya.value) Then
                            Var69 = NilaiNya.value
                            ' Trace with Var68 = "1" and the cell "12": the first test sets "1",
                            ' the second needs an empty value and the third needs Var68 = 0, so
                            ' the status stays "1". With Var68 = "0" and "3", only the third test
                            ' matches and the status becomes "0".
                            If IsNumeric(Var69) And Var68 = 1 Then
                                StatVar69 = "1"
                            End If
                            ' With Var68 = "0" and an empty cell, only this test matches and the
                            ' status becomes "1". A combination that matches none of the three
                            ' tests, such as Var68 = "0" with the value 0, leaves the status as it
                            ' was after SetNilaiku.
                            If (Var69 = Nothing Or Var69 = "") And Var68 = 0 Then
                                StatVar69 = "1"
                            End If
                            If IsNumeric(Var69) And Var69 > 0 And Var68 = 0 Then
                                StatVar69 = "0"
                            End If
                        End If
                    End If

                    If i = 70 Then
                        ' Column 70 repeats the column 69 rule with the same Var68 switch;
                        ' changing what the switch means requires changing all five blocks for
                        ' columns 69 to 73 together.
                        If Not IsDBNull(NilaiNya.value) Then
                            Var70 = NilaiNya.value
                            If IsNumeric(Var70) And Var68 = 1 Then
                                StatVar70 = "1"
                            End If
                            If (Var70 = Nothing Or Var70 = "") And Var68 = 0 Then
                                StatVar70 = "1"
                            End If
                            If IsNumeric(Var70) And Var70 > 0 And Var68 = 0 Then
                                StatVar70 = "0"
                            End If
                        End If
                    End If

                    If i = 71 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var71 = NilaiNya.value
                            If IsNumeric(Var71) And Var68 = 1 Then
                                StatVar71 = "1"
                            End If
                            If (Var71 = Nothing Or Var71 = "") And Var68 = 0 Then
                                StatVar71 = "1"
                            End If
                            If IsNumeric(Var71) And Var71 > 0 And Var68 = 0 Then
                                StatVar71 = "0"
                            End If
                        End If
                    End If

                    If i = 72 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var72 = NilaiNya.value
                            If IsNumeric(Var72) And Var68 = 1 Then
                                StatVar72 = "1"
                            End If
                            If (Var72 = Nothing Or Var72 = "") And Var68 = 0 Then
                                StatVar72 = "1"
                            End If
                            If IsNumeric(Var72) And Var72 > 0 And Var68 = 0 Then
                                StatVar72 = "0"
                            End If
                        End If
                    End If

                    If i = 73 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var73 = NilaiNya.value
                            If IsNumeric(Var73) And Var68 = 1 Then
                                StatVar73 = "1"
                            End If
                            If (Var73 = Nothing Or Var73 = "") And Var68 = 0 Then
                                StatVar73 = "1"
                            End If
                            If IsNumeric(Var73) And Var73 > 0 And Var68 = 0 Then
                                StatVar73 = "0"
                            End If
                        End If
                    End If

                    If i = 74 Then
                        ' Column 74 is a second switch, checked exactly like column 68; Var74
                        ' controls columns 75 to 79.
                        StatVar74 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var74 = NilaiNya.value
                            If IsNumeric(Var74) AndAlso (Var74 = 1 Or Var74 = 0) Then
                                StatVar74 = "1"
                            End If
                        End If
                    End If

                    If i = 75 Then
                        ' Columns 75 to 79 repeat the column 69 rule with Var74 as the switch:
                        ' with Var74 = "1" and "5" the status is "1", with Var74 = "0" and "5" it
                        ' is "0", and with Var74 = "0" and an empty cell it is "1".
                        If Not IsDBNull(NilaiNya.value) Then
                            Var75 = NilaiNya.value
                            If IsNumeric(Var75) And Var74 = 1 Then
                                StatVar75 = "1"
                            End If
                            If (Var75 = Nothing Or Var75 = "") And Var74 = 0 Then
                                StatVar75 = "1"
                            End If
                            If IsNumeric(Var75) And Var75 > 0 And Var74 = 0 Then
                                StatVar75 = "0"
                            End If
                        End If
                    End If

                    If i = 76 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var76 = NilaiNya.value
                            If IsNumeric(Var76) And Var74 = 1 Then
                                StatVar76 = "1"
                            End If
                            If (Var76 = Nothing Or Var76 = "") And Var74 = 0 Then
                                StatVar76 = "1"
                            End If
                            If IsNumeric(Var76) And Var76 > 0 And Var74 = 0 Then
                                StatVar76 = "0"
                            End If
                        End If
                    End If

                    If i = 77 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var77 = NilaiNya.value
                            If IsNumeric(Var77) And Var74 = 1 Then
                                StatVar77 = "1"
                            End If
                            If (Var77 = Nothing Or Var77 = "") And Var74 = 0 Then
                                StatVar77 = "1"
                            End If
                            If IsNumeric(Var77) And Var77 > 0 And Var74 = 0 Then
                                StatVar77 = "0"
                            End If
                        End If
                    End If

                    If i = 78 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var78 = NilaiNya.value
                            If IsNumeric(Var78) And Var74 = 1 Then
                                StatVar78 = "1"
                            End If
                            If (Var78 = Nothing Or Var78 = "") And Var74 = 0 Then
                                StatVar78 = "1"
                            End If
                            If IsNumeric(Var78) And Var78 > 0 And Var74 = 0 Then
                                StatVar78 = "0"
                            End If
                        End If
                    End If

                    If i = 79 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var79 = NilaiNya.value
                            If IsNumeric(Var79) And Var74 = 1 Then
                                StatVar79 = "1"
                            End If
                            If (Var79 = Nothing Or Var79 = "") And Var74 = 0 Then
                                StatVar79 = "1"
                            End If
                            If IsNumeric(Var79) And Var79 > 0 And Var74 = 0 Then
                                StatVar79 = "0"
                            End If
                        End If
                    End If

                    If i = 80 Then
                        ' Column 80 is the third switch, checked as 0 or 1, and Var80 governs
                        ' columns 81 to 85.
                        StatVar80 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var80 = NilaiNya.value
                            If IsNumeric(Var80) AndAlso (Var80 = 1 Or Var80 = 0) Then
                                StatVar80 = "1"
                            End If
                        End If
                    End If

                    If i = 81 Then
                        ' Columns 81 to 85 use the same three ordered tests keyed on Var80, so an
                        ' empty value is set to passing only when the switch is 0.
                        If Not IsDBNull(NilaiNya.value) Then
                            Var81 = NilaiNya.value
                            If IsNumeric(Var81) And Var80 = 1 Then
                                StatVar81 = "1"
                            End If
                            If (Var81 = Nothing Or Var81 = "") And Var80 = 0 Then
                                StatVar81 = "1"
                            End If
                            If IsNumeric(Var81) And Var81 > 0 And Var80 = 0 Then
                                StatVar81 = "0"
                            End If
                        End If
                    End If

                    If i = 82 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var82 = NilaiNya.value
                            If IsNumeric(Var82) And Var80 = 1 Then
                                StatVar82 = "1"
                            End If
                            If (Var82 = Nothing Or Var82 = "") And Var80 = 0 Then
                                StatVar82 = "1"
                            End If
                            If IsNumeric(Var82) And Var82 > 0 And Var80 = 0 Then
                                StatVar82 = "0"
                            End If
                        End If
                    End If

                    If i = 83 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var83 = NilaiNya.value
                            If IsNumeric(Var83) And Var80 = 1 Then
                                StatVar83 = "1"
                            End If
                            If (Var83 = Nothing Or Var83 = "") And Var80 = 0 Then
                                StatVar83 = "1"
                            End If
                            If IsNumeric(Var83) And Var83 > 0 And Var80 = 0 Then
                                StatVar83 = "0"
                            End If
                        End If
                    End If

                    If i = 84 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var84 = NilaiNya.value
                            If IsNumeric(Var84) And Var80 = 1 Then
                                StatVar84 = "1"
                            End If
                            If (Var84 = Nothing Or Var84 = "") And Var80 = 0 Then
                                StatVar84 = "1"
                            End If
                            If IsNumeric(Var84) And Var84 > 0 And Var80 = 0 Then
                                StatVar84 = "0"
                            End If
                        End If
                    End If

                    If i = 85 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var85 = NilaiNya.value
                            If IsNumeric(Var85) And Var80 = 1 Then
                                StatVar85 = "1"
                            End If
                            If (Var85 = Nothing Or Var85 = "") And Var80 = 0 Then
                                StatVar85 = "1"
                            End If
                            If IsNumeric(Var85) And Var85 > 0 And Var80 = 0 Then
                                StatVar85 = "0"
                            End If
                        End If
                    End If

                    If i = 86 Then
                        ' Column 86 is the fourth switch, checked as 0 or 1. Var86 decides columns
                        ' 87 to 95, several of which also fail an empty value explicitly when the
                        ' switch is 1.
                        StatVar86 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var86 = NilaiNya.value
                            If IsNumeric(Var86) AndAlso (Var86 = 1 Or Var86 = 0) Then
                                StatVar86 = "1"
                            End If
                        End If
                    End If
                    If i = 87 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var87 = NilaiNya.value
                            ' With Var86 = 1, column 87 must be a 4-character number: "1234" gives
                            ' "1", while "123" or "12ab" give "0". An empty cell passes with Var86
                            ' = 0 and fails with Var86 = 1.
                            If Var87 <> Nothing Then
                                If IsNumeric(Var87) And Var87.Length = 4 Then
                                    If Var86 = 1 Then
                                        StatVar87 = "1"
                                    End If
                                Else
                                    StatVar87 = "0"
                                End If
                            End If
                            ' For an empty value the numeric block above is skipped, because the
                            ' Nothing guard is false, so only these last two tests decide the
                            ' status.
                            If (Var87 = Nothing Or Var87 = "") And Var86 = 0 Then
                                StatVar87 = "1"
                            End If
                            If (Var87 = Nothing Or Var87 = "") And Var86 = 1 Then
                                StatVar87 = "0"
                            End If
                        End If
                    End If

                    If i = 88 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var88 = NilaiNya.value
                            ' Columns 88 and 89 cover all four combinations of value and switch: a
                            ' filled cell passes only with Var86 = 1 and is then quote-doubled and
                            ' proper-cased, an empty cell passes only with Var86 = 0, and the two
                            ' other combinations set "0".
                            If (Var88 <> Nothing Or Var88 <> "") And Var86 = 1 Then
                                Var88 = Var88.Replace("'", "''")
                                Var88 = StrConv(Var88, VbStrConv.ProperCase)
                                StatVar88 = "1"
                            End If
                            ' The remaining tests see the value after quote doubling and proper
                            ' case, neither of which makes a non-empty value empty, so when Var86
                            ' is "0" or "1" exactly one of the four tests matches.
                            If (Var88 = Nothing Or Var88 = "") And Var86 = 1 Then
                                StatVar88 = "0"
                            End If
                            If (Var88 <> Nothing Or Var88 <> "") And Var86 = 0 Then
                                StatVar88 = "0"
                            End If
                            If (Var88 = Nothing Or Var88 = "") And Var86 = 0 Then
                                StatVar88 = "1"
                            End If
                        End If
                    End If

                    If i = 89 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var89 = NilaiNya.value
                            ' Column 89 applies the same four-way rule as column 88, again
                            ' switched by Var86.
                            If (Var89 <> Nothing Or Var89 <> "") And Var86 = 1 Then
                                Var89 = Var89.Replace("'", "''")
                                Var89 = StrConv(Var89, VbStrConv.ProperCase)
                                StatVar89 = "1"
                            End If
                            If (Var89 = Nothing Or Var89 = "") And Var86 = 1 Then
                                StatVar89 = "0"
                            End If
                            If (Var89 <> Nothing Or Var89 <> "") And Var86 = 0 Then
                                StatVar89 = "0"
                            End If
                            If (Var89 = Nothing Or Var89 = "") And Var86 = 0 Then
                                StatVar89 = "1"
                            End If
                        End If
                    End If

                    If i = 90 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var90 = NilaiNya.value
                            ' Column 90 first looks up the code in its master table, then combines
                            ' that result with Var86. The four tests run in sequence on the
                            ' already updated status, so each later test sees what the earlier
                            ' ones assigned.
                            mystrSQL = "select takhasus_kd from mst_pontren_takhasus where takhasus_kd='" & Replace(Var90, "'", "''") & "'"
                            StatVar90 = CekStatus(mystrSQL, "takhasus_kd")

                            ' With a lookup status of "1" and Var86 = 1 the status stays "1". With
                            ' a lookup status that is empty or 0 it becomes "0" when Var86 = 1 and
                            ' "1" when Var86 = 0, so a code missing from the table is accepted
                            ' when the switch is off.
                            If StatVar90 = 1 And Var86 = 1 Then
                                StatVar90 = "1"
                            End If
                            If StatVar90 = 1 And Var86 = 0 Then
                                StatVar90 = "0"
                            End If
                            If (StatVar90 = "" Or StatVar90 = 0 Or StatVar90 = Nothing) And Var86 = 1 Then
                                StatVar90 = "0"
                            End If
                            If (StatVar90 = "" Or StatVar90 = 0 Or StatVar90 = Nothing) And Var86 = 0 Then
                                StatVar90 = "1"
                            End If
                        End If

                    End If

                    If i = 91 Then
                        ' Columns 91 to 95 add a fourth test to the column 69 pattern that fails
                        ' an empty value when Var86 = 1. For example, Var86 = "1" with "" gives
                        ' "0", and Var86 = "1" with "7" gives "1".
                        If Not IsDBNull(NilaiNya.value) Then
                            Var91 = NilaiNya.value
                            If IsNumeric(Var91) And Var86 = 1 Then
                                StatVar91 = "1"
                            End If
                            ' With Var86 = "0", an empty cell passes here and a positive number
                            ' fails in the last test; the value 0 with the switch off matches none
                            ' of the four tests.
                            If (Var91 = Nothing Or Var91 = "") And Var86 = 0 Then
                                StatVar91 = "1"
                            End If
                            If (Var91 = Nothing Or Var91 = "") And Var86 = 1 Then
                                StatVar91 = "0"
                            End If
                            If IsNumeric(Var91) And Var91 > 0 And Var86 = 0 Then
                                StatVar91 = "0"
                            End If
                        End If
                    End If

                    If i = 92 Then
                        ' Column 92 follows the column 91 rule unchanged; the same holds for
                        ' columns 93 to 95 below, all keyed on Var86.
                        If Not IsDBNull(NilaiNya.value) Then
                            Var92 = NilaiNya.value
                            If IsNumeric(Var92) And Var86 = 1 Then
                                StatVar92 = "1"
                            End If
                            If (Var92 = Nothing Or Var92 = "") And Var86 = 0 Then
                                StatVar92 = "1"
                            End If
                            If (Var92 = Nothing Or Var92 = "") And Var86 = 1 Then
                                StatVar92 = "0"
                            End If
                            If IsNumeric(Var92) And Var92 > 0 And Var86 = 0 Then
                                StatVar92 = "0"
                            End If
                        End If
                    End If

                    If i = 93 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var93 = NilaiNya.value
                            If IsNumeric(Var93) And Var86 = 1 Then
                                StatVar93 = "1"
                            End If
                            If (Var93 = Nothing Or Var93 = "") And Var86 = 0 Then
                                StatVar93 = "1"
                            End If
                            If (Var93 = Nothing Or Var93 = "") And Var86 = 1 Then
                                StatVar93 = "0"
                            End If
                            If IsNumeric(Var93) And Var93 > 0 And Var86 = 0 Then
                                StatVar93 = "0"
                            End If
                        End If
                    End If

                    If i = 94 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var94 = NilaiNya.value
                            If IsNumeric(Var94) And Var86 = 1 Then
                                StatVar94 = "1"
                            End If
                            If (Var94 = Nothing Or Var94 = "") And Var86 = 0 Then
                                StatVar94 = "1"
                            End If
                            If (Var94 = Nothing Or Var94 = "") And Var86 = 1 Then
                                StatVar94 = "0"
                            End If
                            If IsNumeric(Var94) And Var94 > 0 And Var86 = 0 Then
                                StatVar94 = "0"
                            End If
                        End If
                    End If

                    If i = 95 Then
                        If Not IsDBNull(NilaiNya.value) Then
                            Var95 = NilaiNya.value
                            If IsNumeric(Var95) And Var86 = 1 Then
                                StatVar95 = "1"
                            End If
                            If (Var95 = Nothing Or Var95 = "") And Var86 = 0 Then
                                StatVar95 = "1"
                            End If
                            If (Var95 = Nothing Or Var95 = "") And Var86 = 1 Then
                                StatVar95 = "0"
                            End If
                            If IsNumeric(Var95) And Var95 > 0 And Var86 = 0 Then
                                StatVar95 = "0"
                            End If
                        End If
                    End If

                    If i = 96 Then
                        ' Columns 96 to 98 fail by default but accept either a number or an empty
                        ' value; only non-numeric text such as "abc" fails.
                        StatVar96 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var96 = NilaiNya.value
                            If IsNumeric(Var96) Or Var96 = "" Or Var96 = Nothing Then
                                StatVar96 = "1"
                            End If
                        End If
                    End If
                    If i = 97 Then
                        StatVar97 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var97 = NilaiNya.value
                            If IsNumeric(Var97) Or Var97 = "" Or Var97 = Nothing Then
                                StatVar97 = "1"
                            End If
                        End If
                    End If

                    If i = 98 Then
                        StatVar98 = "0"
                        If Not IsDBNull(NilaiNya.value) Then

                            Var98 = NilaiNya.value
                            If IsNumeric(Var98) Or Var98 = "" Or Var98 = Nothing Then
                                StatVar98 = "1"
                            End If
                        End If
                    End If

                    If i = 99 Then
                        ' Column 99 fails by default and passes only for a numeric value; unlike
                        ' columns 96 to 98, it makes no separate allowance for an empty value.
                        StatVar99 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var99 = NilaiNya.value
                            If IsNumeric(Var99) Then
                                StatVar99 = "1"
                            End If
                        End If
                    End If

                    If i = 100 Then
                        ' Columns 100 and 101 fail by default and otherwise take the status
                        ' CekStatus gives for the cell's code in their master tables, so a DBNull
                        ' cell keeps "0".
                        StatVar100 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var100 = NilaiNya.value
                            mystrSQL = "select status_tanah_kd from mst_pontren_status_tanah where status_tanah_kd='" & Replace(Var100, "'", "''") & "'"
                            StatVar100 = CekStatus(mystrSQL, "status_tanah_kd")
                        End If
                    End If

                    If i = 101 Then
                        StatVar101 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var101 = NilaiNya.value
                            mystrSQL = "select kategori_ruang_kd from mst_pontren_kategori_ruang where kategori_ruang_kd='" & Replace(Var101, "'", "''") & "'"
                            StatVar101 = CekStatus(mystrSQL, "kategori_ruang_kd")
                        End If
                    End If

                    If i = 102 Then
                        ' Columns 102 to 131 repeat the column 99 rule, with "0" as the default,
                        ' so a DBNull cell fails as well.
                        StatVar102 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var102 = NilaiNya.value
                            If IsNumeric(Var102) Then
                                StatVar102 = "1"
                            End If
                        End If
                    End If

                    If i = 103 Then
                        StatVar103 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var103 = NilaiNya.value
                            If IsNumeric(Var103) Then
                                StatVar103 = "1"
                            End If
                        End If
                    End If

                    If i = 104 Then
                        StatVar104 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var104 = NilaiNya.value
                            If IsNumeric(Var104) Then
                                StatVar104 = "1"
                            End If
                        End If
                    End If

                    If i = 105 Then
                        StatVar105 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var105 = NilaiNya.value
                            If IsNumeric(Var105) Then
                                StatVar105 = "1"
                            End If
                        End If
                    End If

                    If i = 106 Then
                        StatVar106 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var106 = NilaiNya.value
                            If IsNumeric(Var106) Then
                                StatVar106 = "1"
                            End If
                        End If
                    End If

                    If i = 107 Then
                        StatVar107 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var107 = NilaiNya.value
                            If IsNumeric(Var107) Then
                                StatVar107 = "1"
                            End If
                        End If
                    End If

                    If i = 108 Then
                        StatVar108 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var108 = NilaiNya.value
                            If IsNumeric(Var108) Then
                                StatVar108 = "1"
                            End If
                        End If
                    End If

                    If i = 109 Then
                        StatVar109 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var109 = NilaiNya.value
                            If IsNumeric(Var109) Then
                                StatVar109 = "1"
                            End If
                        End If
                    End If

                    If i = 110 Then
                        StatVar110 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var110 = NilaiNya.value
                            If IsNumeric(Var110) Then
                                StatVar110 = "1"
                            End If
                        End If
                    End If

                    If i = 111 Then
                        StatVar111 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var111 = NilaiNya.value
                            If IsNumeric(Var111) Then
                                StatVar111 = "1"
                            End If
                        End If
                    End If

                    If i = 112 Then
                        StatVar112 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var112 = NilaiNya.value
                            If IsNumeric(Var112) Then
                                StatVar112 = "1"
                            End If
                        End If
                    End If

                    If i = 113 Then
                        StatVar113 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var113 = NilaiNya.value
                            If IsNumeric(Var113) Then
                                StatVar113 = "1"
                            End If
                        End If
                    End If

                    If i = 114 Then
                        StatVar114 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var114 = NilaiNya.value
                            If IsNumeric(Var114) Then
                                StatVar114 = "1"
                            End If
                        End If
                    End If

                    If i = 115 Then
                        StatVar115 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var115 = NilaiNya.value
                            If IsNumeric(Var115) Then
                                StatVar115 = "1"
                            End If
                        End If
                    End If

                    If i = 116 Then
                        StatVar116 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var116 = NilaiNya.value
                            If IsNumeric(Var116) Then
                                StatVar116 = "1"
                            End If
                        End If
                    End If

                    If i = 117 Then
                        StatVar117 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var117 = NilaiNya.value
                            If IsNumeric(Var117) Then
                                StatVar117 = "1"
                            End If
                        End If
                    End If

                    If i = 118 Then
                        StatVar118 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var118 = NilaiNya.value
                            If IsNumeric(Var118) Then
                                StatVar118 = "1"
                            End If
                        End If
                    End If

                    If i = 119 Then
                        StatVar119 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var119 = NilaiNya.value
                            If IsNumeric(Var119) Then
                                StatVar119 = "1"
                            End If
                        End If
                    End If

                    If i = 120 Then
                        StatVar120 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var120 = NilaiNya.value
                            If IsNumeric(Var120) Then
                                StatVar120 = "1"
                            End If
                        End If
                    End If

                    If i = 121 Then
                        StatVar121 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var121 = NilaiNya.value
                            If IsNumeric(Var121) Then
                                StatVar121 = "1"
                            End If
                        End If
                    End If

                    If i = 122 Then
                        StatVar122 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var122 = NilaiNya.value
                            If IsNumeric(Var122) Then
                                StatVar122 = "1"
                            End If
                        End If
                    End If

                    If i = 123 Then
                        StatVar123 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var123 = NilaiNya.value
                            If IsNumeric(Var123) Then
                                StatVar123 = "1"
                            End If
                        End If
                    End If

                    If i = 124 Then
                        StatVar124 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var124 = NilaiNya.value
                            If IsNumeric(Var124) Then
                                StatVar124 = "1"
                            End If
                        End If
                    End If

                    If i = 125 Then
                        StatVar125 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var125 = NilaiNya.value
                            If IsNumeric(Var125) Then
                                StatVar125 = "1"
                            End If
                        End If
                    End If

                    If i = 126 Then
                        StatVar126 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var126 = NilaiNya.value
                            If IsNumeric(Var126) Then
                                StatVar126 = "1"
                            End If
                        End If
                    End If

                    If i = 127 Then
                        StatVar127 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var127 = NilaiNya.value
                            If IsNumeric(Var127) Then
                                StatVar127 = "1"
                            End If
                        End If
                    End If

                    If i = 128 Then
                        StatVar128 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var128 = NilaiNya.value
                            If IsNumeric(Var128) Then
                                StatVar128 = "1"
                            End If
                        End If
                    End If

                    If i = 129 Then
                        StatVar129 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var129 = NilaiNya.value
                            If IsNumeric(Var129) Then
                                StatVar129 = "1"
                            End If
                        End If
                    End If

                    If i = 130 Then
                        StatVar130 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var130 = NilaiNya.value
                            If IsNumeric(Var130) Then
                                StatVar130 = "1"
                            End If
                        End If
                    End If

                    If i = 131 Then
                        StatVar131 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var131 = NilaiNya.value
                            If IsNumeric(Var131) Then
                                StatVar131 = "1"
                            End If
                        End If
                    End If

                    If i = 132 Then
                        ' Column 132 is the last column with a rule: a lookup in its master table,
                        ' with "0" as the default when the cell is DBNull.
                        StatVar132 = "0"
                        If Not IsDBNull(NilaiNya.value) Then
                            Var132 = NilaiNya.value
                            mystrSQL = "select sumber_kd from mst_pontren_sumber where sumber_kd='" & Replace(Var132, "'", "''") & "'"
                            StatVar132 = CekStatus(mystrSQL, "sumber_kd")
                        End If
                    End If
                Next

                ' This runs after all columns of the row have been read, so the lookups for a
                ' blank row have already been made. A row whose first seven values all equal ""
                ' marks the end of the data, and everything below it is ignored. Because VB
                ' compares Nothing and "" as equal for strings, values left as Nothing count as
                ' empty too.
                If Var1 = "" And Var2 = "" And Var3 = "" And Var4 = "" And Var5 = "" And Var6 = "" And Var7 = "" Then
                    ' The bar is pinned at 90 while the save steps run, matching the normal ending
                    ' after the loop.
                    ProgressBar1.Value = 90
                    ' Excel is closed before saving, so the save steps run without the workbook
                    ' open; the blank row itself is added to neither grid.
                    xlBook.Close()
                    xlApp.Quit()
                    releaseObject(xlApp)
                    releaseObject(xlBook)
                    releaseObject(xlSheet)
                    ' SimpanDetail runs even when no row passed; SimpanGagalvalidasi runs only
                    ' when DataGridView2 received at least one row.
                    SimpanDetail()
                    If DataGridView2.RowCount > 0 Then
                        SimpanGagalvalidasi()
                    End If

                    ' The totals are refreshed before the completion message; leaving through Exit
                    ' Sub also runs the Finally block, which calls refreshJumlah again.
                    refreshJumlah()
                    ProgressBar1.Value = 100
                    Label3.Text = "100 %"
                    MessageBox.Show("Data selesai di Upload.", "Informasi mengupload data PP Umum", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    ' Clearing the path means a second click without choosing a file stops at the
                    ' empty-path check instead of importing the same file again.
                    TextBox1.Text = ""
                    Exit Sub
                End If


                ' Nothing values are replaced with "" so every cell added to a grid receives text;
                ' for string fields this test is also true for values that are already "", which
                ' are simply reassigned.
                If Var1 = Nothing Then Var1 = ""
                If Var2 = Nothing Then Var2 = ""
                If Var3 = Nothing Then Var3 = ""
                If Var4 = Nothing Then Var4 = ""
                If Var5 = Nothing Then Var5 = ""
                If Var6 = Nothing Then Var6 = ""
                If Var7 = Nothing Then Var7 = ""
                If Var8 = Nothing Then Var8 = ""
                If Var9 = Nothing Then Var9 = ""
                If Var10 = Nothing Then Var10 = ""
                If Var11 = Nothing Then Var11 = ""
                If Var12 = Nothing Then Var12 = ""
                If Var13 = Nothing Then Var13 = ""
                If Var14 = Nothing Then Var14 = ""
                If Var15 = Nothing Then Var15 = ""
                If Var16 = Nothing Then Var16 = ""
                If Var17 = Nothing Then Var17 = ""
                If Var18 = Nothing Then Var18 = ""
                If Var19 = Nothing Then Var19 = ""
                If Var20 = Nothing Then Var20 = ""
                If Var21 = Nothing Then Var21 = ""
                If Var22 = Nothing Then Var22 = ""
                If Var23 = Nothing Then Var23 = ""
                If Var24 = Nothing Then Var24 = ""
                If Var25 = Nothing Then Var25 = ""
                If Var26 = Nothing Then Var26 = ""
                If Var27 = Nothing Then Var27 = ""
                If Var28 = Nothing Then Var28 = ""
                If Var29 = Nothing Then Var29 = ""
                If Var30 = Nothing Then Var30 = ""
                If Var31 = Nothing Then Var31 = ""
                If Var32 = Nothing Then Var32 = ""
                If Var33 = Nothing Then Var33 = ""
                If Var34 = Nothing Then Var34 = ""
                If Var35 = Nothing Then Var35 = ""
                If Var36 = Nothing Then Var36 = ""
                If Var37 = Nothing Then Var37 = ""
                If Var38 = Nothing Then Var38 = ""
                If Var39 = Nothing Then Var39 = ""
                If Var40 = Nothing Then Var40 = ""
                If Var41 = Nothing Then Var41 = ""
                If Var42 = Nothing Then Var42 = ""
                If Var43 = Nothing Then Var43 = ""
                If Var44 = Nothing Then Var44 = ""
                If Var45 = Nothing Then Var45 = ""
                If Var46 = Nothing Then Var46 = ""
                If Var47 = Nothing Then Var47 = ""
                If Var48 = Nothing Then Var48 = ""
                If Var49 = Nothing Then Var49 = ""
                If Var50 = Nothing Then Var50 = ""
                If Var51 = Nothing Then Var51 = ""
                If Var52 = Nothing Then Var52 = ""
                If Var53 = Nothing Then Var53 = ""
                If Var54 = Nothing Then Var54 = ""
                If Var55 = Nothing Then Var55 = ""
                If Var56 = Nothing Then Var56 = ""
                If Var57 = Nothing Then Var57 = ""
                If Var58 = Nothing Then Var58 = ""
                If Var59 = Nothing Then Var59 = ""
                If Var60 = Nothing Then Var60 = ""
                If Var61 = Nothing Then Var61 = ""
                If Var62 = Nothing Then Var62 = ""
                If Var63 = Nothing Then Var63 = ""
                If Var64 = Nothing Then Var64 = ""
                If Var65 = Nothing Then Var65 = ""
                If Var66 = Nothing Then Var66 = ""
                If Var67 = Nothing Then Var67 = ""
                ' Var68, Var74, Var80 and Var86 have already served as switches for their
                ' dependent columns, so converting them here cannot change any status computed
                ' above.
                If Var68 = Nothing Then Var68 = ""
                If Var69 = Nothing Then Var69 = ""
                If Var70 = Nothing Then Var70 = ""
                If Var71 = Nothing Then Var71 = ""
                If Var72 = Nothing Then Var72 = ""
                If Var73 = Nothing Then Var73 = ""
                If Var74 = Nothing Then Var74 = ""
                If Var75 = Nothing Then Var75 = ""
                If Var76 = Nothing Then Var76 = ""
                If Var77 = Nothing Then Var77 = ""
                If Var78 = Nothing Then Var78 = ""
                If Var79 = Nothing Then Var79 = ""
                If Var80 = Nothing Then Var80 = ""
                If Var81 = Nothing Then Var81 = ""
                If Var82 = Nothing Then Var82 = ""
                If Var83 = Nothing Then Var83 = ""
                If Var84 = Nothing Then Var84 = ""
                If Var85 = Nothing Then Var85 = ""
                If Var86 = Nothing Then Var86 = ""
                If Var87 = Nothing Then Var87 = ""
                If Var88 = Nothing Then Var88 = ""
                If Var89 = Nothing Then Var89 = ""
                If Var90 = Nothing Then Var90 = ""
                If Var91 = Nothing Then Var91 = ""
                If Var92 = Nothing Then Var92 = ""
                If Var93 = Nothing Then Var93 = ""
                If Var94 = Nothing Then Var94 = ""
                If Var95 = Nothing Then Var95 = ""
                If Var96 = Nothing Then Var96 = ""
                If Var97 = Nothing Then Var97 = ""
                If Var98 = Nothing Then Var98 = ""
                If Var99 = Nothing Then Var99 = ""
                If Var100 = Nothing Then Var100 = ""
                If Var101 = Nothing Then Var101 = ""
                If Var102 = Nothing Then Var102 = ""
                If Var103 = Nothing Then Var103 = ""
                If Var104 = Nothing Then Var104 = ""
                If Var105 = Nothing Then Var105 = ""
                If Var106 = Nothing Then Var106 = ""
                If Var107 = Nothing Then Var107 = ""
                If Var108 = Nothing Then Var108 = ""
                If Var109 = Nothing Then Var109 = ""
                If Var110 = Nothing Then Var110 = ""
                If Var111 = Nothing Then Var111 = ""
                If Var112 = Nothing Then Var112 = ""
                If Var113 = Nothing Then Var113 = ""
                If Var114 = Nothing Then Var114 = ""
                If Var115 = Nothing Then Var115 = ""
                If Var116 = Nothing Then Var116 = ""
                If Var117 = Nothing Then Var117 = ""
                If Var118 = Nothing Then Var118 = ""
                If Var119 = Nothing Then Var119 = ""
                If Var120 = Nothing Then Var120 = ""
                If Var121 = Nothing Then Var121 = ""
                If Var122 = Nothing Then Var122 = ""
                If Var123 = Nothing Then Var123 = ""
                If Var124 = Nothing Then Var124 = ""
                If Var125 = Nothing Then Var125 = ""
                If Var126 = Nothing Then Var126 = ""
                If Var127 = Nothing Then Var127 = ""
                If Var128 = Nothing Then Var128 = ""
                If Var129 = Nothing Then Var129 = ""
                If Var130 = Nothing Then Var130 = ""
                If Var131 = Nothing Then Var131 = ""
                If Var132 = Nothing Then Var132 = ""


                ' A row fails when any status is exactly "0"; a status of "1", "" or any other
                ' value counts as passing. Or evaluates every comparison, and the branch is
                ' decided only after all 132 have been tested.
                If StatVar1 = "0" Or StatVar2 = "0" Or StatVar3 = "0" Or StatVar4 = "0" Or StatVar5 = "0" Or StatVar6 = "0" Or StatVar7 = "0" Or _
                StatVar8 = "0" Or StatVar9 = "0" Or StatVar10 = "0" Or StatVar11 = "0" Or StatVar12 = "0" Or StatVar13 = "0" Or StatVar14 = "0" Or _
                StatVar15 = "0" Or StatVar16 = "0" Or StatVar17 = "0" Or StatVar18 = "0" Or StatVar19 = "0" Or StatVar20 = "0" Or StatVar21 = "0" Or _
                StatVar22 = "0" Or StatVar23 = "0" Or StatVar24 = "0" Or StatVar25 = "0" Or StatVar26 = "0" Or StatVar27 = "0" Or StatVar28 = "0" Or _
                StatVar29 = "0" Or StatVar30 = "0" Or StatVar31 = "0" Or StatVar32 = "0" Or StatVar33 = "0" Or StatVar34 = "0" Or StatVar35 = "0" Or _
                StatVar36 = "0" Or StatVar37 = "0" Or StatVar38 = "0" Or StatVar39 = "0" Or StatVar40 = "0" Or StatVar41 = "0" Or StatVar42 = "0" Or _
                StatVar43 = "0" Or StatVar44 = "0" Or StatVar45 = "0" Or StatVar46 = "0" Or StatVar47 = "0" Or StatVar48 = "0" Or StatVar49 = "0" Or _
                StatVar50 = "0" Or StatVar51 = "0" Or StatVar52 = "0" Or StatVar53 = "0" Or StatVar54 = "0" Or StatVar55 = "0" Or StatVar56 = "0" Or _
                StatVar57 = "0" Or StatVar58 = "0" Or StatVar59 = "0" Or StatVar60 = "0" Or StatVar61 = "0" Or StatVar62 = "0" Or _
                StatVar63 = "0" Or StatVar64 = "0" Or StatVar65 = "0" Or StatVar66 = "0" Or StatVar67 = "0" Or StatVar68 = "0" Or StatVar69 = "0" Or _
                StatVar70 = "0" Or StatVar71 = "0" Or StatVar72 = "0" Or StatVar73 = "0" Or StatVar74 = "0" Or StatVar75 = "0" Or StatVar76 = "0" Or _
                StatVar77 = "0" Or StatVar78 = "0" Or StatVar79 = "0" Or StatVar80 = "0" Or StatVar81 = "0" Or StatVar82 = "0" Or StatVar83 = "0" Or _
                StatVar84 = "0" Or StatVar85 = "0" Or StatVar86 = "0" Or StatVar87 = "0" Or StatVar88 = "0" Or StatVar89 = "0" Or StatVar90 = "0" Or _
                StatVar91 = "0" Or StatVar92 = "0" Or StatVar93 = "0" Or StatVar94 = "0" Or StatVar95 = "0" Or StatVar96 = "0" Or StatVar97 = "0" Or _
                StatVar98 = "0" Or StatVar99 = "0" Or StatVar100 = "0" Or StatVar101 = "0" Or StatVar102 = "0" Or StatVar103 = "0" Or StatVar104 = "0" Or _
                StatVar105 = "0" Or StatVar106 = "0" Or StatVar107 = "0" Or StatVar108 = "0" Or StatVar109 = "0" Or StatVar110 = "0" Or StatVar111 = "0" Or _
                StatVar112 = "0" Or StatVar113 = "0" Or StatVar114 = "0" Or StatVar115 = "0" Or StatVar116 = "0" Or StatVar117 = "0" Or StatVar118 = "0" Or _
                StatVar119 = "0" Or StatVar120 = "0" Or StatVar121 = "0" Or StatVar122 = "0" Or StatVar123 = "0" Or StatVar124 = "0" Or StatVar125 = "0" Or _
                StatVar126 = "0" Or StatVar127 = "0" Or StatVar128 = "0" Or StatVar129 = "0" Or StatVar130 = "0" Or StatVar131 = "0" Or StatVar132 = "0" Then


                    ' The values are added in sheet column order, so grid column k-1 holds sheet
                    ' column k; the coloring below addresses up to column index 131, so the grid
                    ' needs at least 132 columns.
                    DataGridView2.Rows.Add(Var1, Var2, Var3, Var4, Var5, Var6, Var7, Var8, Var9, Var10, Var11, Var12, Var13, Var14, Var15, Var16, Var17, Var18, Var19, Var20, Var21, Var22, Var23, Var24, Var25, Var26, Var27, Var28, Var29, Var30, Var31, Var32, Var33, Var34, Var35, Var36, Var37, Var38, Var39, Var40, Var41, Var42, Var43, Var44, Var45, Var46, Var47, Var48, Var49, Var50, Var51, Var52, Var53, Var54, Var55, Var56, Var57, Var58, Var59, Var60, Var61, Var62, Var63, Var64, Var65, Var66, Var67, Var68, Var69, Var70, Var71, Var72, Var73, Var74, Var75, Var76, Var77, Var78, Var79, Var80, Var81, Var82, Var83, Var84, Var85, Var86, Var87, Var88, Var89, Var90, Var91, Var92, Var93, Var94, Var95, Var96, Var97, Var98, Var99, Var100, Var101, Var102, Var103, Var104, Var105, Var106, Var107, Var108, Var109, Var110, Var111, Var112, Var113, Var114, Var115, Var116, Var117, Var118, Var119, Var120, Var121, Var122, Var123, Var124, Var125, Var126, Var127, Var128, Var129, Var130, Var131, Var132)

                    ' Each failing status paints its own cell red, using the zero-based column
                    ' index (StatVar1 to column 0, StatVar132 to column 131) and Point as the row
                    ' index of the row just added.
                    If StatVar1 = "0" Then DataGridView2.Item(0, Point).Style.BackColor = Color.Red
                    If StatVar2 = "0" Then DataGridView2.Item(1, Point).Style.BackColor = Color.Red
                    If StatVar3 = "0" Then DataGridView2.Item(2, Point).Style.BackColor = Color.Red
                    If StatVar4 = "0" Then DataGridView2.Item(3, Point).Style.BackColor = Color.Red
                    If StatVar5 = "0" Then DataGridView2.Item(4, Point).Style.BackColor = Color.Red
                    If StatVar6 = "0" Then DataGridView2.Item(5, Point).Style.BackColor = Color.Red
                    If StatVar7 = "0" Then DataGridView2.Item(6, Point).Style.BackColor = Color.Red
                    If StatVar8 = "0" Then DataGridView2.Item(7, Point).Style.BackColor = Color.Red
                    If StatVar9 = "0" Then DataGridView2.Item(8, Point).Style.BackColor = Color.Red
                    If StatVar10 = "0" Then DataGridView2.Item(9, Point).Style.BackColor = Color.Red
                    If StatVar11 = "0" Then DataGridView2.Item(10, Point).Style.BackColor = Color.Red
                    If StatVar12 = "0" Then DataGridView2.Item(11, Point).Style.BackColor = Color.Red
                    If StatVar13 = "0" Then DataGridView2.Item(12, Point).Style.BackColor = Color.Red
                    If StatVar14 = "0" Then DataGridView2.Item(13, Point).Style.BackColor = Color.Red
                    If StatVar15 = "0" Then DataGridView2.Item(14, Point).Style.BackColor = Color.Red
                    If StatVar16 = "0" Then DataGridView2.Item(15, Point).Style.BackColor = Color.Red
                    If StatVar17 = "0" Then DataGridView2.Item(16, Point).Style.BackColor = Color.Red
                    If StatVar18 = "0" Then DataGridView2.Item(17, Point).Style.BackColor = Color.Red
                    If StatVar19 = "0" Then DataGridView2.Item(18, Point).Style.BackColor = Color.Red
                    If StatVar20 = "0" Then DataGridView2.Item(19, Point).Style.BackColor = Color.Red
                    If StatVar21 = "0" Then DataGridView2.Item(20, Point).Style.BackColor = Color.Red
                    If StatVar22 = "0" Then DataGridView2.Item(21, Point).Style.BackColor = Color.Red
                    If StatVar23 = "0" Then DataGridView2.Item(22, Point).Style.BackColor = Color.Red
                    If StatVar24 = "0" Then DataGridView2.Item(23, Point).Style.BackColor = Color.Red
                    If StatVar25 = "0" Then DataGridView2.Item(24, Point).Style.BackColor = Color.Red
                    If StatVar26 = "0" Then DataGridView2.Item(25, Point).Style.BackColor = Color.Red
                    If StatVar27 = "0" Then DataGridView2.Item(26, Point).Style.BackColor = Color.Red
                    If StatVar28 = "0" Then DataGridView2.Item(27, Point).Style.BackColor = Color.Red
                    If StatVar29 = "0" Then DataGridView2.Item(28, Point).Style.BackColor = Color.Red
                    If StatVar30 = "0" Then DataGridView2.Item(29, Point).Style.BackColor = Color.Red
                    If StatVar31 = "0" Then DataGridView2.Item(30, Point).Style.BackColor = Color.Red
                    If StatVar32 = "0" Then DataGridView2.Item(31, Point).Style.BackColor = Color.Red
                    If StatVar33 = "0" Then DataGridView2.Item(32, Point).Style.BackColor = Color.Red
                    If StatVar34 = "0" Then DataGridView2.Item(33, Point).Style.BackColor = Color.Red
                    If StatVar35 = "0" Then DataGridView2.Item(34, Point).Style.BackColor = Color.Red
                    If StatVar36 = "0" Then DataGridView2.Item(35, Point).Style.BackColor = Color.Red
                    If StatVar37 = "0" Then DataGridView2.Item(36, Point).Style.BackColor = Color.Red
                    If StatVar38 = "0" Then DataGridView2.Item(37, Point).Style.BackColor = Color.Red
                    If StatVar39 = "0" Then DataGridView2.Item(38, Point).Style.BackColor = Color.Red
                    If StatVar40 = "0" Then DataGridView2.Item(39, Point).Style.BackColor = Color.Red
                    If StatVar41 = "0" Then DataGridView2.Item(40, Point).Style.BackColor = Color.Red
                    If StatVar42 = "0" Then DataGridView2.Item(41, Point).Style.BackColor = Color.Red
                    If StatVar43 = "0" Then DataGridView2.Item(42, Point).Style.BackColor = Color.Red
                    If StatVar44 = "0" Then DataGridView2.Item(43, Point).Style.BackColor = Color.Red
                    If StatVar45 = "0" Then DataGridView2.Item(44, Point).Style.BackColor = Color.Red
                    If StatVar46 = "0" Then DataGridView2.Item(45, Point).Style.BackColor = Color.Red
                    If StatVar47 = "0" Then DataGridView2.Item(46, Point).Style.BackColor = Color.Red
                    If StatVar48 = "0" Then DataGridView2.Item(47, Point).Style.BackColor = Color.Red
                    If StatVar49 = "0" Then DataGridView2.Item(48, Point).Style.BackColor = Color.Red
                    If StatVar50 = "0" Then DataGridView2.Item(49, Point).Style.BackColor = Color.Red
                    If StatVar51 = "0" Then DataGridView2.Item(50, Point).Style.BackColor = Color.Red
                    If StatVar52 = "0" Then DataGridView2.Item(51, Point).Style.BackColor = Color.Red
                    If StatVar53 = "0" Then DataGridView2.Item(52, Point).Style.BackColor = Color.Red
                    If StatVar54 = "0" Then DataGridView2.Item(53, Point).Style.BackColor = Color.Red
                    If StatVar55 = "0" Then DataGridView2.Item(54, Point).Style.BackColor = Color.Red
                    If StatVar56 = "0" Then DataGridView2.Item(55, Point).Style.BackColor = Color.Red
                    If StatVar57 = "0" Then DataGridView2.Item(56, Point).Style.BackColor = Color.Red
                    If StatVar58 = "0" Then DataGridView2.Item(57, Point).Style.BackColor = Color.Red
                    If StatVar59 = "0" Then DataGridView2.Item(58, Point).Style.BackColor = Color.Red
                    If StatVar60 = "0" Then DataGridView2.Item(59, Point).Style.BackColor = Color.Red
                    If StatVar61 = "0" Then DataGridView2.Item(60, Point).Style.BackColor = Color.Red
                    If StatVar62 = "0" Then DataGridView2.Item(61, Point).Style.BackColor = Color.Red
                    If StatVar63 = "0" Then DataGridView2.Item(62, Point).Style.BackColor = Color.Red
                    If StatVar64 = "0" Then DataGridView2.Item(63, Point).Style.BackColor = Color.Red
                    If StatVar65 = "0" Then DataGridView2.Item(64, Point).Style.BackColor = Color.Red
                    If StatVar66 = "0" Then DataGridView2.Item(65, Point).Style.BackColor = Color.Red
                    If StatVar67 = "0" Then DataGridView2.Item(66, Point).Style.BackColor = Color.Red
                    If StatVar68 = "0" Then DataGridView2.Item(67, Point).Style.BackColor = Color.Red
                    If StatVar69 = "0" Then DataGridView2.Item(68, Point).Style.BackColor = Color.Red
                    If StatVar70 = "0" Then DataGridView2.Item(69, Point).Style.BackColor = Color.Red
                    If StatVar71 = "0" Then DataGridView2.Item(70, Point).Style.BackColor = Color.Red
                    If StatVar72 = "0" Then DataGridView2.Item(71, Point).Style.BackColor = Color.Red
                    If StatVar73 = "0" Then DataGridView2.Item(72, Point).Style.BackColor = Color.Red
                    If StatVar74 = "0" Then DataGridView2.Item(73, Point).Style.BackColor = Color.Red
                    If StatVar75 = "0" Then DataGridView2.Item(74, Point).Style.BackColor = Color.Red
                    If StatVar76 = "0" Then DataGridView2.Item(75, Point).Style.BackColor = Color.Red
                    If StatVar77 = "0" Then DataGridView2.Item(76, Point).Style.BackColor = Color.Red
                    If StatVar78 = "0" Then DataGridView2.Item(77, Point).Style.BackColor = Color.Red
                    If StatVar79 = "0" Then DataGridView2.Item(78, Point).Style.BackColor = Color.Red
                    If StatVar80 = "0" Then DataGridView2.Item(79, Point).Style.BackColor = Color.Red
                    If StatVar81 = "0" Then DataGridView2.Item(80, Point).Style.BackColor = Color.Red
                    If StatVar82 = "0" Then DataGridView2.Item(81, Point).Style.BackColor = Color.Red
                    If StatVar83 = "0" Then DataGridView2.Item(82, Point).Style.BackColor = Color.Red
                    If StatVar84 = "0" Then DataGridView2.Item(83, Point).Style.BackColor = Color.Red
                    If StatVar85 = "0" Then DataGridView2.Item(84, Point).Style.BackColor = Color.Red
                    If StatVar86 = "0" Then DataGridView2.Item(85, Point).Style.BackColor = Color.Red
                    If StatVar87 = "0" Then DataGridView2.Item(86, Point).Style.BackColor = Color.Red
                    If StatVar88 = "0" Then DataGridView2.Item(87, Point).Style.BackColor = Color.Red
                    If StatVar89 = "0" Then DataGridView2.Item(88, Point).Style.BackColor = Color.Red
                    If StatVar90 = "0" Then DataGridView2.Item(89, Point).Style.BackColor = Color.Red
                    If StatVar91 = "0" Then DataGridView2.Item(90, Point).Style.BackColor = Color.Red
                    If StatVar92 = "0" Then DataGridView2.Item(91, Point).Style.BackColor = Color.Red
                    If StatVar93 = "0" Then DataGridView2.Item(92, Point).Style.BackColor = Color.Red
                    If StatVar94 = "0" Then DataGridView2.Item(93, Point).Style.BackColor = Color.Red
                    If StatVar95 = "0" Then DataGridView2.Item(94, Point).Style.BackColor = Color.Red
                    If StatVar96 = "0" Then DataGridView2.Item(95, Point).Style.BackColor = Color.Red
                    If StatVar97 = "0" Then DataGridView2.Item(96, Point).Style.BackColor = Color.Red
                    If StatVar98 = "0" Then DataGridView2.Item(97, Point).Style.BackColor = Color.Red
                    If StatVar99 = "0" Then DataGridView2.Item(98, Point).Style.BackColor = Color.Red
                    If StatVar100 = "0" Then DataGridView2.Item(99, Point).Style.BackColor = Color.Red
                    If StatVar101 = "0" Then DataGridView2.Item(100, Point).Style.BackColor = Color.Red
                    If StatVar102 = "0" Then DataGridView2.Item(101, Point).Style.BackColor = Color.Red
                    If StatVar103 = "0" Then DataGridView2.Item(102, Point).Style.BackColor = Color.Red
                    If StatVar104 = "0" Then DataGridView2.Item(103, Point).Style.BackColor = Color.Red
                    If StatVar105 = "0" Then DataGridView2.Item(104, Point).Style.BackColor = Color.Red
                    If StatVar106 = "0" Then DataGridView2.Item(105, Point).Style.BackColor = Color.Red
                    If StatVar107 = "0" Then DataGridView2.Item(106, Point).Style.BackColor = Color.Red
                    If StatVar108 = "0" Then DataGridView2.Item(107, Point).Style.BackColor = Color.Red
                    If StatVar109 = "0" Then DataGridView2.Item(108, Point).Style.BackColor = Color.Red
                    If StatVar110 = "0" Then DataGridView2.Item(109, Point).Style.BackColor = Color.Red
                    If StatVar111 = "0" Then DataGridView2.Item(110, Point).Style.BackColor = Color.Red
                    If StatVar112 = "0" Then DataGridView2.Item(111, Point).Style.BackColor = Color.Red
                    If StatVar113 = "0" Then DataGridView2.Item(112, Point).Style.BackColor = Color.Red
                    If StatVar114 = "0" Then DataGridView2.Item(113, Point).Style.BackColor = Color.Red
                    If StatVar115 = "0" Then DataGridView2.Item(114, Point).Style.BackColor = Color.Red
                    If StatVar116 = "0" Then DataGridView2.Item(115, Point).Style.BackColor = Color.Red
                    If StatVar117 = "0" Then DataGridView2.Item(116, Point).Style.BackColor = Color.Red
                    If StatVar118 = "0" Then DataGridView2.Item(117, Point).Style.BackColor = Color.Red
                    If StatVar119 = "0" Then DataGridView2.Item(118, Point).Style.BackColor = Color.Red
                    If StatVar120 = "0" Then DataGridView2.Item(119, Point).Style.BackColor = Color.Red
                    If StatVar121 = "0" Then DataGridView2.Item(120, Point).Style.BackColor = Color.Red
                    If StatVar122 = "0" Then DataGridView2.Item(121, Point).Style.BackColor = Color.Red
                    If StatVar123 = "0" Then DataGridView2.Item(122, Point).Style.BackColor = Color.Red
                    If StatVar124 = "0" Then DataGridView2.Item(123, Point).Style.BackColor = Color.Red
                    If StatVar125 = "0" Then DataGridView2.Item(124, Point).Style.BackColor = Color.Red
                    If StatVar126 = "0" Then DataGridView2.Item(125, Point).Style.BackColor = Color.Red
                    If StatVar127 = "0" Then DataGridView2.Item(126, Point).Style.BackColor = Color.Red
                    If StatVar128 = "0" Then DataGridView2.Item(127, Point).Style.BackColor = Color.Red
                    If StatVar129 = "0" Then DataGridView2.Item(128, Point).Style.BackColor = Color.Red
                    If StatVar130 = "0" Then DataGridView2.Item(129, Point).Style.BackColor = Color.Red
                    If StatVar131 = "0" Then DataGridView2.Item(130, Point).Style.BackColor = Color.Red
                    If StatVar132 = "0" Then DataGridView2.Item(131, Point).Style.BackColor = Color.Red

                    ' Advancing Point after the coloring keeps it equal to the number of failed
                    ' rows so far, which is also the index the next failed row will receive.
                    Point = Point + 1
                Else
                    ' A row with no failing status goes to DataGridView1 with the same 132 values
                    ' in the same order.
                    DataGridView1.Rows.Add(Var1, Var2, Var3, Var4, Var5, Var6, Var7, Var8, Var9, Var10, Var11, Var12, Var13, Var14, Var15, Var16, Var17, Var18, Var19, Var20, Var21, Var22, Var23, Var24, Var25, Var26, Var27, Var28, Var29, Var30, Var31, Var32, Var33, Var34, Var35, Var36, Var37, Var38, Var39, Var40, Var41, Var42, Var43, Var44, Var45, Var46, Var47, Var48, Var49, Var50, Var51, Var52, Var53, Var54, Var55, Var56, Var57, Var58, Var59, Var60, Var61, Var62, Var63, Var64, Var65, Var66, Var67, Var68, Var69, Var70, Var71, Var72, Var73, Var74, Var75, Var76, Var77, Var78, Var79, Var80, Var81, Var82, Var83, Var84, Var85, Var86, Var87, Var88, Var89, Var90, Var91, Var92, Var93, Var94, Var95, Var96, Var97, Var98, Var99, Var100, Var101, Var102, Var103, Var104, Var105, Var106, Var107, Var108, Var109, Var110, Var111, Var112, Var113, Var114, Var115, Var116, Var117, Var118, Var119, Var120, Var121, Var122, Var123, Var124, Var125, Var126, Var127, Var128, Var129, Var130, Var131, Var132)
                End If
                ' While the bar is at exactly 90 it is left there; otherwise the progress is the
                ' share of data rows read, using integer division. With barisTerakhir = 107 and
                ' row 57 this gives (57 - 7) * 100 \ 100 = 50, and with barisTerakhir = 8 the
                ' single row gives 100. Inside the loop the divisor is at least 1.
                If ProgressBar1.Value = 90 Then
                    ProgressBar1.Value = 90
                Else : ProgressBar1.Value = (mulaiBaris - 7) * 100 \ (barisTerakhir - 7)
                End If
                ' Label3 shows the same integer percentage as the bar, for example "50 %",
                ' replacing the "0.00%" format set at the start.
                Label3.Text = ProgressBar1.Value & " %"
            Next

            ' Reached only when the used range ends without a blank terminator row; the closing
            ' steps mirror the early-stop branch.
            ProgressBar1.Value = 90
            xlBook.Close()
            xlApp.Quit()
            releaseObject(xlApp)
            releaseObject(xlBook)
            releaseObject(xlSheet)
            ' Clearing both references is what makes the Finally block skip its own Close and Quit
            ' on this path, since it tests them against Nothing.
            xlBook = Nothing : xlApp = Nothing
            ' Saving happens after Excel is closed; as in the early-stop branch,
            ' SimpanGagalvalidasi is skipped when every row passed.
            SimpanDetail()
            If DataGridView2.RowCount > 0 Then
                SimpanGagalvalidasi()
            End If
            ' Unlike the early-stop branch, Label3 is not set to "100 %" here; it keeps the last
            ' percentage computed in the loop.
            ProgressBar1.Value = 100
            TextBox1.Text = ""
            MessageBox.Show("Data selesai di Upload.", "Informasi mengupload data PP Umum", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' An exception from Excel, a lookup or a value conversion ends the whole import here.
            ' Rows already added to the two grids stay where they are, and if the exception comes
            ' before the save calls, nothing is saved.
            MessageBox.Show("Kesalahan : " & ex.Message, "Kesalahan mengupload data PP Umum", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' A wrong sheet or an error while reading leaves the workbook open: close it and quit Excel.
            If xlBook IsNot Nothing Then xlBook.Close() : releaseObject(xlBook)
            ' Quit is called only when xlApp is not Nothing, so a failure before Excel was started
            ' does not try to quit it.
            If xlApp IsNot Nothing Then xlApp.Quit() : releaseObject(xlApp)
            ' refreshJumlah also runs here after the empty-path and missing-sheet exits and after
            ' an exception caught above, so the totals are refreshed on those paths as well.
            refreshJumlah()
        End Try
    End Sub
End Class
