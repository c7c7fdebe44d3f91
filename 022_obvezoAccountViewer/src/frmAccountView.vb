' A lookup dialog for accounts: it fills a grid with code and name pairs from tblKT_TaiKhoan, lets
' the user narrow or search them, and returns the chosen pair through MATK and TENTK. The code
' given to the constructor limits the first load to codes containing it, and the show-all checkbox
' drops that limit. Pressing Enter in either text box queries the database again using both boxes.
' Typing only moves the active cell to a matching row already in the grid. The choose button and a
' cell double-click set both properties before closing; an empty grid or a double-click on the
' form closes with both empty.
Imports obvezo.DAL
Imports obvezo.Common

Public Class frmAccountView
#Region "PUBLIC VARIABE"
    ''' <summary>
    ''' Code filter read only by LoadData; it is set once by the constructor and emptied by
    ''' chkShowAll.
    ''' </summary>
    Dim strMa As String
#End Region
    Public Sub New(Optional ByVal MaTK As String = "")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        strMa = MaTK

    End Sub

    ''' <summary>
    ''' Result fields; they stay Nothing until a choice or a form double-click sets them.
    ''' </summary>
    Private strMaTK, strTenTK As String
    Public Property MATK() As String
        Get
            Return strMaTK
        End Get
        Set(ByVal Value As String)
            strMaTK = Value
        End Set
    End Property
    Public Property TENTK() As String
        Get
            Return strTenTK
        End Get
        Set(ByVal Value As String)
            strTenTK = Value
        End Set
    End Property

#Region "MAIN SUB"
    ''' <summary>
    ''' strDK is appended raw after "WHERE 1 = 1", so it must be empty or begin with " AND"; every
    ''' caller here passes "".
    ''' </summary>
    Private Sub LoadData(ByVal strDK As String)
        Try
            Dim dt As New DataSet
            Dim dc As New clsDAL("SQLSERVER")
            Dim strSQL As String = "SELECT MA_TK,TEN_TK FROM tblKT_TaiKhoan WHERE 1 = 1 "
            strSQL += strDK
            ' Quotes are doubled to keep the literal closed; strMa "111" gives LIKE '%111%', and
            ' an empty strMa gives '%%', which keeps every non-null code.
            strSQL += " AND MA_TK LIKE '%" & Replace(strMa, "'", "''") & "%'"
            dt = dc.fcnExecQuery(strSQL, "tbl")
            fps.DataSource = dt
        Catch ex As Exception
            clsCommon.uError("MainCuurrencies.LoadData : " + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Filters on the trimmed boxes; a blank box adds no condition, and strMa is not used here.
    ''' </summary>
    Private Sub TimKiem()
        Try
            Dim dt As New DataSet
            Dim dc As New clsDAL("SQLSERVER")
            Dim strSQL As String = "SELECT MA_TK,TEN_TK FROM tblKT_TaiKhoan WHERE 1 = 1 "
            If txtMa.Text.Trim <> "" Then
                strSQL += " AND MA_TK LIKE '%" & txtMa.Text.Trim.Replace("'", "''") & "%'"
            End If
            If txtTen.Text.Trim <> "" Then
                strSQL += " AND TEN_TK LIKE '%" & txtTen.Text.Trim.Replace("'", "''") & "%'"
            End If
            dt = dc.fcnExecQuery(strSQL, "tbl")
            fps.DataSource = dt
            fps_Sheet1.SetActiveCell(0, 0)
            ' Selects every row and column of the new result.
            fps_Sheet1.AddSelection(0, 0, fps_Sheet1.RowCount, fps_Sheet1.ColumnCount)
        Catch ex As Exception
            clsCommon.uError("MainfrmCurrencies.TimKiem : " + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' index_row stays -1 when nothing matches or focus is in neither box, so the selection is left
    ''' as it was.
    ''' </summary>
    Private Sub subFind()
        Try
            Dim index_row As Integer = -1
            Dim index_col As Integer = -1

            Select Case ActiveControl.Name
                Case "txtMa"
                    ' Searches only column 0 (code), rows 0 to RowCount-1; the txtTen case below
                    ' searches only column 1.
                    fps.Search(0, txtMa.Text, False, False, True, False, 0, 0, fps_Sheet1.RowCount - 1, 0, index_row, index_col)
                Case "txtTen"
                    fps.Search(0, txtTen.Text, False, False, True, False, 0, 1, fps_Sheet1.RowCount - 1, 1, index_row, index_col)
            End Select

            If index_row >= 0 Then
                With fps_Sheet1
                    ' The active cell goes to column 0 even for a name match, and btnChon reads
                    ' the active row.
                    .SetActiveCell(index_row, 0)
                    .AddSelection(index_row, 0, 1, 1)
                    fps.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Nearest)
                End With
            End If
        Catch ex As Exception
            clsCommon.uError(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fits the name column to the grid after the row header and fixed margins of 20 and 5, then
    ''' aligns the search boxes with the columns.
    ''' </summary>
    Private Sub ColWidth()
        Try
            Dim W As Integer
            W = fps.Width - fps_Sheet1.RowHeader.Columns(0).Width - 20
            ' This uses column 0's width before the next lines reset it: grid 500, header 40, code
            ' column 100 gives W 440 and a name column of 335.
            fps_Sheet1.Columns(1).Width = W - fps_Sheet1.Columns(0).Width - 5
            Label1.Width = fps_Sheet1.RowHeader.Columns(0).Width - 2
            fps_Sheet1.Columns(0).Width = txtMa.Width
            txtTen.Width = fps_Sheet1.Columns(1).Width
        Catch ex As Exception
            clsCommon.uError(ex.Message)
        End Try
    End Sub
#End Region
#Region "EVENT"
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub frmCurrenciesView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Data is loaded before widths are computed, matching the Enter handlers.
            LoadData("")
            ColWidth()
        Catch ex As Exception
            clsCommon.uError("MainfrmCurrencies_Load : " + ex.Message)
        End Try
    End Sub

    Private Sub chkShowAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowAll.CheckedChanged
        Try
            ' Runs on both check and uncheck, so the list reloads unfiltered either way.
            strMa = ""
            LoadData("")
            ColWidth()
        Catch ex As Exception
            clsCommon.uError("MainfrmCurrencies_chkShowAll_CheckedChanged : " + ex.Message)
        End Try
    End Sub

    Private Sub btnChon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChon.Click
        Try
            ' These locals hide the strMa field, which stays unchanged.
            Dim strMa As String
            Dim strTen As String
            If fps_Sheet1.RowCount > 0 Then
                strMa = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 0)
                strTen = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 1)
            Else
                strMa = ""
                strTen = ""
            End If
            MATK = strMa
            TENTK = strTen
            Me.Close()
        Catch ex As Exception
            clsCommon.uError("MainfrmCurrencies_chkShowAll_CheckedChanged : " + ex.Message)
        End Try
    End Sub

    Private Sub fps_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        Try
            ' Goes through btnChon so both paths return the same active row.
            btnChon.PerformClick()
        Catch ex As Exception
            clsCommon.uError("MainfrmCurrencies_fps_CellDoubleClick : " + ex.Message)
        End Try
    End Sub

    Private Sub txtMa_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMa.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter queries the database again; typing alone only searches the loaded rows.
                TimKiem()
                ColWidth()
            End If
        Catch ex As Exception
            clsCommon.uError("MainfrmCurrencies_txtMa_KeyDown : " + ex.Message)
        End Try
    End Sub

    Private Sub txtTen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTen.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                TimKiem()
                ColWidth()
            End If
        Catch ex As Exception
            clsCommon.uError("MainfrmCurrencies_txtTen_KeyDown : " + ex.Message)
        End Try
    End Sub

    Private Sub txtMa_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMa.TextChanged
        subFind()
    End Sub

    Private Sub txtTen_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTen.TextChanged
        subFind()
    End Sub

    Private Sub frmAccountView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DoubleClick
        Try
            ' Clearing both properties leaves the same result as choosing from an empty grid.
            MATK = ""
            TENTK = ""
            Me.Close()
        Catch ex As Exception
            clsCommon.uError("MainfrmCurrencies_txtTen_KeyDown : " + ex.Message)
        End Try
    End Sub
#End Region
End Class
