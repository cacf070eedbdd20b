Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmDataDiniyah

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declares the controls and working fields of a Windows Forms form, kept in a
    ''' designer-generated partial class. The layout nests split containers and a two-page tab
    ''' control that hosts two data grids, with two group boxes holding buttons, a text box, labels
    ''' and a progress bar, plus an open-file dialog. The first grid's columns are declared as
    ''' separate fields. A long run of form-level strings and integers follows; being instance
    ''' fields, they keep their values between event handlers until something reassigns them.
    ''' </summary>
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ProgressBar's Value must stay between its Minimum and Maximum, or assigning it throws
    ''' ArgumentOutOfRangeException, so any loop that drives this bar must clamp or rescale its
    ''' count.
    ''' </summary>
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' Declared WithEvents, so any method whose Handles clause names this grid is attached as soon
    ''' as the field is assigned, and detached if the field is later replaced with another grid.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' The dialog returns a path only when ShowDialog reports OK; a cancelled dialog leaves
    ''' FileName as it was, so code reading the path should check the result first.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' A second grid, separate from DataGridView1; the declared column fields below are not tied to
    ''' it by anything in this declaration list.
    ''' </summary>
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Each column is its own Friend field, so code in this assembly can reach a column object by
    ''' name instead of by index, and the reference stays valid if the column order changes.
    ''' </summary>
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nuptk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nmpeg As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents noktp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lolhr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tglhr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column53 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ibu_kandung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents kdseks As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pendidikan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pendidikan_jur As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column57 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pendidikmapelutama As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pendidikjammapelutama As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tugaskependidikan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sertifikasipeserta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sertifikasistatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sertifikasilulustahun As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sertifikasimapel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sertifikasinrg As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column38 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column45 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column46 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The generic designer names carry no meaning of their own; a column's header text and data
    ''' property are set on the object, not taken from the field name.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn57 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn58 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn59 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn60 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn61 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn62 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn63 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn64 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn65 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn66 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn67 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Starts as Nothing, so reading its length or an element before an array is assigned throws
    ''' NullReferenceException.
    ''' </summary>
    Dim row() As String
    Dim myStringElements As String
    ''' <summary>
    ''' Typed as the base Array class, so elements are read as Object through GetValue or late
    ''' binding rather than as typed items.
    ''' </summary>
    Dim myStringNilai As Array
    Dim mystrSQL As String
    ''' <summary>
    ''' Integers start at zero and, as instance fields, are not reset between runs of a handler, so
    ''' a counter left over from an earlier run carries into the next unless it is set back.
    ''' </summary>
    Dim myNilai As Integer
    Dim myNilai1 As Integer
    ''' <summary>
    ''' Starts as False until some code sets it.
    ''' </summary>
    Dim dateCheck As Boolean
    ''' <summary>
    ''' In VB one As clause covers the whole list, so both names are DateTime; unset, each holds
    ''' DateTime.MinValue, which compares earlier than any real date.
    ''' </summary>
    Dim Tanggal1, Tanggal2 As DateTime
    ''' <summary>
    ''' All eighty names in this block share the single String type from each line's As clause;
    ''' unset, each is Nothing, which VB string comparison treats as equal to an empty string but
    ''' which throws if a String method is called on it.
    ''' </summary>
    Dim Var1, Var2, Var3, Var4, Var5, Var6, Var7, Var8, Var9, Var10 As String
    Dim Var11, Var12, Var13, Var14, Var15, Var16, Var17, Var18, Var19, Var20 As String
    Dim Var21, Var22, Var23, Var24, Var25, Var26, Var27, Var28, Var29, Var30 As String
    Dim Var31, Var32, Var33, Var34, Var35, Var36, Var37, Var38, Var39, Var40 As String
    Dim Var41, Var42, Var43, Var44, Var45, Var46, Var47, Var48, Var49, Var50 As String
    Dim Var51, Var52, Var53, Var54, Var55, Var56, Var57, Var58, Var59, Var60 As String
    Dim Var61, Var62, Var63, Var64, Var65, Var66, Var67, Var68, Var69, Var70 As String
    Dim Var71, Var72, Var73, Var74, Var75, Var76, Var77, Var78, Var79, Var80 As String
    ''' <summary>
    ''' A parallel set of eighty strings, numbered like Var1 through Var80; they start as Nothing
    ''' just as those do.
    ''' </summary>
    Dim StatVar1, StatVar2, StatVar3, StatVar4, StatVar5, StatVar6, StatVar7, StatVar8, StatVar9, StatVar10 As String
    Dim StatVar11, StatVar12, StatVar13, StatVar14, StatVar15, StatVar16, StatVar17, StatVar18, StatVar19, StatVar20 As String
    Dim StatVar21, StatVar22, StatVar23, StatVar24, StatVar25, StatVar26, StatVar27, StatVar28, StatVar29, StatVar30 As String
    Dim StatVar31, StatVar32, StatVar33, StatVar34, StatVar35, StatVar36, StatVar37, StatVar38, StatVar39, StatVar40 As String
    Dim StatVar41, StatVar42, StatVar43, StatVar44, StatVar45, StatVar46, StatVar47, StatVar48, StatVar49, StatVar50 As String
    Dim StatVar51, StatVar52, StatVar53, StatVar54, StatVar55, StatVar56, StatVar57, StatVar58, StatVar59, StatVar60 As String
    Dim StatVar61, StatVar62, StatVar63, StatVar64, StatVar65, StatVar66, StatVar67, StatVar68, StatVar69, StatVar70 As String
    Dim StatVar71, StatVar72, StatVar73, StatVar74, StatVar75, StatVar76, StatVar77, StatVar78, StatVar79, StatVar80 As String
    ''' <summary>
    ''' These integers share numbers with the strings above but are distinct fields, and VB does not
    ''' tie Var20X to Var20 in any way, so each has to be set on its own.
    ''' </summary>
    Dim Var20Xyy As Integer
    Dim Var20X As Integer
    Dim Var21X As Integer
    Dim Var22X As Integer
    Dim Var23X As Integer
    Dim Var24X As Integer
    Dim Var25X As Integer
    Dim Var26X As Integer
    Dim Var27X As Integer

    ''' <summary>
    ''' VB identifiers ignore case, so Var31Xx and the Var31x declared further down would clash;
    ''' they can both be declared only because the spelling differs by one letter, and a rename that
    ''' merges them will not compile.
    ''' </summary>
    Dim Var31Xxyy As Integer
    Dim Var31Xx As Integer
    Dim Var32xX As Integer
    Dim Var33Xx As Integer
    Dim Var34Xx As Integer
    Dim Var35Xx As Integer
    Dim Var36Xx As Integer
    Dim Var37Xx As Integer
    Dim Var38Xx As Integer
    Dim Var39Xx As Integer
    Dim Var40Xx As Integer

    ''' <summary>
    ''' Another integer group starting at zero, with names that overlap the numbering of the groups
    ''' above.
    ''' </summary>
    Dim Var28x As Integer
    Dim Var29x As Integer
    Dim Var30x As Integer
    Dim Var31x As Integer
    Dim Var32x As Integer

    ''' <summary>
    ''' Var20xx is a different identifier from Var20X above, since the extra letter makes the names
    ''' distinct regardless of case.
    ''' </summary>
    Dim Var20xx As Integer
    Dim Var21xx As Integer
    Dim Var22xx As Integer
    Dim Var23xx As Integer
    Dim Var24xx As Integer
    Dim Var25xx As Integer
    Dim Var26xx As Integer
    Dim Var27xx As Integer
    Dim Var28xx As Integer
    Dim Var29xx As Integer
    Dim Var30xx As Integer

    ''' <summary>
    ''' Created with the form, so SimpanDetail can hash through it from the first row on.
    ''' </summary>
    Dim hashClass As New myLogin.MD5Class
End Class
