' Stands in for FarPoint Spread (grid control), which can't be had here: one sheet with its rows,
' columns, cells, headers, selections, data binding and child views. Written from the project's callers.
Imports System.ComponentModel
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Namespace FarPoint.Win.Spread
    Public Class Cell
        Friend Sheet As SheetView, Owner As Row, Col As Integer, Data As Object
        Public Property CellType As BaseCellType
        Public Property Formula As String
        Public Property BackColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property Font As Font
        Public Property Border As LineBorder
        Public Property HorizontalAlignment As CellHorizontalAlignment
        Public Property Locked As Boolean

        Private ReadOnly Property RowIndex As Integer
            Get
                Return Sheet.mRows.IndexOf(Owner)
            End Get
        End Property
        Public Property Value As Object
            Get
                Return Sheet.GetValue(RowIndex, Col)
            End Get
            Set(ByVal v As Object)
                Sheet.SetValue(RowIndex, Col, v)
            End Set
        End Property
        ' A header cell (no sheet) keeps its text in Data.
        Public Property Text As String
            Get
                If Sheet Is Nothing Then Return CStr(Data)
                Return Sheet.GetText(RowIndex, Col)
            End Get
            Set(ByVal v As String)
                If Sheet Is Nothing Then Data = v Else Sheet.SetText(RowIndex, Col, v)
            End Set
        End Property
    End Class

    Public Class Row
        Friend Cells As New Dictionary(Of Integer, Cell)
        Friend DataRow As DataRow, Children As New Dictionary(Of Integer, SheetView), Expanded As Boolean
        Public Property Locked As Boolean
        Public Property BackColor As Color = Color.Empty
    End Class

    Public Class Column
        Friend Range As List(Of Column), Header As New Cell, AutoType As BaseCellType
        Private mWidth As Single = 60, mLocked, mSort As Boolean, mAlign As CellHorizontalAlignment, mType As BaseCellType
        Friend Sub New(Optional ByVal range As List(Of Column) = Nothing)
            Me.Range = range
        End Sub
        Private Sub Apply(ByVal a As Action(Of Column))
            If Range Is Nothing Then a(Me) Else Range.ForEach(a)
        End Sub
        Public Property Width As Single
            Get
                Return mWidth
            End Get
            Set(ByVal v As Single)
                Apply(Sub(c) c.mWidth = Math.Max(0, v))
            End Set
        End Property
        Public Property Locked As Boolean
            Get
                Return mLocked
            End Get
            Set(ByVal v As Boolean)
                Apply(Sub(c) c.mLocked = v)
            End Set
        End Property
        Public Property AllowAutoSort As Boolean
            Get
                Return mSort
            End Get
            Set(ByVal v As Boolean)
                Apply(Sub(c) c.mSort = v)
            End Set
        End Property
        Public Property HorizontalAlignment As CellHorizontalAlignment
            Get
                Return mAlign
            End Get
            Set(ByVal v As CellHorizontalAlignment)
                Apply(Sub(c) c.mAlign = v)
            End Set
        End Property
        Public Property CellType As BaseCellType
            Get
                Return mType
            End Get
            Set(ByVal v As BaseCellType)
                Apply(Sub(c) c.mType = v)
            End Set
        End Property
    End Class

    Public Class Columns
        Private ReadOnly mSheet As SheetView, mList As List(Of Column)
        Friend Sub New(ByVal sheet As SheetView, ByVal list As List(Of Column))
            mSheet = sheet : mList = list
        End Sub
        ' -1 stands for every column; a column beyond the count adds columns up to it.
        Default Public ReadOnly Property Item(ByVal index As Integer) As Column
            Get
                If index < 0 Then Return New Column(New List(Of Column)(mList))
                If mSheet IsNot Nothing Then mSheet.EnsureColumns(index + 1)
                Return mList(index)
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal first As Integer, ByVal last As Integer) As Column
            Get
                mSheet.EnsureColumns(last + 1)
                Return New Column(mList.GetRange(first, last - first + 1))
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property
    End Class

    Public Class Rows
        Private ReadOnly mSheet As SheetView
        Friend Sub New(ByVal sheet As SheetView)
            mSheet = sheet
        End Sub
        Default Public ReadOnly Property Item(ByVal index As Integer) As Row
            Get
                Return mSheet.mRows(index)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return mSheet.RowCount
            End Get
        End Property
        Public Sub Remove(ByVal row As Integer, ByVal count As Integer)
            mSheet.RemoveRows(row, count)
        End Sub
    End Class

    Public Class Cells
        Private ReadOnly mSheet As SheetView, mHeader As List(Of Column)
        Friend Sub New(ByVal sheet As SheetView, ByVal header As List(Of Column))
            mSheet = sheet : mHeader = header
        End Sub
        Default Public ReadOnly Property Item(ByVal row As Integer, ByVal column As Integer) As Cell
            Get
                If mHeader IsNot Nothing Then
                    mSheet.EnsureColumns(column + 1)
                    Return mHeader(column).Header
                End If
                Return mSheet.GetCell(row, column)
            End Get
        End Property
    End Class

    Public Class ColumnHeader
        Public ReadOnly Cells As Cells, Columns As Columns
        Public Property HorizontalGridLine As GridLine
        Public Property VerticalGridLine As GridLine
        Friend Sub New(ByVal sheet As SheetView)
            Cells = New Cells(sheet, sheet.mCols) : Columns = sheet.Columns
        End Sub
    End Class

    Public Class RowHeader
        Friend ReadOnly List As New List(Of Column) From {New Column() With {.Width = 35}}
        Public ReadOnly Columns As New Columns(Nothing, List)
        Public Property AutoText As HeaderAutoText = HeaderAutoText.Numbers
        Public Property HorizontalGridLine As GridLine
        Public Property VerticalGridLine As GridLine
    End Class

    Public Class SheetView
        Implements ISupportInitialize

        ' Designer resources hold these; none are shipped, so they stay as given.
        Public Class DocumentModels
        End Class
        Public Class SaveAutoSortColumns
        End Class

        Friend mRows As New List(Of Row), mCols As New List(Of Column), mSel As New List(Of CellRange)
        Friend Owner As FpSpread, Table As DataTable, SortColumn As Integer = -1, SortAscending As Boolean
        Private mActiveRow, mActiveCol As Integer, mData As Object
        Public ReadOnly Columns As Columns, Rows As Rows, Cells As Cells, ColumnHeader As ColumnHeader, RowHeader As New RowHeader()
        Public Event CellChanged As SheetViewEventHandler

        Public Sub New()
            Columns = New Columns(Me, mCols) : Rows = New Rows(Me) : Cells = New Cells(Me, Nothing)
            ColumnHeader = New ColumnHeader(Me)
        End Sub

        Public Property SheetName As String = "Sheet1"
        Public Property DataAutoCellTypes As Boolean = True
        Public Property DataAutoHeadings As Boolean = True
        Public Property DataAutoSizeColumns As Boolean = True
        Public Property OperationMode As OperationMode = OperationMode.Normal
        Public Property SelectionPolicy As SelectionPolicy = SelectionPolicy.MultiRange
        Public Property SelectionUnit As SelectionUnit = SelectionUnit.Cell
        Public Property SelectionBackColor As Color = Color.FromArgb(180, 200, 230)
        Public Property SelectionForeColor As Color = Color.Black
        Public Property GrayAreaBackColor As Color = SystemColors.AppWorkspace
        Public Property LockBackColor As Color = Color.Empty
        Public Property FrozenColumnCount As Integer
        Public Property RestrictRows As Boolean
        Public Property ReferenceStyle As ReferenceStyle
        Public Property ParentRelationName As String = ""
        Public Property Models As DocumentModels
        Public Property ActiveSkin As SheetSkin
        Public Property HorizontalGridLine As GridLine
        Public Property VerticalGridLine As GridLine
        Public Property SheetCornerHorizontalGridLine As GridLine
        Public Property SheetCornerVerticalGridLine As GridLine
        Public Property AutoSortColumns As SaveAutoSortColumns

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Friend Sub Repaint()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub

#Region "Size"
        Public Property RowCount As Integer
            Get
                Return mRows.Count
            End Get
            Set(ByVal v As Integer)
                If v < mRows.Count Then mRows.RemoveRange(v, mRows.Count - v) : mSel.RemoveAll(Function(s) s.Row >= v)
                While mRows.Count < v
                    mRows.Add(New Row())
                End While
                ClampActive()
            End Set
        End Property

        ''' <summary>
        ''' ColumnCount has no setter in this stub, unlike Spread, where it can be set directly;
        ''' here columns are only ever added, by EnsureColumns, when a column index past the end is
        ''' asked for.
        ''' </summary>
        Public ReadOnly Property ColumnCount As Integer
            Get
                Return mCols.Count
            End Get
        End Property

        Friend Sub EnsureColumns(ByVal n As Integer)
            While mCols.Count < n
                mCols.Add(New Column())
            End While
            Repaint()
        End Sub

        Public Sub SetColumnWidth(ByVal column As Integer, ByVal width As Single)
            Columns(column).Width = width
        End Sub

        Public Sub AddRows(ByVal row As Integer, ByVal count As Integer)
            For i As Integer = 1 To count
                mRows.Insert(Math.Min(row, mRows.Count), New Row())
            Next
            ShiftSelections(row, count)
            Repaint()
        End Sub

        Public Sub RemoveRows(ByVal row As Integer, ByVal count As Integer)
            count = Math.Min(count, mRows.Count - row)
            mRows.RemoveRange(row, count)
            mSel.RemoveAll(Function(s) s.Row >= row AndAlso s.Row + s.RowCount <= row + count)
            ShiftSelections(row + count, -count)
            ClampActive()
        End Sub

        ' Selected ranges from a row on move with the rows inserted or removed above them.
        Private Sub ShiftSelections(ByVal row As Integer, ByVal delta As Integer)
            For i As Integer = 0 To mSel.Count - 1
                Dim s As CellRange = mSel(i)
                If s.Row >= row Then mSel(i) = New CellRange(s.Row + delta, s.Column, s.RowCount, s.ColumnCount)
            Next
        End Sub

        ' Rows counted anew, removed or bound end the owner's in-place editing, as in the real control.
        Private Sub ClampActive()
            mActiveRow = Math.Max(0, Math.Min(mActiveRow, mRows.Count - 1))
            If Owner IsNot Nothing Then Owner.EndEdit(False)
            Repaint()
        End Sub
#End Region

#Region "Values"
        Friend Function GetCell(ByVal row As Integer, ByVal column As Integer) As Cell
            If row >= mRows.Count Then RowCount = row + 1
            EnsureColumns(column + 1)
            Dim r As Row = mRows(row), c As Cell = Nothing
            If Not r.Cells.TryGetValue(column, c) Then
                c = New Cell() With {.Sheet = Me, .Owner = r, .Col = column}
                r.Cells(column) = c
            End If
            Return c
        End Function

        Private Function FindCell(ByVal row As Integer, ByVal column As Integer) As Cell
            Dim c As Cell = Nothing
            If row >= 0 AndAlso row < mRows.Count AndAlso column >= 0 Then mRows(row).Cells.TryGetValue(column, c)
            Return c
        End Function

        ' An empty cell, or one outside the sheet, reads as Nothing.
        Public Function GetValue(ByVal row As Integer, ByVal column As Integer) As Object
            Dim c As Cell = FindCell(row, column)
            If c Is Nothing OrElse column >= mCols.Count Then Return Nothing
            If Not String.IsNullOrEmpty(c.Formula) Then Return Evaluate(c.Formula)
            Return c.Data
        End Function

        Public Sub SetValue(ByVal row As Integer, ByVal column As Integer, ByVal value As Object)
            If row >= mRows.Count Then Return ' the sheet holds RowCount rows: a write below them is dropped
            If TypeOf value Is DBNull Then value = Nothing
            GetCell(row, column).Data = value
            Repaint()
            RaiseEvent CellChanged(Me, New SheetViewEventArgs(row, column))
        End Sub

        Friend Function TypeOf_(ByVal row As Integer, ByVal column As Integer) As BaseCellType
            Dim c As Cell = FindCell(row, column), t As BaseCellType = Nothing
            If c IsNot Nothing Then t = c.CellType
            If t Is Nothing AndAlso column < mCols.Count Then t = If(mCols(column).CellType, mCols(column).AutoType)
            Return t
        End Function

        ' The text a cell shows, as its cell type formats the value; "" when empty.
        Public Function GetText(ByVal row As Integer, ByVal column As Integer) As String
            Dim v As Object = GetValue(row, column), t As BaseCellType = TypeOf_(row, column)
            If v Is Nothing Then Return ""
            If t IsNot Nothing Then Return t.Format(v)
            Return v.ToString()
        End Function

        Public Sub SetText(ByVal row As Integer, ByVal column As Integer, ByVal value As String)
            Dim t As BaseCellType = TypeOf_(row, column)
            SetValue(row, column, If(t Is Nothing, CObj(value), t.Parse(value)))
        End Sub

        Friend Function IsLocked(ByVal row As Integer, ByVal column As Integer) As Boolean
            Dim c As Cell = FindCell(row, column)
            Return (c IsNot Nothing AndAlso c.Locked) OrElse (row < mRows.Count AndAlso mRows(row).Locked) OrElse
                (column < mCols.Count AndAlso mCols(column).Locked)
        End Function

        ' Formulas as the code writes them: SUM of ranges (E1:E3) and products of cells (C2*D2).
        Private Function Evaluate(ByVal f As String) As Object
            f = f.Trim().TrimStart("="c)
            ' This stub evaluates only SUM formulas, so any other formula reads as Nothing, unlike
            ' Spread, whose formula engine also evaluates its other functions and operators.
            If Not f.ToUpper().StartsWith("SUM(") Then Return Nothing
            Dim total As Decimal = 0
            For Each arg As String In f.Substring(4).TrimEnd(")"c).Split(","c)
                If arg.Contains(":") Then
                    Dim a() As Integer = CellRef(arg.Split(":"c)(0)), b() As Integer = CellRef(arg.Split(":"c)(1))
                    For r As Integer = a(0) To b(0)
                        For c As Integer = a(1) To b(1)
                            Dim v As Object = GetValue(r, c)
                            If v IsNot Nothing AndAlso IsNumeric(v) Then total += CDec(v)
                        Next
                    Next
                ElseIf arg.Trim() <> "" Then
                    Dim p As Decimal = 1
                    For Each term As String In arg.Split("*"c)
                        Dim v As Object = term.Trim()
                        If Not IsNumeric(v) Then v = GetValue(CellRef(term)(0), CellRef(term)(1))
                        p *= If(v IsNot Nothing AndAlso IsNumeric(v), CDec(v), 0D)
                    Next
                    total += p
                End If
            Next
            Return total
        End Function

        Private Shared Function CellRef(ByVal s As String) As Integer()
            s = s.Trim().ToUpper().Replace("$", "")
            Dim i As Integer = 0, col As Integer = 0
            While i < s.Length AndAlso Char.IsLetter(s(i))
                col = col * 26 + AscW(s(i)) - 64 : i += 1
            End While
            Return New Integer() {CInt(s.Substring(i)) - 1, col - 1}
        End Function
#End Region

#Region "Active cell and selections"
        Public Property ActiveRowIndex As Integer
            Get
                Return mActiveRow
            End Get
            Set(ByVal v As Integer)
                mActiveRow = v : Repaint()
            End Set
        End Property

        Public Property ActiveColumnIndex As Integer
            Get
                Return mActiveCol
            End Get
            Set(ByVal v As Integer)
                mActiveCol = v : Repaint()
            End Set
        End Property

        Public Sub SetActiveCell(ByVal row As Integer, ByVal column As Integer)
            mActiveRow = row : mActiveCol = column : Repaint()
        End Sub

        Public Sub AddSelection(ByVal row As Integer, ByVal column As Integer, ByVal rowCount As Integer, ByVal columnCount As Integer)
            If SelectionPolicy <> SelectionPolicy.MultiRange Then mSel.Clear()
            mSel.Add(New CellRange(row, column, rowCount, columnCount))
            Repaint()
        End Sub

        Friend Sub ClearSelection()
            mSel.Clear()
        End Sub

        Public ReadOnly Property SelectionCount As Integer
            Get
                Return mSel.Count
            End Get
        End Property

        Public Function GetSelections() As CellRange()
            Return mSel.ToArray()
        End Function

        Friend Function IsSelected(ByVal row As Integer, ByVal column As Integer) As Boolean
            Return mSel.Exists(Function(s) s.Contains(row, column))
        End Function
#End Region

#Region "Binding"
        ' A DataSet shows its first table; Nothing unbinds and leaves the rows for the code to clear.
        Public Property DataSource As Object
            Get
                Return mData
            End Get
            Set(ByVal v As Object)
                mData = v
                Dim dv As DataView = Nothing
                If TypeOf v Is DataSet AndAlso CType(v, DataSet).Tables.Count > 0 Then dv = CType(v, DataSet).Tables(0).DefaultView
                If TypeOf v Is DataTable Then dv = CType(v, DataTable).DefaultView
                If TypeOf v Is DataView Then dv = CType(v, DataView)
                If dv IsNot Nothing Then
                    Bind(dv.Table, dv.Cast(Of DataRowView)().Select(Function(rv) rv.Row).ToArray())
                Else
                    Table = Nothing
                End If
                ClampActive()
            End Set
        End Property

        Friend Sub Bind(ByVal t As DataTable, ByVal data() As DataRow)
            Table = t : mSel.Clear() : mRows.Clear() : mActiveRow = 0 : mActiveCol = 0 : SortColumn = -1
            If mCols.Count > t.Columns.Count Then mCols.RemoveRange(t.Columns.Count, mCols.Count - t.Columns.Count)
            EnsureColumns(t.Columns.Count)
            For c As Integer = 0 To t.Columns.Count - 1
                Dim dc As DataColumn = t.Columns(c), ty As Type = dc.DataType
                If DataAutoHeadings Then mCols(c).Header.Data = dc.ColumnName
                mCols(c).AutoType = Nothing
                If ty Is GetType(Boolean) Then ' a bit column is a tick box even where the column types lived in the absent designer models
                    mCols(c).AutoType = New CheckBoxCellType()
                ElseIf Not DataAutoCellTypes Then
                    Continue For
                ElseIf ty Is GetType(Date) Then
                    mCols(c).AutoType = New DateTimeCellType()
                ElseIf ty Is GetType(Decimal) OrElse ty Is GetType(Double) OrElse ty Is GetType(Single) Then
                    mCols(c).AutoType = New NumberCellType()
                ElseIf ty.IsPrimitive AndAlso ty IsNot GetType(Char) Then
                    mCols(c).AutoType = New NumberCellType() With {.DecimalPlaces = 0}
                End If
            Next
            For Each dr As DataRow In data
                Dim r As New Row() With {.DataRow = dr}
                For c As Integer = 0 To t.Columns.Count - 1
                    r.Cells(c) = New Cell() With {.Sheet = Me, .Owner = r, .Col = c, .Data = If(IsDBNull(dr(c)), Nothing, dr(c))}
                Next
                mRows.Add(r)
            Next
            Repaint()
        End Sub

        ' The sheet of the rows related to one row, made when first asked for.
        Public Function GetChildView(ByVal row As Integer, ByVal relationIndex As Integer) As SheetView
            If Table Is Nothing OrElse row < 0 OrElse row >= mRows.Count OrElse relationIndex >= Table.ChildRelations.Count Then Return Nothing
            Dim r As Row = mRows(row), child As SheetView = Nothing
            If r.DataRow Is Nothing Then Return Nothing
            If Not r.Children.TryGetValue(relationIndex, child) Then
                Dim rel As DataRelation = Table.ChildRelations(relationIndex)
                child = New SheetView() With {.Owner = Owner, .ParentRelationName = rel.RelationName, .SheetName = rel.RelationName,
                    .OperationMode = OperationMode, .SelectionUnit = SelectionUnit, .SelectionPolicy = SelectionPolicy,
                    .SelectionBackColor = SelectionBackColor, .SelectionForeColor = SelectionForeColor}
                child.Bind(rel.ChildTable, r.DataRow.GetChildRows(rel))
                r.Children(relationIndex) = child
                If Owner IsNot Nothing Then Owner.OnChildViewCreated(New ChildViewCreatedEventArgs(child))
            End If
            Return child
        End Function

        Friend ReadOnly Property HasChildren As Boolean
            Get
                Return Table IsNot Nothing AndAlso Table.ChildRelations.Count > 0
            End Get
        End Property

        ' Sorts the rows on a column, ascending first, then the other way on each call.
        Friend Sub SortOn(ByVal column As Integer)
            SortAscending = Not (SortColumn = column AndAlso SortAscending)
            SortColumn = column
            Dim keyed = mRows.Select(Function(r, i) New With {.Row = r, .Key = GetValue(i, column)}).ToList()
            Dim cmp As Comparison(Of Object) = Function(a, b)
                                                   If a Is Nothing Then Return If(b Is Nothing, 0, -1)
                                                   If b Is Nothing Then Return 1
                                                   If IsNumeric(a) AndAlso IsNumeric(b) Then Return CDec(a).CompareTo(CDec(b))
                                                   If TypeOf a Is Date AndAlso TypeOf b Is Date Then Return CDate(a).CompareTo(CDate(b))
                                                   Return String.Compare(a.ToString(), b.ToString(), StringComparison.CurrentCultureIgnoreCase)
                                               End Function
            Dim sorted = If(SortAscending, keyed.OrderBy(Function(k) k.Key, Comparer(Of Object).Create(cmp)),
                            keyed.OrderByDescending(Function(k) k.Key, Comparer(Of Object).Create(cmp)))
            mRows = sorted.Select(Function(k) k.Row).ToList()
            Repaint()
        End Sub
#End Region
    End Class
End Namespace
