' Main screen form that runs the login dialog on load, fills the status bar, and handles keyboard
' shortcuts, desktop icons and the pop-up menu forms. Load records the session start time in
' objNhatKy, sets the date, time and office panels, then shows frmLogin modally. The delete menus
' remove rows from tblHT_Icon for sUsername and clear or rebuild the icon labels on PictureBox1.
' MNU_FORM(0) is the menu that btnBegin opens, and a click on PictureBox1 hides every menu form.
' Timer1 refreshes the time panel.
Option Strict Off
Option Explicit On
Public Class frmScreen

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmScreen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' KeyCode ignores modifiers, so S also fires with Ctrl or Alt held.
        If e.KeyCode = Keys.S Then btnBegin.PerformClick()
        ' The = comparison binds tighter than And, so this reads e.Alt And (e.KeyCode = Keys.X).
        If e.Alt And e.KeyCode = Keys.X Then DoProg("D")
        'Phím F1: HELP
        If e.KeyCode = Keys.F1 Then
            Dim strFile As String
            ' The help file is looked up next to the executable.
            strFile = System.AppDomain.CurrentDomain.BaseDirectory & "QLDUAN.chm"
            System.Windows.Forms.Help.ShowHelp(Me, strFile)
        End If

    End Sub

    'Form menu chinh---------------------------
    Private Sub frmScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        objNhatKy.Tu = Now
        stabDateImage.Text = "Date: " & Format(Now, "dd-MM-yyyy").ToString
        ' "HH" is a 24-hour clock, so 14:05:00 shows as 14:05:00.
        stabTime.Text = "Time: " & Format(Now, "HH:mm:ss").ToString
        stbAgentCode.Text = "Office: " & stb_AgentCode
        stabOffice.Text = stb_AgentName
        ' The office panel takes the width left over, e.g. 1024 - 80 - 120 - 100 - 100 - 120 - 10
        ' = 494.
        stabOffice.Width = Me.Width - btnBegin.Width - stabDateImage.Width - stabUser.Width - stabTime.Width - stbAgentCode.Width - 10

        Try

            Dim ofrmLogin As New frmLogin
            ' The dialog is modal, so Load waits here until login closes. Any error it raises
            ' is reported and the screen closes.
            ofrmLogin.ShowDialog()
            ofrmLogin.Dispose()
            ofrmLogin = Nothing
        Catch ex As Exception
            clsCommon.uError("Screen.Load:: " & ex.Message)
            Me.Close()
            Exit Sub
        End Try
        PictureBox1.Focus()

    End Sub

    Private Sub mnuxoabt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuxoabt.Click
        Dim sSQL As String
        Dim dal As New clsDAL("SQLSERVER")
        Try
            ' Doubling quotes keeps a name with an apostrophe inside the literal; only the current
            ' menu's icons go, and RemoveAll plus LoadIcon then rebuild them from the table.
            sSQL = "DELETE FROM tblHT_Icon WHERE user_name='" & Replace(sUsername, "'", "''") & "' AND menu_id='" & Replace(idmenu, "'", "''") & "'"
            dal.fcnExecNonQuery(sSQL)
            RemoveAll()
            LoadIcon()
            Me.Refresh()
        Catch ex As Exception
            clsCommon.uError("Screen.Xoabt:: " & ex.Message)
        Finally
            dal = Nothing
        End Try
    End Sub

    Private Sub mnuxoatat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuxoatat.Click
        Dim sSQL As String
        Dim dal As New clsDAL("SQLSERVER")

        Try
            sSQL = "DELETE FROM tblHT_Icon WHERE user_name='" & Replace(sUsername, "'", "''") & "'"
            dal.fcnExecNonQuery(sSQL)
            Dim j As Integer
            ' The sweep over PictureBox1 runs SoIcon times, each pass removing the Label controls
            ' other than lblMenu that it reaches.
            For j = 1 To SoIcon
                Dim oCtrl As Control
                For Each oCtrl In Me.PictureBox1.Controls
                    ' Chi lam tat biieu tuong Label thoi
                    If TypeOf oCtrl Is Label AndAlso oCtrl.Name <> "lblMenu" Then
                        Me.PictureBox1.Controls.Remove(oCtrl)
                        ' The image is taken before the label is disposed so it can be released
                        ' afterwards.
                        Dim img As Image = CType(oCtrl, Label).Image
                        oCtrl.Dispose()
                        If img IsNot Nothing Then img.Dispose()
                    End If
                Next
            Next
            SoIcon = 0
        Catch ex As Exception
            clsCommon.uError("Screen.XoaTatbt:: " & ex.Message)
        End Try
    End Sub

    Private Sub frmScreen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Dim i As Int16
        ' Inclusive bounds, so forms 0 through NOF are hidden.
        For i = 0 To NOF
            MNU_FORM(i).Hide()
        Next
    End Sub

    'Lam hien chuong trinh Menu len
    Private Sub btnBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBegin.Click
        MNU_FORM(0).Show()
        ' The menu sits on the left, its bottom 30 px above the screen edge: 768 - 400 - 30 = 338.
        MNU_FORM(0).Location = New System.Drawing.Point(0, Screen.PrimaryScreen.Bounds.Height - MNU_FORM(0).Height - 30)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        stabTime.Text = "Time: " & Format(Now, "HH:mm:ss").ToString
    End Sub

End Class
