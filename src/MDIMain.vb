' Main MDI window that hosts the application's data-entry and export forms one at a time. Each
' toolbar handler first closes every open child through Closeall, then attaches a form's default
' instance to this window and shows it. On load, the status bar and title are filled from shared
' user and application values, and two buttons are disabled when no user ID is set. Exit asks for
' confirmation, either through a Yes/No prompt in FormClosing or through an OK/Cancel prompt in
' TutUp.
Imports System.Data.OleDb
Public Class MDIMain
    Dim myConn As New OleDbConnection(myconnStr)
    Dim sSiswa As String = ""
    Dim sGuru As String = ""
    Dim sLulusan As String = ""

    ''' <summary>
    ''' Counts the generic windows made by ShowNewForm, so their titles run Window 1, Window 2, and
    ''' so on.
    ''' </summary>
    Private m_ChildFormNumber As Integer
    Private Sub ShowNewForm(ByVal sender As Object, ByVal e As EventArgs)
        ' Create a new instance of the form and make it the 
        ' MDI child of this form.
        Dim ChildForm As New System.Windows.Forms.Form
        ChildForm.MdiParent = Me
        m_ChildFormNumber += 1
        ChildForm.Text = "Window " & m_ChildFormNumber
        ChildForm.Show()
    End Sub

    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Close all child forms of the parent.
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
    End Sub

    Private Sub MDIMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Answering No sets e.Cancel, which keeps this form and the application running. Any other
        ' answer ends the application.
        If MsgBox("Anda yakin akan keluar dari sistem aplikasi ?", MsgBoxStyle.YesNo, "Keluar Aplikasi") = MsgBoxResult.No Then
            e.Cancel = True
        Else
            Dispose()
            Close()
            Application.Exit()
        End If
    End Sub

    Private Sub TutUp()
        Dim jawab As DialogResult
        ' The MsgBox result is checked against DialogResult values, which works because OK and
        ' Cancel have the same numbers in both enumerations. Cancel does nothing, so the window
        ' stays open.
        jawab = MsgBox("Anda yakin akan keluar dari sistem aplikasi ?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "Keluar Aplikasi")
        Select Case jawab
            Case DialogResult.OK
                Dispose()
                Me.Close()
                Application.Exit()
            Case DialogResult.Cancel
        End Select

    End Sub

    Private Sub MDIMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Joins the user identity and the data-collection semester and year into one status line
        ' separated by " - ".
        ToolStripStatusLabel.Text = myID & " - " & myRealname & " - " & myKabupaten & " - " & myProvinsi & " -  - Semester " & myPendataanSemester & " - TP " & myPendataanTahun
        Dim gambar As Image
        ' The path is relative to the working directory, so a missing file makes FromFile throw
        ' and stops the load.
        gambar = Image.FromFile("background-app.jpg")
        Me.BackgroundImageLayout = ImageLayout.Stretch
        Me.BackgroundImage = gambar
        Me.Icon = Ico

        Me.Text = setCompanyName1 & " - " & setAppVer & " - " & setCompanyName2

        'Validasi
        If myID = "" Or myID = Nothing Then
            Me.ToolStripButton4.Enabled = False
            Me.ToolStripButton8.Enabled = False
        End If

    End Sub

    Sub Closeall()
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        TutUp()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Closing the other children first keeps one child visible. A default instance that was
        ' closed is rebuilt by VB on its next access.
        Closeall()
        FrmDataLPQ.MdiParent = Me
        FrmDataLPQ.Show()
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Closeall()
        EksportFile.MdiParent = Me
        EksportFile.Show()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Closeall()
        FrmDataDiniyah.MdiParent = Me
        FrmDataDiniyah.Show()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Closeall()
        FrmPontrenWajar.MdiParent = Me
        FrmPontrenWajar.Show()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Closeall()
        frmPontrenSantriWajar.MdiParent = Me
        frmPontrenSantriWajar.Show()
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Closeall()
        frmPontrenUmum.MdiParent = Me
        frmPontrenUmum.Show()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Closeall()
        frmPontrenSantriumum.MdiParent = Me
        frmPontrenSantriumum.Show()

    End Sub
End Class
