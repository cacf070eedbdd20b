Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class frmPontrenUmum

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView

#Region "DECLARATION"
    ''' <summary>One value and one flag ("1" valid, "0" failed) per survey column, 132 of them.</summary>
    Dim Var1, Var2, Var3, Var4, Var5, Var6, Var7, Var8, Var9, Var10 As String
    Dim Var11, Var12, Var13, Var14, Var15, Var16, Var17, Var18, Var19, Var20 As String
    Dim Var21, Var22, Var23, Var24, Var25, Var26, Var27, Var28, Var29, Var30 As String
    Dim Var31, Var32, Var33, Var34, Var35, Var36, Var37, Var38, Var39, Var40 As String
    Dim Var41, Var42, Var43, Var44, Var45, Var46, Var47, Var48, Var49, Var50 As String
    Dim Var51, Var52, Var53, Var54, Var55, Var56, Var57, Var58, Var59, Var60 As String
    Dim Var61, Var62, Var63, Var64, Var65, Var66, Var67, Var68, Var69, Var70 As String
    Dim Var71, Var72, Var73, Var74, Var75, Var76, Var77, Var78, Var79, Var80 As String
    Dim Var81, Var82, Var83, Var84, Var85, Var86, Var87, Var88, Var89, Var90 As String
    Dim Var91, Var92, Var93, Var94, Var95, Var96, Var97, Var98, Var99, Var100 As String
    Dim Var101, Var102, Var103, Var104, Var105, Var106, Var107, Var108, Var109, Var110 As String
    Dim Var111, Var112, Var113, Var114, Var115, Var116, Var117, Var118, Var119, Var120 As String
    Dim Var121, Var122, Var123, Var124, Var125, Var126, Var127, Var128, Var129, Var130 As String
    Dim Var131, Var132 As String
    Dim StatVar1, StatVar2, StatVar3, StatVar4, StatVar5, StatVar6, StatVar7, StatVar8, StatVar9, StatVar10 As String
    Dim StatVar11, StatVar12, StatVar13, StatVar14, StatVar15, StatVar16, StatVar17, StatVar18, StatVar19, StatVar20 As String
    Dim StatVar21, StatVar22, StatVar23, StatVar24, StatVar25, StatVar26, StatVar27, StatVar28, StatVar29, StatVar30 As String
    Dim StatVar31, StatVar32, StatVar33, StatVar34, StatVar35, StatVar36, StatVar37, StatVar38, StatVar39, StatVar40 As String
    Dim StatVar41, StatVar42, StatVar43, StatVar44, StatVar45, StatVar46, StatVar47, StatVar48, StatVar49, StatVar50 As String
    Dim StatVar51, StatVar52, StatVar53, StatVar54, StatVar55, StatVar56, StatVar57, StatVar58, StatVar59, StatVar60 As String
    Dim StatVar61, StatVar62, StatVar63, StatVar64, StatVar65, StatVar66, StatVar67, StatVar68, StatVar69, StatVar70 As String
    Dim StatVar71, StatVar72, StatVar73, StatVar74, StatVar75, StatVar76, StatVar77, StatVar78, StatVar79, StatVar80 As String
    Dim StatVar81, StatVar82, StatVar83, StatVar84, StatVar85, StatVar86, StatVar87, StatVar88, StatVar89, StatVar90 As String
    Dim StatVar91, StatVar92, StatVar93, StatVar94, StatVar95, StatVar96, StatVar97, StatVar98, StatVar99, StatVar100 As String
    Dim StatVar101, StatVar102, StatVar103, StatVar104, StatVar105, StatVar106, StatVar107, StatVar108, StatVar109, StatVar110 As String
    Dim StatVar111, StatVar112, StatVar113, StatVar114, StatVar115, StatVar116, StatVar117, StatVar118, StatVar119, StatVar120 As String
    Dim StatVar121, StatVar122, StatVar123, StatVar124, StatVar125, StatVar126, StatVar127, StatVar128, StatVar129, StatVar130 As String
    Dim StatVar131, StatVar132 As String
    Dim mystrSQL As String
    Dim hashClass As New myLogin.MD5Class
#End Region

    ''' <summary>
    ''' Runs the delete, which asks for confirmation first, and then clears both grids, reloads and
    ''' recounts. The clear and reload happen even when the user cancels or the delete fails, so the
    ''' grid always ends up showing what is stored for the current province, district, year and
    ''' semester.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Call PPUmumHapus()
        ' Emptied before reloading, otherwise the reloaded rows would be appended after the old
        ' ones.
        DataGridView1.Rows.Clear()
        DataGridView1.Refresh()
        DataGridView2.Rows.Clear()
        DataGridView2.Refresh()
        Call PPUmumLoad()
        ' Totals run last so they count the reloaded records.
        Call refreshJumlah()
    End Sub
    ''' <summary>
    ''' Writes the rows of DataGridView2 to a new workbook from row 8, where the import starts
    ''' reading, with the failed cells red, saves it in the validasi-Error folder, shows the folder
    ''' and puts the path in Label5.
    ''' </summary>
    Private Sub SimpanGagalvalidasi()
        ' Declared outside the Try so the Finally block can still close the workbook and quit
        ' Excel when a step in the middle throws.
        Dim excelApp As Excel.Application = Nothing
        Dim excelWb As Excel.Workbook = Nothing
        Try
            ' The name is built from the startup folder, the validasi-Error subfolder, myID and
            ' today's date as ddMMyyyy, for example "... 14032024.xls". The folder is not created
            ' here, so it must already exist or SaveAs fails and the error message is shown.
            Dim file_baru As String = Application.StartupPath & "\validasi-Error\Validasi PP Umum (error) " & _
                    myID & " -- " & Now.ToString("ddMMyyyy") & ".xls"
            excelApp = New Excel.Application
            excelWb = excelApp.Workbooks.Add(System.Reflection.Missing.Value)
            Dim excelWs As Excel.Worksheet = excelWb.Sheets("Sheet1")

            ' A leading apostrophe makes Excel store the value as literal text. Row 1 holds the
            ' title, row 2 the headers, and rows 3 to 7 are left empty.
            excelWs.Cells(1, 1).value = "'Format Pendataan Pondok Pesantren Umum (Baca Petunjuk Pengisian Data pada Sheet 'PETUNJUK'dengan seksama !!)"
            For kolom As Integer = 0 To DataGridView2.ColumnCount - 1
                ' Excel cells are 1-based, so grid column 0 goes to sheet column 1.
                excelWs.Cells(2, kolom + 1).value = "'" & DataGridView2.Columns(kolom).HeaderText
            Next
            ' Grid row 0 lands on sheet row 8, row 1 on row 9, and so on, matching where the
            ' import starts reading.
            For baris As Integer = 0 To DataGridView2.RowCount - 1
                For kolom As Integer = 0 To DataGridView2.ColumnCount - 1
                    If DataGridView2.Item(kolom, baris).Value Is Nothing Then
                        excelWs.Cells(baris + 8, kolom + 1).value = ""
                    Else
                        ' The apostrophe keeps values such as codes with leading zeros as text, so
                        ' "007" is not turned into 7.
                        excelWs.Cells(baris + 8, kolom + 1).value = "'" & DataGridView2.Item(kolom, baris).Value
                    End If
                    ' Only cells whose back colour is exactly Color.Red are marked. ColorIndex 3
                    ' is red in Excel's default palette, so failed cells stay red in the file.
                    If DataGridView2.Item(kolom, baris).Style.BackColor = Color.Red Then
                        excelWs.Cells(baris + 8, kolom + 1).Interior.ColorIndex = 3
                    End If
                Next
            Next

            ' The sheet is renamed before saving, so the saved workbook has a Pontren sheet
            ' instead of Sheet1.
            excelWs.Name = "Pontren"
            excelWs.SaveAs(file_baru)
            excelWb.Close()
            excelApp.Quit()
            releaseObject(excelApp)
            releaseObject(excelWb)
            releaseObject(excelWs)
            ' Clearing both variables stops the Finally block from closing and releasing them a
            ' second time after a successful save.
            excelWb = Nothing : excelApp = Nothing
            ' The path is wrapped in quotes because the startup folder may contain spaces.
            Process.Start("Explorer.exe", """" & Application.StartupPath & "\validasi-Error" & """")
            ' Label5 is only updated after the save succeeds. On an error it keeps its old text.
            Label5.Text = "Data gagal validasi disimpan di " & file_baru
        Catch ex As Exception
            MessageBox.Show("Kesalahan : " & ex.Message, "Kesalahan dalam menyimpan data gagal validasi PP Umum", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' These lines do real work only when an error happened before the variables were
            ' cleared. Then they close the workbook and quit Excel, so no Excel process is left
            ' running.
            If excelWb IsNot Nothing Then excelWb.Close() : releaseObject(excelWb)
            If excelApp IsNot Nothing Then excelApp.Quit() : releaseObject(excelApp)
        End Try
    End Sub
End Class
