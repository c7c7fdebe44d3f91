Imports obvezo.DAL

Public Class frmView

    ''' <summary>
    ''' AgentCode is pasted verbatim after IN in the query, so it must be a parenthesized list such
    ''' as the default.
    ''' </summary>
    Public Sub New(Optional ByVal AgentCode As String = "('STA')")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        strAgentCode = AgentCode
    End Sub

    Private objDAL As clsDAL
    ''' <summary>
    ''' MaNhanVien and TenDayDu carry the chosen employee back to the caller once the form closes;
    ''' they stay empty when nothing was selected.
    ''' </summary>
    Dim m_MaNhanVien As String = ""
    Dim m_TenDayDu As String = ""
    Dim strAgentCode As String

    Property MaNhanVien() As String
        Get
            Return m_MaNhanVien
        End Get
        Set(ByVal Value As String)
            m_MaNhanVien = Value
        End Set
    End Property

    Property TenDayDu() As String
        Get
            Return m_TenDayDu
        End Get
        Set(ByVal Value As String)
            m_TenDayDu = Value
        End Set
    End Property


    ''' <summary>
    ''' Subtracts the row header width and a 20 pixel margin, then gives name a quarter, the second
    ''' column half and the third a quarter, e.g. 820 wide with a 40 header leaves 760, split 190,
    ''' 380, 190. The filter boxes copy these widths so each sits above its column.
    ''' </summary>
    Private Sub ColWidth()
        Dim iTotalWidth As Integer
        With fps_Sheet1
            iTotalWidth = (fps.Width - .RowHeader.Columns(0).Width - 20)
            .Columns(0).Width = iTotalWidth / 4
            .Columns(1).Width = (iTotalWidth / 4) * 2
            .Columns(2).Width = (iTotalWidth / 4)
            lblFree.Width = .RowHeader.Columns(0).Width
            txtHoTen.Width = .Columns(0).Width
            txtDiaChi.Width = .Columns(1).Width
            txtBoPhan.Width = .Columns(2).Width
        End With
    End Sub

    Private Sub frmView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The grid is bound first, then the column widths are set.
        LoadData()
        ColWidth()
    End Sub

    Private Sub LoadData()
        ' A new clsDAL is made for each load and released in Finally, even when the query fails.
        objDAL = New clsDAL("SQLSERVER")
        Try
            Dim strSQL As String

            ' Column order matters elsewhere: index 0 (name) and 3 (employee code) are read on
            ' select, and columns 0 to 2 are searched by the filter boxes.
            strSQL = "SELECT  A.TENNHANVIEN, B.TENCHUCVU, C.TENPHONG, A.MANHANVIEN " & _
                        "FROM TBLNS_NHANVIEN A, TBLNS_CHUCVU B, TBLNS_PHONGBAN C " & _
                         "WHERE A.CHUCVUID=B.ID AND A.PHONGBANID=C.ID AND A.Agent_Code IN " & strAgentCode & _
                         " ORDER BY A.TENNHANVIEN"

            fps.DataSource = objDAL.fcnExecQuery(strSQL, "tbl")
        Catch ex As Exception
            ' On failure the error is shown and the grid is left unbound.
            clsCommon.uError(ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Sub


    Private Sub Ctl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHoTen.KeyPress, txtDiaChi.KeyPress, txtBoPhan.KeyPress
        Try
            ' Enter moves focus to the next control in tab order, wrapping at the end.
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
                Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            End If
        Catch ex As Exception
            clsCommon.uError(ex.Message)
        End Try
    End Sub

    Private Sub Ctl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHoTen.TextChanged, txtDiaChi.TextChanged, txtBoPhan.TextChanged
        subFind()
    End Sub

    Private Sub subFind()
        Try
            Dim iRow As Integer = -1
            Dim iCol As Integer = -1

            ' Which column is searched depends on the focused control's name; if focus is
            ' elsewhere, no search runs and iRow stays -1.
            Select Case Me.ActiveControl.Name
                Case "txtHoTen"
                    ' Searches only the matching column, from row 0 to the last row, writing the
                    ' first hit to iRow and iCol.
                    fps.Search(0, txtHoTen.Text, False, False, True, False, 0, 0, fps_Sheet1.RowCount - 1, 0, iRow, iCol)
                Case "txtDiaChi"
                    fps.Search(0, txtDiaChi.Text, False, False, True, False, 0, 1, fps_Sheet1.RowCount - 1, 1, iRow, iCol)
                Case "txtBoPhan"
                    fps.Search(0, txtBoPhan.Text, False, False, True, False, 0, 2, fps_Sheet1.RowCount - 1, 2, iRow, iCol)
            End Select

            If iRow >= 0 Then
                With fps_Sheet1
                    ' The first hit becomes the active row, is selected across the columns and
                    ' scrolled into view.
                    .SetActiveCell(iRow, .ColumnCount - 1)
                    .AddSelection(iRow, 0, 1, .ColumnCount - 1)
                    fps.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Bottom, FarPoint.Win.Spread.HorizontalPosition.Nearest)
                End With
            End If
        Catch ex As Exception
            clsCommon.uError(ex.Message)
        End Try
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        Try
            ' The row is taken from ActiveRowIndex, not from the selection itself; with no
            ' selection both results are cleared before closing.
            If fps_Sheet1.SelectionCount > 0 Then
                MaNhanVien = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 3).ToString
                TenDayDu = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0).ToString
            Else
                Me.MaNhanVien = ""
                Me.TenDayDu = ""
            End If
            Me.Close()
        Catch ex As Exception
            clsCommon.uError(ex.Message)
        End Try
    End Sub

    Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        ' Double-clicking a cell acts like the select button.
        btnSelect_Click(sender, e)
    End Sub

    Private Sub frmView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Escape closes without touching the result properties, so they keep their earlier values.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F10 Then
            btnSelect.PerformClick()
        End If
    End Sub
End Class
