' A lookup dialog for picking a currency. It lists CODE and MEANING rows from tblRC_Currencies in
' the Spread grid `fps`. On open, the list is filtered by the code passed to the constructor.
' Pressing Enter in either text box runs a new database filter, while typing only moves to a
' matching row among the rows already loaded. The choose button, or a double-click on a row,
' copies the active row into MATIEN and TENTIEN and closes the form, so the caller reads those
' properties after the form is gone.
Imports obvezo.DAL
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Public Class frmCurrenciesView
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Code filter that LoadData applies. It is set from the constructor argument and cleared by
    ''' chkShowAll.
    ''' </summary>
    Dim strMa As String
    Dim strMaTien As String, strTenTien As String

    Public Sub New(Optional ByVal MaTien As String = "")

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        '---Khai bao bien---
        strMa = MaTien
        '-------------------

    End Sub

    ''' <summary>
    ''' Set within this form only by btnChon_Click. It stays unset if the user leaves with btnThoat.
    ''' </summary>
    Public Property MATIEN() As String
        Get
            Return strMaTien
        End Get
        Set(ByVal Value As String)
            strMaTien = Value
        End Set
    End Property

    Public Property TENTIEN() As String
        Get
            Return strTenTien
        End Get
        Set(ByVal Value As String)
            strTenTien = Value
        End Set
    End Property

#Region " Subroutines "
    ''' <summary>
    ''' strDK is appended to the query unchanged, and every caller here passes "". "WHERE 1 = 1"
    ''' lets each condition start with AND.
    ''' </summary>
    Private Sub LoadData(ByVal strDK As String)
        Try
            '--Khai bao bien---
            Dim dst As New DataSet()
            Dim db As New clsDAL("SQLSERVER")
            '-------------------
            Dim sSQL As String
            '--Cau lenh sql---
            sSQL = "SELECT CODE,MEANING FROM tblRC_Currencies WHERE 1 = 1 "

            sSQL = sSQL & strDK
            ' Apostrophes are doubled to keep the literal intact. For example, strMa "US" gives
            ' CODE LIKE '%US%', and an empty strMa gives '%%', which matches every non-null code.
            sSQL = sSQL & " AND CODE LIKE '%" & Replace(strMa, "'", "''") & "%'"

            dst = db.fcnExecQuery(sSQL, "tbl")

            fps.DataSource = dst
        Catch ex As Exception
            clsCommon.uError("MainCuurrencies.LoadData : " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the query from both text boxes and ignores strMa. A blank box adds no condition, so
    ''' two blank boxes return every row.
    ''' </summary>
    Private Sub TimKiem()
        Try
            '--Khai bao bien---
            Dim dst As New DataSet()
            Dim db As New clsDAL("SQLSERVER")
            '-------------------

            Dim sSQL As String

            sSQL = "SELECT CODE,MEANING FROM tblRC_Currencies WHERE 1 = 1 "

            If txtMa.Text.Trim <> "" Then
                sSQL = sSQL & " AND CODE LIKE '%" & txtMa.Text.Trim.Replace("'", "''") & "%'"
            End If

            If txtTen.Text.Trim <> "" Then
                sSQL = sSQL & " AND MEANING LIKE '%" & txtTen.Text.Trim.Replace("'", "''") & "%'"
            End If
            dst = db.fcnExecQuery(sSQL, "tbl")

            fps.DataSource = dst
        Catch ex As Exception
            clsCommon.uError("MainfrmCurrencies.TimKiem : " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' For example, with a grid width of 500, a row header of 40 and column 0 at 100, intWidth is
    ''' 440 and column 1 becomes 335. Column 1 is computed from column 0's width before column 0 is
    ''' changed to match txtMa.
    ''' </summary>
    Private Sub ColWidth()
        Try
            Dim intWidth As Integer
            intWidth = fps.Width - fps_Sheet1.RowHeader.Columns(0).Width - 20
            fps_Sheet1.Columns(1).Width = intWidth - fps_Sheet1.Columns(0).Width - 5

            ' Sizes Label1 and txtTen so the filter boxes sit over the row header and the grid
            ' columns.
            Label1.Width = fps_Sheet1.RowHeader.Columns(0).Width - 2
            fps_Sheet1.Columns(0).Width = txtMa.Width
            txtTen.Width = fps_Sheet1.Columns(1).Width

        Catch ex As Exception
            clsCommon.uError("MainfrmCurrencies.ColWidth : " & ex.Message)
        End Try
    End Sub
    Private Sub subFind()
        Try
            Dim row, col As Integer
            row = -1 : col = -1

            ' Only the box that has focus drives the search: txtMa searches column 0 and txtTen
            ' searches column 1, across every row.
            Dim strControl As String = Me.ActiveControl.Name
            If strControl = "txtMa" Then
                fps.Search(0, txtMa.Text, False, False, True, False, 0, 0, fps_Sheet1.RowCount - 1, 0, row, col)
            ElseIf strControl = "txtTen" Then
                fps.Search(0, txtTen.Text, False, False, True, False, 0, 1, fps_Sheet1.RowCount - 1, 1, row, col)
            End If

            ' row keeps its starting value of -1 when nothing matches, so the current selection is
            ' left alone.
            If row >= 0 Then
                With fps_Sheet1
                    .SetActiveCell(row, 0)
                    .AddSelection(row, 0, 1, 1)
                    fps.ShowActiveCell(VerticalPosition.Center, HorizontalPosition.Center)
                End With
            End If
        Catch ex As Exception
            clsCommon.uError(ex.Message)
        End Try
    End Sub
#End Region

#Region " Controls' Events "
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
    Private Sub frmCurrenciesView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call LoadData("")
            Call ColWidth()
        Catch ex As Exception
            clsCommon.uError("MainfrmCurrencies_Load : " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Whether the box is checked or unchecked, strMa is cleared and the full list is reloaded, so
    ''' the constructor's filter is not restored.
    ''' </summary>
    Private Sub chkShowAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowAll.CheckedChanged
        Try
            '---default strDK---
            strMa = ""
            '-------------------
            Call LoadData("")
            Call ColWidth()
        Catch ex As Exception
            clsCommon.uError("MainfrmCurrencies_chkShowAll_CheckedChanged : " & ex.Message)
        End Try
    End Sub
    Private Sub btnChon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChon.Click
        Try
            Dim strMA_GIA_TEN_TIEN, STRTENGIATIEN As String
            ' An empty grid returns empty strings instead of reading a row.
            If fps_Sheet1.RowCount > 0 Then
                strMA_GIA_TEN_TIEN = CType(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 0), String)
                STRTENGIATIEN = CType(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 1), String)
            Else
                strMA_GIA_TEN_TIEN = ""
                STRTENGIATIEN = ""
            End If
            MATIEN = strMA_GIA_TEN_TIEN
            TENTIEN = STRTENGIATIEN
            Me.Close()
        Catch ex As Exception
            clsCommon.uError("MainfrmCurrencies_chkShowAll_CheckedChanged : " & ex.Message)
        End Try
    End Sub

    Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        Try
            ' Reuses the choose button's logic, so a double-click picks the active row and closes
            ' the form.
            btnChon.PerformClick()
        Catch ex As Exception
            clsCommon.uError("MainfrmCurrencies_fps_CellDoubleClick : " & ex.Message)
        End Try
    End Sub

#End Region

    Private Sub txtMa_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMa.KeyDown
        Try
            ' Enter queries the database again, and ColWidth then realigns the columns with the
            ' text boxes.
            If e.KeyCode = Keys.Enter Then
                TimKiem()
                ColWidth()
            End If
        Catch ex As Exception
            clsCommon.uError("MainfrmCurrencies_txtMa_KeyDown : " & ex.Message)
        End Try
    End Sub

    Private Sub txtTen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTen.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                TimKiem()
                ColWidth()
            End If
        Catch ex As Exception
            clsCommon.uError("MainfrmCurrencies_txtTen_KeyDown : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each keystroke only searches the rows already in the grid and does not query the database.
    ''' </summary>
    Private Sub txtMa_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMa.TextChanged
        subFind()
    End Sub

    Private Sub txtTen_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTen.TextChanged
        subFind()
    End Sub

End Class
