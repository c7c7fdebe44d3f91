' Stands in for FarPoint Spread (grid control), which can't be had here: enums, event arguments,
' cell types, borders and input maps. Written from the project's callers.
Namespace FarPoint.Win
    Public Enum AutoSearch
        None
        SingleCharacter
        MultipleCharacter
    End Enum

    Public Class LineBorder
        Public ReadOnly Color As Color, Thickness As Integer, Left, Top, Right, Bottom As Boolean
        Public Sub New(ByVal color As Color, ByVal thickness As Integer, ByVal left As Boolean, ByVal top As Boolean, ByVal right As Boolean, ByVal bottom As Boolean)
            Me.Color = color : Me.Thickness = thickness : Me.Left = left : Me.Top = top : Me.Right = right : Me.Bottom = bottom
        End Sub
    End Class
End Namespace

Namespace FarPoint.Win.Spread.Model
    Public Enum SelectionUnit
        Cell
        Row
        Column
    End Enum
    Public Enum SelectionPolicy
        [Single]
        Range
        MultiRange
    End Enum
    Public Enum ReferenceStyle
        A1
        R1C1
    End Enum

    Public Class CellRange
        Public ReadOnly Row, Column, RowCount, ColumnCount As Integer
        Public Sub New(ByVal row As Integer, ByVal column As Integer, ByVal rowCount As Integer, ByVal columnCount As Integer)
            Me.Row = row : Me.Column = column : Me.RowCount = rowCount : Me.ColumnCount = columnCount
        End Sub
        Friend Function Contains(ByVal r As Integer, ByVal c As Integer) As Boolean
            Return (Row < 0 OrElse (r >= Row AndAlso r < Row + RowCount)) AndAlso (Column < 0 OrElse (c >= Column AndAlso c < Column + ColumnCount))
        End Function
    End Class
End Namespace

Namespace FarPoint.Win.Spread
    Public Enum OperationMode
        Normal
        [ReadOnly]
        RowMode
        SingleSelect
        MultiSelect
        ExtendedSelect
    End Enum
    Public Enum VerticalPosition
        Nearest
        Top
        Center
        Bottom
    End Enum
    Public Enum HorizontalPosition
        Nearest
        Left
        Center
        Right
    End Enum
    Public Enum ScrollBarPolicy
        AsNeeded
        Always
        Never
    End Enum
    Public Enum TabStripPolicy
        AsNeeded
        Always
        Never
    End Enum
    Public Enum InputMapMode
        WhenFocused
        WhenAncestorOfFocused
    End Enum
    Public Enum CellHorizontalAlignment
        General
        Left
        Center
        Right
    End Enum
    Public Enum HeaderAutoText
        Blank
        Numbers
        Letters
    End Enum

    ' Only read from designer resources, which this project doesn't have: Nothing keeps the default.
    Public Class GridLine
    End Class
    Public Class SheetSkin
    End Class

    Public Class Keystroke
        Public ReadOnly KeyCode, Modifiers As Keys
        Public Sub New(ByVal keyCode As Keys, ByVal modifiers As Keys)
            Me.KeyCode = keyCode : Me.Modifiers = modifiers
        End Sub
    End Class

    Public Class SpreadActions
        Public Shared ReadOnly MoveToNextColumn As New SpreadActions()
        Public Shared ReadOnly MoveToNextColumnWrap As New SpreadActions()
    End Class

    Public Class InputMap
        Friend ReadOnly Map As New Dictionary(Of Keys, SpreadActions)
        Public Sub Put(ByVal k As Keystroke, ByVal action As SpreadActions)
            Map(k.KeyCode Or k.Modifiers) = action
        End Sub
    End Class

    Public Class CellClickEventArgs
        Inherits EventArgs
        Public ReadOnly View As SheetView, Row, Column As Integer, Button As MouseButtons
        Public Sub New(ByVal view As SheetView, ByVal row As Integer, ByVal column As Integer, ByVal button As MouseButtons)
            Me.View = view : Me.Row = row : Me.Column = column : Me.Button = button
        End Sub
    End Class
    Public Class SelectionChangedEventArgs
        Inherits EventArgs
        Public ReadOnly View As SheetView, Range As Model.CellRange
        Public Sub New(ByVal view As SheetView, ByVal range As Model.CellRange)
            Me.View = view : Me.Range = range
        End Sub
    End Class
    Public Class LeaveCellEventArgs
        Inherits EventArgs
        Public ReadOnly View As SheetView, Row, Column, NewRow, NewColumn As Integer
        Public Sub New(ByVal view As SheetView, ByVal row As Integer, ByVal column As Integer, ByVal newRow As Integer, ByVal newColumn As Integer)
            Me.View = view : Me.Row = row : Me.Column = column : Me.NewRow = newRow : Me.NewColumn = newColumn
        End Sub
    End Class
    Public Class EditorNotifyEventArgs
        Inherits EventArgs
        Public ReadOnly View As SheetView, Row, Column As Integer
        Public Sub New(ByVal view As SheetView, ByVal row As Integer, ByVal column As Integer)
            Me.View = view : Me.Row = row : Me.Column = column
        End Sub
    End Class
    Public Class ChildViewCreatedEventArgs
        Inherits EventArgs
        Public ReadOnly SheetView As SheetView
        Public Sub New(ByVal sheet As SheetView)
            SheetView = sheet
        End Sub
    End Class
    Public Class SheetViewEventArgs
        Inherits EventArgs
        Public ReadOnly Row, Column As Integer
        Public Sub New(ByVal row As Integer, ByVal column As Integer)
            Me.Row = row : Me.Column = column
        End Sub
    End Class

    Public Delegate Sub CellClickEventHandler(ByVal sender As Object, ByVal e As CellClickEventArgs)
    Public Delegate Sub SelectionChangedEventHandler(ByVal sender As Object, ByVal e As SelectionChangedEventArgs)
    Public Delegate Sub LeaveCellEventHandler(ByVal sender As Object, ByVal e As LeaveCellEventArgs)
    Public Delegate Sub EditorNotifyEventHandler(ByVal sender As Object, ByVal e As EditorNotifyEventArgs)
    Public Delegate Sub ChildViewCreatedEventHandler(ByVal sender As Object, ByVal e As ChildViewCreatedEventArgs)
    Public Delegate Sub SheetViewEventHandler(ByVal sender As Object, ByVal e As SheetViewEventArgs)
End Namespace

Namespace FarPoint.Win.Spread.CellType
    ' A cell type turns a cell's value into the text it shows.
    Public MustInherit Class BaseCellType
        Friend Overridable Function Format(ByVal value As Object) As String
            Return value.ToString()
        End Function
        Friend Overridable Function Parse(ByVal text As String) As Object
            Return text
        End Function
    End Class

    Public Class TextCellType
        Inherits BaseCellType
    End Class

    Public Class NumberCellType
        Inherits BaseCellType
        Public Property DecimalPlaces As Integer = 2
        Friend Overrides Function Format(ByVal value As Object) As String
            If Not IsNumeric(value) Then Return MyBase.Format(value)
            Return CDec(value).ToString("F" & DecimalPlaces)
        End Function
        Friend Overrides Function Parse(ByVal text As String) As Object
            If text = "" Then Return Nothing
            If IsNumeric(text) Then Return CDec(text)
            Return text
        End Function
    End Class

    Public Class CurrencyCellType
        Inherits NumberCellType
    End Class

    Public Class DateTimeCellType
        Inherits BaseCellType
        ''' <summary>
        ''' Dates always show and parse as day/month/year in this stub, while the library's
        ''' DateTimeCellType takes its display format from its own settings, which this stub does
        ''' not have.
        ''' </summary>
        Friend Overrides Function Format(ByVal value As Object) As String
            If TypeOf value Is Date Then Return CDate(value).ToString("dd/MM/yyyy")
            Return MyBase.Format(value)
        End Function
        Friend Overrides Function Parse(ByVal text As String) As Object
            If text = "" Then Return Nothing
            Dim d As Date
            If Date.TryParseExact(text, "dd/MM/yyyy", Nothing, Globalization.DateTimeStyles.None, d) OrElse Date.TryParse(text, d) Then Return d
            Return text
        End Function
    End Class

    Public Class CheckBoxCellType
        Inherits BaseCellType
        Friend Overrides Function Format(ByVal value As Object) As String
            Return IIf(Checked(value), "True", "False")
        End Function
        Friend Overrides Function Parse(ByVal text As String) As Object
            Return Checked(text)
        End Function
        Friend Shared Function Checked(ByVal value As Object) As Boolean
            If value Is Nothing Then Return False
            If TypeOf value Is Boolean Then Return CBool(value)
            If IsNumeric(value) Then Return CDbl(value) <> 0
            Return String.Compare(value.ToString(), "True", True) = 0
        End Function
    End Class

    Public Class ComboBoxCellType
        Inherits BaseCellType
        Public Property Items As String() = New String() {}
        Public Property Editable As Boolean
        Public Property AutoSearch As FarPoint.Win.AutoSearch
    End Class

    Public Class ButtonCellType
        Inherits BaseCellType
        Public Property Text As String = ""
    End Class
End Namespace
