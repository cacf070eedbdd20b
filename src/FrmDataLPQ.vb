Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports myLogin

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmDataLPQ

    ''' <summary>
    ''' By the usual designer pattern, the WithEvents control fields below stay Nothing until
    ''' InitializeComponent assigns them, so setup code that touches them belongs after this call.
    ''' Field initializers such as hashClass have already run by this point, because Visual Basic
    ''' runs them before the rest of the constructor body.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the component list throws,
        ' so the form's own resources are still released.
        Try
            ' disposing is False when this is reached from the finalizer. In that case components
            ' is skipped, because the managed objects it holds may already have been finalized.
            ' The IsNot Nothing test covers a form whose component list was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The same flag is passed on, so the base Form makes the same split between managed
            ' and unmanaged cleanup.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods in any part of this partial class attach through Handles clauses.
    ''' Assigning a new object to such a field detaches those handlers from the old object and
    ''' attaches them to the new one. Friend makes every control reachable from other code in the
    ''' same assembly.
    ''' </summary>
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' This is a component, not a visible control. It shows nothing until ShowDialog is called, and
    ''' its FileName holds a chosen path only after that call returns DialogResult.OK.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' DataGridView throws InvalidOperationException if rows are added while it has no columns, so
    ''' its columns must exist before any row is added.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting Value outside the range from Minimum to Maximum throws ArgumentOutOfRangeException.
    ''' Any code that advances the bar by a count must keep it within that range.
    ''' </summary>
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' The fields from Column14 through Column3 declare 48 text-box columns. The order in which
    ''' they are declared here does not set the on-screen order; the DataGridViewColumn's
    ''' DisplayIndex and the order of adding to a grid do.
    ''' </summary>
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Lowercase names such as nip, nuptk and nmpeg are used as they stand. If code reads cells by
    ''' column name, renaming one of these columns changes that key and breaks the lookup.
    ''' </summary>
    Friend WithEvents nip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nuptk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nmpeg As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents noktp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lolhr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tglhr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ibu_kandung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents kdseks As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pendidikan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pendidikan_jur As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents statusgolongan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column53 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents statustmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents statusinstansi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents statustugaspersonal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column55 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column56 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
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
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This is a second grid, separate from DataGridView1. Its rows and columns are independent, so
    ''' a change to one grid's columns does not affect the other.
    ''' </summary>
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' DataGridViewTextBoxColumn1 through DataGridViewTextBoxColumn48 are 48 more text-box columns,
    ''' the same count as the set declared above. Their Name strings are the keys for any lookup of
    ''' cells by name.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn38 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn39 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn40 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn41 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn42 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn43 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn44 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn45 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn46 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn47 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn48 As System.Windows.Forms.DataGridViewTextBoxColumn

#Region "DECLARATION"
    ''' <summary>
    ''' A class-level Dim is Private, so only this form's partial class reads these fields. Every
    ''' method of one form instance shares them, and their values survive between calls. row is
    ''' Nothing until it is assigned, so indexing it before then throws NullReferenceException.
    ''' </summary>
    Dim row As String()
    ''' <summary>
    ''' This starts as an empty string rather than Nothing, so calling string members on it before
    ''' the first assignment does not throw.
    ''' </summary>
    Dim myStringElements As String = ""
    ''' <summary>
    ''' This is typed as the untyped System.Array, so the element type is checked only at run time.
    ''' Elements are read through GetValue or late binding, not through a typed indexer.
    ''' </summary>
    Dim myStringNilai As Array
    ''' <summary>
    ''' Like myStringElements, this starts non-Nothing. Any method that builds on it sees whatever
    ''' text an earlier method left here unless it resets the field first.
    ''' </summary>
    Dim mystrSQL As String = ""
    ''' <summary>
    ''' This is set to 0 explicitly, which is also an Integer's default value. A fresh form instance
    ''' therefore starts with both counters at zero.
    ''' </summary>
    Dim myNilai As Integer = 0
    Dim myNilai1 As Integer = 0
    ''' <summary>
    ''' An unassigned Boolean field reads as False. Any check of dateCheck made before a method sets
    ''' it behaves as if it were False.
    ''' </summary>
    Dim dateCheck As Boolean

    ''' <summary>
    ''' Until they are assigned, both Date fields hold Date.MinValue. A comparison against an unset
    ''' field therefore treats it as earlier than any real date.
    ''' </summary>
    Dim Tanggal1 As Date
    Dim Tanggal2 As Date

    ''' <summary>
    ''' Var1 through Var80 are 80 String fields, declared in blocks of 32, 16, 16 and 16. Each one
    ''' is Nothing until it is first set. Because the fields are shared across methods and never
    ''' reset here, a method reading one must not assume it was cleared since the last run.
    ''' </summary>
    Dim Var1 As String
    Dim Var2 As String
    Dim Var3 As String
    Dim Var4 As String
    Dim Var5 As String
    Dim Var6 As String
    Dim Var7 As String
    Dim Var8 As String
    Dim Var9 As String
    Dim Var10 As String
    Dim Var11 As String
    Dim Var12 As String
    Dim Var13 As String
    Dim Var14 As String
    Dim Var15 As String
    Dim Var16 As String
    Dim Var17 As String
    Dim Var18 As String
    Dim Var19 As String
    Dim Var20 As String
    Dim Var21 As String
    Dim Var22 As String
    Dim Var23 As String
    Dim Var24 As String
    Dim Var25 As String
    Dim Var26 As String
    Dim Var27 As String
    Dim Var28 As String
    Dim Var29 As String
    Dim Var30 As String
    Dim Var31 As String
    Dim Var32 As String

    ''' <summary>
    ''' This second block, Var33 through Var48, holds 16 fields. Its numbering continues directly
    ''' from Var32, so the whole set still runs unbroken from Var1 to Var80.
    ''' </summary>
    Dim Var33 As String
    Dim Var34 As String
    Dim Var35 As String
    Dim Var36 As String
    Dim Var37 As String
    Dim Var38 As String
    Dim Var39 As String
    Dim Var40 As String
    Dim Var41 As String
    Dim Var42 As String
    Dim Var43 As String
    Dim Var44 As String
    Dim Var45 As String
    Dim Var46 As String
    Dim Var47 As String
    Dim Var48 As String

    ''' <summary>
    ''' This third block, Var49 through Var64, holds 16 fields. It follows the same shared-state
    ''' rules as the blocks above.
    ''' </summary>
    Dim Var49 As String
    Dim Var50 As String
    Dim Var51 As String
    Dim Var52 As String
    Dim Var53 As String
    Dim Var54 As String
    Dim Var55 As String
    Dim Var56 As String
    Dim Var57 As String
    Dim Var58 As String
    Dim Var59 As String
    Dim Var60 As String
    Dim Var61 As String
    Dim Var62 As String
    Dim Var63 As String
    Dim Var64 As String

    ''' <summary>
    ''' This last block, Var65 through Var80, holds 16 fields. It brings the total number of Var
    ''' string fields to 80.
    ''' </summary>
    Dim Var65 As String
    Dim Var66 As String
    Dim Var67 As String
    Dim Var68 As String
    Dim Var69 As String
    Dim Var70 As String
    Dim Var71 As String
    Dim Var72 As String
    Dim Var73 As String
    Dim Var74 As String
    Dim Var75 As String
    Dim Var76 As String
    Dim Var77 As String
    Dim Var78 As String
    Dim Var79 As String
    Dim Var80 As String

    ''' <summary>
    ''' These are 12 Integer fields whose numbers match Var21 through Var32. An Integer defaults to
    ''' 0, so an unset one reads as zero instead of failing the way an unset String member access
    ''' would.
    ''' </summary>
    Dim Var21x As Integer
    Dim Var22x As Integer
    Dim Var23x As Integer
    Dim Var24x As Integer
    Dim Var25x As Integer
    Dim Var26x As Integer
    Dim Var27x As Integer
    Dim Var28x As Integer
    Dim Var29x As Integer
    Dim Var30x As Integer
    Dim Var31x As Integer
    Dim Var32x As Integer

    ''' <summary>
    ''' This second set of 12 Integers uses the same numbers, 21 through 32, as the x set. Each name
    ''' differs only by its suffix, so editing the wrong set is easy to do and hard to notice.
    ''' </summary>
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
    Dim Var31xx As Integer
    Dim Var32xx As Integer

    ''' <summary>
    ''' StatVar1 through StatVar80 use the same numbering and the same block sizes (32, 16, 16, 16)
    ''' as Var1 through Var80. The Var and StatVar fields with one number form a matching pair by
    ''' name. All of them are Nothing until set.
    ''' </summary>
    Dim StatVar1 As String
    Dim StatVar2 As String
    Dim StatVar3 As String
    Dim StatVar4 As String
    Dim StatVar5 As String
    Dim StatVar6 As String
    Dim StatVar7 As String
    Dim StatVar8 As String
    Dim StatVar9 As String
    Dim StatVar10 As String
    Dim StatVar11 As String
    Dim StatVar12 As String
    Dim StatVar13 As String
    Dim StatVar14 As String
    Dim StatVar15 As String
    Dim StatVar16 As String
    Dim StatVar17 As String
    Dim StatVar18 As String
    Dim StatVar19 As String
    Dim StatVar20 As String
    Dim StatVar21 As String
    Dim StatVar22 As String
    Dim StatVar23 As String
    Dim StatVar24 As String
    Dim StatVar25 As String
    Dim StatVar26 As String
    Dim StatVar27 As String
    Dim StatVar28 As String
    Dim StatVar29 As String
    Dim StatVar30 As String
    Dim StatVar31 As String
    Dim StatVar32 As String

    ''' <summary>
    ''' StatVar33 through StatVar48 hold 16 fields. They match the Var33 through Var48 block by
    ''' number.
    ''' </summary>
    Dim StatVar33 As String
    Dim StatVar34 As String
    Dim StatVar35 As String
    Dim StatVar36 As String
    Dim StatVar37 As String
    Dim StatVar38 As String
    Dim StatVar39 As String
    Dim StatVar40 As String
    Dim StatVar41 As String
    Dim StatVar42 As String
    Dim StatVar43 As String
    Dim StatVar44 As String
    Dim StatVar45 As String
    Dim StatVar46 As String
    Dim StatVar47 As String
    Dim StatVar48 As String

    ''' <summary>
    ''' StatVar49 through StatVar64 hold 16 fields. They match the Var49 through Var64 block by
    ''' number.
    ''' </summary>
    Dim StatVar49 As String
    Dim StatVar50 As String
    Dim StatVar51 As String
    Dim StatVar52 As String
    Dim StatVar53 As String
    Dim StatVar54 As String
    Dim StatVar55 As String
    Dim StatVar56 As String
    Dim StatVar57 As String
    Dim StatVar58 As String
    Dim StatVar59 As String
    Dim StatVar60 As String
    Dim StatVar61 As String
    Dim StatVar62 As String
    Dim StatVar63 As String
    Dim StatVar64 As String

    ''' <summary>
    ''' StatVar65 through StatVar80 hold 16 fields. They close the StatVar set at 80, the same count
    ''' as the Var set.
    ''' </summary>
    Dim StatVar65 As String
    Dim StatVar66 As String
    Dim StatVar67 As String
    Dim StatVar68 As String
    Dim StatVar69 As String
    Dim StatVar70 As String
    Dim StatVar71 As String
    Dim StatVar72 As String
    Dim StatVar73 As String
    Dim StatVar74 As String
    Dim StatVar75 As String
    Dim StatVar76 As String
    Dim StatVar77 As String
    Dim StatVar78 As String
    Dim StatVar79 As String
    Dim StatVar80 As String

    ''' <summary>
    ''' A field initializer creates one MD5Class instance for each form instance before the
    ''' constructor body runs. Every method of the form then works with that same object for the
    ''' whole life of the form.
    ''' </summary>
    Dim hashClass As New MD5Class
#End Region

End Class
