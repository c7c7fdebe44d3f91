' Stands in for FarPoint Spread (grid control), which can't be had here: the control that draws its
' active sheet (column header, row headers, cells, child views below their rows) and turns the
' user's mouse and keys into the events the code handles. Written from the project's callers.
' Geometry: column header RowHeight high, every row RowHeight high, row header as wide as
' RowHeader.Columns(0).Width, then the columns as wide as Columns(i).Width; child views are
' indented by Indent per level.
Imports System.ComponentModel
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Namespace FarPoint.Win.Spread
    Public Class SheetViewCollection
        Private ReadOnly mOwner As FpSpread
        Friend ReadOnly List As New List(Of SheetView)
        Friend Sub New(ByVal owner As FpSpread)
            mOwner = owner
        End Sub
        Default Public ReadOnly Property Item(ByVal index As Integer) As SheetView
            Get
                Return List(index)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property
        Public Sub Add(ByVal sheet As SheetView)
            sheet.Owner = mOwner : List.Add(sheet) : mOwner.Invalidate()
        End Sub
        Public Sub AddRange(ByVal sheets() As SheetView)
            For Each s As SheetView In sheets
                Add(s)
            Next
        End Sub
    End Class

    Public Class FpSpread
        Inherits Control
        Implements ISupportInitialize

        Public Const RowHeight As Integer = 20, Indent As Integer = 16
        Private Structure Line
            Dim Sheet As SheetView, Row, Level As Integer
        End Structure

        Public ReadOnly Sheets As SheetViewCollection
        Private ReadOnly mMaps As New Dictionary(Of InputMapMode, InputMap)
        Private ReadOnly mV As New VScrollBar(), mH As New HScrollBar()
        Private mLines As New List(Of Line), mView As SheetView, mData As Object, mEditor As Control, mEditRow, mEditCol As Integer

        Public Event SelectionChanged As SelectionChangedEventHandler
        Public Event CellClick As CellClickEventHandler
        Public Event CellDoubleClick As CellClickEventHandler
        Public Event LeaveCell As LeaveCellEventHandler
        Public Event ButtonClicked As EditorNotifyEventHandler
        Public Event ChildViewCreated As ChildViewCreatedEventHandler

        Public Property HorizontalScrollBarPolicy As ScrollBarPolicy = ScrollBarPolicy.AsNeeded
        Public Property VerticalScrollBarPolicy As ScrollBarPolicy = ScrollBarPolicy.AsNeeded
        ''' <summary>
        ''' TabStripPolicy, TabStripRatio, ScrollBarMaxAlign and ScrollBarShowMax are only stored;
        ''' this stub draws no sheet tab strip, unlike Spread, where TabStripPolicy decides whether
        ''' the tabs show.
        ''' </summary>
        Public Property TabStripPolicy As TabStripPolicy
        Public Property TabStripRatio As Double
        Public Property ScrollBarMaxAlign As Boolean = True
        Public Property ScrollBarShowMax As Boolean = True

        Public Sub New()
            Sheets = New SheetViewCollection(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or
                     ControlStyles.ResizeRedraw Or ControlStyles.Selectable Or ControlStyles.StandardDoubleClick, True)
            BackColor = SystemColors.AppWorkspace
            mV.Dock = DockStyle.Right : mH.Dock = DockStyle.Bottom
            Controls.Add(mV) : Controls.Add(mH)
            AddHandler mV.ValueChanged, Sub() Invalidate()
            AddHandler mH.ValueChanged, Sub() Invalidate()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' This stub always returns the first sheet, adding one when there is none, unlike Spread,
        ''' where ActiveSheet follows ActiveSheetIndex.
        ''' </summary>
        Public ReadOnly Property ActiveSheet As SheetView
            Get
                If Sheets.Count = 0 Then Sheets.Add(New SheetView())
                Return Sheets(0)
            End Get
        End Property

        Private ReadOnly Property View As SheetView
            Get
                If mView Is Nothing OrElse Not mLines.Exists(Function(l) l.Sheet Is mView) Then mView = ActiveSheet
                Return mView
            End Get
        End Property

        Public Property DataSource As Object
            Get
                Return mData
            End Get
            Set(ByVal v As Object)
                mData = v : mView = Nothing
                ActiveSheet.DataSource = v
            End Set
        End Property

        ''' <summary>
        ''' Returns an empty map in this stub, unlike Spread, whose input maps come filled with the
        ''' default key bindings.
        ''' </summary>
        Public Function GetInputMap(ByVal mode As InputMapMode) As InputMap
            If Not mMaps.ContainsKey(mode) Then mMaps(mode) = New InputMap()
            Return mMaps(mode)
        End Function

        Friend Sub OnChildViewCreated(ByVal e As ChildViewCreatedEventArgs)
            RaiseEvent ChildViewCreated(Me, e)
        End Sub

        ' Looks for text in a block of cells, row by row; the found cell comes back in the last two
        ' arguments (-1 when none), its text as the result.
        Public Function Search(ByVal sheetIndex As Integer, ByVal searchString As String, ByVal caseSensitive As Boolean,
                               ByVal exactMatch As Boolean, ByVal alternateSearch As Boolean, ByVal useWildcards As Boolean,
                               ByVal startRow As Integer, ByVal startColumn As Integer, ByVal endRow As Integer, ByVal endColumn As Integer,
                               ByRef foundRow As Integer, ByRef foundColumn As Integer) As String
            Dim s As SheetView = Sheets(sheetIndex), cmp As StringComparison = If(caseSensitive, StringComparison.Ordinal, StringComparison.CurrentCultureIgnoreCase)
            foundRow = -1 : foundColumn = -1
            For r As Integer = Math.Max(0, startRow) To Math.Min(endRow, s.RowCount - 1)
                For c As Integer = Math.Max(0, startColumn) To Math.Min(endColumn, s.ColumnCount - 1)
                    Dim t As String = s.GetText(r, c), hit As Boolean
                    If useWildcards Then
                        hit = If(caseSensitive, t Like searchString, t.ToLower() Like searchString.ToLower())
                    ElseIf exactMatch Then
                        hit = String.Equals(t, searchString, cmp)
                    Else
                        hit = t.StartsWith(searchString, cmp)
                    End If
                    If hit Then
                        foundRow = r : foundColumn = c
                        Return t
                    End If
                Next
            Next
            Return ""
        End Function

        ' Scrolls so that the active cell of the active view shows.
        Public Sub ShowActiveCell(ByVal vPosition As VerticalPosition, ByVal hPosition As HorizontalPosition)
            BuildLines()
            Dim i As Integer = mLines.FindIndex(Function(l) l.Sheet Is View AndAlso l.Row = View.ActiveRowIndex)
            Dim n As Integer = VisibleLines()
            If i < 0 Then Return
            Select Case vPosition
                Case VerticalPosition.Top : ScrollTo(i)
                Case VerticalPosition.Bottom : ScrollTo(i - n + 1)
                Case VerticalPosition.Center : ScrollTo(i - n \ 2)
                Case Else
                    If i < mV.Value Then ScrollTo(i) Else If i >= mV.Value + n Then ScrollTo(i - n + 1)
            End Select
        End Sub

        Private Sub ScrollTo(ByVal i As Integer)
            UpdateScrollBars()
            mV.Value = Math.Max(mV.Minimum, Math.Min(i, Math.Max(0, mV.Maximum - mV.LargeChange + 1)))
            Invalidate()
        End Sub

#Region "Layout"
        Private Sub BuildLines()
            mLines = New List(Of Line)
            AddLines(ActiveSheet, 0)
        End Sub

        Private Sub AddLines(ByVal s As SheetView, ByVal level As Integer)
            If level > 0 Then mLines.Add(New Line With {.Sheet = s, .Row = -1, .Level = level})
            For r As Integer = 0 To s.RowCount - 1
                mLines.Add(New Line With {.Sheet = s, .Row = r, .Level = level})
                If s.mRows(r).Expanded Then
                    For Each child As SheetView In s.mRows(r).Children.Values
                        AddLines(child, level + 1)
                    Next
                End If
            Next
        End Sub

        Private Function VisibleLines() As Integer
            Return Math.Max(1, (ClientSize.Height - RowHeight - If(mH.Visible, mH.Height, 0)) \ RowHeight)
        End Function

        Private Sub UpdateScrollBars()
            Dim n As Integer = VisibleLines(), w As Integer = 0
            For Each c As Column In ActiveSheet.mCols
                w += CInt(c.Width)
            Next
            w += CInt(ActiveSheet.RowHeader.Columns(0).Width)
            mV.Visible = VerticalScrollBarPolicy = ScrollBarPolicy.Always OrElse (VerticalScrollBarPolicy = ScrollBarPolicy.AsNeeded AndAlso mLines.Count > n)
            mH.Visible = HorizontalScrollBarPolicy = ScrollBarPolicy.Always OrElse (HorizontalScrollBarPolicy = ScrollBarPolicy.AsNeeded AndAlso w > ClientSize.Width)
            mV.Maximum = Math.Max(0, mLines.Count - 1) : mV.LargeChange = n
            mH.Maximum = Math.Max(0, w) : mH.LargeChange = Math.Max(1, ClientSize.Width)
            If Not mV.Visible Then mV.Value = 0
            If Not mH.Visible Then mH.Value = 0
        End Sub

        Private Function SheetLeft(ByVal level As Integer) As Integer
            Return level * Indent - mH.Value
        End Function

        ' The rectangle of a column's cell on a line drawn at y, for a sheet at a child level.
        Private Function CellRect(ByVal s As SheetView, ByVal y As Integer, ByVal level As Integer, ByVal column As Integer) As Rectangle
            Dim x As Integer = SheetLeft(level) + CInt(s.RowHeader.Columns(0).Width)
            For c As Integer = 0 To column - 1
                x += CInt(s.mCols(c).Width)
            Next
            Return New Rectangle(x, y, CInt(s.mCols(column).Width), RowHeight)
        End Function

        ' Finds the sheet, row and column under a point: row -1 is a column header, column -1 a row header.
        Private Function HitTest(ByVal p As Point, ByRef s As SheetView, ByRef row As Integer, ByRef column As Integer) As Boolean
            BuildLines()
            Dim level As Integer = 0
            s = ActiveSheet : row = -1
            If p.Y >= RowHeight Then
                Dim i As Integer = mV.Value + (p.Y - RowHeight) \ RowHeight
                If i >= mLines.Count Then Return False
                s = mLines(i).Sheet : row = mLines(i).Row : level = mLines(i).Level
            End If
            Dim x As Integer = SheetLeft(level)
            If p.X < x Then Return False
            x += CInt(s.RowHeader.Columns(0).Width)
            column = -1
            If p.X < x Then Return True
            For c As Integer = 0 To s.ColumnCount - 1
                x += CInt(s.mCols(c).Width)
                If p.X < x Then column = c : Return True
            Next
            Return False
        End Function
#End Region

#Region "Painting"
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            BuildLines() : If mEditor Is Nothing Then UpdateScrollBars()
            Dim g As Graphics = e.Graphics, n As Integer = VisibleLines()
            PaintLine(g, ActiveSheet, -1, 0, 0)
            For i As Integer = mV.Value To Math.Min(mLines.Count - 1, mV.Value + n)
                PaintLine(g, mLines(i).Sheet, mLines(i).Row, mLines(i).Level, RowHeight * (1 + i - mV.Value))
            Next
        End Sub

        Private Sub PaintLine(ByVal g As Graphics, ByVal s As SheetView, ByVal row As Integer, ByVal level As Integer, ByVal y As Integer)
            Dim x As Integer = SheetLeft(level), rh As Integer = CInt(s.RowHeader.Columns(0).Width)
            Dim head As New Rectangle(x, y, rh, RowHeight), label As String = ""
            If row >= 0 AndAlso s.RowHeader.AutoText <> HeaderAutoText.Blank Then label = CStr(row + 1)
            If row >= 0 AndAlso s.HasChildren AndAlso s.mRows(row).DataRow IsNot Nothing AndAlso
                s.mRows(row).DataRow.GetChildRows(s.Table.ChildRelations(0)).Length > 0 Then label = If(s.mRows(row).Expanded, "- ", "+ ") & label
            DrawHeader(g, head, label)
            For c As Integer = 0 To s.ColumnCount - 1
                Dim r As Rectangle = CellRect(s, y, level, c)
                If r.Width <= 0 Then Continue For
                If r.Left > ClientSize.Width Then Exit For
                If row < 0 Then
                    Dim t As String = s.mCols(c).Header.Text
                    If t = "" AndAlso s.mCols(c).Header.Data Is Nothing Then t = If(s.Table IsNot Nothing AndAlso c < s.Table.Columns.Count, s.Table.Columns(c).ColumnName, ColumnLetter(c))
                    If s.SortColumn = c Then t &= If(s.SortAscending, " ▲", " ▼")
                    DrawHeader(g, r, t)
                Else
                    PaintCell(g, s, row, c, r)
                End If
            Next
        End Sub

        Private Shared Function ColumnLetter(ByVal c As Integer) As String
            Return If(c >= 26, ColumnLetter(c \ 26 - 1), "") & ChrW(65 + c Mod 26)
        End Function

        Private Sub DrawHeader(ByVal g As Graphics, ByVal r As Rectangle, ByVal text As String)
            g.FillRectangle(SystemBrushes.Control, r)
            g.DrawRectangle(SystemPens.ControlDark, r.X, r.Y, r.Width - 1, r.Height - 1)
            TextRenderer.DrawText(g, text, Font, r, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
        End Sub

        Private Sub PaintCell(ByVal g As Graphics, ByVal s As SheetView, ByVal row As Integer, ByVal col As Integer, ByVal r As Rectangle)
            Dim cell As Cell = Nothing, rw As Row = s.mRows(row), back As Color = Color.White, fore As Color = Color.Black, f As Font = Font
            rw.Cells.TryGetValue(col, cell)
            If s.LockBackColor <> Color.Empty AndAlso s.IsLocked(row, col) Then back = s.LockBackColor
            If rw.BackColor <> Color.Empty Then back = rw.BackColor
            If cell IsNot Nothing Then
                If cell.BackColor <> Color.Empty Then back = cell.BackColor
                If cell.ForeColor <> Color.Empty Then fore = cell.ForeColor
                If cell.Font IsNot Nothing Then f = cell.Font
            End If
            If s.IsSelected(row, col) Then back = s.SelectionBackColor : fore = s.SelectionForeColor
            Using b As New SolidBrush(back)
                g.FillRectangle(b, r)
            End Using
            g.DrawRectangle(Pens.LightGray, r.X, r.Y, r.Width - 1, r.Height - 1)
            Dim t As BaseCellType = s.TypeOf_(row, col), v As Object = s.GetValue(row, col)
            If TypeOf t Is CheckBoxCellType Then
                ControlPaint.DrawCheckBox(g, r.X + (r.Width - 13) \ 2, r.Y + 3, 13, 13, If(CheckBoxCellType.Checked(v), ButtonState.Checked, ButtonState.Normal))
            ElseIf TypeOf t Is ButtonCellType Then
                ControlPaint.DrawButton(g, Rectangle.Inflate(r, -1, -1), ButtonState.Normal)
                TextRenderer.DrawText(g, If(v Is Nothing, CType(t, ButtonCellType).Text, s.GetText(row, col)), f, r, Color.Black, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            Else
                Dim align As CellHorizontalAlignment = If(cell IsNot Nothing AndAlso cell.HorizontalAlignment <> CellHorizontalAlignment.General, cell.HorizontalAlignment, s.mCols(col).HorizontalAlignment)
                Dim flags As TextFormatFlags = TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.SingleLine
                If align = CellHorizontalAlignment.Center Then
                    flags = flags Or TextFormatFlags.HorizontalCenter
                ElseIf align = CellHorizontalAlignment.Right OrElse (align = CellHorizontalAlignment.General AndAlso v IsNot Nothing AndAlso Not TypeOf v Is String AndAlso IsNumeric(v)) Then
                    flags = flags Or TextFormatFlags.Right
                End If
                TextRenderer.DrawText(g, s.GetText(row, col), f, r, fore, flags)
                If TypeOf t Is ComboBoxCellType Then ControlPaint.DrawComboButton(g, r.Right - 16, r.Y + 1, 15, r.Height - 2, ButtonState.Flat)
            End If
            If cell IsNot Nothing AndAlso cell.Border IsNot Nothing Then
                Using p As New Pen(cell.Border.Color, cell.Border.Thickness)
                    If cell.Border.Left Then g.DrawLine(p, r.Left, r.Top, r.Left, r.Bottom - 1)
                    If cell.Border.Top Then g.DrawLine(p, r.Left, r.Top, r.Right - 1, r.Top)
                    If cell.Border.Right Then g.DrawLine(p, r.Right - 1, r.Top, r.Right - 1, r.Bottom - 1)
                    If cell.Border.Bottom Then g.DrawLine(p, r.Left, r.Bottom - 1, r.Right - 1, r.Bottom - 1)
                End Using
            End If
            If s Is View AndAlso row = s.ActiveRowIndex AndAlso col = s.ActiveColumnIndex AndAlso Focused Then
                g.DrawRectangle(Pens.Black, r.X, r.Y, r.Width - 2, r.Height - 2)
            End If
        End Sub
#End Region

#Region "User actions"
        ' Everything that the sheets under this control show: the active sheet and every child view made.
        Private Function AllViews(ByVal s As SheetView) As IEnumerable(Of SheetView)
            Return {s}.Concat(s.mRows.SelectMany(Function(r) r.Children.Values.SelectMany(Function(c) AllViews(c))))
        End Function

        ' Moves the active cell as the user does: LeaveCell first, then the selection, then SelectionChanged.
        Private Sub UserMove(ByVal s As SheetView, ByVal row As Integer, ByVal col As Integer, Optional ByVal keys As Keys = Keys.None)
            EndEdit(True)
            Dim old As SheetView = View
            If old IsNot s OrElse old.ActiveRowIndex <> row OrElse old.ActiveColumnIndex <> col Then
                RaiseEvent LeaveCell(Me, New LeaveCellEventArgs(old, old.ActiveRowIndex, old.ActiveColumnIndex, row, col))
            End If
            Dim range As CellRange
            If s.SelectionUnit = SelectionUnit.Row OrElse s.OperationMode = OperationMode.SingleSelect OrElse s.OperationMode = OperationMode.RowMode OrElse
                s.OperationMode = OperationMode.ReadOnly Then
                range = New CellRange(row, -1, 1, -1)
            Else
                range = New CellRange(row, col, 1, 1)
            End If
            Dim multi As Boolean = s.OperationMode = OperationMode.ExtendedSelect OrElse s.OperationMode = OperationMode.MultiSelect
            If multi AndAlso (keys And Keys.Shift) = Keys.Shift AndAlso s Is old Then
                Dim a As Integer = Math.Min(old.ActiveRowIndex, row)
                range = New CellRange(a, range.Column, Math.Abs(old.ActiveRowIndex - row) + 1, range.ColumnCount)
            End If
            Dim before As CellRange() = s.GetSelections()
            Dim same As Boolean = before.Length = 1 AndAlso before(0).Row = range.Row AndAlso before(0).RowCount = range.RowCount AndAlso before(0).Column = range.Column
            For Each v As SheetView In AllViews(ActiveSheet)
                If v IsNot s Then v.ClearSelection()
            Next
            If Not (multi AndAlso (keys And Keys.Control) = Keys.Control) Then s.ClearSelection()
            s.mSel.Add(range)
            s.SetActiveCell(row, col)
            mView = s
            ' A child view's parent rows become the active rows of the sheets above it.
            For Each v As SheetView In AllViews(ActiveSheet)
                For r As Integer = 0 To v.RowCount - 1
                    If v.mRows(r).Children.ContainsValue(s) Then v.ActiveRowIndex = r : s = v : Exit For
                Next
            Next
            Invalidate()
            If Not same OrElse multi Then RaiseEvent SelectionChanged(Me, New SelectionChangedEventArgs(mView, range))
        End Sub

        Private Function Editable(ByVal s As SheetView, ByVal row As Integer, ByVal col As Integer) As Boolean
            Return (s.OperationMode = OperationMode.Normal OrElse s.OperationMode = OperationMode.RowMode) AndAlso Not s.IsLocked(row, col)
        End Function

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            Dim s As SheetView = Nothing, row, col As Integer
            If Not HitTest(e.Location, s, row, col) Then Return
            If row < 0 Then
                If col >= 0 AndAlso s.mCols(col).AllowAutoSort AndAlso e.Button = MouseButtons.Left Then EndEdit(True) : s.SortOn(col)
                Return
            End If
            If col < 0 Then
                If s.HasChildren AndAlso e.Button = MouseButtons.Left AndAlso s.mRows(row).DataRow IsNot Nothing Then
                    s.mRows(row).Expanded = Not s.mRows(row).Expanded AndAlso s.GetChildView(row, 0).RowCount > 0
                End If
                UserMove(s, row, Math.Max(0, s.ActiveColumnIndex), ModifierKeys)
                Return
            End If
            If e.Clicks > 1 Then Return
            UserMove(s, row, col, ModifierKeys)
            RaiseEvent CellClick(Me, New CellClickEventArgs(s, row, col, e.Button))
            If e.Button <> MouseButtons.Left Then Return
            Dim t As BaseCellType = s.TypeOf_(row, col)
            If TypeOf t Is ButtonCellType Then
                RaiseEvent ButtonClicked(Me, New EditorNotifyEventArgs(s, row, col))
            ElseIf TypeOf t Is CheckBoxCellType AndAlso Editable(s, row, col) Then
                s.SetValue(row, col, Not CheckBoxCellType.Checked(s.GetValue(row, col)))
            ElseIf TypeOf t Is ComboBoxCellType Then
                StartEdit(Nothing)
            End If
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            Dim s As SheetView = Nothing, row, col As Integer
            If Not HitTest(e.Location, s, row, col) OrElse row < 0 OrElse col < 0 Then Return
            If s IsNot View OrElse s.ActiveRowIndex <> row OrElse s.ActiveColumnIndex <> col Then UserMove(s, row, col)
            RaiseEvent CellDoubleClick(Me, New CellClickEventArgs(s, row, col, e.Button))
            If Focused Then StartEdit(Nothing) ' a handler's dialog took the focus: no editor
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If mV.Visible Then ScrollTo(mV.Value - Math.Sign(e.Delta) * 3)
        End Sub

        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Return True
        End Function

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If Not e.Handled Then e.Handled = DoKey(e.KeyData)
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If Not e.Handled AndAlso Not Char.IsControl(e.KeyChar) Then StartEdit(e.KeyChar.ToString())
        End Sub

        ' Moves the active cell for a key; an InputMap entry decides what Enter does.
        Private Function DoKey(ByVal k As Keys) As Boolean
            Dim s As SheetView = View, r As Integer = s.ActiveRowIndex, c As Integer = s.ActiveColumnIndex, a As SpreadActions = Nothing
            For Each m As InputMap In mMaps.Values
                If a Is Nothing Then m.Map.TryGetValue(k, a)
            Next
            If k = Keys.Tab Then a = SpreadActions.MoveToNextColumnWrap
            ' Any key found in an input map moves to the next column of nonzero width, wrapping to
            ' the next row only for MoveToNextColumnWrap, whatever action it is mapped to; Spread
            ' runs the mapped action instead.
            If a IsNot Nothing Then
                Dim n As Integer = c + 1
                While n < s.ColumnCount AndAlso CInt(s.mCols(n).Width) = 0
                    n += 1
                End While
                If n < s.ColumnCount Then
                    c = n
                ElseIf a Is SpreadActions.MoveToNextColumnWrap AndAlso r < s.RowCount - 1 Then
                    r += 1 : c = 0
                End If
            Else
                Select Case k
                    Case Keys.Up : r -= 1
                    Case Keys.Down : r += 1
                    Case Keys.Left : c -= 1
                    Case Keys.Right : c += 1
                    Case Keys.PageUp : r -= VisibleLines()
                    Case Keys.PageDown : r += VisibleLines()
                    Case Keys.F2 : StartEdit(Nothing) : Return True
                    Case Keys.Space
                        If TypeOf s.TypeOf_(r, c) Is CheckBoxCellType AndAlso Editable(s, r, c) Then s.SetValue(r, c, Not CheckBoxCellType.Checked(s.GetValue(r, c)))
                        Return True
                    Case Keys.Enter : EndEdit(True) : Return True
                    ' Home, End and the other navigation keys that Spread handles are not handled
                    ' in this stub.
                    Case Else : Return False
                End Select
            End If
            r = Math.Max(0, Math.Min(r, s.RowCount - 1)) : c = Math.Max(0, Math.Min(c, s.ColumnCount - 1))
            If s.RowCount > 0 Then UserMove(s, r, c) : ShowActiveCell(VerticalPosition.Nearest, HorizontalPosition.Nearest)
            Return True
        End Function

        ' Shows an editor over the active cell: a text box, or a drop-down list for a combo box cell.
        Private Sub StartEdit(ByVal typed As String)
            Dim s As SheetView = View, row As Integer = s.ActiveRowIndex, col As Integer = s.ActiveColumnIndex
            If mEditor IsNot Nothing OrElse row >= s.RowCount OrElse col >= s.ColumnCount OrElse Not Editable(s, row, col) Then Return
            Dim t As BaseCellType = s.TypeOf_(row, col)
            If TypeOf t Is CheckBoxCellType OrElse TypeOf t Is ButtonCellType Then Return
            Dim i As Integer = mLines.FindIndex(Function(l) l.Sheet Is s AndAlso l.Row = row)
            If i < mV.Value Then Return
            Dim r As Rectangle = CellRect(s, RowHeight * (1 + i - mV.Value), mLines(i).Level, col)
            If TypeOf t Is ComboBoxCellType Then
                Dim cb As New ComboBox() With {.DropDownStyle = If(CType(t, ComboBoxCellType).Editable, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)}
                cb.Items.AddRange(CType(t, ComboBoxCellType).Items)
                cb.SelectedItem = s.GetText(row, col)
                AddHandler cb.SelectionChangeCommitted, Sub() EndEdit(True)
                mEditor = cb
            Else
                mEditor = New TextBox() With {.BorderStyle = BorderStyle.None, .Text = If(typed, s.GetText(row, col))}
            End If
            mEditRow = row : mEditCol = col
            mEditor.Bounds = r : mEditor.Font = Font
            AddHandler mEditor.KeyDown, AddressOf EditorKeyDown
            AddHandler mEditor.Leave, Sub() EndEdit(True)
            Controls.Add(mEditor)
            mEditor.Focus()
            If TypeOf mEditor Is TextBox Then CType(mEditor, TextBox).SelectionStart = mEditor.Text.Length
            If TypeOf mEditor Is ComboBox Then CType(mEditor, ComboBox).DroppedDown = True
        End Sub

        ' Enter, Tab and Escape reach the editor's owner here, before a form's accept or cancel button.
        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            If mEditor IsNot Nothing AndAlso (keyData = Keys.Enter OrElse keyData = Keys.Tab OrElse keyData = Keys.Escape) Then
                EditorKeyDown(mEditor, New KeyEventArgs(keyData))
                Return True
            End If
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function

        Private Sub EditorKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            Select Case e.KeyCode
                Case Keys.Escape : EndEdit(False) : e.Handled = True
                Case Keys.Enter, Keys.Tab, Keys.Up, Keys.Down
                    If TypeOf mEditor Is ComboBox AndAlso CType(mEditor, ComboBox).DroppedDown AndAlso e.KeyCode <> Keys.Enter Then Return
                    EndEdit(True) : DoKey(e.KeyData) : e.Handled = True
            End Select
        End Sub

        ' Puts the editor's text into the cell (or drops it) and takes the editor away.
        Friend Sub EndEdit(ByVal keep As Boolean)
            Dim ed As Control = mEditor
            If ed Is Nothing Then Return
            mEditor = Nothing
            If keep AndAlso ed.Text <> View.GetText(mEditRow, mEditCol) Then View.SetText(mEditRow, mEditCol, ed.Text)
            Controls.Remove(ed)
            ed.Dispose()
            Focus()
            Invalidate()
        End Sub
#End Region
    End Class
End Namespace
